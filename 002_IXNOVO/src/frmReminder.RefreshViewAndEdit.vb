Partial Public Class frmReminder
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Enabled state first follows whether a stamp is selected in each grid. The access checks that
    ''' follow only ever turn an enabled Edit control off, so access rights never enable an Edit
    ''' action while nothing is selected. View actions are not checked against access rights.
    ''' </summary>
    Private Sub procSetUpButtons()

        '.......Manage the Jobs Buttons:
        If SelectedJobItemStamp = "" Then
            cbtViewJob.Enabled = False
            cbtEditJob.Enabled = False
            popmnuJobs.Items.Item("EditJob").Enabled = False
            popmnuJobs.Items.Item("ViewJob").Enabled = False
        Else
            cbtViewJob.Enabled = True
            cbtEditJob.Enabled = True
            popmnuJobs.Items.Item("EditJob").Enabled = True
            popmnuJobs.Items.Item("ViewJob").Enabled = True
        End If

        '.......Manage the Job-Reports 'Buttons:
        If SelectedReportItemStamp = "" Then
            cbtViewReport.Enabled = False
            cbtEditReport.Enabled = False
            popmnuJobReports.Items.Item("EditJobReport").Enabled = False
            popmnuJobReports.Items.Item("ViewJobReport").Enabled = False
        Else
            cbtViewReport.Enabled = True
            cbtEditReport.Enabled = True
            popmnuJobReports.Items.Item("EditJobReport").Enabled = True
            popmnuJobReports.Items.Item("ViewJobReport").Enabled = True
        End If

        '.......Manage the Tasks Buttons:
        If SelectedTaskItemStamp = "" Then
            cbtEditTask.Enabled = False
            cbtViewTask.Enabled = False
            popmnuTasks.Items.Item("EditTask").Enabled = False
            popmnuTasks.Items.Item("ViewTask").Enabled = False
        Else
            cbtEditTask.Enabled = True
            cbtViewTask.Enabled = True
            popmnuTasks.Items.Item("EditTask").Enabled = True
            popmnuTasks.Items.Item("ViewTask").Enabled = True
        End If

        '.......Manage the Documents Buttons:
        If SelectedDocumentItemStamp = "" Then
            cbtEditDocument.Enabled = False
            cbtViewDocument.Enabled = False
            popmnuDocuments.Items.Item("EditDocument").Enabled = False
            popmnuDocuments.Items.Item("ViewDocument").Enabled = False
        Else
            cbtEditDocument.Enabled = True
            cbtViewDocument.Enabled = True
            popmnuDocuments.Items.Item("EditDocument").Enabled = True
            popmnuDocuments.Items.Item("ViewDocument").Enabled = True
        End If

        '.......Set the access rights for the operator:
        'JOBS
        If cbtEditJob.Enabled = True Then
            ' Buttons and popup menu entries are checked separately with the same arguments. Both
            ' must be kept in step when an action name changes.
            cbtEditJob.Enabled = GetAccessGranted("Reminder", "EditJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuJobs.Items("EditJob").Enabled Then
            popmnuJobs.Items("EditJob").Enabled = GetAccessGranted("Reminder", "EditJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        'JOBREPORTS
        If cbtEditReport.Enabled = True Then
            cbtEditReport.Enabled = GetAccessGranted("Reminder", "EditJobReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuJobReports.Items("EditJobReport").Enabled Then
            popmnuJobReports.Items("EditJobReport").Enabled = GetAccessGranted("Reminder", "EditJobReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

        'TASKS
        If cbtEditTask.Enabled = True Then
            cbtEditTask.Enabled = GetAccessGranted("Reminder", "EditTask", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuTasks.Items("EditTask").Enabled Then
            popmnuTasks.Items("EditTask").Enabled = GetAccessGranted("Reminder", "EditTask", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

        'DOCUMENTS
        If cbtEditDocument.Enabled = True Then
            cbtEditDocument.Enabled = GetAccessGranted("Reminder", "EditDocument", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If popmnuDocuments.Items("EditDocument").Enabled Then
            popmnuDocuments.Items("EditDocument").Enabled = GetAccessGranted("Reminder", "EditDocument", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
    End Sub

    ''' <summary>
    ''' SelectedJob is the ItemStamp to keep selected afterwards. The frame named "REMIND" plus the
    ''' vessel stamp must already hold a "gridJobs" key.
    ''' </summary>
    Public Sub RefreshDataJobs(ByVal SelectedJob As String, ByVal RefreshMode As String)
        Dim NDX As Integer

        ' "New" rebuilds the whole list, "Edit" reloads one item and "Delete" removes one. Any
        ' other mode leaves the list unchanged but still rebinds, reselects and resets the tab
        ' images.
        Select Case RefreshMode
            Case "New"
                '.....Refresh the Jobs List based on selection criteria:
                'Here we just replace the old Jobs List with the new Jobs List collection:
                JobsList = New clsMAJobList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
            Case "Edit"
                '.....Refresh the Jobs List based on selection criteria:
                'Here we just have to refresh the newly or edited Job:
                For NDX = 0 To JobsList.Count - 1
                    If JobsList.Item(NDX).ItemStamp = SelectedJob Then
                        ' Only the first job with this stamp is reloaded in place. If no job
                        ' matches, the list is left as it is.
                        JobsList.Item(NDX).LoadByItemStamp(JobsList.Item(NDX).ItemStamp)
                        Exit For
                    End If
                Next
            Case "Delete"
                '.....Refresh the Jobs List based on selection criteria:
                'Here we just have to remove the deleted Job:
                For NDX = 0 To JobsList.Count - 1
                    If JobsList.Item(NDX).ItemStamp = SelectedJob Then
                        JobsList.RemoveAt(NDX)
                        ' Clearing the stamp keeps the deleted job's stamp from being stored as
                        ' the selection in the frame and in the grid below.
                        SelectedJob = ""
                        ' Exit For is needed after RemoveAt. The loop bound was taken before the
                        ' removal, so going on would read past the shortened list. Only the first
                        ' job with this stamp is removed.
                        Exit For
                    End If
                Next
        End Select

        ' Rebinding is needed for "New", which replaces JobsList with a new object. For the other
        ' modes, RefreshData redraws the rows that were changed in place.
        Me.gridJobs.DataSource = JobsList
        Me.gridJobs.MainView.RefreshData()

        'Re-Select the Item:
        SelectedJobItemStamp = SelectedJob
        'Update the Item Selection key for the frame for the Jobs grid:
        frmZALVINIA.ZALVINIA.Frames(String.Concat("REMIND", Vessel.ItemStamp)).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp
        'Do the grid selection in any case
        RemoteSelectJob(SelectedJobItemStamp)

        'Set the Images in the Tabs:
        procSetTabImages()
    End Sub

    ''' <summary>
    ''' Focuses the row of the Jobs grid whose ItemStamp column shows SelectedJob, and stores it as
    ''' the current job stamp.
    ''' </summary>
    Public Sub RemoteSelectJob(ByVal SelectedJob As String)
        Dim localLocateByDisplayText As Integer = 0

        Dim localColumnItemStamp As DevExpress.XtraGrid.Columns.GridColumn = gviewMainViewJobs.Columns("ItemStamp")

        Try
            ' The stamp is set before the locate, so it is stored even if the locate throws.
            SelectedJobItemStamp = SelectedJob
            ' The search starts at row handle 0 and compares the displayed text of the ItemStamp
            ' column, so that column must exist in the view and display the stamp exactly as
            ' stored.
            localLocateByDisplayText = gviewMainViewJobs.LocateByDisplayText(
                0, localColumnItemStamp, SelectedJobItemStamp)
        Catch ex As Exception

        End Try

        ' LocateByDisplayText returns GridControl.InvalidRowHandle (Integer.MinValue) when no row
        ' shows this stamp, and then the focus is left where it is. If the call throws, the value
        ' stays 0 and row handle 0 is focused.
        If localLocateByDisplayText <> Integer.MinValue Then
            gviewMainViewJobs.FocusedRowHandle = localLocateByDisplayText
        End If
    End Sub

    ''' <summary>
    ''' Works like RefreshDataJobs, for the Tasks grid and the "gridTasks" frame key.
    ''' </summary>
    Public Sub RefreshDataTasks(ByVal SelectedTask As String, ByVal RefreshMode As String)
        Dim NDX As Integer

        Select Case RefreshMode
            ' The new list is built from the filter controls (overdue, today, planned, look-ahead
            ' value and date), so their current values decide what the grid shows.
            Case "New"
                '.....Refresh the Tasks List based on selection criteria:
                'Here we just replace the old Tasks List with the new Tasks List collection:
                TasksList = New clsTAHeaderList(chkOverdueJobs.Checked, chkTodayJobs.Checked, chkPlannedJobs.Checked, PlannedType, CInt(spinValueAhead.Value), dtpDateAhead.DateTime.Date, frmZALVINIA.ZALVINIA.User, Vessel)
            Case "Edit"
                '.....Refresh the Tasks List based on selection criteria:
                'Here we just have to refresh the newly or edited Task:
                For NDX = 0 To TasksList.Count - 1
                    If TasksList.Item(NDX).ItemStamp = SelectedTask Then
                        TasksList.Item(NDX).LoadByItemStamp(TasksList.Item(NDX).ItemStamp)
                        Exit For
                    End If
                Next
            Case "Delete"
                '.....Refresh the Tasks List based on selection criteria:
                'Here we just have to remove the deleted Task:
                For NDX = 0 To TasksList.Count - 1
                    If TasksList.Item(NDX).ItemStamp = SelectedTask Then
                        TasksList.RemoveAt(NDX)
                        SelectedTask = ""
                        Exit For
                    End If
                Next
        End Select

        '.....Associate the Tasks List with the Grid:
        Me.gridTasks.DataSource = TasksList
        Me.gridTasks.MainView.RefreshData()

        'Re-Select the Item:
        SelectedTaskItemStamp = SelectedTask
        'Update the Item Selection key for the frame for the Tasks grid:
        frmZALVINIA.ZALVINIA.Frames(String.Concat("REMIND", Vessel.ItemStamp)).ItemSelectedKeys("gridTasks").ItemKey = SelectedTaskItemStamp
        'Do the grid selection in any case
        RemoteSelectTask(SelectedTaskItemStamp)

        'Set the Images in the Tabs:
        procSetTabImages()
    End Sub
    ''' <summary>
    ''' Same as RemoteSelectJob, for the Tasks grid.
    ''' </summary>
    Public Sub RemoteSelectTask(ByVal SelectedTask As String)
        Dim localLocateByDisplayText As Integer = 0

        Dim localColumnItemStamp As DevExpress.XtraGrid.Columns.GridColumn = gviewMainViewTasks.Columns("ItemStamp")

        Try
            SelectedTaskItemStamp = SelectedTask
            localLocateByDisplayText = gviewMainViewTasks.LocateByDisplayText(
                0, localColumnItemStamp, SelectedTaskItemStamp)
        Catch ex As Exception

        End Try

        If localLocateByDisplayText <> Integer.MinValue Then
            gviewMainViewTasks.FocusedRowHandle = localLocateByDisplayText
        End If
    End Sub

    ''' <summary>
    ''' Works like RefreshDataJobs, for the Documents grid and the "gridDocuments" frame key.
    ''' </summary>
    Public Sub RefreshDataDocuments(ByVal SelectedDocument As String, ByVal RefreshMode As String)
        Dim NDX As Integer

        Select Case RefreshMode
            Case "New"
                '.....Refresh the Documents List based on selection criteria:
                'Here we just replace the old Documents List with the new Documents List collection:
                DocumentsList = New clsDocumentList(Vessel.DatabaseConnectionString, False)
            Case "Edit"
                '.....Refresh the Documents List based on selection criteria:
                'Here we just have to refresh the newly or edited Document:
                For NDX = 0 To DocumentsList.Count - 1
                    If DocumentsList.Item(NDX).ItemStamp = SelectedDocument Then
                        ' Documents reload through Load with the vessel database connection
                        ' string, not through LoadByItemStamp.
                        DocumentsList.Item(NDX).Load(DocumentsList.Item(NDX).ItemStamp, Vessel.DatabaseConnectionString)
                        Exit For
                    End If
                Next
            Case "Delete"
                '.....Refresh the Documents List based on selection criteria:
                'Here we just have to remove the deleted Document:
                For NDX = 0 To DocumentsList.Count - 1
                    If DocumentsList.Item(NDX).ItemStamp = SelectedDocument Then
                        DocumentsList.RemoveAt(NDX)
                        SelectedDocument = ""
                        Exit For
                    End If
                Next
        End Select

        '.....Associate the Documens List with the Grid:
        Me.gridDocuments.DataSource = DocumentsList
        Me.gridDocuments.MainView.RefreshData()

        'Re-Select the Item:
        SelectedDocumentItemStamp = SelectedDocument
        'Update the Item Selection key for the frame for the Documents grid:
        frmZALVINIA.ZALVINIA.Frames(String.Concat("REMIND", Vessel.ItemStamp)).ItemSelectedKeys("gridDocuments").ItemKey = SelectedDocumentItemStamp
        'Do the grid selection in any case
        RemoteSelectDocument(SelectedDocumentItemStamp)

        'Set the Images in the Tabs:
        procSetTabImages()
    End Sub
    ''' <summary>
    ''' Same as RemoteSelectJob, for the Documents grid.
    ''' </summary>
    Public Sub RemoteSelectDocument(ByVal SelectedDocument As String)
        Dim localLocateByDisplayText As Integer = 0

        Dim localColumnItemStamp As DevExpress.XtraGrid.Columns.GridColumn = gviewMainViewDocuments.Columns("ItemStamp")

        Try
            SelectedDocumentItemStamp = SelectedDocument
            localLocateByDisplayText = gviewMainViewDocuments.LocateByDisplayText(
                0, localColumnItemStamp, SelectedDocumentItemStamp)
        Catch ex As Exception

        End Try

        If localLocateByDisplayText <> Integer.MinValue Then
            gviewMainViewDocuments.FocusedRowHandle = localLocateByDisplayText
        End If
    End Sub

    ''' <summary>
    ''' Both arguments are ignored. Every call goes to GetDataReports whatever the mode.
    ''' </summary>
    Public Sub RefreshDataReports(ByVal SelectedReport As String, ByVal RefreshMode As String)
        GetDataReports()
    End Sub


    ''' <summary>
    ''' Gives the progress-cell colour for a job. Hour-based jobs ("H") are judged by PercentGone
    ''' against RunHoursAlert, and calendar jobs by DueDate, optionally with a due window before it.
    ''' </summary>
    Private Function funSetCellProgBarColourJob(ByVal JobReported As clsMAJob) As Color
        Dim SetColour As String = ""
        Dim ReportCellColour As Color
        Dim NewDayDue As Date = Today

#Disable Warning BC42016 ' Conversione implicita da "DateTime" a "Object".
        With JobReported
            If .PeriodType = "H" Then
                'How much time has gone since the last work on this item, expressed in %;
                If .PercentGone >= 0 And .PercentGone < .RunHoursAlert Then SetColour = "G"
                If .PercentGone >= .RunHoursAlert And .PercentGone <= 100 Then SetColour = "O"
                If .PercentGone > 100 Then SetColour = "R"
            Else
                ' Without a due window the colour changes only on the due day itself: green before
                ' it, orange on it, red after it. Equality with Date.Today holds only when DueDate
                ' carries no time part.
                If .IsDueWindow = False Then
                    'How much time is left before the Item shall be done, expressed in %:
                    If .DueDate > Date.Today Then SetColour = "G"
                    If .DueDate = Date.Today Then SetColour = "O"
                    If .DueDate < Date.Today Then SetColour = "R"
                Else
                    'Calculate the Due Date for the Yellow-to-Red period:
                    Select Case .DueWindowType
                        Case "D"
                            NewDayDue = .DueDate.AddDays(-.DueWindowValue)
                        Case "W"
                            NewDayDue = .DueDate.AddDays(-.DueWindowValue * 7)
                        Case "M"
                            NewDayDue = .DueDate.AddDays(-.DueWindowValue * 30)
                        Case "Y"
                            NewDayDue = .DueDate.AddDays(-.DueWindowValue * 365)
                    End Select

                    ' If DueWindowType matched no case above, NewDayDue is still Today. The job is
                    ' then orange until DueDate passes and is never green.
                    If Date.Today < NewDayDue Then SetColour = "G"
                    If Date.Today >= NewDayDue And Date.Today <= .DueDate Then SetColour = "O"
                    If Date.Today > .DueDate Then SetColour = "R"
                End If
            End If
        End With
#Enable Warning BC42016 ' Conversione implicita da "DateTime" a "Object".

        'Return the matching colour:
        Select Case SetColour
            Case "G"
                Return Color.Green
            Case "O"
                Return Color.Orange
            Case "R"
                Return Color.Red
        End Select

    End Function
    ''' <summary>
    ''' Gives the progress-cell colour for a task from its PercentGone alone.
    ''' </summary>
    Private Function funSetCellProgBarColourTask(ByVal TaskListItem As clsTAHeader) As Color
        Dim SetColour As String = ""

        With TaskListItem
            ' Tasks have no alert threshold. The cell is orange only when PercentGone is exactly
            ' 100, green below that and red above it. A negative value matches no band.
            If .PercentGone >= 0 And .PercentGone < 100 Then SetColour = "G"
            If .PercentGone = 100 Then SetColour = "O"
            If .PercentGone > 100 Then SetColour = "R"
        End With

        'Return the matching colour:
        Select Case SetColour
            Case "G"
                Return Color.Green
            Case "O"
                Return Color.Orange
            Case "R"
                Return Color.Red
        End Select
    End Function
    Private Function funSetCellProgBarColourDocument(ByVal DocumentListItem As clsDocument) As Color
        Dim SetColour As String = ""

        With DocumentListItem
            ' Same bands as funSetCellProgBarColourTask, applied to documents.
            If .PercentGone >= 0 And .PercentGone < 100 Then SetColour = "G"
            If .PercentGone = 100 Then SetColour = "O"
            If .PercentGone > 100 Then SetColour = "R"
        End With

        'Return the matching colour:
        Select Case SetColour
            Case "G"
                Return Color.Green
            Case "O"
                Return Color.Orange
            Case "R"
                Return Color.Red
        End Select
    End Function

    ''' <summary>
    ''' Opens the job dialog in View mode for the focused row, after saving its stamp as the
    ''' "gridJobs" key of this window's frame.
    ''' </summary>
    Private Sub procViewJob()
        Dim SelectedJobIndexRowNumber As Integer
        Dim LastOpen As Boolean = False

        'We need to isolate the selected Machinery Item at Focused row handle:
        SelectedJobIndexRowNumber = gviewMainViewJobs.GetFocusedDataSourceRowIndex()
        ' The data-source index addresses JobsList directly because the grid is bound to JobsList,
        ' so sorting the grid does not change which job it points to.
        If SelectedJobIndexRowNumber <> Integer.MinValue Then
            SelectedJobItemStamp = JobsList(SelectedJobIndexRowNumber).ItemStamp
        Else
            'In this case, we don't have a selected item and we should clear up the item number and the code stored in the Session variable (if any)
            SelectedJobItemStamp = ""
        End If

        'Memorize the Job currently selected in the session variable with the same key-name of the window that we are opening, or the window that has generated the event from which we may arrive here:
        frmZALVINIA.ZALVINIA.Frames(String.Concat("REMIND", Vessel.ItemStamp)).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp

        LastOpen = frmZALVINIA.ZALVINIA.ManageFrame("Open", String.Concat("JOBDLG", Vessel.ItemStamp), 2, "View")   'This is the standard in all the wondows which are not LOVs
        '....When this function is called, the system checks if the MDI Child window exist in the Frames collection, object of the frmZALVINIA.ZALVINIA class:
        '....1. We need the name of the window that currently is open to check if exist in the Frames collection and also to assign that name to the
        '      new frame object (window) that has to be addedd if this new window is opened. Don't use accents or any space with this name.
        '....2. The second option is the Operation to do on the Frames collection, in this case we want to OPEN the window, so if a window with the same
        '       name exist, it is not open for the second time. If no window with such key value exist, the window is created and the answer returned to us is True
        '....3. (OpeningMode). Possible values for this argument are available and described somewhere else in the code.
        '....4. (RequestMode). In this case we want to open the new window (if it not exists for Title=stAllWindowTitle). Other possible values
        '       for this argument are available and described somewhere else in the code.


        If LastOpen Then

            'Retrieve the selected Machinery Item from the Grid
            Dim CurrentItemToEdit As clsMAJob = New clsMAJob(SelectedJobItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
            ' A new clsMAJob is loaded from the stamp, so the dialog works on its own instance and
            ' not on the item held in JobsList.
            Dim TheView As New dlgJobNewEdit(CurrentItemToEdit, Vessel, "View", "Reminder")

            '....Then, we open the Dialog Box in VIEW mode:
            TheView.Show(Me)

            'Switch the focus back to the Jobs grid:
            gviewMainViewJobs.Focus()
        Else
            'In the case the window is no longer available (for example, we are asking to open the 4th window, but the maximum allowed number of subwindows is 3, then a messagge box warns us
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Same flow as procViewJob, with "Edit" passed to ManageFrame and to the dialog.
    ''' </summary>
    Private Sub procEditJob()
        Dim SelectedJobIndexRowNumber As Integer
        Dim LastOpen As Boolean = False

        'We need to isolate the selected Machinery Item at Focused row handle:
        SelectedJobIndexRowNumber = gviewMainViewJobs.GetFocusedDataSourceRowIndex()
        If SelectedJobIndexRowNumber <> Integer.MinValue Then
            SelectedJobItemStamp = JobsList(SelectedJobIndexRowNumber).ItemStamp
        Else
            'In this case, we don't have a selected item and we should clear up the item number and the code stored in the Session variable (if any)
            SelectedJobItemStamp = ""
        End If

        'Memorize the Job currently selected in the session variable with the same key-name of the window that we are opening, or the window that has generated the event from which we may arrive here:
        frmZALVINIA.ZALVINIA.Frames(String.Concat("REMIND", Vessel.ItemStamp)).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp

        LastOpen = frmZALVINIA.ZALVINIA.ManageFrame("Open", String.Concat("JOBDLG", Vessel.ItemStamp), 2, "Edit")   'This is the standard in all the wondows which are not LOVs
        '....When this function is called, the system checks if the MDI Child window exist in the Frames collection, object of the frmZALVINIA.ZALVINIA class:
        '....1. We need the name of the window that currently is open to check if exist in the Frames collection and also to assign that name to the
        '      new frame object (window) that has to be addedd if this new window is opened. Don't use accents or any space with this name.
        '....2. The second option is the Operation to do on the Frames collection, in this case we want to OPEN the window, so if a window with the same
        '       name exist, it is not open for the second time. If no window with such key value exist, the window is created and the answer returned to us is True
        '....3. (OpeningMode). Possible values for this argument are available and described somewhere else in the code.
        '....4. (RequestMode). In this case we want to open the new window (if it not exists for Title=stAllWindowTitle). Other possible values
        '       for this argument are available and described somewhere else in the code.


        If LastOpen Then

            'Retrieve the selected Machinery Item from the Grid
            Dim CurrentItemToEdit As clsMAJob = New clsMAJob(SelectedJobItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
            ' As in procViewJob, the dialog gets a freshly loaded job and is shown modelessly, so
            ' no refresh follows here.
            Dim TheDialogBox As New dlgJobNewEdit(CurrentItemToEdit, Vessel, "Edit", "Reminder")

            '....Then, we open the Edit Dialog Box in EDIT mode:
            TheDialogBox.Show(Me)

            'Switch the focus back to the Jobs grid:
            gviewMainViewJobs.Focus()
        Else
            'In the case the window is no longer available (for example, we are asking to open the 4th window, but the maximum allowed number of subwindows is 3, then a messagge box warns us
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Opens the task dialog in View mode for the focused row. procSetUpButtons keeps the View
    ''' actions disabled while no task stamp is selected.
    ''' </summary>
    Private Sub procViewTask()
        Dim SelectedTaskIndexRowNumber As Integer
        Dim LastOpen As Boolean = False
        'We need to isolate the selected Machinery Item at Focused row handle:
        SelectedTaskIndexRowNumber = gviewMainViewTasks.GetFocusedDataSourceRowIndex()

        If SelectedTaskIndexRowNumber <> Integer.MinValue Then
            SelectedTaskItemStamp = TasksList(SelectedTaskIndexRowNumber).ItemStamp
        Else
            'In this case, we don't have a selected item and we should clear up the item number and the code stored in the Session variable (if any)
            SelectedTaskItemStamp = ""
        End If

        'Memorize the Task currently selected in the session variable with the same key-name of the window that we are opening, or the window that has generated the event from which we may arrive here:
        frmZALVINIA.ZALVINIA.Frames(String.Concat("REMIND", Vessel.ItemStamp)).ItemSelectedKeys("gridTasks").ItemKey = SelectedTaskItemStamp

        ' Unlike the job dialog, the task dialog is shown modally below, so this method waits for
        ' it before checking for a refresh.
        LastOpen = frmZALVINIA.ZALVINIA.ManageFrame("Open", String.Concat("TADLG", Vessel.ItemStamp), 1, "View")   'This is the standard in all the wondows which are not LOVs

        ' The three grid keys for the task dialog are added only on its first instance and only
        ' while its key set is empty, so reopening the dialog does not add them a second time.
        If frmZALVINIA.ZALVINIA.Frames.Item(String.Concat("TADLG", Vessel.ItemStamp)).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames.Item(String.Concat("TADLG", Vessel.ItemStamp)).ItemSelectedKeys.Count = 0 Then

                'Add the selected Key for the Task Items Grid:
                frmZALVINIA.ZALVINIA.Frames(String.Concat("TADLG", Vessel.ItemStamp)).ItemSelectedKeys.Add("dbgTaskItems", New clsItemSelectedKey("dbgTaskItems", "", False))

                'Add the selected Key for the Task Enclosures Grid:
                frmZALVINIA.ZALVINIA.Frames(String.Concat("TADLG", Vessel.ItemStamp)).ItemSelectedKeys.Add("dbgTaskEnclosures", New clsItemSelectedKey("dbgTaskEnclosures", "", False))

                'Add the selected Key for the Task Documents Grid:
                frmZALVINIA.ZALVINIA.Frames(String.Concat("TADLG", Vessel.ItemStamp)).ItemSelectedKeys.Add("dbgTaskDocuments", New clsItemSelectedKey("dbgTaskDocuments", "", False))
            End If
        End If

        '....When this function is called, the system checks if the MDI Child window exist in the Frames collection, object of the frmZALVINIA.ZALVINIA class:
        '....1. We need the name of the window that currently is open to check if exist in the Frames collection and also to assign that name to the
        '      new frame object (window) that has to be addedd if this new window is opened. Don't use accents or any space with this name.
        '....2. The second option is the Operation to do on the Frames collection, in this case we want to OPEN the window, so if a window with the same
        '       name exist, it is not open for the second time. If no window with such key value exist, the window is created and the answer returned to us is True
        '....3. (OpeningMode). In this case, we want only to ensure that the same window is not opened for a second time, so we use this 1 value. Other
        '       possible values for this argument are available and described somewhere else in the code.
        '....4. (RequestMode). In this case we want to open the new window (if it not exists for Title=stAllWindowTitle). Other possible values
        '       for this argument are available and described somewhere else in the code.


        If LastOpen Then

            'Retrieve the selected Task from the Grid
            Dim CurrentItemToEdit As clsTAHeader = New clsTAHeader(Vessel, SelectedTaskItemStamp,
                                                                   Vessel.VesselPaths.VesselPathCollection(2).Path, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
            ' flagTaskEditedItemStamp is read back from the frame key written before ManageFrame,
            ' so that assignment has to stay ahead of this block.
            Dim TheDialogBox As New dlgTaskNewEdit With {
                    .flagOpenMode = "View",
                    .flagOpenFrom = "Reminder",   'This last parameter tells to the new window which window has called it.
                    .flagOwnerVesselPrefix = Vessel.VesselPrefix,
                    .flagVesselsConnectionString = Vessel.VesselsConnectionString,
                    .flagDatabaseConectionString = Vessel.DatabaseConnectionString,
                    .flagOwnerVesselItemStamp = Vessel.ItemStamp,
                    .flagOwnerVesselIMONo = Vessel.VesselIMONo,
                    .flagTaskEditedItemStamp = frmZALVINIA.ZALVINIA.Frames.Item(String.Concat("REMIND", Vessel.ItemStamp)).ItemSelectedKeys.Item("gridTasks").ItemKey,
                    .flagDocumentsPath = Vessel.VesselPaths.VesselPathCollection(2).Path
                }

            '....Creaiamo la nuova istanza della Dialog Box
            TheDialogBox.ShowDialog()

            ' ShowDialog is modal, so this check runs only after the task dialog has closed. The
            ' dialog is expected to leave MustRefresh and the ItemKey on the "gridTasks" entry of
            ' this window's frame.
            If frmZALVINIA.ZALVINIA.Frames.Item(String.Concat("REMIND", Vessel.ItemStamp)).ItemSelectedKeys.Item("gridTasks").MustRefresh Then
                ' "View" matches no case in RefreshDataTasks, so the task list is not reloaded.
                ' The grid is only rebound, the stored key reselected and the tab images reset.
                RefreshDataTasks(frmZALVINIA.ZALVINIA.Frames.Item(String.Concat("REMIND", Vessel.ItemStamp)).ItemSelectedKeys.Item("gridTasks").ItemKey, "View")
                procSetUpButtons()
            End If

            'Switch the focus back to the Tasks grid:
            gviewMainViewTasks.Focus()
        Else
            'In the case the window is no longer available (for example, we are asking to open the 4th window, but the maximum allowed number of subwindows is 3, then a messagge box warns us
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Same flow as procViewTask, except that "Edit" is passed to ManageFrame, to the dialog and to
    ''' the refresh.
    ''' </summary>
    Private Sub procEditTask()
        Dim SelectedTaskIndexRowNumber As Integer
        Dim LastOpen As Boolean = False

        'We need to isolate the selected Machinery Item at Focused row handle:
        SelectedTaskIndexRowNumber = gviewMainViewTasks.GetFocusedDataSourceRowIndex()

        If SelectedTaskIndexRowNumber <> Integer.MinValue Then
            SelectedTaskItemStamp = TasksList(SelectedTaskIndexRowNumber).ItemStamp
        Else
            'In this case, we don't have a selected item and we should clear up the item number and the code stored in the Session variable (if any)
            SelectedTaskItemStamp = ""
        End If

        'Memorize the Task currently selected in the session variable with the same key-name of the window that we are opening, or the window that has generated the event from which we may arrive here:
        frmZALVINIA.ZALVINIA.Frames(String.Concat("REMIND", Vessel.ItemStamp)).ItemSelectedKeys("gridTasks").ItemKey = SelectedTaskItemStamp

        LastOpen = frmZALVINIA.ZALVINIA.ManageFrame("Open", String.Concat("TADLG", Vessel.ItemStamp), 1, "Edit")   'This is the standard in all the wondows which are not LOVs

        If frmZALVINIA.ZALVINIA.Frames.Item(String.Concat("TADLG", Vessel.ItemStamp)).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames.Item(String.Concat("TADLG", Vessel.ItemStamp)).ItemSelectedKeys.Count = 0 Then

                'Add the selected Key for the Task Items Grid:
                frmZALVINIA.ZALVINIA.Frames(String.Concat("TADLG", Vessel.ItemStamp)).ItemSelectedKeys.Add("dbgTaskItems", New clsItemSelectedKey("dbgTaskItems", "", False))

                'Add the selected Key for the Task Enclosures Grid:
                frmZALVINIA.ZALVINIA.Frames(String.Concat("TADLG", Vessel.ItemStamp)).ItemSelectedKeys.Add("dbgTaskEnclosures", New clsItemSelectedKey("dbgTaskEnclosures", "", False))

                'Add the selected Key for the Task Documents Grid:
                frmZALVINIA.ZALVINIA.Frames(String.Concat("TADLG", Vessel.ItemStamp)).ItemSelectedKeys.Add("dbgTaskDocuments", New clsItemSelectedKey("dbgTaskDocuments", "", False))
            End If
        End If

        '....When this function is called, the system checks if the MDI Child window exist in the Frames collection, object of the frmZALVINIA.ZALVINIA class:
        '....1. We need the name of the window that currently is open to check if exist in the Frames collection and also to assign that name to the
        '      new frame object (window) that has to be addedd if this new window is opened. Don't use accents or any space with this name.
        '....2. The second option is the Operation to do on the Frames collection, in this case we want to OPEN the window, so if a window with the same
        '       name exist, it is not open for the second time. If no window with such key value exist, the window is created and the answer returned to us is True
        '....3. (OpeningMode). In this case, we want only to ensure that the same window is not opened for a second time, so we use this 1 value. Other
        '       possible values for this argument are available and described somewhere else in the code.
        '....4. (RequestMode). In this case we want to open the new window (if it not exists for Title=stAllWindowTitle). Other possible values
        '       for this argument are available and described somewhere else in the code.


        If LastOpen Then

            'Retrieve the selected Task from the Grid
            Dim CurrentItemToEdit As clsTAHeader = New clsTAHeader(Vessel, SelectedTaskItemStamp,
                                                                   Vessel.VesselPaths.VesselPathCollection(2).Path, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
            Dim TheDialogBox As New dlgTaskNewEdit With {
                .flagOpenMode = "Edit",
                    .flagOpenFrom = "Reminder",   'This last parameter tells to the new window which window has called it.
                    .flagOwnerVesselPrefix = Vessel.VesselPrefix,
                    .flagVesselsConnectionString = Vessel.VesselsConnectionString,
                    .flagDatabaseConectionString = Vessel.DatabaseConnectionString,
                    .flagOwnerVesselItemStamp = Vessel.ItemStamp,
                    .flagOwnerVesselIMONo = Vessel.VesselIMONo,
                    .flagTaskEditedItemStamp = frmZALVINIA.ZALVINIA.Frames.Item(String.Concat("REMIND", Vessel.ItemStamp)).ItemSelectedKeys.Item("gridTasks").ItemKey,
                    .flagDocumentsPath = Vessel.VesselPaths.VesselPathCollection(2).Path
                }

            '....Creaiamo la nuova istanza della Dialog Box
            TheDialogBox.ShowDialog()

            ' The same check after the dialog closes as in procViewTask, but "Edit" reloads the
            ' one task whose stamp the dialog left in the frame key.
            If frmZALVINIA.ZALVINIA.Frames.Item(String.Concat("REMIND", Vessel.ItemStamp)).ItemSelectedKeys.Item("gridTasks").MustRefresh Then
                RefreshDataTasks(frmZALVINIA.ZALVINIA.Frames.Item(String.Concat("REMIND", Vessel.ItemStamp)).ItemSelectedKeys.Item("gridTasks").ItemKey, "Edit")
                procSetUpButtons()
            End If

            'Switch the focus back to the Tasks grid:
            gviewMainViewTasks.Focus()
        Else
            'In the case the window is no longer available (for example, we are asking to open the 4th window, but the maximum allowed number of subwindows is 3, then a messagge box warns us
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

End Class
