' Recomputes the requisition order dialog's window title, header icon and the read-only or enabled
' state of its header fields, grid combos, order buttons, item buttons and item popup menu from
' the dialog's current state. It reads flagOpenMode, flagIsConsumable, the statuses and item list
' of RequisitionOrderHeaderEdited, and the selected item given by
' RequisitionOrderItemStampSelected and RequisitionOrderItemIndex, and it writes nothing back to
' them. Control runs through four stages in a fixed order: the status icon, a reset of most
' controls to editable, a mode branch that narrows that state, and two access checks through
' GetAccessGranted. The header and the selection fields must already reflect the change being
' shown when this is called, because every rule is evaluated from them on each call.
Imports DevExpress.Utils.Behaviors.Common
Imports DevExpress.XtraGrid.Columns

Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Partial Public Class dlgRequisitionOrderNewEdit
    ''' <summary>
    ''' Takes no arguments and returns nothing. It reads dialog fields and writes only control state
    ''' and the window title, so rerunning it after a status change, a mode change or a new item
    ''' selection alters no order data, only what the user may do next.
    ''' </summary>
    Sub SetUpButtons()

        Dim flagTrue As Boolean = True

        ' The title is rebuilt on every call, e.g. number 42 opened for editing gives "Requisition
        ' order: 42 - [Edit]".
        Me.Text = "Requisition order: " & RequisitionOrderHeaderEdited.RequisitionOrderNumber & " - [" & flagOpenMode & "]"

        ' The status values are compared as literal strings throughout this method, so renaming a
        ' status means changing every case here.
        Select Case RequisitionOrderHeaderEdited.SendingStatus

            Case "Not sent"

                picHeader.Image = My.Resources.ROSingleNotSent_32

            Case "Sent"

                picHeader.Image = My.Resources.ROSingleSent_32

            Case "Sent fixed"

                picHeader.Image = My.Resources.ROSingleSentFixed_32

        End Select


        ' Runs after the sending-status image, so a "Filed" or "Canceled" order shows its own icon
        ' over the sending icon. Any other order status keeps the sending icon, and an unknown
        ' sending status keeps whatever image was shown before.
        Select Case RequisitionOrderHeaderEdited.OrderStatus

            Case "Filed"

                picHeader.Image = My.Resources.ROSingleFiled_32

            Case "Canceled"

                picHeader.Image = My.Resources.ROSingleCanceled_32

        End Select

                ' Every control is first reset to its editable or enabled state, and the mode
                ' branches below then narrow it. Each state is therefore computed fresh on every
                ' call, so this method can be rerun after any selection or status change. It also
                ' means a mode value other than "New", "Edit" or "View" leaves everything in this
                ' editable state.
                txtRequisitionOrderTitle.Properties.ReadOnly = False
                cmbGeneralDepartment.Properties.ReadOnly = False
                memtxtRemarks.Properties.ReadOnly = False
                chkIsOrderDate.Properties.ReadOnly = False
                dtpOrderDate.Properties.ReadOnly = False
                chkIsDeliveryDate.Properties.ReadOnly = False
                dtpDeliveryDate.Properties.ReadOnly = False
                cmbPriority.Properties.ReadOnly = False

                ' Both checkboxes get Enabled and ReadOnly reset here because the branches use the
                ' two flags differently: New and Edit switch Enabled, and only View sets ReadOnly.
                ' Resetting ReadOnly to False is what undoes a View call when the same dialog is
                ' later set up in another mode.
                chkApproveOrder.Enabled = True
                chkApproveOrder.ReadOnly = False
                chkMonitOrder.Enabled = True
                chkMonitOrder.ReadOnly = False
                ' The monitor date is made read-only here, and no branch below changes it, so in
                ' every mode the date can only be shown, never typed in this dialog.
                dtpMonitDate.Properties.ReadOnly = True

                cmbgridComponentTechnicalDesription.Properties.ReadOnly = False
                ' Button index 1 is switched together with ReadOnly so it follows the editor's
                ' lock state. Each of these grid combos needs at least two buttons, or this
                ' indexing fails.
                cmbgridComponentTechnicalDesription.Properties.Buttons(CType(1, Integer)).Enabled = True
                cmbgridComponentManufacturer.Properties.ReadOnly = False
                cmbgridComponentManufacturer.Properties.Buttons(CType(1, Integer)).Enabled = True
                ' cmbTechnicalManager is a plain combo with no button toggled, unlike the grid
                ' combos around it, so in every branch only its ReadOnly flag changes. The same
                ' holds for txtDeliveryCondition further down.
                cmbTechnicalManager.Properties.ReadOnly = False

                cmbgridVendorSupplier.Properties.ReadOnly = False
                cmbgridVendorSupplier.Properties.Buttons(CType(1, Integer)).Enabled = True
                cmbgridDeliveryPlace.Properties.ReadOnly = False
                cmbgridDeliveryPlace.Properties.Buttons(CType(1, Integer)).Enabled = True
                txtDeliveryCondition.Properties.ReadOnly = False
                cmbgridAgent.Properties.ReadOnly = False
                cmbgridAgent.Properties.Buttons(CType(1, Integer)).Enabled = True
                cmbgridInvoicingAddress.Properties.ReadOnly = False
                cmbgridInvoicingAddress.Properties.Buttons(CType(1, Integer)).Enabled = True

                cbtSendOrder.Enabled = True
                cbtSendBack.Enabled = True
                cbtDeliveryReport.Enabled = True

                ' The item buttons start enabled, but cbtPrintLabels and every
                ' popmnuRequisitionOrderItems entry are not part of this reset. Wherever a branch
                ' below does not set one of them, it keeps the value left by the previous call,
                ' for example all menu entries when flagOpenMode matches none of the three modes.
                cbtAddItem.Enabled = True
                cbtEditItem.Enabled = True
                cbtCancelItem.Enabled = True
                cbtReceiveItem.Enabled = True
                cbtCompleteItem.Enabled = True
                cbtSplitItem.Enabled = True

        ' RequisitionOrder
                        Select Case flagOpenMode

                            ' A new order has no stored statuses to check, so this branch never
                            ' reads SendingStatus, OrderStatus or the item list; it depends only
                            ' on the consumable flag and on whether an item is selected.
                            Case "New"

                                    ' These repeat the reset values, so in New mode the department
                                    ' combo is editable as well. This differs from Edit mode,
                                    ' where it starts locked, and the department access check at
                                    ' the end does not run in New mode.
                                    txtRequisitionOrderTitle.Properties.ReadOnly = False
                                    cmbGeneralDepartment.Properties.ReadOnly = False
                                    memtxtRemarks.Properties.ReadOnly = False
                                    chkIsOrderDate.Properties.ReadOnly = False
                                    dtpOrderDate.Properties.ReadOnly = False
                                    chkIsDeliveryDate.Properties.ReadOnly = False
                                    dtpDeliveryDate.Properties.ReadOnly = False
                                    cmbPriority.Properties.ReadOnly = False

                                    ' A new order cannot be approved or monitored until it exists
                                    ' and has been sent, so both stay off whatever the access
                                    ' level.
                                    chkApproveOrder.Enabled = False
                                    chkMonitOrder.Enabled = False

                                    ' All six grid combos and their index-1 buttons are open in
                                    ' New mode, whatever the consumable flag is, so vendor,
                                    ' delivery place, agent and invoicing address can all be
                                    ' chosen here.
                                    cmbgridComponentTechnicalDesription.Properties.ReadOnly = False
                                    cmbgridComponentTechnicalDesription.Properties.Buttons(CType(1, Integer)).Enabled = True
                                    cmbgridComponentManufacturer.Properties.ReadOnly = False
                                    cmbgridComponentManufacturer.Properties.Buttons(CType(1, Integer)).Enabled = True
                                    cmbTechnicalManager.Properties.ReadOnly = False

                                    cmbgridVendorSupplier.Properties.ReadOnly = False
                                    cmbgridVendorSupplier.Properties.Buttons(CType(1, Integer)).Enabled = True
                                    cmbgridDeliveryPlace.Properties.ReadOnly = False
                                    cmbgridDeliveryPlace.Properties.Buttons(CType(1, Integer)).Enabled = True
                                    txtDeliveryCondition.Properties.ReadOnly = False
                                    cmbgridAgent.Properties.ReadOnly = False
                                    cmbgridAgent.Properties.Buttons(CType(1, Integer)).Enabled = True
                                    cmbgridInvoicingAddress.Properties.ReadOnly = False
                                    cmbgridInvoicingAddress.Properties.Buttons(CType(1, Integer)).Enabled = True


                                    ' Sending, sending back and the delivery report all need a
                                    ' stored order, so they are off in New mode.
                                    cbtSendOrder.Enabled = False
                                    cbtSendBack.Enabled = False
                                    cbtDeliveryReport.Enabled = False

                        ' Only consumable orders allow adding items. Non-consumable orders instead
                        ' get label printing and lose Add, even in New mode.
                        If flagIsConsumable = True Then

                            ' Each toolbar button is set side by side with its popup-menu entry in
                            ' every branch, so the button and the right-click menu offer the same
                            ' actions. A new item action needs both its button and its menu entry
                            ' handled in each branch of this method.
                            cbtAddItem.Enabled = True
                            ' The popup menu must contain items with exactly these names, because
                            ' every lookup in this method is by name.
                            popmnuRequisitionOrderItems.Items("NewRequisitionOrderItem").Enabled = True

                            ' In New mode a selected item can only be viewed, edited or canceled.
                            ' Receiving, completing and splitting need an order that has been
                            ' sent.
                            If Not RequisitionOrderItemStampSelected = "" Then

                                cbtEditItem.Enabled = True
                                cbtCancelItem.Enabled = True
                                cbtReceiveItem.Enabled = False
                                cbtCompleteItem.Enabled = False
                                cbtSplitItem.Enabled = False

                                ' The View entry has no toolbar button of its own. In New and Edit
                                ' mode it is enabled only while an item is selected; in View mode
                                ' it is enabled whether or not an item is selected.
                                popmnuRequisitionOrderItems.Items("ViewRequisitionOrderItem").Enabled = True
                                popmnuRequisitionOrderItems.Items("EditRequisitionOrderItem").Enabled = True
                                popmnuRequisitionOrderItems.Items("CancelRequisitionOrderItem").Enabled = True
                                popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = False
                                popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = False
                                popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                            Else

                                ' An empty RequisitionOrderItemStampSelected means nothing is
                                ' selected. New mode never reads RequisitionOrderItemIndex, so an
                                ' index left over from an earlier selection cannot cause a lookup
                                ' in this branch.
                                cbtEditItem.Enabled = False
                                cbtCancelItem.Enabled = False
                                cbtReceiveItem.Enabled = False
                                cbtCompleteItem.Enabled = False
                                cbtSplitItem.Enabled = False


                                popmnuRequisitionOrderItems.Items("ViewRequisitionOrderItem").Enabled = False
                                popmnuRequisitionOrderItems.Items("EditRequisitionOrderItem").Enabled = False
                                popmnuRequisitionOrderItems.Items("CancelRequisitionOrderItem").Enabled = False
                                popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = False
                                popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = False
                                popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                            End If

                            cbtPrintLabels.Enabled = False

                        Else

                                    cbtPrintLabels.Enabled = True

                                    cbtAddItem.Enabled = False
                            popmnuRequisitionOrderItems.Items("NewRequisitionOrderItem").Enabled = False

                            ' Apart from Add and Print labels, this non-consumable branch sets
                            ' exactly the same values as the consumable branch above, so in New
                            ' mode the rules for a selected item do not depend on the consumable
                            ' flag.
                            If Not RequisitionOrderItemStampSelected = "" Then

                                    cbtEditItem.Enabled = True
                                    cbtCancelItem.Enabled = True
                                    cbtReceiveItem.Enabled = False
                                    cbtCompleteItem.Enabled = False
                                    cbtSplitItem.Enabled = False

                                    popmnuRequisitionOrderItems.Items("ViewRequisitionOrderItem").Enabled = True
                                    popmnuRequisitionOrderItems.Items("EditRequisitionOrderItem").Enabled = True
                                    popmnuRequisitionOrderItems.Items("CancelRequisitionOrderItem").Enabled = True
                                    popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = False
                                    popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = False
                                    popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                                Else

                                    cbtEditItem.Enabled = False
                                    cbtCancelItem.Enabled = False
                                    cbtReceiveItem.Enabled = False
                                    cbtCompleteItem.Enabled = False
                                    cbtSplitItem.Enabled = False

                                        popmnuRequisitionOrderItems.Items("ViewRequisitionOrderItem").Enabled = False
                                        popmnuRequisitionOrderItems.Items("EditRequisitionOrderItem").Enabled = False
                                        popmnuRequisitionOrderItems.Items("CancelRequisitionOrderItem").Enabled = False
                                        popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = False
                                        popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = False
                                        popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False


                            End If

                        End If



                            ' Edit mode works in two layers. Header fields, grid combos and order
                            ' buttons depend on the order status and the sending status; the item
                            ' buttons after the inner End If depend on the consumable flag, the
                            ' sending status and the selected item's own status, and they apply
                            ' whether or not the order is "Active".
                            Case "Edit"

                                ' Left side fields (status = active)
                                If Not RequisitionOrderHeaderEdited.OrderStatus = "Active" Then

                                            ' Any order status other than "Active", such as
                                            ' "Filed" or "Canceled", locks the whole header here.
                                            ' The item rules further down still run, so a "Filed"
                                            ' order that was "Sent" and has a selected "Not
                                            ' received" item still enables Receive and Complete.
                                            txtRequisitionOrderTitle.Properties.ReadOnly = True
                                            cmbGeneralDepartment.Properties.ReadOnly = True
                                            memtxtRemarks.Properties.ReadOnly = True
                                            chkIsOrderDate.Properties.ReadOnly = True
                                            dtpOrderDate.Properties.ReadOnly = True
                                            chkIsDeliveryDate.Properties.ReadOnly = True
                                            dtpDeliveryDate.Properties.ReadOnly = True
                                            cmbPriority.Properties.ReadOnly = True

                                    ' Disabling Approve here also means the access check at the
                                    ' end skips GetAccessGranted entirely for a non-active order,
                                    ' since that check runs only while Approve is still enabled.
                                    chkApproveOrder.Enabled = False
                                    chkMonitOrder.Enabled = False

                                            cmbgridComponentTechnicalDesription.Properties.ReadOnly = True
                                            cmbgridComponentTechnicalDesription.Properties.Buttons(CType(1, Integer)).Enabled = False
                                            cmbgridComponentManufacturer.Properties.ReadOnly = True
                                            cmbgridComponentManufacturer.Properties.Buttons(CType(1, Integer)).Enabled = False
                                            cmbTechnicalManager.Properties.ReadOnly = True

                                            cmbgridVendorSupplier.Properties.ReadOnly = True
                                            cmbgridVendorSupplier.Properties.Buttons(CType(1, Integer)).Enabled = False
                                            cmbgridDeliveryPlace.Properties.ReadOnly = True
                                            cmbgridDeliveryPlace.Properties.Buttons(CType(1, Integer)).Enabled = False
                                            txtDeliveryCondition.Properties.ReadOnly = True
                                            cmbgridAgent.Properties.ReadOnly = True
                                            cmbgridAgent.Properties.Buttons(CType(1, Integer)).Enabled = False
                                            cmbgridInvoicingAddress.Properties.ReadOnly = True
                                            cmbgridInvoicingAddress.Properties.Buttons(CType(1, Integer)).Enabled = False

                                    ' A non-active order offers neither Send nor Send back,
                                    ' whatever its sending status, so a filed or canceled order
                                    ' cannot be sent or withdrawn from this dialog.
                                    cbtSendOrder.Enabled = False
                                    cbtSendBack.Enabled = False

                                    ' This is the same receiving rule as the active branch below,
                                    ' so a completed delivery can still be reported after the
                                    ' order has been filed or canceled.
                                    If RequisitionOrderHeaderEdited.ReceivingStatus = "Completed" Then
                                        cbtDeliveryReport.Enabled = True
                                    Else
                                        cbtDeliveryReport.Enabled = False
                                    End If

                                Else

                                    txtRequisitionOrderTitle.Properties.ReadOnly = False
                                    ' The department stays locked here even on an active order,
                                    ' unlike the other header fields. Only the access check at the
                                    ' end of the method can unlock it.
                                    cmbGeneralDepartment.Properties.ReadOnly = True
                                            memtxtRemarks.Properties.ReadOnly = False
                                            chkIsOrderDate.Properties.ReadOnly = False
                                            dtpOrderDate.Properties.ReadOnly = False
                                            chkIsDeliveryDate.Properties.ReadOnly = False
                                            dtpDeliveryDate.Properties.ReadOnly = False
                                            cmbPriority.Properties.ReadOnly = False


                                    ' On an active order these combos stay editable whatever the
                                    ' sending status, so vendor, delivery place, agent and
                                    ' invoicing address can still be changed after the order is
                                    ' "Sent" or "Sent fixed".
                                    cmbgridComponentTechnicalDesription.Properties.ReadOnly = False
                                    cmbgridComponentTechnicalDesription.Properties.Buttons(CType(1, Integer)).Enabled = True
                                    cmbgridComponentManufacturer.Properties.ReadOnly = False
                                    cmbgridComponentManufacturer.Properties.Buttons(CType(1, Integer)).Enabled = True
                                    cmbTechnicalManager.Properties.ReadOnly = False

                                    cmbgridVendorSupplier.Properties.ReadOnly = False
                                    cmbgridVendorSupplier.Properties.Buttons(CType(1, Integer)).Enabled = True
                                    cmbgridDeliveryPlace.Properties.ReadOnly = False
                                    cmbgridDeliveryPlace.Properties.Buttons(CType(1, Integer)).Enabled = True
                                    txtDeliveryCondition.Properties.ReadOnly = False
                                    cmbgridAgent.Properties.ReadOnly = False
                                    cmbgridAgent.Properties.Buttons(CType(1, Integer)).Enabled = True
                                    cmbgridInvoicingAddress.Properties.ReadOnly = False
                                    cmbgridInvoicingAddress.Properties.Buttons(CType(1, Integer)).Enabled = True

                                    ' Send and approval options follow the sending status in the
                                    ' order "Not sent", "Sent", "Sent fixed". An unlisted status
                                    ' keeps the enabled values from the reset at the top.
                                    Select Case RequisitionOrderHeaderEdited.SendingStatus

                                        ' Before sending, Send back, Approve and Monitor all stay
                                        ' off; only Send itself depends on this order's contents.
                                        Case "Not sent"

                                            cbtSendBack.Enabled = False
                                            chkApproveOrder.Enabled = False
                                            chkMonitOrder.Enabled = False

                                            ' An order with no items cannot be sent.
                                            If Not RequisitionOrderHeaderEdited.RequisitionOrderItems.Count = 0 Then

                                                ' For example, an active, unsent order with 3 items
                                                ' enables Send. Removing its last item and rerunning
                                                ' this method makes the count 0 and disables Send
                                                ' again.
                                                cbtSendOrder.Enabled = True

                                            Else

                                                cbtSendOrder.Enabled = False

                                            End If

                                        Case "Sent"

                                            cbtSendOrder.Enabled = False

                                            ' Sending back is allowed until receiving is complete;
                                            ' after that the sent order can no longer be
                                            ' withdrawn.
                                            If Not RequisitionOrderHeaderEdited.ReceivingStatus = "Completed" Then

                                                ' For example, a "Sent" order whose ReceivingStatus
                                                ' is any value other than "Completed" enables Send
                                                ' back; once receiving reaches "Completed" and this
                                                ' method reruns, Send back goes off.
                                                cbtSendBack.Enabled = True

                                            Else

                                                cbtSendBack.Enabled = False

                                            End If

                                            ' Approval needs at least one item. Monitoring stays
                                            ' off while the order is only "Sent"; it opens once
                                            ' the order is "Sent fixed".
                                            If Not RequisitionOrderHeaderEdited.RequisitionOrderItems.Count = 0 Then

                                        ' Approve enabled here is still subject to the access
                                        ' check at the end of the method, which may switch it off
                                        ' again for a user whose access level does not grant it.
                                        chkApproveOrder.Enabled = True
                                        chkMonitOrder.Enabled = False

                                            Else

                                        chkApproveOrder.Enabled = False
                                        chkMonitOrder.Enabled = False

                                            End If

                                        ' Once the order is "Sent fixed", neither Send nor Send
                                        ' back is offered, even while receiving is incomplete.
                                        ' This is unlike the "Sent" case, where Send back stays
                                        ' available until receiving is "Completed".
                                        Case "Sent fixed"

                                            cbtSendOrder.Enabled = False
                                            cbtSendBack.Enabled = False

                                            If Not RequisitionOrderHeaderEdited.RequisitionOrderItems.Count = 0 Then

                                        chkApproveOrder.Enabled = True

                                        ' Monitoring can be switched on once and is then locked,
                                        ' so an order already flagged IsMonit cannot be toggled
                                        ' again here.
                                        Select Case RequisitionOrderHeaderEdited.IsMonit

                                            Case True

                                                ' The order is already monitored, so the checkbox
                                                ' keeps showing its state but cannot be changed
                                                ' here.
                                                chkMonitOrder.Enabled = False

                                            Case False

                                                ' For example, a "Sent fixed" order with 2 items and
                                                ' IsMonit False enables both Approve and Monitor.
                                                ' After IsMonit becomes True and this method reruns,
                                                ' Approve stays enabled and Monitor is disabled.
                                                chkMonitOrder.Enabled = True

                                        End Select

                                            Else

                                        ' With no items, neither checkbox is offered, even on a
                                        ' fixed order; this mirrors the item-count rule of the
                                        ' "Sent" case.
                                        chkApproveOrder.Enabled = False
                                        chkMonitOrder.Enabled = False

                                            End If


                                    End Select

                                    ' The delivery report depends only on the receiving status,
                                    ' not on the sending status, and opens once receiving is
                                    ' "Completed".
                                    If RequisitionOrderHeaderEdited.ReceivingStatus = "Completed" Then

                                                cbtDeliveryReport.Enabled = True

                                            Else

                                                cbtDeliveryReport.Enabled = False

                                            End If


                        End If

                            If flagIsConsumable = True Then

                                ' A consumable order never gets Print labels in Edit mode, while
                                ' the non-consumable branch below enables it whatever the order or
                                ' sending status, including for a non-active order.
                                cbtPrintLabels.Enabled = False

                                    ' Items can be added only while the order is active and not
                                    ' yet sent. After sending, the item list is fixed apart from
                                    ' receiving and splitting.
                                    If RequisitionOrderHeaderEdited.OrderStatus = "Active" And RequisitionOrderHeaderEdited.SendingStatus = "Not sent" Then

                                        ' For example, an "Active" order that is "Not sent"
                                        ' enables Add. The same order after sending, or a "Filed"
                                        ' order that was never sent, disables it. VB's And
                                        ' evaluates both comparisons, and each only reads a string
                                        ' property.
                                        cbtAddItem.Enabled = True
                                        popmnuRequisitionOrderItems.Items("NewRequisitionOrderItem").Enabled = True

                                    Else

                                        cbtAddItem.Enabled = False
                                        popmnuRequisitionOrderItems.Items("NewRequisitionOrderItem").Enabled = False

                                    End If


                                ' A selected item always gets View here. Which of its other
                                ' actions open depends first on the order's sending status and
                                ' then on that item's own OrderItemStatus.
                                If Not RequisitionOrderItemStampSelected = "" Then

                                    ' Before sending, items are edited or canceled. After sending,
                                    ' they are received or completed instead, so the two groups of
                                    ' actions never apply together.
                                    Select Case RequisitionOrderHeaderEdited.SendingStatus

                                        ' Before sending, Split is offered alongside Edit and
                                        ' Cancel, so an unsent item that is not canceled and not
                                        ' flagged IsNew can be divided before the order goes out.
                                        Case "Not sent"

                                            ' RequisitionOrderItemIndex must point at the selected
                                            ' item inside RequisitionOrderItems whenever
                                            ' RequisitionOrderItemStampSelected is non-empty.
                                            ' Otherwise this lookup and the ones below read the
                                            ' wrong item or go out of range.
                                            Select Case RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).OrderItemStatus

                                                ' A canceled item is final. It cannot be edited,
                                                ' canceled again or split, but it can still be
                                                ' viewed.
                                                Case "Canceled"

                                                    cbtEditItem.Enabled = False
                                                    cbtCancelItem.Enabled = False
                                                    popmnuRequisitionOrderItems.Items("EditRequisitionOrderItem").Enabled = False
                                                    popmnuRequisitionOrderItems.Items("CancelRequisitionOrderItem").Enabled = False
                                                    cbtSplitItem.Enabled = False
                                                    popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                                                Case Else

                                                    ' Any item status other than "Canceled", including
                                                    ' one not listed anywhere in this method, counts as
                                                    ' live here, so the item can be edited and canceled.
                                                    cbtEditItem.Enabled = True
                                                    cbtCancelItem.Enabled = True
                                                    popmnuRequisitionOrderItems.Items("EditRequisitionOrderItem").Enabled = True
                                                    popmnuRequisitionOrderItems.Items("CancelRequisitionOrderItem").Enabled = True

                                                    ' Items flagged IsNew cannot be split; only items
                                                    ' without that flag offer Split.
                                                    If RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).IsNew = True Then

                                                        cbtSplitItem.Enabled = False
                                                        popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                                                    Else

                                                        cbtSplitItem.Enabled = True
                                                        popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = True

                                                    End If

                                            End Select


                                                ' Receive and Complete need a sent order, so they
                                                ' stay off for every item while the order is "Not
                                                ' sent".
                                                cbtReceiveItem.Enabled = False
                                                cbtCompleteItem.Enabled = False
                                                popmnuRequisitionOrderItems.Items("ViewRequisitionOrderItem").Enabled = True
                                                popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = False
                                                popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = False

                                        ' This covers both "Sent" and "Sent fixed": item contents
                                        ' are frozen and only receiving actions depend on the
                                        ' item's status.
                                        Case Else

                                            cbtEditItem.Enabled = False
                                            cbtCancelItem.Enabled = False
                                            popmnuRequisitionOrderItems.Items("ViewRequisitionOrderItem").Enabled = True
                                            popmnuRequisitionOrderItems.Items("EditRequisitionOrderItem").Enabled = False
                                            popmnuRequisitionOrderItems.Items("CancelRequisitionOrderItem").Enabled = False

                                            ' An item status not matched by the cases below
                                            ' changes none of Receive, Complete or Split. Their
                                            ' buttons then keep the enabled values from the reset
                                            ' at the top, and their menu entries keep whatever the
                                            ' previous call left.
                                            Select Case RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).OrderItemStatus

                                                ' A not-received item can be received, completed or,
                                                ' unless flagged IsNew, split.
                                                Case "Not received"

                                                    ' For example, on a sent order a "Not received" item
                                                    ' with IsNew False enables Receive, Complete and
                                                    ' Split; the same item with IsNew True enables only
                                                    ' Receive and Complete.
                                                    cbtReceiveItem.Enabled = True
                                                    cbtCompleteItem.Enabled = True
                            If RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).IsNew = True Then

                                cbtSplitItem.Enabled = False
                                popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                            Else

                                cbtSplitItem.Enabled = True
                                popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = True

                            End If

                                                    popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = True
                                                    popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = True

                                                ' A partly received item can always be split,
                                                ' without the IsNew check used for not-received
                                                ' items.
                                                Case "Partly received"

                                                    cbtReceiveItem.Enabled = True
                                                    cbtCompleteItem.Enabled = True
                                                    cbtSplitItem.Enabled = True
                                                    popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = True
                                                    popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = True
                                                    popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = True

                                                ' Completed and canceled items allow no further
                                                ' receiving actions.
                                                Case "Completed"

                                                    cbtReceiveItem.Enabled = False
                                                    cbtCompleteItem.Enabled = False
                                                    cbtSplitItem.Enabled = False
                                                    popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = False
                                                    popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = False
                                                    popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                                                Case "Canceled"

                                                    cbtReceiveItem.Enabled = False
                                                    cbtCompleteItem.Enabled = False
                                                    cbtSplitItem.Enabled = False
                                                    popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = False
                                                    popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = False
                                                    popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                                            End Select

                                    End Select

                                Else

                                    ' With no item selected, every item action is off. New stays
                                    ' governed by the add rule above, so items can still be added.
                                    cbtEditItem.Enabled = False
                                    cbtCancelItem.Enabled = False
                                    cbtReceiveItem.Enabled = False
                                    cbtCompleteItem.Enabled = False
                                    cbtSplitItem.Enabled = False

                                    ' The popup entries mirror the buttons, plus View, which in
                                    ' Edit mode also needs a selection; the New entry is left as
                                    ' the add rule above set it.
                                    popmnuRequisitionOrderItems.Items("ViewRequisitionOrderItem").Enabled = False
                                    popmnuRequisitionOrderItems.Items("EditRequisitionOrderItem").Enabled = False
                                    popmnuRequisitionOrderItems.Items("CancelRequisitionOrderItem").Enabled = False
                                    popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = False
                                    popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = False
                                    popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                                End If

                                Else

                                    ' Non-consumable orders print labels but never add items
                                    ' through this dialog. The rest of the item rules match the
                                    ' consumable branch.
                                    cbtPrintLabels.Enabled = True

                                    cbtAddItem.Enabled = False
                            popmnuRequisitionOrderItems.Items("NewRequisitionOrderItem").Enabled = False

                                If Not RequisitionOrderItemStampSelected = "" Then

                                    ' Any sending status other than "Not sent", including an
                                    ' unlisted one, takes the receiving path below, so Edit and
                                    ' Cancel go off for it.
                                    Select Case RequisitionOrderHeaderEdited.SendingStatus

                                        Case "Not sent"

                                            Select Case RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).OrderItemStatus

                                                Case "Canceled"

                                                    cbtEditItem.Enabled = False
                                                    cbtCancelItem.Enabled = False
                                                    popmnuRequisitionOrderItems.Items("EditRequisitionOrderItem").Enabled = False
                                                    popmnuRequisitionOrderItems.Items("CancelRequisitionOrderItem").Enabled = False
                                                    cbtSplitItem.Enabled = False
                                                    popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                                                Case Else

                                                    cbtEditItem.Enabled = True
                                                    cbtCancelItem.Enabled = True
                                                    popmnuRequisitionOrderItems.Items("EditRequisitionOrderItem").Enabled = True
                                                    popmnuRequisitionOrderItems.Items("CancelRequisitionOrderItem").Enabled = True

                                                    ' Same split rule as the consumable branch: items
                                                    ' flagged IsNew cannot be split.
                                                    If RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).IsNew = True Then

                                                        cbtSplitItem.Enabled = False
                                                        popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                                                    Else

                                                        cbtSplitItem.Enabled = True
                                                        popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = True

                                                    End If

                                            End Select


                                        cbtReceiveItem.Enabled = False
                                        cbtCompleteItem.Enabled = False
                                        popmnuRequisitionOrderItems.Items("ViewRequisitionOrderItem").Enabled = True
                                        popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = False
                                        popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = False

                                    Case Else

                                        cbtEditItem.Enabled = False
                                        cbtCancelItem.Enabled = False
                                        popmnuRequisitionOrderItems.Items("ViewRequisitionOrderItem").Enabled = True
                                        popmnuRequisitionOrderItems.Items("EditRequisitionOrderItem").Enabled = False
                                        popmnuRequisitionOrderItems.Items("CancelRequisitionOrderItem").Enabled = False

                                        ' Same receiving rules as the consumable branch; the two
                                        ' branches differ only in Add and Print labels.
                                        Select Case RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).OrderItemStatus

                                            Case "Not received"

                                                cbtReceiveItem.Enabled = True
                                                cbtCompleteItem.Enabled = True

                                                    If RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).IsNew = True Then

                                                        cbtSplitItem.Enabled = False
                                                        popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                                                    Else

                                                        cbtSplitItem.Enabled = True
                                                        popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = True

                                                    End If

                                                popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = True
                                                popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = True

                                            Case "Partly received"

                                                cbtReceiveItem.Enabled = True
                                                cbtCompleteItem.Enabled = True
                                                cbtSplitItem.Enabled = True
                                                popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = True
                                                popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = True
                                                popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = True

                                            Case "Completed"

                                                cbtReceiveItem.Enabled = False
                                                cbtCompleteItem.Enabled = False
                                                cbtSplitItem.Enabled = False
                                                popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = False
                                                popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = False
                                                popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                                            Case "Canceled"

                                                cbtReceiveItem.Enabled = False
                                                cbtCompleteItem.Enabled = False
                                                cbtSplitItem.Enabled = False
                                                popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = False
                                                popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = False
                                                popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                                        End Select


                                    End Select

                                Else

                                    ' With no selection and Add already off for a non-consumable
                                    ' order, every item button except Print labels is disabled,
                                    ' and only Print labels remains usable in the item toolbar.
                                    cbtEditItem.Enabled = False
                                    cbtCancelItem.Enabled = False
                                    cbtReceiveItem.Enabled = False
                                    cbtCompleteItem.Enabled = False
                                    cbtSplitItem.Enabled = False

                                    popmnuRequisitionOrderItems.Items("ViewRequisitionOrderItem").Enabled = False
                                    popmnuRequisitionOrderItems.Items("EditRequisitionOrderItem").Enabled = False
                                    popmnuRequisitionOrderItems.Items("CancelRequisitionOrderItem").Enabled = False
                                    popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = False
                                    popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = False
                                    popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                                End If

                            End If


                            ' View mode never checks OrderStatus or SendingStatus. Apart from the
                            ' delivery report, which follows ReceivingStatus, and Print labels,
                            ' which follows the consumable flag, everything it sets is the same
                            ' for every order.
                            Case "View"

                                txtRequisitionOrderTitle.Properties.ReadOnly = True
                                cmbGeneralDepartment.Properties.ReadOnly = True
                                memtxtRemarks.Properties.ReadOnly = True
                                chkIsOrderDate.Properties.ReadOnly = True
                                dtpOrderDate.Properties.ReadOnly = True
                                chkIsDeliveryDate.Properties.ReadOnly = True
                                dtpDeliveryDate.Properties.ReadOnly = True
                                cmbPriority.Properties.ReadOnly = True

                                ' View mode locks Approve and Monitor through ReadOnly, not
                                ' Enabled, so both still show their current values.
                                chkApproveOrder.ReadOnly = True
                                chkMonitOrder.ReadOnly = True

                                ' The grid combos and their index-1 buttons are locked here
                                ' exactly as on a non-active order in Edit mode.
                                cmbgridComponentTechnicalDesription.Properties.ReadOnly = True
                                cmbgridComponentTechnicalDesription.Properties.Buttons(CType(1, Integer)).Enabled = False
                                cmbgridComponentManufacturer.Properties.ReadOnly = True
                                cmbgridComponentManufacturer.Properties.Buttons(CType(1, Integer)).Enabled = False
                                cmbTechnicalManager.Properties.ReadOnly = True

                                cmbgridVendorSupplier.Properties.ReadOnly = True
                                cmbgridVendorSupplier.Properties.Buttons(CType(1, Integer)).Enabled = False
                                cmbgridDeliveryPlace.Properties.ReadOnly = True
                                cmbgridDeliveryPlace.Properties.Buttons(CType(1, Integer)).Enabled = False
                                txtDeliveryCondition.Properties.ReadOnly = True
                                cmbgridAgent.Properties.ReadOnly = True
                                cmbgridAgent.Properties.Buttons(CType(1, Integer)).Enabled = False
                                cmbgridInvoicingAddress.Properties.ReadOnly = True
                                cmbgridInvoicingAddress.Properties.Buttons(CType(1, Integer)).Enabled = False

                                ' Send and Send back are off in View mode whatever the sending
                                ' status, so an order cannot be sent or withdrawn while it is only
                                ' being viewed.
                                cbtSendOrder.Enabled = False
                                cbtSendBack.Enabled = False

                                ' Even in View mode the delivery report stays available once
                                ' receiving is "Completed", since it does not change the order.
                                If RequisitionOrderHeaderEdited.ReceivingStatus = "Completed" Then
                                    cbtDeliveryReport.Enabled = True
                                Else
                                    cbtDeliveryReport.Enabled = False
                                End If


                                ' Label printing follows the consumable flag in every mode,
                                ' including View.
                                If flagIsConsumable = True Then


                                    cbtPrintLabels.Enabled = False

                            Else

                                    cbtPrintLabels.Enabled = True

                            End If

                                    ' All item buttons go off without checking the selection, so
                                    ' no item action can be started from the toolbar in View mode,
                                    ' even when an item is selected.
                                    cbtAddItem.Enabled = False
                                    cbtEditItem.Enabled = False
                                    cbtCancelItem.Enabled = False
                                    cbtReceiveItem.Enabled = False
                                    cbtCompleteItem.Enabled = False
                                    cbtSplitItem.Enabled = False

                            popmnuRequisitionOrderItems.Items("NewRequisitionOrderItem").Enabled = False
                                    ' View item stays enabled even when no item is selected; every
                                    ' other item action is off in View mode.
                                    popmnuRequisitionOrderItems.Items("ViewRequisitionOrderItem").Enabled = True
                            popmnuRequisitionOrderItems.Items("EditRequisitionOrderItem").Enabled = False
                            popmnuRequisitionOrderItems.Items("CancelRequisitionOrderItem").Enabled = False
                            popmnuRequisitionOrderItems.Items("ReceiveRequisitionOrderItem").Enabled = False
                            popmnuRequisitionOrderItems.Items("CompleteRequisitionOrderItem").Enabled = False
                            popmnuRequisitionOrderItems.Items("SplitRequisitionOrderItem").Enabled = False

                End Select

        ' Runs only after the mode-specific rules, and only when those rules left Approve enabled.
        ' The access check can therefore turn approval off but never on. In View mode, Enabled
        ' still holds the True set at the top, so the check runs there too; the ReadOnly set in
        ' that branch is what blocks changes.
        If chkApproveOrder.Enabled = True Then
            ' GetAccessGranted receives the dialog name, the action name, the current user's
            ' access level and the connection string from frmZALVINIA.ZALVINIA, and its result
            ' replaces Enabled. For example, in Edit mode an active "Sent" order with 3 items
            ' reaches this line with Approve enabled and keeps it only if access is granted.
            chkApproveOrder.Enabled = GetAccessGranted("RequisitionOrderDialog", "Approve", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

        ' Runs after the Edit branch so access rights can make the department editable again. It
        ' acts only on active orders, where the combo always ends up read-only, so it can only
        ' grant editing, never take it away.
        If flagOpenMode = "Edit" And RequisitionOrderHeaderEdited.OrderStatus = "Active" Then
            If cmbGeneralDepartment.Properties.ReadOnly = True Then
                ' Not inverts the grant: if access is granted, ReadOnly becomes False and the
                ' department can be changed; if it is refused, the combo stays read-only as the
                ' Edit branch left it.
                cmbGeneralDepartment.Properties.ReadOnly = Not GetAccessGranted("RequisitionOrderDialog", "GeneralDepartment", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            End If
        End If

    End Sub

End Class
