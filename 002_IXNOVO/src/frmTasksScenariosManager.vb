' Lists task scenarios from the SQL Server database named by the shared vessels connection string
' in a grid, and lets the user edit or delete the selected one or open help. The selected
' scenario's key is not kept on this form but in the main form's frame state, under this window's
' frame and the grid's name. The grid handlers write that key, and the reload, button setup, edit
' and delete code read it. flagLoadingData shields the key from selection events raised by reloads
' and closing, and button states always follow the key plus the user's access level.
Imports System.Data.SqlClient
Public Class frmTasksScenariosManager
    ''' <summary>
    ''' True while the grid is being refilled or the form is closing, so that SelectionChanged
    ''' ignores selection changes it did not cause and leaves the stored key as it was.
    ''' </summary>
    Dim flagLoadingData As Boolean = False
    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    ''' <summary>
    ''' Refreshes the main window whenever this one loses focus.
    ''' </summary>
    Private Sub frmTasksScenariosManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmTasksScenariosManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The grid clears its selection when the window is disposed, after its frame is closed below.
        flagLoadingData = True
        ' Counterpart of GetFormSize in Load, so the window reopens at the size it had when
        ' closed.
        SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "TasksScenariosManager", 1, "View")
    End Sub

    ''' <summary>
    ''' Scales fonts for non-96 DPI screens, fills the grid behind a wait form, sets the buttons
    ''' from the stored key and restores the saved window size.
    ''' </summary>
    Private Sub frmTasksScenariosManager_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim graph As System.Drawing.Graphics
        graph = Me.CreateGraphics
        If graph.DpiX <> 96 Then
            ' Fonts are shrunk in proportion to the DPI: at 120 DPI a 9 pt form font becomes 9 *
            ' 100 / 120 = 7.5 pt, while the popup menu and group box use 96 as the factor, so 9 pt
            ' becomes 7.2 pt.
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, (Me.Font.Size * 100.0 / graph.DpiX))
            Me.popmnuTasksScenarios.Font = New System.Drawing.Font(Me.popmnuTasksScenarios.Font.FontFamily, (Me.popmnuTasksScenarios.Font.Size * 96.0 / graph.DpiX))
            Me.gboxX.Font = New System.Drawing.Font(Me.gboxX.Font.FontFamily, (Me.gboxX.Font.Size * 96 / graph.DpiX))
            Me.cbtEdit.Font = New System.Drawing.Font(Me.cbtEdit.Font.FontFamily, (Me.cbtEdit.Font.Size * 100 / graph.DpiX))
            Me.cbtDelete.Font = New System.Drawing.Font(Me.cbtDelete.Font.FontFamily, (Me.cbtDelete.Font.Size * 100 / graph.DpiX))
            Me.cbtOK.Font = New System.Drawing.Font(Me.cbtOK.Font.FontFamily, (Me.cbtOK.Font.Size * 100 / graph.DpiX))
        End If
        graph.Dispose()
        ' The static ShowForm and CloseForm calls bracket the reload so the wait form stays up
        ' while the query runs.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        procRefreshData()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
        ' procRefreshGrid has already set the buttons, so this call repeats the same setup with
        ' the key as the reload left it.
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item("TasksScenariosManager").ItemSelectedKeys.Item("dbgTasksScenarios").ItemKey)
        GetFormSize(Me, False)
    End Sub

    ''' <summary>
    ''' Every grid reload goes through here so the flag is raised for the whole fill and selection
    ''' restore.
    ''' </summary>
    Sub procRefreshData()
        flagLoadingData = True
        procRefreshGrid()
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' An empty key disables edit and delete on both the buttons and the popup menu; a non-empty
    ''' key enables them, and access rights can then only switch them off again.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String)

        If SelectedItem = "" Then
            Me.cbtEdit.Enabled = False
            Me.cbtDelete.Enabled = False
            Me.popmnuTasksScenarios.Items.Item("EditTaskScenario").Enabled = False
            Me.popmnuTasksScenarios.Items.Item("DeleteTaskScenario").Enabled = False
        Else
            Me.cbtEdit.Enabled = True
            Me.cbtDelete.Enabled = True
            Me.popmnuTasksScenarios.Items.Item("EditTaskScenario").Enabled = True
            Me.popmnuTasksScenarios.Items.Item("DeleteTaskScenario").Enabled = True
        End If

        ' The access check runs only for controls that a selection has enabled, so with no
        ' selection none of these calls is made.
        If Me.cbtEdit.Enabled Then Me.cbtEdit.Enabled = GetAccessGranted("TasksScenariosManager", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If Me.cbtDelete.Enabled Then Me.cbtDelete.Enabled = GetAccessGranted("TasksScenariosManager", "cbtDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If Me.popmnuTasksScenarios.Items.Item("EditTaskScenario").Enabled Then Me.popmnuTasksScenarios.Items.Item("EditTaskScenario").Enabled = GetAccessGranted("TasksScenariosManager", "EditTaskScenario", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If Me.popmnuTasksScenarios.Items.Item("DeleteTaskScenario").Enabled Then Me.popmnuTasksScenarios.Items.Item("DeleteTaskScenario").Enabled = GetAccessGranted("TasksScenariosManager", "DeleteTaskScenario", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

    End Sub

    Private Sub procRefreshGrid()
        ' ******************************************************************************
        ' Populate tasks scenarios dbgrid
        '
        ' Created: 23.06.2010
        ' ******************************************************************************

        Dim varSQL As String
        ' When the connection string is empty, the query is skipped and the grid keeps its current
        ' rows, but the selection restore and button setup below still run.
        Dim varSQLConnection As String
        Dim cnnSQLTasksScenarios As SqlConnection
        Dim cmdSQLTasksScenarios As SqlCommand
        Dim myReaderTasksScenarios As SqlDataReader
        Dim intNewRow As Integer
        Dim row As DataGridViewRow
        Dim flagColourEvenRow As Boolean

        ' -------------------------------------------------------------------------------------------
        ' Gets data for DBGRID
        ' -------------------------------------------------------------------------------------------

        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then

            ' Open connection to SQL SERVER
            varSQLConnection = frmZALVINIA.ZALVINIA.VesselsConnectionString

            cnnSQLTasksScenarios = New SqlConnection(varSQLConnection)
            ' Fields are later read by name, so the table must provide ItemStamp, ScenarioName and
            ' ScenarioDescription columns.
            varSQL = "SELECT * FROM TasksScenarios ORDER BY ScenarioName ASC"
            cmdSQLTasksScenarios = New SqlCommand(varSQL, cnnSQLTasksScenarios)

            Try

                ' Open connection to SQL SERVER
                cnnSQLTasksScenarios.Open()

                ' Get tasks scenarios records
                myReaderTasksScenarios = cmdSQLTasksScenarios.ExecuteReader()
                ' Clearing first makes each reload replace the rows rather than append to them.
                Me.dbgTasksScenarios.Rows.Clear()
                Do While myReaderTasksScenarios.Read()

                    ' Rows.Add returns the index of the added row, which the cell assignments
                    ' below use.
                    intNewRow = Me.dbgTasksScenarios.Rows.Add(New DataGridViewRow())

                    ' DBNull fields are stored as empty strings, so every cell filled here holds a
                    ' string and later ToString calls on these cells do not fail on a missing
                    ' value.
                    If myReaderTasksScenarios.Item("ItemStamp") Is DBNull.Value Then
                        Me.dbgTasksScenarios.Rows(intNewRow).Cells("ItemStamp").Value = ""
                    Else
                        Me.dbgTasksScenarios.Rows(intNewRow).Cells("ItemStamp").Value = myReaderTasksScenarios.Item("ItemStamp").ToString
                    End If

                    If myReaderTasksScenarios.Item("ScenarioName") Is DBNull.Value Then
                        Me.dbgTasksScenarios.Rows(intNewRow).Cells("TaskScenarioName").Value = ""
                    Else
                        Me.dbgTasksScenarios.Rows(intNewRow).Cells("TaskScenarioName").Value = myReaderTasksScenarios.Item("ScenarioName").ToString
                    End If

                    If myReaderTasksScenarios.Item("ScenarioDescription") Is DBNull.Value Then
                        Me.dbgTasksScenarios.Rows(intNewRow).Cells("TaskScenarioDescription").Value = ""
                    Else
                        Me.dbgTasksScenarios.Rows(intNewRow).Cells("TaskScenarioDescription").Value = myReaderTasksScenarios.Item("ScenarioDescription").ToString
                    End If

                Loop

                ' Colour even rows
                For intNewRow = 0 To Me.dbgTasksScenarios.Rows.Count - 1
                    ' flagColourEvenRow starts False, so row 0 is White, row 1 GhostWhite, row 2
                    ' White, and so on: rows 2, 4, 6 counting from one are shaded.
                    If flagColourEvenRow Then
                        Me.dbgTasksScenarios.Rows(intNewRow).DefaultCellStyle.BackColor = Color.GhostWhite
                        flagColourEvenRow = False
                    Else
                        Me.dbgTasksScenarios.Rows(intNewRow).DefaultCellStyle.BackColor = Color.White
                        flagColourEvenRow = True
                    End If
                Next

                ' Close reader
                myReaderTasksScenarios.Close()
                ' Close connection to SQL SERVER
                cnnSQLTasksScenarios.Close()

            Catch ex As Exception
                ' After a failure the message is shown, and any rows read before the error stay in
                ' the grid.
                cnnSQLTasksScenarios.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString,
                                      "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If

        ' Looks for the row whose first cell equals the stored key, then selects it and scrolls it
        ' to the top. With an empty key, the first row's key is stored instead without marking
        ' that row selected: rows A, B with key "" leave key A. A non-empty key that matches no
        ' row is kept as it stands.
        For Each row In Me.dbgTasksScenarios.Rows
            If row.Cells(0).Value.ToString = frmZALVINIA.ZALVINIA.Frames.Item("TasksScenariosManager").ItemSelectedKeys.Item("dbgTasksScenarios").ItemKey Then
                row.Selected = True
                Me.dbgTasksScenarios.FirstDisplayedScrollingRowIndex = row.Index
                Exit For
            ElseIf frmZALVINIA.ZALVINIA.Frames.Item("TasksScenariosManager").ItemSelectedKeys.Item("dbgTasksScenarios").ItemKey = "" Then
                If Me.dbgTasksScenarios.Rows.Count > 0 Then
                    frmZALVINIA.ZALVINIA.Frames.Item("TasksScenariosManager").ItemSelectedKeys.Item("dbgTasksScenarios").ItemKey = Me.dbgTasksScenarios.Rows(0).Cells(0).Value.ToString
                End If
            End If
        Next

        ' Buttons follow the key as the restore left it, so after a reload with an empty key and
        ' at least one row they are enabled for the first row.
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item("TasksScenariosManager").ItemSelectedKeys.Item("dbgTasksScenarios").ItemKey)

    End Sub

    ''' <summary>
    ''' Only user-driven changes are handled here. The key is cleared first and then taken from the
    ''' first selected row, so deselecting everything leaves it empty and disables editing and
    ''' deleting.
    ''' </summary>
    Private Sub dbgTasksScenarios_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dbgTasksScenarios.SelectionChanged
        If Not flagLoadingData Then
            frmZALVINIA.ZALVINIA.Frames.Item("TasksScenariosManager").ItemSelectedKeys.Item("dbgTasksScenarios").ItemKey = ""
            Dim vlist As DataGridView = (TryCast(sender, DataGridView))
            If vlist.SelectedRows.Count > 0 AndAlso vlist.SelectedRows(0).Selected Then
                frmZALVINIA.ZALVINIA.Frames.Item("TasksScenariosManager").ItemSelectedKeys.Item("dbgTasksScenarios").ItemKey = vlist.SelectedRows(0).Cells(0).Value.ToString
            End If
            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item("TasksScenariosManager").ItemSelectedKeys.Item("dbgTasksScenarios").ItemKey)
            Return
        End If
    End Sub

    ''' <summary>
    ''' Sorting moves rows together with their styles, so the White/GhostWhite striping is reapplied
    ''' from row 0 in the new order, matching the pattern set after loading.
    ''' </summary>
    Private Sub dbgTasksScenarios_Sorted(ByVal sender As Object, ByVal e As EventArgs) Handles dbgTasksScenarios.Sorted
        Dim i As Integer
        Dim flagColourEvenRow As Boolean

        ' Colour even rows
        For i = 0 To Me.dbgTasksScenarios.Rows.Count - 1
            If flagColourEvenRow Then
                Me.dbgTasksScenarios.Rows(i).DefaultCellStyle.BackColor = Color.GhostWhite
                flagColourEvenRow = False
            Else
                Me.dbgTasksScenarios.Rows(i).DefaultCellStyle.BackColor = Color.White
                flagColourEvenRow = True
            End If
        Next

    End Sub

    ''' <summary>
    ''' The buttons and the popup menu items call the same routines, so both paths act on the stored
    ''' key.
    ''' </summary>
    Private Sub cbtEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtEdit.Click
        procEditTaskScenario()
    End Sub

    Private Sub cbtDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtDelete.Click
        procDeleteTaskScenario()
    End Sub

    Private Sub EditTaskScenario_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditTaskScenario.Click
        procEditTaskScenario()
    End Sub

    Private Sub DeleteTaskScenario_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteTaskScenario.Click
        procDeleteTaskScenario()
    End Sub

    ''' <summary>
    ''' Opens the edit dialog in Edit mode, loaded with the scenario of the stored key. After the
    ''' modal dialog closes, the grid reloads only if MustRefresh is set in the shared frame state;
    ''' nothing shown here sets or resets that flag.
    ''' </summary>
    Private Sub procEditTaskScenario()
        Dim vdialog As dlgTaskScenarioNewEdit = New dlgTaskScenarioNewEdit

        vdialog.flagOpenMode = "Edit"
        vdialog.flagOpenFrom = "TasksScenariosManager"
        vdialog.Language = frmZALVINIA.ZALVINIA.SystemLanguage
        vdialog.TaskScenarioEdited.Load(frmZALVINIA.ZALVINIA.Frames.Item("TasksScenariosManager").ItemSelectedKeys.Item("dbgTasksScenarios").ItemKey)
        ' is shown as modal dialogue blocking access to other windows
        vdialog.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly once it returns.
        vdialog.Dispose()

        If frmZALVINIA.ZALVINIA.Frames.Item("TasksScenariosManager").ItemSelectedKeys.Item("dbgTasksScenarios").MustRefresh Then
            procRefreshData()
        End If

        ' Focus is returned to the grid so keyboard navigation carries on from the list.
        Me.dbgTasksScenarios.Focus()

    End Sub

    ''' <summary>
    ''' Asks for confirmation, loads the scenario of the stored key and deletes it; only a return
    ''' value of 1 counts as success.
    ''' </summary>
    Private Sub procDeleteTaskScenario()

        ' Delete Task scenario

        Dim vtaskscenario As clsTaskScenario
        Dim vreturn As Integer

        If DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected task scenario ?",
                                      "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

            vtaskscenario = New clsTaskScenario
            vtaskscenario.Load(frmZALVINIA.ZALVINIA.Frames("TasksScenariosManager").ItemSelectedKeys.Item("dbgTasksScenarios").ItemKey)
            ' The key is cleared only on success; any other return leaves the key and grid
            ' untouched and reports that nothing was deleted.
            vreturn = vtaskscenario.UpdateDelete(False, "")
            If vreturn = 1 Then
                ' Clearing the key before the reload lets the selection restore fall back to the
                ' first remaining row, and the buttons are then set for that row.
                frmZALVINIA.ZALVINIA.Frames.Item("TasksScenariosManager").ItemSelectedKeys.Item("dbgTasksScenarios").ItemKey = ""
                procRefreshData()
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item("TasksScenariosManager").ItemSelectedKeys.Item("dbgTasksScenarios").ItemKey)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Task scenario not deleted.",
                                      "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ' The same message is shown when the user declines the confirmation.
            DevExpress.XtraEditors.XtraMessageBox.Show("Task scenario not deleted.",
                                      "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub cbtOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtOK.Click
        ' Closing runs FormClosed, which saves the size and closes this window's frame.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the button at visible index 0 opens help, shown either in the built-in viewer or in the
    ''' system's default handler, depending on the configured viewer.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        Dim Index As Integer = e.Button.Properties.VisibleIndex
        If Index = 0 Then
            Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                Case "Help viewer"
                    ' The help window opens only if ManageFrame accepts a new frame; otherwise the
                    ' user is told no more windows can be opened.
                    If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                        Dim frmHelp As frmHelp = New frmHelp
                        frmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                        frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                ' On-line help falls back to the local location when the internet
                                ' test fails; the viewer gets both directories, so it can use
                                ' either one.
                                If frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                    frmHelp.HelpFilesLocation = "On-line"
                                Else
                                    frmHelp.HelpFilesLocation = "Local server"
                                End If
                                ' Only English and Polish set a help file; any other language
                                ' leaves HelpFile unset.
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        frmHelp.HelpFile = "5800_TasksScenario.html"
                                    Case "Polish"
                                        frmHelp.HelpFile = "5800_TasksScenarioPOL.html"
                                End Select
                            Case "Local server"
                                frmHelp.HelpFilesLocation = "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        frmHelp.HelpFile = "5800_TasksScenario.html"
                                    Case "Polish"
                                        frmHelp.HelpFile = "5800_TasksScenarioPOL.html"
                                End Select
                        End Select
                        frmHelp.Show()
                    Else
                        DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.",
                                              "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Case "Web browser"
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    ' Process.Start hands the address to the system's default
                                    ' handler for it, normally the web browser.
                                    System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5800_TasksScenario.html")
                                Case "Polish"
                                    System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5800_TasksScenarioPOL.html")
                            End Select
                        Case "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    ' The local path is formed by plain concatenation, so
                                    ' HelpDirectoryLocal must already end with a path separator.
                                    System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5800_TasksScenario.html")
                                Case "Polish"
                                    System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5800_TasksScenarioPOL.html")
                            End Select
                    End Select
            End Select
        End If
    End Sub

End Class
