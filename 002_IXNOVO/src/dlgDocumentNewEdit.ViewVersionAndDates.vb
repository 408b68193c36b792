' Handles the viewing side of the document edit dialog: opening the selected version read-only,
' keeping the version number in step with the chosen version matrix, enabling date pickers from
' their checkboxes, opening help, and flagging an inverted active date range. procViewVersion
' copies the form's fields into DocumentEdited, opens the version dialog modally, then reloads the
' form's data once that dialog closes. The handlers share flagOpenMode, which freezes picker
' enabling in View mode, and flagLoadingData, which stops the date-range check while data is being
' loaded. Errors are shown through provErrEntry on the controls involved.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider

Partial Public Class dlgDocumentNewEdit
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub procViewVersion()
        ' Nothing is copied and no dialog opens unless funValidateControls passes, so
        ' DocumentEdited keeps its last values when validation fails.
        If funValidateControls() = True Then
            With Me.DocumentEdited
                .DocumentName = Me.txtDocumentName.Text
                .ReferenceNumber = Me.txtReferenceNumber.Text
                .VersionMatrix = Me.cmbDocumentVersionMatrix.Text
                .VersionNumber = Me.txtDocumentVersionNumber.Text
                ' Only the date part of each picker is kept, so any time of day in the editor is
                ' dropped.
                .VersionDate = Me.dtpDocumentVersionDate.DateTime.Date
                .IsExpiryDate = Me.chkIsExpiryDate.Checked
                .ExpiryDate = Me.dtpExpiryDate.DateTime.Date
                .IsActiveInDateRange = Me.chkIsActiveInDateRange.Checked
                .ActiveFromDate = Me.dtpFromDate.DateTime.Date
                .ActiveToDate = Me.dtpToDate.DateTime.Date
                .DocumentDescription = Me.txtDocumentDescription.Text
                .DocumentGroup = Me.cmbDocumentGroup.Text
                .DocumentGroupPrefix = Me.lblDocumentGroupPrefix.Text
                .Location = Me.cmbDocumentLocation.Text
                ' Only the two exact texts change IsUrgent; any other urgency text leaves its
                ' previous value untouched.
                Select Case Me.cmbUrgency.Text
                    Case "Urgent"
                        .IsUrgent = True
                    Case "Not urgent"
                        .IsUrgent = False
                    Case Else
                End Select
                .Incharged = Me.cmbDocumentIncharged.Text
                .KeyWords = Me.txtDocumentKeywords.Text

            End With

            dlgDocumentVersionNewEdit.flagOpenMode = "View"
            dlgDocumentVersionNewEdit.flagOpenFrom = "NewEditDelete"
            dlgDocumentVersionNewEdit.flagIsLatestVersion = True

            ' The version to show is the key selected in the dbgDocumentVersions grid of the frame
            ' named "DODLG" plus this form's vessel stamp, so a row must already be selected
            ' there.
            dlgDocumentVersionNewEdit.flagDocumentVersionItemStamp = frmZALVINIA.ZALVINIA.Frames("DODLG" & Me.flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocumentVersions").ItemKey

            dlgDocumentVersionNewEdit.flagDocumentsPath = Me.flagDocumentsPath

            dlgDocumentVersionNewEdit.Owner = Me
            ' ShowDialog blocks until the version dialog closes, so procRefreshData runs only
            ' after the user has finished viewing.
            dlgDocumentVersionNewEdit.ShowDialog()

            procRefreshData()

        End If
    End Sub

    ''' <summary>
    ''' Each text change stores the matrix on DocumentEdited before funNewVersion is called, and the
    ''' returned number overwrites whatever was typed in the version number box.
    ''' </summary>
    Private Sub cmbDocumentVersionMatrix_TextChanged(sender As Object, e As EventArgs) Handles cmbDocumentVersionMatrix.TextChanged
        With Me.DocumentEdited
            .VersionMatrix = Me.cmbDocumentVersionMatrix.Text
            Me.txtDocumentVersionNumber.Text = .funNewVersion.NewVersionNumber
        End With
    End Sub

    ''' <summary>
    ''' Selection is always True, so the first case is the checked branch; in View mode nothing is
    ''' changed and the picker keeps its current enabled state.
    ''' </summary>
    Private Sub chkIsExpiryDate_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsExpiryDate.CheckedChanged
        Dim CheckedChanged As CheckEdit
        Dim Selection As Boolean = True

        ' Assigning sender assumes the event comes from a CheckEdit.
        CheckedChanged = sender

        If Me.flagOpenMode <> "View" Then
            Select Case CheckedChanged.Checked
                Case Selection
                    Me.dtpExpiryDate.Enabled = True
                Case Else
                    Me.dtpExpiryDate.Enabled = False
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Both range pickers are enabled or disabled together, and nothing changes while the form is
    ''' in View mode.
    ''' </summary>
    Private Sub chkIsActiveInDateRange_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsActiveInDateRange.CheckedChanged
        Dim CheckedChanged As CheckEdit
        Dim Selection As Boolean = True

        CheckedChanged = sender

        If Me.flagOpenMode <> "View" Then
            Select Case CheckedChanged.Checked
                Case Selection
                    Me.dtpFromDate.Enabled = True
                    Me.dtpToDate.Enabled = True
                Case Else
                    Me.dtpFromDate.Enabled = False
                    Me.dtpToDate.Enabled = False
            End Select
        End If
    End Sub

#Region "Procedures"
    ''' <summary>
    ''' The Help viewer path opens an in-app window only when ManageFrame allows another Help frame,
    ''' otherwise it shows a message; the Web browser path hands the address straight to the system
    ''' through Process.Start.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    With New frmHelp
                        .HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                        .HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                ' When on-line help is chosen but the connection test fails, the
                                ' window falls back to the local server copy; the language is
                                ' still chosen afterwards.
                                If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                    .HelpFilesLocation = "Local server"
                                Else : .HelpFilesLocation = "On-line"
                                End If
                                ' Only English and Polish pick a file; any other language leaves
                                ' HelpFile unset.
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        .HelpFile = "4100_DocumentsNewEditDelete.html"
                                    Case "Polish"
                                        .HelpFile = "4100_DocumentsNewEditDeletePOL.html"
                                End Select
                            Case "Local server"
                                .HelpFilesLocation = "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        .HelpFile = "4100_DocumentsNewEditDelete.html"
                                    Case "Polish"
                                        .HelpFile = "4100_DocumentsNewEditDeletePOL.html"
                                End Select
                            Case Else
                        End Select
                        .Show()
                    End With
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                ' No connection test is made on this path, and an unknown location or language
                ' starts nothing.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/4100_DocumentsNewEditDelete.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/4100_DocumentsNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "4100_DocumentsNewEditDelete.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "4100_DocumentsNewEditDeletePOL.html")
                        End Select
                End Select
            Case Else
        End Select
    End Sub

#End Region

#Region "Controls events"

    ''' <summary>
    ''' Both pickers get the same message or both are cleared, so the warning shows on the pair
    ''' whichever one changed. With From on the 10th and To on the 5th of one month both are
    ''' flagged; moving To to the 12th clears both.
    ''' </summary>
    Private Sub dtpFromDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpFromDate.EditValueChanged
        If Me.flagLoadingData = False Then
            If Me.dtpFromDate.DateTime > Me.dtpToDate.DateTime Then
                Me.provErrEntry.SetError(Me.dtpFromDate, "Document active date begin cannot be later than date end !")
                Me.provErrEntry.SetError(Me.dtpToDate, "Document active date begin cannot be later than date end !")
            Else
                Me.provErrEntry.SetError(Me.dtpFromDate, String.Empty)
                Me.provErrEntry.SetError(Me.dtpToDate, String.Empty)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the check from the From handler so that editing the end date also sets or clears the
    ''' error on both pickers.
    ''' </summary>
    Private Sub dtpToDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpToDate.EditValueChanged
        If Me.flagLoadingData = False Then
            If Me.dtpFromDate.DateTime > Me.dtpToDate.DateTime Then
                Me.provErrEntry.SetError(Me.dtpFromDate, "Document active date begin cannot be later than date end !")
                Me.provErrEntry.SetError(Me.dtpToDate, "Document active date begin cannot be later than date end !")
            Else
                Me.provErrEntry.SetError(Me.dtpFromDate, String.Empty)
                Me.provErrEntry.SetError(Me.dtpToDate, String.Empty)
            End If
        End If
    End Sub
#End Region

End Class
