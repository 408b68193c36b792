' Sets which controls of the job dialog can be used, based on the open mode held in flagOpenMode
' ("New", "Edit" or "View"), the edited job's number and stamps, the period chosen in cmbPeriod
' and the user's access level. The procedure first puts every field into a writable, enabled
' baseline and then lets the mode branch tighten or reopen individual controls. Later assignments
' win over earlier ones, so reordering the steps inside a branch changes the result. Per-control
' rights come from GetAccessGranted, queried with the form key "dlgJobNewEdit", the control name,
' the user's access level and the vessels connection string. Everything is read at call time, so
' later changes to the period or the job type only take effect when the procedure runs again.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Partial Public Class popJob
    Inherits System.Windows.Forms.Form

#Region "Procedure: procSetUpButtons"
    ''' <summary>
    ''' Runs in three stages: a shared baseline, group box selection by period, then one Select Case
    ''' branch per open mode. An unrecognised flagOpenMode value matches no branch, which leaves the
    ''' whole baseline in force with everything writable.
    ''' </summary>
    Private Sub procSetUpButtons()
        ' Builds the caption from the vessel name, the job number and the mode in brackets. For
        ' example, vessel "Alpha", job "A12" and mode "Edit" give "Alpha - job: A12 - [Edit]".
        Me.Text = Vessel.VesselName & " - job: " & JobEdited.JobNumber & " - [" & flagOpenMode & "]"

        ' first enable all modifiable items, then disable if any needed
        Me.txtJobTitle.Properties.ReadOnly = False
        ' The baseline unlocks the general job fields. Each mode branch below sets these flags
        ' again, so the baseline only decides the outcome when the mode matches no branch.
        Me.txtSurveyNumber.Properties.ReadOnly = False
        Me.cmbDepartment.Properties.ReadOnly = False
        Me.cmbJobType.Properties.ReadOnly = False
        Me.cmbLayoutNumber.Properties.ReadOnly = False
        Me.cmbLayoutTitle.Properties.ReadOnly = False
        Me.cmbAdvancedReportTitle.Properties.ReadOnly = False
        Me.chkCriticalEquipment.Properties.ReadOnly = False
        Me.cmbIncharged.Properties.ReadOnly = False
        Me.cmbDevice.Properties.ReadOnly = False
        Me.cmbConfirmedBy.Properties.ReadOnly = False
        Me.txtDescription.Properties.ReadOnly = False

        ' APN Codes
        Me.cmbAPNCode.Enabled = True
        ' APN controls are enabled and five of them are unlocked. For txtAPNNumber and
        ' txtAPNFunction only Enabled is reset, so their ReadOnly flag keeps whatever value it had
        ' before this call.
        Me.cmbAPNUnit.Enabled = True
        Me.spinAPNRangeL.Enabled = True
        Me.spinAPNRangeH.Enabled = True
        Me.txtAPNLocation.Enabled = True
        Me.txtAPNNumber.Enabled = True
        Me.txtAPNFunction.Enabled = True
        Me.cmbAPNCode.Properties.ReadOnly = False
        Me.cmbAPNUnit.Properties.ReadOnly = False
        Me.spinAPNRangeL.Properties.ReadOnly = False
        Me.spinAPNRangeH.Properties.ReadOnly = False
        Me.txtAPNLocation.Properties.ReadOnly = False

        ' Unlocked in the baseline. Edit and View lock it again, and in Edit only the access check
        ' can reopen it.
        Me.cmbMultireportMasterJob.Properties.ReadOnly = False

        ' Every mode branch sets these two buttons again. These baseline values therefore only
        ' apply when flagOpenMode matches none of the three modes.
        Me.cbtChangeComponent.Enabled = False
        Me.cbtRescheduleJob.Enabled = True
        ' In Visual Basic, string comparison treats Nothing as equal to "". A job with no layout
        ' stamp, whether Nothing or empty, therefore leaves the view-layout button disabled. The
        ' same rule applies to the advanced report stamp below.
        If JobEdited.LayoutItemStamp <> "" Then
            Me.cbtViewJobLayout.Enabled = True
        Else
            Me.cbtViewJobLayout.Enabled = False
        End If
        If JobEdited.AdvancedReportItemStamp <> "" Then
            Me.cbtViewAdvancedReport.Enabled = True
        Else
            Me.cbtViewAdvancedReport.Enabled = False
        End If


        ' The baseline unlocks all five scheduling fields. The mode branches relock them depending
        ' on the period.
        Me.cmbPeriod.Properties.ReadOnly = False
        Me.spinPeriodDate.Properties.ReadOnly = False
        Me.dtpDueDate.Properties.ReadOnly = False
        Me.spinPeriodHours.Properties.ReadOnly = False
        Me.spinDueHours.Properties.ReadOnly = False
        Me.spinRunHoursAlert.Properties.ReadOnly = False

        ' The period text picks which group box is active. "" disables both groups, "Hours"
        ' enables only the hours group, and any other non-empty text counts as date based and
        ' enables only the date group. No mode branch changes these Enabled flags afterwards, so
        ' even View keeps the matching group enabled, with its fields made read-only instead.
        Select Case Me.cmbPeriod.Text
            Case Is = ""
                Me.gboxDateDependent.Enabled = False
                Me.gboxHoursDependent.Enabled = False
            Case Is = "Hours"
                Me.gboxDateDependent.Enabled = False
                Me.gboxHoursDependent.Enabled = True
            Case Else
                Me.gboxDateDependent.Enabled = True
                Me.gboxHoursDependent.Enabled = False
        End Select

        ' The mode is compared as exact text against "New", "Edit" and "View". Each branch
        ' reassigns the flags it cares about on top of the baseline.
        Select Case flagOpenMode
            Case Is = "New"
                ' These repeat the baseline values. The effective New-mode restrictions come from
                ' the layout stamp step and the access check further down.
                Me.txtJobTitle.Properties.ReadOnly = False
                Me.txtSurveyNumber.Properties.ReadOnly = False
                Me.cmbDepartment.Properties.ReadOnly = False
                Me.cmbJobType.Properties.ReadOnly = False
                Me.cmbLayoutNumber.Properties.ReadOnly = False
                Me.cmbLayoutTitle.Properties.ReadOnly = False
                Me.cmbAdvancedReportTitle.Properties.ReadOnly = False
                Me.chkCriticalEquipment.Properties.ReadOnly = False
                Me.cmbIncharged.Properties.ReadOnly = False
                Me.cmbDevice.Properties.ReadOnly = False
                Me.cmbConfirmedBy.Properties.ReadOnly = False
                Me.cmbMultireportMasterJob.Properties.ReadOnly = False
                Me.txtDescription.Properties.ReadOnly = False

                'APN Code
                If JobEdited.JobNumber.Length > 0 Then
                    ' The first character of the job number picks the APN setup. The outer case
                    ' groups "A" and "M", and the inner case separates them. For example, "M0042"
                    ' yields "M" and "B17" falls to Case Else.
                    Select Case JobEdited.JobNumber.Substring(0, 1)
                        Case Is = "A", "M"
                            Select Case JobEdited.JobNumber.Substring(0, 1)
                                Case Is = "A"
                                    ' For an "A" job all seven APN controls stay enabled and keep
                                    ' any values already entered. They are not cleared.
                                    Me.cmbAPNCode.Enabled = True
                                    Me.cmbAPNUnit.Enabled = True
                                    Me.spinAPNRangeL.Enabled = True
                                    Me.spinAPNRangeH.Enabled = True
                                    Me.txtAPNLocation.Enabled = True
                                    Me.txtAPNNumber.Enabled = True
                                    Me.txtAPNFunction.Enabled = True

                                Case Is = "M"
                                    ' For an "M" job the code is forced to "RI" and the unit to
                                    ' "MOhm". Both error provider messages are cleared because the
                                    ' values are now fixed, and both combos are locked. The range
                                    ' spinners keep their enabled, writable baseline state.
                                    Me.cmbAPNCode.EditValue = "RI"
                                    Me.provErrEntry.SetError(Me.cmbAPNCode, "")
                                    Me.cmbAPNCode.Properties.ReadOnly = True
                                    Me.cmbAPNUnit.Text = "MOhm"
                                    Me.provErrEntry.SetError(Me.cmbAPNUnit, "")
                                    Me.cmbAPNUnit.Properties.ReadOnly = True
                                    Me.txtAPNLocation.Enabled = True
                                    Me.txtAPNNumber.Enabled = True
                                    Me.txtAPNFunction.Enabled = True

                            End Select

                        ' Any other prefix blanks the APN code, unit and text fields, zeroes both
                        ' range spinners and disables all seven controls. The code combo's
                        ' ReadOnly is reset as well, so a lock from an earlier "M" setup does not
                        ' carry over.
                        Case Else
                            Me.cmbAPNCode.EditValue = ""
                            Me.cmbAPNCode.Properties.ReadOnly = False
                            Me.cmbAPNCode.Enabled = False
                            Me.cmbAPNUnit.Text = ""
                            Me.cmbAPNUnit.Enabled = False
                            Me.spinAPNRangeL.Value = 0
                            Me.spinAPNRangeL.Enabled = False
                            Me.spinAPNRangeH.Value = 0
                            Me.spinAPNRangeH.Enabled = False
                            Me.txtAPNLocation.Text = ""
                            Me.txtAPNLocation.Enabled = False
                            Me.txtAPNNumber.Text = ""
                            Me.txtAPNNumber.Enabled = False
                            Me.txtAPNFunction.Text = ""
                            Me.txtAPNFunction.Enabled = False

                    End Select

                Else
                    ' An empty job number gets the same blanking and disabling as an unknown
                    ' prefix, except that the code combo's ReadOnly is left at its baseline value.
                    Me.cmbAPNCode.EditValue = ""
                    Me.cmbAPNCode.Enabled = False
                    Me.cmbAPNUnit.Text = ""
                    Me.cmbAPNUnit.Enabled = False
                    Me.spinAPNRangeL.Value = 0
                    Me.spinAPNRangeL.Enabled = False
                    Me.spinAPNRangeH.Value = 0
                    Me.spinAPNRangeH.Enabled = False
                    Me.txtAPNLocation.Text = ""
                    Me.txtAPNLocation.Enabled = False
                    Me.txtAPNNumber.Text = ""
                    Me.txtAPNNumber.Enabled = False
                    Me.txtAPNFunction.Text = ""
                    Me.txtAPNFunction.Enabled = False
                End If


                ' A new job cannot have its component changed or be rescheduled. Only the view
                ' buttons depend on the stamps.
                Me.cbtChangeComponent.Enabled = False
                Me.cbtRescheduleJob.Enabled = False
                If JobEdited.LayoutItemStamp <> "" Then
                    Me.cbtViewJobLayout.Enabled = True
                Else
                    Me.cbtViewJobLayout.Enabled = False
                End If
                If JobEdited.AdvancedReportItemStamp <> "" Then
                    Me.cbtViewAdvancedReport.Enabled = True
                Else
                    Me.cbtViewAdvancedReport.Enabled = False
                End If

                ' Besides the group boxes, each scheduling field's ReadOnly follows the period. An
                ' empty period locks all five, "Hours" opens only the hours fields, and any other
                ' text opens only the date fields.
                Me.cmbPeriod.Properties.ReadOnly = False
                Select Case Me.cmbPeriod.Text
                    Case Is = ""
                        Me.spinPeriodDate.Properties.ReadOnly = True
                        Me.dtpDueDate.Properties.ReadOnly = True
                        Me.spinPeriodHours.Properties.ReadOnly = True
                        Me.spinDueHours.Properties.ReadOnly = True
                        Me.spinRunHoursAlert.Properties.ReadOnly = True
                    Case Is = "Hours"
                        Me.spinPeriodDate.Properties.ReadOnly = True
                        Me.dtpDueDate.Properties.ReadOnly = True
                        Me.spinPeriodHours.Properties.ReadOnly = False
                        Me.spinDueHours.Properties.ReadOnly = False
                        Me.spinRunHoursAlert.Properties.ReadOnly = False
                    Case Else
                        Me.spinPeriodDate.Properties.ReadOnly = False
                        Me.dtpDueDate.Properties.ReadOnly = False
                        Me.spinPeriodHours.Properties.ReadOnly = True
                        Me.spinDueHours.Properties.ReadOnly = True
                        Me.spinRunHoursAlert.Properties.ReadOnly = True
                End Select

                ' A job with a layout stamp has its report title, description, department, person
                ' in charge, job type and period locked. In the period-dependent part,
                ' spinDueHours and dtpDueDate are not touched, so they keep the state set just
                ' above.
                If JobEdited.LayoutItemStamp <> "" Then
                    Me.cmbAdvancedReportTitle.Properties.ReadOnly = True
                    Me.txtDescription.Properties.ReadOnly = True
                    Me.cmbDepartment.Properties.ReadOnly = True
                    Me.cmbIncharged.Properties.ReadOnly = True
                    Me.cmbJobType.Properties.ReadOnly = True

                    Me.cmbPeriod.Properties.ReadOnly = True
                    Select Case Me.cmbPeriod.Text
                        Case Is = "Hours"
                            Me.spinPeriodHours.Properties.ReadOnly = True
                            Me.spinRunHoursAlert.Properties.ReadOnly = True
                        Case Else
                            Me.spinPeriodDate.Properties.ReadOnly = True
                    End Select
                Else
                    ' Without a layout stamp these fields are reopened. With an empty period, Case
                    ' Else still applies, so spinPeriodDate becomes writable here even though its
                    ' group box stays disabled.
                    Me.cmbAdvancedReportTitle.Properties.ReadOnly = False
                    Me.txtDescription.Properties.ReadOnly = False
                    Me.cmbDepartment.Properties.ReadOnly = False
                    Me.cmbIncharged.Properties.ReadOnly = False
                    Me.cmbJobType.Properties.ReadOnly = False

                    Me.cmbPeriod.Properties.ReadOnly = False
                    Select Case Me.cmbPeriod.Text
                        Case Is = "Hours"
                            Me.spinPeriodHours.Properties.ReadOnly = False
                            Me.spinRunHoursAlert.Properties.ReadOnly = False
                        Case Else
                            Me.spinPeriodDate.Properties.ReadOnly = False
                    End Select
                End If

                'Self-managing access rights for each control
                If Not Me.cmbConfirmedBy.Properties.ReadOnly Then
                    ' The access query only runs while the field is writable. Its result can
                    ' therefore only lock the field, never unlock one that an earlier step locked.
                    Me.cmbConfirmedBy.Properties.ReadOnly = Not GetAccessGranted("dlgJobNewEdit", "cmbConfirmedBy", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If
            Case Is = "Edit"
                ' Department and job type start locked in Edit. The layout stamp step below
                ' reopens both when the job has no stamp, so that step decides their state before
                ' the access checks run.
                Me.txtJobTitle.Properties.ReadOnly = False
                Me.txtSurveyNumber.Properties.ReadOnly = False
                Me.cmbDepartment.Properties.ReadOnly = True
                Me.cmbJobType.Properties.ReadOnly = True
                Me.cmbLayoutNumber.Properties.ReadOnly = False
                Me.cmbLayoutTitle.Properties.ReadOnly = False
                Me.cmbAdvancedReportTitle.Properties.ReadOnly = False

                Me.chkCriticalEquipment.Properties.ReadOnly = False
                Me.cmbIncharged.Properties.ReadOnly = False
                Me.cmbDevice.Properties.ReadOnly = False
                Me.cmbConfirmedBy.Properties.ReadOnly = False
                Me.cmbMultireportMasterJob.Properties.ReadOnly = True
                Me.txtDescription.Properties.ReadOnly = False


                ' Both buttons start enabled in Edit. The access checks further down may disable
                ' them.
                Me.cbtChangeComponent.Enabled = True
                Me.cbtRescheduleJob.Enabled = True
                If JobEdited.LayoutItemStamp <> "" Then
                    Me.cbtViewJobLayout.Enabled = True
                Else
                    Me.cbtViewJobLayout.Enabled = False
                End If
                If JobEdited.AdvancedReportItemStamp <> "" Then
                    Me.cbtViewAdvancedReport.Enabled = True
                Else
                    Me.cbtViewAdvancedReport.Enabled = False
                End If

                ' With an "Hours" period, the period length and run hours alert are writable for
                ' everyone, while spinDueHours is writable only when the access level string
                ' equals "9". Any other level, such as "5", leaves the due hours locked.
                Me.cmbPeriod.Properties.ReadOnly = False
                Select Case Me.cmbPeriod.Text
                    Case Is = ""
                        Me.spinPeriodDate.Properties.ReadOnly = True
                        Me.dtpDueDate.Properties.ReadOnly = True
                        Me.spinPeriodHours.Properties.ReadOnly = True
                        Me.spinDueHours.Properties.ReadOnly = True
                        Me.spinRunHoursAlert.Properties.ReadOnly = True
                    Case Is = "Hours"
                        Me.spinPeriodDate.Properties.ReadOnly = True
                        Me.dtpDueDate.Properties.ReadOnly = True
                        Me.spinPeriodHours.Properties.ReadOnly = False
                        If frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Then
                            'ISM can modify the value
                            Me.spinDueHours.Properties.ReadOnly = False
                            Me.spinRunHoursAlert.Properties.ReadOnly = False
                        Else
                            Me.spinDueHours.Properties.ReadOnly = True
                            Me.spinRunHoursAlert.Properties.ReadOnly = False
                        End If
                    Case Else
                        Me.spinPeriodDate.Properties.ReadOnly = False
                        ' For a date-based period the same access level rule governs dtpDueDate,
                        ' and spinPeriodDate stays writable for every level.
                        If frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Then
                            'ISM can modify the value
                            Me.dtpDueDate.Properties.ReadOnly = False
                        Else
                            Me.dtpDueDate.Properties.ReadOnly = True
                        End If
                        Me.spinPeriodHours.Properties.ReadOnly = True
                        Me.spinDueHours.Properties.ReadOnly = True
                        Me.spinRunHoursAlert.Properties.ReadOnly = True
                End Select


                ' This is the same stamp rule as in New mode. Here it also overrides the earlier
                ' lock on department and job type: without a stamp both become writable again and
                ' are then subject to the access checks.
                If JobEdited.LayoutItemStamp <> "" Then
                    Me.cmbAdvancedReportTitle.Properties.ReadOnly = True
                    Me.txtDescription.Properties.ReadOnly = True
                    Me.cmbDepartment.Properties.ReadOnly = True
                    Me.cmbIncharged.Properties.ReadOnly = True
                    Me.cmbJobType.Properties.ReadOnly = True
                    Me.cmbPeriod.Properties.ReadOnly = True
                    Select Case Me.cmbPeriod.Text
                        Case Is = "Hours"
                            Me.spinPeriodHours.Properties.ReadOnly = True
                            Me.spinRunHoursAlert.Properties.ReadOnly = True
                        Case Else
                            Me.spinPeriodDate.Properties.ReadOnly = True
                    End Select
                Else
                    Me.cmbAdvancedReportTitle.Properties.ReadOnly = False
                    Me.txtDescription.Properties.ReadOnly = False
                    Me.cmbDepartment.Properties.ReadOnly = False
                    Me.cmbIncharged.Properties.ReadOnly = False
                    Me.cmbJobType.Properties.ReadOnly = False
                    Me.cmbPeriod.Properties.ReadOnly = False
                    Select Case Me.cmbPeriod.Text
                        Case Is = "Hours"
                            Me.spinPeriodHours.Properties.ReadOnly = False
                            Me.spinRunHoursAlert.Properties.ReadOnly = False
                        Case Else
                            Me.spinPeriodDate.Properties.ReadOnly = False
                    End Select
                End If

                'Self-managing access rights for each control
                If Me.cbtChangeComponent.Enabled Then
                    ' The access checks run after the layout step. Fields that are already locked
                    ' are not queried, so each check can only narrow what the earlier steps
                    ' allowed.
                    Me.cbtChangeComponent.Enabled = GetAccessGranted("dlgJobNewEdit", "cbtChangeComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If
                ' A department that survived the layout step stays writable only if
                ' GetAccessGranted returns True for this control.
                If Not Me.cmbDepartment.Properties.ReadOnly Then
                    'Check Dept level - if allowed to edit this field
                    Me.cmbDepartment.Properties.ReadOnly = Not GetAccessGranted("dlgJobNewEdit", "cmbDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If
                If Not Me.cmbJobType.Properties.ReadOnly Then
                    Me.cmbJobType.Properties.ReadOnly = Not GetAccessGranted("dlgJobNewEdit", "cmbJobType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If
                If Not Me.cmbConfirmedBy.Properties.ReadOnly Then
                    Me.cmbConfirmedBy.Properties.ReadOnly = Not GetAccessGranted("dlgJobNewEdit", "cmbConfirmedBy", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If
                ' Unlike the other checks, this one runs while the field is locked. Edit mode
                ' always locks it above, so the access result alone decides whether it becomes
                ' writable.
                If Me.cmbMultireportMasterJob.Properties.ReadOnly Then
                    Me.cmbMultireportMasterJob.Properties.ReadOnly = Not GetAccessGranted("dlgJobNewEdit", "cmbMultireportMasterJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If
                If Not Me.txtJobTitle.Properties.ReadOnly Then
                    Me.txtJobTitle.Properties.ReadOnly = Not GetAccessGranted("dlgJobNewEdit", "txtJobTitle", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If
                If Not Me.cmbLayoutNumber.Properties.ReadOnly Then
                    Me.cmbLayoutNumber.Properties.ReadOnly = Not GetAccessGranted("dlgJobNewEdit", "cmbLayoutNumber", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If
                If Not Me.cmbLayoutTitle.Properties.ReadOnly Then
                    Me.cmbLayoutTitle.Properties.ReadOnly = Not GetAccessGranted("dlgJobNewEdit", "cmbLayoutTitle", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If
                If Not Me.txtDescription.Properties.ReadOnly Then
                    Me.txtDescription.Properties.ReadOnly = Not GetAccessGranted("dlgJobNewEdit", "txtDescription", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If
                If Not Me.cmbIncharged.Properties.ReadOnly Then
                    Me.cmbIncharged.Properties.ReadOnly = Not GetAccessGranted("dlgJobNewEdit", "cmbIncharged", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If
                ' The reschedule button, enabled earlier in Edit, is kept only if the access query
                ' grants it.
                If Me.cbtRescheduleJob.Enabled Then
                    Me.cbtRescheduleJob.Enabled = GetAccessGranted("dlgJobNewEdit", "cbtRescheduleJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

                ' APN handling depends on whether the job type is still writable after its access
                ' check. This is why it comes after all the access queries. Changing the order
                ' would base it on the pre-check state.
                If Not Me.cmbJobType.Properties.ReadOnly Then
                    If Me.JobEdited.JobNumber.Length > 0 Then
                        Select Case Me.JobEdited.JobNumber.Substring(0, 1)
                            Case Is = "A", "M"
                                Select Case Me.JobEdited.JobNumber.Substring(0, 1)
                                    Case Is = "A"
                                        Me.cmbAPNCode.Enabled = True
                                        Me.cmbAPNUnit.Enabled = True
                                        Me.spinAPNRangeL.Enabled = True
                                        Me.spinAPNRangeH.Enabled = True
                                        Me.txtAPNLocation.Enabled = True
                                        Me.txtAPNNumber.Enabled = True
                                        Me.txtAPNFunction.Enabled = True

                                    Case Is = "M"
                                        Me.cmbAPNCode.EditValue = "RI"
                                        Me.provErrEntry.SetError(Me.cmbAPNCode, "")
                                        Me.cmbAPNCode.Properties.ReadOnly = True
                                        Me.cmbAPNUnit.Text = "MOhm"
                                        Me.provErrEntry.SetError(Me.cmbAPNUnit, "")
                                        Me.cmbAPNUnit.Properties.ReadOnly = True
                                        Me.txtAPNLocation.Enabled = True
                                        Me.txtAPNNumber.Enabled = True
                                        Me.txtAPNFunction.Enabled = True

                                End Select

                            ' When the job type is editable and the prefix is neither "A" nor "M",
                            ' the range spinners are zeroed and the text fields blanked. The code
                            ' and unit combos are only disabled, so their values stay as loaded.
                            Case Else
                                Me.cmbAPNCode.Enabled = False
                                Me.cmbAPNUnit.Enabled = False
                                Me.spinAPNRangeL.Value = 0
                                Me.spinAPNRangeL.Enabled = False
                                Me.spinAPNRangeH.Value = 0
                                Me.spinAPNRangeH.Enabled = False
                                Me.txtAPNLocation.Text = ""
                                Me.txtAPNLocation.Enabled = False
                                Me.txtAPNNumber.Text = ""
                                Me.txtAPNNumber.Enabled = False
                                Me.txtAPNFunction.Text = ""
                                Me.txtAPNFunction.Enabled = False

                        End Select

                    Else
                        ' An empty job number is handled like an unknown prefix: the spinners are
                        ' zeroed, the text fields blanked and all seven controls disabled.
                        Me.cmbAPNCode.Enabled = False
                        Me.cmbAPNUnit.Enabled = False
                        Me.spinAPNRangeL.Value = 0
                        Me.spinAPNRangeL.Enabled = False
                        Me.spinAPNRangeH.Value = 0
                        Me.spinAPNRangeH.Enabled = False
                        Me.txtAPNLocation.Text = ""
                        Me.txtAPNLocation.Enabled = False
                        Me.txtAPNNumber.Text = ""
                        Me.txtAPNNumber.Enabled = False
                        Me.txtAPNFunction.Text = ""
                        Me.txtAPNFunction.Enabled = False

                    End If
                Else
                    ' With the job type locked, no APN value is cleared or forced. The branches
                    ' only change Enabled and ReadOnly, so existing job data is shown unchanged.
                    If Me.JobEdited.JobNumber.Length > 0 Then
                        Select Case Me.JobEdited.JobNumber.Substring(0, 1)
                            Case Is = "A", "M"
                                Select Case Me.JobEdited.JobNumber.Substring(0, 1)
                                    Case Is = "A"
                                        Me.cmbAPNCode.Enabled = True
                                        Me.cmbAPNUnit.Enabled = True
                                        Me.spinAPNRangeL.Enabled = True
                                        Me.spinAPNRangeH.Enabled = True
                                        Me.txtAPNLocation.Enabled = True
                                        Me.txtAPNNumber.Enabled = True
                                        Me.txtAPNFunction.Enabled = True

                                    Case Is = "M"
                                        ' A locked "M" job keeps its stored code and unit without
                                        ' forcing "RI" or "MOhm". The lower range is also locked,
                                        ' while the upper range keeps its enabled, writable
                                        ' baseline state.
                                        Me.cmbAPNCode.Properties.ReadOnly = True
                                        Me.cmbAPNUnit.Properties.ReadOnly = True
                                        Me.spinAPNRangeL.Properties.ReadOnly = True
                                        Me.txtAPNLocation.Enabled = True
                                        Me.txtAPNNumber.Enabled = True
                                        Me.txtAPNFunction.Enabled = True
                                End Select

                            ' Any other prefix disables all APN controls but leaves their values
                            ' in place.
                            Case Else
                                Me.cmbAPNCode.Enabled = False
                                Me.cmbAPNUnit.Enabled = False
                                Me.spinAPNRangeL.Enabled = False
                                Me.spinAPNRangeH.Enabled = False
                                Me.txtAPNLocation.Enabled = False
                                Me.txtAPNLocation.Enabled = False
                                Me.txtAPNNumber.Enabled = False
                                Me.txtAPNFunction.Enabled = False
                        End Select

                    Else
                        Me.cmbAPNCode.Enabled = False
                        Me.cmbAPNUnit.Enabled = False
                        Me.spinAPNRangeL.Enabled = False
                        Me.spinAPNRangeH.Enabled = False
                        Me.txtAPNLocation.Enabled = False
                        Me.txtAPNLocation.Enabled = False
                        Me.txtAPNNumber.Enabled = False
                        Me.txtAPNFunction.Enabled = False


                    End If

                End If 'end check is JobType is editable (Read Only property)

            ' View locks every general job field. Only the stamp-dependent view buttons can still
            ' be used.
            Case Is = "View"
                Me.txtJobTitle.Properties.ReadOnly = True
                Me.txtSurveyNumber.Properties.ReadOnly = True
                Me.cmbDepartment.Properties.ReadOnly = True
                Me.cmbJobType.Properties.ReadOnly = True
                Me.cmbLayoutNumber.Properties.ReadOnly = True
                Me.cmbLayoutTitle.Properties.ReadOnly = True
                Me.cmbAdvancedReportTitle.Properties.ReadOnly = True
                Me.chkCriticalEquipment.Properties.ReadOnly = True
                Me.cmbIncharged.Properties.ReadOnly = True
                Me.cmbDevice.Properties.ReadOnly = True
                Me.cmbConfirmedBy.Properties.ReadOnly = True
                Me.cmbMultireportMasterJob.Properties.ReadOnly = True
                Me.txtDescription.Properties.ReadOnly = True

                ' "A" and "M" jobs keep their APN controls enabled from the baseline but
                ' read-only, so the values remain visible. Any other or empty job number disables
                ' all seven instead.
                If Me.JobEdited.JobNumber.Length > 0 Then
                    Select Case Me.JobEdited.JobNumber.Substring(0, 1)
                        Case Is = "A", "M"
                            Me.cmbAPNCode.Properties.ReadOnly = True
                            Me.cmbAPNUnit.Properties.ReadOnly = True
                            Me.spinAPNRangeL.Properties.ReadOnly = True
                            Me.spinAPNRangeH.Properties.ReadOnly = True
                            Me.txtAPNLocation.Properties.ReadOnly = True
                            Me.txtAPNNumber.Properties.ReadOnly = True
                            Me.txtAPNFunction.Properties.ReadOnly = True

                        Case Else
                            Me.cmbAPNCode.Enabled = False
                            Me.cmbAPNUnit.Enabled = False
                            Me.spinAPNRangeL.Enabled = False
                            Me.spinAPNRangeH.Enabled = False
                            Me.txtAPNLocation.Enabled = False
                            Me.txtAPNNumber.Enabled = False
                            Me.txtAPNFunction.Enabled = False
                    End Select

                Else
                    Me.cmbAPNCode.Enabled = False
                    Me.cmbAPNUnit.Enabled = False
                    Me.spinAPNRangeL.Enabled = False
                    Me.spinAPNRangeH.Enabled = False
                    Me.txtAPNLocation.Enabled = False
                    Me.txtAPNNumber.Enabled = False
                    Me.txtAPNFunction.Enabled = False
                End If


                ' Changing the component and rescheduling are unavailable while viewing.
                Me.cbtChangeComponent.Enabled = False
                Me.cbtRescheduleJob.Enabled = False
                If JobEdited.LayoutItemStamp <> "" Then
                    Me.cbtViewJobLayout.Enabled = True
                Else
                    Me.cbtViewJobLayout.Enabled = False
                End If
                If JobEdited.AdvancedReportItemStamp <> "" Then
                    Me.cbtViewAdvancedReport.Enabled = True
                Else
                    Me.cbtViewAdvancedReport.Enabled = False
                End If

                ' All three cases lock the same five fields, so in View every scheduling field is
                ' read-only whatever the period. The group box chosen earlier stays enabled, so
                ' its values are still shown.
                Me.cmbPeriod.Properties.ReadOnly = True
                Select Case Me.cmbPeriod.Text
                    Case Is = ""
                        Me.spinPeriodDate.Properties.ReadOnly = True
                        Me.dtpDueDate.Properties.ReadOnly = True
                        Me.spinPeriodHours.Properties.ReadOnly = True
                        Me.spinDueHours.Properties.ReadOnly = True
                        Me.spinRunHoursAlert.Properties.ReadOnly = True
                    Case Is = "Hours"
                        Me.spinPeriodDate.Properties.ReadOnly = True
                        Me.dtpDueDate.Properties.ReadOnly = True
                        Me.spinPeriodHours.Properties.ReadOnly = True
                        Me.spinDueHours.Properties.ReadOnly = True
                        Me.spinRunHoursAlert.Properties.ReadOnly = True
                    Case Else
                        Me.spinPeriodDate.Properties.ReadOnly = True
                        Me.dtpDueDate.Properties.ReadOnly = True
                        Me.spinPeriodHours.Properties.ReadOnly = True
                        Me.spinDueHours.Properties.ReadOnly = True
                        Me.spinRunHoursAlert.Properties.ReadOnly = True
                End Select

        End Select

    End Sub
#End Region

End Class
