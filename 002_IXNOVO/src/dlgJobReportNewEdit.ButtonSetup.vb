' Sets which controls of the job report dialog can be edited, clicked or focused, based on two
' flags: the open mode ("New", "Edit" or "View") and the report source ("Planned job", "Unplanned
' job" or "Work order"). procSetUpButtons reads these flags and the JobReportNewEdit record: the
' first letter of the job number, the advanced report type and content, and the external report
' file. For edits of planned jobs it also reads JobReported's confirmation settings and the
' logged-in user held by frmZALVINIA.ZALVINIA. The procedure only writes control properties and
' saves nothing. The change-component button gets a permission check at the very end, so that
' check sees the state left by whichever branch ran.
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class dlgJobReportNewEdit
    Inherits DevExpress.XtraEditors.XtraForm


    'Side procedures

    Private Sub procSetUpButtons()

        ' The outer branch is on the open mode. A flagOpenMode value other than "New", "Edit" or
        ' "View" matches no case. In that case every control keeps its current state, and only the
        ' closing access check on cbtChangeComponent can still change anything.
        Select Case flagOpenMode
            Case "New"
                ' In New and Edit modes the report source picks the field layout. A source string
                ' outside the three cases leaves the controls as they were.
                Select Case flagEditReportSource
                    Case "Planned job"
                        ' A planned job keeps its title read-only and puts the cursor in the
                        ' description. An unplanned job does the reverse and focuses the title.
                        txtTitle.Properties.ReadOnly = True
                        txtDescription.Properties.ReadOnly = False
                        txtDescription.Focus()

                        dtpDate.Properties.ReadOnly = False
                        spinRunHours.Properties.ReadOnly = False
                        ' In both New and Edit modes, percent completed is editable only for work
                        ' orders. It stays read-only here.
                        spinPercentCompleted.Properties.ReadOnly = True

                        ' The external-file block further down sets this button to True again in
                        ' both of its branches. This assignment therefore never decides the final
                        ' state.
                        cbtEncloseDocumentFile.Enabled = True

                        ' The button is disabled here, so the closing access check skips it for a
                        ' new planned-job report.
                        cbtChangeComponent.Enabled = False

                        ' Precondition: JobNumber must hold at least one character. Substring(0,
                        ' 1) throws on an empty string and fails on Nothing. For example, "A1040"
                        ' yields "A" and enables the APN inputs, while "P1040" falls through to
                        ' Case Else.
                        Select Case JobReportNewEdit.JobNumber.Substring(0, 1)
                            ' Job numbers starting with "A" or "M" get the same treatment: the APN
                            ' label, value and result are enabled and editable.
                            Case "A"
                                txtlblAPNCode.Enabled = True
                                spinAPNValue.Enabled = True
                                spinAPNValue.Properties.ReadOnly = False
                                cmbAPNResult.Enabled = True
                                cmbAPNResult.Properties.ReadOnly = False
                            Case "M"
                                txtlblAPNCode.Enabled = True
                                spinAPNValue.Enabled = True
                                spinAPNValue.Properties.ReadOnly = False
                                cmbAPNResult.Enabled = True
                                cmbAPNResult.Properties.ReadOnly = False
                            ' For any other first letter, the APN controls are disabled. ReadOnly
                            ' is still set to False, so the disabled state alone is what blocks
                            ' input.
                            Case Else
                                txtlblAPNCode.Enabled = False
                                spinAPNValue.Enabled = False
                                spinAPNValue.Properties.ReadOnly = False
                                cmbAPNResult.Enabled = False
                                cmbAPNResult.Properties.ReadOnly = False
                        End Select

                        ' Only the types "File" and "Internal" are handled. Any other
                        ' AdvancedReportType leaves all advanced-report controls, including the
                        ' label text, unchanged.
                        Select Case JobReportNewEdit.AdvancedReportType
                            Case "File"
                                ' A non-empty AdvancedReport of type "File" counts as enclosed.
                                ' Enclosing again is blocked, view and edit are offered, the
                                ' exchange checkbox becomes editable, and the internal tab panel
                                ' is disabled.
                                If JobReportNewEdit.AdvancedReport <> "" Then
                                    cbtEncloseAdvancedReport.Enabled = False
                                    cbtViewAdvancedReport.Enabled = True
                                    cbtEditAdvancedReport.Enabled = True
                                    lblAdvancedReportInfo.Text = "Enclosed"
                                    chkExchangeAdvancedReport.Properties.ReadOnly = False
                                    tabpanAdvancedReportInternal.Enabled = False
                                Else
                                    ' With no file content, only enclosing is offered.
                                    ' tabpanAdvancedReportInternal is not assigned in this branch
                                    ' and keeps its prior Enabled value.
                                    cbtEncloseAdvancedReport.Enabled = True
                                    cbtViewAdvancedReport.Enabled = False
                                    cbtEditAdvancedReport.Enabled = False
                                    lblAdvancedReportInfo.Text = "Not enclosed"
                                    chkExchangeAdvancedReport.Properties.ReadOnly = True
                                End If
                            ' For "Internal", all three file buttons are off and the label always
                            ' reads "Not enclosed", even when AdvancedReport holds content. That
                            ' content only controls the internal tab panel below.
                            Case "Internal"
                                cbtEncloseAdvancedReport.Enabled = False
                                cbtViewAdvancedReport.Enabled = False
                                cbtEditAdvancedReport.Enabled = False
                                lblAdvancedReportInfo.Text = "Not enclosed"
                                chkExchangeAdvancedReport.Properties.ReadOnly = True


                                ' The internal tab panel is enabled only when there is internal
                                ' report text to show.
                                If JobReportNewEdit.AdvancedReport <> "" Then
                                    tabpanAdvancedReportInternal.Enabled = True
                                Else
                                    tabpanAdvancedReportInternal.Enabled = False
                                End If

                        End Select

                        ' The enclose-document button stays enabled whether or not a file is
                        ' attached. View and cancel need a non-empty ExternalReportFile, and the
                        ' label follows the same test.
                        If JobReportNewEdit.ExternalReportFile <> "" Then
                            cbtEncloseDocumentFile.Enabled = True
                            cbtViewExternalReportFile.Enabled = True
                            cbtCancelExternalFile.Enabled = True
                            lblEnclosedFileInfo.Text = "Enclosed"
                        Else
                            cbtEncloseDocumentFile.Enabled = True
                            cbtViewExternalReportFile.Enabled = False
                            cbtCancelExternalFile.Enabled = False
                            lblEnclosedFileInfo.Text = "Not enclosed"
                        End If

                        ' Confirmation is never possible while a report is being created.
                        gboxConfirm.Enabled = False

                        ' Printing is disabled in New mode. Only the Edit and View branches enable
                        ' cbtPrintReport.
                        cbtPrintReport.Enabled = False

                    ' For a new unplanned job, JobNumber is never read, so the one-character
                    ' precondition does not apply. cbtChangeComponent is not assigned in this
                    ' branch, so the closing access check sees whatever Enabled value it already
                    ' had.
                    Case "Unplanned job"
                        txtTitle.Properties.ReadOnly = False
                        txtTitle.Focus()
                        txtDescription.Properties.ReadOnly = False

                        dtpDate.Properties.ReadOnly = False
                        spinRunHours.Properties.ReadOnly = False
                        spinPercentCompleted.Properties.ReadOnly = True

                        ' The APN controls are disabled for unplanned jobs regardless of the job
                        ' number.
                        txtlblAPNCode.Enabled = False
                        spinAPNValue.Enabled = False
                        spinAPNValue.Properties.ReadOnly = False
                        cmbAPNResult.Enabled = False
                        cmbAPNResult.Properties.ReadOnly = False

                        ' Same advanced-report rules as the planned-job branch: "File" with
                        ' content counts as enclosed, and "Internal" only toggles the internal tab
                        ' panel.
                        Select Case JobReportNewEdit.AdvancedReportType
                            Case "File"
                                If JobReportNewEdit.AdvancedReport <> "" Then
                                    cbtEncloseAdvancedReport.Enabled = False
                                    cbtViewAdvancedReport.Enabled = True
                                    cbtEditAdvancedReport.Enabled = True
                                    lblAdvancedReportInfo.Text = "Enclosed"
                                    chkExchangeAdvancedReport.Properties.ReadOnly = False
                                    tabpanAdvancedReportInternal.Enabled = False
                                Else
                                    cbtEncloseAdvancedReport.Enabled = True
                                    cbtViewAdvancedReport.Enabled = False
                                    cbtEditAdvancedReport.Enabled = False
                                    lblAdvancedReportInfo.Text = "Not enclosed"
                                    chkExchangeAdvancedReport.Properties.ReadOnly = True
                                End If
                            Case "Internal"
                                cbtEncloseAdvancedReport.Enabled = False
                                cbtViewAdvancedReport.Enabled = False
                                cbtEditAdvancedReport.Enabled = False
                                lblAdvancedReportInfo.Text = "Not enclosed"
                                chkExchangeAdvancedReport.Properties.ReadOnly = True


                                If JobReportNewEdit.AdvancedReport <> "" Then
                                    tabpanAdvancedReportInternal.Enabled = True
                                Else
                                    tabpanAdvancedReportInternal.Enabled = False
                                End If

                        End Select

                        ' Same external-file rules as above. Enclosing stays possible, while view
                        ' and cancel require a stored file name.
                        If JobReportNewEdit.ExternalReportFile <> "" Then
                            cbtEncloseDocumentFile.Enabled = True
                            cbtViewExternalReportFile.Enabled = True
                            cbtCancelExternalFile.Enabled = True
                            lblEnclosedFileInfo.Text = "Enclosed"
                        Else
                            cbtEncloseDocumentFile.Enabled = True
                            cbtViewExternalReportFile.Enabled = False
                            cbtCancelExternalFile.Enabled = False
                            lblEnclosedFileInfo.Text = "Not enclosed"
                        End If

                        ' Confirmation stays off for new unplanned-job reports.
                        gboxConfirm.Enabled = False

                        cbtPrintReport.Enabled = False

                    ' For a new work order, the title is fixed and the description is focused.
                    ' This is the only New-mode source where percent completed can be typed in.
                    ' cbtChangeComponent is not assigned here either.
                    Case "Work order"
                        txtTitle.Properties.ReadOnly = True
                        txtDescription.Properties.ReadOnly = False
                        txtDescription.Focus()

                        dtpDate.Properties.ReadOnly = False
                        spinRunHours.Properties.ReadOnly = False
                        spinPercentCompleted.Properties.ReadOnly = False

                        ' APN input is disabled for work orders in every mode except View.
                        txtlblAPNCode.Enabled = False
                        spinAPNValue.Enabled = False
                        spinAPNValue.Properties.ReadOnly = False
                        cmbAPNResult.Enabled = False
                        cmbAPNResult.Properties.ReadOnly = False

                        ' The advanced-report rules here match the other New-mode branches.
                        Select Case JobReportNewEdit.AdvancedReportType
                            Case "File"
                                If JobReportNewEdit.AdvancedReport <> "" Then
                                    cbtEncloseAdvancedReport.Enabled = False
                                    cbtViewAdvancedReport.Enabled = True
                                    cbtEditAdvancedReport.Enabled = True
                                    lblAdvancedReportInfo.Text = "Enclosed"
                                    chkExchangeAdvancedReport.Properties.ReadOnly = False
                                    tabpanAdvancedReportInternal.Enabled = False
                                Else
                                    cbtEncloseAdvancedReport.Enabled = True
                                    cbtViewAdvancedReport.Enabled = False
                                    cbtEditAdvancedReport.Enabled = False
                                    lblAdvancedReportInfo.Text = "Not enclosed"
                                    chkExchangeAdvancedReport.Properties.ReadOnly = True
                                End If
                            Case "Internal"
                                cbtEncloseAdvancedReport.Enabled = False
                                cbtViewAdvancedReport.Enabled = False
                                cbtEditAdvancedReport.Enabled = False
                                lblAdvancedReportInfo.Text = "Not enclosed"
                                chkExchangeAdvancedReport.Properties.ReadOnly = True


                                If JobReportNewEdit.AdvancedReport <> "" Then
                                    tabpanAdvancedReportInternal.Enabled = True
                                Else
                                    tabpanAdvancedReportInternal.Enabled = False
                                End If

                        End Select

                        ' The external-file rules here match the other New-mode branches.
                        If JobReportNewEdit.ExternalReportFile <> "" Then
                            cbtEncloseDocumentFile.Enabled = True
                            cbtViewExternalReportFile.Enabled = True
                            cbtCancelExternalFile.Enabled = True
                            lblEnclosedFileInfo.Text = "Enclosed"
                        Else
                            cbtEncloseDocumentFile.Enabled = True
                            cbtViewExternalReportFile.Enabled = False
                            cbtCancelExternalFile.Enabled = False
                            lblEnclosedFileInfo.Text = "Not enclosed"
                        End If

                        ' Confirmation and printing stay off until the report is opened in Edit or
                        ' View mode.
                        gboxConfirm.Enabled = False

                        cbtPrintReport.Enabled = False

                End Select

            ' In Edit mode, every source enables cbtChangeComponent, subject to the closing access
            ' check, and every source enables printing. Only the planned-job source can enable the
            ' confirmation group.
            Case "Edit"
                Select Case flagEditReportSource
                    ' The field layout matches the New-mode planned job, including the APN rules
                    ' that depend on the job number's first letter.
                    Case "Planned job"
                        txtTitle.Properties.ReadOnly = True
                        txtDescription.Properties.ReadOnly = False
                        txtDescription.Focus()

                        dtpDate.Properties.ReadOnly = False
                        spinRunHours.Properties.ReadOnly = False
                        spinPercentCompleted.Properties.ReadOnly = True

                        ' This False is overwritten by the "File" branch below when AdvancedReport
                        ' is empty. For example, type "File" with AdvancedReport = "" leaves
                        ' cbtEncloseAdvancedReport enabled.
                        cbtEncloseAdvancedReport.Enabled = False

                        cbtChangeComponent.Enabled = True

                        ' The same precondition applies: JobNumber needs at least one character or
                        ' Substring(0, 1) throws.
                        Select Case JobReportNewEdit.JobNumber.Substring(0, 1)
                            Case "A"
                                txtlblAPNCode.Enabled = True
                                spinAPNValue.Enabled = True
                                spinAPNValue.Properties.ReadOnly = False
                                cmbAPNResult.Enabled = True
                                cmbAPNResult.Properties.ReadOnly = False
                            Case "M"
                                txtlblAPNCode.Enabled = True
                                spinAPNValue.Enabled = True
                                spinAPNValue.Properties.ReadOnly = False
                                cmbAPNResult.Enabled = True
                                cmbAPNResult.Properties.ReadOnly = False
                            Case Else
                                txtlblAPNCode.Enabled = False
                                spinAPNValue.Enabled = False
                                spinAPNValue.Properties.ReadOnly = False
                                cmbAPNResult.Enabled = False
                                cmbAPNResult.Properties.ReadOnly = False
                        End Select

                        ' Advanced-report handling is identical to New mode, so edit and view stay
                        ' available for an enclosed file.
                        Select Case JobReportNewEdit.AdvancedReportType
                            Case "File"
                                If JobReportNewEdit.AdvancedReport <> "" Then
                                    cbtEncloseAdvancedReport.Enabled = False
                                    cbtViewAdvancedReport.Enabled = True
                                    cbtEditAdvancedReport.Enabled = True
                                    lblAdvancedReportInfo.Text = "Enclosed"
                                    chkExchangeAdvancedReport.Properties.ReadOnly = False
                                    tabpanAdvancedReportInternal.Enabled = False
                                Else
                                    cbtEncloseAdvancedReport.Enabled = True
                                    cbtViewAdvancedReport.Enabled = False
                                    cbtEditAdvancedReport.Enabled = False
                                    lblAdvancedReportInfo.Text = "Not enclosed"
                                    chkExchangeAdvancedReport.Properties.ReadOnly = True
                                End If
                            Case "Internal"
                                cbtEncloseAdvancedReport.Enabled = False
                                cbtViewAdvancedReport.Enabled = False
                                cbtEditAdvancedReport.Enabled = False
                                lblAdvancedReportInfo.Text = "Not enclosed"
                                chkExchangeAdvancedReport.Properties.ReadOnly = True


                                If JobReportNewEdit.AdvancedReport <> "" Then
                                    tabpanAdvancedReportInternal.Enabled = True
                                Else
                                    tabpanAdvancedReportInternal.Enabled = False
                                End If

                        End Select

                        ' The external-file handling is identical to New mode.
                        If JobReportNewEdit.ExternalReportFile <> "" Then
                            cbtEncloseDocumentFile.Enabled = True
                            cbtViewExternalReportFile.Enabled = True
                            cbtCancelExternalFile.Enabled = True
                            lblEnclosedFileInfo.Text = "Enclosed"
                        Else
                            cbtEncloseDocumentFile.Enabled = True
                            cbtViewExternalReportFile.Enabled = False
                            cbtCancelExternalFile.Enabled = False
                            lblEnclosedFileInfo.Text = "Not enclosed"
                        End If

                        ' The confirmation group opens only when JobReported requires confirmation
                        ' and the user matches. JobReported is read only in this branch.
                        If JobReported.IsConfirmRequired Then

                            ' Either the user's Position equals ConfirmPosition, or the user's
                            ' AccessLevel is "9". VB's Or evaluates both comparisons. For example,
                            ' with confirmation required and different positions, AccessLevel "9"
                            ' still enables the group, while any other level disables it.
                            If JobReported.ConfirmPosition = frmZALVINIA.ZALVINIA.User.Position Or frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Then
                                gboxConfirm.Enabled = True
                            Else
                                gboxConfirm.Enabled = False
                            End If
                        Else
                            gboxConfirm.Enabled = False
                        End If

                        ' Printing is available once an existing planned-job report is being
                        ' edited.
                        cbtPrintReport.Enabled = True

                    ' An unplanned job in Edit mode keeps the title editable and focused, and APN
                    ' input disabled. cbtChangeComponent is enabled here, unlike in New mode.
                    Case "Unplanned job"
                        txtTitle.Properties.ReadOnly = False
                        txtTitle.Focus()
                        txtDescription.Properties.ReadOnly = False

                        dtpDate.Properties.ReadOnly = False
                        spinRunHours.Properties.ReadOnly = False
                        spinPercentCompleted.Properties.ReadOnly = True

                        ' This is overwritten by the "File" branch when no advanced report file is
                        ' enclosed, exactly as for planned jobs.
                        cbtEncloseAdvancedReport.Enabled = False

                        cbtChangeComponent.Enabled = True

                        txtlblAPNCode.Enabled = False
                        spinAPNValue.Enabled = False
                        spinAPNValue.Properties.ReadOnly = False
                        cmbAPNResult.Enabled = False
                        cmbAPNResult.Properties.ReadOnly = False

                        ' The advanced-report rules here match the planned-job edit branch.
                        Select Case JobReportNewEdit.AdvancedReportType
                            Case "File"
                                If JobReportNewEdit.AdvancedReport <> "" Then
                                    cbtEncloseAdvancedReport.Enabled = False
                                    cbtViewAdvancedReport.Enabled = True
                                    cbtEditAdvancedReport.Enabled = True
                                    lblAdvancedReportInfo.Text = "Enclosed"
                                    chkExchangeAdvancedReport.Properties.ReadOnly = False
                                    tabpanAdvancedReportInternal.Enabled = False
                                Else
                                    cbtEncloseAdvancedReport.Enabled = True
                                    cbtViewAdvancedReport.Enabled = False
                                    cbtEditAdvancedReport.Enabled = False
                                    lblAdvancedReportInfo.Text = "Not enclosed"
                                    chkExchangeAdvancedReport.Properties.ReadOnly = True
                                End If
                            Case "Internal"
                                cbtEncloseAdvancedReport.Enabled = False
                                cbtViewAdvancedReport.Enabled = False
                                cbtEditAdvancedReport.Enabled = False
                                lblAdvancedReportInfo.Text = "Not enclosed"
                                chkExchangeAdvancedReport.Properties.ReadOnly = True


                                If JobReportNewEdit.AdvancedReport <> "" Then
                                    tabpanAdvancedReportInternal.Enabled = True
                                Else
                                    tabpanAdvancedReportInternal.Enabled = False
                                End If

                        End Select

                        ' The external-file rules here match the planned-job edit branch.
                        If JobReportNewEdit.ExternalReportFile <> "" Then
                            cbtEncloseDocumentFile.Enabled = True
                            cbtViewExternalReportFile.Enabled = True
                            cbtCancelExternalFile.Enabled = True
                            lblEnclosedFileInfo.Text = "Enclosed"
                        Else
                            cbtEncloseDocumentFile.Enabled = True
                            cbtViewExternalReportFile.Enabled = False
                            cbtCancelExternalFile.Enabled = False
                            lblEnclosedFileInfo.Text = "Not enclosed"
                        End If

                        ' Unplanned-job reports never enable confirmation, even when the user
                        ' would qualify.
                        gboxConfirm.Enabled = False

                        cbtPrintReport.Enabled = True

                    ' A work order in Edit mode keeps the title read-only and allows percent
                    ' completed to be changed. This mirrors the New-mode work order, except for
                    ' the component button and printing.
                    Case "Work order"
                        txtTitle.Properties.ReadOnly = True
                        txtDescription.Properties.ReadOnly = False
                        txtDescription.Focus()

                        dtpDate.Properties.ReadOnly = False
                        spinRunHours.Properties.ReadOnly = False
                        spinPercentCompleted.Properties.ReadOnly = False

                        ' This can also be reversed by the "File" branch when AdvancedReport is
                        ' empty.
                        cbtEncloseAdvancedReport.Enabled = False

                        cbtChangeComponent.Enabled = True

                        txtlblAPNCode.Enabled = False
                        spinAPNValue.Enabled = False
                        spinAPNValue.Properties.ReadOnly = False
                        cmbAPNResult.Enabled = False
                        cmbAPNResult.Properties.ReadOnly = False

                        ' The advanced-report rules here match the other Edit-mode branches.
                        Select Case JobReportNewEdit.AdvancedReportType
                            Case "File"
                                If JobReportNewEdit.AdvancedReport <> "" Then
                                    cbtEncloseAdvancedReport.Enabled = False
                                    cbtViewAdvancedReport.Enabled = True
                                    cbtEditAdvancedReport.Enabled = True
                                    lblAdvancedReportInfo.Text = "Enclosed"
                                    chkExchangeAdvancedReport.Properties.ReadOnly = False
                                    tabpanAdvancedReportInternal.Enabled = False
                                Else
                                    cbtEncloseAdvancedReport.Enabled = True
                                    cbtViewAdvancedReport.Enabled = False
                                    cbtEditAdvancedReport.Enabled = False
                                    lblAdvancedReportInfo.Text = "Not enclosed"
                                    chkExchangeAdvancedReport.Properties.ReadOnly = True
                                End If
                            Case "Internal"
                                cbtEncloseAdvancedReport.Enabled = False
                                cbtViewAdvancedReport.Enabled = False
                                cbtEditAdvancedReport.Enabled = False
                                lblAdvancedReportInfo.Text = "Not enclosed"
                                chkExchangeAdvancedReport.Properties.ReadOnly = True


                                If JobReportNewEdit.AdvancedReport <> "" Then
                                    tabpanAdvancedReportInternal.Enabled = True
                                Else
                                    tabpanAdvancedReportInternal.Enabled = False
                                End If

                        End Select

                        ' The external-file rules here match the other Edit-mode branches.
                        If JobReportNewEdit.ExternalReportFile <> "" Then
                            cbtEncloseDocumentFile.Enabled = True
                            cbtViewExternalReportFile.Enabled = True
                            cbtCancelExternalFile.Enabled = True
                            lblEnclosedFileInfo.Text = "Enclosed"
                        Else
                            cbtEncloseDocumentFile.Enabled = True
                            cbtViewExternalReportFile.Enabled = False
                            cbtCancelExternalFile.Enabled = False
                            lblEnclosedFileInfo.Text = "Not enclosed"
                        End If

                        ' Work-order reports never enable the confirmation group.
                        gboxConfirm.Enabled = False

                        cbtPrintReport.Enabled = True

                End Select

            ' View mode ignores the report source. Every text, date and spin field is made
            ' read-only in one place.
            Case "View"
                txtTitle.Properties.ReadOnly = True
                txtDescription.Properties.ReadOnly = True

                dtpDate.Properties.ReadOnly = True
                spinRunHours.Properties.ReadOnly = True
                spinPercentCompleted.Properties.ReadOnly = True

                ' Every advanced-report branch below also leaves this button disabled, so
                ' enclosing is never possible in View mode.
                cbtEncloseAdvancedReport.Enabled = False

                ' The button is disabled, so the closing access check is skipped in View mode.
                cbtChangeComponent.Enabled = False

                ' This read-only setting is overwritten by the "File" branch below when
                ' AdvancedReport has content. In that case the exchange checkbox is editable even
                ' in View mode.
                chkExchangeAdvancedReport.Properties.ReadOnly = True

                ' The APN controls are enabled but read-only for every job number, so their values
                ' display normally and cannot be changed.
                txtlblAPNCode.Enabled = True
                spinAPNValue.Enabled = True
                spinAPNValue.Properties.ReadOnly = True
                cmbAPNResult.Enabled = True
                cmbAPNResult.Properties.ReadOnly = True

                ' In View mode, only cbtViewAdvancedReport can be enabled, and only for type
                ' "File" with content. Editing and enclosing stay off in every case.
                Select Case JobReportNewEdit.AdvancedReportType
                    Case "File"
                        If JobReportNewEdit.AdvancedReport <> "" Then
                            cbtEncloseAdvancedReport.Enabled = False
                            cbtViewAdvancedReport.Enabled = True
                            cbtEditAdvancedReport.Enabled = False
                            lblAdvancedReportInfo.Text = "Enclosed"
                            chkExchangeAdvancedReport.Properties.ReadOnly = False
                            tabpanAdvancedReportInternal.Enabled = False
                        Else
                            cbtEncloseAdvancedReport.Enabled = False
                            cbtViewAdvancedReport.Enabled = False
                            cbtEditAdvancedReport.Enabled = False
                            lblAdvancedReportInfo.Text = "Not enclosed"
                            chkExchangeAdvancedReport.Properties.ReadOnly = True
                        End If
                    Case "Internal"
                        cbtEncloseAdvancedReport.Enabled = False
                        cbtViewAdvancedReport.Enabled = False
                        cbtEditAdvancedReport.Enabled = False
                        lblAdvancedReportInfo.Text = "Not enclosed"
                        chkExchangeAdvancedReport.Properties.ReadOnly = True


                        ' As in the other modes, the internal tab panel depends only on whether
                        ' AdvancedReport has text.
                        If JobReportNewEdit.AdvancedReport <> "" Then
                            tabpanAdvancedReportInternal.Enabled = True
                        Else
                            tabpanAdvancedReportInternal.Enabled = False
                        End If

                End Select

                ' An attached external file can only be opened here. Enclosing and cancelling are
                ' disabled whether a file exists or not.
                If JobReportNewEdit.ExternalReportFile <> "" Then
                    cbtEncloseDocumentFile.Enabled = False
                    cbtViewExternalReportFile.Enabled = True
                    cbtCancelExternalFile.Enabled = False
                    lblEnclosedFileInfo.Text = "Enclosed"
                Else
                    cbtEncloseDocumentFile.Enabled = False
                    cbtViewExternalReportFile.Enabled = False
                    cbtCancelExternalFile.Enabled = False
                    lblEnclosedFileInfo.Text = "Not enclosed"
                End If

                ' The confirmation group is always disabled in View mode.
                gboxConfirm.Enabled = False

                ' Printing stays available in View mode.
                cbtPrintReport.Enabled = True

        End Select

        ' The permission check can only narrow access: it runs only when a branch left the button
        ' enabled, and its result replaces Enabled. A disabled button is never enabled here. For
        ' example, Edit mode sets it True, and a denied check then turns it off.
        If cbtChangeComponent.Enabled Then
            ' The check receives this form's name, the control's name, the current user's
            ' AccessLevel and the vessels connection string. The same user object is also used for
            ' the confirmation test above.
            cbtChangeComponent.Enabled = GetAccessGranted("dlgJobReportNewEdit", "cbtChangeComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

    End Sub

End Class
