' Validates the job report entry form and handles its buttons for attachments, help, printing and
' export. Each Validating or change handler writes an error text into provErrEntry for its
' control. funValidateControls then forces each control to validate and reads those texts back
' through funIsInvalidField, stopping at the first one that is not empty. Advanced report and
' external file names are resolved against vessel path 2 when they still equal the Ghost copy's
' value and against vessel path 5 otherwise, which is the folder new enclosures are copied into.
' flagLoadingData suppresses live checks and side effects while the form is being filled.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI


Partial Public Class dlgJobReportNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

#Region "DX Validation"

    ''' <summary>
    ''' Uses provErrEntry as the only record of validity: a non-empty error text means invalid. In
    ''' that case it shows the text, puts focus back on the control so the user can correct it, and
    ''' returns True. It returns False when the text is empty, including for a control no handler
    ''' ever checked.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Sets or clears the provider error for a text box, which funIsInvalidField reads later. A
    ''' Text of length 0 selects the error; otherwise the incoming flag decides.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event = True Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the text box check, applied to the multi-line description editor.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event = True Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Flags the spin editor when its Value lies outside the editor's own MinValue..MaxValue. For
    ''' example, with a range of 0 to 100, a value of 120 sets "Value out of range!" and 100 clears
    ''' it, because both bounds are inclusive.
    ''' </summary>
    Private Sub procValidateSpinInRangeDX(ByVal mySpin As DevExpress.XtraEditors.SpinEdit, ByVal cancel_event As Boolean)
        If mySpin.Value < mySpin.Properties.MinValue Or mySpin.Value > mySpin.Properties.MaxValue Then
            cancel_event = True
        End If
        If cancel_event = True Then
            provErrEntry.SetError(mySpin, "Value out of range!")
        Else
            provErrEntry.SetError(mySpin, "")
        End If
    End Sub

    ''' <summary>
    ''' A date editor counts as empty only when EditValue is Nothing, not when it holds some default
    ''' date.
    ''' </summary>
    Private Sub procValidateDtpNoEmptyDX(ByVal myDtpDate As DevExpress.XtraEditors.DateEdit, ByVal cancel_event As Boolean)
        If myDtpDate.EditValue Is Nothing Then
            cancel_event = True
        End If
        If cancel_event = True Then
            provErrEntry.SetError(myDtpDate, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myDtpDate, "")
        End If
    End Sub

    ''' <summary>
    ''' Treats an empty combo Text as missing, so a selection with no text also counts as empty.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event = True Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order (title, description, run hours, percent, date, then the
    ''' APN pair) and returns False at the first invalid one. funIsInvalidField has already shown
    ''' the message and focused that control. Each Focus into a control followed by Focus on btnHelp
    ''' makes the control lose focus. This raises its Validating handler, which refreshes the
    ''' provider error before it is read, so fields the user never visited are still checked.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        txtTitle.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtTitle) = True Then
            Return False
        End If
        txtDescription.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtDescription) = True Then
            Return False
        End If
        spinRunHours.Focus()
        btnHelp.Focus()
        If funIsInvalidField(spinRunHours) = True Then
            Return False
        End If
        spinPercentCompleted.Focus()
        btnHelp.Focus()
        If funIsInvalidField(spinPercentCompleted) = True Then
            Return False
        End If
        dtpDate.Focus()
        btnHelp.Focus()
        If funIsInvalidField(dtpDate) = True Then
            Return False
        End If

        ' The APN fields are required only for a planned job whose job number starts with "A" or
        ' "M". For example, "A123" as a planned job is checked, while "B123", or any unplanned
        ' job, skips both fields. VB names ignore case, so spinApnValue and cmbApnResult are the
        ' same controls as spinAPNValue and cmbAPNResult handled below.
        If flagEditReportSource = "Planned job" AndAlso (JobReported.JobNumber.Substring(0, 1) = "A" Or JobReported.JobNumber.Substring(0, 1) = "M") Then
            spinApnValue.Focus()
            btnHelp.Focus()
            If funIsInvalidField(spinApnValue) = True Then
                Return False
            End If
            cmbApnResult.Focus()
            btnHelp.Focus()
            If funIsInvalidField(cmbApnResult) = True Then
                Return False
            End If
        End If
        Return True
    End Function


    ''' <summary>
    ''' The Validating handlers pass e.Cancel only as the starting flag. Each one's job is to set
    ''' the provider error for its control.
    ''' </summary>
    Private Sub txtTitle_Validating(sender As Object, e As CancelEventArgs) Handles txtTitle.Validating
        procValidateTxtNoEmptyDX(Me.txtTitle, e.Cancel)
    End Sub
    Private Sub txtDescription_Validating(sender As Object, e As CancelEventArgs) Handles txtDescription.Validating
        procValidateMemoNoEmptyDX(Me.txtDescription, e.Cancel)
    End Sub
    Private Sub dtpDate_Validating(sender As Object, e As CancelEventArgs) Handles dtpDate.Validating
        procValidateDtpNoEmptyDX(Me.dtpDate, e.Cancel)
    End Sub
    ''' <summary>
    ''' Gives live range feedback while the user types, so the error icon updates before the field
    ''' loses focus. It is skipped during data loading so values set by code raise no errors.
    ''' </summary>
    Private Sub spinRunHours_TextChanged(sender As Object, e As EventArgs) Handles spinRunHours.TextChanged
        If flagLoadingData = True Then Exit Sub
        If spinRunHours.Value() >= spinRunHours.Properties.MinValue And spinRunHours.Value <= spinRunHours.Properties.MaxValue Then
            provErrEntry.SetError(spinRunHours, "")
        Else
            provErrEntry.SetError(spinRunHours, "Value out of range!")
        End If
    End Sub
    Private Sub spinRunHours_Validating(sender As Object, e As CancelEventArgs) Handles spinRunHours.Validating
        procValidateSpinInRangeDX(Me.spinRunHours, e.Cancel)
    End Sub
    ''' <summary>
    ''' Same live range check as run hours, against this editor's own Min/Max properties.
    ''' </summary>
    Private Sub spinPercentCompleted_TextChanged(sender As Object, e As EventArgs) Handles spinPercentCompleted.TextChanged
        If flagLoadingData = True Then Exit Sub
        If spinPercentCompleted.Value() >= spinPercentCompleted.Properties.MinValue And spinPercentCompleted.Value <= spinPercentCompleted.Properties.MaxValue Then
            provErrEntry.SetError(spinPercentCompleted, "")
        Else
            provErrEntry.SetError(spinPercentCompleted, "Value out of range!")
        End If
    End Sub
    Private Sub spinPercentCompleted_Validating(sender As Object, e As CancelEventArgs) Handles spinPercentCompleted.Validating
        procValidateSpinInRangeDX(Me.spinPercentCompleted, e.Cancel)
    End Sub
    ''' <summary>
    ''' Live range check for the APN value, matching the Validating check below it.
    ''' </summary>
    Private Sub spinAPNValue_TextChanged(sender As Object, e As EventArgs) Handles spinAPNValue.TextChanged
        If flagLoadingData = True Then Exit Sub
        If spinAPNValue.Value() >= spinAPNValue.Properties.MinValue And spinAPNValue.Value <= spinAPNValue.Properties.MaxValue Then
            provErrEntry.SetError(spinAPNValue, "")
        Else
            provErrEntry.SetError(spinAPNValue, "Value out of range!")
        End If
    End Sub
    Private Sub spinAPNValue_Validating(sender As Object, e As CancelEventArgs) Handles spinAPNValue.Validating
        procValidateSpinInRangeDX(Me.spinAPNValue, e.Cancel)
    End Sub
    Private Sub cmbAPNResult_Validating(sender As Object, e As CancelEventArgs) Handles cmbAPNResult.Validating
        procValidateCmbNoEmptyDX(cmbAPNResult, e.Cancel)
    End Sub

#End Region

#Region "Advanced Report"

    ''' <summary>
    ''' Opens the modal enclose dialog for the report source. Only a planned job that already has an
    ''' AdvancedReportItemStamp passes that stamp; every other case opens the dialog with the vessel
    ''' alone. A source string other than the three listed does nothing. The dialog is disposed
    ''' after ShowDialog because a form shown modally is not disposed when it closes.
    ''' </summary>
    Private Sub cbtEncloseAdvancedReport_Click(sender As Object, e As EventArgs) Handles cbtEncloseAdvancedReport.Click
        Select Case flagEditReportSource
            Case "Planned job"
                If JobReported.AdvancedReportItemStamp <> "" Then
                    Dim dlgAR As New dlgAdvancedReportEnclose(JobReported.AdvancedReportItemStamp, Vessel)
                    dlgAR.ShowDialog(Me)
                    dlgAR.Dispose()
                Else
                    Dim dlgAR As New dlgAdvancedReportEnclose(Vessel)
                    dlgAR.ShowDialog(Me)
                    dlgAR.Dispose()
                End If
            Case "Unplanned job"
                Dim dlgAR As New dlgAdvancedReportEnclose(Vessel)
                dlgAR.ShowDialog(Me)
                dlgAR.Dispose()
            Case "Work order"
                Dim dlgAR As New dlgAdvancedReportEnclose(Vessel)
                dlgAR.ShowDialog(Me)
                dlgAR.Dispose()
        End Select
    End Sub
    ''' <summary>
    ''' Opens the advanced report file. A name equal to the Ghost copy's value is looked up under
    ''' vessel path 2, and a changed name under vessel path 5. It reports "File not found!" when the
    ''' combined path does not exist, and "Nothing to view!" when no name is set. This view call
    ''' passes the extra "h" argument to the started process, while the edit button below starts the
    ''' file without arguments.
    ''' </summary>
    Private Sub cbtViewAdvancedReport_Click(sender As Object, e As EventArgs) Handles cbtViewAdvancedReport.Click

        Const true_condition As Boolean = True
        Dim fl As FileInfo

        If JobReportNewEdit.AdvancedReport <> "" Then
            If JobReportNewEdit.AdvancedReport = JobReportNewEditGhost.AdvancedReport Then
                fl = New FileInfo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.AdvancedReport)
                If fl.Exists Then
                    If fl.Exists = true_condition Then
                        Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.AdvancedReport, "h")
                    End If
                Else
                    XtraMessageBox.Show("File not found!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                fl = New FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.AdvancedReport)
                If fl.Exists Then
                    If fl.Exists = true_condition Then
                        Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.AdvancedReport, "h")
                    End If
                Else
                    XtraMessageBox.Show("File not found!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Else
            XtraMessageBox.Show("Nothing to view!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub
    ''' <summary>
    ''' Same path choice as the view button, but starts the file with no argument.
    ''' </summary>
    Private Sub cbtEditAdvancedReport_Click(sender As Object, e As EventArgs) Handles cbtEditAdvancedReport.Click

        Const true_condition As Boolean = True
        Dim fl As FileInfo

        If JobReportNewEdit.AdvancedReport <> "" Then
            If JobReportNewEdit.AdvancedReport = JobReportNewEditGhost.AdvancedReport Then
                fl = New FileInfo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.AdvancedReport)
                If fl.Exists Then
                    If fl.Exists = true_condition Then
                        Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.AdvancedReport)
                    End If
                Else
                    XtraMessageBox.Show("File not found!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                fl = New FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.AdvancedReport)
                If fl.Exists Then
                    If fl.Exists = true_condition Then
                        Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.AdvancedReport)
                    End If
                Else
                    XtraMessageBox.Show("File not found!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Else
            XtraMessageBox.Show("Nothing to view!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick a file, starting on the desktop. A file no larger than
    ''' DocumentEnclosureMaxSize kB is copied into vessel path 5 under a name from GenerateFileName,
    ''' and that name becomes ExternalReportFile. In every failure or cancel branch,
    ''' ExternalReportFile falls back to ExternalReportFileGhost, so an earlier attachment stays in
    ''' place.
    ''' </summary>
    Private Sub cbtEncloseDocumentFile_Click(sender As Object, e As EventArgs) Handles cbtEncloseDocumentFile.Click

        Dim fl As FileInfo

        dlgEncloseFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        If dlgEncloseFile.ShowDialog() = Windows.Forms.DialogResult.OK Then

            flagFilePathToEnclose = dlgEncloseFile.FileName
            flagFileToEnclose = dlgEncloseFile.SafeFileName
            fl = New FileInfo(flagFilePathToEnclose)
            If fl.Exists Then
                ' The setting is in kilobytes and FileInfo.Length is in bytes, hence the factor
                ' 1024. For example, a limit of 500 allows up to 512000 bytes, so a 600000-byte
                ' file is refused.
                If fl.Length <= frmZALVINIA.ZALVINIA.DocumentEnclosureMaxSize * 1024 Then
                    flagFileToEnclose = JobReportNewEdit.GenerateFileName(flagFilePathToEnclose)
                    ' Overwrite is True, so a file of the same generated name already in path 5 is
                    ' replaced.
                    fl.CopyTo(Vessel.VesselPaths.VesselPathCollection(5).Path & flagFileToEnclose, True)
                    JobReportNewEdit.ExternalReportFile = flagFileToEnclose
                Else
                    JobReportNewEdit.ExternalReportFile = JobReportNewEdit.ExternalReportFileGhost
                    XtraMessageBox.Show("File size abowe " & frmZALVINIA.ZALVINIA.DocumentEnclosureMaxSize.ToString & " kB. No file enclosed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                JobReportNewEdit.ExternalReportFile = JobReportNewEdit.ExternalReportFileGhost
                XtraMessageBox.Show("File not found", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            JobReportNewEdit.ExternalReportFile = JobReportNewEdit.ExternalReportFileGhost
            XtraMessageBox.Show("No file enclosed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Runs on every branch, so the button states always match the current ExternalReportFile
        ' value.
        procSetUpButtons()

    End Sub
    ''' <summary>
    ''' Same two-folder rule as the advanced report: path 2 when the name equals the Ghost copy's
    ''' ExternalReportFile, and path 5 for a newly enclosed file. The file is started with the "-w"
    ''' argument.
    ''' </summary>
    Private Sub cbtViewExternalReportFile_Click(sender As Object, e As EventArgs) Handles cbtViewExternalReportFile.Click

        Const true_condition As Boolean = True
        Dim fl As FileInfo

        If JobReportNewEdit.ExternalReportFile <> "" Then
            If JobReportNewEdit.ExternalReportFile = JobReportNewEditGhost.ExternalReportFile Then
                fl = New FileInfo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.ExternalReportFile)
                If fl.Exists Then
                    If fl.Exists = true_condition Then
                        Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.ExternalReportFile, "-w")
                    End If
                Else
                    XtraMessageBox.Show("File not found!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                fl = New FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.ExternalReportFile)
                If fl.Exists Then
                    If fl.Exists = true_condition Then
                        Diagnostics.Process.Start(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.ExternalReportFile, "-w")
                    End If
                Else
                    XtraMessageBox.Show("File not found!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Else
            XtraMessageBox.Show("Nothing to view!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub
    ''' <summary>
    ''' Clears the attachment to an empty name instead of the Ghost value, so after this the view
    ''' button reports "Nothing to view!".
    ''' </summary>
    Private Sub cbtCancelExternalFile_Click(sender As Object, e As EventArgs) Handles cbtCancelExternalFile.Click
        JobReportNewEdit.ExternalReportFile = ""
        procSetUpButtons()
    End Sub

#End Region

    ''' <summary>
    ''' Keeps the date error current as soon as the value changes, using the same Nothing test as
    ''' the Validating check.
    ''' </summary>
    Private Sub dtpDate_DateTimeChanged(sender As Object, e As EventArgs) Handles dtpDate.DateTimeChanged
        If dtpDate.EditValue() Is Nothing Then
            provErrEntry.SetError(dtpDate, "Empty field not alowed !")
        Else
            provErrEntry.SetError(dtpDate, "")
        End If
    End Sub


    ''' <summary>
    ''' Opens this form's help page according to the global settings. In "Help viewer" mode,
    ''' ManageFrame must first allow another Help window. On-line help switches to "Local server"
    ''' when TestInternetConnection fails, and the page name is chosen by language; only English and
    ''' Polish are matched. In "Web browser" mode the page address is started directly, with no
    ''' connection test.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    Dim HelpWindow As New frmHelp
                    ' Builds the on-line base address from the HelpDirectoryOnLine setting with a
                    ' trailing slash, so the viewer can append a page name to it.
                    HelpWindow.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    HelpWindow.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                HelpWindow.HelpFilesLocation = "Local server"
                            Else
                                HelpWindow.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpWindow.HelpFile = "9060_JobReportJob.html"
                                Case "Polish"
                                    HelpWindow.HelpFile = "9060_JobReportJobPOL.html"
                            End Select
                        Case "Local server"
                            HelpWindow.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpWindow.HelpFile = "9060_JobReportJob.html"
                                Case "Polish"
                                    HelpWindow.HelpFile = "9060_JobReportJobPOL.html"
                            End Select
                    End Select
                    HelpWindow.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9060_JobReportJob.html")
                            Case "Polish"
                                Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9060_JobReportJobPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9060_JobReportJob.html")
                            Case "Polish"
                                Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9060_JobReportJobPOL.html")
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Confirming a report sets completion to 100 and records the current user's signature.
    ''' Unchecking resets completion to 50 and clears the signature. It is ignored while data is
    ''' loading so stored values are not overwritten.
    ''' </summary>
    Private Sub chkConfirmReport_CheckedChanged(sender As Object, e As EventArgs) Handles chkConfirmReport.CheckedChanged
        If flagLoadingData = True Then Exit Sub
        If chkConfirmReport.Checked = True Then
            spinPercentCompleted.Value = 100
            txtlblConfirmedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature
        Else
            spinPercentCompleted.Value = 50
            txtlblConfirmedBy.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The frame key is "LOGCOM" plus the vessel's ItemStamp, so the open-window limit applies per
    ''' vessel. When this is the only open instance and nothing has been selected yet, a default
    ''' "gridLC" selection key is added before the window is created. The log window is opened only
    ''' if ManageFrame allowed it.
    ''' </summary>
    Private Sub cbtReportLog_Click(sender As Object, e As EventArgs) Handles cbtReportLog.Click
        Dim FrameOpened As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGCOM" & Vessel.ItemStamp, 1, "View")
        If frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLC", New modCls.clsItemSelectedKey("gridLC", "", False))
        If FrameOpened = True Then
            Dim LogComponents As New frmLogComponents(Vessel, JobReportNewEdit.ItemStamp)
            LogComponents.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub


    ''' <summary>
    ''' Builds a single-report document from the current report and vessel and shows it in a ribbon
    ''' print preview.
    ''' </summary>
    Private Sub cbtPrintReport_Click(sender As Object, e As EventArgs) Handles cbtPrintReport.Click

        Dim Rep As New repReportSingle(JobReportNewEdit, Vessel)
        Dim TL As New ReportPrintTool(Rep)
        TL.ShowRibbonPreview()

    End Sub

    ''' <summary>
    ''' Passes the report being edited to the component change dialog, which is disposed once it
    ''' closes.
    ''' </summary>
    Private Sub cbtChangeComponent_Click(sender As Object, e As EventArgs) Handles cbtChangeComponent.Click
        Dim dlgRC As New dlgReportComponentChange(JobReportNewEdit, Vessel)
        dlgRC.ShowDialog(Me)
        dlgRC.Dispose()
    End Sub

    ''' <summary>
    ''' Assumes the document viewer currently holds a repAR report; the cast fails for any other
    ''' source.
    ''' </summary>
    Private Sub cbtPrintAdvancedReport_Click(sender As Object, e As EventArgs) Handles cbtPrintAdvancedReport.Click
        CType(CType(docviewAdvancedReportEdit.DocumentSource, repAR), repAR).PrintDialog()
    End Sub

    ''' <summary>
    ''' FilterIndex is 1-based and follows the order of the entries in the save dialog's Filter. 1
    ''' is CSV, 2 DOCX, 3 HTML, 4 JPEG image, 5 MHT, 6 PDF, 7 RTF and 8 XLSX, so the Filter order
    ''' and these cases must change together. Any other index writes nothing.
    ''' </summary>
    Private Sub cbtExportAdvancedReport_Click(sender As Object, e As EventArgs) Handles cbtExportAdvancedReport.Click
        Dim FilePath As String, ReportExportNumber As Integer
        dlgExportAdvancedReport.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        If dlgExportAdvancedReport.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FilePath = dlgExportAdvancedReport.FileName
            ReportExportNumber = dlgExportAdvancedReport.FilterIndex
            Select Case ReportExportNumber
                Case 1
                    CType(docviewAdvancedReportEdit.DocumentSource, repAR).ExportToCsv(FilePath)
                Case 2
                    CType(docviewAdvancedReportEdit.DocumentSource, repAR).ExportToDocx(FilePath)
                Case 3
                    CType(docviewAdvancedReportEdit.DocumentSource, repAR).ExportToHtml(FilePath)
                Case 4
                    ' The JPEG format is converted to the DevExpress image format type that this
                    ' ExportToImage overload takes.
                    CType(docviewAdvancedReportEdit.DocumentSource, repAR).ExportToImage(FilePath, CType(System.Drawing.Imaging.ImageFormat.Jpeg, DevExpress.Drawing.DXImageFormat))
                Case 5
                    CType(docviewAdvancedReportEdit.DocumentSource, repAR).ExportToMht(FilePath)
                Case 6
                    CType(docviewAdvancedReportEdit.DocumentSource, repAR).ExportToPdf(FilePath)
                Case 7
                    CType(docviewAdvancedReportEdit.DocumentSource, repAR).ExportToRtf(FilePath)
                Case 8
                    CType(docviewAdvancedReportEdit.DocumentSource, repAR).ExportToXlsx(FilePath)
            End Select
        End If
    End Sub

    Private Sub cbtZoomIn_Click(sender As Object, e As EventArgs) Handles cbtZoomIn.Click
        docviewAdvancedReportEdit.ZoomIn()
    End Sub

    Private Sub cbtZoomOut_Click(sender As Object, e As EventArgs) Handles cbtZoomOut.Click
        docviewAdvancedReportEdit.ZoomOut()
    End Sub

    Private Sub cbtZoomReset_Click(sender As Object, e As EventArgs) Handles cbtZoomReset.Click
        ' A zoom factor of 1.0 is 100 percent, undoing any ZoomIn or ZoomOut steps.
        docviewAdvancedReportEdit.Zoom = 1.0F
    End Sub
End Class
