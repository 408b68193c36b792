' Loads task groups from the TasksGroups table into a list view: rows whose TaskNo is one
' character become group headers, and longer TaskNo rows become items filed under the header
' chosen by their first digit. The selected item's ItemStamp is stored in the shared frame state
' frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups"). That key
' decides which buttons and menu entries are enabled, which row is reselected after a reload, and
' which record edit and delete act on. Buttons and popup menu entries both route to
' procNewTaskGroup, procEditTaskGroup and procDeleteTaskGroup, and after new or edit the list
' reloads only when the shared MustRefresh flag is set. Closing saves the form size and tells the
' frame manager this view is closed.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen

Public Class frmTasksGroupsManager
    ''' <summary>
    ''' Load shows and closes the wait form through the shared SplashScreenManager.ShowForm and
    ''' CloseForm calls, not through this instance.
    ''' </summary>
    Dim tempWaitFormManager As New SplashScreenManager 'only 4 XtraSplashScreen

    ''' <summary>
    ''' Redraws the main form each time this form loses focus.
    ''' </summary>
    Private Sub frmTasksGroupsManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub
    Private Sub frmTasksGroupsManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' Stores this form's size so that GetFormSize in Load can restore it next time, then tells
        ' the frame manager the "TasksGroupsManager" view is closing.
        SaveFormSize(Me, Nothing)

        frmZALVINIA.ZALVINIA.ManageFrame("Close", "TasksGroupsManager", 1, "View")
    End Sub
    Private Sub frmTasksGroupsManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Fonts are rescaled only when horizontal DPI is not 96; at 120 DPI a 10 pt font becomes
        ' 10*100/120 ≈ 8.33 pt, while the popup menu uses 96 as its factor, so its 10 pt becomes 8
        ' pt.
        Dim gr As Graphics = Me.CreateGraphics
        If gr.DpiX <> 96 Then
            Me.Font = New Font(Me.Font.FontFamily, (Me.Font.Size * 100 / gr.DpiX))
            Me.popmnuTasksGroups.Font = New Font(popmnuTasksGroups.Font.FontFamily, (popmnuTasksGroups.Font.Size * 96 / gr.DpiX))
            Me.gboxX.Font = New Font(gboxX.Font.FontFamily, (Me.gboxX.Font.Size * 100 / gr.DpiX))
            Me.cbtNew.Font = New Font(cbtNew.Font.FontFamily, (Me.cbtNew.Font.Size * 100 / gr.DpiX))
            Me.cbtEdit.Font = New Font(cbtEdit.Font.FontFamily, (Me.cbtEdit.Font.Size * 100 / gr.DpiX))
            Me.cbtDelete.Font = New Font(cbtDelete.Font.FontFamily, (Me.cbtDelete.Font.Size * 100 / gr.DpiX))
            Me.cbtOK.Font = New Font(cbtOK.Font.FontFamily, (Me.cbtOK.Font.Size * 100 / gr.DpiX))
        End If
        ' The Graphics object is needed only to read the DPI, so it is released here.
        gr.Dispose()

        ' The list is filled on the UI thread while the wait form is shown; procRefreshList
        ' catches its own database errors, so CloseForm is still reached after a failed load.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))
        procRefreshData()
        SplashScreenManager.CloseForm()

        ' Uses the stored key, which may carry a selection made before the form was opened; an
        ' empty key leaves Edit and Delete disabled.
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").ItemKey)

        ' The size is restored last, after the fonts have been changed.
        GetFormSize(Me, False)
    End Sub
    ''' <summary>
    ''' Public entry point for reloading; the new, edit and delete actions call it after a change.
    ''' </summary>
    Public Sub procRefreshData()
        procRefreshList()
    End Sub
    ''' <summary>
    ''' Works in two passes: first it enables controls by whether a key is selected, then it checks
    ''' each control that is still enabled against GetAccessGranted for the current user's access
    ''' level. A permission can therefore only turn a control off, and a control already disabled is
    ''' never sent to the access check.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String)
        If SelectedItem = "" Then

            Me.cbtEdit.Enabled = False
            Me.cbtDelete.Enabled = False
            Me.cbtNew.Enabled = True

            popmnuTasksGroups.Items.Item("NewTaskGroup").Enabled = True
            popmnuTasksGroups.Items.Item("EditTaskGroup").Enabled = False
            popmnuTasksGroups.Items.Item("DeleteTaskGroup").Enabled = False

        Else

            Me.cbtEdit.Enabled = True
            Me.cbtDelete.Enabled = True
            Me.cbtNew.Enabled = True

            popmnuTasksGroups.Items.Item("NewTaskGroup").Enabled = True
            popmnuTasksGroups.Items.Item("EditTaskGroup").Enabled = True
            popmnuTasksGroups.Items.Item("DeleteTaskGroup").Enabled = True

        End If

        ' Each button and menu entry is checked under its own name, so buttons and menu entries
        ' can be granted separately.
        If cbtNew.Enabled Then
            cbtNew.Enabled = GetAccessGranted("TasksGroupsManager", "cbtNew", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtEdit.Enabled Then
            cbtEdit.Enabled = GetAccessGranted("TasksGroupsManager", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If cbtDelete.Enabled Then
            cbtDelete.Enabled = GetAccessGranted("TasksGroupsManager", "cbtDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

        If popmnuTasksGroups.Items("NewTaskGroup").Enabled Then
            popmnuTasksGroups.Items("NewTaskGroup").Enabled = GetAccessGranted("TasksGroupsManager", "NewTaskGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuTasksGroups.Items("EditTaskGroup").Enabled Then
            popmnuTasksGroups.Items("EditTaskGroup").Enabled = GetAccessGranted("TasksGroupsManager", "EditTaskGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuTasksGroups.Items("DeleteTaskGroup").Enabled Then
            popmnuTasksGroups.Items("DeleteTaskGroup").Enabled = GetAccessGranted("TasksGroupsManager", "DeleteTaskGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
    End Sub
    Private Sub procRefreshList()

        ' With an empty connection string nothing is loaded and the current list stays, but the
        ' reselect step at the end still runs.
        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then

            Dim ConnectionString As String = frmZALVINIA.ZALVINIA.VesselsConnectionString
            Dim TaskNumberSql As SqlConnection = New SqlConnection(ConnectionString)

            ' Items find their group by position among the headers, so headers must be added in
            ' TaskNo order, e.g. header "1" first, then "2".
            Dim TaskNumberQuery As String = "SELECT * FROM TasksGroups ORDER BY TaskNo ASC"
            Dim TaskNumberCommand As SqlCommand = New SqlCommand(TaskNumberQuery, TaskNumberSql)

            ' Flips for every item but not for headers, so the row colours alternate across the
            ' whole list and do not restart in each group; the first item is White.
            Dim Group As Boolean = False

            Try

                TaskNumberSql.Open()
                Dim TaskNumberRead As SqlDataReader = TaskNumberCommand.ExecuteReader

                ' The list is cleared only after the reader is open, so a failed Open or query
                ' leaves the previous contents in place.
                lstTasksGroups.Items.Clear()
                lstTasksGroups.Groups.Clear()

                Do While TaskNumberRead.Read

                    If TaskNumberRead("TaskNo") IsNot DBNull.Value Then

                        ' A one-character TaskNo such as "3" with TaskName "Deck" becomes the
                        ' header "3 - Deck"; header rows add no item.
                        If TaskNumberRead("TaskNo").ToString.Length = 1 Then

                            Dim Groups As ListViewGroup
                            Groups = New ListViewGroup
                            Groups.Header = TaskNumberRead("TaskNo").ToString & " - " & TaskNumberRead("TaskName").ToString
                            lstTasksGroups.Groups.Add(Groups)

                        Else

                            Dim Items As ListViewItem
                            Items = New ListViewItem

                            ' Alternates GhostWhite and White between consecutive items.
                            If Group Then
                                Items.BackColor = Color.GhostWhite
                                Group = False
                            Else
                                Items.BackColor = Color.White
                                Group = True
                            End If

                            ' The ItemStamp column becomes the item text, which selection, edit
                            ' and delete use as the record key.
                            If TaskNumberRead("ItemStamp") Is DBNull.Value Then
                                Items.Text = ""
                            Else
                                Items.Text = TaskNumberRead("ItemStamp").ToString
                            End If
                            If TaskNumberRead("TaskNo") Is DBNull.Value Then
                                Items.SubItems.Add("")
                            Else
                                Items.SubItems.Add(TaskNumberRead("TaskNo").ToString)
                            End If
                            If TaskNumberRead("TaskName") Is DBNull.Value Then
                                Items.SubItems.Add("")
                            Else
                                Items.SubItems.Add(TaskNumberRead("TaskName").ToString)
                            End If
                            If TaskNumberRead("TaskDescription") Is DBNull.Value Then
                                Items.SubItems.Add("")
                            Else
                                Items.SubItems.Add(TaskNumberRead("TaskDescription").ToString)
                            End If
                            ' TaskNo "23" gives first digit 2, which is index 1 and so the second
                            ' header added. A non-digit first character or a missing header raises
                            ' an error that is swallowed, and the item is added without a group.
                            Try
                                Items.Group = lstTasksGroups.Groups(CInt(TaskNumberRead("TaskNo").ToString.Substring(0, 1)) - 1)
                            Catch
                            End Try
                            lstTasksGroups.Items.Add(Items)

                        End If

                    End If

                Loop

                ' On success the reader and connection are closed here; on error only the
                ' connection is closed, in the Catch.
                TaskNumberRead.Close()
                TaskNumberSql.Close()

            Catch ex As Exception
                TaskNumberSql.Close()
                ' Any failure is shown with its exception message, and rows read before the
                ' failure stay in the list.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

        ' Every item whose ItemStamp equals the stored key is selected and scrolled to the top, so
        ' with duplicate stamps the last match ends up at the top. Setting Selected raises
        ' SelectedIndexChanged, which rewrites the stored key and the button states.
        If frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").MustRefresh Then
            For Each ItemSelected As ListViewItem In Me.lstTasksGroups.Items
                If ItemSelected.Text = frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").ItemKey Then
                    ItemSelected.Selected = True
                    Me.lstTasksGroups.TopItem = ItemSelected
                End If
            Next
        End If

    End Sub
    Private Sub lstTasksGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstTasksGroups.SelectedIndexChanged
        ' The key is cleared first, so it stays empty when nothing is selected; if several items
        ' are selected, the last one in list order wins.
        frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").ItemKey = ""
        For Each ItemSelected As ListViewItem In Me.lstTasksGroups.Items
            If ItemSelected.Selected = True Then
                frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").ItemKey = ItemSelected.Text
            End If
        Next
        ' Button and menu states follow the key that was just stored.
        Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").ItemKey)
    End Sub
    Private Sub cbtNew_Click(sender As System.Object, e As System.EventArgs) Handles cbtNew.Click
        Call procNewTaskGroup()
    End Sub
    Private Sub cbtEdit_Click(sender As System.Object, e As System.EventArgs) Handles cbtEdit.Click
        Call procEditTaskGroup()
    End Sub
    Private Sub cbtDelete_Click(sender As System.Object, e As System.EventArgs) Handles cbtDelete.Click
        Call procDeleteTaskGroup()
    End Sub
    ''' <summary>
    ''' The popup menu entries run the same procedures as the buttons.
    ''' </summary>
    Private Sub NewTaskGroup_Click(sender As System.Object, e As System.EventArgs) Handles NewTaskGroup.Click
        Call procNewTaskGroup()
    End Sub
    Private Sub EditTaskGroup_Click(sender As System.Object, e As System.EventArgs) Handles EditTaskGroup.Click
        Call procEditTaskGroup()
    End Sub
    Private Sub DeleteTaskGroup_Click(sender As System.Object, e As System.EventArgs) Handles DeleteTaskGroup.Click
        Call procDeleteTaskGroup()
    End Sub
    ''' <summary>
    ''' Opens the dialog in "New" mode with an empty key; ShowDialog blocks until the dialog closes,
    ''' and the list reloads only if the shared MustRefresh flag is set by then.
    ''' </summary>
    Private Sub procNewTaskGroup()
        Dim TaskGroupNewEdit As New dlgTaskGroupNewEdit
        TaskGroupNewEdit.flagOpenMode = "New"
        TaskGroupNewEdit.TaskGroupEdited.Load("")
        TaskGroupNewEdit.ShowDialog()
        TaskGroupNewEdit.Dispose()
        If frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").MustRefresh Then
            procRefreshData()
        End If
        ' Focus goes back to the list whether or not it was reloaded.
        Me.lstTasksGroups.Focus()
    End Sub
    ''' <summary>
    ''' Opens the record under the stored key; the Edit controls are enabled only while that key is
    ''' non-empty.
    ''' </summary>
    Private Sub procEditTaskGroup()
        Dim TaskGroupNewEdit As New dlgTaskGroupNewEdit
        TaskGroupNewEdit.flagOpenMode = "Edit"
        TaskGroupNewEdit.TaskGroupEdited.Load(frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").ItemKey)
        TaskGroupNewEdit.ShowDialog()
        TaskGroupNewEdit.Dispose()
        If frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").MustRefresh Then
            procRefreshData()
        End If
        Me.lstTasksGroups.Focus()
    End Sub
    ''' <summary>
    ''' Deletes only after the user confirms, and treats a return value of 1 from
    ''' UpdateDelete(False, "") as success. A No answer and any other return value both show the
    ''' same "not deleted" message and leave the list as it is.
    ''' </summary>
    Private Sub procDeleteTaskGroup()
        If XtraMessageBox.Show("Delete selected task group ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Dim TaskgroupDelete As New clsTaskGroup
            TaskgroupDelete.Load(frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").ItemKey)
            If TaskgroupDelete.UpdateDelete(False, "") = 1 Then
                ' The deleted key is cleared before the reload, so the reselect step cannot match
                ' it and the buttons fall back to the nothing-selected state.
                frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").ItemKey = ""
                Call procRefreshData()
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").ItemKey)
            Else
                XtraMessageBox.Show("Task group not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Else
            XtraMessageBox.Show("Task group not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Only closes the form; saving the size and releasing the frame happen in FormClosed.
    ''' </summary>
    Private Sub cbtOK_Click(sender As System.Object, e As System.EventArgs) Handles cbtOK.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Only the custom button at visible index 0, the help button, is handled; any other index does
    ''' nothing.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        Dim buttonIndex As Integer
        buttonIndex = e.Button.Properties.VisibleIndex
        Select Case buttonIndex

            Case 0

                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

                    Case "Help viewer"

                        ' The help viewer opens only if the frame manager allows another "Help"
                        ' window; otherwise the user is told that no more windows can open.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            Dim HelpForm As New frmHelp
                            ' The on-line base address is built by adding a scheme-and-host prefix
                            ' and a trailing slash to HelpDirectoryOnLine.
                            HelpForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            HelpForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' "On-line" falls back to "Local server" when
                                    ' TestInternetConnection returns False.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        HelpForm.HelpFilesLocation = "Local server"
                                    Else
                                        HelpForm.HelpFilesLocation = "On-line"
                                    End If
                                    ' A language other than English or Polish leaves HelpFile
                                    ' unset, and the viewer still opens.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            HelpForm.HelpFile = "5400_TasksGroups.html"
                                        Case "Polish"
                                            HelpForm.HelpFile = "5400_TasksGroupsPOL.html"
                                    End Select
                                Case "Local server"
                                    HelpForm.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            HelpForm.HelpFile = "5400_TasksGroups.html"
                                        Case "Polish"
                                            HelpForm.HelpFile = "5400_TasksGroupsPOL.html"
                                    End Select
                            End Select
                            HelpForm.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    ' The browser path starts the address through Process.Start with no connection
                    ' test, and an unknown location or language opens nothing.
                    Case "Web browser"

                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5400_TasksGroups.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5400_TasksGroupsPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' The file name is appended directly, so
                                        ' HelpDirectoryLocal must already end with a path
                                        ' separator.
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5400_TasksGroups.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5400_TasksGroupsPOL.html")
                                End Select
                        End Select

                End Select

        End Select
    End Sub
End Class
