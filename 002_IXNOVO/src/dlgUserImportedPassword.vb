' Collects a password typed twice and, when both entries are non-empty and equal, hands it to the
' owning users-manager form through its strNewPassword field. Empty-field checks run in the text
' boxes' Validating handlers and record their result in the error provider provErrEntry. The OK
' path forces those handlers to run, reads the provider, and only then compares the two entries.
' flagCanClose is reset on load and set just before an accepted close, and it decides whether
' closing shows SplashUpdated. The help button opens the users help page in either an in-app
' viewer or the default handler, chosen from settings on frmZALVINIA.ZALVINIA.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel

Public Class dlgUserImportedPassword
    ''' <summary>
    ''' False when the dialog closes without an accepted password (Cancel or the window's close
    ''' box), and True after OK has stored a matching password.
    ''' </summary>
    Public flagCanClose As Boolean = False
    Public MyOwnerForm As frmUsersManager

    ''' <summary>
    ''' Neither branch cancels the close. The flag only decides whether SplashUpdated is shown
    ''' first, and a close with the flag False sets it True without showing the splash.
    ''' </summary>
    Private Sub dlgUserImportedPassword_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not Me.flagCanClose Then
            Me.flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgUserImportedPassword_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim GR As Graphics
        GR = Me.CreateGraphics
        ' At 96 DPI the fonts are kept. Otherwise each listed font is scaled by 100/DpiX, so at
        ' 120 DPI a 10-point font becomes 10*100/120, about 8.3 points.
        If GR.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / GR.DpiX)
            Me.lblHeader.Font = New Font(lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / GR.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / GR.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / GR.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        GR.Dispose()
        Me.flagCanClose = False
        ' This is Nothing when the owner is not a frmUsersManager, so cbtOK_Click needs the dialog
        ' to be shown with such an owner.
        Me.MyOwnerForm = TryCast(Me.Owner, frmUsersManager)
    End Sub

    ''' <summary>
    ''' Reads the message a Validating handler left in provErrEntry. A non-empty message is shown,
    ''' focus returns to the control, and True means the field is invalid.
    ''' </summary>
    Public Function funIsInvalidField(ValidatedControl As System.Windows.Forms.Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" + Me.provErrEntry.GetError(ValidatedControl).ToString, "", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            ValidatedControl.Focus()
            funIsInvalidField = True
        Else
            funIsInvalidField = False
        End If
    End Function

    ''' <summary>
    ''' Sets the error text when the box is empty or the passed cancel flag is already True, and
    ''' clears it otherwise, so the provider holds the latest check of that box.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(myTextBox As TextEdit, cancel_event As Boolean)

        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If

        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If

    End Sub

    Private Sub txtUserImportedPassword_Validating(sender As Object, e As CancelEventArgs) Handles txtUserImportedPassword.Validating
        procValidateTxtNoEmptyDX(Me.txtUserImportedPassword, e.Cancel)
    End Sub

    Private Sub txtPasswordRepeated_Validating(sender As Object, e As CancelEventArgs) Handles txtPasswordRepeated.Validating
        procValidateTxtNoEmptyDX(Me.txtPasswordRepeated, e.Cancel)
    End Sub

    Private Function funValidateControls() As Boolean

        ' Moving focus into the field and then to btnHelp makes the field raise Validating, so the
        ' provider holds a fresh result before funIsInvalidField reads it. Without this, a field
        ' never visited would have no error set and would pass.
        Me.txtUserImportedPassword.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.txtUserImportedPassword) Then
            funValidateControls = False
            Exit Function
        End If

        ' Repeats the same focus round-trip for the second field. The first invalid field ends the
        ' check, so only one message is shown.
        Me.txtPasswordRepeated.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.txtPasswordRepeated) Then
            funValidateControls = False
            Exit Function
        End If

        funValidateControls = True

    End Function

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        If funValidateControls() = False Then
            Exit Sub
        End If

        ' The two entries are compared only after both pass the empty check. A mismatch keeps the
        ' dialog open with the typed text intact.
        If txtUserImportedPassword.Text = txtPasswordRepeated.Text Then
            MyOwnerForm.strNewPassword = txtUserImportedPassword.Text
            ' Set before Close so FormClosing takes the branch that shows SplashUpdated.
            Me.flagCanClose = True
            Me.Close()
        Else
            XtraMessageBox.Show("Both passwords should be the same.", "", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Closes with flagCanClose still False, so FormClosing skips the splash.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' HelpFilesViewer picks either an in-app frmHelp window or the system's default handler
        ' via Process.Start. A value matching neither case opens nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame decides whether another help window may be opened. When it returns
                ' False, only a message is shown.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim NewHelpView = New frmHelp
                    NewHelpView.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                    NewHelpView.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    'show page
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' An on-line setting falls back to the local server when
                            ' TestInternetConnection fails. The page name depends only on
                            ' HelpLanguage, so both locations get the same file.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                NewHelpView.HelpFilesLocation = "On-line"
                            Else
                                NewHelpView.HelpFilesLocation = "Local server"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    NewHelpView.HelpFile = "2400_Users.html"
                                Case "Polish"
                                    NewHelpView.HelpFile = "2400_UsersPOL.html"
                            End Select
                        Case "Local server"
                            NewHelpView.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    NewHelpView.HelpFile = "2400_Users.html"
                                Case "Polish"
                                    NewHelpView.HelpFile = "2400_UsersPOL.html"
                            End Select
                    End Select
                    ' The viewer is shown even when no HelpLanguage case matched, in which case
                    ' HelpFile keeps frmHelp's own value.
                    NewHelpView.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                End If
            ' Browser mode builds the address from HelpDirectoryOnLine or the local directory and
            ' lets Process.Start open it. Unlike the viewer path, it does not test the internet
            ' connection first.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/2400_Users.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/2400_UsersPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The local directory is joined directly to the file name, so
                                ' HelpDirectoryLocal needs to end with a path separator.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "2400_Users.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "2400_UsersPOL.html")
                        End Select
                End Select
        End Select
    End Sub
End Class
