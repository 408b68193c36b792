' Dialog that lets a user change a password. The caller passes where the dialog was opened from,
' the current password and the reminder tip; the user types the old, new and repeated passwords,
' and OK checks them before writing the result into the owning form. Validating handlers mark
' empty fields through the error provider, funValidateControls forces those handlers to run and
' reads the marks back, and cbtOK_Click acts only after all checks pass. flagCanClose, set by OK,
' decides at closing whether SplashUpdated is shown. A help button opens the users help page in
' the chosen viewer, location and language.
Imports DevExpress.XtraEditors

Public Class dlgUserChangePassword

#Region "LOCALS"

    ''' <summary>
    ''' False after load and set True only by a successful OK, so FormClosing shows the splash only
    ''' on that path; Cancel or the window close button closes without it.
    ''' </summary>
    Private flagCanClose As Boolean
    ''' <summary>
    ''' Selects which owner form cbtOK_Click writes to; only "UserNewEdit" and "Login" are handled.
    ''' </summary>
    Private flagOpenFrom As String
    ''' <summary>
    ''' Password given by the caller; the typed old password must equal it before any change is
    ''' accepted.
    ''' </summary>
    Private flagOldPassword As String

#End Region

#Region "CLOSE EVENT"

    Private Sub dlgUserChangePassword_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Both branches let the form close; the branch only decides whether SplashUpdated is first
        ' shown modally over this form.
        If Not flagCanClose Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

#End Region

#Region "LOADS"

    Private Sub dlgUserChangePassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When the screen is not at 96 DPI, fonts are rescaled by 100/DpiX; for example, at 120
        ' DPI a 9 pt font becomes 9*100/120 = 7.5 pt. The Graphics object is disposed after use.
        Dim p As Graphics = Me.CreateGraphics()
        If p.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / p.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / p.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / p.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / p.DpiX)
            Me.txtOldPassword.Font = New Font(Me.txtOldPassword.Font.FontFamily, Me.txtOldPassword.Font.Size * 100 / p.DpiX)
            Me.txtNewPassword.Font = New Font(Me.txtNewPassword.Font.FontFamily, Me.txtNewPassword.Font.Size * 100 / p.DpiX)
            Me.txtNewPasswordRepeated.Font = New Font(Me.txtNewPasswordRepeated.Font.FontFamily, Me.txtNewPasswordRepeated.Font.Size * 100 / p.DpiX)
            Me.txtRemindMePassword.Font = New Font(Me.txtRemindMePassword.Font.FontFamily, Me.txtRemindMePassword.Font.Size * 100 / p.DpiX)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        p.Dispose()

        ' Reset after load so that a later Cancel closes without the splash.
        flagCanClose = False
    End Sub

    ''' <summary>
    ''' The reminder tip is shown prefilled so the user can keep it or change it.
    ''' </summary>
    Public Sub New(ByVal OpenFrom As String, ByVal OldPassword As String, ByVal OldRemindMePassword As String)
        flagCanClose = False

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        flagOpenFrom = OpenFrom
        flagOldPassword = OldPassword
        txtRemindMePassword.Text = OldRemindMePassword

    End Sub

#End Region

#Region "VALIDATING - FORMAT AND TYPE OF DATA ENTRY ON THE FORM - SUB's"

    ''' <summary>
    ''' Reads the message left by a Validating handler. A non-empty message counts as invalid, is
    ''' shown to the user, and focus returns to that control so it can be corrected.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Sets the error provider message when the text is empty or the passed flag is already True,
    ''' and clears it otherwise; funIsInvalidField later reads this message.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As TextEdit, ByVal cancel_event As Boolean)
        ' Validate that the value is not empty
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Each of the three Validating handlers hands its own box to the same empty-field check.
    ''' </summary>
    Private Sub txtOldPassword_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOldPassword.Validating
        procValidateTxtNoEmptyDX(txtOldPassword, e.Cancel)
    End Sub

    Private Sub txtNewPassword_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNewPassword.Validating
        procValidateTxtNoEmptyDX(txtNewPassword, e.Cancel)
    End Sub

    Private Sub txtNewPasswordRepeated_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNewPasswordRepeated.Validating
        procValidateTxtNoEmptyDX(txtNewPasswordRepeated, e.Cancel)
    End Sub

    Private Function funValidateControls() As Boolean
        ' CONTAINING: VALIDATE DATA ENTRY    
        ' set focus to button, and back to control (to avoid problem with calling validating after clicking controls with CaucesValidation = false)
        btnHelp.Focus() : txtOldPassword.Focus() : btnHelp.Focus()
        ' Checks run in field order and stop at the first invalid field, so only one message is
        ' shown per click.
        If funIsInvalidField(txtOldPassword) Then Return False
        txtNewPassword.Focus() : btnHelp.Focus()
        If funIsInvalidField(txtNewPassword) Then Return False
        txtNewPasswordRepeated.Focus() : btnHelp.Focus()
        If funIsInvalidField(txtNewPasswordRepeated) Then Return False
        '
        Return True
    End Function

#End Region
    
#Region "BUTTONS"

    Private Sub cbtOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtOK.Click

        ' Order matters: empty fields first, then the old password match, then new versus
        ' repeated. Any failure leaves the dialog open with flagCanClose unchanged.
        If Not funValidateControls() Then Exit Sub

        If txtOldPassword.Text <> flagOldPassword Then
            XtraMessageBox.Show("Improper old password. Use remind me password tip.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If txtNewPassword.Text <> txtNewPasswordRepeated.Text Then
            XtraMessageBox.Show("New and repeated passwords should be the same.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Me.Owner must be set and must be the form type matching flagOpenFrom, or the cast and
        ' member access fail. Any other flagOpenFrom value writes nothing but still closes the
        ' dialog.
        Select Case flagOpenFrom
            Case "UserNewEdit"
                ' Only the owner's in-memory user and its password box are updated here; no save
                ' call is made on this path.
                CType(Me.Owner, dlgUserNewEdit).UserEdited.Password = txtNewPassword.Text
                CType(Me.Owner, dlgUserNewEdit).txtPassword.Text = txtNewPassword.Text
                CType(Me.Owner, dlgUserNewEdit).UserEdited.RemindMePassword = txtRemindMePassword.Text
                ' Changing the password marks the user as verified and stamps the modification
                ' time.
                CType(Me.Owner, dlgUserNewEdit).UserEdited.Verified = 1
                CType(Me.Owner, dlgUserNewEdit).UserEdited.DateModified = DateTime.Now()

            Case "Login"
                CType(Me.Owner, dlgLogin).User.Password = txtNewPassword.Text
                CType(Me.Owner, dlgLogin).User.RemindMePassword = txtRemindMePassword.Text
                CType(Me.Owner, dlgLogin).User.Verified = 1
                CType(Me.Owner, dlgLogin).User.DateModified = DateTime.Now()

                ' On the login path the change is passed to UpdateEdit and the user is then
                ' reloaded by ItemStamp, so the login password box receives the password as held
                ' after the reload.
                CType(Me.Owner, dlgLogin).User.UpdateEdit("")

                CType(Me.Owner, dlgLogin).User.LoadByItemStamp(CType(Me.Owner, dlgLogin).User.ItemStamp)

                CType(Me.Owner, dlgLogin).txtPasswordDX.Text = CType(Me.Owner, dlgLogin).User.Password
        End Select

        ' Set before Close so that FormClosing shows the update splash.
        flagCanClose = True
        Me.Close()
    End Sub

    Private Sub cbtCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        'if system help viewer chosen then
        If frmZALVINIA.ZALVINIA.HelpFilesViewer = "Help viewer" Then
            ' ManageFrame decides whether another frame may open; when it refuses, a message is
            ' shown instead.
            If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                Dim HelpForm As New frmHelp
                HelpForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                HelpForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                'select case location
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        'if Internet is active then (user on-line version)
                        If frmZALVINIA.ZALVINIA.TestInternetConnection = True Then
                            HelpForm.HelpFilesLocation = "On-line"
                        Else
                            HelpForm.HelpFilesLocation = "Local server"
                        End If
                        'select case language
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            ' Only English and Polish map to a page; other languages leave
                            ' HelpFile unset.
                            Case "English"
                                HelpForm.HelpFile = "2400_Users.html"
                            Case "Polish"
                                HelpForm.HelpFile = "2400_UsersPOL.html"
                        End Select
                    Case "Local server"
                        HelpForm.HelpFilesLocation = "Local server"
                        'select case language
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                HelpForm.HelpFile = "2400_Users.html"
                            Case "Polish"
                                HelpForm.HelpFile = "2400_UsersPOL.html"
                        End Select
                End Select
                'call form
                HelpForm.Show()
            Else
                XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        ElseIf frmZALVINIA.ZALVINIA.HelpFilesViewer = "Web browser" Then
            'if chosen web browser then
            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                Case "On-line"
                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                        Case "English"
                            ' The browser branch has no connection test or fallback. The page
                            ' address is built from the configured directory and passed to
                            ' Process.Start, which opens it with the system's default handler.
                            System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2400_Users.html")
                        Case "Polish"
                            System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2400_UsersPOL.html")
                    End Select
                Case "Local server"
                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                        Case "English"
                            ' The local directory is concatenated directly, so it must already end
                            ' with a path separator.
                            System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2400_Users.html")
                        Case "Polish"
                            System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2400_UsersPOL.html")
                    End Select
            End Select
        End If
    End Sub

#End Region

End Class
