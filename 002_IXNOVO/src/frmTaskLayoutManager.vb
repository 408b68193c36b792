' Lists the task layouts from the TasksLayouts table of the vessels database in a grid, and lets
' the user add, edit or delete them through dlgTaskLayoutNewEdit and clsTaskLayout. The form does
' not keep the selected row itself: it lives in the shared
' frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts") entry.
' Every method reads and writes that entry's ItemKey, and its MustRefresh flag decides whether the
' grid reloads after the edit dialog closes. procRefreshData wraps procRefreshGrid in
' flagLoadingData, so the grid's own selection events during a reload cannot overwrite that key.
' procSetUpButtons then enables buttons and menu items from the key and the user's access rights.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraSplashScreen


Public Class frmTaskLayoutManager
    ''' <summary>
    ''' While True, dbgTasksLayouts_SelectionChanged ignores selection events, so clearing, filling
    ''' or tearing down the grid leaves the shared ItemKey untouched.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    Dim tempWaitFormManager As New SplashScreenManager()

    Private Sub frmTaskLayoutManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate

        frmZALVINIA.Refresh()

    End Sub
    Private Sub frmTaskLayoutManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The grid clears its selection when the window is disposed, after its frame is closed below.
        flagLoadingData = True

        ' Stores the window size, which GetFormSize restores at the end of the Load handler.
        SaveFormSize(Me, Nothing)

        frmZALVINIA.ZALVINIA.ManageFrame("Close", "TasksLayoutsManager", 1, "View")

    End Sub
    Private Sub frmTaskLayoutManager_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' dpi
        Dim g As Graphics = Me.CreateGraphics()
        If g.DpiX <> 96 Then

            ' Scales fonts down on displays above 96 DPI; at 120 DPI a 10 pt font becomes 10 * 100
            ' / 120, about 8.3 pt.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            ' The popup menu uses 96 as its factor, so at 120 DPI its 10 pt font becomes exactly 8
            ' pt.
            popmnuTasksLayouts.Font = New Font(popmnuTasksLayouts.Font.FontFamily, popmnuTasksLayouts.Font.Size * 96 / g.DpiX)

            gboxX.Font = New Font(gboxX.Font.FontFamily, gboxX.Font.Size * 100 / g.DpiX)

            cbtNew.Font = New Font(cbtNew.Font.FontFamily, cbtNew.Font.Size * 100 / g.DpiX)
            cbtEdit.Font = New Font(cbtEdit.Font.FontFamily, cbtEdit.Font.Size * 100 / g.DpiX)
            cbtDelete.Font = New Font(cbtDelete.Font.FontFamily, cbtDelete.Font.Size * 100 / g.DpiX)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / g.DpiX)

        End If


        g.Dispose()

        ' The wait form stays up only while the grid is reloaded.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))
        procRefreshData()
        SplashScreenManager.CloseForm()
        ' Sets the buttons again from the key, which procRefreshGrid may have filled with the
        ' first row's key when none was stored.
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").ItemKey)
        GetFormSize(Me, False)

    End Sub

    Sub procRefreshData()

        flagLoadingData = True
        procRefreshGrid()
        flagLoadingData = False

    End Sub
    Private Sub procSetUpButtons(SelectedItem As String)

        ' An empty key means no layout is selected, so only New is allowed; with a key, all three
        ' actions start enabled.
        If SelectedItem = "" Then

            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtNew.Enabled = True
            popmnuTasksLayouts.Items("NewTaskLayout").Enabled = True
            popmnuTasksLayouts.Items("EditTaskLayout").Enabled = False
            popmnuTasksLayouts.Items("DeleteTaskLayout").Enabled = False

        Else

            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtNew.Enabled = True
            popmnuTasksLayouts.Items("NewTaskLayout").Enabled = True
            popmnuTasksLayouts.Items("EditTaskLayout").Enabled = True
            popmnuTasksLayouts.Items("DeleteTaskLayout").Enabled = True

        End If

        ' Access checks can only turn off what the selection state enabled, never turn on a
        ' disabled control; with a key selected but cbtDelete denied, Edit stays on and Delete
        ' goes off.
        If cbtNew.Enabled Then cbtNew.Enabled = GetAccessGranted("TasksLayoutsManager", "cbtNew", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If cbtEdit.Enabled Then cbtEdit.Enabled = GetAccessGranted("TasksLayoutsManager", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If cbtDelete.Enabled Then cbtDelete.Enabled = GetAccessGranted("TasksLayoutsManager", "cbtDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If popmnuTasksLayouts.Items("NewTaskLayout").Enabled Then popmnuTasksLayouts.Items("NewTaskLayout").Enabled = GetAccessGranted("TasksLayoutsManager", "NewTaskLayout", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuTasksLayouts.Items("EditTaskLayout").Enabled Then popmnuTasksLayouts.Items("EditTaskLayout").Enabled = GetAccessGranted("TasksLayoutsManager", "EditTaskLayout", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuTasksLayouts.Items("DeleteTaskLayout").Enabled Then popmnuTasksLayouts.Items("DeleteTaskLayout").Enabled = GetAccessGranted("TasksLayoutsManager", "DeleteTaskLayout", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

    End Sub
    Private Sub procRefreshGrid()

        Dim GridRow As DataGridViewRow
        Dim flagSwitchColour As Boolean

        ' With no connection string the grid keeps whatever rows it already has, but the selection
        ' pass below still runs.
        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then

            Dim VesselsConnectionString As String = frmZALVINIA.ZALVINIA.VesselsConnectionString
            Dim VesselsDB As New SqlConnection(VesselsConnectionString)
            Dim SqlText As String = "SELECT * FROM TasksLayouts ORDER BY TaskNo ASC"
            Dim VesselsCmd As New SqlCommand(SqlText, VesselsDB)

            Try

                VesselsDB.Open()
                Dim VesselsReader = VesselsCmd.ExecuteReader()

                ' Rows are cleared only after the connection opens and the query runs, so a
                ' failure in either leaves the previous rows on screen.
                dbgTasksLayouts.Rows.Clear()

                While VesselsReader.Read()

                    ' Rows.Add returns the new row's index, which the cell assignments below use.
                    Dim rowId = dbgTasksLayouts.Rows.Add(New DataGridViewRow())

                    ' Each NULL column is shown as an empty string, so every cell holds a String
                    ' and the ToString calls on cell values below do not meet a null.
                    If VesselsReader("ItemStamp") Is DBNull.Value Then
                        dbgTasksLayouts.Rows(rowId).Cells("ItemStamp").Value = ""
                    Else
                        dbgTasksLayouts.Rows(rowId).Cells("ItemStamp").Value = VesselsReader("ItemStamp").ToString
                    End If
                    If VesselsReader("TaskName") Is DBNull.Value Then
                        dbgTasksLayouts.Rows(rowId).Cells("TaskLayoutName").Value = ""
                    Else
                        dbgTasksLayouts.Rows(rowId).Cells("TaskLayoutName").Value = VesselsReader("TaskName").ToString
                    End If
                    If VesselsReader("TaskDescription") Is DBNull.Value Then
                        dbgTasksLayouts.Rows(rowId).Cells("TaskLayoutDescription").Value = ""
                    Else
                        dbgTasksLayouts.Rows(rowId).Cells("TaskLayoutDescription").Value = VesselsReader("TaskDescription").ToString
                    End If
                    If VesselsReader("TaskNo") Is DBNull.Value Then
                        dbgTasksLayouts.Rows(rowId).Cells("TaskLayoutNumber").Value = ""
                    Else
                        dbgTasksLayouts.Rows(rowId).Cells("TaskLayoutNumber").Value = VesselsReader("TaskNo").ToString
                    End If


                End While

                ' Stripes start with White on row 0, then GhostWhite on row 1, alternating from
                ' there.
                For i As Integer = 0 To dbgTasksLayouts.Rows.Count - 1

                    If flagSwitchColour Then
                        dbgTasksLayouts.Rows(i).DefaultCellStyle.BackColor = Color.GhostWhite
                        flagSwitchColour = False
                    Else
                        dbgTasksLayouts.Rows(i).DefaultCellStyle.BackColor = Color.White
                        flagSwitchColour = True
                    End If

                Next

                VesselsReader.Close()
                VesselsDB.Close()

            Catch ex As Exception
                ' On any error the connection is closed and the message shown; the grid keeps
                ' whatever rows were added before the failure.
                VesselsDB.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If


        ' Selects and scrolls to the row whose first cell matches the stored key. If no key is
        ' stored, the first row's key is stored instead but not selected in this pass. With rows A
        ' and B: on A the key becomes "A"; on B, "B" does not match and the key is no longer
        ' empty, so nothing happens.
        For Each GridRow In dbgTasksLayouts.Rows

            If GridRow.Cells(0).Value.ToString = frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").ItemKey Then

                GridRow.Selected = True
                dbgTasksLayouts.FirstDisplayedScrollingRowIndex = GridRow.Index
                Exit For

            ElseIf frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").ItemKey = "" Then

                If dbgTasksLayouts.Rows.Count > 0 Then
                    frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").ItemKey = dbgTasksLayouts.Rows(0).Cells(0).Value.ToString
                End If

            End If

        Next

        ' Buttons follow the stored key, whether it was kept, taken from the first row, or is
        ' still empty for an empty grid.
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").ItemKey)


    End Sub
    Private Sub dbgTasksLayouts_SelectionChanged(sender As Object, e As EventArgs) Handles dbgTasksLayouts.SelectionChanged

        If Not flagLoadingData Then

            ' The key is cleared first, so a change that leaves no row selected ends with an empty
            ' key and Edit/Delete disabled.
            frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").ItemKey = ""

            Dim Grid As DataGridView = TryCast(sender, DataGridView)

            ' The first cell of the first selected row becomes the key; the dialogs and the delete
            ' load by this value.
            If Grid.SelectedRows.Count > 0 AndAlso Grid.SelectedRows(0).Selected Then

                frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").ItemKey = Grid.SelectedRows(0).Cells(0).Value.ToString

            End If

            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").ItemKey)

        End If

    End Sub

    ''' <summary>
    ''' Sorting moves rows together with their own DefaultCellStyle, so stripes are reapplied by
    ''' position with the same White-first pattern as procRefreshGrid.
    ''' </summary>
    Private Sub dbgTasksLayouts_Sorted(sender As Object, e As EventArgs) Handles dbgTasksLayouts.Sorted

        Dim flagSwitchColour As Boolean

        For i As Integer = 0 To dbgTasksLayouts.Rows.Count - 1

            If flagSwitchColour Then
                dbgTasksLayouts.Rows(i).DefaultCellStyle.BackColor = Color.GhostWhite
                flagSwitchColour = False
            Else
                dbgTasksLayouts.Rows(i).DefaultCellStyle.BackColor = Color.White
                flagSwitchColour = True
            End If

        Next

    End Sub
    Private Sub cbtNew_Click(sender As Object, e As EventArgs) Handles cbtNew.Click

        procNewTaskLayout()

    End Sub
    Private Sub cbtEdit_Click(sender As Object, e As EventArgs) Handles cbtEdit.Click

        procEditTaskLayout()

    End Sub
    Private Sub cbtDelete_Click(sender As Object, e As EventArgs) Handles cbtDelete.Click

        procDeleteTaskLayout()

    End Sub

    Private Sub NewTaskLayout_Click(sender As Object, e As EventArgs) Handles NewTaskLayout.Click

        procNewTaskLayout()

    End Sub
    Private Sub EditTaskLayout_Click(sender As Object, e As EventArgs) Handles EditTaskLayout.Click

        procEditTaskLayout()

    End Sub
    Private Sub DeleteTaskLayout_Click(sender As Object, e As EventArgs) Handles DeleteTaskLayout.Click

        procDeleteTaskLayout()

    End Sub

    ''' <summary>
    ''' The dialog opens modally in "New" mode with an empty key; Dispose is needed because a form
    ''' shown with ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub procNewTaskLayout()

        Dim TaskLayoutEdit As New dlgTaskLayoutNewEdit
        TaskLayoutEdit.flagOpenMode = "New"
        TaskLayoutEdit.Language = frmZALVINIA.ZALVINIA.SystemLanguage
        TaskLayoutEdit.TaskLayoutEdited.Load("")
        TaskLayoutEdit.ShowDialog()
        TaskLayoutEdit.Dispose()


        'If main form must be refreshed
        If frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").MustRefresh Then
            procRefreshData()
        End If

        dbgTasksLayouts.Focus()

    End Sub
    Private Sub procEditTaskLayout()

        Dim TaskLayoutEdit As New dlgTaskLayoutNewEdit
        TaskLayoutEdit.flagOpenMode = "Edit"
        TaskLayoutEdit.Language = frmZALVINIA.ZALVINIA.SystemLanguage
        ' Edit mode loads the layout by the stored key, so the record opened is the last selected
        ' row.
        TaskLayoutEdit.TaskLayoutEdited.Load(frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").ItemKey)
        TaskLayoutEdit.ShowDialog()
        TaskLayoutEdit.Dispose()

        'If main form must be refreshed
        If frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").MustRefresh Then
            procRefreshData()
        End If
        dbgTasksLayouts.Focus()

    End Sub
    Private Sub procDeleteTaskLayout()

        ' Answering No, like a failed delete, gives the same "not deleted" message.
        If XtraMessageBox.Show("Delete selected task layout ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            Dim taskLayout = New clsTaskLayout()
            taskLayout.Load(frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").ItemKey)

            'Delete task layout
            If taskLayout.UpdateDelete(False, "") = 1 Then

                'The Frames item to "" (no data selected)
                frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").ItemKey = ""
                ' Because the key was cleared, the reload stores the first remaining row's key, or
                ' leaves it empty if no rows are left.
                procRefreshData()
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").ItemKey)

            Else
                XtraMessageBox.Show("Task layout not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Else
            XtraMessageBox.Show("Task layout not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        ' Closing runs the FormClosed handler, which saves the size and closes the frame.
        Me.Close()

    End Sub

    Private Sub gboxX_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles gboxX.CustomButtonClick

        ' The custom button at visible index 0 is the help button; other indexes do nothing.
        Select Case e.Button.Properties.VisibleIndex

            Case 0

                ' Open help
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"

                        ' ManageFrame returns False when the help window cannot be opened, and the
                        ' user is told no more windows can be opened.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then

                            Dim TempForm As New frmHelp()

                            ' The online directory gets a scheme prefix and a trailing slash here,
                            ' while the local directory is passed unchanged.
                            TempForm.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                            TempForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' "On-line" quietly falls back to the local copy when
                                    ' TestInternetConnection fails.
                                    If Not frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                        TempForm.HelpFilesLocation = "Local server"
                                    Else
                                        TempForm.HelpFilesLocation = "On-line"
                                    End If
                                    ' Only English and Polish set HelpFile; any other HelpLanguage
                                    ' leaves it at whatever frmHelp starts with.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            TempForm.HelpFile = "5600_TasksLayouts.html"
                                        Case "Polish"
                                            TempForm.HelpFile = "5600_TasksLayoutsPOL.html"
                                    End Select
                                Case "Local server"
                                    TempForm.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            TempForm.HelpFile = "5600_TasksLayouts.html"
                                        Case "Polish"
                                            TempForm.HelpFile = "5600_TasksLayoutsPOL.html"
                                    End Select
                            End Select
                            TempForm.Show()

                        Else

                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    Case "Web browser"

                        ' The browser path does no internet check, and a language other than
                        ' English or Polish opens nothing.
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/5600_TasksLayouts.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/5600_TasksLayoutsPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' The file name is appended to HelpDirectoryLocal with no
                                        ' separator, so that setting has to end in a path
                                        ' separator to form a valid path.
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "5600_TasksLayouts.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "5600_TasksLayoutsPOL.html")
                                End Select
                        End Select

                End Select

        End Select


    End Sub


End Class
