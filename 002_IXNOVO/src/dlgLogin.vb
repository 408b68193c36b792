' Runs the login dialog for a user picked from a list and checked by password. Loading the form
' fills the user list. Choosing a user stores that user's item stamp and display text. OK builds a
' clsUser from those two values and the typed password. On success the user is handed to the main
' form, or is first sent through a forced password change. Failed attempts are counted: the third
' failure reveals a password-reminder link and the fourth ends the application.
Option Explicit On 

Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports FATHCOMMON


Public Class dlgLogin

    ''' <summary>
    ''' Counts failed logins for the life of the dialog. Changing the selected user does not reset
    ''' it, so the limit applies across all users tried.
    ''' </summary>
    Private intLoginCounter As Integer = 0
    ''' <summary>
    ''' Set from the combo's EditValue when a user is chosen. It is used both to build the login
    ''' user and to look up the reminder.
    ''' </summary>
    Private strUserItemStamp As String = ""
    Private strUserSignature As String = ""

    ''' <summary>
    ''' Holds the user object built by the latest OK click. It is handed to the main form only when
    ''' Verified is 1.
    ''' </summary>
    Public User As clsUser

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        procLoginUser()
    End Sub


    ''' <summary>
    ''' Cancelling always shuts down the whole application, because the program cannot continue
    ''' without a logged-in user.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click

        Me.Close()
        XtraMessageBox.Show("No user logged in to the system." & vbLf & "System terminated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Application.Exit()

    End Sub

    Private Sub procLoginUser()

        User = New clsUser(strUserItemStamp, txtPasswordDX.Text, strUserSignature)

        ' Verified values other than 1 send the user through the change-password dialog before
        ' access is granted.
        If User.ValidUser Then

            If User.Verified = 1 Then

                frmZALVINIA.ZALVINIA.User = User
                If frmZALVINIA.ZALVINIA.User.AccessLevel = "0" Then
                    XtraMessageBox.Show("You are logged as system user with minimum program access.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                frmZALVINIA.RefreshData()
                Me.Close()

            Else      'have to change password for user   
                ' After this modal dialog closes, Verified is read again on the same User object.
                ' If it is still not 1, nothing is assigned and the login form stays open.
                Dim dlg As New dlgUserChangePassword("Login", User.Password, User.RemindMePassword)
                dlg.ShowDialog(Me)

                If User.Verified = 1 Then

                    frmZALVINIA.ZALVINIA.User = User
                    frmZALVINIA.RefreshData()
                    Me.Close()

                End If
            End If

        Else
            ' With the counter tested before the messages, attempts 1 and 2 get "Try again".
            ' Attempt 3 gets the reminder hint and shows the link. Attempt 4 closes the form and
            ' exits.
            Me.intLoginCounter += 1
            If Me.intLoginCounter < 4 Then
                If Me.intLoginCounter < 3 Then
                    XtraMessageBox.Show("Improper login or password." & vbLf & "Try again.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    XtraMessageBox.Show("Improper login or password." & vbLf & "Select remind me password to get usefull information.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    hplnkRemindMePassword.Visible = True
                End If

            Else
                Me.Close()
                XtraMessageBox.Show("Improper login or password." & vbLf & "System terminated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Application.Exit()
            End If
        End If

    End Sub

    Private Sub dlgLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim grphForm As Drawing.Graphics
        grphForm = Me.CreateGraphics

        ' At exactly 96 DPI the designer fonts are kept. At any other DPI, each listed control's
        ' font is multiplied by 100/DpiX. For example, at 120 DPI a 9 pt font becomes 9*100/120 =
        ' 7.5 pt.
        If grphForm.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            Me.Font = New Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / grphForm.DpiX)
            Me.lblHeader.Font = New Drawing.Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / grphForm.DpiX, Drawing.FontStyle.Bold)
            Me.cbtOK.Font = New Drawing.Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / grphForm.DpiX)
            Me.cbtCancel.Font = New Drawing.Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / grphForm.DpiX)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.txtPasswordDX.Font = New Drawing.Font(Me.txtPasswordDX.Font.FontFamily, Me.txtPasswordDX.Font.Size * 100 / grphForm.DpiX)

            Me.cmbUsers.Font = New Drawing.Font(Me.cmbUsers.Font.FontFamily, Me.cmbUsers.Font.Size * 100 / grphForm.DpiX)

        End If

        ' The Graphics object from CreateGraphics was used only to read DpiX, so it is released
        ' here.
        grphForm.Dispose()

        Call procRefreshDataUsers()

        Me.txtPasswordDX.Text = ""

        Me.cmbUsers.Select()

    End Sub

    Private Sub procRefreshDataUsers()

        ' The three Boolean flags are passed as shown. Their filtering meaning lives inside
        ' clsUserList.
        Dim List As New clsUserList(frmZALVINIA.ZALVINIA.VesselsConnectionString, False, False, True)

        Me.cmbUsers.Properties.DataSource = List

    End Sub

    ''' <summary>
    ''' Lets through only control keys, upper-case letters and digits. Every other key press is
    ''' swallowed by setting Handled.
    ''' </summary>
    Private Sub txtLogin_KeyPress(sender As Object, e As KeyPressEventArgs)

        If Not (Char.IsControl(e.KeyChar) Or Char.IsUpper(e.KeyChar) Or Char.IsDigit(e.KeyChar)) Then
            e.Handled = True
        End If

    End Sub

    Private Sub dlgLogin_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Me.Focus()

    End Sub

    Private Sub cmbUsers_EditValueChanged(sender As Object, e As EventArgs) Handles cmbUsers.EditValueChanged

        ' The combo's EditValue is the user's item stamp, and its display text is the signature.
        ' Both feed the clsUser built on OK.
        Me.strUserItemStamp = Convert.ToString(Me.cmbUsers.EditValue)
        Me.strUserSignature = Me.cmbUsers.Text
        ' Hides the reminder panel and link so that one user's reminder is not left on screen
        ' after switching to another user.
        Me.gboxRemindMePassword.Visible = False
        Me.hplnkRemindMePassword.Visible = False

    End Sub

    Private Sub hplnkRemindMePassword_Click(sender As Object, e As EventArgs) Handles hplnkRemindMePassword.Click

        Me.gboxRemindMePassword.Visible = True

        ' This local User shadows the form's User field. It is loaded only to read the reminder
        ' text of the selected item stamp.
        Dim User As New clsUser(frmZALVINIA.ZALVINIA.VesselsConnectionString)
        User.LoadByItemStamp(Me.strUserItemStamp)

        ' An empty reminder shows a fixed contact message instead of the stored reminder text.
        Select Case User.RemindMePassword
            Case ""
                Me.lblRemindMePasswordInformation.Text = "User assword reminder not defined. Contact VOYAGER Administrator admin@company.example to reset password."
            Case Else
                Me.lblRemindMePasswordInformation.Text = User.RemindMePassword
        End Select


    End Sub

    Private Sub cbtHelp_Click(sender As Object, e As EventArgs) Handles cbtHelp.Click

        ' HelpFilesViewer picks either the built-in help window or the system's default handler
        ' via Process.Start. Any other value does nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"

                ' ManageFrame decides whether another window may open. If it returns False, only a
                ' message is shown.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim frmHelp = New frmHelp

                    frmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' An "On-line" setting falls back to the local server when the
                            ' connection test fails. The file name is still chosen by language.
                            If Not frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                frmHelp.HelpFilesLocation = "Local server"
                            Else
                                frmHelp.HelpFilesLocation = "On-line"
                            End If

                            ' Only English and Polish set HelpFile. For any other language the
                            ' window opens with no file assigned.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelp.HelpFile = "2400_Users.html"
                                Case "Polish"
                                    frmHelp.HelpFile = "2400_UsersPOL.html"
                            End Select

                        Case "Local server"
                            frmHelp.HelpFilesLocation = "Local server"

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelp.HelpFile = "2400_Users.html"
                                Case "Polish"
                                    frmHelp.HelpFile = "2400_UsersPOL.html"
                            End Select
                    End Select

                    frmHelp.Show()

                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case "Web browser"

                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2400_Users.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2400_UsersPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The local help directory is concatenated directly with the file
                                ' name, so it must already end with a path separator.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2400_Users.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2400_UsersPOL.html")
                        End Select
                End Select
        End Select

    End Sub




End Class
