' Drives the task list panel: its header buttons open the tasks help page or a print preview, and
' its refresh routines reload every task from each vessel database of the current DB system into
' the shared TAListItems list that feeds both the grid and the Gantt chart. procRefreshData clears
' the filter inputs and then calls procRefreshControls. That routine widens the date picker
' limits, reads TAHeaders per vessel, derives duration, progress and overdue flags, and filters
' private tasks. It then calls procGetDates to narrow the pickers to the loaded date span, rebinds
' both views and reselects the previously chosen task.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class frmTasksManager
    Inherits DevExpress.XtraEditors.XtraForm

    '******************************
    '*                            *
    '*          BUTTONS           *
    '*                            *
    '******************************
    Private Sub gboxTasksList_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxTasksList.CustomButtonClick
        Dim BtnTag As Integer
        Dim frmHelp As frmHelp
        Dim DefaultHelpLocation As String
        Dim DefaultHelpLanguage As String

        ' Buttons are told apart by visible position, so index 0 is help and index 1 is print
        ' preview; reordering or hiding buttons changes which action runs.
        BtnTag = e.Button.Properties.VisibleIndex
        Select Case BtnTag
            Case 0

                ' HelpFilesViewer picks between the in-app help window and the external browser;
                ' any other value makes the help button do nothing.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        ' A False result from ManageFrame means no further help frame may open,
                        ' and the user only gets the info message.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then

                            frmHelp = New frmHelp()
                            frmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            DefaultHelpLocation = frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Select Case DefaultHelpLocation
                                Case "On-line"
                                    ' When the connection test fails, the window falls back to the
                                    ' local server but still picks the file by language below.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        frmHelp.HelpFilesLocation = "Local server"
                                    Else
                                        frmHelp.HelpFilesLocation = "On-line"
                                    End If

                                    DefaultHelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                                    ' Only English and Polish map to a help file; any other
                                    ' language leaves HelpFile unset before Show.
                                    Select Case DefaultHelpLanguage
                                        Case "English"
                                            frmHelp.HelpFile = "5000_Tasks.html"
                                        Case "Polish"
                                            frmHelp.HelpFile = "5000_TasksPOL.html"
                                    End Select

                                Case "Local server"
                                    frmHelp.HelpFilesLocation = "Local server"

                                    DefaultHelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                                    Select Case DefaultHelpLanguage
                                        Case "English"
                                            frmHelp.HelpFile = "5000_Tasks.html"
                                        Case "Polish"
                                            frmHelp.HelpFile = "5000_TasksPOL.html"
                                    End Select

                            End Select

                            frmHelp.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    Case "Web browser"

                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5000_Tasks.html")
                                    Case "Polish"
                                        Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5000_TasksPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' The local directory is concatenated directly with the
                                        ' file name, so HelpDirectoryLocal must already end with a
                                        ' path separator.
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5000_Tasks.html")
                                    Case "Polish"
                                        Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5000_TasksPOL.html")
                                End Select
                        End Select
                End Select

            Case 1
                ' The current cursor is saved so it can be put back once the ribbon preview call
                ' returns.
                Dim MouseState As Windows.Forms.Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor

                ' The document must be built from the linked component before its page settings
                ' are changed and it is previewed.
                PrintableComponentLinkTasks.CreateDocument()
                ' A value of 1 scales the printed grid so its full width fits on one page.
                PrintableComponentLinkTasks.PrintingSystem.Document.AutoFitToPagesWidth = 1
                PrintableComponentLinkTasks.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)

                Cursor.Current = MouseState
        End Select

    End Sub
    '******************************
    '*                            *
    '*          REFRESH           *
    '*                            *
    '******************************
    Public Sub procRefreshData(ByVal Display As Boolean)
        ' Text filters and the due-date check are cleared, but priority is set to "All" rather
        ' than blank, and positions are reloaded before the data reload.
        txtTaskNumber.Text = ""
        txtTaskTitle.Text = ""
        txtTaskDescription.Text = ""
        procRefreshCmbPositions()
        cmbTaskStatus.Text = ""
        cmbTaskPriority.Text = "All"
        procRefreshControls(Display)
        chkIsDueDate.Checked = False
        ' flagLastFilter records that the current list comes from a plain refresh and not from a
        ' filter.
        Me.flagLastFilter = "Refresh"
    End Sub
    ''' <summary>
    ''' Finds the earliest and latest created and due dates across all vessel databases of the
    ''' current system and uses them as picker limits. Each bound starts at today, so the range
    ''' always includes today. Example: if the created dates span 30 days ago to 5 days ago, the
    ''' range becomes 30 days ago to today.
    ''' </summary>
    Private Sub procGetDates()
        Dim mysqlconn As SqlConnection
        Dim SQLquery As String
        Dim command As SqlCommand
        Dim reader As SqlDataReader
        Dim mysconn As String
        Dim i As Integer

        datInitialDateTime = Today
        datFinalDateTime = Today
        datInitialDueDateTime = Today
        datFinalDueDateTime = Today

        ' Only vessels whose status DBSystem matches the application's DBSystem and that have a
        ' connection string are queried, the same rule procRefreshControls uses.
        For i = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
            If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then
                If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString <> "" Then
                    mysconn = frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString
                    ' Soft-deleted tasks are excluded, so their dates never stretch the picker
                    ' range.
                    SQLquery = "SELECT MIN (DateCreated) AS InitialDateCreated, MAX (DateCreated) AS FinalDateCreated, " & _
                               "MIN (DateDue) AS InitialDueDate, MAX (DateDue) AS FinalDueDate " & _
                               "FROM TAHeaders " & _
                               "WHERE IsDeleted = 'False'"

                    mysqlconn = New SqlConnection(mysconn)
                    command = New SqlCommand(SQLquery, mysqlconn)
                    Try
                        mysqlconn.Open()
                        reader = command.ExecuteReader
                        If reader.Read Then
                            ' The aggregates come back as DBNull when a database has no undeleted
                            ' tasks, and that database then leaves the bounds unchanged.
                            If Not reader("InitialDateCreated") Is DBNull.Value Then
                                If datInitialDateTime > CDate(reader("InitialDateCreated")) Then datInitialDateTime = CDate(reader("InitialDateCreated"))
                            End If
                            If Not reader("FinalDateCreated") Is DBNull.Value Then
                                If datFinalDateTime < CDate(reader("FinalDateCreated")) Then datFinalDateTime = CDate(reader("FinalDateCreated"))
                            End If
                            If Not reader("InitialDueDate") Is DBNull.Value Then
                                If datInitialDueDateTime > CDate(reader("InitialDueDate")) Then datInitialDueDateTime = CDate(reader("InitialDueDate"))
                            End If
                            If Not reader("FinalDueDate") Is DBNull.Value Then
                                If datFinalDueDateTime < CDate(reader("FinalDueDate")) Then datFinalDueDateTime = CDate(reader("FinalDueDate"))
                            End If
                        End If

                        reader.Close()
                        mysqlconn.Close()

                    Catch exc As Exception
                        ' On failure the error is shown and the loop moves on to the next vessel,
                        ' so the range reflects only the databases that answered.
                        mysqlconn.Close()
                        XtraMessageBox.Show(exc.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                End If
            End If
        Next

        ' The From and To task date pickers share the created-date range, while only the To
        ' due-date picker gets due-date limits.
        dtpFromTaskDate.Properties.MinValue = datInitialDateTime
        dtpFromTaskDate.Properties.MaxValue = datFinalDateTime
        dtpToTaskDate.Properties.MinValue = datInitialDateTime
        dtpToTaskDate.Properties.MaxValue = datFinalDateTime
        dtpToTaskDueDate.Properties.MinValue = datInitialDueDateTime
        dtpToTaskDueDate.Properties.MaxValue = datFinalDueDateTime

    End Sub
    Private Sub procRefreshControls(ByVal Display As Boolean)
        Dim mysqlconn As SqlConnection
        Dim SQLquery As String
        Dim command As SqlCommand
        Dim reader As SqlDataReader
        Dim mysconn As String
        Dim i As Integer
        Dim element As System.Collections.Generic.KeyValuePair(Of String, clsVessel)
        Dim Month As Integer

        ' Limits are reset to about a hundred years around now before reloading, and procGetDates
        ' narrows them again after the load.
        dtpFromTaskDate.Properties.MinValue = Date.Now.AddYears(-100)
        dtpFromTaskDate.Properties.MaxValue = Date.Now.AddYears(100)
        dtpToTaskDate.Properties.MinValue = Date.Now.AddYears(-100)
        dtpToTaskDate.Properties.MaxValue = Date.Now.AddYears(100)
        dtpToTaskDueDate.Properties.MinValue = Date.Now.AddYears(-100)
        dtpToTaskDueDate.Properties.MaxValue = Date.Now.AddYears(100)

        ' The shared list is emptied and then filled from every matching vessel in dictionary
        ' order; each vessel's tasks arrive newest task number first.
        TAListItems.Clear()

        For i = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
            element = frmZALVINIA.ZALVINIA.Vessels.ElementAt(i)
            If element.Value.VesselStatus.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then
                element = frmZALVINIA.ZALVINIA.Vessels.ElementAt(i)
                If element.Value.DatabaseConnectionString <> "" Then
                    element = frmZALVINIA.ZALVINIA.Vessels.ElementAt(i)
                    mysconn = element.Value.DatabaseConnectionString
                    SQLquery = "SELECT * " & _
                               "FROM TAHeaders " & _
                               "WHERE IsDeleted = 'False' " & _
                               "ORDER BY TaskNumber DESC"

                    mysqlconn = New SqlConnection(mysconn)
                    command = New SqlCommand(SQLquery, mysqlconn)
                    Try
                        mysqlconn.Open()
                        reader = command.ExecuteReader
                        While reader.Read = True
                            TAListItem = New clsTAListItem
                            With TAListItem
                                ' ItemStamp is the key later matched against the stored selection
                                ' to reselect a task after refresh.
                                .ItemStamp = reader("ItemStamp").ToString()
                                .Location = reader("Location").ToString()
                                .Clipping = reader("TAH_Clipping").ToString()
                                element = frmZALVINIA.ZALVINIA.Vessels.ElementAt(i)
                                .VesselName = element.Value.VesselName
                                element = frmZALVINIA.ZALVINIA.Vessels.ElementAt(i)
                                .VesselIMONo = element.Value.VesselIMONo
                                ' IsUrgent, IsPrivate and both dates are assigned straight from
                                ' the reader without a DBNull check, unlike the text fields, which
                                ' go through ToString.
                                .IsUrgent = reader("IsUrgent")
                                .IsPrivate = reader("IsPrivate")
                                .TANumber = reader("TaskNumber").ToString()
                                .Title = reader("Title").ToString()
                                .Status = reader("Status").ToString()
                                .DateCreated = reader("DateCreated")
                                .DateDue = reader("DateDue")
                                ' Duration counts the due day itself. Example: created at midnight
                                ' and due two days later at midnight gives a three-day span.
                                .Duration = .DateDue.AddDays(+1) - .DateCreated
                                .Description = reader("Description").ToString()

                                ' Statuses outside these five leave ProgressPercent unassigned
                                ' here; "In progress" and "Returned" both map to 50.
                                Select Case .Status
                                    Case "Project"
                                        .ProgressPercent = 0
                                    Case "In progress"
                                        .ProgressPercent = 50
                                    Case "Full executed"
                                        .ProgressPercent = 66
                                    Case "Returned"
                                        .ProgressPercent = 50
                                    Case "Completed"
                                        .ProgressPercent = 100
                                End Select

                                ' A task becomes overdue only once today is past its due date and
                                ' it is not Completed. The flag is only ever set True here, so a
                                ' new item otherwise keeps its default.
                                If (Date.Today > .DateDue And .Status <> "Completed") Then
                                    .IsOverdue = True
                                End If

                            End With

                            If TAListItem.IsPrivate = True Then
                                ' Private tasks are routed by the single character at position 10
                                ' of TaskNumber. Example: "3" gives Month 3, so the task is kept
                                ' only when DBSystem is "Ship", while "7" keeps it only for
                                ' "Office". A shorter or non-numeric number throws and ends
                                ' reading for that vessel through the Catch.
                                Month = CInt(TAListItem.TANumber.Substring(10, 1))
                                If Month < 5 Then
                                    If frmZALVINIA.ZALVINIA.DBSystem = "Ship" Then
                                        TAListItems.Add(TAListItem)
                                    End If
                                ElseIf Month >= 5 Then
                                    If frmZALVINIA.ZALVINIA.DBSystem = "Office" Then
                                        TAListItems.Add(TAListItem)
                                    End If
                                End If
                            Else
                                ' Non-private tasks are kept on every system.
                                TAListItems.Add(TAListItem)
                            End If

                        End While

                        reader.Close()
                        mysqlconn.Close()

                    Catch exc As Exception
                        mysqlconn.Close()
                        XtraMessageBox.Show(exc.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            End If
        Next

        ' Dates are fetched after the list is loaded, and the pickers are then set to the full
        ' span, so the initial filter covers every loaded task. The From due-date picker is left
        ' untouched.
        procGetDates()
        dtpFromTaskDate.DateTime = datInitialDateTime
        dtpToTaskDate.DateTime = datFinalDateTime
        dtpToTaskDueDate.DateTime = datFinalDueDateTime

        ClsTAListItemBindingSource.DataSource = TAListItems
        ' ResetBindings(True) tells bound controls that the list's structure may have changed, so
        ' the grid rereads it.
        ClsTAListItemBindingSource.ResetBindings(True)

        ' The Gantt chart gets its own binding source over the same list, so its position is
        ' tracked separately from the grid's.
        ClsTAListItemBindingSourceGantt.DataSource = TAListItems
        dbgTasks.DataSource = ClsTAListItemBindingSource
        dbgTasks.MainView.RefreshData()
        ganttTasks.DataSource = ClsTAListItemBindingSourceGantt
        ganttTasks.ScrollChartToDate(Date.Today)


        'SortOrder o grouping dipende dal DBSystem
        Select Case frmZALVINIA.ZALVINIA.DBSystem
            Case "Ship"
                ' This assumes the view already has at least one grouped column; the first group
                ' is sorted descending on ship systems and ascending on office systems.
                advgridvMainView.GroupedColumns(0).SortOrder = DevExpress.Data.ColumnSortOrder.Descending
            Case "Office"
                advgridvMainView.GroupedColumns(0).SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        End Select

        ' The task last selected in this frame is looked up by ItemStamp and made the current
        ' TAListItem. If it is not found, TAListItem stays as the last item read from the
        ' databases.
        If frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey <> "" Then
            For i = 0 To TAListItems.Count - 1
                If frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = TryCast(TAListItems(i), clsTAListItem).ItemStamp Then
                    TAListItem = TryCast(TAListItems(i), clsTAListItem)
                    Exit Sub
                End If
            Next
        End If
    End Sub

End Class
