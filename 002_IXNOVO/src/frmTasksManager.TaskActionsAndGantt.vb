' Implements the task list's edit, delete and view actions, the grid cell-click popup and the
' Gantt chart's colouring and selection sync. The methods share two pieces of state: TAListItem,
' the current row object, and the ItemKey of the "dbgTasks" selected key in the "TasksManager"
' frame. The grid click and Gantt focus handlers write both of them, and the proc methods read
' them to load the owning vessel by IMO number and open dlgTaskNewEdit. Each open is first
' approved by ManageFrame; after the modal dialog closes, a set MustRefresh flag triggers
' ReFilter, a remote reselect of the row by key, and SetUpButtons. flagLoadingData marks
' programmatic reloads so that grid and splitter events fired during them are not treated as user
' actions.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting
Imports System.IO
Imports System.Xml.Serialization
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports EvvotraFTP
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGantt.Services

Partial Public Class frmTasksManager
    Inherits DevExpress.XtraEditors.XtraForm

#Region "getOpen/EditsFrom"

    ''' <summary>
    ''' Opens the selected task for editing. A task with a non-empty Clipping first shows
    ''' dlgTaskEditMode, and the flags read after it closes decide whether one task or the series is
    ''' edited. The dialog's frame name is "TADLGSerie" for a series and "TADLG" plus the vessel
    ''' ItemStamp otherwise, so ManageFrame limits open dialogs per vessel or for series separately.
    ''' </summary>
    Private Sub procEditTask()
        Dim continueFlag As Boolean = False
        Dim myCurrentVessel As New clsVessel(New clsVesselPathCollection)
        myCurrentVessel.LoadByIMONumber(TAListItem.VesselIMONo)
        ' Clipping marks a task that belongs to a series; an empty string means a standalone task
        ' and skips the mode dialog.
        If TAListItem.Clipping <> "" Then
            Dim myOpen As New dlgTaskEditMode
            myOpen.flagEditSerieClippingName = TAListItem.Clipping
            myOpen.flagTaskStatus = TAListItem.Status
            myOpen.Owner = Me
            myOpen.ShowDialog()
            ' If flagEditSerieSent is not set once the mode dialog closes, nothing opens and no
            ' message is shown.
            If flagEditSerieSent Then
                Select Case flagEditSerie
                    Case True
                        continueFlag = frmZALVINIA.ZALVINIA.ManageFrame("Open", "TADLGSerie", 1, "New")
                    Case Else
                        continueFlag = frmZALVINIA.ZALVINIA.ManageFrame("Open", "TADLG" & myCurrentVessel.ItemStamp, 1, "New")
                End Select

                ' A False result from ManageFrame means the frame refused another instance, which
                ' leads to the "Can't open more windows." message.
                If continueFlag Then
                    Dim frmTAD As New dlgTaskNewEdit
                    Select Case flagEditSerie
                        Case True
                            ' Registers empty selected keys for the dialog's three child grids,
                            ' but only on the first open instance of a frame that has no keys yet,
                            ' so the keys are added once per frame.
                            If frmZALVINIA.ZALVINIA.Frames("TADLGSerie").OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys.Count = 0 Then
                                frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys.Add("dbgTaskItems", New IXNOVO.modCls.clsItemSelectedKey("dbgTaskItems", "", False))
                                frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys.Add("dbgTaskEnclosures", New IXNOVO.modCls.clsItemSelectedKey("dbgTaskEnclosures", "", False))
                                frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys.Add("dbgTaskDocuments", New IXNOVO.modCls.clsItemSelectedKey("dbgTaskDocuments", "", False))
                            End If
                            frmTAD.Owner = Me
                            ' Only this branch passes the series flag and the clipping name, so
                            ' the dialog receives them only when editing a series.
                            frmTAD.flagEditSerie = True
                            frmTAD.flagEditSerieClippingName = TAListItem.Clipping
                            frmTAD.flagOpenMode = "Edit"
                            frmTAD.flagOpenFrom = "TasksManager"
                            frmTAD.flagOwnerVesselPrefix = myCurrentVessel.VesselPrefix
                            frmTAD.flagVesselsConnectionString = myCurrentVessel.VesselsConnectionString
                            frmTAD.flagDatabaseConectionString = myCurrentVessel.DatabaseConnectionString
                            frmTAD.flagOwnerVesselItemStamp = myCurrentVessel.ItemStamp
                            frmTAD.flagOwnerVesselIMONo = myCurrentVessel.VesselIMONo
                            ' The task to edit is identified by the frame's selected key rather
                            ' than by TAListItem; the click and focus handlers keep the two in
                            ' step.
                            frmTAD.flagTaskEditedItemStamp = frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey
                            ' The same VesselPathCollection entry is passed as the documents path
                            ' in every open here and in the delete header.
                            frmTAD.flagDocumentsPath = myCurrentVessel.VesselPaths.VesselPathCollection(2).Path
                        Case Else

                            If frmZALVINIA.ZALVINIA.Frames("TADLG" & myCurrentVessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("TADLG" & myCurrentVessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                                frmZALVINIA.ZALVINIA.Frames("TADLG" & myCurrentVessel.ItemStamp).ItemSelectedKeys.Add("dbgTaskItems", New IXNOVO.modCls.clsItemSelectedKey("dbgTaskItems", "", False))
                                frmZALVINIA.ZALVINIA.Frames("TADLG" & myCurrentVessel.ItemStamp).ItemSelectedKeys.Add("dbgTaskEnclosures", New IXNOVO.modCls.clsItemSelectedKey("dbgTaskEnclosures", "", False))
                                frmZALVINIA.ZALVINIA.Frames("TADLG" & myCurrentVessel.ItemStamp).ItemSelectedKeys.Add("dbgTaskDocuments", New IXNOVO.modCls.clsItemSelectedKey("dbgTaskDocuments", "", False))
                            End If

                            frmTAD.Owner = Me
                            frmTAD.flagOpenMode = "Edit"
                            frmTAD.flagOpenFrom = "TasksManager"
                            frmTAD.flagOwnerVesselPrefix = myCurrentVessel.VesselPrefix
                            frmTAD.flagVesselsConnectionString = myCurrentVessel.VesselsConnectionString
                            frmTAD.flagDatabaseConectionString = myCurrentVessel.DatabaseConnectionString
                            frmTAD.flagOwnerVesselItemStamp = myCurrentVessel.ItemStamp
                            frmTAD.flagOwnerVesselIMONo = myCurrentVessel.VesselIMONo
                            frmTAD.flagTaskEditedItemStamp = frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey
                            frmTAD.flagDocumentsPath = myCurrentVessel.VesselPaths.VesselPathCollection(2).Path
                    End Select
                    ' ShowDialog blocks, so the refresh check below runs only after the edit
                    ' dialog has closed.
                    frmTAD.ShowDialog() ' Owner Me

                    ' ReFilter reloads the list, and RemoteSelectItemGrid then puts the focus back
                    ' on the edited row by its key, because the reload would otherwise lose it.
                    If frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").MustRefresh Then
                        ReFilter()

                        advgridvMainView.RefreshData()
                        '' Remote select on grid
                        RemoteSelectItemGrid(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
                        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
                    End If
                    advgridvMainView.Focus()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Else
            ' Non-series path. The frame name still depends on the current value of flagEditSerie,
            ' which this branch does not set.
            Select Case flagEditSerie
                Case True
                    continueFlag = frmZALVINIA.ZALVINIA.ManageFrame("Open", "TADLGSerie", 1, "New")
                Case Else
                    continueFlag = frmZALVINIA.ZALVINIA.ManageFrame("Open", "TADLG" & myCurrentVessel.ItemStamp, 1, "New")
            End Select

            If continueFlag Then
                Dim frmTAD As New dlgTaskNewEdit

                ' Registers the child grid keys on the vessel frame, whichever frame name
                ' ManageFrame was given above.
                If frmZALVINIA.ZALVINIA.Frames("TADLG" & myCurrentVessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("TADLG" & myCurrentVessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                    frmZALVINIA.ZALVINIA.Frames("TADLG" & myCurrentVessel.ItemStamp).ItemSelectedKeys.Add("dbgTaskItems", New IXNOVO.modCls.clsItemSelectedKey("dbgTaskItems", "", False))
                    frmZALVINIA.ZALVINIA.Frames("TADLG" & myCurrentVessel.ItemStamp).ItemSelectedKeys.Add("dbgTaskEnclosures", New IXNOVO.modCls.clsItemSelectedKey("dbgTaskEnclosures", "", False))
                    frmZALVINIA.ZALVINIA.Frames("TADLG" & myCurrentVessel.ItemStamp).ItemSelectedKeys.Add("dbgTaskDocuments", New IXNOVO.modCls.clsItemSelectedKey("dbgTaskDocuments", "", False))
                End If

                frmTAD.flagOpenMode = "Edit"
                frmTAD.flagOpenFrom = "TasksManager"
                frmTAD.flagOwnerVesselPrefix = myCurrentVessel.VesselPrefix
                frmTAD.flagVesselsConnectionString = myCurrentVessel.VesselsConnectionString
                frmTAD.flagDatabaseConectionString = myCurrentVessel.DatabaseConnectionString
                frmTAD.flagOwnerVesselItemStamp = myCurrentVessel.ItemStamp
                frmTAD.flagOwnerVesselIMONo = myCurrentVessel.VesselIMONo
                frmTAD.flagTaskEditedItemStamp = frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey
                frmTAD.flagDocumentsPath = myCurrentVessel.VesselPaths.VesselPathCollection(2).Path
                ' The owner is passed to ShowDialog here instead of being set through the Owner
                ' property.
                frmTAD.ShowDialog(Me) ' Owner Me

                If frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").MustRefresh Then
                    ReFilter()
                    '' Remote select on grid
                    RemoteSelectItemGrid(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
                    SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
                End If
                ' Focus returns to the grid control itself; the series path above focuses the view
                ' instead.
                dbgTasks.Focus()
            Else
                XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Soft-deletes the selected task after confirmation. It sets IsDeleted on a header loaded by
    ''' the selected key and saves the header through Update. A return value of 1 counts as success;
    ''' any other value reports "Task not deleted."
    ''' </summary>
    Private Sub procDeleteTask()
        Dim myCurrentVessel As New clsVessel(New clsVesselPathCollection)
        myCurrentVessel.LoadByIMONumber(TAListItem.VesselIMONo)
        ' Answering No also shows "Task not deleted." so both non-deleting outcomes look the same
        ' to the user.
        If XtraMessageBox.Show("Delete selected Task ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim mySelectedKey As String = frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey
            Dim myTAHeader As New clsTAHeader(myCurrentVessel, mySelectedKey, myCurrentVessel.VesselPaths.VesselPathCollection(2).Path,
                                              myCurrentVessel.DatabaseConnectionString, myCurrentVessel.VesselsConnectionString)
            myTAHeader.IsDeleted = True
            If myTAHeader.Update(frmZALVINIA.ZALVINIA.DBSystem, True, "") = 1 Then
                ' The key is cleared before the reload so that SetUpButtons afterwards sees no
                ' selection.
                frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = ""
                ' ReFilter runs with flagLoadingData raised so that RowCellClick, firing during
                ' the reload, takes its non-user path and does not pick a row.
                flagLoadingData = True
                ReFilter()
                flagLoadingData = False
                SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
            Else
                XtraMessageBox.Show("Task not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Else
            XtraMessageBox.Show("Task not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected task read-only in dlgTaskNewEdit, always on the vessel's "TADLG" frame
    ''' and never as a series. Child grid keys are registered before continueFlag is checked.
    ''' </summary>
    Private Sub procViewTask()

        Dim myCurrentVessel As New clsVessel(New clsVesselPathCollection)
        myCurrentVessel.LoadByIMONumber(TAListItem.VesselIMONo)
        Dim continueFlag As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "TADLG" & myCurrentVessel.ItemStamp, 1, "New")

        If frmZALVINIA.ZALVINIA.Frames("TADLG" & myCurrentVessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("TADLG" & myCurrentVessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("TADLG" & myCurrentVessel.ItemStamp).ItemSelectedKeys.Add("dbgTaskItems", New IXNOVO.modCls.clsItemSelectedKey("dbgTaskItems", "", False))
            frmZALVINIA.ZALVINIA.Frames("TADLG" & myCurrentVessel.ItemStamp).ItemSelectedKeys.Add("dbgTaskEnclosures", New IXNOVO.modCls.clsItemSelectedKey("dbgTaskEnclosures", "", False))
            frmZALVINIA.ZALVINIA.Frames("TADLG" & myCurrentVessel.ItemStamp).ItemSelectedKeys.Add("dbgTaskDocuments", New IXNOVO.modCls.clsItemSelectedKey("dbgTaskDocuments", "", False))
        End If

        If continueFlag Then
            Dim frmTAD As New dlgTaskNewEdit
            frmTAD.flagOpenMode = "View"
            frmTAD.flagOpenFrom = "TasksManager"
            frmTAD.flagOwnerVesselPrefix = myCurrentVessel.VesselPrefix
            frmTAD.flagVesselsConnectionString = myCurrentVessel.VesselsConnectionString
            frmTAD.flagDatabaseConectionString = myCurrentVessel.DatabaseConnectionString
            frmTAD.flagOwnerVesselItemStamp = myCurrentVessel.ItemStamp
            frmTAD.flagOwnerVesselIMONo = myCurrentVessel.VesselIMONo
            frmTAD.flagTaskEditedItemStamp = frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey
            frmTAD.flagDocumentsPath = myCurrentVessel.VesselPaths.VesselPathCollection(2).Path
            frmTAD.ShowDialog(Me)
            ' Even after viewing, a set MustRefresh reloads the list, but this path does not
            ' reselect the row or update the buttons.
            If frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").MustRefresh Then
                ReFilter()
            End If
            dbgTasks.Focus()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Handles both user clicks and clicks raised while data loads. A user click maps the focused
    ''' row to TAListItems through GetFocusedDataSourceRowIndex, so sorting and filtering do not
    ''' break the lookup. During a remote select, the row is highlighted orange and TAListItem is
    ''' found by matching the stored key. A click in the TANumber column then opens a task popup.
    ''' </summary>
    Private Sub advgridvMainView_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles advgridvMainView.RowCellClick
        If flagLoadingData = False Then
            advgridvMainView.Appearance.FocusedRow.Reset()
            flagIsRemoteSelect = False
            ' The key is cleared first, so a negative RowHandle or a failed cast leaves the
            ' selection empty instead of stale.
            frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = ""
            If e.RowHandle >= 0 Then
                Try
                    ' Any exception here is swallowed, which leaves ItemKey as "" and SetUpButtons
                    ' then sees no selection.
                    TAListItem = TryCast(TAListItems(advgridvMainView.GetFocusedDataSourceRowIndex), clsTAListItem)
                    frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = TAListItem.ItemStamp
                Catch ex As Exception
                End Try
            End If
            SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)

        Else
            ' With a load in progress but no remote select, the click only resets the highlight
            ' and leaves the selection unchanged.
            If flagIsRemoteSelect Then
                advgridvMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.Orange
                If e.RowHandle >= 0 Then '     Assign the intellisense class 
                    ' A linear scan by ItemStamp finds the item; with no match, TAListItem keeps
                    ' its previous value.
                    For cixProc = 0 To TAListItems.Count - 1
                        If TryCast(TAListItems(cixProc), clsTAListItem).ItemStamp = frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey Then
                            TAListItem = TryCast(TAListItems(cixProc), clsTAListItem)
                            Exit For
                        End If
                    Next
                End If
                SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
            Else
                advgridvMainView.Appearance.FocusedRow.Reset()
            End If
        End If

        If e.Column.FieldName = "TANumber" Then
            ' Closes any existing task popup before deciding whether to open a new one, so at most
            ' one popup from this handler remains.
            For Each frm As Form In Me.OwnedForms
                ' "Is" compares string references; it matches because the tag is assigned from the
                ' same "POPUP" literal below.
                If frm.Tag Is "POPUP" Then
                    Try
                        CType(frm, popTask).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next

            Dim myCurrentVessel As New clsVessel(New clsVesselPathCollection)
            ' The popup's vessel comes from TAListItem, while its header comes from the selected
            ' key, and the two can differ if the lookup above failed.
            myCurrentVessel.LoadByIMONumber(TAListItem.VesselIMONo)

            Dim myTAHeader As New clsTAHeader(myCurrentVessel, frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey,
                                              myCurrentVessel.VesselPaths.VesselPathCollection(2).Path, myCurrentVessel.DatabaseConnectionString, myCurrentVessel.VesselsConnectionString)

            ' The popup is placed at the click coordinates, shifted 245 to the right.
            Dim frmPopT As New popTask(myTAHeader, myCurrentVessel, "View", "TasksManager", e.X + 245, e.Y)
            frmPopT.Tag = "POPUP"
            frmPopT.Show(Me)
        Else
            ' Clicking any other column only closes the open popups.
            For Each frm As Form In Me.OwnedForms
                If frm.Tag Is "POPUP" Then
                    Try
                        CType(frm, popTask).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Button index 1 clears the filter combo to an empty string.
    ''' </summary>
    Private Sub cmbTaskTo_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbTaskTo.ButtonClick
        If e.Button.Index = 1 Then
            Me.cmbTaskTo.EditValue = ""
        End If
    End Sub

    ''' <summary>
    ''' Same clearing behaviour as cmbTaskTo: button index 1 empties the value.
    ''' </summary>
    Private Sub cmbCreatedBy_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbCreatedBy.ButtonClick
        If e.Button.Index = 1 Then
            Me.cmbCreatedBy.EditValue = ""
        End If
    End Sub

    ''' <summary>
    ''' Records the splitter position only for user drags; positions applied during loading are not
    ''' saved.
    ''' </summary>
    Private Sub splitBase_SplitterPositionChanged(sender As Object, e As EventArgs) _
        Handles splitBase.SplitterPositionChanged
        If flagLoadingData = False Then
            SplittersPostionsFinal.Position1 = splitBase.SplitterPosition
        End If
    End Sub

    ''' <summary>
    ''' Colours tasks by state. An unfinished task whose finish date is before today turns red; for
    ''' example, a finish date of yesterday with progress 0.5 draws red. A task with progress
    ''' exactly 1 turns gray whatever its date. Other tasks keep the default appearance.
    ''' </summary>
    Private Sub ganttTasks_CustomDrawTask(sender As Object, e As DevExpress.XtraGantt.CustomDrawTaskEventArgs) Handles ganttTasks.CustomDrawTask
        If e.FinishDate < Date.Today AndAlso e.Progress < 1 Then
            e.Appearance.BackColor = System.Drawing.Color.Red
            e.Appearance.ProgressColor = System.Drawing.Color.DarkRed
        End If
        If e.Progress = 1 Then
            e.Appearance.BackColor = System.Drawing.Color.Gray
            e.Appearance.ProgressColor = System.Drawing.Color.DarkGray
        End If
    End Sub

    ''' <summary>
    ''' Keeps the grid in step with the Gantt chart. It finds the list item whose ItemStamp equals
    ''' the focused node's "ItemStamp" field, stores it as the selection, reselects that grid row
    ''' and scrolls the chart to the task's creation date.
    ''' </summary>
    Private Sub ganttTasks_FocusedNodeChanged(sender As Object, e As FocusedNodeChangedEventArgs) Handles _
        ganttTasks.FocusedNodeChanged
        ' Assign the intellisense class 
        Try
            For cixProc = 0 To TAListItems.Count - 1
                If TryCast(TAListItems(cixProc), clsTAListItem).ItemStamp = e.Node.Item("ItemStamp").ToString() Then
                    TAListItem = TryCast(TAListItems(cixProc), clsTAListItem)

                    frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = TAListItem.ItemStamp
                    RemoteSelectItemGrid(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)

                    Me.ganttTasks.ScrollChartToDate(TAListItem.DateCreated)
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
        ' Runs even when no item matched, so the buttons reflect the key that was already stored.
        SetUpButtons(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
    End Sub

    ''' <summary>
    ''' Double-clicking edits the task when the edit button is enabled and views it otherwise; with
    ''' no selected key it does nothing.
    ''' </summary>
    Private Sub ganttTasks_DoubleClick(sender As Object, e As EventArgs) Handles ganttTasks.DoubleClick
        If Me.cbtEditTask.Enabled Then
            If frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey <> "" Then
                procEditTask()
            End If
        Else
            If frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey <> "" Then
                procViewTask()
            End If
        End If
    End Sub

End Class
