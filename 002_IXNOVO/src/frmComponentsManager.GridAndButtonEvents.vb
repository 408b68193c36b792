' Event handlers for the components manager form. When a part row gets focus, the handler stores
' that part's stamp, number and list index, reloads the details and requisition orders, and writes
' the stamp into the shared frame registry under "COMP" plus the vessel stamp. History and manager
' buttons ask that registry for permission to open a frame keyed by a prefix plus the vessel
' stamp, add an empty selected-key entry on the first instance, then open the target form or show
' a message. Job and component buttons pass straight through to shared procedures.
' flagSelectingMode ("Component" or "Part") decides which selection some history forms receive.
' The two order grids draw their icon columns from IMLTV, and a double-click opens an order for
' editing or viewing depending on which button procSetUpButtons has just enabled.
#Region "Usings"
Imports IXNOVO.modZALVINIA
Imports IXNOVO.modZALVINIA_SharedFunctions
Imports DevExpress.XtraGrid.Views.Printing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraCharts
Imports DevExpress.XtraTreeList

#End Region

Partial Public Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Class Variables Declaration"

#End Region


#Region "Events"


#Region "Parts grid"
    Private Sub gviewMainViewParts_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainViewParts.FocusedRowChanged
        ' Integer.MinValue is treated as "no data row focused", for example in an empty grid. Only
        ' the first branch loads data and switches to the wait cursor.
        If gviewMainViewParts.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Dim oldcursor As Cursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor

            ' The data source index is used, not the visible row handle, so the lookup in
            ' SparePartsList stays correct when the grid is sorted or filtered. The index is read
            ' three times, and each read gives the same row within this handler.
            SelectedPartItemStamp = SparePartsList.Item(gviewMainViewParts.GetFocusedDataSourceRowIndex).ItemStamp
            SelectedPartNumber = SparePartsList.Item(gviewMainViewParts.GetFocusedDataSourceRowIndex).ComponentNumber
            SelectedPartListIndex = gviewMainViewParts.GetFocusedDataSourceRowIndex

            ' These loads run only after the three selected-part fields are updated, so anything
            ' they read from those fields sees the newly focused row.
            GetDataComponentSingle(False)

            procGetDataRequisitionOrders(False, True)
            ' The cursor saved above is restored here. The else branch never changed the cursor,
            ' so it has nothing to restore.
            Cursor.Current = oldcursor
        Else
            ' Clears the part selection, using an empty stamp and -1 as the "nothing selected"
            ' markers, and hands focus back to the component tree.
            SelectedPartItemStamp = ""
            SelectedPartNumber = ""
            SelectedPartListIndex = -1
            treelistComponents.Focus()
        End If
        ' Runs in both branches, so the registry entry "gridParts" for this vessel's COMP frame
        ' always ends up holding the current stamp, which is empty when no row is focused.
        frmZALVINIA.ZALVINIA.Frames("COMP" + Vessel.ItemStamp).ItemSelectedKeys.Item("gridParts").ItemKey = SelectedPartItemStamp

        ' Button states are rebuilt from the selected tree node's IsPart value. The result of
        ' FindNodeByID is dereferenced directly, so SelectedComponentNodeIndex must name an
        ' existing node.
        procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, CBool(treelistComponents.FindNodeByID(SelectedComponentNodeIndex).Item("IsPart")), False)

    End Sub

    Private Sub gviewMainViewParts_GotFocus(sender As Object, e As EventArgs) Handles gviewMainViewParts.GotFocus


        ' Skipped while flagLoadingData is True, so focus changes caused by filling the grid do
        ' not trigger another load.
        If flagLoadingData = True Then Exit Sub

        Dim oldcursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        ' Marks parts as the current selection context. The component history and requisition
        ' history handlers read this value to choose between the part and the component number or
        ' stamp.
        flagSelectingMode = "Part"

        GetDataComponentSingle(False)
        ' Unlike the FocusedRowChanged handler, this passes True for IsPart without looking at the
        ' tree, and True as the last argument.
        procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, True, True)
        Cursor.Current = oldcursor
    End Sub

#End Region
#Region "History"

    ''' <summary>
    ''' The method has no Handles clause, so it only runs when attached with AddHandler.
    ''' </summary>
    Private Sub cbtComponentHistory_Click(sender As Object, e As EventArgs)
        'Log Components
        Dim Access As Boolean
        ' ManageFrame decides whether another "LOGCOM" window may open for this vessel. The
        ' registration below still runs when the answer is False.
        Access = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGCOM" + Vessel.ItemStamp, 1, "View")

        ' On the first instance, with no selected keys recorded yet, an empty "gridLC" entry is
        ' added so the frame has a key slot for its grid. Frames that already have keys are left
        ' unchanged.
        If frmZALVINIA.ZALVINIA.Frames("LOGCOM" + Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("LOGCOM" + Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("LOGCOM" + Vessel.ItemStamp).ItemSelectedKeys.Add("gridLC", New clsItemSelectedKey("gridLC", "", False))
            End If
        End If
        If Access = True Then
            ' The log form receives the component stamp or the part stamp depending on which view
            ' last took focus. Any other value of flagSelectingMode opens nothing and shows no
            ' message.
            Select Case flagSelectingMode
                Case "Component"
                    Dim frmLComponents As New frmLogComponents(Vessel, SelectedComponentItemStamp)
                    frmLComponents.Owner = Me
                    frmLComponents.Show()
                Case "Part"

                    Dim frmLComponents As New frmLogComponents(Vessel, SelectedPartItemStamp)
                    frmLComponents.Owner = Me
                    frmLComponents.Show()
            End Select

        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Components manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Transaction history is always opened for SelectedPartNumber, whatever the selecting mode. If
    ''' no part row is focused, that number is an empty string.
    ''' </summary>
    Private Sub cbtTransactionsHistory_Click(sender As Object, e As EventArgs) Handles cbtTransactionsHistory.Click
        Dim Access As Boolean
        Access = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGTRA" + Vessel.ItemStamp, 1, "View")

        If frmZALVINIA.ZALVINIA.Frames("LOGTRA" + Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("LOGTRA" + Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("LOGTRA" + Vessel.ItemStamp).ItemSelectedKeys.Add("gridLT", New clsItemSelectedKey("gridLT", "", False))
            End If
        End If

        If Access = True Then
            Dim frmLTransactions As New frmLogTransactions(Vessel, SelectedPartNumber, "")
            ' Show(Me) sets this form as the owner, which has the same effect as the explicit
            ' Owner assignment used by the other handlers.
            frmLTransactions.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Components manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Transfers are opened for the whole vessel only, so no selection is passed. The frame is
    ''' keyed "LOGTNS" and seeded with a "gridTransfers" entry.
    ''' </summary>
    Private Sub cbtTransfersHistory_Click(sender As Object, e As EventArgs) Handles cbtTransfersHistory.Click
        Dim Access As Boolean
        Access = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGTNS" + Vessel.ItemStamp, 1, "View")

        If frmZALVINIA.ZALVINIA.Frames("LOGTNS" + Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("LOGTNS" + Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("LOGTNS" + Vessel.ItemStamp).ItemSelectedKeys.Add("gridTransfers", New clsItemSelectedKey("gridTransfers", "", False))
            End If
        End If
        If Access = True Then
            Dim frmLTransfers As New frmTransfersManager(Vessel)
            frmLTransfers.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Components manager", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub
    ''' <summary>
    ''' Both report-history buttons share the "LOGREP" frame key, so they draw on the same
    ''' open-window limit. This one passes False as the fourth constructor argument.
    ''' </summary>
    Private Sub cbtReportsHistoryComponent_Click(sender As Object, e As EventArgs) Handles cbtReportsHistoryComponent.Click
        Dim Access As Boolean
        Access = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGREP" + Vessel.ItemStamp, 1, "View")

        If frmZALVINIA.ZALVINIA.Frames("LOGREP" + Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("LOGREP" + Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("LOGREP" + Vessel.ItemStamp).ItemSelectedKeys.Add("gridLR", New clsItemSelectedKey("gridLR", "", False))
            End If
        End If
        If Access = True Then
            Dim frmLogReportsAccess As New frmLogReports(Vessel, SelectedComponentNumber, "", False, "ComponentsManager")
            frmLogReportsAccess.Owner = Me
            frmLogReportsAccess.Show()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Components manager", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub
    ''' <summary>
    ''' Same as the component report history except for True as the fourth argument to
    ''' frmLogReports. Both pass SelectedComponentNumber and the caller name "ComponentsManager".
    ''' </summary>
    Private Sub cbtReportsHistoryTree_Click(sender As Object, e As EventArgs) Handles cbtReportsHistoryTree.Click
        Dim Access As Boolean
        Access = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGREP" + Vessel.ItemStamp, 1, "View")

        If frmZALVINIA.ZALVINIA.Frames("LOGREP" + Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("LOGREP" + Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("LOGREP" + Vessel.ItemStamp).ItemSelectedKeys.Add("gridLR", New clsItemSelectedKey("gridLR", "", False))
            End If
        End If
        If Access = True Then
            Dim frmLogReportsAccess As New frmLogReports(Vessel, SelectedComponentNumber, "", True, "ComponentsManager")
            frmLogReportsAccess.Owner = Me
            frmLogReportsAccess.Show()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Components manager", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub


    ''' <summary>
    ''' Work order history always uses the component number, regardless of flagSelectingMode. The
    ''' frame is keyed "LOGWO" and seeded with a "gridWorkOrders" entry.
    ''' </summary>
    Private Sub cbtWorkOrdersHistory_Click(sender As Object, e As EventArgs) Handles cbtWorkOrdersHistory.Click
        Dim Access As Boolean
        Access = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGWO" + Vessel.ItemStamp, 1, "View")

        If frmZALVINIA.ZALVINIA.Frames("LOGWO" + Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("LOGWO" + Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("LOGWO" + Vessel.ItemStamp).ItemSelectedKeys.Add("gridWorkOrders", New clsItemSelectedKey("gridWorkOrders", "", False))
            End If
        End If
        If Access = True Then
            Dim frmLogWorkOrdersAccess As New frmLogWorkOrders(Vessel, SelectedComponentNumber, "")
            frmLogWorkOrdersAccess.Owner = Me
            frmLogWorkOrdersAccess.Show()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Components manager", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub
    Private Sub cbtRequisitionOrdersHistory_Click(sender As Object, e As EventArgs) Handles cbtRequisitionOrdersHistory.Click
        Dim Access As Boolean
        Access = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGRO" + Vessel.ItemStamp, 1, "View")

        If frmZALVINIA.ZALVINIA.Frames("LOGRO" + Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("LOGRO" + Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("LOGRO" + Vessel.ItemStamp).ItemSelectedKeys.Add("gridRequisitionOrders", New clsItemSelectedKey("gridRequisitionOrders", "", False))
            End If
        End If
        If Access = True Then
            ' The third constructor argument tells frmLogRequisitionOrders whether the number is a
            ' part number (True) or a component number (False). An unrecognised mode opens
            ' nothing.
            Select Case flagSelectingMode
                Case "Component"
                    Dim frmLogRequisitionOrdersAccess As New frmLogRequisitionOrders(Vessel, SelectedComponentNumber, False)
                    frmLogRequisitionOrdersAccess.Owner = Me
                    frmLogRequisitionOrdersAccess.Show()
                Case "Part"
                    Dim frmLogRequisitionOrdersAccess As New frmLogRequisitionOrders(Vessel, SelectedPartNumber, True)
                    frmLogRequisitionOrdersAccess.Owner = Me
                    frmLogRequisitionOrdersAccess.Show()
            End Select
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Components manager", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub
#End Region
#Region "Manage jobs"
    ''' <summary>
    ''' Each job action has a toolbar button and a menu item that call the same procedure, so both
    ''' entry points behave identically.
    ''' </summary>
    Private Sub cbtViewJob_Click(sender As Object, e As EventArgs) Handles cbtViewJob.Click
        procViewJob()
    End Sub

    Private Sub ViewJob_Click(sender As Object, e As EventArgs) Handles ViewJob.Click
        procViewJob()
    End Sub

    Private Sub cbtNewJob_Click(sender As Object, e As EventArgs) Handles cbtNewJob.Click
        procNewJob()
    End Sub

    ''' <summary>
    ''' Periodic and ordinary new-job entries both go through procNewJob, with nothing here telling
    ''' them apart.
    ''' </summary>
    Private Sub NewPeriodicJob_Click(sender As Object, e As EventArgs) Handles NewPeriodicJob.Click
        procNewJob()
    End Sub

    Private Sub NewJob_Click(sender As Object, e As EventArgs) Handles NewJob.Click
        procNewJob()
    End Sub


    Private Sub cbtEditJob_Click(sender As Object, e As EventArgs) Handles cbtEditJob.Click
        procEditJob()
    End Sub

    Private Sub EditJob_Click(sender As Object, e As EventArgs) Handles EditJob.Click
        procEditJob()
    End Sub

    Private Sub cbtDeleteJob_Click(sender As Object, e As EventArgs) Handles cbtDeleteJob.Click
        procDeleteJob()
    End Sub

    Private Sub DeleteJob_Click(sender As Object, e As EventArgs) Handles DeleteJob.Click
        procDeleteJob()
    End Sub

    ''' <summary>
    ''' Unexpected and unplanned job entries share procUnexpectedJob.
    ''' </summary>
    Private Sub cbtNewUnexpectedJob_Click(sender As Object, e As EventArgs) Handles cbtNewUnexpectedJob.Click
        procUnexpectedJob()
    End Sub

    Private Sub NewUnplannedJob_Click(sender As Object, e As EventArgs) Handles NewUnplannedJob.Click
        procUnexpectedJob()
    End Sub

    ''' <summary>
    ''' Both run-hours buttons open the same procedure.
    ''' </summary>
    Private Sub cbtRunHours_Click(sender As Object, e As EventArgs) Handles cbtRunHours.Click
        procRunHoursSet()
    End Sub

    Private Sub cbtRunHoursSet_Click(sender As Object, e As EventArgs) Handles cbtRunHoursSet.Click
        procRunHoursSet()
    End Sub

#End Region
#Region "Components"


#Region "Components Managing"

    ''' <summary>
    ''' Each component action is reachable from a context-menu item (mnu prefix) and a toolbar item,
    ''' and both call the same shared procedure.
    ''' </summary>
    Private Sub mnuNewComponent_Click(sender As Object, e As EventArgs) Handles mnuNewComponent.Click
        procNewComponent()
    End Sub
    Private Sub NewComponent_Click(sender As Object, e As EventArgs) Handles NewComponent.Click
        procNewComponent()
    End Sub
    Private Sub mnuNewPart_Click(sender As Object, e As EventArgs) Handles mnuNewPart.Click
        procNewPart()
    End Sub
    Private Sub NewPart_Click(sender As Object, e As EventArgs) Handles NewPart.Click
        procNewPart()
    End Sub
    Private Sub mnuEditComponent_Click(sender As Object, e As EventArgs) Handles mnuEditComponent.Click
        EditComponentProc()
    End Sub
    Private Sub EditComponent_Click(sender As Object, e As EventArgs) Handles EditComponent.Click
        EditComponentProc()
    End Sub
    Private Sub mnuViewComponent_Click(sender As Object, e As EventArgs) Handles mnuViewComponent.Click
        ViewComponentProc()
    End Sub
    Private Sub ViewComponent_Click(sender As Object, e As EventArgs) Handles ViewComponent.Click
        ViewComponentProc()
    End Sub
    Private Sub mnuDeleteComponent_Click(sender As Object, e As EventArgs) Handles mnuDeleteComponent.Click
        procDeleteComponent()
    End Sub
    Private Sub DeleteComponent_Click(sender As Object, e As EventArgs) Handles DeleteComponent.Click
        procDeleteComponent()
    End Sub

#End Region


#End Region

#Region "Requisition Managing"
    Private Sub mnuRequisitionOrders_Click(sender As Object, e As EventArgs) Handles mnuRequisitionOrders.Click
        Dim Access As Boolean
        ' Opens the requisition orders manager for the vessel under the "ROMAN" frame key. Unlike
        ' the history handlers, its refusal message uses the caption "Info".
        Access = frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROMAN" + Vessel.ItemStamp, 1, "View")

        If frmZALVINIA.ZALVINIA.Frames("ROMAN" + Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("ROMAN" + Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("ROMAN" + Vessel.ItemStamp).ItemSelectedKeys.Add("gridRequisitionOrders", New clsItemSelectedKey("gridRequisitionOrders", "", False))
            End If
        End If
        If Access = True Then
            Dim frmROMAccess As New frmRequisitionOrdersManager(Vessel)
            frmROMAccess.Owner = Me
            frmROMAccess.Show()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region
#Region "Work orders Management"
    Private Sub mnuWorkOrders_Click(sender As Object, e As EventArgs) Handles mnuWorkOrders.Click
        Dim Access As Boolean
        ' The work orders manager follows the same open pattern under the "WOMAN" frame key,
        ' seeding an empty "gridWorkOrders" entry on the first instance.
        Access = frmZALVINIA.ZALVINIA.ManageFrame("Open", "WOMAN" + Vessel.ItemStamp, 1, "View")

        If frmZALVINIA.ZALVINIA.Frames("WOMAN" + Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("WOMAN" + Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("WOMAN" + Vessel.ItemStamp).ItemSelectedKeys.Add("gridWorkOrders", New clsItemSelectedKey("gridWorkOrders", "", False))
            End If
        End If
        If Access = True Then
            Dim frmWOMAccess As New frmWorkOrdersManager(Vessel)
            frmWOMAccess.Owner = Me
            frmWOMAccess.Show()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region
#Region "Work order data grid"

    Private Sub gviewMainViewWorkOrders_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainViewWorkOrders.CustomUnboundColumnData
        ' ListSourceRowIndex indexes WorkOrdersList directly, so the list must stay in the same
        ' order as the grid's data source. Each block below answers only reads (IsGetData); writes
        ' are ignored.
        Dim CurrentWorkOrder As clsWOWorkOrderHeader = WorkOrdersList.Item(e.ListSourceRowIndex)

        ' Column names are matched against the exact FieldName strings. Renaming a column in the
        ' designer means changing these comparisons too.
        If e.Column.FieldName = "mycolIsMonit" And e.IsGetData Then
            If CurrentWorkOrder.IsMonit Then
                e.Value = IMLTV.Images.Item(66)
            Else
                ' Image 32 is the fallback whenever a flag is False or a status is unrecognised.
                e.Value = IMLTV.Images.Item(32)
            End If
        End If

        If e.Column.FieldName = "mycolUrgency" And e.IsGetData Then
            If CurrentWorkOrder.IsUrgent Then
                e.Value = IMLTV.Images.Item(34)
            Else
                e.Value = IMLTV.Images.Item(32)
            End If
        End If

        If e.Column.FieldName = "mycolStatusSending" And e.IsGetData Then
            ' Only "Project", "Sent", "Canceled" and "Filed" get their own image. Anything else,
            ' including an empty status, falls to image 32.
            Select Case CurrentWorkOrder.StatusGeneral
                Case "Project"
                    e.Value = IMLTV.Images.Item(37)
                Case "Sent"
                    e.Value = IMLTV.Images.Item(38)
                Case "Canceled"
                    e.Value = IMLTV.Images.Item(39)
                Case "Filed"
                    e.Value = IMLTV.Images.Item(40)
                Case Else
                    e.Value = IMLTV.Images.Item(32)
            End Select
        End If


        If e.Column.FieldName = "mycolStatusCompletion" And e.IsGetData Then
            If CurrentWorkOrder.StatusCompletion = "Completed" Then
                e.Value = IMLTV.Images.Item(5)
            Else
                e.Value = IMLTV.Images.Item(35)
            End If
            ' This check runs after the completion check on purpose: a canceled work order shows
            ' image 32 even if its completion status is "Completed".
            If CurrentWorkOrder.StatusGeneral = "Canceled" Then
                e.Value = IMLTV.Images.Item(32)

            End If

        End If
        ' Builds "begin/end", with zero shown as "-". For example, ReschedulingBegin 3 and
        ' ReschedulingEnd 0 give "3/-", and both zero give "-/-".
        If e.Column.FieldName = "mycolRescheduling" And e.IsGetData Then
            Dim ARR As String = ""
            If CurrentWorkOrder.ReschedulingBegin <> 0 Then
                ARR = CurrentWorkOrder.ReschedulingBegin.ToString + "/"
            Else
                ARR = "-" + "/"
            End If

            If CurrentWorkOrder.ReschedulingEnd <> 0 Then
                ARR = ARR + CurrentWorkOrder.ReschedulingEnd.ToString
            Else
                ARR = ARR + "-"
            End If

            e.Value = ARR
        End If

    End Sub

    Private Sub gviewMainViewWorkOrders_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainViewWorkOrders.DoubleClick
        Dim oldcursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        ' Same selection capture as FocusedRowChanged, repeated so a double-click acts on the row
        ' under the cursor even if no focus change fired.
        If gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            WorkOrderItemStampSelected = WorkOrdersList(gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            WorkOrderItemStampSelected = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("COMP" + Vessel.ItemStamp).ItemSelectedKeys.Item("gridWorkOrders").ItemKey = WorkOrderItemStampSelected

        ' Buttons must be recomputed before their Enabled flags are read below, otherwise the
        ' choice would reflect the previously selected order.
        procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, CBool(treelistComponents.FindNodeByID(SelectedComponentNodeIndex).Item("IsPart")), False)
        Cursor.Current = oldcursor
        ' Edit takes priority over view. If neither button is enabled, the double-click does
        ' nothing beyond updating the selection.
        If EditWorkOrder.Enabled Then
            procEditWorkOrder()
        ElseIf ViewWorkOrder.Enabled Then
            procViewWorkOrder()
        End If
    End Sub
    Private Sub gviewMainViewWorkOrders_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainViewWorkOrders.FocusedRowChanged
        Dim oldcursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        ' Keeps WorkOrderItemStampSelected and the registry entry "gridWorkOrders" in step with
        ' the focused row, using an empty string when none is focused.
        If gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            WorkOrderItemStampSelected = WorkOrdersList(gviewMainViewWorkOrders.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            WorkOrderItemStampSelected = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("COMP" + Vessel.ItemStamp).ItemSelectedKeys.Item("gridWorkOrders").ItemKey = WorkOrderItemStampSelected
        procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, CBool(treelistComponents.FindNodeByID(SelectedComponentNodeIndex).Item("IsPart")), False)
        Cursor.Current = oldcursor
    End Sub
#End Region
#Region "Requisition orders data grid"


    Private Sub gviewMainViewRequisitionOrders_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainViewRequisitionOrders.CustomUnboundColumnData
        ' ListSourceRowIndex indexes RequisitionOrdersList directly, so the list must match the
        ' grid's data source order.
        Dim CurrentRequisitionOrder As clsRORequisitionOrderHeader = RequisitionOrdersList.Item(e.ListSourceRowIndex)

        If e.Column.FieldName = "mycolIsMonit" And e.IsGetData Then
            If CurrentRequisitionOrder.IsMonit Then
                e.Value = IMLTV.Images.Item(66)
            Else
                e.Value = IMLTV.Images.Item(32)
            End If
        End If

        If e.Column.FieldName = "mycolIsUrgent" And e.IsGetData Then
            If CurrentRequisitionOrder.IsUrgent Then
                e.Value = IMLTV.Images.Item(34)
            Else
                e.Value = IMLTV.Images.Item(32)
            End If
        End If

        If e.Column.FieldName = "mycolStatusGeneral" And e.IsGetData Then
            ' An "Active" order is drawn by its sending status, while "Canceled" and "Filed" have
            ' fixed images. Any other combination leaves e.Value unset, so that cell gets no
            ' image.
            Select Case CurrentRequisitionOrder.OrderStatus
                Case "Active"
                    Select Case CurrentRequisitionOrder.SendingStatus
                        Case "Not sent"
                            e.Value = IMLTV.Images.Item(42)
                        Case "Sent"
                            e.Value = IMLTV.Images.Item(43)
                        Case "Sent fixed"
                            e.Value = IMLTV.Images.Item(46)
                    End Select

                Case "Canceled"
                    e.Value = IMLTV.Images.Item(44)
                Case "Filed"
                    e.Value = IMLTV.Images.Item(45)
            End Select
        End If


        ' The comparison uses the column's FieldName exactly as spelled here, so the designer
        ' column must carry that same string.
        If e.Column.FieldName = "mycolStatusCopleted" And e.IsGetData Then
            ' Only the three listed receiving statuses produce an image. Other values leave the
            ' cell empty.
            Select Case CurrentRequisitionOrder.ReceivingStatus
                Case "Not received"
                    e.Value = IMLTV.Images.Item(35)
                Case "Partly received"
                    e.Value = IMLTV.Images.Item(61)
                Case "Completed"
                    e.Value = IMLTV.Images.Item(5)
            End Select

        End If


        If e.Column.FieldName = "mycolDateSending" And e.IsGetData Then
            ' A date is shown only once the order has been sent ("Sent" or "Sent fixed"),
            ' formatted with the current culture's short date pattern. Otherwise the cell shows
            ' "-".
            If CurrentRequisitionOrder.SendingStatus = "Sent" Or CurrentRequisitionOrder.SendingStatus = "Sent fixed" Then
                e.Value = CurrentRequisitionOrder.DateSending.ToShortDateString
            Else
                e.Value = "-"
            End If
        End If

    End Sub

    Private Sub gviewMainViewRequisitionOrders_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainViewRequisitionOrders.DoubleClick
        Dim oldcursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        ' Captures the focused requisition order's stamp, or an empty string, and records it under
        ' "gridRequisitionOrders" before the buttons are recomputed.
        If gviewMainViewRequisitionOrders.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            RequisitionOrderItemStampSelected = RequisitionOrdersList(gviewMainViewRequisitionOrders.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            RequisitionOrderItemStampSelected = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("COMP" + Vessel.ItemStamp).ItemSelectedKeys.Item("gridRequisitionOrders").ItemKey = RequisitionOrderItemStampSelected

        procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, CBool(treelistComponents.FindNodeByID(SelectedComponentNodeIndex).Item("IsPart")), False)
        Cursor.Current = oldcursor
        ' As with work orders, edit takes priority over view, and the Enabled flags are only
        ' current because procSetUpButtons ran just above.
        If EditRequisitionOrder.Enabled Then
            procEditRequisitionOrder()
        ElseIf ViewRequisitionOrder.Enabled Then
            procViewRequisitionOrder()
        End If
    End Sub
#End Region


#End Region

End Class
