' Manages the application's user accounts. It loads the Users table into a striped, grouped
' ListView and keeps the selected user's ItemStamp in shared frame state under
' frmZALVINIA.ZALVINIA. It enables the New, Edit and Delete controls by selection and access
' level. Creating and editing go through dlgUserNewEdit, deleting goes through clsUser and
' clsUserMySQL, and a GZip-compressed binary file can be imported as a new user. After a change
' the list is reloaded and the stored ItemStamp is reselected, so the stored key, not the ListView
' selection, carries the choice across reloads.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraEditors
Imports System.IO.Compression

Public Class frmUsersManager
    ''' <summary>
    ''' Cleared before the import password dialog opens and read after it closes. An empty value at
    ''' that point stops the import with result -5.
    ''' </summary>
    Public strNewPassword As String = ""
    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    Private Sub frmUsersManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Repaints the main form whenever this window loses activation.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmUsersManager_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Saves this window's size and tells the frame manager the view is closed, so it can be
        ' opened again later.
        modCom.SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "UsersManager", 2, "View")
    End Sub

    Private Sub frmUsersManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Get video resolution and adjust dpi settings
        Dim mG As Graphics = Me.CreateGraphics()
        ' Rescales fonts only when the screen is not at 96 DPI. For example, at 120 DPI a 10 pt
        ' control font becomes 10 * 100 / 120, about 8.3 pt.
        If mG.DpiX <> 96 Then
            'Set dialog font
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / mG.DpiX)
            Me.popmnuUsers.Font = New Font(Me.popmnuUsers.Font.FontFamily, Me.popmnuUsers.Font.Size * 96 / mG.DpiX)
            Me.gboxX.Font = New Font(Me.gboxX.Font.FontFamily, Me.gboxX.Font.Size * 100 / mG.DpiX)
            Me.cbtNew.Font = New Font(Me.cbtNew.Font.FontFamily, Me.cbtNew.Font.Size * 100 / mG.DpiX)
            Me.cbtEdit.Font = New Font(Me.cbtEdit.Font.FontFamily, Me.cbtEdit.Font.Size * 100 / mG.DpiX)
            Me.cbtDelete.Font = New Font(Me.cbtDelete.Font.FontFamily, Me.cbtDelete.Font.Size * 100 / mG.DpiX)
            Me.cbtImportUser.Font = New Font(Me.cbtImportUser.Font.FontFamily, Me.cbtImportUser.Font.Size * 100 / mG.DpiX)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / mG.DpiX)
        End If
        mG.Dispose()

        ' The size is restored before the list is filled. The splash form is shown only while
        ' procRefreshData runs.
        modCom.GetFormSize(Me, False)
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(DirectCast(Me, Form), GetType(WaitF))
        procRefreshData()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
        ' Buttons are set from the ItemStamp stored from the last session rather than from the
        ' ListView, so the restored selection decides which actions are available.
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("UsersManager").ItemSelectedKeys("lstUsers").ItemKey)
    End Sub

    Sub procRefreshData()
        procRefreshList()
    End Sub

    ''' <summary>
    ''' Enabling happens in two stages. First, selection decides: with nothing selected only New is
    ''' on, and the signed-in user's own row can never be deleted. Second, GetAccessGranted is asked
    ''' only for controls still enabled, so access rights can only switch controls off, never on.
    ''' The own-row test reads the stored frame key rather than SelectedItem; every caller here
    ''' passes that same key.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String)
        If SelectedItem = "" Then
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtNew.Enabled = True

            popmnuUsers.Items("NewUser").Enabled = True
            popmnuUsers.Items("EditUser").Enabled = False
            popmnuUsers.Items("DeleteUser").Enabled = False
        Else
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtNew.Enabled = True

            popmnuUsers.Items("NewUser").Enabled = True
            popmnuUsers.Items("EditUser").Enabled = True
            popmnuUsers.Items("DeleteUser").Enabled = True
        End If

        ' Compares the selected key with the current user's ItemStamp, so users cannot delete
        ' their own account from this list.
        If frmZALVINIA.ZALVINIA.Frames("UsersManager").ItemSelectedKeys("lstUsers").ItemKey = frmZALVINIA.ZALVINIA.User.ItemStamp Then
            cbtDelete.Enabled = False
            popmnuUsers.Items("DeleteUser").Enabled = False
        End If

        If cbtNew.Enabled Then cbtNew.Enabled = modCom.GetAccessGranted("frmUsersManager", "cbtNew", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If cbtEdit.Enabled Then cbtEdit.Enabled = modCom.GetAccessGranted("frmUsersManager", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If cbtDelete.Enabled Then cbtDelete.Enabled = modCom.GetAccessGranted("frmUsersManager", "cbtDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If popmnuUsers.Items("NewUser").Enabled Then popmnuUsers.Items("NewUser").Enabled = modCom.GetAccessGranted("frmUsersManager", "NewUser", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuUsers.Items("EditUser").Enabled Then popmnuUsers.Items("EditUser").Enabled = modCom.GetAccessGranted("frmUsersManager", "EditUser", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuUsers.Items("DeleteUser").Enabled Then popmnuUsers.Items("DeleteUser").Enabled = modCom.GetAccessGranted("frmUsersManager", "DeleteUser", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
    End Sub

    ''' <summary>
    ''' Rebuilds the list only when VesselsConnectionString is set; otherwise the old rows stay.
    ''' Column 0 is left empty and sub-item 1 holds ItemStamp, which every other method uses as the
    ''' row key.
    ''' </summary>
    Private Sub procRefreshList()
        Dim oIt As ListViewItem
        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then
            Dim mysqlConnectionString As String = frmZALVINIA.ZALVINIA.VesselsConnectionString
            Dim mysqlConnection As New SqlConnection(mysqlConnectionString)
            Dim mysqlText As String

            mysqlText = "SELECT * FROM Users ORDER BY LastName"
            Dim mysqlCommand As New SqlCommand(mysqlText, mysqlConnection)

            ' Alternates row colours. The first row gets White and flips the flag, the second gets
            ' GhostWhite, and so on.
            Dim CrLight As Boolean = False
            Try
                Dim drReaderQR As SqlDataReader
                mysqlConnection.Open()
                drReaderQR = mysqlCommand.ExecuteReader
                ' The list is cleared only after the reader opens, so a failed connection leaves
                ' the previous rows visible.
                lstUsers.Items.Clear()

                While drReaderQR.Read

                    Dim lvItem As New ListViewItem
                    Dim lvSubItem As New ListViewItem.ListViewSubItem
                    If CrLight Then
                        lvItem.BackColor = Color.GhostWhite
                        CrLight = False
                    Else
                        lvItem.BackColor = Color.White
                        CrLight = True
                    End If

                    lvItem.Text = ""
                    If drReaderQR("ItemStamp") Is System.DBNull.Value Then
                        lvItem.SubItems.Add("")
                    Else
                        lvItem.SubItems.Add(drReaderQR("ItemStamp").ToString)
                    End If
                    ' Marks the signed-in user's own row with image 0.
                    If lvItem.SubItems(1).Text = frmZALVINIA.ZALVINIA.User.ItemStamp Then
                        lvItem.ImageIndex = 0
                    End If

                    If drReaderQR("FirstName") Is System.DBNull.Value Then
                        lvItem.SubItems.Add("")
                    Else
                        lvItem.SubItems.Add(drReaderQR("FirstName").ToString)
                    End If
                    If drReaderQR("LastName") Is System.DBNull.Value Then
                        lvItem.SubItems.Add("")
                    Else
                        lvItem.SubItems.Add(drReaderQR("LastName").ToString)
                    End If
                    If drReaderQR("Position") Is System.DBNull.Value Then
                        lvItem.SubItems.Add("")
                    Else
                        lvItem.SubItems.Add(drReaderQR("Position").ToString)
                    End If
                    If drReaderQR("Login") Is System.DBNull.Value Then
                        lvItem.SubItems.Add("")
                    Else
                        lvItem.SubItems.Add(drReaderQR("Login").ToString)
                    End If
                    If drReaderQR("AccessLevel") Is System.DBNull.Value Then
                        lvItem.SubItems.Add("")
                    Else
                        lvItem.SubItems.Add(drReaderQR("AccessLevel").ToString)
                    End If
                    ' State image 1 means unverified, whether Verified is null or 0. Image 2 means
                    ' verified. Image 4 replaces either when Suspended is true, but only for rows
                    ' whose Verified is not null.
                    If drReaderQR("Verified") Is System.DBNull.Value Then
                        lvSubItem.Text = "No"
                        lvSubItem.ForeColor = Color.Red
                        lvItem.SubItems.Add(lvSubItem)
                        lvItem.StateImageIndex = 1
                    Else
                        If CInt(drReaderQR("Verified")) = 0 Then
                            lvSubItem.Text = "No"
                            lvSubItem.ForeColor = Color.Red
                            lvItem.SubItems.Add(lvSubItem)
                            lvItem.StateImageIndex = 1
                        Else
                            lvSubItem.Text = "Yes"
                            lvSubItem.ForeColor = Color.Green
                            lvItem.SubItems.Add(lvSubItem)
                            lvItem.StateImageIndex = 2
                        End If
                        ' A null Suspended value makes CBool throw. Loading then ends in the Catch
                        ' below, keeping the rows added so far.
                        If CBool(drReaderQR("Suspended")) Then
                            lvItem.StateImageIndex = 4
                        End If
                    End If
                    ' Group 1 collects verified users and group 0 the rest, keyed on the
                    ' "Yes"/"No" text just set.
                    If lvSubItem.Text = "Yes" Then
                        lvItem.Group = lstUsers.Groups(1)
                    Else
                        lvItem.Group = lstUsers.Groups(0)
                    End If
                    lstUsers.Items.Add(lvItem)
                End While
                drReaderQR.Close()
                mysqlConnection.Close()
            Catch ex As Exception
                mysqlConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' Reselects the row whose ItemStamp matches the stored key and scrolls it to the top.
        ' Setting Selected raises SelectedIndexChanged, which writes the key back and re-runs
        ' procSetUpButtons.
        For Each oIt In lstUsers.Items
            If oIt.SubItems(1).Text = frmZALVINIA.ZALVINIA.Frames("UsersManager").ItemSelectedKeys("lstUsers").ItemKey Then
                oIt.Selected = True
                lstUsers.TopItem = oIt
            End If
        Next oIt
    End Sub

    ''' <summary>
    ''' The key is cleared first, so deselecting everything leaves it empty. With several rows
    ''' selected, the last one in list order wins.
    ''' </summary>
    Private Sub lstUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUsers.SelectedIndexChanged
        frmZALVINIA.ZALVINIA.Frames("UsersManager").ItemSelectedKeys("lstUsers").ItemKey = ""
        Dim lvItm As ListViewItem

        For Each lvItm In lstUsers.Items
            If lvItm.Selected Then
                frmZALVINIA.ZALVINIA.Frames("UsersManager").ItemSelectedKeys("lstUsers").ItemKey = lvItm.SubItems(1).Text
            End If
        Next lvItm

        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("UsersManager").ItemSelectedKeys("lstUsers").ItemKey)
    End Sub

    Private Sub cbtNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNew.Click
        procNewUser()
    End Sub

    Private Sub cbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEdit.Click
        procEditUser()
    End Sub

    Private Sub cbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDelete.Click
        procDeleteUser()
    End Sub

    Private Sub NewUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewUser.Click
        procNewUser()
    End Sub

    Private Sub EditUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditUser.Click
        procEditUser()
    End Sub

    Private Sub DeleteUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteUser.Click
        procDeleteUser()
    End Sub

    ''' <summary>
    ''' The dialog receives VoyagerdataConnectionString, not the Vessels string used for listing.
    ''' The list reloads only if the frame's MustRefresh flag is set once the dialog closes.
    ''' </summary>
    Private Sub procNewUser()
        If frmZALVINIA.ZALVINIA.TestConnectionMySQL Then
            Dim dlgUserNewEditX As New dlgUserNewEdit("New", "", frmZALVINIA.ZALVINIA.VoyagerdataConnectionString)
            dlgUserNewEditX.ShowDialog()
            If frmZALVINIA.ZALVINIA.Frames("UsersManager").ItemSelectedKeys("lstUsers").MustRefresh Then procRefreshData()
            lstUsers.Focus()
        Else
            XtraMessageBox.Show("Internet connection not available. Try when internet connection available.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as procNewUser, but passes the stored ItemStamp so the dialog opens that user.
    ''' </summary>
    Private Sub procEditUser()
        If frmZALVINIA.ZALVINIA.TestConnectionMySQL Then
            Dim dlgUserNewEditX As New dlgUserNewEdit("Edit", frmZALVINIA.ZALVINIA.Frames("UsersManager").ItemSelectedKeys("lstUsers").ItemKey, frmZALVINIA.ZALVINIA.VoyagerdataConnectionString)
            dlgUserNewEditX.ShowDialog()
            If frmZALVINIA.ZALVINIA.Frames("UsersManager").ItemSelectedKeys("lstUsers").MustRefresh Then procRefreshData()
            lstUsers.Focus()
        Else
            XtraMessageBox.Show("Internet connection not available. Try when internet connection available.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Removes the user from both stores: clsUser on the Vessels connection and clsUserMySQL on the
    ''' Voyagerdata connection, both loaded by the stored ItemStamp.
    ''' </summary>
    Private Sub procDeleteUser()
        If XtraMessageBox.Show("Delete selected user ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            If frmZALVINIA.ZALVINIA.TestConnectionMySQL Then
                Dim clsMSVL As New clsUser(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                Dim clsMQTA As New clsUserMySQL(frmZALVINIA.ZALVINIA.VoyagerdataConnectionString)
                Dim lngResult As Integer = 0

                clsMSVL.LoadByItemStamp(frmZALVINIA.ZALVINIA.Frames("UsersManager").ItemSelectedKeys("lstUsers").ItemKey)
                clsMQTA.LoadByItemStamp(frmZALVINIA.ZALVINIA.Frames("UsersManager").ItemSelectedKeys("lstUsers").ItemKey)

                ' Success needs the two UpdateDeleteFromDB results to add up to 2, for example 1 +
                ' 1. Any other total reports the user as not deleted.
                If lngResult + clsMSVL.UpdateDeleteFromDB + clsMQTA.UpdateDeleteFromDB = 2 Then
                    ' The key is cleared before reloading so the reselection loop finds no row and
                    ' the buttons fall back to the nothing-selected state.
                    frmZALVINIA.ZALVINIA.Frames("UsersManager").ItemSelectedKeys("lstUsers").ItemKey = ""
                    procRefreshData()
                    procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("UsersManager").ItemSelectedKeys("lstUsers").ItemKey)
                Else
                    XtraMessageBox.Show("User not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                XtraMessageBox.Show("Internet connection not available. Try when internet connection available.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("User not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The file is read as GZip-decompressed BinaryReader data in a fixed field order. Any
    ''' exception from opening or reading ends in "Improper file format."
    ''' </summary>
    Private Sub procLoadImportUser(ImportedUserPathFile As String)
        Dim mybinaryreader As BinaryReader = Nothing
        Try
            Dim PositionFileQ As New FileStream(ImportedUserPathFile, FileMode.Open)
            Dim Comp As New GZipStream(PositionFileQ, CompressionMode.Decompress)
            mybinaryreader = New BinaryReader(Comp)

            strNewPassword = ""
            Dim userX As New clsUser(frmZALVINIA.ZALVINIA.VesselsConnectionString)

            Dim dlgGetImportUserPasswordX As Form = New dlgUserImportedPassword
            dlgGetImportUserPasswordX.Owner = Me
            ' The password dialog is modal, so strNewPassword is checked only after the user
            ' closes it.
            dlgGetImportUserPasswordX.ShowDialog()

            Dim lngRes As Integer
            If strNewPassword <> "" Then
                With userX
                    .FirstName = mybinaryreader.ReadString
                    .LastName = mybinaryreader.ReadString
                    .Position = mybinaryreader.ReadString
                    .Login = mybinaryreader.ReadString
                    ' The stored password must be read to move the reader past it, and is then
                    ' replaced by the password just entered.
                    .Password = mybinaryreader.ReadString
                    .Password = strNewPassword
                    .AccessLevel = mybinaryreader.ReadString
                    ' Verified is stored as UInt32. A value above Int32.MaxValue makes CInt throw,
                    ' and the outer handler reports an improper format.
                    .Verified = CInt(mybinaryreader.ReadUInt32)
                    .VerificationString = mybinaryreader.ReadString
                    .MailAddress = mybinaryreader.ReadString

                    ' These trailing fields are optional. Reading past the end of the stream
                    ' throws, and the empty Catch keeps the properties set so far. If the
                    ' DateModified string cannot be parsed by CDate, Department and ItemStamp are
                    ' also left unread.
                    Try
                        .RemindMePassword = mybinaryreader.ReadString()
                        .Suspended = mybinaryreader.ReadBoolean()
                        .DateModified = CDate(mybinaryreader.ReadString())
                        .Department = mybinaryreader.ReadString()
                        .ItemStamp = mybinaryreader.ReadString()
                    Catch ex As Exception
                    End Try

                    ' IsDeleted is read in its own Try, so a file that ends after ItemStamp still
                    ' imports.
                    Try
                        .IsDeleted = mybinaryreader.ReadBoolean()
                    Catch ex As Exception
                    End Try

                    ' UpdateNew's result picks the message below. Codes other than 1, 0, -1, -4
                    ' and -5 show nothing.
                    lngRes = .UpdateNew(False, "")
                End With
                mybinaryreader.Close()
            Else
                lngRes = -5
                mybinaryreader.Close()
            End If

            Select Case lngRes
                Case 1
                    XtraMessageBox.Show("User succesfully imported.", "Import user", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The new user's ItemStamp becomes the stored key so the reload selects the
                    ' imported row.
                    frmZALVINIA.ZALVINIA.Frames("UsersManager").ItemSelectedKeys("lstUsers").ItemKey = userX.ItemStamp
                    procRefreshData()
                Case 0
                    XtraMessageBox.Show("User not succesfully imported.", "Import user", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case -1
                    XtraMessageBox.Show("User already exists.", "Import user", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case -4
                    XtraMessageBox.Show("Database communication error.", "Import user", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case -5
                    XtraMessageBox.Show("Password not defined.", "Import user", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select
        Catch ex As Exception
            ' The reader may still be Nothing if opening the file failed, hence the check before
            ' closing.
            If mybinaryreader IsNot Nothing Then mybinaryreader.Close()
            XtraMessageBox.Show("Improper file format.", "Import user", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        lstUsers.Focus()
    End Sub

    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click
        Me.Close()
    End Sub

    Private Sub gboxX_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        Dim intDisplayIndex As Integer

        ' Buttons are told apart by visible position. Only index 0, Help, is handled; other
        ' buttons do nothing.
        intDisplayIndex = e.Button.Properties.VisibleIndex
        Select Case intDisplayIndex
            Case 0 ' Help
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        Dim frmNewX As frmHelp
                        Dim strHelpFilesLocation As String

                        ' ManageFrame("Open", ...) returning False means the help window cannot be
                        ' opened, which is reported instead.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            frmNewX = New frmHelp
                            frmNewX.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            frmNewX.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            strHelpFilesLocation = frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Select Case strHelpFilesLocation
                                Case "On-line"
                                    ' An "On-line" setting falls back to the local server when
                                    ' TestInternetConnection fails.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                        frmNewX.HelpFilesLocation = "On-line"
                                    Else
                                        frmNewX.HelpFilesLocation = "Local server"
                                    End If

                                    Dim strHelpLanguage As String
                                    strHelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                                    ' Only "English" and "Polish" set HelpFile. Any other language
                                    ' leaves the help form's own default.
                                    Select Case strHelpLanguage
                                        Case "English"
                                            frmNewX.HelpFile = "2400_Users.html"
                                        Case "Polish"
                                            frmNewX.HelpFile = "2400_UsersPOL.html"
                                    End Select
                                Case "Local server"
                                    frmNewX.HelpFilesLocation = "Local server"

                                    Dim strHelpLanguage As String
                                    strHelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                                    Select Case strHelpLanguage
                                        Case "English"
                                            frmNewX.HelpFile = "2400_Users.html"
                                        Case "Polish"
                                            frmNewX.HelpFile = "2400_UsersPOL.html"
                                    End Select
                            End Select
                            frmNewX.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    ' Opens the page with the system's default handler instead of the help form.
                    ' The on-line address is built from HelpDirectoryOnLine.
                    Case "Web browser"
                        Dim strHelpFilesLocation As String
                        strHelpFilesLocation = frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Select Case strHelpFilesLocation
                            Case "On-line"
                                Dim strHelpLanguage As String
                                strHelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                                Select Case strHelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2400_Users.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2400_UsersPOL.html")
                                End Select
                            Case "Local server"
                                Dim strHelpLanguage As String
                                strHelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                                Select Case strHelpLanguage
                                    Case "English"
                                        ' The file name is appended straight to
                                        ' HelpDirectoryLocal, so that setting must already end
                                        ' with a path separator.
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2400_Users.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2400_UsersPOL.html")
                                End Select
                        End Select
                End Select
        End Select
    End Sub

    Private Sub cbtImportUser_Click(sender As Object, e As EventArgs) Handles cbtImportUser.Click
        ' The file dialog starts on the desktop. Cancelling it imports nothing.
        dlgLoadImportUser.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        If dlgLoadImportUser.ShowDialog() = DialogResult.OK Then
            Dim strPositionFile As String = dlgLoadImportUser.FileName
            procLoadImportUser(strPositionFile)
        End If
    End Sub
End Class
