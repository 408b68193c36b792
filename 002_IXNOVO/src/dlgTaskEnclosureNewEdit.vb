' Creates, edits or shows one file enclosure on a task, or the same enclosure across a series of
' tasks, taking the data from the dlgTaskNewEdit form that owns this dialog. On load it reads the
' owner's edited task or tasks, adds a provisional enclosure entry in New mode, and fills the
' title and file name. procSetUpButtons then enables controls from the mode, the entry's
' editability and whether a file is chosen. Picking a file copies it under a generated name into
' each task's enclosure folder, and OK validates and writes the title and file name into every
' affected entry under one shared stamp key. flagCanClose links OK with FormClosing: when it is
' not set, closing a New dialog removes the provisional entry again.
Imports System.IO
Imports System.ComponentModel

Public Class dlgTaskEnclosureNewEdit
    'Source of data - it may be from form edit ribbon or browse ribbon
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Compared as exact, case-sensitive strings "New", "Edit" and "View" everywhere; any other
    ''' value leaves both procRefreshData and procSetUpButtons doing nothing.
    ''' </summary>
    Public flagOpenMode As String 'New, Edit or View
    ''' <summary>
    ''' True switches every data step from MyOwnerTask to all entries of MyOwnerTasksSerie, and
    ''' false leaves the series list unused.
    ''' </summary>
    Public flagEditSerie As Boolean = False

    Public flagTANumber As String
    ''' <summary>
    ''' Key of the enclosure inside each task's TAEnclosersCollection; for Edit and View the caller
    ''' must set it before the form loads, for New procRefreshData assigns it.
    ''' </summary>
    Public flagTAEnclosureItemStamp As String
    'Local owner data
    Public MyOwnerTask As clsTAHeader
    ''' <summary>
    ''' Replaced in procRefreshData by the owner's TasksEdited list, so the instance created here is
    ''' only a placeholder; "first task" below means ElementAt(0), the lowest key in sorted order.
    ''' </summary>
    Public MyOwnerTasksSerie As New SortedList(Of String, clsTAHeader) 'To keep in series just one of the doc serie items may be keyed with this indicator "_#_"
    ''' <summary>
    ''' Holds only the generated file name, never a folder; each task's full path is its
    ''' EnclosersPath followed by this name, and an empty string means no file is enclosed.
    ''' </summary>
    Public flagEnclosedFile As String = ""
    'Form owner Handler (form edit ribbon or browse ribbon)
    Public MyOwnerFormDialog As dlgTaskNewEdit
    'Other
    Private Sub dlgTaskEnclosureNewEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' View never adds data, so closing it needs no cleanup and the Else branch is skipped.
        If flagOpenMode = "View" Then 'The form may be closed in any state - canceled
        Else 'Window to be closed in states: New and Edit
            If flagCanClose = False Then 'OK button not pressed !
                If flagEditSerie Then
                    ' Only New added a provisional entry in procRefreshData; Edit entries existed
                    ' before and are left in place, and any changes to them are never written
                    ' because OK was not pressed.
                    If flagOpenMode = "New" Then
                        For iTA As Int32 = 0 To MyOwnerTasksSerie.Count - 1 'Removing unsist data in fields allowed to be different
                            ' Every task in the series got an entry under the same stamp, so the
                            ' same key removes it from each one.
                            MyOwnerTasksSerie.ElementAt(iTA).Value.TAEnclosers.TAEnclosersCollection.Remove(flagTAEnclosureItemStamp)
                        Next
                    End If
                    flagCanClose = True
                    e.Cancel = False
                Else
                    If flagOpenMode = "New" Then
                        MyOwnerTask.TAEnclosers.TAEnclosersCollection.Remove(flagTAEnclosureItemStamp)
                    End If
                    flagCanClose = True
                    e.Cancel = False
                End If
                flagCanClose = True
                e.Cancel = False
            Else
                'OK button pressed !
                My.Forms.SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub
    Private Sub dlgTaskEnclosureNewEdit_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        'This procedure adjust screen resoulution but it is done only properly when screen resolution is set to 100% and then when -8.25 font in VB editor is used
        ' 1024/768, Small fonts - normal (100%) screen resolution
        'This code is valid for normal resolution (100%) and medium resolution but there is a problem with uBlo value for small resolution in ther result of division
        Dim ToBeGrabed As Graphics = Me.CreateGraphics
        ' At 96 DPI the designer sizes are used unchanged; only the message label is made bold.
        If ToBeGrabed.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            Me.lblEnclosureMessage.Font = New Font(Me.lblEnclosureMessage.Font.FontFamily, Me.lblEnclosureMessage.Font.Size, FontStyle.Bold)
        Else
            ' Each font is scaled by 100/DpiX, e.g. at 120 DPI a 8.25 pt font becomes 8.25 * 100 /
            ' 120 = 6.875 pt; each control named below is set explicitly.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / ToBeGrabed.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / ToBeGrabed.DpiX, FontStyle.Bold)
            Me.cbtEncloseFile.Font = New Font(Me.cbtEncloseFile.Font.FontFamily, Me.cbtEncloseFile.Font.Size * 100 / ToBeGrabed.DpiX)
            Me.cbtSaveFile.Font = New Font(Me.cbtSaveFile.Font.FontFamily, Me.cbtSaveFile.Font.Size * 100 / ToBeGrabed.DpiX)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / ToBeGrabed.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / ToBeGrabed.DpiX)
            Me.txtEnclosureTitle.Font = New Font(Me.txtEnclosureTitle.Font.FontFamily, Me.txtEnclosureTitle.Font.Size * 100 / ToBeGrabed.DpiX)
            Me.lblEnclosureMessage.Font = New Font(Me.lblEnclosureMessage.Font.FontFamily, Me.lblEnclosureMessage.Font.Size * 100 / ToBeGrabed.DpiX, FontStyle.Bold)
            Me.lblEnclosureOwner.Font = New Font(Me.lblEnclosureOwner.Font.FontFamily, Me.lblEnclosureOwner.Font.Size * 100 / ToBeGrabed.DpiX)
            Me.lblTAEnclosureFileView.Font = New Font(Me.lblTAEnclosureFileView.Font.FontFamily, Me.lblTAEnclosureFileView.Font.Size * 100 / ToBeGrabed.DpiX)
            Me.LabelControl2.Font = New Font(Me.LabelControl2.Font.FontFamily, Me.LabelControl2.Font.Size * 100 / ToBeGrabed.DpiX)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ToBeGrabed.Dispose()
        ' Reset before the data is loaded so a reused instance does not start as if OK had already
        ' been pressed.
        flagCanClose = False
        procRefreshData()
    End Sub
    'Data procedures
    Private Sub procRefreshData()
        provErrEntry.ClearErrors()

        ' TryCast gives Nothing when the owner is not a dlgTaskNewEdit, and the next access to it
        ' would then throw, so the dialog must be shown with that form as owner.
        MyOwnerFormDialog = TryCast(Me.Owner, dlgTaskNewEdit)
        If flagEditSerie Then
            MyOwnerTasksSerie = MyOwnerFormDialog.TasksEdited
            Select Case flagOpenMode
                Case "New"
                    For iTA As Int32 = 0 To MyOwnerTasksSerie.Count - 1
                        ' The first task creates the entry and returns a new stamp; the other
                        ' tasks are then given that stamp so one key addresses the entry in every
                        ' task of the series.
                        If iTA = 0 Then
                            flagTAEnclosureItemStamp = MyOwnerTasksSerie.ElementAt(iTA).Value.NewEnclosure("")
                            Me.txtEnclosureTitle.Text = ""
                            flagEnclosedFile = ""
                            Me.lblEnclosureOwner.Text = MyOwnerTasksSerie.ElementAt(iTA).Value.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).OwnerPositionDisplayed
                        Else
                            MyOwnerTasksSerie.ElementAt(iTA).Value.NewEnclosure(Me.flagTAEnclosureItemStamp)
                        End If
                    Next
                Case "Edit"
                    ' Edit and View read title, file and owner text from the first task only, on
                    ' the rule that series entries under one stamp hold the same values.
                    Me.txtEnclosureTitle.Text = MyOwnerTasksSerie.ElementAt(0).Value.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).Title
                    flagEnclosedFile = MyOwnerTasksSerie.ElementAt(0).Value.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).EnclosureFile
                    Me.lblEnclosureOwner.Text = MyOwnerTasksSerie.ElementAt(0).Value.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).OwnerPositionDisplayed
                Case "View"
                    Me.txtEnclosureTitle.Text = MyOwnerTasksSerie.ElementAt(0).Value.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).Title
                    flagEnclosedFile = MyOwnerTasksSerie.ElementAt(0).Value.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).EnclosureFile
                    Me.lblEnclosureOwner.Text = MyOwnerTasksSerie.ElementAt(0).Value.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).OwnerPositionDisplayed
            End Select
        Else
            MyOwnerTask = MyOwnerFormDialog.TaskEdited
            Select Case flagOpenMode
                Case "New"
                    ' NewEnclosure("") returns the stamp of the entry it just created; that entry
                    ' stays in the collection until OK fills it or FormClosing removes it.
                    flagTAEnclosureItemStamp = MyOwnerTask.NewEnclosure("")
                    Me.txtEnclosureTitle.Text = ""
                    flagEnclosedFile = ""
                    Me.lblEnclosureOwner.Text = MyOwnerTask.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).OwnerPositionDisplayed
                Case "Edit"
                    Me.txtEnclosureTitle.Text = MyOwnerTask.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).Title
                    flagEnclosedFile = MyOwnerTask.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).EnclosureFile
                    Me.lblEnclosureOwner.Text = MyOwnerTask.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).OwnerPositionDisplayed
                Case "View"
                    Me.txtEnclosureTitle.Text = MyOwnerTask.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).Title
                    flagEnclosedFile = MyOwnerTask.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).EnclosureFile
                    Me.lblEnclosureOwner.Text = MyOwnerTask.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).OwnerPositionDisplayed
                Case Else
                    'Nothing
            End Select

        End If
        ' Called last so the button states match the flagEnclosedFile value just loaded.
        procSetUpButtons()
    End Sub
    ''' <summary>
    ''' Sets control states from the mode, the entry's IsEditable flag and whether flagEnclosedFile
    ''' is empty: a non-empty name enables saving and the view link and hides the message, while an
    ''' empty one does the opposite.
    ''' </summary>
    Private Sub procSetUpButtons()

        Select Case flagOpenMode
            Case "New"
                Me.txtEnclosureTitle.ReadOnly = False
                'Window to be closed in states: New and Edit
                Select Case flagEnclosedFile.Length
                    Case Is > 0
                        Me.cbtEncloseFile.Enabled = True
                        Me.cbtSaveFile.Enabled = True
                        Me.lblTAEnclosureFileView.Enabled = True
                        Me.lblEnclosureMessage.Visible = False
                    Case 0
                        Me.cbtEncloseFile.Enabled = True
                        Me.cbtSaveFile.Enabled = False
                        Me.lblTAEnclosureFileView.Enabled = False
                        Me.lblEnclosureMessage.Visible = True
                End Select

            Case "Edit"
                If flagEditSerie Then
                    ' For a series, editability is read from the first task's entry only.
                    Dim FirstTaskInSerie = MyOwnerTasksSerie.ElementAt(0)

                    If FirstTaskInSerie.Value.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).IsEditable Then
                        Me.txtEnclosureTitle.ReadOnly = False
                        'Window to be closed in states: New and Edit
                        Select Case flagEnclosedFile.Length
                            Case Is > 0
                                Me.cbtEncloseFile.Enabled = True
                                Me.cbtSaveFile.Enabled = True
                                Me.lblTAEnclosureFileView.Enabled = True
                                Me.lblEnclosureMessage.Visible = False
                            Case 0
                                Me.cbtEncloseFile.Enabled = True
                                Me.cbtSaveFile.Enabled = False
                                Me.lblTAEnclosureFileView.Enabled = False
                                Me.lblEnclosureMessage.Visible = True
                        End Select
                    Else
                        ' A non-editable entry keeps its file available for viewing and saving but
                        ' blocks renaming and choosing another file.
                        Me.txtEnclosureTitle.ReadOnly = True
                        Select Case flagEnclosedFile.Length
                            Case Is > 0
                                Me.cbtEncloseFile.Enabled = False
                                Me.cbtSaveFile.Enabled = True
                                Me.lblTAEnclosureFileView.Enabled = True
                                Me.lblEnclosureMessage.Visible = False
                            Case 0
                                Me.cbtEncloseFile.Enabled = False
                                Me.cbtSaveFile.Enabled = False
                                Me.lblTAEnclosureFileView.Enabled = False
                                Me.lblEnclosureMessage.Visible = True
                        End Select
                    End If
                Else
                    If MyOwnerTask.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp).IsEditable Then
                        Me.txtEnclosureTitle.ReadOnly = False
                        'Window to be closed in states: New and Edit
                        Select Case flagEnclosedFile.Length
                            Case Is > 0
                                Me.cbtEncloseFile.Enabled = True
                                Me.cbtSaveFile.Enabled = True
                                Me.lblTAEnclosureFileView.Enabled = True
                                Me.lblEnclosureMessage.Visible = False
                            Case 0
                                Me.cbtEncloseFile.Enabled = True
                                Me.cbtSaveFile.Enabled = False
                                Me.lblTAEnclosureFileView.Enabled = False
                                Me.lblEnclosureMessage.Visible = True
                        End Select
                    Else
                        Me.txtEnclosureTitle.ReadOnly = True
                        Select Case flagEnclosedFile.Length
                            Case Is > 0
                                Me.cbtEncloseFile.Enabled = False
                                Me.cbtSaveFile.Enabled = True
                                Me.lblTAEnclosureFileView.Enabled = True
                                Me.lblEnclosureMessage.Visible = False
                            Case 0
                                Me.cbtEncloseFile.Enabled = False
                                Me.cbtSaveFile.Enabled = False
                                Me.lblTAEnclosureFileView.Enabled = False
                                Me.lblEnclosureMessage.Visible = True
                        End Select
                    End If
                End If
            Case "View"
                Me.txtEnclosureTitle.ReadOnly = True
                'Viewing mode (readOnly mode !
                Select Case flagEnclosedFile.Length
                    Case Is > 0
                        Me.cbtEncloseFile.Enabled = False
                        Me.cbtSaveFile.Enabled = True
                        Me.lblTAEnclosureFileView.Enabled = True
                        Me.lblEnclosureMessage.Visible = False
                    Case 0
                        Me.cbtEncloseFile.Enabled = False
                        Me.cbtSaveFile.Enabled = False
                        Me.lblTAEnclosureFileView.Enabled = False
                        Me.lblEnclosureMessage.Visible = True
                End Select
            Case Else
                'Nothing
        End Select
    End Sub
    'Validation procedures
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' cancel_event is passed ByVal, so setting it here only chooses the error text; the caller's
    ''' e.Cancel is unchanged and focus is not held on the field.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    Private Sub procValidateTxtNoEmpty(ByVal myTextBox As System.Windows.Forms.TextBox, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    Private Function funValidateControls() As Boolean
        'This function validade form in whole - choose the mode of validation proper for form settings
        Me.txtEnclosureTitle.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(txtEnclosureTitle) Then Return False
        ' An exception from path or file access, such as a path that cannot be built, is reported
        ' below as "No file enclosed !".
        Try
            If flagEditSerie Then
                'Validation procedures if modifying a serie of tasks
                For i As Int32 = 0 To MyOwnerTasksSerie.Count - 1
                    Dim tmpFilePath As String = MyOwnerTasksSerie.ElementAt(i).Value.EnclosersPath & flagEnclosedFile
                    Dim FileData As New FileInfo(tmpFilePath)
                    If FileData.Exists Then
                        provErrEntry.SetError(Me.cbtEncloseFile, "")
                    Else
                        provErrEntry.SetError(Me.cbtEncloseFile, "File not found !")
                        Exit For
                    End If
                Next
            Else
                'Validation procedures for single task
                Dim tmpFilePath As String = MyOwnerTask.EnclosersPath & flagEnclosedFile
                Dim FileData As New FileInfo(tmpFilePath)
                If FileData.Exists Then
                    provErrEntry.SetError(Me.cbtEncloseFile, "")
                Else
                    provErrEntry.SetError(Me.cbtEncloseFile, "File not found !")
                End If
            End If
        Catch ex As Exception
            provErrEntry.SetError(Me.cbtEncloseFile, "No file enclosed !")
        End Try
        ' The focus moves here, as with the title, come before the check below reads the error set
        ' on the enclose button.
        Me.cbtEncloseFile.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(cbtEncloseFile) Then Return False
        Return True
    End Function
    Private Sub txtEnclosureTitle_Validating(sender As Object, e As CancelEventArgs) Handles txtEnclosureTitle.Validating
        procValidateTxtNoEmptyDX(Me.txtEnclosureTitle, e.Cancel)
    End Sub
    'Control procedures
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' In New and Edit the dialog closes only when validation passes; otherwise the error message
    ''' has been shown and the dialog stays open.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        If Me.flagOpenMode <> "View" Then
            If funValidateControls() Then
                If flagEditSerie Then
                    For i As Int32 = 0 To MyOwnerTasksSerie.Count() - 1
                        ' The same stamp names the entry in every task of the series, so one loop
                        ' writes identical title and file name into each.
                        With MyOwnerTasksSerie.ElementAt(i).Value.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp)
                            Select Case flagOpenMode
                                Case "New"
                                    'Here settings for unique fields in series of tasks to be newly created
                                    .Title = txtEnclosureTitle.Text
                                    .EnclosureFile = flagEnclosedFile
                                    Me.flagCanClose = True
                                Case "Edit"
                                    'Here settings for unique fields in series of tasks to be edited
                                    .Title = txtEnclosureTitle.Text
                                    .EnclosureFile = flagEnclosedFile
                                    Me.flagCanClose = True
                            End Select
                        End With
                    Next
                    ' flagCanClose is set inside the loop for New and Edit only, so the dialog
                    ' closes only when at least one entry was written.
                    If Me.flagCanClose Then
                        Me.Close()
                    End If
                Else
                    With MyOwnerTask.TAEnclosers.TAEnclosersCollection(flagTAEnclosureItemStamp)
                        Select Case flagOpenMode
                            Case "New"
                                'Here settings for a task enclosure to be newly created
                                .Title = txtEnclosureTitle.Text
                                .EnclosureFile = flagEnclosedFile
                                Me.flagCanClose = True
                                ' Close runs with flagCanClose True, so FormClosing keeps the
                                ' entry and shows the update splash.
                                Me.Close()
                            Case "Edit"
                                'Here settings for a task enclosure to be edited
                                .Title = txtEnclosureTitle.Text
                                .EnclosureFile = flagEnclosedFile
                                Me.flagCanClose = True
                                Me.Close()
                        End Select
                    End With
                End If
            End If
        Else 'Viewing mode (readOnly mode !
            flagCanClose = True
            Me.Close()
        End If
    End Sub

    Private Sub lblTAEnclosureFileView_HyperlinkClick(sender As Object, e As DevExpress.Utils.HyperlinkClickEventArgs) Handles lblTAEnclosureFileView.HyperlinkClick
        If flagEditSerie Then
            Dim FirstTaskInSerie = MyOwnerTasksSerie.ElementAt(0)
            ' Only the first task's copy is checked and opened; Process.Start hands the path to
            ' the shell, which opens it in the application registered for its extension.
            Dim FileToBeViewed As New FileInfo(FirstTaskInSerie.Value.EnclosersPath & flagEnclosedFile)
            If FileToBeViewed.Exists Then
                FirstTaskInSerie = MyOwnerTasksSerie.ElementAt(0)
                System.Diagnostics.Process.Start(FirstTaskInSerie.Value.EnclosersPath & flagEnclosedFile)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("File not found !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            Dim FileToBeViewed As New FileInfo(MyOwnerTask.EnclosersPath & flagEnclosedFile)
            If FileToBeViewed.Exists Then
                System.Diagnostics.Process.Start(MyOwnerTask.EnclosersPath & flagEnclosedFile)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("File not found !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps only the source extension and adds a new GUID, e.g. "C:\Docs\plan.pdf" gives
    ''' "TAENC_&lt;guid&gt;.pdf", so copies never reuse the user's file name and can be opened by
    ''' extension.
    ''' </summary>
    Private Function funGenerateFileName(ByVal nBaseDocFilePath As String) As String
        Dim BaseFile As New FileInfo(nBaseDocFilePath)
        Dim tmpExt As String = BaseFile.Extension

        Return "TAENC_" & System.Guid.NewGuid.ToString & tmpExt
    End Function
    Private Sub cbtEncloseFile_Click(sender As Object, e As EventArgs) Handles cbtEncloseFile.Click
        dlgEncloseFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        If dlgEncloseFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim tmpBaseFilePath As String = dlgEncloseFile.FileName
            Dim FileData As New FileInfo(tmpBaseFilePath)

            Dim FileAllowed As Boolean = False
            ' 1048576 bytes is 1 MB; a larger file is copied only after the user answers Yes.
            If FileData.Length > 1048576 Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("Document enclosure file size above 1MB. Enclose file?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                    FileAllowed = True
                End If
            Else
                FileAllowed = True
            End If
            If FileAllowed Then
                ' One name is generated before the loop, so every task in the series stores the
                ' file under the same name, matching the single flagEnclosedFile value.
                Dim gainedFileName As String = funGenerateFileName(FileData.FullName)
                If flagEditSerie Then
                    For FileNo As Int32 = 0 To MyOwnerTasksSerie.Count - 1
                        Try
                            ' CopyTo without overwrite throws if the target exists; on a failure
                            ' the loop stops, the name is cleared, and copies already made for
                            ' earlier tasks are left in their folders.
                            FileData.CopyTo(MyOwnerTasksSerie.ElementAt(FileNo).Value.EnclosersPath & gainedFileName)
                            flagEnclosedFile = gainedFileName
                        Catch ex As Exception
                            flagEnclosedFile = ""
                            DevExpress.XtraEditors.XtraMessageBox.Show("File not copied", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit For
                        End Try
                    Next
                Else
                    Try
                        FileData.CopyTo(MyOwnerTask.EnclosersPath & gainedFileName)
                        flagEnclosedFile = gainedFileName
                    Catch ex As Exception
                        flagEnclosedFile = ""
                        DevExpress.XtraEditors.XtraMessageBox.Show("File not copied", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End If
            End If
        Else
            ' Cancelling the file picker also clears a file chosen earlier, so the entry then has
            ' no file until another is picked.
            flagEnclosedFile = ""
            DevExpress.XtraEditors.XtraMessageBox.Show("No file enclosed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Refreshes the buttons whatever the outcome, so saving and viewing are enabled exactly
        ' when a file name is now held.
        procSetUpButtons()
    End Sub
    Private Sub cbtSaveFile_Click(sender As Object, e As EventArgs) Handles cbtSaveFile.Click
        If flagEditSerie Then
            Try
                Dim FirstTaskInSerie = MyOwnerTasksSerie.ElementAt(0)
                ' Saving always reads the first task's copy of the enclosed file.
                Dim FileToBeSaved As New FileInfo(FirstTaskInSerie.Value.EnclosersPath & flagEnclosedFile)
                If FileToBeSaved.Exists Then
                    dlgSaveEnclosed.DefaultExt = FileToBeSaved.Extension
                    dlgSaveEnclosed.FileName = "File name"
                    dlgSaveEnclosed.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                    If dlgSaveEnclosed.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' The copy overwrites an existing file at the chosen target; the source in
                        ' the enclosure folder is left in place.
                        FileToBeSaved.CopyTo(dlgSaveEnclosed.FileName, True)
                        DevExpress.XtraEditors.XtraMessageBox.Show("File saved as: " & dlgSaveEnclosed.FileName, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("File not found!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("No file enclosed!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        Else
            Try
                Dim FileToBeSaved As New FileInfo(MyOwnerTask.EnclosersPath & flagEnclosedFile)
                If FileToBeSaved.Exists Then
                    dlgSaveEnclosed.DefaultExt = FileToBeSaved.Extension
                    dlgSaveEnclosed.FileName = "File name"
                    dlgSaveEnclosed.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                    If dlgSaveEnclosed.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        FileToBeSaved.CopyTo(dlgSaveEnclosed.FileName, True)
                        DevExpress.XtraEditors.XtraMessageBox.Show("File saved as: " & dlgSaveEnclosed.FileName, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("File not found!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("No file enclosed!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' frmZALVINIA.ZALVINIA settings choose between the built-in viewer and a web browser,
        ' between the on-line and local-server location, and English or Polish; any other value
        ' for these settings leaves that step with no action.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame decides whether another help window may be opened; when it refuses,
                ' the user is told and no window is created.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim MyHelp As New frmHelp
                    MyHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    MyHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' With no internet connection the built-in viewer falls back to the
                            ' local help files even when on-line help is set.
                            If Not frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                MyHelp.HelpFilesLocation = "Local server"
                            Else
                                MyHelp.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    MyHelp.HelpFile = "5200_TasksNewEditDelete.html"
                                Case "Polish"
                                    MyHelp.HelpFile = "5200_TasksNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            MyHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    MyHelp.HelpFile = "5200_TasksNewEditDelete.html"
                                Case "Polish"
                                    MyHelp.HelpFile = "5200_TasksNewEditDeletePOL.html"
                            End Select
                    End Select
                    MyHelp.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            ' The browser path passes the page address straight to Process.Start and skips both
            ' the window check and the connection test.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5200_TasksNewEditDelete.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5200_TasksNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5200_TasksNewEditDelete.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5200_TasksNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub

End Class
