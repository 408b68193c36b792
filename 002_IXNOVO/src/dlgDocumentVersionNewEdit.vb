' Dialog for creating, editing or viewing one version of a document that belongs to a parent form,
' with an optional PDF or image file attached to that version. On load it shrinks fonts on non-96
' DPI screens. procRefreshData then gets the owner document from Me.Owner according to
' flagOpenFrom, fills the fields according to flagOpenMode, previews the file and calls
' procSetUpButtons to lock or unlock controls. The caller has to set flagOpenMode, flagOpenFrom
' and flagDocumentsPath before the dialog is shown with an owner, plus
' flagDocumentVersionItemStamp for Edit or View. flagEnclosedFilePath is the state shared by the
' preview, enclose, open and save handlers. OK validates the entry, writes it through clsDocument,
' copies the result to the owner document and owner form, and closes.
Option Explicit On
Option Strict On

Imports IXNOVO.modCom
Imports System
Imports System.ComponentModel

Imports System.IO
Imports EvvotraZIP.Net
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO


Imports System.Data
Imports System.Data.SqlClient
Public Class dlgDocumentVersionNewEdit

    ''' <summary>
    ''' Set to True by cbtOK_Click just before it closes after a save, and reset to False on load.
    ''' FormClosing reads it to choose between closing quietly and showing SplashUpdated first.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Expected values are "New", "Edit" and "View". With any other value procRefreshData fills no
    ''' fields, procSetUpButtons treats the form as editable, and OK validates but writes nothing.
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' "NewEditDelete" or "POPUP" picks which owner form type supplies DocumentEdited in
    ''' procRefreshData.
    ''' </summary>
    Public flagOpenFrom As String
    ''' <summary>
    ''' Key into MyOwnerDocument.DocumentsVersionsCollection for Edit and View. It is also used to
    ''' find the stored copy of the file when flagEnclosedFilePath does not exist on disk.
    ''' </summary>
    Public flagDocumentVersionItemStamp As String
    ''' <summary>
    ''' Folder prefix joined directly to a version's DocumentFile with no separator added between
    ''' them, so it has to end with one. It is also passed to AddNewVersion and EncloseFile.
    ''' </summary>
    Public flagDocumentsPath As String
    ''' <summary>
    ''' A saved Edit copies the version's fields to the document header and owner form only when
    ''' this is True.
    ''' </summary>
    Public flagIsLatestVersion As Boolean
    ''' <summary>
    ''' Full path of the file currently chosen or stored for the version. An empty string means no
    ''' file, which disables Save and the view link.
    ''' </summary>
    Public flagEnclosedFilePath As String

    ''' <summary>
    ''' Taken from the owner form's DocumentEdited in procRefreshData. The OK handler changes this
    ''' object directly, so the owner sees the new or edited version without any return value.
    ''' </summary>
    Public MyOwnerDocument As clsDocument

    ''' <summary>
    ''' Only the field that matches flagOpenFrom is assigned and the other stays Nothing, which is
    ''' why the OK handler checks MyOwnerFormNewEditDelete against Nothing.
    ''' </summary>
    Public MyOwnerFormNewEditDelete As dlgDocumentNewEdit
    Public MyOwnerFormPOPUP As popDocument

    ''' <summary>
    ''' In View mode nothing happens here. Otherwise a close with flagCanClose False, as from Cancel
    ''' or the window's close box, sets the flag and lets the form close. A close after OK has set
    ''' the flag first shows SplashUpdated modally. e.Cancel is False on every path, so closing is
    ''' never blocked here.
    ''' </summary>
    Private Sub dlgDocumentVersionNewEdit_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If flagOpenMode <> "View" Then

            If flagCanClose = False Then

                flagCanClose = True
                e.Cancel = False

            Else

                SplashUpdated.ShowDialog(Me)
                e.Cancel = False

            End If

        End If

    End Sub

    Private Sub dlgDocumentVersionNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The Graphics object is created only to read the screen DPI and is disposed once the
        ' fonts are set.
        Dim mygraphics As Graphics = Me.CreateGraphics()

        ' At 96 DPI the designer font sizes are kept and only the message label is made bold.
        If mygraphics.DpiX = 96 Then

            lblEnclosedDocumentMessage.Font = New System.Drawing.Font(lblEnclosedDocumentMessage.Font.FontFamily, lblEnclosedDocumentMessage.Font.Size, System.Drawing.FontStyle.Bold)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

        Else

            ' At any other DPI each listed font is scaled by 100/DpiX. At 120 DPI a 10 pt font
            ' becomes 10*100/120 ≈ 8.33 pt, and at 144 DPI it becomes ≈ 6.94 pt. At 96 the same
            ' formula would give 104%, but that case takes the branch above.
            Me.Font = New Font(Me.Font.FontFamily, (Me.Font.Size * 100) / mygraphics.DpiX)
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, (lblHeader.Font.Size * 100) / mygraphics.DpiX, FontStyle.Bold)

            cbtSaveDocumentFile.Font = New Font(cbtSaveDocumentFile.Font.FontFamily, (cbtSaveDocumentFile.Font.Size * 100) / mygraphics.DpiX)
            cbtEncloseDocumentFile.Font = New Font(cbtEncloseDocumentFile.Font.FontFamily, (cbtEncloseDocumentFile.Font.Size * 100) / mygraphics.DpiX)

            cbtOK.Font = New Font(cbtOK.Font.FontFamily, (cbtOK.Font.Size * 100) / mygraphics.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, (cbtCancel.Font.Size * 100) / mygraphics.DpiX)

            dtpDocumentVersionDate.Font = New Font(dtpDocumentVersionDate.Font.FontFamily, (dtpDocumentVersionDate.Font.Size * 100) / mygraphics.DpiX)
            dtpExpiryDate.Font = New Font(dtpExpiryDate.Font.FontFamily, (dtpExpiryDate.Font.Size * 100) / mygraphics.DpiX)

            txtDocumentVersionNumber.Font = New Font(txtDocumentVersionNumber.Font.FontFamily, (txtDocumentVersionNumber.Font.Size * 100) / mygraphics.DpiX)
            txtDocumentVersionDescription.Font = New Font(txtDocumentVersionDescription.Font.FontFamily, (txtDocumentVersionDescription.Font.Size * 100) / mygraphics.DpiX)
            chkIsExpiryDate.Font = New Font(chkIsExpiryDate.Font.FontFamily, (chkIsExpiryDate.Font.Size * 100) / mygraphics.DpiX)

            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, (LabelControl1.Font.Size * 100) / mygraphics.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, (LabelControl2.Font.Size * 100) / mygraphics.DpiX)
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, (LabelControl3.Font.Size * 100) / mygraphics.DpiX)
            LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, (LabelControl4.Font.Size * 100) / mygraphics.DpiX)

            lblDocumentAddedBy.Font = New Font(lblDocumentAddedBy.Font.FontFamily, (lblDocumentAddedBy.Font.Size * 100) / mygraphics.DpiX)
            lblDocumentVersionFileView.Font = New Font(lblDocumentVersionFileView.Font.FontFamily, (lblDocumentVersionFileView.Font.Size * 100) / mygraphics.DpiX)
            lblEnclosedDocumentMessage.Font = New Font(lblEnclosedDocumentMessage.Font.FontFamily, (lblEnclosedDocumentMessage.Font.Size * 100) / mygraphics.DpiX, FontStyle.Bold)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

        End If

        mygraphics.Dispose()

        ' Reset on each load so that the first close of this showing goes through the quiet branch
        ' of FormClosing.
        flagCanClose = False

        ' Runs after the fonts are set, so the fields are filled in their final layout.
        procRefreshData()

    End Sub

    ''' <summary>
    ''' Fills the form for the current mode, then previews the file and sets control states. It
    ''' needs flagOpenFrom, flagOpenMode and Owner to be set, and a valid
    ''' flagDocumentVersionItemStamp for Edit and View.
    ''' </summary>
    Private Sub procRefreshData()

        Dim myNewVersionResult As structNewVersionResult

        ' Clears error icons left from an earlier validation.
        provErrEntry.ClearErrors()

        Select Case flagOpenFrom

            ' Owner has to be of the type that matches flagOpenFrom. Otherwise TryCast returns
            ' Nothing and reading DocumentEdited throws a NullReferenceException.
            Case "NewEditDelete" : MyOwnerFormNewEditDelete = TryCast(Me.Owner, dlgDocumentNewEdit) : MyOwnerDocument = MyOwnerFormNewEditDelete.DocumentEdited

            Case "POPUP" : MyOwnerFormPOPUP = TryCast(Me.Owner, popDocument) : MyOwnerDocument = MyOwnerFormPOPUP.DocumentEdited

        End Select

        Select Case flagOpenMode

            Case "New"

                ' The proposed version number comes from funNewVersion. The dates default to
                ' today, and the expiry flag starts from the document's own flag.
                myNewVersionResult = MyOwnerDocument.funNewVersion

                txtDocumentVersionNumber.Text = myNewVersionResult.NewVersionNumber
                dtpDocumentVersionDate.DateTime = Today
                chkIsExpiryDate.Checked = MyOwnerDocument.IsExpiryDate

                ' Both branches set today's date. The checkbox only decides, in procSetUpButtons,
                ' whether the expiry picker is enabled.
                Select Case chkIsExpiryDate.Checked

                    Case True

                        dtpExpiryDate.DateTime = Today

                    Case Else

                        dtpExpiryDate.DateTime = Today

                End Select

                txtDocumentVersionDescription.Text = ""
                ' Shows the current user's signature with the current date and time. OK passes
                ' that signature to AddNewVersion again.
                lblDocumentAddedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature & " by: " & Now
                ' A new version starts with no file, so procSetUpButtons disables Save and the
                ' view link and shows the no-file message.
                flagEnclosedFilePath = ""

                txtDocumentVersionNumber.Select()


            Case "Edit"

                ' Each field comes from the version stored under flagDocumentVersionItemStamp.
                txtDocumentVersionNumber.Text = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).VersionNumber
                dtpDocumentVersionDate.DateTime = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).VersionDate
                chkIsExpiryDate.Checked = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).IsExpiryDate

                Select Case chkIsExpiryDate.Checked

                    Case True

                        dtpExpiryDate.DateTime = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).ExpiryDate

                    Case Else

                        ' With no expiry set, the expiry picker shows the version date, so it
                        ' never shows an unset date.
                        dtpExpiryDate.DateTime = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).VersionDate

                End Select

                txtDocumentVersionDescription.Text = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).DocumentDescription
                lblDocumentAddedBy.Text = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).AddedBy & " on: " & MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).VersionDate.ToShortDateString
                ' The stored full path becomes the current file. If that path no longer exists,
                ' the preview and the handlers fall back to flagDocumentsPath & DocumentFile.
                flagEnclosedFilePath = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).DocumentFilePath
                txtDocumentVersionNumber.Select()


            ' Filled the same way as Edit but without setting focus. procSetUpButtons then makes
            ' every field read-only.
            Case "View"

                txtDocumentVersionNumber.Text = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).VersionNumber
                dtpDocumentVersionDate.DateTime = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).VersionDate
                chkIsExpiryDate.Checked = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).IsExpiryDate

                Select Case chkIsExpiryDate.Checked

                    Case True

                        dtpExpiryDate.DateTime = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).ExpiryDate

                    Case Else

                        dtpExpiryDate.DateTime = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).VersionDate

                End Select

                txtDocumentVersionDescription.Text = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).DocumentDescription
                lblDocumentAddedBy.Text = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).AddedBy & " on: " & MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).VersionDate.ToShortDateString
                flagEnclosedFilePath = MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).DocumentFilePath

        End Select

        ' Any failure in this block ends in the no-preview image, for example an unreadable image
        ' or a missing fallback file. In New mode the path is empty, so the FileInfo constructor
        ' throws and the placeholder is shown.
        Try

            Dim myNewFile As New FileInfo(flagEnclosedFilePath)

            ' When the path exists it is previewed directly.
            Select Case myNewFile.Exists

                Case True

                    ' The extension is matched without regard to case.
                    Select Case myNewFile.Extension.ToLowerInvariant()

                        ' PDFs go to the PDF viewer and every other extension is treated as an
                        ' image for the PictureBox. Only one of the two viewers is visible at a
                        ' time.
                        Case ".pdf"

                            picViewEnclosedFile.Visible = False
                            pdfViewEnclosedFile.Visible = True
                            pdfViewEnclosedFile.LoadDocument(flagEnclosedFilePath)

                        Case Else

                            picViewEnclosedFile.Visible = True
                            pdfViewEnclosedFile.Visible = False
                            picViewEnclosedFile.Load(flagEnclosedFilePath)

                    End Select

                ' The extension of the missing path still chooses the viewer, but the file is read
                ' from the documents folder. For example, "Docs\" and DocumentFile "v2.pdf" give
                ' "Docs\v2.pdf".
                Case False

                    Select Case myNewFile.Extension.ToLowerInvariant()

                        Case ".pdf"

                            picViewEnclosedFile.Visible = False
                            pdfViewEnclosedFile.Visible = True
                            pdfViewEnclosedFile.LoadDocument(flagDocumentsPath & MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).DocumentFile)

                        Case Else

                            picViewEnclosedFile.Visible = True
                            pdfViewEnclosedFile.Visible = False
                            picViewEnclosedFile.Load(flagDocumentsPath & MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).DocumentFile)

                    End Select

            End Select


        Catch
            picViewEnclosedFile.Visible = True
            pdfViewEnclosedFile.Visible = False
            picViewEnclosedFile.Image = My.Resources.No_preview_128

        End Try

        ' Runs last so that the control states match the flagEnclosedFilePath just set.
        procSetUpButtons()

    End Sub
    ''' <summary>
    ''' View makes every field read-only and allows only saving or opening an existing file. Every
    ''' other mode allows editing and enclosing.
    ''' </summary>
    Private Sub procSetUpButtons()

        Select Case flagOpenMode

            Case "View"

                txtDocumentVersionNumber.ReadOnly = True
                dtpDocumentVersionDate.Enabled = False

                chkIsExpiryDate.Enabled = False

                dtpExpiryDate.Enabled = False

                txtDocumentVersionDescription.ReadOnly = True
                ' A non-empty path enables Save and the view link and hides the no-file message.
                ' An empty path does the reverse. A length is never negative, so these two cases
                ' cover every path.
                Select Case flagEnclosedFilePath.Length

                    Case Is > 0

                        cbtEncloseDocumentFile.Enabled = False
                        cbtSaveDocumentFile.Enabled = True
                        lblDocumentVersionFileView.Enabled = True
                        lblEnclosedDocumentMessage.Visible = False


                    Case Is = 0

                        cbtEncloseDocumentFile.Enabled = False
                        cbtSaveDocumentFile.Enabled = False
                        lblDocumentVersionFileView.Enabled = False
                        lblEnclosedDocumentMessage.Visible = True

                End Select

            Case Else

                txtDocumentVersionNumber.ReadOnly = False
                dtpDocumentVersionDate.Enabled = True

                chkIsExpiryDate.Enabled = True

                ' The expiry picker is editable only while expiry is checked, the same rule
                ' chkIsExpiryDate_CheckedChanged applies on later changes.
                Select Case chkIsExpiryDate.Checked

                    Case True

                        dtpExpiryDate.Enabled = True

                    Case Else

                        dtpExpiryDate.Enabled = False

                End Select

                txtDocumentVersionDescription.ReadOnly = False

                ' Enclose stays enabled in both cases, so a file can be added or replaced.
                Select Case flagEnclosedFilePath.Length

                    Case Is > 0

                        cbtEncloseDocumentFile.Enabled = True
                        cbtSaveDocumentFile.Enabled = True
                        lblDocumentVersionFileView.Enabled = True
                        lblEnclosedDocumentMessage.Visible = False


                    Case Is = 0

                        cbtEncloseDocumentFile.Enabled = True
                        cbtSaveDocumentFile.Enabled = False
                        lblDocumentVersionFileView.Enabled = False
                        lblEnclosedDocumentMessage.Visible = True

                End Select

        End Select


    End Sub


#Region "Data validating"

    ''' <summary>
    ''' Reads the ErrorProvider text set earlier by a validator. Non-empty text is shown in a
    ''' message box, focus goes back to the control and True is returned, so the caller stops at the
    ''' first invalid control.
    ''' </summary>
    Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then

            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()

            Return True

        Else

            Return False

        End If

    End Function
    ''' <summary>
    ''' An empty text sets the error text. Otherwise the error is cleared. funIsInvalidField later
    ''' reads this result.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)

        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event = True Then

            provErrEntry.SetError(myTextBox, "Empty field not alowed !")

        Else

            provErrEntry.SetError(myTextBox, "")

        End If

    End Sub
    ''' <summary>
    ''' Applies the same empty-text rule as procValidateTxtNoEmptyDX to a multi-line MemoEdit.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)

        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event = True Then

            provErrEntry.SetError(myTextBox, "Empty field not alowed !")

        Else

            provErrEntry.SetError(myTextBox, "")

        End If

    End Sub
    ''' <summary>
    ''' Applies the same rule to a button, marking it when flagEnclosedFilePath is empty.
    ''' </summary>
    Private Sub procValidateFileNoEmpty(ByVal myCommandButon As System.Windows.Forms.Button, ByVal cancel_event As Boolean)

        If flagEnclosedFilePath.Length = 0 Then cancel_event = True
        If cancel_event = True Then

            provErrEntry.SetError(myCommandButon, "Document file not enclosed !")

        Else

            provErrEntry.SetError(myCommandButon, "")

        End If

    End Sub
    ''' <summary>
    ''' Moving focus into the number box and then to btnHelp makes the box raise Validating, so its
    ''' error text is current when funIsInvalidField reads it.
    ''' </summary>
    Private Function funValidateControls() As Boolean

        txtDocumentVersionNumber.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtDocumentVersionNumber) Then Return False

        ' The file is checked here directly. An existing path clears the error and a missing one
        ' sets "File not found". An empty path makes FileInfo throw, which sets "No file
        ' enclosed".
        Try

            Dim myNewFile As New FileInfo(flagEnclosedFilePath)
            Select Case myNewFile.Exists

                Case True

                    provErrEntry.SetError(cbtEncloseDocumentFile, "")

                Case Else

                    provErrEntry.SetError(cbtEncloseDocumentFile, "File not found !")

            End Select

        Catch

            provErrEntry.SetError(cbtEncloseDocumentFile, "No file enclosed !")

        End Try

        ' The same focus move comes before the button's error is read, so both checks follow the
        ' same pattern.
        cbtEncloseDocumentFile.Focus()
        btnHelp.Focus()

        If funIsInvalidField(cbtEncloseDocumentFile) Then Return False

        ' Reached only when both the version number and the file pass their checks.
        Return True

    End Function


#End Region

#Region "Data entry validating"


    ''' <summary>
    ''' Runs when focus leaves the box, including the focus move in funValidateControls. It records
    ''' or clears the empty-field error.
    ''' </summary>
    Private Sub txtDocumentVersionNumber_Validating(sender As Object, e As CancelEventArgs) Handles txtDocumentVersionNumber.Validating

        procValidateTxtNoEmptyDX(txtDocumentVersionNumber, e.Cancel)

    End Sub

#End Region

#Region "Control buttons"

    ''' <summary>
    ''' Closes through FormClosing with flagCanClose still False, so no splash is shown and nothing
    ''' is written to the document.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' In View mode OK only closes. In the other modes validation has to pass first, and then the
    ''' work splits into New and Edit.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        If flagOpenMode <> "View" Then

            If funValidateControls() = True Then

                ' The same object as MyOwnerDocument, so a change made through either name lands
                ' on the owner's document.
                Dim mySelectedDocument = MyOwnerDocument
                Dim myAddNewVersionResult As structAddNewVersionResult
                Dim myEncloseFileResult As structEncloseFileResult

                Select Case flagOpenMode

                    Case "New"

                        With mySelectedDocument

                            ' AddNewVersion receives the date parts only, with the time dropped,
                            ' and the chosen file path. The messages below show what CopyResult
                            ' means: 1 for success, 0 when the file copy failed, -1 when no file
                            ' was selected or found.
                            myAddNewVersionResult = mySelectedDocument.AddNewVersion(frmZALVINIA.ZALVINIA.User.UserSignature, dtpDocumentVersionDate.DateTime.Date, txtDocumentVersionDescription.Text, flagDocumentsPath, flagEnclosedFilePath, chkIsExpiryDate.Checked, dtpExpiryDate.DateTime.Date)

                            Select Case myAddNewVersionResult.CopyResult

                                Case 1

                                    ' The version number from the text box is written after the
                                    ' version is added, because AddNewVersion is not given it.
                                    mySelectedDocument.DocumentsVersionsCollection(myAddNewVersionResult.VersionItemStamp).VersionNumber = txtDocumentVersionNumber.Text

                                    ' The document header takes the new version's number, date,
                                    ' author and expiry. ModifiedDateTime takes the version date.
                                    MyOwnerDocument.VersionNumber = mySelectedDocument.DocumentsVersionsCollection(myAddNewVersionResult.VersionItemStamp).VersionNumber
                                    MyOwnerDocument.VersionDate = mySelectedDocument.DocumentsVersionsCollection(myAddNewVersionResult.VersionItemStamp).VersionDate
                                    MyOwnerDocument.ModifiedBy = mySelectedDocument.DocumentsVersionsCollection(myAddNewVersionResult.VersionItemStamp).AddedBy
                                    MyOwnerDocument.ModifiedDateTime = mySelectedDocument.DocumentsVersionsCollection(myAddNewVersionResult.VersionItemStamp).VersionDate

                                    MyOwnerDocument.IsExpiryDate = mySelectedDocument.DocumentsVersionsCollection(myAddNewVersionResult.VersionItemStamp).IsExpiryDate
                                    MyOwnerDocument.ExpiryDate = mySelectedDocument.DocumentsVersionsCollection(myAddNewVersionResult.VersionItemStamp).ExpiryDate

                                    ' MyOwnerFormNewEditDelete is set only when flagOpenFrom is
                                    ' "NewEditDelete". With any other value these lines are skipped.
                                    If MyOwnerFormNewEditDelete IsNot Nothing Then

                                        MyOwnerFormNewEditDelete.txtDocumentVersionNumber.Text = mySelectedDocument.DocumentsVersionsCollection(myAddNewVersionResult.VersionItemStamp).VersionNumber
                                        MyOwnerFormNewEditDelete.dtpDocumentVersionDate.DateTime = mySelectedDocument.DocumentsVersionsCollection(myAddNewVersionResult.VersionItemStamp).VersionDate
                                        MyOwnerFormNewEditDelete.chkIsExpiryDate.Checked = mySelectedDocument.DocumentsVersionsCollection(myAddNewVersionResult.VersionItemStamp).IsExpiryDate
                                        MyOwnerFormNewEditDelete.dtpExpiryDate.DateTime = mySelectedDocument.DocumentsVersionsCollection(myAddNewVersionResult.VersionItemStamp).ExpiryDate

                                        ' The owner form's last-modified label shows the author
                                        ' and the long date form of the version date.
                                        MyOwnerFormNewEditDelete.lblDocumentLastModified.Text = mySelectedDocument.DocumentsVersionsCollection(myAddNewVersionResult.VersionItemStamp).AddedBy & " on: " & mySelectedDocument.DocumentsVersionsCollection(myAddNewVersionResult.VersionItemStamp).VersionDate.ToLongDateString

                                    End If

                                    ' Set before Close so that FormClosing shows SplashUpdated.
                                    flagCanClose = True

                                    Me.Close()

                                ' On 0 or -1 the dialog stays open, so the user can pick another
                                ' file and try again.
                                Case 0

                                    XtraMessageBox.Show("Cannot copy enclosed file. Document version not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                                Case -1

                                    XtraMessageBox.Show("Document file not selected or not found. Document version not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                            End Select

                        End With

                    Case "Edit"

                        With mySelectedDocument

                            Dim myNewFile As New FileInfo(flagEnclosedFilePath)

                            With .DocumentsVersionsCollection(flagDocumentVersionItemStamp)

                                ' EncloseFile runs first. The fields are written into the version
                                ' only when CopyResult is True.
                                myEncloseFileResult = mySelectedDocument.EncloseFile(flagEnclosedFilePath, flagDocumentsPath, .VersionCount)

                                If myEncloseFileResult.CopyResult = True Then

                                    .VersionNumber = txtDocumentVersionNumber.Text
                                    .VersionDate = dtpDocumentVersionDate.DateTime.Date

                                    .IsExpiryDate = chkIsExpiryDate.Checked
                                    .ExpiryDate = dtpExpiryDate.DateTime.Date

                                    .DocumentDescription = txtDocumentVersionDescription.Text

                                    ' The stored file name, full path and folder come from
                                    ' EncloseFile's result, not from flagEnclosedFilePath.
                                    .DocumentFile = myEncloseFileResult.EncloseFileName
                                    .DocumentFilePath = myEncloseFileResult.EncloseFilePath
                                    .DocumentPath = myEncloseFileResult.EnclosePath

                                End If

                            End With

                            ' Only saved edits to the latest version are copied to the document
                            ' header and the owner form.
                            If flagIsLatestVersion = True AndAlso myEncloseFileResult.CopyResult = True Then

                                MyOwnerDocument.VersionNumber = mySelectedDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).VersionNumber
                                MyOwnerDocument.VersionDate = mySelectedDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).VersionDate
                                ' ModifiedBy takes the version's original AddedBy, not the current
                                ' user.
                                MyOwnerDocument.ModifiedBy = mySelectedDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).AddedBy
                                MyOwnerDocument.ModifiedDateTime = mySelectedDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).VersionDate

                                MyOwnerDocument.IsExpiryDate = mySelectedDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).IsExpiryDate
                                MyOwnerDocument.ExpiryDate = mySelectedDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).ExpiryDate

                                If MyOwnerFormNewEditDelete IsNot Nothing Then

                                    MyOwnerFormNewEditDelete.txtDocumentVersionNumber.Text = mySelectedDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).VersionNumber
                                    MyOwnerFormNewEditDelete.dtpDocumentVersionDate.DateTime = mySelectedDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).VersionDate
                                    MyOwnerFormNewEditDelete.chkIsExpiryDate.Checked = mySelectedDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).IsExpiryDate
                                    MyOwnerFormNewEditDelete.dtpExpiryDate.DateTime = mySelectedDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).ExpiryDate

                                    MyOwnerFormNewEditDelete.lblDocumentLastModified.Text = mySelectedDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).AddedBy & " on: " & mySelectedDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).VersionDate.ToLongDateString

                                End If

                            End If


                        End With

                        ' On success the dialog closes with the splash. On failure it stays open,
                        ' and the version's fields have not been written.
                        Select Case myEncloseFileResult.CopyResult

                            Case True

                                flagCanClose = True
                                Me.Close()

                            Case False

                                XtraMessageBox.Show("Cannot copy enclosed file. Document version not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                        End Select

                End Select

            End If

        Else

            flagCanClose = True
            Me.Close()

        End If

    End Sub

#End Region

#Region "Files handling"

    ''' <summary>
    ''' Lets the user pick a file, previews it and sets flagEnclosedFilePath. The file is copied
    ''' into the documents folder only later, by OK.
    ''' </summary>
    Private Sub cbtEncloseDocumentFile_Click(sender As Object, e As EventArgs) Handles cbtEncloseDocumentFile.Click

        dlgEncloseFile.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)

        If dlgEncloseFile.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The path is stored before the size check, so a declined large file has to clear it
            ' again below.
            flagEnclosedFilePath = dlgEncloseFile.FileName

            Dim myNewFile As New FileInfo(flagEnclosedFilePath)

            ' 1048576 bytes is 1024 × 1024, or 1 MB. A file of exactly that size still counts as
            ' small and needs no confirmation.
            If myNewFile.Length <= 1048576 Then ' Less than 1 MB

                Select Case myNewFile.Extension.ToLowerInvariant()

                    Case ".pdf"

                        picViewEnclosedFile.Visible = False
                        pdfViewEnclosedFile.Visible = True
                        ' If a PDF cannot be loaded, the viewer stays as it is and no placeholder
                        ' is shown.
                        Try

                            pdfViewEnclosedFile.LoadDocument(flagEnclosedFilePath)

                        Catch ex As Exception

                        End Try

                    Case Else

                        picViewEnclosedFile.Visible = True
                        pdfViewEnclosedFile.Visible = False
                        Try

                            picViewEnclosedFile.Load(flagEnclosedFilePath)

                        Catch

                            ' A file that is not an image ends here with the placeholder, but its
                            ' path stays set and can still be enclosed.
                            picViewEnclosedFile.Image = My.Resources.No_preview_128

                        End Try

                End Select

            Else ' more tha 1 MB

                ' Larger files need confirmation. On Yes they are previewed exactly like small
                ' ones.
                If XtraMessageBox.Show("Document enclosure file size above 1 MB. Enclose file?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then

                    Select Case myNewFile.Extension.ToLowerInvariant()

                        Case ".pdf"

                            picViewEnclosedFile.Visible = False
                            pdfViewEnclosedFile.Visible = True
                            Try

                                pdfViewEnclosedFile.LoadDocument(flagEnclosedFilePath)

                            Catch ex As Exception

                            End Try

                        Case Else

                            picViewEnclosedFile.Visible = True
                            pdfViewEnclosedFile.Visible = False
                            Try

                                picViewEnclosedFile.Load(flagEnclosedFilePath)

                            Catch

                                picViewEnclosedFile.Image = My.Resources.No_preview_128

                            End Try

                    End Select

                Else

                    ' On No the choice is dropped: the path is cleared and the placeholder is
                    ' shown.
                    picViewEnclosedFile.Visible = True
                    pdfViewEnclosedFile.Visible = False
                    flagEnclosedFilePath = ""
                    picViewEnclosedFile.Image = My.Resources.No_preview_128
                    XtraMessageBox.Show("No file enclosed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            End If

        Else

            ' Cancelling the file dialog also clears any earlier choice, including the stored path
            ' in Edit mode. OK then fails validation until a file is chosen again.
            picViewEnclosedFile.Visible = True
            pdfViewEnclosedFile.Visible = False
            flagEnclosedFilePath = ""
            picViewEnclosedFile.Image = My.Resources.No_preview_128
            XtraMessageBox.Show("No file enclosed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' Sets the same button states as the non-View branch of procSetUpButtons, since this
        ' button is disabled in View.
        Select Case flagEnclosedFilePath.Length

            Case Is > 0

                cbtEncloseDocumentFile.Enabled = True
                cbtSaveDocumentFile.Enabled = True
                lblDocumentVersionFileView.Enabled = True
                lblEnclosedDocumentMessage.Visible = False


            Case Is = 0

                cbtEncloseDocumentFile.Enabled = True
                cbtSaveDocumentFile.Enabled = False
                lblDocumentVersionFileView.Enabled = False
                lblEnclosedDocumentMessage.Visible = True

        End Select

    End Sub

    ''' <summary>
    ''' Opens the file with the program associated with it. The chosen path is used if it exists,
    ''' otherwise the stored copy under flagDocumentsPath. Any failure shows "File not found",
    ''' including an empty path, where FileInfo throws.
    ''' </summary>
    Private Sub lblDocumentVersionFileView_Click(sender As Object, e As EventArgs) Handles lblDocumentVersionFileView.Click

        Try

            Dim myNewFile As New FileInfo(flagEnclosedFilePath)
            Select Case myNewFile.Exists

                Case True

                    System.Diagnostics.Process.Start(flagEnclosedFilePath)


                Case False

                    System.Diagnostics.Process.Start(flagDocumentsPath & MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).DocumentFile)

            End Select

        Catch

            XtraMessageBox.Show("File not found !", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub

    ''' <summary>
    ''' Double-clicking the PDF preview does the same as the view link, with the same fallback and
    ''' message.
    ''' </summary>
    Private Sub pdfViewEnclosedFile_DoubleClick(sender As Object, e As EventArgs) Handles pdfViewEnclosedFile.DoubleClick

        Try

            Dim myNewFile As New FileInfo(flagEnclosedFilePath)
            Select Case myNewFile.Exists

                Case True

                    System.Diagnostics.Process.Start(flagEnclosedFilePath)


                Case False

                    System.Diagnostics.Process.Start(flagDocumentsPath & MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).DocumentFile)

            End Select

        Catch

            XtraMessageBox.Show("File not found !", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub

    ''' <summary>
    ''' Does nothing when the document has no versions. CopyTo overwrites a target file that the
    ''' save dialog has confirmed. Any failure lands in the same warning.
    ''' </summary>
    Private Sub cbtSaveDocumentFile_Click(sender As Object, e As EventArgs) Handles cbtSaveDocumentFile.Click

        If MyOwnerDocument.DocumentsVersionsCollection.Count <> 0 Then

            Try

                Dim myNewFile As New FileInfo(flagEnclosedFilePath)
                ' A chosen path that exists is copied as it is. Otherwise the stored copy under
                ' flagDocumentsPath is used.
                Select Case myNewFile.Exists

                    Case True

                        With dlgSaveEnclosed

                            .DefaultExt = myNewFile.Extension
                            ' Fixed placeholder name that the user replaces in the dialog.
                            .FileName = "File name"

                            .InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)

                            If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                                myNewFile.CopyTo(dlgSaveEnclosed.FileName, True)
                                XtraMessageBox.Show("File saved as: " & dlgSaveEnclosed.FileName, "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            End If

                        End With

                    Case False

                        ' myNewFile now points to the stored copy, but dlgSaveEnclosed_FileOk
                        ' still checks against the extension of flagEnclosedFilePath. Unlike the
                        ' branch above, the starting folder is not set here.
                        myNewFile = New FileInfo(flagDocumentsPath & MyOwnerDocument.DocumentsVersionsCollection(flagDocumentVersionItemStamp).DocumentFile)

                        With dlgSaveEnclosed

                            .DefaultExt = myNewFile.Extension
                            .FileName = "File name"

                            If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                                myNewFile.CopyTo(dlgSaveEnclosed.FileName, True)
                                XtraMessageBox.Show("File saved as: " & dlgSaveEnclosed.FileName, "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            End If

                        End With

                End Select

            Catch

                XtraMessageBox.Show("No file enclosed !", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End Try


        End If


    End Sub

#End Region

#Region "File save dialog"

    ''' <summary>
    ''' Rejects a target name whose ending does not match the enclosed file's extension, and keeps
    ''' the dialog open. EndsWith compares case-sensitively here, so with "a.pdf" enclosed,
    ''' "copy.PDF" is refused.
    ''' </summary>
    Private Sub dlgSaveEnclosed_FileOk(sender As Object, e As CancelEventArgs) Handles dlgSaveEnclosed.FileOk

        Dim myNewFile As New FileInfo(flagEnclosedFilePath)

        If dlgSaveEnclosed.FileName.EndsWith(myNewFile.Extension) = False Then

            XtraMessageBox.Show("Improper extension ! Saving not alowed !", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True

        End If


    End Sub

#End Region

    ''' <summary>
    ''' While editing, keeps the expiry picker's enabled state tied to the checkbox. In View the
    ''' picker stays disabled whatever the checkbox shows.
    ''' </summary>
    Private Sub chkIsExpiryDate_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsExpiryDate.CheckedChanged
        Dim myCheckbox As DevExpress.XtraEditors.CheckEdit = CType(sender, DevExpress.XtraEditors.CheckEdit)

        If flagOpenMode <> "View" Then

            Select Case myCheckbox.Checked

                Case True

                    dtpExpiryDate.Enabled = True

                Case Else

                    dtpExpiryDate.Enabled = False

            End Select

        End If

    End Sub

#Region "Form help"

    ''' <summary>
    ''' The viewer type comes from frmZALVINIA.ZALVINIA.HelpFilesViewer. Any value other than "Help viewer" or
    ''' "Web browser" does nothing.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

            Case "Help viewer"

                ' ManageFrame decides whether another help window may open. False shows the "Can't
                ' open more windows" message instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then

                    Dim myNewForm As New frmHelp

                    ' The online base folder is built from HelpDirectoryOnLine with a fixed prefix
                    ' and a trailing slash. The local folder is passed unchanged.
                    myNewForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    myNewForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                        Case "On-line"

                            ' Falls back to the local help folder when the connection test fails.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then

                                myNewForm.HelpFilesLocation = "Local server"

                            Else

                                myNewForm.HelpFilesLocation = "On-line"

                            End If

                            ' Only English and Polish choose a page. Any other language leaves
                            ' HelpFile unset.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                Case "English"

                                    myNewForm.HelpFile = "4200_DocVersionNewEditDelete.html"

                                Case "Polish"

                                    myNewForm.HelpFile = "4200_DocVersionNewEditDeletePOL.html"

                            End Select

                        Case "Local server"

                            myNewForm.HelpFilesLocation = "Local server"

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                Case "English"

                                    myNewForm.HelpFile = "4200_DocVersionNewEditDelete.html"

                                Case "Polish"

                                    myNewForm.HelpFile = "4200_DocVersionNewEditDeletePOL.html"

                            End Select

                    End Select

                    myNewForm.Show()

                Else

                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If


            ' Opens the page through the shell's default handler instead of frmHelp, with no
            ' connection test and no window limit.
            Case "Web browser"

                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                    Case "On-line"

                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                            Case "English"

                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/4200_DocVersionNewEditDelete.html")

                            Case "Polish"

                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/4200_DocVersionNewEditDeletePOL.html")

                        End Select

                    Case "Local server"

                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                            Case "English"

                                ' HelpDirectoryLocal is joined as it is, so it has to end with a
                                ' separator.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "4200_DocVersionNewEditDelete.html")

                            Case "Polish"

                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "4200_DocVersionNewEditDeletePOL.html")

                        End Select

                End Select


        End Select

    End Sub

#End Region

End Class
