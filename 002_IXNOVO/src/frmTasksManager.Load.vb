' Runs when the task manager form loads. It first rescales the fonts of the menu, group boxes,
' buttons, filter editors, labels, grid view and grid columns whenever the screen is not at 96
' DPI, then releases the Graphics object and calls GetFormSize. It then reloads the task data and,
' depending on flagOpenFrom, either resets the filter editors to the current user's defaults and
' filters on them, or only sets flagLastFilter to "All". flagLoadingData is True while each reload
' and filter step runs and is cleared once they finish. Finally it calls SetUpButtons with the key
' stored for dbgTasks under the "TasksManager" frame.
Imports System.Data.SqlClient
Imports DevExpress.XtraTab
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.Timers
Imports System.Security.Cryptography
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraExport.Helpers
Imports DevExpress.XtraEditors.Filtering.Templates
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraVerticalGrid
Partial Public Class frmTasksManager
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Handles MyBase.Load, so it runs once per form instance, before the form is first shown.
    ''' </summary>
    Private Sub frmTasksManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A Graphics created from the form is used only to read the horizontal DPI, and it is
        ' disposed once the scaling is done.
        Dim g = Me.CreateGraphics()
        ' At exactly 96 DPI no font is touched. Otherwise every listed font is rebuilt from its
        ' family at Size * 100 / DpiX points. For example, a 9-point font at 120 DPI becomes 9 *
        ' 100 / 120 = 7.5 points, and at 144 DPI it becomes 6.25 points. The two-argument Font
        ' constructor gives a regular style, so only the fonts built with FontStyle.Bold come out
        ' bold.
        If g.DpiX <> 96 Then
            ' The popup menu uses 96 rather than 100 as the factor, so at 120 DPI a 9-point menu
            ' font becomes 9 * 96 / 120 = 7.2 points.
            popmnuTasks.Font = New Font(popmnuTasks.Font.FontFamily, popmnuTasks.Font.Size * 96 / g.DpiX)
            gboxTaskCommands.Font = New Font(gboxTaskCommands.Font.FontFamily, gboxTaskCommands.Font.Size * 100 / g.DpiX)
            gboxSearch.Font = New Font(gboxSearch.Font.FontFamily, gboxSearch.Font.Size * 100 / g.DpiX)
            gboxTasksList.Font = New Font(gboxTasksList.Font.FontFamily, gboxTasksList.Font.Size * 100 / g.DpiX)
            cbtNewTask.Font = New Font(cbtNewTask.Font.FontFamily, cbtNewTask.Font.Size * 100 / g.DpiX)
            cbtEditTask.Font = New Font(cbtEditTask.Font.FontFamily, cbtEditTask.Font.Size * 100 / g.DpiX)
            cbtDeleteTask.Font = New Font(cbtDeleteTask.Font.FontFamily, cbtDeleteTask.Font.Size * 100 / g.DpiX)
            cbtSearchByTaskNumber.Font = New Font(cbtSearchByTaskNumber.Font.FontFamily, cbtSearchByTaskNumber.Font.Size * 100 / g.DpiX)
            cbtSearchByTaskTitle.Font = New Font(cbtSearchByTaskTitle.Font.FontFamily, cbtSearchByTaskTitle.Font.Size * 100 / g.DpiX)
            cbtSearchByTaskDescription.Font = New Font(cbtSearchByTaskDescription.Font.FontFamily, cbtSearchByTaskDescription.Font.Size * 100 / g.DpiX)
            cbtSearchByTaskTo.Font = New Font(cbtSearchByTaskTo.Font.FontFamily, cbtSearchByTaskTo.Font.Size * 100 / g.DpiX)
            cbtSearchByTaskStatus.Font = New Font(cbtSearchByTaskStatus.Font.FontFamily, cbtSearchByTaskStatus.Font.Size * 100 / g.DpiX)
            cbtSearchByTaskDate.Font = New Font(cbtSearchByTaskDate.Font.FontFamily, cbtSearchByTaskDate.Font.Size * 100 / g.DpiX)
            cbtSearchByTaskDueDate.Font = New Font(cbtSearchByTaskDueDate.Font.FontFamily, cbtSearchByTaskDueDate.Font.Size * 100 / g.DpiX)
            cbtSearchByTaskPriority.Font = New Font(cbtSearchByTaskPriority.Font.FontFamily, cbtSearchByTaskPriority.Font.Size * 100 / g.DpiX)
            cbtClearAllTasks.Font = New Font(cbtClearAllTasks.Font.FontFamily, cbtClearAllTasks.Font.Size * 100 / g.DpiX)
            ' cbtShowMyTasks is rebuilt bold, while cbtShowAllTasks is rebuilt in the regular
            ' style.
            cbtShowMyTasks.Font = New Font(cbtShowMyTasks.Font.FontFamily, cbtShowMyTasks.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            cbtShowAllTasks.Font = New Font(cbtShowAllTasks.Font.FontFamily, cbtShowAllTasks.Font.Size * 100 / g.DpiX)
            cbtSearchAllTasksCriteria.Font = New Font(cbtSearchAllTasksCriteria.Font.FontFamily, cbtSearchAllTasksCriteria.Font.Size * 100 / g.DpiX)
            cmbTaskTo.Font = New Font(cmbTaskTo.Font.FontFamily, cmbTaskTo.Font.Size * 100 / g.DpiX)
            cmbCreatedBy.Font = New Font(cmbCreatedBy.Font.FontFamily, cmbCreatedBy.Font.Size * 100 / g.DpiX)
            cmbTaskStatus.Font = New Font(cmbTaskStatus.Font.FontFamily, cmbTaskStatus.Font.Size * 100 / g.DpiX)
            cmbTaskPriority.Font = New Font(cmbTaskPriority.Font.FontFamily, cmbTaskPriority.Font.Size * 100 / g.DpiX)
            txtTaskDescription.Font = New Font(txtTaskDescription.Font.FontFamily, txtTaskDescription.Font.Size * 100 / g.DpiX)
            txtTaskNumber.Font = New Font(txtTaskNumber.Font.FontFamily, txtTaskNumber.Font.Size * 100 / g.DpiX)
            txtTaskTitle.Font = New Font(txtTaskTitle.Font.FontFamily, txtTaskTitle.Font.Size * 100 / g.DpiX)
            chkIsDueDate.Font = New Font(chkIsDueDate.Font.FontFamily, chkIsDueDate.Font.Size * 100 / g.DpiX)
            dtpFromTaskDate.Font = New Font(dtpFromTaskDate.Font.FontFamily, dtpFromTaskDate.Font.Size * 100 / g.DpiX)
            dtpToTaskDate.Font = New Font(dtpToTaskDate.Font.FontFamily, dtpToTaskDate.Font.Size * 100 / g.DpiX)
            dtpToTaskDueDate.Font = New Font(dtpToTaskDueDate.Font.FontFamily, dtpToTaskDueDate.Font.Size * 100 / g.DpiX)
            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / g.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / g.DpiX)
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / g.DpiX)
            LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / g.DpiX)
            LabelControl5.Font = New Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / g.DpiX)
            LabelControl6.Font = New Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100 / g.DpiX)
            LabelControl7.Font = New Font(LabelControl7.Font.FontFamily, LabelControl7.Font.Size * 100 / g.DpiX)
            LabelControl8.Font = New Font(LabelControl8.Font.FontFamily, LabelControl8.Font.Size * 100 / g.DpiX)
            LabelControl9.Font = New Font(LabelControl9.Font.FontFamily, LabelControl9.Font.Size * 100 / g.DpiX)
            dbgTasks.Font = New Font(dbgTasks.Font.FontFamily, dbgTasks.Font.Size * 100 / g.DpiX)
            ' The grid view's group panel, group button and group row appearances carry their own
            ' fonts, so they are scaled separately from dbgTasks itself.
            advgridvMainView.Appearance.GroupPanel.Font = New Font(advgridvMainView.Appearance.GroupPanel.Font.FontFamily, advgridvMainView.Appearance.GroupPanel.Font.Size * 100 / g.DpiX)
            advgridvMainView.Appearance.GroupButton.Font = New Font(advgridvMainView.Appearance.GroupButton.Font.FontFamily, advgridvMainView.Appearance.GroupButton.Font.Size * 100 / g.DpiX)
            advgridvMainView.Appearance.GroupRow.Font = New Font(advgridvMainView.Appearance.GroupRow.Font.FontFamily, advgridvMainView.Appearance.GroupRow.Font.Size * 100 / g.DpiX)
            ' Each column's header and cell appearances are rebuilt independently with the same
            ' factor, and colTANumber's cell font is also made bold.
            colLocation.AppearanceHeader.Font = New Font(colLocation.AppearanceHeader.Font.FontFamily, colLocation.AppearanceHeader.Font.Size * 100 / g.DpiX)
            colLocation.AppearanceCell.Font = New Font(colLocation.AppearanceCell.Font.FontFamily, colLocation.AppearanceCell.Font.Size * 100 / g.DpiX)
            colClipping.AppearanceHeader.Font = New Font(colClipping.AppearanceHeader.Font.FontFamily, colClipping.AppearanceHeader.Font.Size * 100 / g.DpiX)
            colClipping.AppearanceCell.Font = New Font(colClipping.AppearanceCell.Font.FontFamily, colClipping.AppearanceCell.Font.Size * 100 / g.DpiX)
            colVesselName.AppearanceHeader.Font = New Font(colVesselName.AppearanceHeader.Font.FontFamily, colVesselName.AppearanceHeader.Font.Size * 100 / g.DpiX)
            colVesselName.AppearanceCell.Font = New Font(colVesselName.AppearanceCell.Font.FontFamily, colVesselName.AppearanceCell.Font.Size * 100 / g.DpiX)
            colMyUrgent.AppearanceHeader.Font = New Font(colMyUrgent.AppearanceHeader.Font.FontFamily, colMyUrgent.AppearanceHeader.Font.Size * 100 / g.DpiX)
            colMyUrgent.AppearanceCell.Font = New Font(colMyUrgent.AppearanceCell.Font.FontFamily, colMyUrgent.AppearanceCell.Font.Size * 100 / g.DpiX)
            colTANumber.AppearanceHeader.Font = New Font(colTANumber.AppearanceHeader.Font.FontFamily, colTANumber.AppearanceHeader.Font.Size * 100 / g.DpiX)
            colTANumber.AppearanceCell.Font = New Font(colTANumber.AppearanceCell.Font.FontFamily, colTANumber.AppearanceCell.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            colTitle.AppearanceHeader.Font = New Font(colTitle.AppearanceHeader.Font.FontFamily, colTitle.AppearanceHeader.Font.Size * 100 / g.DpiX)
            colTitle.AppearanceCell.Font = New Font(colTitle.AppearanceCell.Font.FontFamily, colTitle.AppearanceCell.Font.Size * 100 / g.DpiX)
            colStatus.AppearanceHeader.Font = New Font(colStatus.AppearanceHeader.Font.FontFamily, colStatus.AppearanceHeader.Font.Size * 100 / g.DpiX)
            colStatus.AppearanceCell.Font = New Font(colStatus.AppearanceCell.Font.FontFamily, colStatus.AppearanceCell.Font.Size * 100 / g.DpiX)
            colDateCreated.AppearanceHeader.Font = New Font(colDateCreated.AppearanceHeader.Font.FontFamily, colDateCreated.AppearanceHeader.Font.Size * 100 / g.DpiX)
            colDateCreated.AppearanceCell.Font = New Font(colDateCreated.AppearanceCell.Font.FontFamily, colDateCreated.AppearanceCell.Font.Size * 100 / g.DpiX)
            colDateDue.AppearanceHeader.Font = New Font(colDateDue.AppearanceHeader.Font.FontFamily, colDateDue.AppearanceHeader.Font.Size * 100 / g.DpiX)
            colDateDue.AppearanceCell.Font = New Font(colDateDue.AppearanceCell.Font.FontFamily, colDateDue.AppearanceCell.Font.Size * 100 / g.DpiX)
        End If
        ' The Graphics object is released after the last DpiX read and before GetFormSize and the
        ' data reload.
        g.Dispose()
        GetFormSize(Me, False)
        ' flagOpenFrom picks how the list is first filtered. "AlertControl" and any unmatched
        ' value reset the filter editors, while "EventsManager" leaves them as they are.
        Select Case flagOpenFrom
            Case "AlertControl"
                ' flagLoadingData stays True from here until the filter is applied and is cleared
                ' at the end of the branch. If a call in between throws, it remains True.
                flagLoadingData = True
                procRefreshData(True)
                txtTaskNumber.Text = ""
                txtTaskTitle.Text = ""
                txtTaskDescription.Text = ""
                ' The assignee is the first two characters of the user's login, and a login
                ' shorter than two characters makes Substring throw ArgumentOutOfRangeException.
                cmbTaskTo.EditValue = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                cmbTaskStatus.Text = ""
                cmbTaskPriority.Text = "All"
                ' The date pickers take datInitialDateTime, datFinalDateTime and
                ' datFinalDueDateTime, and chkIsDueDate is checked.
                dtpFromTaskDate.DateTime = datInitialDateTime
                dtpToTaskDate.DateTime = datFinalDateTime
                chkIsDueDate.Checked = True
                dtpToTaskDueDate.DateTime = datFinalDueDateTime
                ' The filter is applied with literal arguments that repeat the values just written
                ' into the editors instead of reading them back. A change to one of the defaults
                ' above must therefore be made here too. The two-letter login is computed again
                ' rather than reused.
                procFilterBy("", "", "", frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2), "", "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "All", True)
                ' flagLastFilter is set only after procFilterBy has run, unlike the default
                ' branch, where it is set before ReFilter.
                flagLastFilter = "My"
                flagLoadingData = False
            Case "EventsManager"
                ' Only the refresh runs here. flagLastFilter is already "All" when procRefreshData
                ' is called, and the filter editors keep their current values.
                flagLastFilter = "All"
                flagLoadingData = True
                procRefreshData(True)
                flagLoadingData = False
            Case Else
                ' The defaults match the AlertControl branch, but the filter is applied through
                ' ReFilter rather than a direct procFilterBy call.
                flagLoadingData = True
                procRefreshData(True)
                txtTaskNumber.Text = ""
                txtTaskTitle.Text = ""
                txtTaskDescription.Text = ""
                cmbTaskTo.EditValue = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                cmbTaskStatus.Text = ""
                cmbTaskPriority.Text = "All"
                dtpFromTaskDate.DateTime = datInitialDateTime
                dtpToTaskDate.DateTime = datFinalDateTime
                chkIsDueDate.Checked = True
                dtpToTaskDueDate.DateTime = datFinalDueDateTime
                ' flagLastFilter is set before ReFilter is called, so it already reads "My" while
                ' ReFilter runs.
                flagLastFilter = "My"
                ReFilter()
                flagLoadingData = False
        End Select
        ' SetUpButtons runs after every branch, using the ItemKey held in
        ' ItemSelectedKeys("dbgTasks") of the "TasksManager" entry in frmZALVINIA.ZALVINIA.Frames.
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
    End Sub

End Class
