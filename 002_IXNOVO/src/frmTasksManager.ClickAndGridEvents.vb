' Handles the task manager form's searches, grid painting, grid selection and task commands. Each
' search button empties TAListItems and rebinds dbgTasks. It then calls procFilterBy with one
' criterion filled and the rest blank or default, clears the shared selected-task key under
' frmZALVINIA.ZALVINIA.Frames("TasksManager") and refreshes the buttons through SetUpButtons. That
' key is the shared selection state: FocusedRowChanged writes it from the focused row, while
' double click and procNewTask read it. flagLoadingData tells FocusedRowChanged whether a focus
' change comes from the user or from a reload.
Imports DevExpress.Utils
Imports DevExpress.XtraScheduler.Commands
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class frmTasksManager
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Buttons Click Events"
    ''' <summary>
    ''' Resets every filter field to its default: blank text, created dates from datInitialDateTime
    ''' to datFinalDateTime, priority All and due-date filtering on. It then runs procFilterBy with
    ''' the same defaults so the fields shown match the query. The list is emptied and rebound first
    ''' so the grid starts from an empty list before procFilterBy runs.
    ''' </summary>
    Private Sub cbtShowAllActiveTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtShowAllActiveTasks.Click
        TAListItems.Clear()
        dbgTasks.DataSource = TAListItems
        dbgTasks.MainView.RefreshData()
        txtTaskNumber.Text = ""
        txtTaskTitle.Text = ""
        txtTaskDescription.Text = ""
        cmbTaskTo.EditValue = ""
        cmbTaskStatus.Text = ""
        cmbTaskPriority.Text = "All"

        dtpFromTaskDate.DateTime = datInitialDateTime
        dtpToTaskDate.DateTime = datFinalDateTime

        chkIsDueDate.Checked = True

        dtpToTaskDueDate.DateTime = datFinalDueDateTime

        ' Argument order, as the search buttons use it: number, title, description, assignee,
        ' creator, status, created-from date, created-to date, due-by date, priority, due-date
        ' flag.
        procFilterBy("", "", "", "", "", "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "All", True)
        ' Clearing the key and passing it to SetUpButtons puts the buttons in their no-selection
        ' state, since the previous row may not be in the new list.
        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
        ' flagLastFilter stores a tag naming the search that produced the current list; each
        ' button writes its own tag.
        flagLastFilter = "Active"
    End Sub

    ''' <summary>
    ''' Same reset as the all-tasks button, but the assignee is the current user's code, taken as
    ''' the first two characters of the login, so the login must have at least two characters or
    ''' Substring throws.
    ''' </summary>
    Private Sub cbtShowMyTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtShowMyTasks.Click
        TAListItems.Clear()
        dbgTasks.DataSource = TAListItems
        dbgTasks.MainView.RefreshData()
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

        procFilterBy("", "", "", frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2), "", "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "All", True)
        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
        flagLastFilter = "My"
    End Sub

    ''' <summary>
    ''' Searches on task number alone: the other text slots are blank, the date bounds stay at their
    ''' defaults, priority is blank rather than All and the due-date flag is False. The title,
    ''' description, creator, assignee, status, created-date and priority searches below follow the
    ''' same pattern, each filling its own slot.
    ''' </summary>
    Private Sub cbtSearchByTaskNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSearchByTaskNumber.Click
        TAListItems.Clear()
        dbgTasks.DataSource = TAListItems
        dbgTasks.MainView.RefreshData()
        ' Unchecking the box keeps it in step with the False due-date flag passed below.
        chkIsDueDate.Checked = False
        procFilterBy(txtTaskNumber.Text, "", "", "", "", "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "", False)
        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
        flagLastFilter = "Number"
    End Sub

    Private Sub cbtSearchByTaskTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSearchByTaskTitle.Click
        TAListItems.Clear()
        dbgTasks.DataSource = TAListItems
        dbgTasks.MainView.RefreshData()
        chkIsDueDate.Checked = False
        procFilterBy("", txtTaskTitle.Text, "", "", "", "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "", False)
        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
        flagLastFilter = "Title"
    End Sub

    Private Sub cbtSearchByTaskDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSearchByTaskDescription.Click
        TAListItems.Clear()
        dbgTasks.DataSource = TAListItems
        dbgTasks.MainView.RefreshData()
        chkIsDueDate.Checked = False
        procFilterBy("", "", txtTaskDescription.Text, "", "", "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "", False)
        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
        flagLastFilter = "Description"
    End Sub

    Private Sub cbtSearchByCreatedBy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSearchByCreatedBy.Click
        TAListItems.Clear()
        dbgTasks.DataSource = TAListItems
        dbgTasks.MainView.RefreshData()
        chkIsDueDate.Checked = False
        ' ToString is called on EditValue directly, so a Nothing EditValue throws; a creator must
        ' be chosen before searching.
        procFilterBy("", "", "", "", cmbCreatedBy.EditValue.ToString, "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "", False)
        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
        flagLastFilter = "CreatedBy"
    End Sub

    Private Sub cbtSearchByTaskTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSearchByTaskTo.Click
        TAListItems.Clear()
        dbgTasks.DataSource = TAListItems
        dbgTasks.MainView.RefreshData()
        chkIsDueDate.Checked = False
        ' As with the creator search, a Nothing assignee EditValue makes ToString throw.
        procFilterBy("", "", "", cmbTaskTo.EditValue.ToString, "", "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "", False)
        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
        flagLastFilter = "To"
    End Sub

    Private Sub cbtSearchByTaskStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSearchByTaskStatus.Click
        TAListItems.Clear()
        dbgTasks.DataSource = TAListItems
        dbgTasks.MainView.RefreshData()
        chkIsDueDate.Checked = False
        procFilterBy("", "", "", "", "", cmbTaskStatus.Text, datInitialDateTime, datFinalDateTime, datFinalDueDateTime, "", False)
        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
        flagLastFilter = "Status"
    End Sub

    Private Sub cbtSearchByTaskDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSearchByTaskDate.Click
        TAListItems.Clear()
        dbgTasks.DataSource = TAListItems
        dbgTasks.MainView.RefreshData()
        chkIsDueDate.Checked = False
        ' Only this search passes the picker dates, cut to midnight with .Date so the picker's
        ' time does not narrow the range; for example 14:30 on a day becomes 00:00 of that day.
        procFilterBy("", "", "", "", "", "", dtpFromTaskDate.DateTime.Date, dtpToTaskDate.DateTime.Date, datFinalDueDateTime, "", False)
        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
        flagLastFilter = "DateCreated"
    End Sub

    ''' <summary>
    ''' Unlike the other searches this one leaves chkIsDueDate untouched;
    ''' chkIsDueDate_CheckedChanged disables this button when the box is unchecked. It passes the
    ''' due-date picker's date, cut to midnight, yet still sends False as the last argument.
    ''' </summary>
    Private Sub cbtSearchByTaskDueDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSearchByTaskDueDate.Click
        TAListItems.Clear()
        dbgTasks.DataSource = TAListItems
        dbgTasks.MainView.RefreshData()
        procFilterBy("", "", "", "", "", "", datInitialDateTime, datFinalDateTime, dtpToTaskDueDate.DateTime.Date, "", False)
        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
        flagLastFilter = "DateDue"
    End Sub

    Private Sub cbtSearchByTaskPriority_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSearchByTaskPriority.Click
        TAListItems.Clear()
        dbgTasks.DataSource = TAListItems
        dbgTasks.MainView.RefreshData()
        chkIsDueDate.Checked = False
        procFilterBy("", "", "", "", "", "", datInitialDateTime, datFinalDateTime, datFinalDueDateTime, cmbTaskPriority.Text, False)
        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = ""
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
        flagLastFilter = "Priority"
    End Sub

    ''' <summary>
    ''' Enables the due-date picker and its search button when the box is checked and disables both
    ''' when unchecked. sender must be a WinForms CheckBox, otherwise the CType cast throws.
    ''' </summary>
    Private Sub chkIsDueDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim trueload As Boolean
        Dim checkstate As Boolean

        trueload = True
        checkstate = CType(sender, System.Windows.Forms.CheckBox).Checked
        Select Case checkstate
            Case True
                Select Case trueload
                    Case True
                        dtpToTaskDueDate.Enabled = True
                        cbtSearchByTaskDueDate.Enabled = True
                End Select
            Case False
                dtpToTaskDueDate.Enabled = False
                cbtSearchByTaskDueDate.Enabled = False
        End Select
    End Sub
#End Region

#Region "Advanced GridView Events"
    ''' <summary>
    ''' Paints icons from imlIML over grid cells. For the unbound colMyUrgent column, image 0 goes
    ''' at the cell's top-left when the value is Urgent, the text CustomUnboundColumnData supplies.
    ''' For Status, each listed status gets its icon 73 pixels right of the cell's left edge;
    ''' Returned and Full executed share image 5, and other statuses get none. Every draw and the
    ''' whole handler swallow exceptions, so a missing image or a Nothing cell value leaves the cell
    ''' without an icon instead of stopping the paint.
    ''' </summary>
    Private Sub advgridvMainView_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles advgridvMainView.CustomDrawCell
        Try
            If e.Column.FieldName = "colMyUrgent" Then
                If e.CellValue.ToString = "Urgent" Then
                    Try
                        e.Graphics.DrawImage(imlIML.Images(0), e.Bounds.Location.X, e.Bounds.Location.Y)
                    Catch ex As Exception
                    End Try
                End If
            End If
            If e.Column.FieldName = "Status" Then
                Select Case e.CellValue.ToString
                    Case "Project"
                        Try
                            e.Graphics.DrawImage(imlIML.Images(3), e.Bounds.Location.X + 73, e.Bounds.Location.Y)
                        Catch ex As Exception
                        End Try
                    Case "In progress"
                        Try
                            e.Graphics.DrawImage(imlIML.Images(4), e.Bounds.Location.X + 73, e.Bounds.Location.Y)
                        Catch ex As Exception
                        End Try
                    Case "Returned"
                        Try
                            e.Graphics.DrawImage(imlIML.Images(5), e.Bounds.Location.X + 73, e.Bounds.Location.Y)
                        Catch ex As Exception
                        End Try
                    Case "Full executed"
                        Try
                            e.Graphics.DrawImage(imlIML.Images(5), e.Bounds.Location.X + 73, e.Bounds.Location.Y)
                        Catch ex As Exception
                        End Try
                    Case "Completed"
                        Try
                            e.Graphics.DrawImage(imlIML.Images(6), e.Bounds.Location.X + 73, e.Bounds.Location.Y)
                        Catch ex As Exception
                        End Try
                End Select
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Fonts cached across paint events so group rows do not build a new Font on every draw; each
    ''' is created once, from the font family of the first group row that needs it.
    ''' </summary>
    Private fGroupBoldFont As System.Drawing.Font
    Private fGroupClipFont As System.Drawing.Font

    ''' <summary>
    ''' Group rows whose value is Ship or Office get the cached 12-pixel bold font, dark blue text
    ''' and a light steel blue background. A group whose text starts with Clipping then gets the
    ''' 11-pixel regular font and dark blue text, overriding the font set above when both apply,
    ''' while its background is left as it was.
    ''' </summary>
    Private Sub advgridvMainView_CustomDrawGroupRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectCustomDrawEventArgs) Handles advgridvMainView.CustomDrawGroupRow
        Dim gInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridGroupRowInfo = TryCast(e.Info, DevExpress.XtraGrid.Views.Grid.ViewInfo.GridGroupRowInfo)
        Dim fBold As System.Drawing.Font

        Select Case Convert.ToString(gInfo.EditValue)
            Case "Ship"
                If fGroupBoldFont Is Nothing Then fGroupBoldFont = New System.Drawing.Font(e.Appearance.Font.FontFamily, 12, FontStyle.Bold, GraphicsUnit.Pixel)
                fBold = fGroupBoldFont
                e.Appearance.Font = fBold
                e.Appearance.ForeColor = Color.DarkBlue
                e.Appearance.BackColor = Color.LightSteelBlue
            Case "Office"
                If fGroupBoldFont Is Nothing Then fGroupBoldFont = New System.Drawing.Font(e.Appearance.Font.FontFamily, 12, FontStyle.Bold, GraphicsUnit.Pixel)
                fBold = fGroupBoldFont
                e.Appearance.Font = fBold
                e.Appearance.ForeColor = Color.DarkBlue
                e.Appearance.BackColor = Color.LightSteelBlue
        End Select

        If gInfo.GroupText.StartsWith("Clipping") Then
            If fGroupClipFont Is Nothing Then fGroupClipFont = New System.Drawing.Font(e.Appearance.Font.FontFamily, 11, FontStyle.Regular, GraphicsUnit.Pixel)
            fBold = fGroupClipFont
            e.Appearance.Font = fBold
            e.Appearance.ForeColor = Color.DarkBlue
        End If
    End Sub

    ''' <summary>
    ''' Fills the unbound colMyUrgent column from IsUrgent on the item at the row's source index, so
    ''' the value follows the data rather than the visible order. Only reads are answered; writes to
    ''' the column are ignored. The result, Urgent or an empty string, is what CustomDrawCell tests.
    ''' </summary>
    Private Sub advgridvMainView_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles advgridvMainView.CustomUnboundColumnData
        If (e.Column.FieldName = "colMyUrgent" And e.IsGetData = True) Then
            If CType(TAListItems(e.ListSourceRowIndex), clsTAListItem).IsUrgent Then
                e.Value = "Urgent"
            Else
                e.Value = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double click edits the selected task when the Edit button is enabled and only views it
    ''' otherwise, so it follows the button state SetUpButtons set; with an empty selected key
    ''' nothing happens.
    ''' </summary>
    Private Sub advgridvMainView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles advgridvMainView.DoubleClick
        If cbtEditTask.Enabled Then
            If frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey <> "" Then
                procEditTask()
            End If
        Else
            If frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey <> "" Then
                procViewTask()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the shared selected key in step with the grid. When flagLoadingData is False the
    ''' change came from the user: any orange remote-selection highlight is cleared and the key is
    ''' rebuilt from the focused row. While data is loading only a remote selection
    ''' (flagIsRemoteSelect) is acted on: the row turns orange and the item holding the existing key
    ''' is looked up, leaving the key unchanged.
    ''' </summary>
    Private Sub advgridvMainView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles advgridvMainView.FocusedRowChanged
        If flagLoadingData = False Then
            advgridvMainView.Appearance.FocusedRow.Reset()
            flagIsRemoteSelect = False
            ' The key is cleared first, so a group row (negative handle) or a failed lookup leaves
            ' no task selected.
            frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = ""
            If e.FocusedRowHandle >= 0 Then
                Try
                    ' GetFocusedDataSourceRowIndex maps the view row to its index in TAListItems,
                    ' which differs from the row handle once the grid is sorted or grouped.
                    TAListItem = TryCast(TAListItems.Item(advgridvMainView.GetFocusedDataSourceRowIndex()), clsTAListItem)
                    frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = TAListItem.ItemStamp
                    ' Mirrors the grid selection in the Gantt view.
                    RemoteSelectItemGantt(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
                Catch ex As Exception
                End Try
            End If
            SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
        Else
            If flagIsRemoteSelect = True Then
                advgridvMainView.Appearance.FocusedRow.BackColor = Color.Orange
                If e.FocusedRowHandle >= 0 Then
                    ' Linear search by ItemStamp; the first match stops the loop. If no item has
                    ' the key, TAListItem keeps its previous value and the Gantt is not updated.
                    For i As Integer = 0 To TAListItems.Count - 1
                        If TryCast(TAListItems(i), clsTAListItem).ItemStamp = frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey Then
                            TAListItem = TryCast(TAListItems.Item(i), clsTAListItem)
                            RemoteSelectItemGantt(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
                            Exit For
                        End If
                    Next
                End If
                SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
            Else
                advgridvMainView.Appearance.FocusedRow.Reset()
            End If
        End If
    End Sub
#End Region

#Region "Menu Click Events"
    ''' <summary>
    ''' Toolbar buttons and menu items call the same procedures, so both paths behave alike.
    ''' </summary>
    Private Sub cbtNewTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNewTask.Click
        procNewTask()
    End Sub

    Private Sub NewTask_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewTask.Click
        procNewTask()
    End Sub

    Private Sub cbtEditTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEditTask.Click
        procEditTask()
    End Sub

    Private Sub EditTask_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditTask.Click
        procEditTask()
    End Sub

    Private Sub cbtDeleteTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDeleteTask.Click
        procDeleteTask()
    End Sub

    Private Sub DeleteTask_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteTask.Click
        procDeleteTask()
    End Sub

    Private Sub ViewTask_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewTask.Click
        procViewTask()
    End Sub
#End Region

    ''' <summary>
    ''' Opens the new-task dialog when ManageFrame allows another TADLGSerie window, otherwise shows
    ''' an information message.
    ''' </summary>
    Private Sub procNewTask()
        Dim frameOpened As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "TADLGSerie", 1, "New")

        ' With one open instance and no keys yet, the frame gets empty selection keys for the
        ' dialog's three grids; the Count check keeps them from being added twice.
        If frmZALVINIA.ZALVINIA.Frames("TADLGSerie").OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys.Add("dbgTaskItems", New modCls.clsItemSelectedKey("dbgTaskItems", "", False))
            frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys.Add("dbgTaskEnclosures", New modCls.clsItemSelectedKey("dbgTaskEnclosures", "", False))
            frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys.Add("dbgTaskDocuments", New modCls.clsItemSelectedKey("dbgTaskDocuments", "", False))
        End If

        If frameOpened Then
            Dim dlgFrom As dlgTaskNewEdit

            dlgFrom = New dlgTaskNewEdit
            dlgFrom.flagEditSerie = True
            dlgFrom.flagOpenMode = "New"

            dlgFrom.flagOpenFrom = "TasksManager"

            dlgFrom.flagOwnerVesselPrefix = ""
            dlgFrom.flagVesselsConnectionString = frmZALVINIA.ZALVINIA.VesselsConnectionString
            dlgFrom.flagDatabaseConectionString = ""
            dlgFrom.flagOwnerVesselItemStamp = ""
            dlgFrom.flagOwnerVesselIMONo = ""

            ' The documents path comes from the first vessel whose DBSystem equals the
            ' application's, using entry 2 of its path collection. With no vessels it is blank,
            ' and if none match it keeps the dialog's own default.
            If frmZALVINIA.ZALVINIA.Vessels.Count = 0 Then
                dlgFrom.flagDocumentsPath = ""
            Else
                For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then
                        dlgFrom.flagDocumentsPath = frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselPaths.VesselPathCollection(2).Path
                        Exit For
                    End If
                Next i
            End If

            ' The dialog is modal, so the refresh check below runs only after it closes.
            dlgFrom.ShowDialog(Me)

            ' MustRefresh requests a reload. flagLoadingData is held True around ReFilter so
            ' FocusedRowChanged does not clear the selected key while the grid refills; the key
            ' then reselects the row and sets up the buttons.
            If frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").MustRefresh = True Then
                flagLoadingData = True
                ReFilter()
                flagLoadingData = False
                RemoteSelectItemGrid(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
                SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
            End If
            ' Focus returns to the grid whether or not a reload happened.
            advgridvMainView.Focus()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
End Class
