' Sets the enabled and visible state of the components manager's toolbar buttons, main-menu items
' and pop-up menu items after the selection changes. It also restyles the part stock fields, picks
' the order tab images and syncs the find-criteria check boxes. procSetUpButtons first applies
' rules fixed by the user's access level and the database language, then predicts the next
' component and part numbers. It then branches on flagSelectingMode to set the component or part
' actions from the selected number, the tree node and the form's component, part, job and order
' lists. A final pass asks GetAccessGranted only about actions that are still enabled, so that
' pass can switch actions off but never on, and callers must update fields such as
' SelectedComponentListIndex and SelectedPartListIndex before calling.
Imports DevExpress.XtraTreeList.Nodes
Imports IXNOVO.TTSSSystem.Val
Imports OpenPop
Imports IXNOVO.UserRequisitionOrder
Imports IXNOVO.Vessel
Imports IXNOVO.UserType
Imports IXNOVO.MaintenanceCoordinator
Imports IXNOVO.User
Imports IXNOVO.Common
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils.Menu
Imports System.Text.RegularExpressions
Imports IXNOVO.FleetConnectors
Partial Public Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The length of SelectedNumber picks which rule set applies, SelectedNodeIndex is looked up in
    ''' the tree only for the delete checks, and IsPart limits prediction to part numbers. The
    ''' component itself is read from ComponentList at the field SelectedComponentListIndex, not
    ''' from a parameter, so that field must already point at the selection.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedNodeIndex As Integer, ByVal SelectedNumber As String, ByVal IsPart As Boolean, ChangeOrderTab As Boolean)

        ' i holds each list count while the tab images are chosen; k sums the requisition orders,
        ' work orders and jobs so the delete rule can test them together, and starts at zero on
        ' every call.
        Dim i, k As Integer
        k = 0

        'This procedure checks user authorization level and eneble/disable appropriate 
        'buttons and pop-up menu items

        'checking authorization level
        'if user is not authorized to perforn some actions, buttons and menu items used to 
        'perform this actions are hidden

        If CInt(frmZALVINIA.ZALVINIA.User.AccessLevel) < 9 Then

            popmnuComponentsSeparator.Visible = False
            popmnuLock3Levels.Visible = False
            popmnuLockTree.Visible = False
            popmnuLockRoot.Visible = False
            popmnuLockComponent.Visible = False
            popmnuUnlock3Levels.Visible = False
            popmnuUnlockTree.Visible = False
            popmnuUnlockRoot.Visible = False
            popmnuUnlockComponent.Visible = False
            CopyJobCOM.Visible = False
            PasteJobCOM.Visible = False
            CopyComponentCOM.Visible = False
            PasteComponentCOM.Visible = False
        Else

            ' Both branches set every one of these items, so their visibility never depends on an
            ' earlier call.
            popmnuComponentsSeparator.Visible = True
            popmnuLock3Levels.Visible = True
            popmnuLockTree.Visible = True
            popmnuLockRoot.Visible = True
            popmnuLockComponent.Visible = True
            popmnuUnlock3Levels.Visible = True
            popmnuUnlockTree.Visible = True
            popmnuUnlockRoot.Visible = True
            popmnuUnlockComponent.Visible = True
            CopyJobCOM.Visible = True
            PasteJobCOM.Visible = True
            CopyComponentCOM.Visible = True
            PasteComponentCOM.Visible = True
        End If

        ' The check box toggles the column in the other language, so a Polish database gets "Eng"
        ' and an English one gets "Pol"; any other DBLanguage leaves the text and tool tip as they
        ' were.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                chkLanguageColumnVisible.Text = "Eng"
                chkLanguageColumnVisible.ToolTip = "Hide or show components english name column"

            Case "English"
                chkLanguageColumnVisible.Text = "Pol"
                chkLanguageColumnVisible.ToolTip = "Hide or show components polish name column"
        End Select


        'Calculating of new component number index part set up
        If SelectedNumber.Length >= 2 Then

            ' For a part only the next part number is predicted, and the component number is
            ' cleared so no new component is offered from a part.
            If IsPart Then
                flagCalculatedNewComponentNumber = String.Empty
                flagCalculatedNewPartNumber = ComponentList.GetPredictedNewPartNumber(ComponentList.Item(SelectedComponentListIndex).ComponentNumber, Vessel.DatabaseConnectionString)
            Else
                flagCalculatedNewComponentNumber = ComponentList.GetPredictedNewComponentNumber(ComponentList.Item(SelectedComponentListIndex).ComponentNumber, Vessel.DatabaseConnectionString)
                flagCalculatedNewPartNumber = ComponentList.GetPredictedNewPartNumber(ComponentList.Item(SelectedComponentListIndex).ComponentNumber, Vessel.DatabaseConnectionString)
            End If
        Else
            flagCalculatedNewComponentNumber = String.Empty
            flagCalculatedNewPartNumber = String.Empty
        End If

        'enabling and disabling buttons according to object selected on tree and list view

        Select Case flagSelectingMode

            ' Only "Component" and "Part" are handled; any other mode skips to the job, order and
            ' access settings below and leaves the component and part buttons as they were.
            Case "Component"

                ' Numbers longer than three characters get the ordinary rules; three characters or
                ' fewer fall to the Else branch, which treats the top levels of the tree
                ' separately.
                If SelectedNumber.Length > 3 Then

                    ' The New item sub-menu is offered when at least one of the two predicted
                    ' numbers is non-empty.
                    If Not (flagCalculatedNewComponentNumber = "") Or Not (flagCalculatedNewPartNumber = "") Then
                        popmnuNewItem.Enabled = True
                        mnuNewItem.Enabled = True


                        ' With both predictions present, a new component and a new part can both
                        ' be created under the selection.
                        If (Not flagCalculatedNewComponentNumber = "") And (Not flagCalculatedNewPartNumber = "") Then

                            NewComponent.Enabled = True
                            mnuNewComponent.Enabled = True

                            NewPart.Enabled = True
                            mnuNewPart.Enabled = True

                        Else

                            ' Reaching this Else means exactly one prediction is non-empty,
                            ' because the outer test needs at least one and the inner test failed
                            ' for both, so exactly one of the two If blocks below runs.
                            If Not (flagCalculatedNewComponentNumber = "") Then
                                NewComponent.Enabled = True
                                mnuNewComponent.Enabled = True
                                NewPart.Enabled = False
                                mnuNewPart.Enabled = False
                            End If

                            If Not (flagCalculatedNewPartNumber = "") Then
                                NewComponent.Enabled = False
                                mnuNewComponent.Enabled = False
                                NewPart.Enabled = True
                                mnuNewPart.Enabled = True
                            End If

                        End If

                        ' Viewing and editing stay on for numbers longer than three characters
                        ' whatever the predictions are.
                        ViewComponent.Enabled = True
                        mnuViewComponent.Enabled = True
                        EditComponent.Enabled = True
                        mnuEditComponent.Enabled = True

                        'deleting components

                        'Components cannot be deleted if they have sub-tree branches or own parts

                        If treelistComponents.Nodes.Count <> 0 Then

                            If treelistComponents.FindNodeByID(SelectedNodeIndex).HasChildren Or ComponentList.Item(SelectedComponentListIndex).HaveComponentParts = True Then
                                DeleteComponent.Enabled = False
                                mnuDeleteComponent.Enabled = False
                            Else
                                'no sub tree branches or any component parts

                                'checking if selected component block was locked or not
                                If CBool(treelistComponents.FindNodeByID(SelectedNodeIndex).GetValue("IsLocked")) Or CBool(treelistComponents.FindNodeByID(SelectedNodeIndex).GetValue("IsSpareComponent")) Then
                                    DeleteComponent.Enabled = False
                                    mnuDeleteComponent.Enabled = False
                                Else

                                    DeleteComponent.Enabled = True
                                    mnuDeleteComponent.Enabled = True
                                End If
                            End If
                        Else
                            DeleteComponent.Enabled = False
                            mnuDeleteComponent.Enabled = False

                        End If

                    Else

                        ' With no predicted number at all, New item is off while viewing, editing
                        ' and the same delete rule still apply.
                        popmnuNewItem.Enabled = False
                        mnuNewItem.Enabled = False

                        ViewComponent.Enabled = True
                        mnuViewComponent.Enabled = True
                        EditComponent.Enabled = True
                        mnuEditComponent.Enabled = True

                        'deleting components

                        'Components cannot be deleted if they have sub-tree branches or own parts

                        If treelistComponents.Nodes.Count <> 0 Then

                            If treelistComponents.FindNodeByID(SelectedNodeIndex).HasChildren Or ComponentList.Item(SelectedComponentListIndex).HaveComponentParts = True Then
                                DeleteComponent.Enabled = False
                                mnuDeleteComponent.Enabled = False
                            Else
                                'no sub tree branches or any component parts

                                'checking if selected component block was locked or not
                                If CBool(treelistComponents.FindNodeByID(SelectedNodeIndex).GetValue("IsLocked")) Or CBool(treelistComponents.FindNodeByID(SelectedNodeIndex).GetValue("IsSpareComponent")) Then
                                    DeleteComponent.Enabled = False
                                    mnuDeleteComponent.Enabled = False
                                Else

                                    DeleteComponent.Enabled = True
                                    mnuDeleteComponent.Enabled = True
                                End If
                            End If

                        Else
                            DeleteComponent.Enabled = False
                            mnuDeleteComponent.Enabled = False

                        End If
                    End If
                Else

                    ' For numbers of three characters or fewer, a predicted component number
                    ' allows adding a child; without one, New item is off.
                    If flagCalculatedNewComponentNumber <> "" Then

                        ' Below level 9 the top levels are restricted: a three-character number
                        ' may only receive subcomponents, and shorter numbers may only be viewed.
                        If CInt(frmZALVINIA.ZALVINIA.User.AccessLevel) < 9 Then


                            'If performing special cases when for highest level component can be added only subcomponents

                            If SelectedNumber.Length = 3 Then

                                popmnuNewItem.Enabled = True
                                mnuNewItem.Enabled = True

                                If IsPart Then
                                    NewComponent.Enabled = False
                                    mnuNewComponent.Enabled = False
                                Else
                                    NewComponent.Enabled = True
                                    mnuNewComponent.Enabled = True

                                End If
                                NewPart.Enabled = False
                                mnuNewPart.Enabled = False


                                ViewComponent.Enabled = True
                                mnuViewComponent.Enabled = True
                                EditComponent.Enabled = False
                                mnuEditComponent.Enabled = False

                                DeleteComponent.Enabled = False
                                mnuDeleteComponent.Enabled = False

                            End If


                            ' Only two-character numbers arrive here, because a one-character
                            ' number has no predicted component number and takes the outer Else
                            ' branch instead; they may only be viewed.
                            If SelectedNumber.Length < 3 Then
                                popmnuNewItem.Enabled = False
                                mnuNewItem.Enabled = False

                                ViewComponent.Enabled = True
                                mnuViewComponent.Enabled = True
                                EditComponent.Enabled = False
                                mnuEditComponent.Enabled = False

                                DeleteComponent.Enabled = False
                                mnuDeleteComponent.Enabled = False
                            End If
                        Else

                            'If performing all the rest cases

                            popmnuNewItem.Enabled = True
                            mnuNewItem.Enabled = True

                            ' Level 9 and above may add and edit at every level; NewPart is not
                            ' set in this branch, so it keeps whatever state it had before this
                            ' call.
                            If IsPart Then
                                NewComponent.Enabled = False
                                mnuNewComponent.Enabled = False
                            Else
                                NewComponent.Enabled = True
                                mnuNewComponent.Enabled = True

                            End If

                            ViewComponent.Enabled = True
                            mnuViewComponent.Enabled = True
                            EditComponent.Enabled = True
                            mnuEditComponent.Enabled = True

                            'deleting components

                            'Components cannot be deleted if they have sub-tree branches or own parts

                            If treelistComponents.Nodes.Count <> 0 Then

                                If treelistComponents.FindNodeByID(SelectedNodeIndex).HasChildren Or ComponentList.Item(SelectedComponentListIndex).HaveComponentParts = True Then
                                    DeleteComponent.Enabled = False
                                    mnuDeleteComponent.Enabled = False
                                Else
                                    'no sub tree branches or any component parts

                                    'checking if selected component block was locked or not
                                    If CBool(treelistComponents.FindNodeByID(SelectedNodeIndex).GetValue("IsLocked")) Or CBool(treelistComponents.FindNodeByID(SelectedNodeIndex).GetValue("IsSpareComponent")) Then
                                        DeleteComponent.Enabled = False
                                        mnuDeleteComponent.Enabled = False
                                    Else

                                        DeleteComponent.Enabled = True
                                        mnuDeleteComponent.Enabled = True
                                    End If

                                End If
                            Else
                                DeleteComponent.Enabled = False
                                mnuDeleteComponent.Enabled = False

                            End If

                        End If

                    Else

                        ' With no predicted component number New item is off for everyone, and
                        ' users below level 9 may only view.
                        popmnuNewItem.Enabled = False
                        mnuNewItem.Enabled = False

                        If CInt(frmZALVINIA.ZALVINIA.User.AccessLevel) < 9 Then

                            ViewComponent.Enabled = True
                            mnuViewComponent.Enabled = True
                            EditComponent.Enabled = False
                            mnuEditComponent.Enabled = False

                            DeleteComponent.Enabled = False
                            mnuDeleteComponent.Enabled = False

                        Else
                            ' Level 9 and above keep editing and get the same delete rule even
                            ' without a predicted component number.
                            ViewComponent.Enabled = True
                            mnuViewComponent.Enabled = True
                            EditComponent.Enabled = True
                            mnuEditComponent.Enabled = True

                            'deleting components

                            'Components cannot be deleted if they have sub-tree branches or own parts

                            If treelistComponents.Nodes.Count <> 0 Then

                                If treelistComponents.FindNodeByID(SelectedNodeIndex).HasChildren Or ComponentList.Item(SelectedComponentListIndex).HaveComponentParts = True Then
                                    DeleteComponent.Enabled = False
                                    mnuDeleteComponent.Enabled = False
                                Else
                                    'no sub tree branches or any component parts

                                    'checking if selected component block was locked or not
                                    If CBool(treelistComponents.FindNodeByID(SelectedNodeIndex).GetValue("IsLocked")) Or CBool(treelistComponents.FindNodeByID(SelectedNodeIndex).GetValue("IsSpareComponent")) Then
                                        DeleteComponent.Enabled = False
                                        mnuDeleteComponent.Enabled = False
                                    Else

                                        DeleteComponent.Enabled = True
                                        mnuDeleteComponent.Enabled = True
                                    End If

                                End If
                            Else
                                DeleteComponent.Enabled = False
                                mnuDeleteComponent.Enabled = False

                            End If
                        End If

                    End If
                End If

                'Components with orders or jobs assigned cannot be deleted
                If Not IsNothing(RequisitionOrdersList) AndAlso RequisitionOrdersList.Count <> 0 Then
                    ' This runs after every branch above, so any requisition order, work order or
                    ' job on the selected component turns the delete menu items off even if they
                    ' were just enabled; a list that is Nothing counts as zero. Example: no
                    ' requisition orders, 1 work order and 2 jobs give k = 3, so deletion is off.
                    k = k + RequisitionOrdersList.Count
                End If
                If Not IsNothing(WorkOrdersList) AndAlso WorkOrdersList.Count <> 0 Then
                    k = k + WorkOrdersList.Count
                End If
                If Not IsNothing(JobsList) AndAlso JobsList.Count <> 0 Then
                    k = k + JobsList.Count
                End If
                If k > 0 Then
                    mnuDeleteComponent.Enabled = False
                    popmnuComponents.Items("DeleteComponent").Enabled = False
                End If

                'Pop up print labels menu item and command button
                If Not (SelectedComponentNumber = "") Then
                    ' Printing labels depends on the field SelectedComponentNumber, not on the
                    ' SelectedNumber parameter.
                    popmnuComponents.Items("PrintLabels").Enabled = True
                Else
                    popmnuComponents.Items("PrintLabels").Enabled = False
                End If

                'Run hours buttons set up
                If ComponentList.Count <> 0 Then
                    ' The Count test guards the Item lookup, so an empty component list turns both
                    ' run-hours buttons off instead of indexing into it; otherwise they follow the
                    ' component's IsRunHours.
                    If ComponentList.Item(SelectedComponentListIndex).IsRunHours Then
                        cbtRunHours.Enabled = True
                        cbtRunHoursSet.Enabled = True
                    Else
                        cbtRunHours.Enabled = False
                        cbtRunHoursSet.Enabled = False
                    End If
                Else
                    cbtRunHours.Enabled = False
                    cbtRunHoursSet.Enabled = False
                End If

                ' In Component mode the part panel and every stock action are off, while exchange,
                ' replace, job, work order and history actions are on; the access pass below may
                ' still turn some of them off.
                panPartDetails.Enabled = False
                cbtExchangeComponent.Enabled = True
                cbtReplaceComponent.Enabled = True
                cbtAddComponentToRO.Enabled = False
                cbtTransactionsHistory.Enabled = False
                cbtOutOfStock.Enabled = False
                cbtInventarisationOperation.Enabled = False
                cbtTransferPart.Enabled = False
                AddToRequisitionOrder.Enabled = False
                OutOfStock.Enabled = False
                InventarisationOperation.Enabled = False
                TransferLoanPart.Enabled = False

                popmnuJobs.Items("NewJob").Enabled = True
                cbtNewJob.Enabled = True
                popmnuComponents.Items("NewPeriodicJob").Enabled = True
                cbtNewUnexpectedJob.Enabled = True
                popmnuComponents.Items("NewUnplannedJob").Enabled = True

                cbtNewWorkOrder.Enabled = True
                popmnuComponents.Items("NewWorkOrderCOM").Enabled = True

                popmnuComponents.Items("ExchangeComponentCOM").Enabled = True
                popmnuComponents.Items("ReplaceComponentCOM").Enabled = True

                popmnuWorkOrders.Items("NewWorkOrderWO").Enabled = True

                cbtReportsHistoryTree.Enabled = True
                cbtReportsHistoryComponent.Enabled = True
                cbtWorkOrdersHistory.Enabled = True
                cbtRequisitionOrdersHistory.Enabled = True


            Case "Part"

                ' SelectedPartListIndex of -1 means no part is selected; any other value is used
                ' directly as an index into SparePartsList.
                If Not (SelectedPartListIndex = -1) Then
                    'part selected

                    cbtRunHours.Enabled = False
                    cbtRunHoursSet.Enabled = False

                    cbtExchangeComponent.Enabled = False
                    cbtReplaceComponent.Enabled = False

                    ' A selected part enables its details panel, adding it to a requisition order
                    ' and its transaction history, and disables run hours, exchange and replace.
                    panPartDetails.Enabled = True
                    cbtAddComponentToRO.Enabled = True
                    cbtTransactionsHistory.Enabled = True

                    AddToRequisitionOrder.Enabled = True

                    ' Stock on hand enables taking out and transferring and blocks deleting; with
                    ' zero or less in stock, deleting is allowed and those stock actions are off.
                    If SparePartsList.Item(SelectedPartListIndex).InStock > 0 Then

                        cbtOutOfStock.Enabled = True
                        OutOfStock.Enabled = True
                        cbtTransferPart.Enabled = True
                        TransferLoanPart.Enabled = True

                        mnuDeleteComponent.Enabled = False
                        popmnuComponents.Items("DeleteComponent").Enabled = False
                    Else

                        cbtOutOfStock.Enabled = False
                        OutOfStock.Enabled = False
                        cbtTransferPart.Enabled = False
                        TransferLoanPart.Enabled = False

                        mnuDeleteComponent.Enabled = True
                        popmnuComponents.Items("DeleteComponent").Enabled = True
                    End If

                    cbtInventarisationOperation.Enabled = True
                    InventarisationOperation.Enabled = True

                    ' Each nonzero stock count is shown bold and a zero count regular; each new
                    ' Font is built from the current appearance font so only its style changes.
                    If Not (SparePartsList.Item(SelectedPartListIndex).OrderedToStock = 0) Then
                        Dim fontBold As New Font(txtOrdered.Properties.Appearance.GetFont(), FontStyle.Bold)
                        txtOrdered.Properties.Appearance.Font = fontBold
                    Else
                        Dim fontRegular As New Font(txtOrdered.Properties.Appearance.GetFont(), FontStyle.Regular)
                        txtOrdered.Properties.Appearance.Font = fontRegular
                    End If

                    If Not (SparePartsList.Item(SelectedPartListIndex).RequiredToStock = 0) Then
                        Dim fontBold As New Font(txtOrdered.Properties.Appearance.GetFont(), FontStyle.Bold)
                        txtRequired.Properties.Appearance.Font = fontBold
                    Else
                        Dim fontRegular As New Font(txtOrdered.Properties.Appearance.GetFont(), FontStyle.Regular)
                        txtRequired.Properties.Appearance.Font = fontRegular
                    End If

                    ' The in-stock colour compares stock with its limits: below MinInStock is red,
                    ' above MaxInStock is green, inside the range is black. Example: with limits 5
                    ' and 10, a stock of 2 is red, 12 is green and 7 is black. If MinInStock were
                    ' above MaxInStock both tests could hold, and green, set second, would win.
                    If (SparePartsList.Item(SelectedPartListIndex).InStock < SparePartsList.Item(SelectedPartListIndex).MinInStock) Or (SparePartsList.Item(SelectedPartListIndex).InStock > SparePartsList.Item(SelectedPartListIndex).MaxInStock) Then
                        If SparePartsList.Item(SelectedPartListIndex).InStock < SparePartsList.Item(SelectedPartListIndex).MinInStock Then
                            txtInStock.Properties.Appearance.ForeColor = Color.Red
                        End If
                        If SparePartsList.Item(SelectedPartListIndex).InStock > SparePartsList.Item(SelectedPartListIndex).MaxInStock Then
                            txtInStock.Properties.Appearance.ForeColor = Color.Green
                        End If
                    Else
                        txtInStock.Properties.Appearance.ForeColor = Color.Black
                    End If

                    If Not (SparePartsList.Item(SelectedPartListIndex).Transferred = 0) Then
                        Dim fontBold As New Font(txtOrdered.Properties.Appearance.GetFont(), FontStyle.Bold)
                        txtTransfered.Properties.Appearance.Font = fontBold
                    Else
                        Dim fontRegular As New Font(txtTransfered.Properties.Appearance.GetFont(), FontStyle.Regular)
                        txtTransfered.Properties.Appearance.Font = fontRegular
                    End If

                    ' New job, the periodic job item and the unplanned job items are off
                    ' throughout Part mode, whether or not a part is selected.
                    popmnuJobs.Items("NewJob").Enabled = False
                    cbtNewJob.Enabled = False

                    ' Part mode sets the New actions without touching the New item sub-menu.
                    ' Trace: both predictions enable everything; only a part number enables New
                    ' part, viewing and editing; only a component number enables New component,
                    ' but the second test's Else then turns viewing and editing off; neither turns
                    ' viewing and editing off and leaves New component and New part as they were.
                    If (Not (flagCalculatedNewComponentNumber = "")) And (Not (flagCalculatedNewPartNumber = "")) Then

                        NewComponent.Enabled = True
                        mnuNewComponent.Enabled = True
                        NewPart.Enabled = True
                        mnuNewPart.Enabled = True

                        ViewComponent.Enabled = True
                        mnuViewComponent.Enabled = True
                        EditComponent.Enabled = True
                        mnuEditComponent.Enabled = True
                    Else

                        If Not (flagCalculatedNewComponentNumber = "") Then
                            NewComponent.Enabled = True
                            mnuNewComponent.Enabled = True
                            NewPart.Enabled = False
                            mnuNewPart.Enabled = False
                        End If

                        If Not (flagCalculatedNewPartNumber = "") Then
                            NewComponent.Enabled = False
                            mnuNewComponent.Enabled = False
                            NewPart.Enabled = True
                            mnuNewPart.Enabled = True

                            ViewComponent.Enabled = True
                            mnuViewComponent.Enabled = True
                            EditComponent.Enabled = True
                            mnuEditComponent.Enabled = True
                        Else

                            ViewComponent.Enabled = False
                            mnuViewComponent.Enabled = False
                            EditComponent.Enabled = False
                            mnuEditComponent.Enabled = False

                        End If
                    End If

                    'Pop up print labels menu item and command button
                    If Not (SelectedComponentNumber = "") Then
                        popmnuComponents.Items("PrintLabels").Enabled = True
                    Else
                        popmnuComponents.Items("PrintLabels").Enabled = False
                    End If

                    ' With a part selected, work order creation stays on, exchange, replace and
                    ' the tree history are off, and the component, work order and requisition
                    ' order histories stay on.
                    popmnuComponents.Items("NewPeriodicJob").Enabled = False
                    cbtNewUnexpectedJob.Enabled = False
                    popmnuComponents.Items("NewUnplannedJob").Enabled = False

                    cbtNewWorkOrder.Enabled = True
                    popmnuComponents.Items("NewWorkOrderCOM").Enabled = True

                    popmnuComponents.Items("ExchangeComponentCOM").Enabled = False
                    popmnuComponents.Items("ReplaceComponentCOM").Enabled = False

                    popmnuWorkOrders.Items("NewWorkOrderWO").Enabled = True

                    cbtReportsHistoryTree.Enabled = False
                    cbtReportsHistoryComponent.Enabled = True
                    cbtWorkOrdersHistory.Enabled = True
                    cbtRequisitionOrdersHistory.Enabled = True

                Else
                    'no part selected
                    cbtRunHours.Enabled = False
                    ' With no part selected every stock, history and exchange action is off, and
                    ' only a predicted part number keeps New part available.
                    cbtRunHoursSet.Enabled = False
                    cbtExchangeComponent.Enabled = False
                    cbtReplaceComponent.Enabled = False
                    panPartDetails.Enabled = False
                    cbtAddComponentToRO.Enabled = False
                    cbtTransactionsHistory.Enabled = False
                    cbtOutOfStock.Enabled = False
                    cbtInventarisationOperation.Enabled = False
                    AddToRequisitionOrder.Enabled = False

                    OutOfStock.Enabled = False
                    InventarisationOperation.Enabled = False
                    cbtTransferPart.Enabled = False
                    TransferLoanPart.Enabled = False

                    popmnuJobs.Items("NewJob").Enabled = False
                    cbtNewJob.Enabled = False

                    ' Viewing and editing are off in both outcomes here; the prediction decides
                    ' only New part.
                    If Not (flagCalculatedNewPartNumber = "") Then

                        NewComponent.Enabled = False
                        mnuNewComponent.Enabled = False
                        NewPart.Enabled = True
                        mnuNewPart.Enabled = True

                        ViewComponent.Enabled = False
                        mnuViewComponent.Enabled = False
                        EditComponent.Enabled = False
                        mnuEditComponent.Enabled = False

                    Else

                        NewComponent.Enabled = False
                        mnuNewComponent.Enabled = False
                        NewPart.Enabled = False
                        mnuNewPart.Enabled = False
                        ViewComponent.Enabled = False
                        mnuViewComponent.Enabled = False
                        EditComponent.Enabled = False
                        mnuEditComponent.Enabled = False

                    End If

                    'Pop up print labels menu item and command button
                    If Not (SelectedComponentNumber = "") Then
                        popmnuComponents.Items("PrintLabels").Enabled = True
                    Else
                        popmnuComponents.Items("PrintLabels").Enabled = False
                    End If

                    popmnuComponents.Items("NewPeriodicJob").Enabled = False
                    cbtNewUnexpectedJob.Enabled = False
                    popmnuComponents.Items("NewUnplannedJob").Enabled = False

                    ' The toolbar New work order button stays on here while both pop-up work order
                    ' items are off, so the two can differ in this state.
                    cbtNewWorkOrder.Enabled = True
                    popmnuComponents.Items("NewWorkOrderCOM").Enabled = False

                    popmnuComponents.Items("ExchangeComponentCOM").Enabled = False
                    popmnuComponents.Items("ReplaceComponentCOM").Enabled = False

                    popmnuWorkOrders.Items("NewWorkOrderWO").Enabled = False

                    cbtReportsHistoryTree.Enabled = False
                    cbtReportsHistoryComponent.Enabled = False
                    cbtWorkOrdersHistory.Enabled = False
                    cbtRequisitionOrdersHistory.Enabled = False

                End If

        End Select

        'Jobs additional toolbar buttons set up
        If JobItemStampSelected = "" Then
            ' Job edit, delete and view need a non-empty JobItemStampSelected, and this applies in
            ' every selecting mode.
            cbtEditJob.Enabled = False
            cbtDeleteJob.Enabled = False
            cbtViewJob.Enabled = False
            popmnuJobs.Items("EditJob").Enabled = False
            popmnuJobs.Items("DeleteJob").Enabled = False
            popmnuJobs.Items("ViewJob").Enabled = False
        Else
            cbtEditJob.Enabled = True
            cbtDeleteJob.Enabled = True
            cbtViewJob.Enabled = True
            popmnuJobs.Items("EditJob").Enabled = True
            popmnuJobs.Items("DeleteJob").Enabled = True
            popmnuJobs.Items("ViewJob").Enabled = True

        End If

        'Work Orders additional toolbar buttons set up
        If WorkOrderItemStampSelected = "" Then
            ' With no work order selected, view and edit are off and the delete item is hidden
            ' rather than disabled.
            cbtViewWorkOrder.Enabled = False
            cbtEditWorkOrder.Enabled = False
            popmnuWorkOrders.Items("EditWorkOrder").Enabled = False
            popmnuWorkOrders.Items("ViewWorkOrder").Enabled = False
            popmnuWorkOrders.Items("DeleteWorkOrder").Visible = False
        Else

            cbtViewWorkOrder.Enabled = True
            cbtEditWorkOrder.Enabled = True
            popmnuWorkOrders.Items("ViewWorkOrder").Enabled = True
            popmnuWorkOrders.Items("EditWorkOrder").Enabled = True

            ' The delete item is visible only when AccessLevel equals 9; unlike the CInt tests
            ' above, a level above 9 hides it too.
            If frmZALVINIA.ZALVINIA.User.AccessLevel <> "9" Then
                popmnuWorkOrders.Items("DeleteWorkOrder").Visible = False
            Else
                popmnuWorkOrders.Items("DeleteWorkOrder").Visible = True
            End If

        End If

        'Requisition Orders additional toolbar buttons set up
        If RequisitionOrderItemStampSelected = "" Then
            ' Requisition order view and edit need a non-empty RequisitionOrderItemStampSelected;
            ' no delete item is set for them here.
            cbtViewRequisitionOrder.Enabled = False
            cbtEditRequisitionOrder.Enabled = False
            popmnuRequisitionOrders.Items("ViewRequisitionOrder").Enabled = False
            popmnuRequisitionOrders.Items("EditRequisitionOrder").Enabled = False
        Else
            cbtViewRequisitionOrder.Enabled = True
            cbtEditRequisitionOrder.Enabled = True
            popmnuRequisitionOrders.Items("ViewRequisitionOrder").Enabled = True
            popmnuRequisitionOrders.Items("EditRequisitionOrder").Enabled = True
        End If


        'Orders tab pictures assignment
        Try
            ' Tab 1 shows an image chosen by the requisition order count: counts 0 to 9 use the
            ' image with the same index and ten or more use image 10, so 4 orders select image 4.
            ' If the list is Nothing, reading Count throws and the Catch falls back to image 0.
            i = RequisitionOrdersList.Count
            If i = 0 Then tabOrders.TabPages(1).ImageIndex = 0
            If i = 1 Then tabOrders.TabPages(1).ImageIndex = 1
            If i = 2 Then tabOrders.TabPages(1).ImageIndex = 2
            If i = 3 Then tabOrders.TabPages(1).ImageIndex = 3
            If i = 4 Then tabOrders.TabPages(1).ImageIndex = 4
            If i = 5 Then tabOrders.TabPages(1).ImageIndex = 5
            If i = 6 Then tabOrders.TabPages(1).ImageIndex = 6
            If i = 7 Then tabOrders.TabPages(1).ImageIndex = 7
            If i = 8 Then tabOrders.TabPages(1).ImageIndex = 8
            If i = 9 Then tabOrders.TabPages(1).ImageIndex = 9
            If i > 9 Then tabOrders.TabPages(1).ImageIndex = 10
        Catch ex As Exception
            tabOrders.TabPages(1).ImageIndex = 0
        End Try

        Try
            ' Tab 2 uses the same scheme offset by 11: image 11 plus the count for 0 to 9 work
            ' orders and image 21 for ten or more, so 3 work orders give image 14 and a missing
            ' list gives image 11.
            i = WorkOrdersList.Count
            If i = 0 Then tabOrders.TabPages(2).ImageIndex = 11
            If i = 1 Then tabOrders.TabPages(2).ImageIndex = 12
            If i = 2 Then tabOrders.TabPages(2).ImageIndex = 13
            If i = 3 Then tabOrders.TabPages(2).ImageIndex = 14
            If i = 4 Then tabOrders.TabPages(2).ImageIndex = 15
            If i = 5 Then tabOrders.TabPages(2).ImageIndex = 16
            If i = 6 Then tabOrders.TabPages(2).ImageIndex = 17
            If i = 7 Then tabOrders.TabPages(2).ImageIndex = 18
            If i = 8 Then tabOrders.TabPages(2).ImageIndex = 19
            If i = 9 Then tabOrders.TabPages(2).ImageIndex = 20
            If i > 9 Then tabOrders.TabPages(2).ImageIndex = 21
        Catch ex As Exception
            tabOrders.TabPages(2).ImageIndex = 11

        End Try

        'components tab
        Try
            ' Tab 0 only separates no spare parts (image 22) from any parts (image 23), and falls
            ' back to image 22 when the list is missing.
            i = SparePartsList.Count
            If i = 0 Then tabOrders.TabPages(0).ImageIndex = 22
            If Not i = 0 Then tabOrders.TabPages(0).ImageIndex = 23
        Catch ex As Exception
            tabOrders.TabPages(0).ImageIndex = 22
        End Try

        'Component find panel criteria CheckedComboBoxEdit items
        If flagFindComponents = True Then
            ' Each find flag drives the check box at a fixed position, 0 to 6, in the order
            ' components, parts, jobs, requisition orders, work orders, log reports and log
            ' transactions, so the item order in chkFindCriteria must match.
            chkFindCriteria.Properties.Items(0).CheckState = CheckState.Checked
        Else
            chkFindCriteria.Properties.Items(0).CheckState = CheckState.Unchecked
        End If
        If flagFindParts = True Then
            chkFindCriteria.Properties.Items(1).CheckState = CheckState.Checked
        Else
            chkFindCriteria.Properties.Items(1).CheckState = CheckState.Unchecked
        End If
        If flagFindJobs = True Then
            chkFindCriteria.Properties.Items(2).CheckState = CheckState.Checked
        Else
            chkFindCriteria.Properties.Items(2).CheckState = CheckState.Unchecked
        End If
        If flagFindRO = True Then
            chkFindCriteria.Properties.Items(3).CheckState = CheckState.Checked
        Else
            chkFindCriteria.Properties.Items(3).CheckState = CheckState.Unchecked
        End If
        If flagFindWO = True Then
            chkFindCriteria.Properties.Items(4).CheckState = CheckState.Checked
        Else
            chkFindCriteria.Properties.Items(4).CheckState = CheckState.Unchecked
        End If
        If flagFindLogReports = True Then
            chkFindCriteria.Properties.Items(5).CheckState = CheckState.Checked
        Else
            chkFindCriteria.Properties.Items(5).CheckState = CheckState.Unchecked
        End If
        If flagFindLogTransactions = True Then
            chkFindCriteria.Properties.Items(6).CheckState = CheckState.Checked
        Else
            chkFindCriteria.Properties.Items(6).CheckState = CheckState.Unchecked
        End If

        'configure engine reports allowed only for chosen group of users
        If mnuEngineReportConfigurator.Enabled = True Then
            ' GetAccessGranted is asked only while the configurator item is enabled, so an item
            ' already off stays off.
            mnuEngineReportConfigurator.Enabled = GetAccessGranted("ComponentsManager", "EditEngineReportConfiguration", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If


        'disabling functionality in chosen forms for chosen user groups

        If mnuNewComponent.Enabled Then mnuNewComponent.Enabled = GetAccessGranted("ComponentsManager", "NewComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        ' From here each action left enabled by the rules above is checked against the user's
        ' access level under a form and action key and turned off if access is not granted;
        ' disabled actions are skipped, so this pass never enables anything. The New part items
        ' share the "NewComponent" key with the New component items.
        If mnuNewPart.Enabled Then mnuNewPart.Enabled = GetAccessGranted("ComponentsManager", "NewComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuNewItem.DropDownItems("NewComponent").Enabled Then popmnuNewItem.DropDownItems("NewComponent").Enabled = GetAccessGranted("ComponentsManager", "NewComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuNewItem.DropDownItems("NewPart").Enabled Then popmnuNewItem.DropDownItems("NewPart").Enabled = GetAccessGranted("ComponentsManager", "NewComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If mnuEditComponent.Enabled Then mnuEditComponent.Enabled = GetAccessGranted("ComponentsManager", "EditComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If popmnuComponents.Items("EditComponent").Enabled Then popmnuComponents.Items("EditComponent").Enabled = GetAccessGranted("ComponentsManager", "EditComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        ' The delete checks come after the order and job count rule, so deletion needs both the
        ' rules and the access grant to allow it.
        If mnuDeleteComponent.Enabled Then mnuDeleteComponent.Enabled = GetAccessGranted("ComponentsManager", "DeleteComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuComponents.Items("DeleteComponent").Enabled Then popmnuComponents.Items("DeleteComponent").Enabled = GetAccessGranted("ComponentsManager", "DeleteComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If cbtExchangeComponent.Enabled Then cbtExchangeComponent.Enabled = GetAccessGranted("ComponentsManager", "ExchangeComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If cbtReplaceComponent.Enabled Then cbtReplaceComponent.Enabled = GetAccessGranted("ComponentsManager", "ReplaceComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuComponents.Items("ExchangeComponentCOM").Enabled Then popmnuComponents.Items("ExchangeComponentCOM").Enabled = GetAccessGranted("ComponentsManager", "ExchangeComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuComponents.Items("ReplaceComponentCOM").Enabled Then popmnuComponents.Items("ReplaceComponentCOM").Enabled = GetAccessGranted("ComponentsManager", "ReplaceComponent", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        ' Inventory actions use the "InventarisationOperation" key and part transfers the
        ' "TransferPart" key, for the toolbar buttons and the pop-up items alike.
        If cbtInventarisationOperation.Enabled Then cbtInventarisationOperation.Enabled = GetAccessGranted("ComponentsManager", "InventarisationOperation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuComponents.Items("InventarisationOperation").Enabled Then popmnuComponents.Items("InventarisationOperation").Enabled = GetAccessGranted("ComponentsManager", "InventarisationOperation", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)


        If cbtTransferPart.Enabled Then cbtTransferPart.Enabled = GetAccessGranted("ComponentsManager", "TransferPart", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuComponents.Items("TransferLoanPart").Enabled Then popmnuComponents.Items("TransferLoanPart").Enabled = GetAccessGranted("ComponentsManager", "TransferPart", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        ' All three job creation controls are checked under the same "NewPeriodicJob" key.
        If cbtNewJob.Enabled Then cbtNewJob.Enabled = GetAccessGranted("ComponentsManager", "NewPeriodicJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuComponents.Items("NewPeriodicJob").Enabled Then popmnuComponents.Items("NewPeriodicJob").Enabled = GetAccessGranted("ComponentsManager", "NewPeriodicJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuJobs.Items("NewJob").Enabled Then popmnuJobs.Items("NewJob").Enabled = GetAccessGranted("ComponentsManager", "NewPeriodicJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If cbtEditJob.Enabled Then cbtEditJob.Enabled = GetAccessGranted("ComponentsManager", "EditPeriodicJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuJobs.Items("EditJob").Enabled Then popmnuJobs.Items("EditJob").Enabled = GetAccessGranted("ComponentsManager", "EditPeriodicJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If cbtDeleteJob.Enabled Then cbtDeleteJob.Enabled = GetAccessGranted("ComponentsManager", "DeletePeriodicJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuJobs.Items("DeleteJob").Enabled Then popmnuJobs.Items("DeleteJob").Enabled = GetAccessGranted("ComponentsManager", "DeletePeriodicJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        ' Work order creation is checked under "NewWorkOrder" for the toolbar button, the
        ' components pop-up item and the work orders pop-up item.
        If cbtNewWorkOrder.Enabled Then cbtNewWorkOrder.Enabled = GetAccessGranted("ComponentsManager", "NewWorkOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuComponents.Items("NewWorkOrderCOM").Enabled Then popmnuComponents.Items("NewWorkOrderCOM").Enabled = GetAccessGranted("ComponentsManager", "NewWorkOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuWorkOrders.Items("NewWorkOrderWO").Enabled Then popmnuWorkOrders.Items("NewWorkOrderWO").Enabled = GetAccessGranted("ComponentsManager", "NewWorkOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If cbtEditWorkOrder.Enabled Then cbtEditWorkOrder.Enabled = GetAccessGranted("ComponentsManager", "EditWorkOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuWorkOrders.Items("EditWorkOrder").Enabled Then popmnuWorkOrders.Items("EditWorkOrder").Enabled = GetAccessGranted("ComponentsManager", "EditWorkOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        ' Among the requisition order actions only editing is access-checked; viewing keeps the
        ' state set above.
        If cbtEditRequisitionOrder.Enabled Then cbtEditRequisitionOrder.Enabled = GetAccessGranted("ComponentsManager", "EditRequisitionOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuRequisitionOrders.Items("EditRequisitionOrder").Enabled Then popmnuRequisitionOrders.Items("EditRequisitionOrder").Enabled = GetAccessGranted("ComponentsManager", "EditRequisitionOrder", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)


    End Sub


End Class
