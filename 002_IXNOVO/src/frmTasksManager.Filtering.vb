' Loads task headers from each matching vessel database into one list, filtered by the criteria
' the user picks, and then shows that list in both the grid and the Gantt chart. ReFilter replays
' the last filter named in flagLastFilter, and the search buttons call procFilterBy directly.
' After each load, procFilterBy sets TAListItem back to the item whose ItemStamp matches the saved
' "dbgTasks" selection key. SetUpButtons reads TAListItem and that same key to enable edit and
' delete, then narrows each enabled command through GetAccessGranted. The remote select methods
' move the grid or chart focus to an item found by its ItemStamp.
Imports System.IO
Imports EvvotraFTP.net
Imports EvvotraZIP.NET
Imports Microsoft.Win32
Imports System.Xml.Serialization
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports Newtonsoft.Json
Imports IXNOVO.myHandlers
Imports Newtonsoft.Json.Linq
Imports DevExpress.XtraEditors

Partial Public Class frmTasksManager
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds one SELECT from the non-empty criteria and runs it against every vessel database of
    ''' the current DB system, adding rows to TAListItems. Empty strings mean "no condition".
    ''' IsActiveOnly replaces the status criterion with the four open statuses. The creation date
    ''' range always applies, and the due date range applies only when chkIsDueDate is checked.
    ''' </summary>
    Private Sub procFilterBy(ByVal NumberTask As String, ByVal TitleTask As String,
                                  ByVal DescriptionTask As String, ByVal ToTask As String, ByVal CreatedBy As String, ByVal StatusTask As String,
                                  ByVal InitialDateTask As Date, ByVal FinalDateTask As Date, ByVal DueDateTask As Date, ByVal Priority As String, Optional ByVal IsActiveOnly As Boolean = False)


        Dim ConditionTrue As Boolean = True
        ' Ends with WHERE, so a first condition must always follow. Every clause after it starts
        ' with " AND".
        Dim MainSelectString As String = "SELECT * FROM TAHeaders WHERE"

        Dim NumberTaskConditionString As String = ""
        Dim TitleTaskConditionString As String = ""
        Dim DescriptionTaskConditionString As String = ""
        Dim ToTaskConditionString As String = ""
        Dim CreatedByConditionString As String = ""
        Dim StatusTaskConditionString As String = ""
        Dim IsDueDateConditionString As String = ""
        Dim PriorityTaskConditionString As String = ""
        Dim InitialDateTaskConditionString As String = ""
        Dim IsDeletedConditionString As String = ""
        ' CreateSubKey opens the key, or creates it if it is missing. A missing value reads as
        ' False, which hides deleted tasks.
        regKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\View")

        regvalTADisplayDeletedTA = CBool(regKey.GetValue("TADisplayDeletedTA", False))
        regKey.Close()

        ' Rows from all qualifying vessels pile up in this one list, so it is emptied once, before
        ' the loop.
        TAListItems.Clear()
        For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1

            Dim myVessel As KeyValuePair(Of String, clsVessel) = frmZALVINIA.ZALVINIA.Vessels.ElementAt(i)

            ' Only vessels whose status names the same DB system as the running program, and which
            ' have a connection string, are queried.
            If myVessel.Value.VesselStatus.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then

                If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString <> "" Then
                    Dim DBConString As String = frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString

                    '...Connect to the database
                    Dim SQLcon As New SqlClient.SqlConnection(DBConString)
                    '....Add the joint clauses 

                    Dim cmdSelect As String = MainSelectString

                    ' With no number, the condition " TaskNumber >= ''" still gives the WHERE a
                    ' first term for the AND clauses to follow. With a number, LIKE matches it
                    ' anywhere in TaskNumber, because the value gets % on both sides.
                    Select Case NumberTask.Length
                        Case 0 '...no condition
                            NumberTaskConditionString = " TaskNumber >= ''"
                        Case Is > 0 '....with condition
                            NumberTaskConditionString = " TaskNumber LIKE @NumberTask"
                    End Select


                    Select Case TitleTask.Length
                        Case 0 '...no condition
                            TitleTaskConditionString = ""
                        Case Is > 0 '....with condition
                            TitleTaskConditionString = " AND Title LIKE @TitleTask"
                    End Select

                    Select Case DescriptionTask.Length
                        Case 0 '...no condition
                            DescriptionTaskConditionString = ""
                        Case Is > 0 '....with condition
                            DescriptionTaskConditionString = " AND Description LIKE @DescriptionTask"
                    End Select

                    Select Case ToTask.Length
                        Case 0 '...no condition
                            ToTaskConditionString = ""
                        Case Is > 0 '....with condition
                            ToTaskConditionString = " AND Involved LIKE @ToTask"
                    End Select

                    Select Case CreatedBy.Length
                        Case 0 '...no condition
                            CreatedByConditionString = ""
                        Case Is > 0 '....with condition
                            ' Unlike the text fields, the creator is matched exactly, with no
                            ' wildcards.
                            CreatedByConditionString = " AND OwnerPosition=@OwnerPosition"
                    End Select

                    Select Case IsActiveOnly
                        Case True
                            ' Active-only ignores StatusTask and keeps only these four statuses.
                            ' "Completed" is not among them.
                            StatusTaskConditionString = " AND (Status='Project' OR Status='In progress' OR Status='Full executed' OR Status='Returned')"
                        Case False
                            Select Case StatusTask.Length
                                Case 0 '...no condition
                                    StatusTaskConditionString = ""
                                Case Is > 0 '....with condition
                                    StatusTaskConditionString = " AND Status=@StatusTask"
                            End Select
                    End Select

                    '................................. TA Status
                    Select Case regvalTADisplayDeletedTA
                        Case True
                            IsDeletedConditionString = ""
                        Case False
                            ' Unless the registry setting asks to show deleted tasks, only rows
                            ' with IsDeleted '0' are returned.
                            IsDeletedConditionString = " AND IsDeleted = '0'"
                    End Select

                    Select Case chkIsDueDate.Checked                                            '......Due date Condition
                        Case True
                            ' The lower bound comes from the form field datInitialDueDateTime, not
                            ' from a parameter of this method. The upper bound is DueDateTask as
                            ' passed, with its time kept.
                            IsDueDateConditionString = " AND DateDue BETWEEN @InitialDueDateTime AND @DueDateTask"
                        Case False
                            IsDueDateConditionString = ""
                    End Select

                    Select Case Priority.Length
                        Case 0 '...no condition
                            PriorityTaskConditionString = ""
                        Case Is > 0 '....with condition
                            ' Any other non-empty priority text adds no clause, just as "All"
                            ' does.
                            Select Case Priority
                                Case "All"
                                    PriorityTaskConditionString = ""
                                Case "Urgent"
                                    PriorityTaskConditionString = " AND IsUrgent = 'True'"
                                Case "Not urgent"
                                    PriorityTaskConditionString = " AND IsUrgent = 'False'"
                            End Select

                    End Select

                    ' Drops the time of day so both creation bounds fall at midnight; the final
                    ' bound is the next midnight and is excluded, so the whole final day counts.
                    InitialDateTask = InitialDateTask.Add(-InitialDateTask.TimeOfDay)
                    FinalDateTask = FinalDateTask.Add(-FinalDateTask.TimeOfDay).AddDays(1)
                    ' ORDER BY is carried by this clause, so it must stay last in the
                    ' concatenation below.
                    InitialDateTaskConditionString = " AND DateCreated >= @InitialDateTask AND DateCreated < @FinalDateTask ORDER BY TaskNumber DESC"
                    cmdSelect = cmdSelect + NumberTaskConditionString + TitleTaskConditionString + DescriptionTaskConditionString + ToTaskConditionString + CreatedByConditionString + StatusTaskConditionString + IsDueDateConditionString + PriorityTaskConditionString + IsDeletedConditionString + InitialDateTaskConditionString
                    Dim cmdSQL As New SqlClient.SqlCommand(cmdSelect, SQLcon)

                    ' Every parameter is added whether or not its placeholder made it into
                    ' cmdSelect. The % wrapping turns each text criterion into a "contains" match.
                    cmdSQL.Parameters.AddWithValue("@NumberTask", "%" & NumberTask & "%")
                    cmdSQL.Parameters.AddWithValue("@TitleTask", "%" & TitleTask & "%")
                    cmdSQL.Parameters.AddWithValue("@DescriptionTask", "%" & DescriptionTask & "%")
                    cmdSQL.Parameters.AddWithValue("@ToTask", "%" & ToTask & "%")
                    cmdSQL.Parameters.AddWithValue("@OwnerPosition", CreatedBy)
                    cmdSQL.Parameters.AddWithValue("@StatusTask", StatusTask)
                    ' The due date parameters are added even when chkIsDueDate is unchecked and
                    ' the SQL has no placeholder for them.
                    cmdSQL.Parameters.AddWithValue("@InitialDueDateTime", datInitialDueDateTime)
                    cmdSQL.Parameters.AddWithValue("@DueDateTask", DueDateTask)
                    cmdSQL.Parameters.AddWithValue("@InitialDateTask", InitialDateTask)
                    cmdSQL.Parameters.AddWithValue("@FinalDateTask", FinalDateTask)

                    Try

                        Dim readerTAHeader As SqlClient.SqlDataReader
                        SQLcon.Open()                                                       '...open DB
                        readerTAHeader = cmdSQL.ExecuteReader()
                        While readerTAHeader.Read
                            TAListItem = New clsTAListItem
                            With TAListItem
                                .ItemStamp = readerTAHeader("ItemStamp").ToString
                                .Location = readerTAHeader("Location").ToString
                                .Clipping = readerTAHeader("TAH_Clipping").ToString
                                ' Vessel name and IMO number come from the in-memory vessel being
                                ' looped over, not from the row.
                                .VesselName = frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselName
                                .VesselIMONo = frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselIMONo
                                .IsUrgent = CBool(readerTAHeader("IsUrgent"))
                                .IsPrivate = CBool(readerTAHeader("IsPrivate"))
                                .TANumber = readerTAHeader("TaskNumber").ToString
                                .Title = readerTAHeader("Title").ToString
                                .Status = readerTAHeader("Status").ToString
                                .DateCreated = CDate(readerTAHeader("DateCreated"))
                                .DateDue = CDate(readerTAHeader("DateDue"))
                                ' Counts the whole due day. For example, a task created at 08:00
                                ' and due at midnight two days later gets 2 days + 1 day − 8
                                ' hours, which is 2 days 16 hours.
                                .Duration = (.DateDue).AddDays(1) - .DateCreated
                                .Description = readerTAHeader("Description").ToString
                                ' Statuses other than these five leave ProgressPercent as
                                ' clsTAListItem sets it.
                                Select Case .Status
                                    Case "Project" : .ProgressPercent = 0
                                    Case "In progress" : .ProgressPercent = 50
                                    Case "Full executed" : .ProgressPercent = 66
                                    Case "Returned" : .ProgressPercent = 50
                                    Case "Completed" : .ProgressPercent = 100
                                End Select
                                ' Today is at midnight, so a task due today at midnight is not
                                ' overdue until tomorrow. The flag is only ever set, never
                                ' cleared, here.
                                If DateTime.Today > .DateDue Then .IsOverdue = True
                            End With

                            If TAListItem.IsPrivate Then
                                ' The digit at index 10 of the task number decides where a private
                                ' task is listed: below 5 only on a Ship system, 5 or above only
                                ' on an Office system. A number shorter than eleven characters, or
                                ' a non-digit there, throws. The Catch then reports it and stops
                                ' reading that vessel, and rows already added stay in the list.
                                Select Case CInt(TAListItem.TANumber.Substring(10, 1))
                                    Case Is < 5
                                        If frmZALVINIA.ZALVINIA.DBSystem = "Ship" Then
                                            TAListItems.Add(TAListItem)
                                        End If
                                    Case Is >= 5
                                        If frmZALVINIA.ZALVINIA.DBSystem = "Office" Then
                                            TAListItems.Add(TAListItem)
                                        End If
                                End Select

                            Else
                                TAListItems.Add(TAListItem)
                            End If
                        End While

                        readerTAHeader.Close()
                        SQLcon.Close()

                    Catch ex As Exception
                        SQLcon.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End Try
                End If
            End If
        Next

        ' The grid and the Gantt chart get separate binding sources over the same list, so both
        ' show the same items.
        ClsTAListItemBindingSource.DataSource = TAListItems

        ClsTAListItemBindingSource.ResetBindings(True)

        ClsTAListItemBindingSourceGantt.DataSource = TAListItems
        dbgTasks.DataSource = ClsTAListItemBindingSource

        dbgTasks.MainView.RefreshData()

        ganttTasks.DataSource = ClsTAListItemBindingSourceGantt
        ganttTasks.RefreshDataSource()
        ganttTasks.ScrollChartToDate(Date.Today)

        Select Case frmZALVINIA.ZALVINIA.DBSystem
            Case "Ship"
                ' Assumes the main view has at least one grouped column. A Ship system sorts that
                ' group newest first, and an Office system sorts it oldest first.
                advgridvMainView.GroupedColumns(0).SortOrder = DevExpress.Data.ColumnSortOrder.Descending
            Case "Office"
                advgridvMainView.GroupedColumns(0).SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        End Select

        ' Puts TAListItem back on the remembered selection. If that stamp is not in the new list,
        ' TAListItem stays on the last row read in the loop, or on its earlier value if no row was
        ' read.
        If frmZALVINIA.ZALVINIA.Frames.Item("TasksManager").ItemSelectedKeys.Item("dbgTasks").ItemKey <> "" Then
            For i As Integer = 0 To TAListItems.Count - 1
                If frmZALVINIA.ZALVINIA.Frames.Item("TasksManager").ItemSelectedKeys.Item("dbgTasks").ItemKey = TryCast(TAListItems.Item(i), clsTAListItem).ItemStamp Then
                    TAListItem = TryCast(TAListItems.Item(i), clsTAListItem)
                    Exit For
                End If
            Next
        End If
    End Sub

#Region "ClickEvents"

    ''' <summary>
    ''' Reruns the filter last recorded in flagLastFilter. Each single-field branch passes only its
    ''' own control's value and uses the stored date fields for the other date bounds. Unknown flags
    ''' and "Refresh" reload through procRefreshData(True).
    ''' </summary>
    Public Sub ReFilter()
        ' Runs before any branch reads datInitialDateTime, datFinalDateTime or
        ' datFinalDueDateTime.
        procGetDates()

        Select Case flagLastFilter
            Case "Refresh"
                procRefreshData(True)
            Case "Number"
                procFilterBy(txtTaskNumber.Text, "", "", "", "", "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "", False)
                flagLastFilter = "Number"
            Case "Title"
                procFilterBy("", txtTaskTitle.Text, "", "", "", "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "", False)
                flagLastFilter = "Title"
            Case "Description"
                procFilterBy("", "", txtTaskDescription.Text, "", "", "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "", False)
                flagLastFilter = "Description"
            Case "To"
                ' EditValue must not be Nothing here, since ToString is called on it.
                procFilterBy("", "", "", cmbTaskTo.EditValue.ToString, "", "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "", False)
                flagLastFilter = "To"
            Case "CreatedBy"
                ' Besides the creator, this branch also passes the current "To" combo value as a
                ' criterion.
                procFilterBy("", "", "", cmbTaskTo.EditValue.ToString, cmbCreatedBy.EditValue.ToString, "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "", False)
                flagLastFilter = "CreatedBy"
            Case "Status"
                procFilterBy("", "", "", "", "", cmbTaskStatus.Text, datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "", False)
                flagLastFilter = "Status"
            Case "DateCreated"
                procFilterBy("", "", "", "", "", "", dtpFromTaskDate.DateTime.Date, dtpToTaskDate.DateTime.Date, datFinalDueDateTime, "", False)
                flagLastFilter = "DateCreated"
            Case "DateDue"
                procFilterBy("", "", "", "", "", "", datInitialDateTime, datFinalDateTime, dtpToTaskDueDate.DateTime.Date, "", False)
                flagLastFilter = "DateDue"
            Case "Priority"
                procFilterBy("", "", "", "", "", "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, cmbTaskPriority.Text, False)
                flagLastFilter = "Priority"
            Case "All"
                procFilterBy(txtTaskNumber.Text, txtTaskTitle.Text, txtTaskDescription.Text, cmbTaskTo.EditValue.ToString, cmbCreatedBy.EditValue.ToString, cmbTaskStatus.Text, dtpFromTaskDate.DateTime.Date, dtpToTaskDate.DateTime.Date, dtpToTaskDueDate.DateTime.Date, cmbTaskPriority.Text, False)
                flagLastFilter = "All"

            Case "My"
                ' Filters on the first two characters of the login, matched anywhere in Involved,
                ' with active statuses only. A login shorter than two characters makes Substring
                ' throw.
                procFilterBy("", "", "", frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2), "", "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "All", True)
                flagLastFilter = "My"

            Case "Active"
                procFilterBy("", "", "", "", "", "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "All", True)
                flagLastFilter = "Active"

            Case Else
                procRefreshData(True)
        End Select
    End Sub

    ''' <summary>
    ''' Moves grid focus to the row whose ItemStamp column shows SelectedItemStamp, and expands all
    ''' groups so that row is visible.
    ''' </summary>
    Public Sub RemoteSelectItemGrid(ByVal SelectedItemStamp As String)

        Dim RowIndex As Integer = 0

        Dim ColumnItemStamp As GridColumn = advgridvMainView.Columns("ItemStamp")

        Try
            ' Searches from row 0. A miss returns Integer.MinValue, which the check below skips.
            ' If the call throws, RowIndex keeps 0 and row handle 0 is focused.
            RowIndex = advgridvMainView.LocateByDisplayText(0, ColumnItemStamp, SelectedItemStamp)
        Catch ex As Exception
        End Try

        If RowIndex <> Integer.MinValue Then
            advgridvMainView.FocusedRowHandle = RowIndex
            advgridvMainView.ExpandAllGroups()
        End If
    End Sub

    ''' <summary>
    ''' Scans only the chart's top-level nodes. The chart scrolls to the creation date of the form's
    ''' TAListItem, not of the node just found.
    ''' </summary>
    Public Sub RemoteSelectItemGantt(ByVal SelectedItemStamp As String)
        For i As Integer = 0 To ganttTasks.Nodes.Count - 1
            If ganttTasks.Nodes.ElementAt(i).Item("ItemStamp").ToString = SelectedItemStamp Then
                ganttTasks.FocusedNode = ganttTasks.Nodes.ElementAt(i)
                ganttTasks.ScrollChartToDate(TAListItem.DateCreated)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Both combos share one position list, with an "Administrator" entry (prefix "AD") inserted at
    ''' the top. With no connection string, the existing data sources are left alone.
    ''' </summary>
    Private Sub procRefreshCmbPositions()
        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then
            Dim cmbPositions As New clsPositionList(frmZALVINIA.ZALVINIA.VesselsConnectionString)
            Dim objPositionADMIN As New clsPosition
            objPositionADMIN.PositionPolish = "Administrator"
            objPositionADMIN.PositionEnglish = "Administrator"
            objPositionADMIN.Prefix = "AD"
            cmbPositions.Insert(0, objPositionADMIN)
            cmbTaskTo.Properties.DataSource = cmbPositions
            cmbCreatedBy.Properties.DataSource = cmbPositions
        End If
    End Sub

    ''' <summary>
    ''' An empty SelectedItem leaves only "New" enabled. Otherwise the task header is loaded from
    ''' the stored "dbgTasks" key on the vessel that TAListItem names. Edit and delete are then
    ''' decided from that header's location, status and positions. Last, every enabled command is
    ''' checked against the user's access level.
    ''' </summary>
    Public Sub SetUpButtons(ByVal SelectedItem As String)
        Dim VesselTAH As New clsVessel(New clsVesselPathCollection)
        If SelectedItem = "" Then
            cbtEditTask.Enabled = False
            cbtDeleteTask.Enabled = False
            cbtNewTask.Enabled = True
            popmnuTasks.Items("NewTask").Enabled = True
            popmnuTasks.Items("EditTask").Enabled = False
            popmnuTasks.Items("DeleteTask").Enabled = False
            popmnuTasks.Items("ViewTask").Enabled = False
        Else
            cbtNewTask.Enabled = True
            popmnuTasks.Items("NewTask").Enabled = True

            VesselTAH.LoadByIMONumber(TAListItem.VesselIMONo)
            Dim MyItemStamp As String = frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys.Item("dbgTasks").ItemKey
            ' Path index 2 of the vessel's path collection is passed as the header's path. The
            ' stamp comes from the stored selection key, not from SelectedItem.
            Dim MyTaskHeader As New clsTAHeader(VesselTAH, MyItemStamp, VesselTAH.VesselPaths.VesselPathCollection(2).Path, VesselTAH.DatabaseConnectionString, VesselTAH.VesselsConnectionString)

            ' If the loaded header is not the selected item, edit state is left as it was before
            ' this call.
            If MyTaskHeader.ItemStamp = SelectedItem Then
                ' Only tasks located on this DB system can be edited. While in "Project", the
                ' owner position must also equal the opener position. Any other status can be
                ' edited.
                If MyTaskHeader.Location = frmZALVINIA.ZALVINIA.DBSystem Then
                    If MyTaskHeader.Status = "Project" Then
                        If MyTaskHeader.OwnerPosition = MyTaskHeader.OpenerPosition Then
                            cbtEditTask.Enabled = True
                            popmnuTasks.Items("EditTask").Enabled = True
                        Else
                            cbtEditTask.Enabled = False
                            popmnuTasks.Items("EditTask").Enabled = False
                        End If
                    Else
                        cbtEditTask.Enabled = True
                        popmnuTasks.Items("EditTask").Enabled = True
                    End If
                Else
                    cbtEditTask.Enabled = False
                    popmnuTasks.Items("EditTask").Enabled = False
                End If
            End If

            '.....to delete a Task should be the same User who created it
            If MyTaskHeader.OwnerPosition = MyTaskHeader.OpenerPosition Then
                cbtDeleteTask.Enabled = True
                popmnuTasks.Items("DeleteTask").Enabled = True
            Else
                cbtDeleteTask.Enabled = False
                popmnuTasks.Items("DeleteTask").Enabled = False
            End If
            ' "View" is enabled for any selection and is not passed through GetAccessGranted
            ' below.
            popmnuTasks.Items("ViewTask").Enabled = True

        End If
        ' Access checks can only switch a command off. A command already disabled by the rules
        ' above stays disabled.
        If cbtNewTask.Enabled Then cbtNewTask.Enabled = GetAccessGranted("TasksManager", "cbtNewTask", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If cbtEditTask.Enabled Then cbtEditTask.Enabled = GetAccessGranted("TasksManager", "cbtEditTask", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If cbtDeleteTask.Enabled Then cbtDeleteTask.Enabled = GetAccessGranted("TasksManager", "cbtDeleteTask", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuTasks.Items("NewTask").Enabled Then popmnuTasks.Items("NewTask").Enabled = GetAccessGranted("TasksManager", "NewTask", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuTasks.Items("EditTask").Enabled Then popmnuTasks.Items("EditTask").Enabled = GetAccessGranted("TasksManager", "EditTask", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuTasks.Items("DeleteTask").Enabled Then popmnuTasks.Items("DeleteTask").Enabled = GetAccessGranted("TasksManager", "DeleteTask", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)


    End Sub

    ''' <summary>
    ''' Empties the list and binds the grid and chart straight to it, bypassing the binding sources.
    ''' Clearing the stored key and calling SetUpButtons with it leaves only "New" enabled.
    ''' flagLastFilter is not changed.
    ''' </summary>
    Private Sub cbtClearAllTasks_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtClearAllTasks.Click
        TAListItems.Clear()
        ganttTasks.DataSource = TAListItems
        dbgTasks.DataSource = TAListItems
        dbgTasks.MainView.RefreshData()
        frmZALVINIA.ZALVINIA.Frames.Item("TasksManager").ItemSelectedKeys.Item("dbgTasks").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item("TasksManager").ItemSelectedKeys.Item("dbgTasks").ItemKey)
    End Sub

    ''' <summary>
    ''' Reloads everything through procRefreshData(True) after emptying the grid, then drops the
    ''' selection. flagLastFilter is not changed here.
    ''' </summary>
    Private Sub cbtShowAllTasks_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtShowAllTasks.Click
        TAListItems.Clear()
        dbgTasks.DataSource = TAListItems
        dbgTasks.MainView.RefreshData()
        procRefreshData(True)
        frmZALVINIA.ZALVINIA.Frames.Item("TasksManager").ItemSelectedKeys.Item("dbgTasks").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item("TasksManager").ItemSelectedKeys.Item("dbgTasks").ItemKey)
    End Sub

    ''' <summary>
    ''' Runs the filter with every control's current value, then records "All" so that ReFilter
    ''' repeats this same search.
    ''' </summary>
    Private Sub cbtSearchAllTasksCriteria_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtSearchAllTasksCriteria.Click
        TAListItems.Clear()

        dbgTasks.DataSource = TAListItems
        dbgTasks.MainView.RefreshData()

        procFilterBy(txtTaskNumber.Text, txtTaskTitle.Text, txtTaskDescription.Text, cmbTaskTo.EditValue.ToString, cmbCreatedBy.EditValue.ToString, cmbTaskStatus.Text, dtpFromTaskDate.DateTime.Date, dtpToTaskDate.DateTime.Date, dtpToTaskDueDate.DateTime.Date, cmbTaskPriority.Text, False)
        ' The key is cleared only after procFilterBy, so TAListItem was already set back to the
        ' old selection during that call.
        frmZALVINIA.ZALVINIA.Frames.Item("TasksManager").ItemSelectedKeys.Item("dbgTasks").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item("TasksManager").ItemSelectedKeys.Item("dbgTasks").ItemKey)
        flagLastFilter = "All"
    End Sub

#End Region
End Class
