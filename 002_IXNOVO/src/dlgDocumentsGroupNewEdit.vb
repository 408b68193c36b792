' Edits the name, prefix and description of one documents group in a modal form and writes them
' back through the group object's own update methods. On load the form scales its fonts for the
' screen DPI and copies the group held in DocumentGroupEdited into the three text boxes. OK
' validates the prefix and name through the error provider and copies the text back into the
' object. It then calls UpdateNew or UpdateEdit according to flagOpenMode, and on success tells
' the documents groups manager frame which item to select and to refresh. flagCanClose decides
' whether closing shows the update splash, and only the successful save path sets it before
' closing.
Imports DevExpress.XtraEditors

Public Class dlgDocumentsGroupNewEdit

    ''' <summary>
    ''' Set to True just before a successful save closes the form; while False, the next close skips
    ''' the splash and only flips this flag to True.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Selects the save path in cbtOK_Click: "New" calls UpdateNew and "Edit" calls UpdateEdit; any
    ''' other value saves nothing and leaves the result at 0.
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' Group shown and saved by this dialog; Load copies whatever object is here into the text
    ''' boxes, so a caller must assign it before the form loads, otherwise a fresh empty group is
    ''' used.
    ''' </summary>
    Public DocumentGroupEdited As New clsDocumentGroup

    '=========================================================
    'FORM
    '=========================================================

    Private Sub dlgDocumentsGroupNewEdit_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing is never cancelled; the flag only chooses whether the splash appears first.
        ' Cancel and the window's close box arrive here with the flag False, so they close
        ' quietly, while a successful OK sets it True and shows the splash.
        If Not flagCanClose Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgDocumentsGroupNewEdit_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'DISPLAY RESOLUTION SCALING FOR FONT SIZE IN PIXELS AND BOLD TEXTS !!!
        Dim g As System.Drawing.Graphics = Me.CreateGraphics()
        ' Each font is rescaled by 100 divided by the horizontal DPI, so at 120 DPI a 9 point font
        ' becomes 9 * 100 / 120 = 7.5 points; at exactly 96 DPI the fonts are left as designed.
        ' Both branches end with a fixed dialog border.
        If g.DpiX <> 96 Then
            Me.Font = New System.Drawing.Font(Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            ' The header keeps its bold style, which a new Font built from family and size alone
            ' would otherwise drop.
            Me.lblHeader.Font = New System.Drawing.Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / g.DpiX, Drawing.FontStyle.Bold)
            Me.cbtOK.Font = New System.Drawing.Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / g.DpiX)
            Me.cbtCancel.Font = New System.Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / g.DpiX)
            Me.txtDGName.Font = New System.Drawing.Font(txtDGName.Font.FontFamily, txtDGName.Font.Size * 100 / g.DpiX)
            Me.txtDGPrefix.Font = New System.Drawing.Font(txtDGPrefix.Font.FontFamily, txtDGPrefix.Font.Size * 100 / g.DpiX)
            Me.txtDGDescription.Font = New System.Drawing.Font(txtDGDescription.Font.FontFamily, txtDGDescription.Font.Size * 100 / g.DpiX)
            Me.LabelControl1.Font = New System.Drawing.Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / g.DpiX)
            Me.LabelControl2.Font = New System.Drawing.Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / g.DpiX)
            Me.LabelControl3.Font = New System.Drawing.Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / g.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The graphics object is only needed to read the DPI and is released right away.
        g.Dispose()


        ' Reset on every load so that a reused form instance does not show the splash on a plain
        ' close.
        flagCanClose = False
        procRefreshData()

    End Sub


    ''' <summary>
    ''' Clears old error marks first so a value rejected earlier is not still flagged when the group
    ''' is shown again, then puts the cursor in the name field.
    ''' </summary>
    Private Sub procRefreshData()
        provErrEntry.ClearErrors()
        With DocumentGroupEdited
            txtDGName.Text = .GroupName
            txtDGPrefix.Text = .GroupPrefix
            txtDGDescription.Text = .GroupDescription
            txtDGName.Select()
        End With
    End Sub


    '=========================================================
    'GROUP DATA
    '=========================================================


    Private Sub txtDGPrefix_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        If (Char.IsControl(e.KeyChar) = False) And (Char.IsLetterOrDigit(e.KeyChar) = False) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Shared by the prefix and name boxes; sender is cast to a TextEdit, so only TextEdit controls
    ''' can be attached to this handler.
    ''' </summary>
    Private Sub txtDGName_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtDGPrefix.Validating, txtDGName.Validating
        Dim myControl As DevExpress.XtraEditors.TextEdit
        myControl = sender
        ' The outcome is stored as the control's error provider text, which funIsInvalidField
        ' reads later.
        procValidateTxtNoEmptyDX(myControl, e.Cancel)
    End Sub

    ''' <summary>
    ''' Moving focus into a field and then to the help button makes that field lose focus and raise
    ''' Validating, which refreshes its error text before it is read. The prefix is checked before
    ''' the name, and the first field with an error stops the check and keeps the focus.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        txtDGPrefix.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtDGPrefix) Then
            Return False
        End If

        txtDGName.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtDGName) Then
            Return False
        End If

        Return True

    End Function

    Public Function funIsInvalidField(ValidatedControl As Windows.Forms.Control) As Boolean
        ' A field counts as invalid only when the error provider holds non-empty text for it; the
        ' message appends that text to a fixed prefix.
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString,
                "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Marks the box with an error message when its text is empty or when the flag passed in is
    ''' already True, and clears the mark otherwise; a box holding only spaces has non-zero length
    ''' and passes.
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

    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    '=========================================================
    'BUTTONS
    '=========================================================

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        ' The manager list is refreshed after this dialog closes; flagCanClose is still False
        ' here, so no splash is shown.
        Me.Close()
        frmDocumentsGroupsManager.procRefreshData()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        ' Starts at 0, so a failed validation or an unknown open mode falls through to the
        ' "Database not updated" warning below.
        Dim i As Integer = 0

        If funValidateControls() Then

            With DocumentGroupEdited
                .GroupName = txtDGName.Text
                .GroupPrefix = txtDGPrefix.Text
                .GroupDescription = txtDGDescription.Text

                ' A failing result is reported twice: for example -1 from UpdateNew shows "not
                ' added" here and then the "already exists" warning below, and the dialog stays
                ' open.
                Select Case flagOpenMode
                    Case "New"
                        i = .UpdateNew(False, "")
                        ' On success the group's ItemStamp becomes the key the manager frame
                        ' selects, and MustRefresh asks it to reload its list; on failure the flag
                        ' is cleared so no reload is requested.
                        If i = 1 Then
                            'ADD NEW DATA TO LIST AND SELECT IT
                            frmZALVINIA.ZALVINIA.Frames.Item("DocumentsGroupsManager").ItemSelectedKeys.Item("lstDocumentsGroups").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames.Item("DocumentsGroupsManager").ItemSelectedKeys.Item("lstDocumentsGroups").MustRefresh = True
                        Else
                            XtraMessageBox.Show("Documents group not added.", "",
                                                  Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames.Item("DocumentsGroupsManager").ItemSelectedKeys.Item("lstDocumentsGroups").MustRefresh = False
                        End If
                    Case "Edit"
                        i = .UpdateEdit(False, "")
                        If i = 1 Then
                            'REFRESH DATA AND SELECT EDITED DOCUMENT GROUP
                            frmZALVINIA.ZALVINIA.Frames.Item("DocumentsGroupsManager").ItemSelectedKeys.Item("lstDocumentsGroups").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames.Item("DocumentsGroupsManager").ItemSelectedKeys.Item("lstDocumentsGroups").MustRefresh = True
                        Else
                            XtraMessageBox.Show("Documents group not updated.", "",
                                                  Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames.Item("DocumentsGroupsManager").ItemSelectedKeys.Item("lstDocumentsGroups").MustRefresh = False
                        End If
                End Select

            End With

        End If

        ' Only a result of 1 closes the form, after setting flagCanClose so the splash appears; 0,
        ' -1 and -2 each show a warning and leave the dialog open for correction, and any other
        ' value shows nothing.
        Select Case i
            Case 1
                flagCanClose = True
                Me.Close()
            Case 0
                XtraMessageBox.Show("Database not updated !", "",
                                    Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Case -1
                XtraMessageBox.Show("Documents group already exists. Database not updated", "",
                                    Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Case -2
                XtraMessageBox.Show("Record not exist or duplicate entry ! Database not updated", "",
                                    Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
        End Select

    End Sub


    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' Help opens either in the program's own viewer or in the default browser; a viewer
        ' setting other than these two does nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"

                ' When ManageFrame returns False the user gets a message and no Help window is
                ' created.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then

                    Dim myHelpWindow As New frmHelp
                    ' The on-line directory is turned into a full address by adding the scheme and
                    ' www prefix in front and a slash after.
                    myHelpWindow.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    myHelpWindow.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' An on-line setting falls back to the local server when no internet
                            ' connection is found, while the file name chosen below stays the
                            ' same.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                myHelpWindow.HelpFilesLocation = "Local server"
                            Else
                                myHelpWindow.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    ' Only English and Polish have help files; any other language
                                    ' leaves HelpFile unset.
                                    myHelpWindow.HelpFile = "2700_DocumentsGroups.html"
                                Case "Polish"
                                    myHelpWindow.HelpFile = "2700_DocumentsGroupsPOL.html"
                            End Select
                        Case "Local server"
                            myHelpWindow.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myHelpWindow.HelpFile = "2700_DocumentsGroups.html"
                                Case "Polish"
                                    myHelpWindow.HelpFile = "2700_DocumentsGroupsPOL.html"
                            End Select
                    End Select

                    myHelpWindow.Show()

                Else

                    XtraMessageBox.Show("Can't open more windows.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                End If

            Case "Web browser"

                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The browser path builds the same on-line address as the viewer
                                ' and hands it to the shell, without the connection check used
                                ' above.
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2700_DocumentsGroups.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2700_DocumentsGroupsPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The file name is appended directly to HelpDirectoryLocal, so
                                ' that setting has to end with a path separator for the path to
                                ' resolve.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2700_DocumentsGroups.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2700_DocumentsGroupsPOL.html")
                        End Select
                End Select

        End Select
    End Sub


End Class
