' Sets which controls of the job dialog can be edited and which action buttons are enabled, and
' writes the window title. It first puts every field into an editable baseline. It then overrides
' that baseline in one branch per open mode held in flagOpenMode ("New", "Edit" or "View"). Inside
' each branch the job number's first letter, the period text in cmbPeriod, a non-empty
' JobEdited.LayoutItemStamp and the user's access level narrow things further. Due-window entries
' are checked through funValidateIsDueWindow, with errors shown on provErrEntry. In "Edit" mode,
' and for cmbConfirmedBy in "New" mode, fields still editable at the end are filtered through
' modCom.GetAccessGranted, keyed by this dialog's name and a control key.
Partial Class dlgJobNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub procSetUpButtons()

        ' The caption joins the vessel name, job number and open mode; for example vessel "Alpha",
        ' job "A12" and mode "Edit" give "Alpha - job: A12 - [Edit]".
        Me.Text = Vessel.VesselName & " - job: " & JobEdited.JobNumber & " - [" & flagOpenMode & "]"

        ' Baseline: every general field starts writable. The mode branch below overwrites most of
        ' these, so this state only survives as-is when flagOpenMode matches none of the three
        ' cases.
        txtJobTitle.Properties.ReadOnly = False
        txtSurveyNumber.Properties.ReadOnly = False
        cmbDepartment.Properties.ReadOnly = False
        cmbJobType.Properties.ReadOnly = False
        cmbLayoutNumber.Properties.ReadOnly = False
        cmbLayoutTitle.Properties.ReadOnly = False
        cmbAdvancedReportTitle.Properties.ReadOnly = False
        chkCriticalEquipment.Properties.ReadOnly = False
        chkIsActiveJob.Properties.ReadOnly = False
        cmbIncharged.Properties.ReadOnly = False
        cmbDevice.Properties.ReadOnly = False
        cmbConfirmedBy.Properties.ReadOnly = False
        txtDescription.Properties.ReadOnly = False

        ' The measurement fields under the APN names are both enabled and writable in the
        ' baseline; each mode later disables, clears or locks them depending on the job number
        ' prefix.
        cmbAPNCode.Enabled = True
        cmbAPNUnit.Enabled = True
        spinAPNRangeL.Enabled = True
        spinAPNRangeH.Enabled = True
        txtAPNLocation.Enabled = True
        txtAPNNumber.Enabled = True
        txtAPNFunction.Enabled = True

        cmbAPNCode.Properties.ReadOnly = False
        cmbAPNUnit.Properties.ReadOnly = False
        spinAPNRangeL.Properties.ReadOnly = False
        spinAPNRangeH.Properties.ReadOnly = False
        txtAPNLocation.Properties.ReadOnly = False

        cmbMultireportMasterJob.Properties.ReadOnly = False

        ' Baseline button states. cbtTrendAdvancedReports and cbtTrendReportsValues are not set
        ' here, so outside the mode branches they keep whatever state they already had.
        cbtChangeComponent.Enabled = False
        cbtWorkOrder.Enabled = True
        cbtSaveLayout.Enabled = True
        cbtPrintJob.Enabled = True
        cbtReportJob.Enabled = True
        cbtRescheduleJob.Enabled = True
        cbtReportExclusions.Enabled = True

        ' The layout viewer is only usable when the job carries a layout stamp; an empty stamp
        ' leaves nothing to open. The same rule is repeated in every mode branch.
        If JobEdited.LayoutItemStamp <> "" Then
            cbtViewJobLayout.Enabled = True
        Else
            cbtViewJobLayout.Enabled = False
        End If

        If JobEdited.AdvancedReportItemStamp <> "" Then
            cbtViewAdvancedReport.Enabled = True
        Else
            cbtViewAdvancedReport.Enabled = False
        End If

        ' All scheduling fields start writable; each mode branch then locks the ones that do not
        ' fit the chosen period kind.
        cmbPeriod.Properties.ReadOnly = False
        spinPeriodDate.Properties.ReadOnly = False
        dtpDueDate.Properties.ReadOnly = False
        spinPeriodHours.Properties.ReadOnly = False
        spinDueHours.Properties.ReadOnly = False
        spinRunHoursAlert.Properties.ReadOnly = False
        chkIsDueWindow.Properties.ReadOnly = False
        cmbDueWindowType.Properties.ReadOnly = False
        spinDueWindow.Properties.ReadOnly = False

        ' Picks which schedule group box is active from the period text: "" disables both, "Hours"
        ' enables only the hours group, and any other text, for example a calendar period, enables
        ' only the date group. No mode branch changes these two boxes again, so this choice holds
        ' in every mode.
        Select Case cmbPeriod.Text
            Case Is = ""
                gboxDateDependent.Enabled = False
                gboxHoursDependent.Enabled = False
            Case Is = "Hours"
                gboxDateDependent.Enabled = False
                gboxHoursDependent.Enabled = True
            Case Else
                gboxDateDependent.Enabled = True
                gboxHoursDependent.Enabled = False
        End Select

        Dim strStringMode As String
        strStringMode = flagOpenMode

        ' Exactly one branch runs. An open mode other than "New", "Edit" or "View" leaves the
        ' baseline above untouched.
        Select Case strStringMode

            ' New-job setup. Unlike "Edit", it runs no permission checks apart from the one on
            ' cmbConfirmedBy at the end of this branch.
            Case Is = "New"

                txtJobTitle.Properties.ReadOnly = False
                txtSurveyNumber.Properties.ReadOnly = False
                cmbDepartment.Properties.ReadOnly = False
                cmbJobType.Properties.ReadOnly = False
                cmbLayoutNumber.Properties.ReadOnly = False
                cmbLayoutTitle.Properties.ReadOnly = False
                cmbAdvancedReportTitle.Properties.ReadOnly = False
                chkCriticalEquipment.Properties.ReadOnly = False
                ' A job being created cannot have its active flag changed here, even though the
                ' baseline made it writable.
                chkIsActiveJob.Properties.ReadOnly = True
                cmbIncharged.Properties.ReadOnly = False
                cmbDevice.Properties.ReadOnly = False
                cmbConfirmedBy.Properties.ReadOnly = False
                cmbMultireportMasterJob.Properties.ReadOnly = False
                txtDescription.Properties.ReadOnly = False

                ' The length test guards Substring(0, 1), which would throw on an empty job
                ' number. Only the first letter decides the measurement fields: "A" enables them
                ' all, "M" fixes code and unit, and any other letter clears and disables them.
                If JobEdited.JobNumber.Length > 0 Then
                    If JobEdited.JobNumber.Substring(0, 1) = "A" Or JobEdited.JobNumber.Substring(0, 1) = "M" Then
                        Select Case JobEdited.JobNumber.Substring(0, 1)
                            Case Is = "A"
                                cmbAPNCode.Enabled = True
                                cmbAPNUnit.Enabled = True
                                spinAPNRangeL.Enabled = True
                                spinAPNRangeH.Enabled = True
                                txtAPNLocation.Enabled = True
                                txtAPNNumber.Enabled = True
                                txtAPNFunction.Enabled = True
                            Case Is = "M"
                                ' For an "M" job the code is forced to "RI" and the unit to
                                ' "MOhm", and both are locked so they cannot be changed. The range
                                ' spinners keep the enabled state from the baseline.
                                Me.cmbAPNCode.EditValue = "RI"
                                ' Any error still shown on the code or unit box is cleared,
                                ' because their values have just been set by code rather than by
                                ' the user.
                                Me.provErrEntry.SetError(Me.cmbAPNCode, "")
                                Me.cmbAPNCode.Properties.ReadOnly = True
                                Me.cmbAPNUnit.Text = "MOhm"
                                Me.provErrEntry.SetError(Me.cmbAPNUnit, "")
                                Me.cmbAPNUnit.Properties.ReadOnly = True
                                txtAPNLocation.Enabled = True
                                txtAPNNumber.Enabled = True
                                txtAPNFunction.Enabled = True
                        End Select
                    Else
                        ' For a prefix other than "A" or "M", every measurement field is emptied
                        ' or zeroed and then disabled, so no earlier entry is left in a field the
                        ' user cannot reach.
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
                    End If
                Else
                    ' An empty job number gets the same cleared and disabled measurement fields as
                    ' a job with any other prefix.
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

                ' A new job has not been saved yet, so only printing and the two viewers, when
                ' stamps exist, are offered; component change, work orders, reporting,
                ' rescheduling, exclusions and both trend buttons are disabled.
                cbtChangeComponent.Enabled = False
                cbtWorkOrder.Enabled = False
                cbtSaveLayout.Enabled = False

                cbtPrintJob.Enabled = True
                cbtReportJob.Enabled = False
                cbtRescheduleJob.Enabled = False
                cbtReportExclusions.Enabled = False
                cbtTrendAdvancedReports.Enabled = False
                cbtTrendReportsValues.Enabled = False

                ' Same stamp rule as the baseline: each viewer is enabled only when its stamp is
                ' non-empty.
                If JobEdited.LayoutItemStamp <> "" Then
                    cbtViewJobLayout.Enabled = True
                Else
                    cbtViewJobLayout.Enabled = False
                End If

                If JobEdited.AdvancedReportItemStamp <> "" Then
                    cbtViewAdvancedReport.Enabled = True
                Else
                    cbtViewAdvancedReport.Enabled = False
                End If

                cmbPeriod.Properties.ReadOnly = False

                ' The period text decides which schedule inputs can be typed into. "" locks them
                ' all, "Hours" opens the hour inputs, and any other text opens the date inputs.
                Select Case cmbPeriod.Text
                    Case Is = ""
                        spinPeriodDate.Properties.ReadOnly = True
                        dtpDueDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = True
                        spinDueHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                        ' With no period there is nothing for a due window to be measured against,
                        ' so a ticked due window is unticked, its type blanked and spinDueHours
                        ' set to 1 before the due-window controls are locked.
                        If chkIsDueWindow.Checked = True Then
                            chkIsDueWindow.Checked = False
                            cmbDueWindowType.Text = ""
                            spinDueHours.Value = 1
                        End If
                        chkIsDueWindow.Properties.ReadOnly = True
                        cmbDueWindowType.Properties.ReadOnly = True
                        spinDueWindow.Properties.ReadOnly = True

                    Case Is = "Hours"
                        spinPeriodDate.Properties.ReadOnly = True
                        dtpDueDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = False
                        spinDueHours.Properties.ReadOnly = False
                        spinRunHoursAlert.Properties.ReadOnly = False
                        ' When a due window is already ticked, it is re-validated against the
                        ' hours period so that an error icon reflects the loaded values as soon as
                        ' the form opens.
                        If chkIsDueWindow.Checked = True Then
                            Dim intresultD As Integer

                            ' Hours periods pass the hour spinner as the period length; the date
                            ' branch below passes spinPeriodDate instead.
                            intresultD = funValidateIsDueWindow(cmbPeriod.Text, spinPeriodHours.Value, cmbDueWindowType.Text, spinDueWindow.Value)

                            ' Maps the validator's result to a message on the window-type box: 1
                            ' clears the error and -1 to -4 each set a specific message. Any other
                            ' return value leaves the previous error in place.
                            Select Case intresultD
                                Case Is = 1
                                    'Validated Ok
                                    provErrEntry.SetError(cmbDueWindowType, "")
                                Case Is = -1
                                    provErrEntry.SetError(cmbDueWindowType, "Due window period must be hours")
                                Case Is = -2
                                    provErrEntry.SetError(cmbDueWindowType, "Due window can not be hours")
                                Case Is = -3
                                    provErrEntry.SetError(cmbDueWindowType, "Due window period not defined")
                                Case Is = -4
                                    provErrEntry.SetError(cmbDueWindowType, "Due window can not be greater than job's due period")
                            End Select
                        End If
                        chkIsDueWindow.Properties.ReadOnly = False
                        cmbDueWindowType.Properties.ReadOnly = False
                        spinDueWindow.Properties.ReadOnly = False
                    ' Reached for any non-empty period other than "Hours", so date-based periods
                    ' open the date length and due date and lock every hour input.
                    Case Else
                        spinPeriodDate.Properties.ReadOnly = False
                        dtpDueDate.Properties.ReadOnly = False
                        spinPeriodHours.Properties.ReadOnly = True
                        spinDueHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                        If chkIsDueWindow.Checked = True Then
                            Dim intresultD As Integer

                            ' For example, if the period text is a calendar unit and
                            ' spinPeriodDate holds 6, the validator compares the window type and
                            ' size against a length of 6 of that unit.
                            intresultD = funValidateIsDueWindow(cmbPeriod.Text, spinPeriodDate.Value, cmbDueWindowType.Text, spinDueWindow.Value)

                            Select Case intresultD
                                Case Is = 1
                                    'Validated Ok
                                    provErrEntry.SetError(cmbDueWindowType, "")
                                Case Is = -1
                                    provErrEntry.SetError(cmbDueWindowType, "Due window period must be hours")
                                Case Is = -2
                                    provErrEntry.SetError(cmbDueWindowType, "Due window can not be hours")
                                Case Is = -3
                                    provErrEntry.SetError(cmbDueWindowType, "Due window period not defined")
                                Case Is = -4
                                    provErrEntry.SetError(cmbDueWindowType, "Due window can not be greater than job's due period")
                            End Select
                        End If
                        chkIsDueWindow.Properties.ReadOnly = False
                        cmbDueWindowType.Properties.ReadOnly = False
                        spinDueWindow.Properties.ReadOnly = False
                End Select

                ' A non-empty layout stamp locks the fields listed below, overriding the
                ' period-based choices just made. With an empty stamp the Else branch makes them
                ' writable again.
                If JobEdited.LayoutItemStamp <> "" Then
                    'enable for edition selected items
                    cmbAdvancedReportTitle.Properties.ReadOnly = True
                    txtDescription.Properties.ReadOnly = True
                    cmbDepartment.Properties.ReadOnly = True
                    cmbIncharged.Properties.ReadOnly = True
                    cmbJobType.Properties.ReadOnly = True
                    cmbPeriod.Properties.ReadOnly = True

                    ' Only the period-length inputs of the matching kind are locked here.
                    ' dtpDueDate and spinDueHours keep the state set by the period switch above.
                    Select Case cmbPeriod.Text
                        Case Is = "Hours"
                            spinPeriodHours.Properties.ReadOnly = True
                            spinRunHoursAlert.Properties.ReadOnly = True
                        Case Else
                            spinPeriodDate.Properties.ReadOnly = True
                    End Select

                    chkIsDueWindow.Properties.ReadOnly = True
                    cmbDueWindowType.Properties.ReadOnly = True
                    spinDueWindow.Properties.ReadOnly = True
                Else
                    cmbAdvancedReportTitle.Properties.ReadOnly = False
                    txtDescription.Properties.ReadOnly = False
                    cmbDepartment.Properties.ReadOnly = False
                    cmbIncharged.Properties.ReadOnly = False
                    cmbJobType.Properties.ReadOnly = False
                    cmbPeriod.Properties.ReadOnly = False

                    Select Case cmbPeriod.Text
                        Case Is = "Hours"
                            spinPeriodHours.Properties.ReadOnly = False
                            spinRunHoursAlert.Properties.ReadOnly = False
                        Case Else
                            spinPeriodDate.Properties.ReadOnly = False
                    End Select

                    chkIsDueWindow.Properties.ReadOnly = False
                    cmbDueWindowType.Properties.ReadOnly = False
                    spinDueWindow.Properties.ReadOnly = False
                End If

                ' The permission lookup only runs while the box is still writable, so it can lock
                ' the box but never unlock one that was locked above.
                If cmbConfirmedBy.Properties.ReadOnly = False Then Me.cmbConfirmedBy.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "cmbConfirmedBy", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            ' Edit mode keeps most fields writable, then applies the stamp rules and a per-control
            ' permission pass. Because of the order, permissions can only narrow what the mode
            ' logic allowed.
            Case Is = "Edit"

                txtJobTitle.Properties.ReadOnly = False
                txtSurveyNumber.Properties.ReadOnly = False
                ' Department and job type start locked, but the layout-stamp block further down
                ' sets both again, so their final state comes from that block and from the
                ' permission checks.
                cmbDepartment.Properties.ReadOnly = True
                cmbJobType.Properties.ReadOnly = True
                cmbLayoutNumber.Properties.ReadOnly = False
                cmbLayoutTitle.Properties.ReadOnly = False
                cmbAdvancedReportTitle.Properties.ReadOnly = False
                chkCriticalEquipment.Properties.ReadOnly = False
                chkIsActiveJob.Properties.ReadOnly = False
                cmbIncharged.Properties.ReadOnly = False
                cmbDevice.Properties.ReadOnly = False
                cmbConfirmedBy.Properties.ReadOnly = False
                ' The master-job box starts locked in Edit mode; unlike the other fields, it can
                ' only become writable through its permission check further down.
                cmbMultireportMasterJob.Properties.ReadOnly = True

                txtDescription.Properties.ReadOnly = False


                ' A saved job offers every action button; rescheduling, exclusions and component
                ' change are narrowed later by permission checks.
                cbtChangeComponent.Enabled = True
                cbtWorkOrder.Enabled = True
                cbtSaveLayout.Enabled = True
                cbtPrintJob.Enabled = True
                cbtReportJob.Enabled = True
                cbtRescheduleJob.Enabled = True

                cbtReportExclusions.Enabled = True
                cbtTrendAdvancedReports.Enabled = True

                If JobEdited.LayoutItemStamp <> "" Then
                    cbtViewJobLayout.Enabled = True
                Else
                    cbtViewJobLayout.Enabled = False
                End If

                If JobEdited.AdvancedReportItemStamp <> "" Then
                    cbtViewAdvancedReport.Enabled = True
                Else
                    cbtViewAdvancedReport.Enabled = False
                End If

                cmbPeriod.Properties.ReadOnly = False

                ' Same period-driven switch as in "New" mode, except that the due date and due
                ' hours also depend on the user's access level.
                Select Case cmbPeriod.Text
                    Case Is = ""
                        spinPeriodDate.Properties.ReadOnly = True
                        dtpDueDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = True
                        spinDueHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                        If chkIsDueWindow.Checked = True Then
                            chkIsDueWindow.Checked = False
                            cmbDueWindowType.Text = ""
                            spinDueHours.Value = 1
                        End If
                        chkIsDueWindow.Properties.ReadOnly = True
                        cmbDueWindowType.Properties.ReadOnly = True
                        spinDueWindow.Properties.ReadOnly = True

                    Case Is = "Hours"
                        spinPeriodDate.Properties.ReadOnly = True
                        dtpDueDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = False
                        ' AccessLevel is compared as text: only "9" or "8" may edit the due hours,
                        ' while any other level can still change the run-hours alert but not the
                        ' due hours.
                        If IXNOVO.frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Or IXNOVO.frmZALVINIA.ZALVINIA.User.AccessLevel = "8" Then
                            spinDueHours.Properties.ReadOnly = False
                            spinRunHoursAlert.Properties.ReadOnly = False
                        Else
                            spinDueHours.Properties.ReadOnly = True
                            spinRunHoursAlert.Properties.ReadOnly = False
                        End If


                        If chkIsDueWindow.Checked = True Then
                            Dim intresultD As Integer


                            intresultD = funValidateIsDueWindow(cmbPeriod.Text, spinPeriodHours.Value, cmbDueWindowType.Text, spinDueWindow.Value)

                            Select Case intresultD
                                Case Is = 1
                                    'Validated Ok
                                    provErrEntry.SetError(cmbDueWindowType, "")
                                Case Is = -1
                                    provErrEntry.SetError(cmbDueWindowType, "Due window period must be hours")
                                Case Is = -2
                                    provErrEntry.SetError(cmbDueWindowType, "Due window can not be hours")
                                Case Is = -3
                                    provErrEntry.SetError(cmbDueWindowType, "Due window period not defined")
                                Case Is = -4
                                    provErrEntry.SetError(cmbDueWindowType, "Due window can not be greater than job's due period")
                            End Select
                        End If
                        chkIsDueWindow.Properties.ReadOnly = False
                        cmbDueWindowType.Properties.ReadOnly = False
                        spinDueWindow.Properties.ReadOnly = False
                    Case Else
                        spinPeriodDate.Properties.ReadOnly = False
                        ' The same two access levels decide whether the due date can be typed into
                        ' directly; for every other level it stays read-only.
                        If IXNOVO.frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Or IXNOVO.frmZALVINIA.ZALVINIA.User.AccessLevel = "8" Then
                            dtpDueDate.Properties.ReadOnly = False
                        Else
                            dtpDueDate.Properties.ReadOnly = True
                        End If
                        spinPeriodHours.Properties.ReadOnly = True
                        spinDueHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                        If chkIsDueWindow.Checked = True Then
                            Dim intresultD As Integer


                            ' Date-based periods are validated against spinPeriodDate, as in "New"
                            ' mode; the result codes are handled the same way.
                            intresultD = funValidateIsDueWindow(cmbPeriod.Text, spinPeriodDate.Value, cmbDueWindowType.Text, spinDueWindow.Value)

                            Select Case intresultD
                                Case Is = 1
                                    'Validated Ok
                                    provErrEntry.SetError(cmbDueWindowType, "")
                                Case Is = -1
                                    provErrEntry.SetError(cmbDueWindowType, "Due window period must be hours")
                                Case Is = -2
                                    provErrEntry.SetError(cmbDueWindowType, "Due window can not be hours")
                                Case Is = -3
                                    provErrEntry.SetError(cmbDueWindowType, "Due window period not defined")
                                Case Is = -4
                                    provErrEntry.SetError(cmbDueWindowType, "Due window can not be greater than job's due period")
                            End Select
                        End If
                        chkIsDueWindow.Properties.ReadOnly = False
                        cmbDueWindowType.Properties.ReadOnly = False
                        spinDueWindow.Properties.ReadOnly = False
                End Select

                ' A layout stamp locks the descriptive and scheduling fields, as in "New" mode.
                ' This also fixes the final department and job type state before the permission
                ' checks.
                If JobEdited.LayoutItemStamp <> "" Then
                    'enable for edition selected items
                    cmbAdvancedReportTitle.Properties.ReadOnly = True
                    txtDescription.Properties.ReadOnly = True
                    cmbDepartment.Properties.ReadOnly = True
                    cmbIncharged.Properties.ReadOnly = True
                    cmbJobType.Properties.ReadOnly = True
                    cmbPeriod.Properties.ReadOnly = True

                    Select Case cmbPeriod.Text
                        Case Is = "Hours"
                            spinPeriodHours.Properties.ReadOnly = True
                            spinRunHoursAlert.Properties.ReadOnly = True
                        Case Else
                            spinPeriodDate.Properties.ReadOnly = True
                    End Select

                    chkIsDueWindow.Properties.ReadOnly = True
                    cmbDueWindowType.Properties.ReadOnly = True
                    spinDueWindow.Properties.ReadOnly = True
                Else
                    cmbAdvancedReportTitle.Properties.ReadOnly = False
                    txtDescription.Properties.ReadOnly = False
                    cmbDepartment.Properties.ReadOnly = False
                    cmbIncharged.Properties.ReadOnly = False
                    cmbJobType.Properties.ReadOnly = False
                    cmbPeriod.Properties.ReadOnly = False

                    Select Case cmbPeriod.Text
                        Case Is = "Hours"
                            spinPeriodHours.Properties.ReadOnly = False
                            spinRunHoursAlert.Properties.ReadOnly = False
                        Case Else
                            spinPeriodDate.Properties.ReadOnly = False
                    End Select

                    chkIsDueWindow.Properties.ReadOnly = False
                    cmbDueWindowType.Properties.ReadOnly = False
                    spinDueWindow.Properties.ReadOnly = False
                End If


                ' Permission pass: each control is checked only while it is still enabled or
                ' writable, using the dialog name, a control key, the user's access level and the
                ' vessels connection string. A denied result disables the button or makes the
                ' field read-only.
                If cbtChangeComponent.Enabled = True Then cbtChangeComponent.Enabled = modCom.GetAccessGranted("dlgJobNewEdit", "cbtChangeComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If cmbDepartment.Properties.ReadOnly = False Then Me.cmbDepartment.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "cmbDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If cmbJobType.Properties.ReadOnly = False Then Me.cmbJobType.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "cmbJobType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If cmbPeriod.Properties.ReadOnly = False Then Me.cmbPeriod.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "cmbPeriod", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If spinPeriodDate.Properties.ReadOnly = False Then Me.spinPeriodDate.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "spinPeriodDate", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If spinPeriodHours.Properties.ReadOnly = False Then Me.spinPeriodHours.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "spinPeriodHours", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If chkIsDueWindow.Properties.ReadOnly = False Then Me.chkIsDueWindow.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "chkIsDueWindow", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                ' The permission key used for the active-job box is "chkActiveJob", so the
                ' permission records must use that key rather than the control's own name.
                If chkIsActiveJob.Properties.ReadOnly = False Then Me.chkIsActiveJob.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "chkActiveJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If cmbDueWindowType.Properties.ReadOnly = False Then Me.cmbDueWindowType.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "cmbDueWindowType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If spinDueWindow.Properties.ReadOnly = False Then Me.spinDueWindow.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "spinDueWindow", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If cmbConfirmedBy.Properties.ReadOnly = False Then Me.cmbConfirmedBy.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "cmbConfirmedBy", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                ' This check runs only while the master-job box is read-only, which it always is
                ' at this point in Edit mode; a granted permission makes it writable and a denied
                ' one keeps it locked.
                If cmbMultireportMasterJob.Properties.ReadOnly = True Then Me.cmbMultireportMasterJob.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "cmbMultireportMasterJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

                If txtJobTitle.Properties.ReadOnly = False Then Me.txtJobTitle.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "txtJobTitle", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If cmbLayoutNumber.Properties.ReadOnly = False Then Me.cmbLayoutNumber.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "cmbLayoutNumber", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If cmbLayoutTitle.Properties.ReadOnly = False Then Me.cmbLayoutTitle.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "cmbLayoutTitle", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If txtDescription.Properties.ReadOnly = False Then Me.txtDescription.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "txtDescription", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If cmbIncharged.Properties.ReadOnly = False Then Me.cmbIncharged.Properties.ReadOnly = Not modCom.GetAccessGranted("dlgJobNewEdit", "cmbIncharged", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)


                If cbtRescheduleJob.Enabled = True Then cbtRescheduleJob.Enabled = modCom.GetAccessGranted("dlgJobNewEdit", "cbtRescheduleJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If cbtReportExclusions.Enabled = True Then cbtReportExclusions.Enabled = modCom.GetAccessGranted("dlgJobNewEdit", "cbtReportExclusions", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

                ' The two custom header buttons of the general group box, at indexes 0 and 1, are
                ' hidden when the "TranslateTitleButton" or "TranslateDescriptionButton"
                ' permission is denied. A button that is already hidden is left as it is.
                If gboxJobGeneral.CustomHeaderButtons(0).Properties.Visible = True Then gboxJobGeneral.CustomHeaderButtons(0).Properties.Visible = modCom.GetAccessGranted("dlgJobNewEdit", "TranslateTitleButton", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If gboxJobGeneral.CustomHeaderButtons(1).Properties.Visible = True Then gboxJobGeneral.CustomHeaderButtons(1).Properties.Visible = modCom.GetAccessGranted("dlgJobNewEdit", "TranslateDescriptionButton", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

                ' Branches on whether the job type is still writable after the stamp rule and the
                ' permission check. Only the writable branch forces "M" values and clears fields
                ' for other prefixes.
                If cmbJobType.Properties.ReadOnly = False Then


                    If JobEdited.JobNumber.Length > 0 Then
                        If JobEdited.JobNumber.Substring(0, 1) = "A" Or JobEdited.JobNumber.Substring(0, 1) = "M" Then
                            Select Case JobEdited.JobNumber.Substring(0, 1)
                                Case Is = "A"
                                    cmbAPNCode.Enabled = True
                                    cmbAPNUnit.Enabled = True
                                    spinAPNRangeL.Enabled = True
                                    spinAPNRangeH.Enabled = True
                                    txtAPNLocation.Enabled = True
                                    txtAPNNumber.Enabled = True
                                    txtAPNFunction.Enabled = True
                                    ' Jobs starting with "A" or "M" get the trend-values button;
                                    ' for other prefixes it is disabled.
                                    cbtTrendReportsValues.Enabled = True
                                Case Is = "M"
                                    Me.cmbAPNCode.EditValue = "RI"
                                    Me.provErrEntry.SetError(Me.cmbAPNCode, "")
                                    Me.cmbAPNCode.Properties.ReadOnly = True
                                    Me.cmbAPNUnit.Text = "MOhm"
                                    Me.provErrEntry.SetError(Me.cmbAPNUnit, "")
                                    Me.cmbAPNUnit.Properties.ReadOnly = True
                                    txtAPNLocation.Enabled = True
                                    txtAPNNumber.Enabled = True
                                    txtAPNFunction.Enabled = True
                                    cbtTrendReportsValues.Enabled = True
                            End Select
                        Else
                            ' For another prefix the ranges are zeroed and the texts blanked
                            ' before disabling. The code and unit boxes are only disabled and keep
                            ' their current values.
                            cmbAPNCode.Enabled = False
                            cmbAPNUnit.Enabled = False
                            spinAPNRangeL.Value = 0
                            spinAPNRangeL.Enabled = False
                            spinAPNRangeH.Value = 0
                            spinAPNRangeH.Enabled = False
                            txtAPNLocation.Text = ""
                            txtAPNLocation.Enabled = False
                            txtAPNNumber.Text = ""
                            txtAPNNumber.Enabled = False
                            txtAPNFunction.Text = ""
                            txtAPNFunction.Enabled = False
                            cbtTrendReportsValues.Enabled = False
                        End If
                    Else
                        cmbAPNCode.Enabled = False
                        cmbAPNUnit.Enabled = False
                        spinAPNRangeL.Value = 0
                        spinAPNRangeL.Enabled = False
                        spinAPNRangeH.Value = 0
                        spinAPNRangeH.Enabled = False
                        txtAPNLocation.Text = ""
                        txtAPNLocation.Enabled = False
                        txtAPNNumber.Text = ""
                        txtAPNNumber.Enabled = False
                        txtAPNFunction.Text = ""
                        txtAPNFunction.Enabled = False
                    End If
                Else
                    ' Job type locked: the prefix still decides which measurement fields are
                    ' available, but no values are written or cleared.
                    If JobEdited.JobNumber.Length > 0 Then
                        If JobEdited.JobNumber.Substring(0, 1) = "A" Or JobEdited.JobNumber.Substring(0, 1) = "M" Then
                            Select Case JobEdited.JobNumber.Substring(0, 1)
                                Case Is = "A"
                                    cmbAPNCode.Enabled = True
                                    cmbAPNUnit.Enabled = True
                                    spinAPNRangeL.Enabled = True
                                    spinAPNRangeH.Enabled = True
                                    txtAPNLocation.Enabled = True
                                    txtAPNNumber.Enabled = True
                                    txtAPNFunction.Enabled = True
                                    cbtTrendReportsValues.Enabled = True
                                ' For an "M" job the code, unit and low range are made read-only
                                ' without assigning the fixed values used in the other branches,
                                ' so they keep what was loaded.
                                Case Is = "M"
                                    cmbAPNCode.Properties.ReadOnly = True
                                    cmbAPNUnit.Properties.ReadOnly = True
                                    spinAPNRangeL.Properties.ReadOnly = True
                                    txtAPNLocation.Enabled = True
                                    txtAPNNumber.Enabled = True
                                    txtAPNFunction.Enabled = True
                                    cbtTrendReportsValues.Enabled = True
                            End Select
                        Else
                            ' Other prefixes are disabled without clearing their values.
                            cmbAPNCode.Enabled = False
                            cmbAPNUnit.Enabled = False
                            spinAPNRangeL.Enabled = False
                            spinAPNRangeH.Enabled = False
                            txtAPNLocation.Enabled = False
                            txtAPNLocation.Enabled = False
                            txtAPNNumber.Enabled = False
                            txtAPNFunction.Enabled = False
                            cbtTrendReportsValues.Enabled = False
                        End If
                    Else
                        ' An empty job number disables the measurement fields but leaves
                        ' cbtTrendReportsValues untouched, and nothing else in Edit mode sets that
                        ' button.
                        cmbAPNCode.Enabled = False
                        cmbAPNUnit.Enabled = False
                        spinAPNRangeL.Enabled = False
                        spinAPNRangeH.Enabled = False
                        txtAPNLocation.Enabled = False
                        txtAPNLocation.Enabled = False
                        txtAPNNumber.Enabled = False
                        txtAPNFunction.Enabled = False
                    End If
                End If


            ' View mode: every field is read-only and only the non-editing actions stay available.
            ' No permission checks run.
            Case Is = "View"


                txtJobTitle.Properties.ReadOnly = True
                txtSurveyNumber.Properties.ReadOnly = True
                cmbDepartment.Properties.ReadOnly = True
                cmbJobType.Properties.ReadOnly = True
                cmbLayoutNumber.Properties.ReadOnly = True
                cmbLayoutTitle.Properties.ReadOnly = True
                cmbAdvancedReportTitle.Properties.ReadOnly = True
                chkCriticalEquipment.Properties.ReadOnly = True
                chkIsActiveJob.Properties.ReadOnly = True
                cmbIncharged.Properties.ReadOnly = True
                cmbDevice.Properties.ReadOnly = True
                cmbConfirmedBy.Properties.ReadOnly = True
                cmbMultireportMasterJob.Properties.ReadOnly = True
                txtDescription.Properties.ReadOnly = True


                ' For "A" and "M" jobs the measurement fields stay enabled from the baseline but
                ' become read-only, so their values can still be read. For any other prefix or an
                ' empty job number they are disabled.
                If JobEdited.JobNumber.Length > 0 Then
                    If JobEdited.JobNumber.Substring(0, 1) = "A" Or JobEdited.JobNumber.Substring(0, 1) = "M" Then

                        cmbAPNCode.Properties.ReadOnly = True
                        cmbAPNUnit.Properties.ReadOnly = True
                        spinAPNRangeL.Properties.ReadOnly = True
                        spinAPNRangeH.Properties.ReadOnly = True
                        txtAPNLocation.Properties.ReadOnly = True
                        txtAPNNumber.Properties.ReadOnly = True
                        txtAPNFunction.Properties.ReadOnly = True
                        cbtTrendReportsValues.Enabled = True
                    Else
                        cmbAPNCode.Enabled = False
                        cmbAPNUnit.Enabled = False
                        spinAPNRangeL.Enabled = False
                        spinAPNRangeH.Enabled = False
                        txtAPNLocation.Enabled = False
                        txtAPNNumber.Enabled = False
                        txtAPNFunction.Enabled = False
                        cbtTrendReportsValues.Enabled = False
                    End If
                Else
                    cmbAPNCode.Enabled = False
                    cmbAPNUnit.Enabled = False
                    spinAPNRangeL.Enabled = False
                    spinAPNRangeH.Enabled = False
                    txtAPNLocation.Enabled = False
                    txtAPNNumber.Enabled = False
                    txtAPNFunction.Enabled = False
                    cbtTrendReportsValues.Enabled = False
                End If

                ' Viewing allows work orders, saving the layout, printing, reporting and
                ' advanced-report trends, but not component change, rescheduling or exclusions.
                cbtChangeComponent.Enabled = False
                cbtWorkOrder.Enabled = True
                cbtSaveLayout.Enabled = True
                cbtPrintJob.Enabled = True
                cbtReportJob.Enabled = True
                cbtRescheduleJob.Enabled = False
                cbtReportExclusions.Enabled = False
                cbtTrendAdvancedReports.Enabled = True

                If JobEdited.LayoutItemStamp <> "" Then
                    cbtViewJobLayout.Enabled = True
                Else
                    cbtViewJobLayout.Enabled = False
                End If

                If JobEdited.AdvancedReportItemStamp <> "" Then
                    cbtViewAdvancedReport.Enabled = True
                Else
                    cbtViewAdvancedReport.Enabled = False
                End If

                ' The period box and all three period branches end with every schedule and
                ' due-window input read-only, so the period text here only matters for the group
                ' boxes chosen at the top.
                cmbPeriod.Properties.ReadOnly = True

                Select Case cmbPeriod.Text
                    Case Is = ""
                        spinPeriodDate.Properties.ReadOnly = True
                        dtpDueDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = True
                        spinDueHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                        chkIsDueWindow.Properties.ReadOnly = True
                        cmbDueWindowType.Properties.ReadOnly = True
                        spinDueWindow.Properties.ReadOnly = True

                    Case Is = "Hours"
                        spinPeriodDate.Properties.ReadOnly = True
                        dtpDueDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = True
                        spinDueHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                        chkIsDueWindow.Properties.ReadOnly = True
                        cmbDueWindowType.Properties.ReadOnly = True
                        spinDueWindow.Properties.ReadOnly = True
                    Case Else
                        spinPeriodDate.Properties.ReadOnly = True
                        dtpDueDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = True
                        spinDueHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                        chkIsDueWindow.Properties.ReadOnly = True
                        cmbDueWindowType.Properties.ReadOnly = True
                        spinDueWindow.Properties.ReadOnly = True
                End Select


        End Select

    End Sub

End Class
