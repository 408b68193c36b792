' Sets which editors and buttons of the job layout dialog can be changed, based on the open mode
' in flagOpenMode ("New", "Edit" or "View"), the first letter of JobLayoutEdited.LayoutCodeName,
' whether JobLayoutEdited has an advanced report stamp, and the text in cmbPeriod. It first makes
' every main editor writable, then the mode branch locks some of them again, sets the APN code
' default and, when a due window is checked, runs funValidateIsDueWindow again to show or clear an
' error on cmbDueWindowType. Last, GetAccessGranted may unlock department and job type in Edit
' mode, and may hide the two translate header buttons. The routine reads the current form and
' layout state, so the result holds only for the values present when it is called.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports IXNOVO.modErrHandler

Partial Public Class dlgJobLayoutNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Works in layers, so the order of steps matters. The writable baseline comes first, the mode
    ''' branch overrides it, and the access checks override both. If a step is moved, a later layer
    ''' can undo what an earlier one set.
    ''' </summary>
    Private Sub procSetUpButtons()
        Const cstrModuleName As String = "procSetUpButtons"

        ' Builds the window caption from the vessel name, the layout code and the mode. For
        ' example, vessel "V1", code "M12" and mode "Edit" give "V1 - job layout: M12 - [Edit]".
        Me.Text = Vessel.VesselName & " - job layout: " & JobLayoutEdited.LayoutCodeName & " - [" & flagOpenMode & "]"

        ' Baseline: every editor becomes writable here. The mode branch below sets the final
        ' read-only state, and if flagOpenMode matches no case, this baseline stays in place.
        txtJobLayoutTitle.Properties.ReadOnly = False
        cmbDepartment.Properties.ReadOnly = False

        cmbJobLayoutType.Properties.ReadOnly = False
        cmbAdvancedReportTitle.Properties.ReadOnly = False

        cmbIncharged.Properties.ReadOnly = False
        txtDescription.Properties.ReadOnly = False
        cmbAPNCode.Properties.ReadOnly = False

        ' Buttons 1 and 2 of the advanced report editor act on an existing report item, so they
        ' are enabled only when a stamp exists. Button 0 is never touched. The CType cast needs
        ' the editor's Properties to be a RepositoryItemButtonEdit, or it throws
        ' InvalidCastException.
        If JobLayoutEdited.AdvancedReportItemStamp <> "" Then
            CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Enabled = True
            CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(2).Enabled = True
        Else
            CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Enabled = False
            CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(2).Enabled = False
        End If

        ' The spin editors start writable. The New and Edit branches lock the spins that do not
        ' match the chosen period.
        cmbPeriod.Properties.ReadOnly = False
        spinPeriodDate.Properties.ReadOnly = False
        spinPeriodHours.Properties.ReadOnly = False
        spinRunHoursAlert.Properties.ReadOnly = False

        ' Uses exact string matching. An empty period disables both group boxes, "Hours" enables
        ' only the hours group, and any other non-empty text (any date-based period) enables only
        ' the date group.
        Select Case cmbPeriod.Text
            Case ""
                Me.gboxDateDependent.Enabled = False
                Me.gboxHoursDependent.Enabled = False
            Case "Hours"
                Me.gboxDateDependent.Enabled = False
                Me.gboxHoursDependent.Enabled = True
            Case Else
                Me.gboxDateDependent.Enabled = True
                Me.gboxHoursDependent.Enabled = False
        End Select

        ' Each mode sets its own editability, its own APN code handling and its own save/load
        ' button state.
        Select Case flagOpenMode
            Case "New"

                txtJobLayoutTitle.Properties.ReadOnly = False
                cmbDepartment.Properties.ReadOnly = False

                cmbJobLayoutType.Properties.ReadOnly = False
                cmbAdvancedReportTitle.Properties.ReadOnly = False
                cmbIncharged.Properties.ReadOnly = False
                txtDescription.Properties.ReadOnly = False

                ' The APN code depends on the first letter of the layout code. With "A" the code
                ' is cleared and editable. With "M" it is forced to "RI" and locked. Any other
                ' letter clears and disables it. In VB a Nothing string compares equal to "", so a
                ' missing code also goes to the final Else, and Substring is only reached when the
                ' code is non-empty.
                If JobLayoutEdited.LayoutCodeName <> "" Then ' apn code applicable
                    ' This uses Or, not OrElse, so both sides are evaluated. That is harmless here
                    ' because the string is already known to be non-empty.
                    If JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "A" Or JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "M" Then
                        Select Case JobLayoutEdited.LayoutCodeName.Substring(0, 1)
                            Case "A"
                                cmbAPNCode.EditValue = ""
                                cmbAPNCode.Enabled = True
                                cmbAPNCode.Properties.ReadOnly = False
                            Case "M"
                                cmbAPNCode.EditValue = "RI"
                                cmbAPNCode.Enabled = True
                                cmbAPNCode.Properties.ReadOnly = True
                        End Select
                    Else
                        cmbAPNCode.EditValue = ""
                        cmbAPNCode.Properties.ReadOnly = False
                        cmbAPNCode.Enabled = False
                    End If
                Else
                    cmbAPNCode.EditValue = ""
                    cmbAPNCode.Enabled = False
                End If

                ' Repeats the stamp rule from the baseline, so New mode ends with the same button
                ' state for the advanced report editor.
                If JobLayoutEdited.AdvancedReportItemStamp <> "" Then
                    CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Enabled = True
                    CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(2).Enabled = True
                Else
                    CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Enabled = False
                    CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(2).Enabled = False
                End If

                cmbPeriod.Properties.ReadOnly = False


                ' The period decides which value editors stay writable. An empty period locks all
                ' three spins and the due window controls. "Hours" unlocks the hours spin and the
                ' run hours alert. Any other period unlocks only the date spin.
                Select Case cmbPeriod.Text
                    Case ""
                        spinPeriodDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True

                        ' Without a period a due window has nothing to measure against, so a
                        ' checked due window is unchecked and its type is blanked before the
                        ' controls are locked.
                        If Me.chkIsDueWindow.Checked = True Then
                            Me.chkIsDueWindow.Checked = False
                            Me.cmbDueWindowType.Text = ""
                        End If
                        chkIsDueWindow.Properties.ReadOnly = True
                        Me.cmbDueWindowType.Properties.ReadOnly = True
                        Me.spinDueWindow.Properties.ReadOnly = True
                    Case "Hours"
                        spinPeriodDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = False
                        spinRunHoursAlert.Properties.ReadOnly = False


                        If Me.chkIsDueWindow.Checked = True Then
                            ' Checks the due window again against the hours period. CInt rounds
                            ' the spin's decimal value to the nearest whole number, with .5 going
                            ' to the even number, so 2.5 becomes 2. A result of 1 clears the error
                            ' on cmbDueWindowType, and -1 to -4 each set their own message. Any
                            ' other result leaves the current error text as it is.
                            Select Case funValidateIsDueWindow(cmbPeriod.Text, CInt(spinPeriodHours.Value), cmbDueWindowType.Text, CInt(spinDueWindow.Value))
                                Case 1
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "")
                                Case -1
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window period must be hours")
                                Case -2
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window can not be hours")
                                Case -3
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window period not defined")
                                Case -4
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window can not be greater than job's due period")
                            End Select
                        End If

                        chkIsDueWindow.Properties.ReadOnly = False
                        Me.cmbDueWindowType.Properties.ReadOnly = False
                        Me.spinDueWindow.Properties.ReadOnly = False
                    Case Else
                        spinPeriodDate.Properties.ReadOnly = False
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True

                        If Me.chkIsDueWindow.Checked = True Then
                            ' Same check as the Hours case, but the period length comes from
                            ' spinPeriodDate, because the chosen period is date-based.
                            Select Case funValidateIsDueWindow(cmbPeriod.Text, CInt(spinPeriodDate.Value), cmbDueWindowType.Text, CInt(spinDueWindow.Value))
                                Case 1
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "")
                                Case -1
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window period must be hours")
                                Case -2
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window can not be hours")
                                Case -3
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window period not defined")
                                Case -4
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window can not be greater than job's due period")
                            End Select
                        End If

                        chkIsDueWindow.Properties.ReadOnly = False
                        Me.cmbDueWindowType.Properties.ReadOnly = False
                        Me.spinDueWindow.Properties.ReadOnly = False

                End Select

                ' A new layout starts with Save disabled and Load enabled.
                cbtSaveLayout.Enabled = False
                cbtLoadLayout.Enabled = True

            ' In Edit mode, department and job type are locked first. The access checks further
            ' down may unlock them again.
            Case "Edit"

                txtJobLayoutTitle.Properties.ReadOnly = False
                cmbDepartment.Properties.ReadOnly = True

                cmbJobLayoutType.Properties.ReadOnly = True

                cmbAdvancedReportTitle.Properties.ReadOnly = False
                cmbIncharged.Properties.ReadOnly = False
                txtDescription.Properties.ReadOnly = False

                ' Same first-letter rules as New mode, but EditValue is left alone so the stored
                ' APN code is kept. The only exception is the later re-check, which forces "RI"
                ' for "M" codes.
                If JobLayoutEdited.LayoutCodeName <> "" Then ' apn code applicable
                    If JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "A" Or JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "M" Then
                        Select Case JobLayoutEdited.LayoutCodeName.Substring(0, 1)
                            Case "A"
                                cmbAPNCode.Enabled = True
                                cmbAPNCode.Properties.ReadOnly = False
                            Case "M"
                                cmbAPNCode.Enabled = True
                                cmbAPNCode.Properties.ReadOnly = True
                        End Select
                    Else
                        cmbAPNCode.Properties.ReadOnly = False
                        cmbAPNCode.Enabled = False
                    End If
                Else
                    cmbAPNCode.Enabled = False
                End If

                ' Same stamp rule as the other modes.
                If JobLayoutEdited.AdvancedReportItemStamp <> "" Then
                    CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Enabled = True
                    CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(2).Enabled = True
                Else
                    CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Enabled = False
                    CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(2).Enabled = False
                End If

                cmbPeriod.Properties.ReadOnly = False

                ' Same period rules as New mode: an empty period clears and locks the due window,
                ' "Hours" works from spinPeriodHours, and other periods work from spinPeriodDate.
                Select Case cmbPeriod.Text
                    Case ""
                        spinPeriodDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True

                        If Me.chkIsDueWindow.Checked = True Then
                            Me.chkIsDueWindow.Checked = False
                            Me.cmbDueWindowType.Text = ""
                        End If

                        chkIsDueWindow.Properties.ReadOnly = True
                        Me.cmbDueWindowType.Properties.ReadOnly = True
                        Me.spinDueWindow.Properties.ReadOnly = True
                    Case "Hours"
                        spinPeriodDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = False
                        spinRunHoursAlert.Properties.ReadOnly = False

                        If Me.chkIsDueWindow.Checked = True Then
                            ' Runs the due window check against the hours value. The error
                            ' messages match the New mode branch.
                            Select Case funValidateIsDueWindow(cmbPeriod.Text, CInt(spinPeriodHours.Value), cmbDueWindowType.Text, CInt(spinDueWindow.Value))
                                Case 1
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "")
                                Case -1
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window period must be hours")
                                Case -2
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window can not be hours")
                                Case -3
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window period not defined")
                                Case -4
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window can not be greater than job's due period")
                            End Select
                        End If

                        chkIsDueWindow.Properties.ReadOnly = False
                        Me.cmbDueWindowType.Properties.ReadOnly = False
                        Me.spinDueWindow.Properties.ReadOnly = False
                    Case Else
                        spinPeriodDate.Properties.ReadOnly = False
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True

                        If Me.chkIsDueWindow.Checked = True Then
                            ' Runs the due window check against the date value for non-hour
                            ' periods.
                            Select Case funValidateIsDueWindow(cmbPeriod.Text, CInt(spinPeriodDate.Value), cmbDueWindowType.Text, CInt(spinDueWindow.Value))
                                Case 1
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "")
                                Case -1
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window period must be hours")
                                Case -2
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window can not be hours")
                                Case -3
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window period not defined")
                                Case -4
                                    Me.provErrEntry.SetError(Me.cmbDueWindowType, "Due window can not be greater than job's due period")
                            End Select
                        End If

                        chkIsDueWindow.Properties.ReadOnly = False
                        Me.cmbDueWindowType.Properties.ReadOnly = False
                        Me.spinDueWindow.Properties.ReadOnly = False
                End Select

                ' When editing, both Save and Load are enabled.
                cbtSaveLayout.Enabled = True
                cbtLoadLayout.Enabled = True

                ' access denied
                If cmbDepartment.Properties.ReadOnly = True Then
                    cmbDepartment.Properties.ReadOnly = Not GetAccessGranted("dlgJobLayoutNewEdit", "cmbDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

                If cmbJobLayoutType.Properties.ReadOnly = True Then
                    ' Same access rule for the job type editor: its read-only flag becomes the
                    ' opposite of the grant.
                    cmbJobLayoutType.Properties.ReadOnly = Not GetAccessGranted("dlgJobLayoutNewEdit", "cmbJobLayoutType", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

                ' This tests whether the job type editor ended up writable, meaning access was
                ' granted. If it did, the APN code rules run again, and an "M" code is forced back
                ' to "RI". An empty code compares equal to Nothing in VB, so Substring is only
                ' called on a non-empty string.
                If cmbJobLayoutType.Properties.ReadOnly = False Then ' job type is machinery

                    If JobLayoutEdited.LayoutCodeName <> Nothing Then
                        Select Case JobLayoutEdited.LayoutCodeName.Substring(0, 1)
                            Case "A"
                                cmbAPNCode.Enabled = True
                                cmbAPNCode.Properties.ReadOnly = False
                            Case "M"
                                cmbAPNCode.EditValue = "RI"
                                cmbAPNCode.Enabled = True
                                cmbAPNCode.Properties.ReadOnly = True
                            Case Else
                                cmbAPNCode.Properties.ReadOnly = False
                                cmbAPNCode.Enabled = False
                        End Select
                    Else
                        cmbAPNCode.EditValue = ""
                        cmbAPNCode.Enabled = False
                    End If
                Else
                    ' If job type stays locked, this only adjusts the APN editor's state without
                    ' changing its value. "A" enables it, "M" makes it read-only and other letters
                    ' disable it. The Length test guards Substring.
                    If JobLayoutEdited.LayoutCodeName <> Nothing Then
                        If JobLayoutEdited.LayoutCodeName.Length > 0 Then
                            Select Case JobLayoutEdited.LayoutCodeName.Substring(0, 1)
                                Case "A"
                                    cmbAPNCode.Enabled = True
                                Case "M"
                                    cmbAPNCode.Properties.ReadOnly = True
                                Case Else
                                    cmbAPNCode.Enabled = False
                            End Select
                        End If
                    End If
                End If

            ' View mode locks every field, enables Save and disables Load.
            Case "View"


                txtJobLayoutTitle.Properties.ReadOnly = True
                cmbDepartment.Properties.ReadOnly = True

                cmbJobLayoutType.Properties.ReadOnly = True
                cmbAdvancedReportTitle.Properties.ReadOnly = True


                cmbIncharged.Properties.ReadOnly = True
                txtDescription.Properties.ReadOnly = True

                ' In View mode an APN code starting with "A" or "M" stays enabled but read-only,
                ' so it can still be read. Any other or empty code disables the editor.
                If JobLayoutEdited.LayoutCodeName <> Nothing Then
                    If JobLayoutEdited.LayoutCodeName.Length > 0 Then
                        Select Case JobLayoutEdited.LayoutCodeName.Substring(0, 1)
                            Case "A"
                                cmbAPNCode.Properties.ReadOnly = True
                            Case "M"
                                cmbAPNCode.Properties.ReadOnly = True
                                cmbAPNCode.Properties.ReadOnly = True
                            Case Else
                                cmbAPNCode.Enabled = False
                        End Select
                    Else
                        cmbAPNCode.Enabled = False
                    End If
                Else
                    cmbAPNCode.Enabled = False
                End If


                ' The advanced report buttons follow the stamp rule even in View mode, so an
                ' existing report item keeps its two buttons enabled.
                If JobLayoutEdited.AdvancedReportItemStamp <> "" Then
                    CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Enabled = True
                    CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(2).Enabled = True
                Else
                    CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Enabled = False
                    CType(cmbAdvancedReportTitle.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(2).Enabled = False
                End If

                ' Every period case locks all value and due window editors. Unlike New and Edit,
                ' View does not clear a checked due window and does not check it again.
                cmbPeriod.Properties.ReadOnly = True


                Select Case cmbPeriod.Text
                    Case ""
                        spinPeriodDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True

                        chkIsDueWindow.Properties.ReadOnly = True
                        Me.cmbDueWindowType.Properties.ReadOnly = True
                        Me.spinDueWindow.Properties.ReadOnly = True
                    Case "Hours"
                        spinPeriodDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True

                        chkIsDueWindow.Properties.ReadOnly = True
                        Me.cmbDueWindowType.Properties.ReadOnly = True
                        Me.spinDueWindow.Properties.ReadOnly = True
                    Case Else
                        spinPeriodDate.Properties.ReadOnly = True
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True

                        chkIsDueWindow.Properties.ReadOnly = True
                        Me.cmbDueWindowType.Properties.ReadOnly = True
                        Me.spinDueWindow.Properties.ReadOnly = True
                End Select

                cbtSaveLayout.Enabled = True
                cbtLoadLayout.Enabled = False

        End Select

        ' buttons enabling
        If gboxJobLayoutGeneral.CustomHeaderButtons(0).Properties.Visible = True Then
            ' These lines can only hide the translate buttons. The visibility is replaced by the
            ' access result only when the button is already visible, so a hidden button never
            ' becomes visible here.
            gboxJobLayoutGeneral.CustomHeaderButtons(0).Properties.Visible = GetAccessGranted("dlgJobLayoutNewEdit", "TranslateTitleButton", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If gboxJobLayoutGeneral.CustomHeaderButtons(1).Properties.Visible = True Then
            ' Same one-way hiding rule for the second header button, checked against its own
            ' access key.
            gboxJobLayoutGeneral.CustomHeaderButtons(1).Properties.Visible = GetAccessGranted("dlgJobLayoutNewEdit", "TranslateDescriptionButton", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If


    End Sub


End Class
