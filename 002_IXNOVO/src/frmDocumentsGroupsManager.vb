' Lists the rows of the DocumentsGroups table in a list view and lets the user add, edit or delete
' a group through dialogs, with a help button. The selected row's ItemStamp is kept in the shared
' ItemSelectedKeys("lstDocumentsGroups") entry of the "DocumentsGroupsManager" frame, not on the
' form. procRefreshList, the selection handler, procSetUpButtons and the New/Edit/Delete
' procedures all read or write that key. Because of this the selection survives a reload and
' drives which buttons and menu items are enabled. After a dialog closes, the list is reloaded
' only when the frame's MustRefresh flag is True.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Public Class frmDocumentsGroupsManager

    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    Private Sub frmDocumentsGroupsManager_Deactivate(sender As System.Object, e As System.EventArgs) Handles Me.Deactivate
        ' Whenever this form loses activation, the main form is redrawn.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmDocumentsGroupsManager_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The window size is saved before the main form's frame bookkeeping marks this manager as
        ' closed.
        SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "DocumentsGroupsManager", 1, "View")
    End Sub

    Private Sub frmDocumentsGroupsManager_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Fonts are rescaled only when the screen is not at 96 DPI. At 120 DPI a 9-point font
        ' becomes 9*100/120 = 7.5 points, while the popup menu uses 96 instead of 100 and becomes
        ' 7.2 points.
        Dim formGraphics As System.Drawing.Graphics = CreateGraphics()
        If formGraphics.DpiX <> 96 Then
            Font = New System.Drawing.Font(Font.FontFamily, Font.Size * 100 / formGraphics.DpiX)
            popmnuDocumentsGroups.Font = New System.Drawing.Font(popmnuDocumentsGroups.Font.FontFamily, popmnuDocumentsGroups.Font.Size * 96 / formGraphics.DpiX)
            gboxX.Font = New System.Drawing.Font(gboxX.Font.FontFamily, gboxX.Font.Size * 100 / formGraphics.DpiX)
            cbtNew.Font = New System.Drawing.Font(cbtNew.Font.FontFamily, cbtNew.Font.Size * 100 / formGraphics.DpiX)
            cbtEdit.Font = New System.Drawing.Font(cbtEdit.Font.FontFamily, cbtEdit.Font.Size * 100 / formGraphics.DpiX)
            cbtDelete.Font = New System.Drawing.Font(cbtDelete.Font.FontFamily, cbtDelete.Font.Size * 100 / formGraphics.DpiX)
            cbtOK.Font = New System.Drawing.Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / formGraphics.DpiX)
        End If
        formGraphics.Dispose()

        ' The stored size is applied after the font change.
        GetFormSize(Me, False)

        ' A wait form of type WaitF covers the database load and is closed again once
        ' procRefreshData returns.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

        procRefreshData()

        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

        ' The buttons are set from the key remembered in the frame, so a selection restored by the
        ' refresh enables Edit and Delete straight away.
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("DocumentsGroupsManager").ItemSelectedKeys("lstDocumentsGroups").ItemKey)

    End Sub

    Public Sub procRefreshData()
        procRefreshList()
    End Sub

    ''' <summary>
    ''' Works in two passes. The first enables controls by selection alone: New is always enabled,
    ''' and Edit and Delete only when SelectedItem is not empty. The second asks GetAccessGranted
    ''' only about controls that are still enabled, so the permission check can switch a control off
    ''' but never on. With an empty key, the Edit and Delete checks are skipped entirely.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String)

        If SelectedItem = "" Then
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtNew.Enabled = True
            popmnuDocumentsGroups.Items("NewDocumentsGroup").Enabled = True
            popmnuDocumentsGroups.Items("EditDocumentsGroup").Enabled = False
            popmnuDocumentsGroups.Items("DeleteDocumentsGroup").Enabled = False
        Else
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtNew.Enabled = True
            popmnuDocumentsGroups.Items("NewDocumentsGroup").Enabled = True
            popmnuDocumentsGroups.Items("EditDocumentsGroup").Enabled = True
            popmnuDocumentsGroups.Items("DeleteDocumentsGroup").Enabled = True
        End If

        If cbtNew.Enabled Then
            cbtNew.Enabled = GetAccessGranted("frmDocumentsGroupsManager", "cbtNew", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtEdit.Enabled Then
            cbtEdit.Enabled = GetAccessGranted("frmDocumentsGroupsManager", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtDelete.Enabled Then
            cbtDelete.Enabled = GetAccessGranted("frmDocumentsGroupsManager", "cbtDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuDocumentsGroups.Items("NewDocumentsGroup").Enabled Then
            popmnuDocumentsGroups.Items("NewDocumentsGroup").Enabled = GetAccessGranted("frmDocumentsGroupsManager", "NewDocumentsGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuDocumentsGroups.Items("EditDocumentsGroup").Enabled Then
            popmnuDocumentsGroups.Items("EditDocumentsGroup").Enabled = GetAccessGranted("frmDocumentsGroupsManager", "EditDocumentsGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuDocumentsGroups.Items("DeleteDocumentsGroup").Enabled Then
            popmnuDocumentsGroups.Items("DeleteDocumentsGroup").Enabled = GetAccessGranted("frmDocumentsGroupsManager", "DeleteDocumentsGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the list from the database when a connection string is set, then reselects the item
    ''' whose text equals the stored key. With an empty connection string the old rows stay and only
    ''' the reselect loop runs.
    ''' </summary>
    Private Sub procRefreshList()

        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then

            Dim myConnectionString As String
            myConnectionString = frmZALVINIA.ZALVINIA.VesselsConnectionString
            Dim myConnection As SqlConnection = New SqlConnection(myConnectionString)
            Dim strSQL As String = "SELECT * FROM DocumentsGroups ORDER BY GroupName ASC"
            Dim myCommand As SqlCommand = New SqlCommand(strSQL, myConnection)
            ' The selected key is saved before the list is cleared. Clearing can raise
            ' SelectedIndexChanged, whose handler blanks the shared key, so the saved value is
            ' written back right after the clear.
            Dim strSelectedKey As String = frmZALVINIA.ZALVINIA.Frames("DocumentsGroupsManager").ItemSelectedKeys("lstDocumentsGroups").ItemKey

            Try
                Dim flagColor As Boolean
                Dim myReader As SqlDataReader
                Dim myListRow As ListViewItem

                myConnection.Open()
                myReader = myCommand.ExecuteReader()

                lstDocumentsGroups.Items.Clear()
                frmZALVINIA.ZALVINIA.Frames("DocumentsGroupsManager").ItemSelectedKeys("lstDocumentsGroups").ItemKey = strSelectedKey
                Do While myReader.Read
                    myListRow = New ListViewItem
                    ' flagColor starts False, so rows alternate White, GhostWhite, White and so
                    ' on, beginning with White.
                    If flagColor = True Then
                        myListRow.BackColor = Color.GhostWhite
                        flagColor = False
                    Else
                        myListRow.BackColor = Color.White
                        flagColor = True
                    End If
                    ' The ItemStamp goes into the item text and acts as the row's key. GroupName,
                    ' GroupPrefix and GroupDescription follow as sub-items in that column order,
                    ' and each NULL column is shown as an empty string.
                    If myReader("ItemStamp") Is System.DBNull.Value Then
                        myListRow.Text = ""
                    Else
                        myListRow.Text = myReader("ItemStamp").ToString
                    End If
                    If myReader("GroupName") Is System.DBNull.Value Then
                        myListRow.SubItems.Add("")
                    Else
                        myListRow.SubItems.Add(myReader("GroupName").ToString)
                    End If
                    If myReader("GroupPrefix") Is System.DBNull.Value Then
                        myListRow.SubItems.Add("")
                    Else
                        myListRow.SubItems.Add(myReader("GroupPrefix").ToString)
                    End If
                    If myReader("GroupDescription") Is System.DBNull.Value Then
                        myListRow.SubItems.Add("")
                    Else
                        myListRow.SubItems.Add(myReader("GroupDescription").ToString)
                    End If
                    lstDocumentsGroups.Items.Add(myListRow)
                Loop
                myReader.Close()
                myConnection.Close()

            Catch ex As Exception
                ' On any failure the connection is closed and the message is shown. The list may
                ' then be empty or only partly filled.
                myConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

        Dim myItem As ListViewItem
        ' Selecting the matching item raises SelectedIndexChanged, which rewrites the key and
        ' updates the buttons. Setting TopItem scrolls that row into view.
        For Each myItem In lstDocumentsGroups.Items
            If myItem.Text = frmZALVINIA.ZALVINIA.Frames("DocumentsGroupsManager").ItemSelectedKeys("lstDocumentsGroups").ItemKey Then
                myItem.Selected = True
                lstDocumentsGroups.TopItem = myItem
            End If
        Next

    End Sub

    Private Sub lstDocumentsGroups_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstDocumentsGroups.SelectedIndexChanged
        Dim myItem As ListViewItem
        ' The key is cleared first, so an empty selection leaves it empty. If several items are
        ' selected, the last one in list order wins.
        frmZALVINIA.ZALVINIA.Frames("DocumentsGroupsManager").ItemSelectedKeys("lstDocumentsGroups").ItemKey = ""
        For Each myItem In lstDocumentsGroups.Items
            If myItem.Selected Then
                frmZALVINIA.ZALVINIA.Frames("DocumentsGroupsManager").ItemSelectedKeys("lstDocumentsGroups").ItemKey = myItem.Text
            End If
        Next
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("DocumentsGroupsManager").ItemSelectedKeys("lstDocumentsGroups").ItemKey)
    End Sub

    Private Sub cbtNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNew.Click
        procNewDocumentsGroup()
    End Sub

    Private Sub cbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEdit.Click
        procEditDocumentsGroup()
    End Sub

    Private Sub cbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDelete.Click
        procDeleteDocumentsGroup()
    End Sub

    Private Sub NewDocumentsGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewDocumentsGroup.Click
        procNewDocumentsGroup()
    End Sub

    Private Sub EditDocumentsGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDocumentsGroup.Click
        procEditDocumentsGroup()
    End Sub

    Private Sub DeleteDocumentsGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteDocumentsGroup.Click
        procDeleteDocumentsGroup()
    End Sub

    ''' <summary>
    ''' The dialog opens in "New" mode with its group loaded by an empty stamp. The list reloads
    ''' afterwards only if the frame's MustRefresh flag is True once the dialog has closed.
    ''' </summary>
    Private Sub procNewDocumentsGroup()

        Dim dlgNew As dlgDocumentsGroupNewEdit
        dlgNew = New dlgDocumentsGroupNewEdit
        dlgNew.flagOpenMode = "New"
        ' An empty ItemStamp is passed, so the dialog starts from a group that is not tied to any
        ' existing row.
        dlgNew.DocumentGroupEdited.LoadByItemStamp("")
        dlgNew.ShowDialog()
        dlgNew.Dispose()
        If frmZALVINIA.ZALVINIA.Frames("DocumentsGroupsManager").ItemSelectedKeys("lstDocumentsGroups").MustRefresh = True Then
            procRefreshData()
        End If
        lstDocumentsGroups.Focus()

    End Sub

    Private Sub procEditDocumentsGroup()

        Dim dlgEdit As dlgDocumentsGroupNewEdit
        dlgEdit = New dlgDocumentsGroupNewEdit
        dlgEdit.flagOpenMode = "Edit"
        ' The group to edit is loaded from the shared selected key. Edit is enabled only when that
        ' key is non-empty.
        dlgEdit.DocumentGroupEdited.LoadByItemStamp(frmZALVINIA.ZALVINIA.Frames("DocumentsGroupsManager").ItemSelectedKeys("lstDocumentsGroups").ItemKey)
        dlgEdit.ShowDialog()
        dlgEdit.Dispose()
        If frmZALVINIA.ZALVINIA.Frames("DocumentsGroupsManager").ItemSelectedKeys("lstDocumentsGroups").MustRefresh = True Then
            procRefreshData()
        End If
        lstDocumentsGroups.Focus()

    End Sub

    ''' <summary>
    ''' Asks for confirmation, loads the selected group by its ItemStamp and deletes it. Only a
    ''' return value of 1 from UpdateDelete counts as success.
    ''' </summary>
    Private Sub procDeleteDocumentsGroup()

        Dim Response As DialogResult
        Response = XtraMessageBox.Show("Delete selected Documents group ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If Response = Windows.Forms.DialogResult.Yes Then
            Dim DocumentsGroup As New clsDocumentGroup
            DocumentsGroup.LoadByItemStamp(frmZALVINIA.ZALVINIA.Frames("DocumentsGroupsManager").ItemSelectedKeys("lstDocumentsGroups").ItemKey)
            If DocumentsGroup.UpdateDelete(False, "") = 1 Then
                ' The key is cleared before the reload, so the reselect loop in procRefreshList
                ' matches nothing and Edit/Delete end up disabled.
                frmZALVINIA.ZALVINIA.Frames("DocumentsGroupsManager").ItemSelectedKeys("lstDocumentsGroups").ItemKey = ""
                procRefreshData()
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("DocumentsGroupsManager").ItemSelectedKeys("lstDocumentsGroups").ItemKey)
            Else
                ' Answering No and a failed delete both show the same "not deleted" message.
                XtraMessageBox.Show("Documents group not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Else
            XtraMessageBox.Show("Documents group not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If

    End Sub
    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click
        Me.Close()
    End Sub

    Private Sub gboxX_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        ' Only the custom button at visible index 0 is handled. It opens this page's help either
        ' in the in-app help viewer or in the default browser, depending on HelpFilesViewer.
        Select Case e.Button.Properties.VisibleIndex
            Case 0 'Help
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        ' ManageFrame returning False for "Help" means another window cannot be
                        ' opened, and the user is told so instead.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            Dim frmHelp As New frmHelp
                            ' The online address is built from HelpDirectoryOnLine, with a
                            ' trailing slash added for the viewer.
                            frmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' When the internet test fails, the viewer falls back to the
                                    ' local server even though on-line help was configured.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        frmHelp.HelpFilesLocation = "Local server"
                                    Else
                                        frmHelp.HelpFilesLocation = "On-line"
                                    End If
                                    ' Only "English" and "Polish" set a help file. Any other
                                    ' language leaves HelpFile unset before the viewer is shown.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmHelp.HelpFile = "2700_DocumentsGroups.html"
                                        Case "Polish"
                                            frmHelp.HelpFile = "2700_DocumentsGroupsPOL.html"
                                    End Select
                                Case "Local server"
                                    frmHelp.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmHelp.HelpFile = "2700_DocumentsGroups.html"
                                        Case "Polish"
                                            frmHelp.HelpFile = "2700_DocumentsGroupsPOL.html"
                                    End Select
                            End Select
                            frmHelp.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        End If
                    Case "Web browser"
                        ' The browser is given the page address directly. For a language other
                        ' than English or Polish nothing is started.
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2700_DocumentsGroups.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2700_DocumentsGroupsPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' The file name is appended to HelpDirectoryLocal with no
                                        ' separator, so that directory value must already end with
                                        ' one.
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2700_DocumentsGroups.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2700_DocumentsGroupsPOL.html")
                                End Select
                        End Select
                End Select
        End Select
    End Sub

End Class
