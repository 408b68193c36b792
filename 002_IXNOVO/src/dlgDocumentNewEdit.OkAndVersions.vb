' Saves the document being edited in this dialog and manages its list of versions and the latest
' version's file. The OK handler copies the form fields into DocumentEdited, writes each version
' row, then inserts or updates the document row. Which step runs and which parent grid is flagged
' for refresh depends on flagOpenFrom and flagOpenMode. The version procedures copy the same
' fields first, then open dlgDocumentVersionNewEdit or delete the selected version. The selected
' version is read from the "DODLG" frame's "dbgDocumentVersions" key in
' frmZALVINIA.ZALVINIA.Frames, and procRefreshData redraws the form after each change.
Imports System.IO
Imports DevExpress.XtraEditors

Partial Public Class dlgDocumentNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'Variables used by the form

#Region "EVENTS & METHODS"

    ''' <summary>
    ''' Saves the dialog's work and closes it only when the document row was written (flagUpdate =
    ''' 1). Any other outcome keeps the form open so the user can correct the data.
    ''' </summary>
    Private Sub cbtOK_Click(sender As System.Object, e As System.EventArgs) Handles cbtOK.Click
        Const flagTrue As Boolean = True
        Dim i As Integer
        ' Stays 0 unless a document save runs. Failed validation, or an open-from/mode pair that
        ' has no branch below (for example "TaskDocumentNewEdit" with "New"), ends in the
        ' "Database not updated !" message.
        Dim flagUpdate As Integer = 0

        ' View mode writes nothing. flagCanClose is set before Close here, as on the success path
        ' at the end.
        If flagOpenMode = "View" Then
            'no action
            flagCanClose = True
            Me.Close()

        Else
            ' When validation fails, no field is copied and nothing is saved. flagUpdate is still
            ' 0, so the final Select shows the "not updated" message.
            If funValidateControls() Then

                With DocumentEdited
                    .DocumentName = txtDocumentName.Text
                    .ReferenceNumber = txtReferenceNumber.Text
                    .VersionMatrix = cmbDocumentVersionMatrix.Text
                    .VersionNumber = txtDocumentVersionNumber.Text
                    .VersionDate = dtpDocumentVersionDate.DateTime.Date
                    .DocumentDescription = txtDocumentDescription.Text
                    .DocumentGroup = cmbDocumentGroup.Text
                    .DocumentGroupPrefix = lblDocumentGroupPrefix.Text
                    .Location = cmbDocumentLocation.Text
                    ' Only these two captions change IsUrgent. Any other text leaves the value it
                    ' already had.
                    Select Case cmbUrgency.Text
                        Case "Urgent"
                            .IsUrgent = True
                        Case "Not urgent"
                            .IsUrgent = False
                    End Select
                    .Incharged = cmbDocumentIncharged.Text
                    .KeyWords = txtDocumentKeywords.Text
                    ' The timestamp and user signature are set on every save, even when no field
                    ' changed.
                    .ModifiedDateTime = Now
                    .ModifiedBy = frmZALVINIA.ZALVINIA.User.UserSignature

                    ' The expiry date and the active range dates are copied even when their
                    ' checkboxes are off. .Date drops the time part, so each stored value is
                    ' midnight of the chosen day.
                    .IsExpiryDate = chkIsExpiryDate.Checked
                    .ExpiryDate = dtpExpiryDate.DateTime.Date
                    .IsActiveInDateRange = chkIsActiveInDateRange.Checked
                    .ActiveFromDate = dtpFromDate.DateTime.Date
                    .ActiveToDate = dtpToDate.DateTime.Date

                    'Update versions
                    If .DocumentsVersionsCollection.Count <> 0 Then
                        ' Each version row is written before the document row. The integer results
                        ' of these version calls are not checked, so only the document's own
                        ' result decides whether the form closes.
                        For i = 0 To .DocumentsVersionsCollection.Count - 1
                            With .DocumentsVersionsCollection
                                ' A new version is inserted. An existing version is deleted if
                                ' flagged, otherwise updated, so every remaining version gets
                                ' exactly one database call.
                                Select Case .Item(.Keys(i)).IsNew
                                    Case True
                                        If .Item(.Keys(i)).IsNew = flagTrue Then
                                            .Item(.Keys(i)).UpdateNew(False, "")
                                        End If
                                    Case False
                                        Select Case .Item(.Keys(i)).IsDeleted
                                            Case True
                                                If .Item(.Keys(i)).IsDeleted = flagTrue Then
                                                    .Item(.Keys(i)).UpdateDelete(False, "")
                                                End If
                                            Case False
                                                .Item(.Keys(i)).UpdateEdit(False, "")
                                        End Select
                                End Select
                            End With
                        Next
                    End If

                    ' The caller decides which grid is told to refresh. The frame key is the
                    ' caller's prefix ("DR", "DOMAN", "REMIND") joined to
                    ' flagOwnerVesselItemStamp, so that stamp must match the one the parent frame
                    ' was registered under.
                    Select Case flagOpenFrom
                        Case "DailyReportItem"
                            Select Case flagOpenMode
                                Case "New"
                                    'Update database (insert)
                                    flagUpdate = .UpdateNew(False, "")
                                    ' UpdateNew returns 1 on success. For 0, -1 or -2, this
                                    ' message appears and then the final Select shows a second,
                                    ' more specific one.
                                    If flagUpdate <> 1 Then
                                        'DBase table document record n/a !
                                        XtraMessageBox.Show("Document not added.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        ' The grid is not refreshed when nothing was written.
                                        frmZALVINIA.ZALVINIA.Frames("DR" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocuments").MustRefresh = False
                                    Else
                                        'Add it in the dbgDocuments table
                                        Dim DRDocument As New clsDRDocument(flagDRItemItemStamp, .ItemStamp, .ConnectionString)
                                        ' A link row joins the daily report item
                                        ' (flagDRItemItemStamp) to the document's ItemStamp. It is
                                        ' created only after the document insert has succeeded,
                                        ' because it needs that stamp. Its own result is not
                                        ' checked.
                                        DRDocument.UpdateNew(False, "")

                                        'Refresh dbgDocuments grid
                                        frmZALVINIA.ZALVINIA.Frames("DR" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = .ItemStamp
                                        ' ItemKey is set before MustRefresh, so the parent grid
                                        ' reselects the saved document when it reloads.
                                        frmZALVINIA.ZALVINIA.Frames("DR" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocuments").MustRefresh = True

                                    End If
                                Case "Edit"
                                    'Update database (update)
                                    flagUpdate = .UpdateEdit(False, "")
                                    ' Edit mode follows the same pattern as insert, but rewrites
                                    ' the existing link row instead of adding a new one.
                                    If flagUpdate <> 1 Then
                                        'DBase table document record n/a !
                                        XtraMessageBox.Show("Document not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        frmZALVINIA.ZALVINIA.Frames("DR" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocuments").MustRefresh = False
                                    Else
                                        'Update it in the dbgDocuments table
                                        Dim DRDocument As New clsDRDocument(flagDRItemItemStamp, .ItemStamp, .ConnectionString)
                                        DRDocument.UpdateEdit(False, "")

                                        'Refresh dbgDocuments grid
                                        frmZALVINIA.ZALVINIA.Frames("DR" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = .ItemStamp
                                        frmZALVINIA.ZALVINIA.Frames("DR" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocuments").MustRefresh = True

                                    End If
                            End Select

                        ' Same as the daily report branch, but with no link row: only the document
                        ' manager grid is pointed at the saved document.
                        Case "DocumentManager"
                            Select Case flagOpenMode
                                Case "New"
                                    'Update database (insert)
                                    flagUpdate = .UpdateNew(False, "")
                                    If flagUpdate = 1 Then
                                        'Refresh dbgDocuments grid
                                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = .ItemStamp
                                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocuments").MustRefresh = True

                                    Else
                                        'DBase table document n/a !
                                        XtraMessageBox.Show("Document not added.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocuments").MustRefresh = False
                                    End If
                                Case "Edit"
                                    'Update database (update)
                                    flagUpdate = .UpdateEdit(False, "")
                                    If flagUpdate = 1 Then
                                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = .ItemStamp
                                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocuments").MustRefresh = True
                                    Else
                                        'DBase table document n/a !
                                        XtraMessageBox.Show("Document not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocuments").MustRefresh = False
                                    End If
                            End Select

                        ' Only Edit is handled here, and no grid is flagged. The result still
                        ' drives the close or stay logic below.
                        Case "TaskDocumentNewEdit"
                            Select Case flagOpenMode
                                Case "Edit"
                                    'Update database (update)

                                    flagUpdate = .UpdateEdit(False, "")
                                    If flagUpdate <> 1 Then
                                        'DBase table document n/a !
                                        XtraMessageBox.Show("Document not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End If
                            End Select

                        ' The reminder frame uses "gridDocuments" as its selection key instead of
                        ' "dbgDocuments".
                        Case "Reminder"
                            Select Case flagOpenMode
                                Case "Edit"
                                    'Update database (update)

                                    flagUpdate = .UpdateEdit(False, "")
                                    If flagUpdate = 1 Then
                                        'Refresh gridDocuments grid
                                        frmZALVINIA.ZALVINIA.Frames("REMIND" & flagOwnerVesselItemStamp).ItemSelectedKeys("gridDocuments").ItemKey = .ItemStamp
                                        frmZALVINIA.ZALVINIA.Frames("REMIND" & flagOwnerVesselItemStamp).ItemSelectedKeys("gridDocuments").MustRefresh = True
                                    Else
                                        'DBase table document n/a !
                                        XtraMessageBox.Show("Document not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        frmZALVINIA.ZALVINIA.Frames("REMIND" & flagOwnerVesselItemStamp).ItemSelectedKeys("gridDocuments").MustRefresh = False
                                    End If
                            End Select

                        ' The events manager is not reached through Frames. Every open form whose
                        ' caption is exactly "Events" is reloaded instead.
                        Case "EventsManager"
                            Select Case flagOpenMode
                                Case "Edit"
                                    'Update database (update)

                                    flagUpdate = .UpdateEdit(False, "")
                                    If flagUpdate = 1 Then
                                        'Reload data for EventsManager forms
                                        For i = 0 To Application.OpenForms.Count - 1
                                            If Application.OpenForms.Item(i).Text = "Events" Then
                                                Dim oEventsManager As frmEventsManager
                                                oEventsManager = CType(Application.OpenForms.Item(i), frmEventsManager)
                                                oEventsManager.ReloadData()
                                            End If
                                        Next
                                    Else
                                        'DBase table document n/a !
                                        XtraMessageBox.Show("Document not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End If
                            End Select

                    End Select
                End With

            End If

            ' Only 1 closes the dialog. 0, -1 and -2 each show their own message. Any other value
            ' leaves the form open without a message.
            Select Case flagUpdate
                Case 1
                    flagCanClose = True
                    Me.Close()
                Case 0
                    ' Reached when validation failed, the caller pair had no save branch, or the
                    ' update call returned 0.
                    XtraMessageBox.Show("Database not updated !", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                Case -1
                    ' -1 is the result the save calls use to report a clash with an existing
                    ' document name.
                    XtraMessageBox.Show("Document with specified name already exists. Database not updated", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                Case -2
                    XtraMessageBox.Show("Record not exist or duplicate entry ! Database not updated", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Opens the latest version's file with the program the shell associates with it. Nothing
    ''' happens when the document has no versions.
    ''' </summary>
    Private Sub lblDocumentLastVersionFile_Click(sender As Object, e As EventArgs) Handles lblDocumentLastVersionFile.Click
        Const flagFileExists As Boolean = True

        With DocumentEdited
            If .DocumentsVersionsCollection.Count <> 0 Then
                Try

                    ' The stored full path is tried first. If no file exists there, the bare file
                    ' name is looked up under flagDocumentsPath.
                    Select Case New FileInfo(.DocumentsVersionsCollection(.LatestVersionItemStamp).DocumentFilePath).Exists
                        Case flagFileExists
                            Process.Start(.DocumentsVersionsCollection(.LatestVersionItemStamp).DocumentFilePath)

                        Case Else
                            ' The two parts are joined as plain strings, so flagDocumentsPath
                            ' needs its trailing separator. For example, "D:\Docs\" & "spec.pdf"
                            ' gives "D:\Docs\spec.pdf".
                            Process.Start(flagDocumentsPath & .DocumentsVersionsCollection(.LatestVersionItemStamp).DocumentFile)

                    End Select
                Catch
                    ' Any failure, including a missing file at the fallback path or a missing
                    ' latest-version key, ends here.
                    XtraMessageBox.Show("File not found !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the latest version's file to a location the user picks, using the same two-path
    ''' lookup as opening the file.
    ''' </summary>
    Private Sub cbtSaveDocumentFile_Click(sender As System.Object, e As System.EventArgs) Handles cbtSaveDocumentFile.Click
        Const flagFileExists As Boolean = True

        With DocumentEdited

            If .DocumentsVersionsCollection.Count <> 0 Then
                Try
                    ' The lookup throws if LatestVersionItemStamp is not a key in the collection.
                    ' The Catch below then reports "No file enclosed !".
                    Dim oFileInfo As New FileInfo(.DocumentsVersionsCollection(.LatestVersionItemStamp).DocumentFilePath)
                    'Create file
                    Select Case oFileInfo.Exists
                        Case flagFileExists
                            ' The default extension comes from the source file, so a name typed
                            ' without an extension keeps the file type.
                            dlgSaveEnclosed.DefaultExt = oFileInfo.Extension
                            dlgSaveEnclosed.FileName = "File name"
                            dlgSaveEnclosed.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                            If dlgSaveEnclosed.ShowDialog = Windows.Forms.DialogResult.OK Then
                                ' CopyTo overwrites the chosen target, as the save dialog has
                                ' already confirmed that. Any error here ends in the
                                ' "No file enclosed !" message.
                                oFileInfo.CopyTo(dlgSaveEnclosed.FileName, True)
                                XtraMessageBox.Show("File saved as: " & dlgSaveEnclosed.FileName, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Case Else
                            ' The fallback file is not checked for existence. If it is missing,
                            ' CopyTo throws and the Catch reports it. Unlike the branch above,
                            ' this branch sets no initial directory.
                            oFileInfo = New FileInfo(flagDocumentsPath & .DocumentsVersionsCollection(.LatestVersionItemStamp).DocumentFile)
                            dlgSaveEnclosed.DefaultExt = oFileInfo.Extension
                            dlgSaveEnclosed.FileName = "File name"
                            If dlgSaveEnclosed.ShowDialog = Windows.Forms.DialogResult.OK Then
                                oFileInfo.CopyTo(dlgSaveEnclosed.FileName, True)
                                XtraMessageBox.Show("File saved as: " & dlgSaveEnclosed.FileName, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                    End Select

                Catch
                    ' Covers every failure in either branch: a missing source, a bad target, or a
                    ' denied copy.
                    XtraMessageBox.Show("No file enclosed !", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If

        End With
    End Sub


    ''' <summary>
    ''' The toolbar button and the menu item below both go through one procedure, so they always
    ''' behave the same way.
    ''' </summary>
    Private Sub cbtNew_Click(sender As System.Object, e As System.EventArgs) Handles cbtNew.Click
        procNewVersion()
    End Sub

    Private Sub NewDocumentVersion_Click(sender As Object, e As EventArgs) Handles NewDocumentVersion.Click
        procNewVersion()
    End Sub

    ''' <summary>
    ''' The edit button and the edit menu item share procEditVersion.
    ''' </summary>
    Private Sub cbtEdit_Click(sender As System.Object, e As System.EventArgs) Handles cbtEdit.Click
        procEditVersion()
    End Sub

    Private Sub EditDocumentVersion_Click(sender As Object, e As EventArgs) Handles EditDocumentVersion.Click
        procEditVersion()
    End Sub


    ''' <summary>
    ''' The delete button and the delete menu item share procDeleteVersion, including its
    ''' confirmation prompt.
    ''' </summary>
    Private Sub cbtDelete_Click(sender As System.Object, e As System.EventArgs) Handles cbtDelete.Click
        procDeleteVersion()
    End Sub

    Private Sub DeleteDocumentVersion_Click(sender As Object, e As EventArgs) Handles DeleteDocumentVersion.Click
        procDeleteVersion()
    End Sub

    Private Sub dbgDocumentVersions_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dbgDocumentVersions.CellContentClick
        ' ColumnIndex is zero-based, so only clicks in the grid's third column open the version
        ' viewer.
        If e.ColumnIndex = 2 Then
            procViewVersion()
        End If
    End Sub

    Private Sub ViewDocumentVersion_Click(sender As Object, e As EventArgs) Handles ViewDocumentVersion.Click
        procViewVersion()
    End Sub

    ''' <summary>
    ''' Changing the version matrix recomputes the next version number at once.
    ''' </summary>
    Private Sub cmbDocumentVersionMatrix_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDocumentVersionMatrix.SelectedIndexChanged
        With DocumentEdited
            .VersionMatrix = cmbDocumentVersionMatrix.Text
            ' The matrix must be stored on DocumentEdited before funNewVersion runs, because the
            ' new number is computed from the document's own state. Any version number typed
            ' earlier is overwritten.
            txtDocumentVersionNumber.Text = .funNewVersion.NewVersionNumber
        End With
    End Sub

    ''' <summary>
    ''' Copies the form fields into DocumentEdited, then opens the version dialog for a new latest
    ''' version.
    ''' </summary>
    Private Sub procNewVersion()

        ' The fields are copied only when they validate. Otherwise the version dialog is not
        ' opened and the user gets the "Improper data entry" message.
        If funValidateControls() Then
            With DocumentEdited
                .DocumentName = txtDocumentName.Text
                .ReferenceNumber = txtReferenceNumber.Text
                .VersionMatrix = cmbDocumentVersionMatrix.Text
                .VersionNumber = txtDocumentVersionNumber.Text
                .VersionDate = dtpDocumentVersionDate.DateTime.Date
                .DocumentDescription = txtDocumentDescription.Text
                .DocumentGroup = cmbDocumentGroup.Text
                .DocumentGroupPrefix = lblDocumentGroupPrefix.Text
                .Location = cmbDocumentLocation.Text
                Select Case cmbUrgency.Text
                    Case "Urgent"
                        .IsUrgent = True
                    Case "Not urgent"
                        .IsUrgent = False
                End Select
                .Incharged = cmbDocumentIncharged.Text
                .KeyWords = txtDocumentKeywords.Text
                .ModifiedDateTime = Now
                .ModifiedBy = frmZALVINIA.ZALVINIA.User.UserSignature
                .IsExpiryDate = chkIsExpiryDate.Checked
                .ExpiryDate = dtpExpiryDate.DateTime.Date
                .IsActiveInDateRange = chkIsActiveInDateRange.Checked
                .ActiveFromDate = dtpFromDate.DateTime.Date
                .ActiveToDate = dtpToDate.DateTime.Date
            End With

            'go to NewEdit newest version
            dlgDocumentVersionNewEdit.flagOpenMode = "New"
            ' All flags are set before ShowDialog. "New" with an empty version stamp tells the
            ' version dialog to create a row instead of loading one.
            dlgDocumentVersionNewEdit.flagOpenFrom = "NewEditDelete"
            dlgDocumentVersionNewEdit.flagIsLatestVersion = True
            dlgDocumentVersionNewEdit.flagDocumentVersionItemStamp = ""
            dlgDocumentVersionNewEdit.flagDocumentsPath = flagDocumentsPath
            dlgDocumentVersionNewEdit.Owner = Me
            ' ShowDialog is modal, so procRefreshData runs only after the version dialog closes,
            ' and it picks up whatever that dialog changed.
            dlgDocumentVersionNewEdit.ShowDialog()
            procRefreshData()
        Else
            XtraMessageBox.Show("Improper data entry !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    ''' <summary>
    ''' Same field copy as procNewVersion, but for the version currently selected in the versions
    ''' grid. When validation fails, it returns with no message.
    ''' </summary>
    Private Sub procEditVersion()

        If funValidateControls() Then
            With DocumentEdited
                .DocumentName = txtDocumentName.Text
                .ReferenceNumber = txtReferenceNumber.Text
                .VersionMatrix = cmbDocumentVersionMatrix.Text
                .VersionNumber = txtDocumentVersionNumber.Text
                .VersionDate = dtpDocumentVersionDate.DateTime.Date
                .DocumentDescription = txtDocumentDescription.Text
                .DocumentGroup = cmbDocumentGroup.Text
                .DocumentGroupPrefix = lblDocumentGroupPrefix.Text
                .Location = cmbDocumentLocation.Text
                Select Case cmbUrgency.Text
                    Case "Urgent"
                        .IsUrgent = True
                    Case "Not urgent"
                        .IsUrgent = False
                End Select
                .Incharged = cmbDocumentIncharged.Text
                .KeyWords = txtDocumentKeywords.Text
                .ModifiedDateTime = Now
                .ModifiedBy = frmZALVINIA.ZALVINIA.User.UserSignature
                .IsExpiryDate = chkIsExpiryDate.Checked
                .ExpiryDate = dtpExpiryDate.DateTime.Date
                .IsActiveInDateRange = chkIsActiveInDateRange.Checked
                .ActiveFromDate = dtpFromDate.DateTime.Date
                .ActiveToDate = dtpToDate.DateTime.Date
            End With

            'go to NewEdit selected version
            dlgDocumentVersionNewEdit.flagOpenMode = "Edit"
            dlgDocumentVersionNewEdit.flagOpenFrom = "NewEditDelete"

            ' The version dialog is told whether the selected version is the document's latest
            ' one. A selected key that differs from LatestVersionItemStamp, an empty one included,
            ' counts as not latest.
            If frmZALVINIA.ZALVINIA.Frames("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocumentVersions").ItemKey = DocumentEdited.LatestVersionItemStamp Then
                dlgDocumentVersionNewEdit.flagIsLatestVersion = True
            Else
                dlgDocumentVersionNewEdit.flagIsLatestVersion = False
            End If
            ' The selected grid key is passed as the version stamp. It must be a real key for the
            ' edit to load a version.
            dlgDocumentVersionNewEdit.flagDocumentVersionItemStamp = frmZALVINIA.ZALVINIA.Frames("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocumentVersions").ItemKey
            dlgDocumentVersionNewEdit.flagDocumentsPath = flagDocumentsPath
            dlgDocumentVersionNewEdit.Owner = Me
            dlgDocumentVersionNewEdit.ShowDialog()
            procRefreshData()

        End If

    End Sub
    ''' <summary>
    ''' Deletes the selected version after a Yes/No prompt. It updates the latest-version fields
    ''' when the deleted version was the latest one.
    ''' </summary>
    Private Sub procDeleteVersion()

        Dim flagUpdate As Integer

        If XtraMessageBox.Show("Delete selected version ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            With DocumentEdited
                ' IsDeleted is set before the database call. If UpdateDelete fails, the flag is
                ' cleared again and the version stays in the collection.
                .DocumentsVersionsCollection.Item(frmZALVINIA.ZALVINIA.Frames("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocumentVersions").ItemKey).IsDeleted = True
                ' A version that was never saved has no database row. It is only dropped from the
                ' collection, and that counts as success.
                If Not .DocumentsVersionsCollection.Item(frmZALVINIA.ZALVINIA.Frames("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocumentVersions").ItemKey).IsNew Then
                    flagUpdate = .DocumentsVersionsCollection.Item(frmZALVINIA.ZALVINIA.Frames("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocumentVersions").ItemKey).UpdateDelete(False, "")
                Else
                    flagUpdate = 1
                End If
                ' On success the entry is removed from the collection, so the OK handler's version
                ' loop will not try to delete it a second time.
                If flagUpdate = 1 Then
                    'check if latest version and remove entry from grid
                    If .DocumentsVersionsCollection.Item(frmZALVINIA.ZALVINIA.Frames("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocumentVersions").ItemKey).ItemStamp = .LatestVersionItemStamp Then
                        ' The entry is removed before FindLastVersionItemStamp is called, so the
                        ' collection it reads no longer holds the deleted version.
                        .DocumentsVersionsCollection.Remove(frmZALVINIA.ZALVINIA.Frames("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocumentVersions").ItemKey)
                        .LatestVersionItemStamp = .FindLastVersionItemStamp
                        If .LatestVersionItemStamp <> "" Then
                            ' The document's version number, version date and expiry fields follow
                            ' the new latest version.
                            .VersionNumber = .DocumentsVersionsCollection.Item(.LatestVersionItemStamp).VersionNumber
                            .VersionDate = .DocumentsVersionsCollection.Item(.LatestVersionItemStamp).VersionDate
                            .IsExpiryDate = .DocumentsVersionsCollection.Item(.LatestVersionItemStamp).IsExpiryDate
                            .ExpiryDate = .DocumentsVersionsCollection.Item(.LatestVersionItemStamp).ExpiryDate
                        Else
                            ' With no versions left, the fields are reset: the next number from
                            ' funNewVersion, today's date, no expiry, and an expiry date equal to
                            ' that version date.
                            .VersionNumber = .funNewVersion.NewVersionNumber
                            .VersionDate = Date.Today
                            .IsExpiryDate = False
                            .ExpiryDate = .VersionDate

                        End If

                    Else
                        'no need to change latest version so remove directly from grid
                        .DocumentsVersionsCollection.Remove(frmZALVINIA.ZALVINIA.Frames("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocumentVersions").ItemKey)
                    End If
                    ' The selection is cleared because the selected version no longer exists.
                    ' procSetUpButtons then receives an empty key.
                    frmZALVINIA.ZALVINIA.Frames("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocumentVersions").ItemKey = ""
                    procRefreshData()
                    procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocumentVersions").ItemKey)
                Else
                    ' A failed database delete leaves the version in place. Its flag is cleared so
                    ' that a later OK updates it instead of deleting it.
                    .DocumentsVersionsCollection.Item(frmZALVINIA.ZALVINIA.Frames("DODLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgDocumentVersions").ItemKey).IsDeleted = False
                    XtraMessageBox.Show("Version not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End With

        Else
            ' The same message is shown when the user answers No and when the database delete
            ' fails.
            XtraMessageBox.Show("Version not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

End Class
