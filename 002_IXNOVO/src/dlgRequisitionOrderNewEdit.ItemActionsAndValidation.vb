' Drives the requisition order edit dialog's item actions, header field edits and field
' validation. Each vendor, delivery place, agent and invoicing address picker copies its value
' into a stamp on RequisitionOrderHeaderEdited, calls RefreshCards, and then calls SetUpButtons.
' Toolbar buttons and context menu items both route to the shared proc routines. These routines
' open item, receive, split and log windows through frmZALVINIA.ZALVINIA.ManageFrame, and after a
' change in place they refresh the grid, reselect the item and recompute the order status. The
' flagLoadingData guard keeps handlers from writing back to the header while the form is being
' filled.
Imports DevExpress.XtraEditors

Partial Public Class dlgRequisitionOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

#Region "SHIPS"

    Private Sub cmbgridVendorSupplier_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbgridVendorSupplier.ButtonClick
        ' Button index 1 is the clear button, and it blanks both the editor and the header stamp.
        ' Assigning EditValue also raises EditValueChanged, which, outside loading, sets the stamp
        ' again to the empty string and calls SetUpButtons.
        If e.Button.Index = 1 Then
            cmbgridVendorSupplier.EditValue = ""
            RequisitionOrderHeaderEdited.VendorItemStamp = ""
            RequisitionOrderHeaderEdited.RefreshCards()
        End If
    End Sub

    Private Sub cmbgridVendorSupplier_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridVendorSupplier.EditValueChanged
        ' While the form is loading, the values being shown are not copied back into the header.
        If Not flagLoadingData Then
            ' The picker's EditValue is stored as text. After a clear it is the empty string.
            RequisitionOrderHeaderEdited.VendorItemStamp = cmbgridVendorSupplier.EditValue.ToString()
            RequisitionOrderHeaderEdited.RefreshCards()
            SetUpButtons()
        End If
    End Sub

    Private Sub cmbgridDeliveryPlace_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbgridDeliveryPlace.ButtonClick
        ' Works like the vendor clear button: index 1 blanks the editor and the delivery place
        ' stamp.
        If e.Button.Index = 1 Then
            cmbgridDeliveryPlace.EditValue = ""
            RequisitionOrderHeaderEdited.DeliveryPlaceItemStamp = ""
            RequisitionOrderHeaderEdited.RefreshCards()
        End If
    End Sub

    Private Sub cmbgridDeliveryPlace_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbgridDeliveryPlace.EditValueChanged
        ' Skipped during loading so that filling the form does not count as an edit.
        If Not flagLoadingData Then
            RequisitionOrderHeaderEdited.DeliveryPlaceItemStamp = cmbgridDeliveryPlace.EditValue.ToString()
            RequisitionOrderHeaderEdited.RefreshCards()
            SetUpButtons()
        End If
    End Sub

    Private Sub cmbgridAgent_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbgridAgent.ButtonClick
        ' Index 1 clears the agent, just as the other pickers clear their own stamps.
        If e.Button.Index = 1 Then
            cmbgridAgent.EditValue = ""
            RequisitionOrderHeaderEdited.AgentItemStamp = ""
            RequisitionOrderHeaderEdited.RefreshCards()
        End If
    End Sub

    Private Sub cmbgridAgent_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbgridAgent.EditValueChanged
        ' The agent stamp is taken from the picker only after loading has finished.
        If Not flagLoadingData Then
            RequisitionOrderHeaderEdited.AgentItemStamp = cmbgridAgent.EditValue.ToString()
            RequisitionOrderHeaderEdited.RefreshCards()
            SetUpButtons()
        End If
    End Sub

    Private Sub cmbgridInvoicingAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbgridInvoicingAddress.ButtonClick
        ' Index 1 clears the invoicing address stamp, in the same way as the other pickers.
        If e.Button.Index = 1 Then
            cmbgridInvoicingAddress.EditValue = ""
            RequisitionOrderHeaderEdited.InvoicingAddressItemStamp = ""
            RequisitionOrderHeaderEdited.RefreshCards()
        End If
    End Sub

    Private Sub cmbgridInvoicingAddress_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbgridInvoicingAddress.EditValueChanged
        ' The invoicing address change is stored only when the user makes it, not during loading.
        If Not flagLoadingData Then
            RequisitionOrderHeaderEdited.InvoicingAddressItemStamp = cmbgridInvoicingAddress.EditValue.ToString()
            RequisitionOrderHeaderEdited.RefreshCards()
            SetUpButtons()
        End If
    End Sub

    Private Sub cbtSendOrder_Click(sender As Object, e As EventArgs) Handles cbtSendOrder.Click

        ' CanBeSent returns 1 when the order may be sent. In that case the order is sent under the
        ' current user's signature, saved with UpdateEdit, and the buttons are reset.
        If RequisitionOrderHeaderEdited.CanBeSent() = 1 Then
            RequisitionOrderHeaderEdited.SendOrder(frmZALVINIA.ZALVINIA.User.UserSignature)
            RequisitionOrderHeaderEdited.UpdateEdit()
            SetUpButtons()
        Else
            ' CanBeSent is asked again to pick the message. 0 means the order has pending changes
            ' and -1 means it has no items. Any other value shows nothing.
            Select Case RequisitionOrderHeaderEdited.CanBeSent()

                Case Is = 0
                    XtraMessageBox.Show("Requisition order not updated! Update order before sending.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Case -1

                    XtraMessageBox.Show("Requisition order is empty! Add order positions before sending.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Select
        End If

    End Sub

    Private Sub cbtSendBack_Click(sender As Object, e As EventArgs) Handles cbtSendBack.Click

        ' The signature argument is omitted and True is passed as the second argument. Afterwards
        ' the order is saved and the buttons are reset, in the same order as a normal send.
        RequisitionOrderHeaderEdited.SendOrder(, True)
        RequisitionOrderHeaderEdited.UpdateEdit()
        SetUpButtons()

    End Sub

    Private Sub cbtDeliveryReport_Click(sender As Object, e As EventArgs) Handles cbtDeliveryReport.Click
        ' Builds the delivery report from the header and vessel being edited, then opens it in a
        ' ribbon preview.
        Dim printPR As New repRequisitionOrderDeliveryReportPrintout(RequisitionOrderHeaderEdited, Vessel)
        Dim printToolPR As New DevExpress.XtraReports.UI.ReportPrintTool(printPR)
        printToolPR.ShowRibbonPreview()
    End Sub

    Private Sub cbtPrintOrder_Click(sender As Object, e As EventArgs) Handles cbtPrintOrder.Click
        ' Builds the order printout, which also receives the application's status system, and
        ' previews it.
        Dim printPR As New repRequisitionOrderPrintout(RequisitionOrderHeaderEdited, Vessel, frmZALVINIA.ZALVINIA.StatusSystem)
        Dim printToolPR As New DevExpress.XtraReports.UI.ReportPrintTool(printPR)
        printToolPR.ShowRibbonPreview()
    End Sub

    Private Sub cbtPrintLabels_Click(sender As Object, e As EventArgs) Handles cbtPrintLabels.Click
        ' The labels window is keyed per vessel by the LABEPRI prefix plus the vessel's ItemStamp.
        ' ManageFrame returning False means no more windows may be opened.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "LABEPRI" & Vessel.ItemStamp, 1, "View") = True Then
            Dim ComponentsToPrint As New ArrayList
            ' Collects the component numbers of every item that is not cancelled, in list order. A
            ' component that appears on two lines is added twice.
            For i = 0 To RequisitionOrderHeaderEdited.RequisitionOrderItems.Count - 1
                If RequisitionOrderHeaderEdited.RequisitionOrderItems(i).IsCanceled = False Then ComponentsToPrint.Add(RequisitionOrderHeaderEdited.RequisitionOrderItems(i).ComponentNumber)
            Next
            ' The collected numbers go to the labels dialog in "Order" mode. The dialog is
            ' modeless and owned by this form.
            Dim printLabels As New dlgPrintoutLabels(Vessel, "Order", ComponentsToPrint)
            printLabels.Owner = Me
            printLabels.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub ViewRequisitionOrderItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewRequisitionOrderItem.Click
        procViewRequisitionOrderItem()
    End Sub

    Private Sub cbtAddItem_Click(sender As Object, e As EventArgs) Handles cbtAddItem.Click
        procAddNewConsumableItem()
    End Sub

    Private Sub NewRequisitionOrderItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewRequisitionOrderItem.Click
        procAddNewConsumableItem()
    End Sub

    Private Sub cbtEditItem_Click(sender As Object, e As EventArgs) Handles cbtEditItem.Click
        procEditRequisitionOrderItem()
    End Sub

    Private Sub EditRequisitionOrderItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditRequisitionOrderItem.Click
        procEditRequisitionOrderItem()
    End Sub

    Private Sub cbtCancelItem_Click(sender As Object, e As EventArgs) Handles cbtCancelItem.Click
        procCancelRequisitionOrderItem()
    End Sub

    Private Sub CancelRequisitionOrderItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelRequisitionOrderItem.Click
        procCancelRequisitionOrderItem()
    End Sub

    Private Sub cbtReceiveItem_Click(sender As Object, e As EventArgs) Handles cbtReceiveItem.Click
        procReceiveRequisitionOrderItem()
    End Sub

    Private Sub ReceiveRequisitionOrderItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReceiveRequisitionOrderItem.Click
        procReceiveRequisitionOrderItem()
    End Sub

    Private Sub cbtCompleteItem_Click(sender As Object, e As EventArgs) Handles cbtCompleteItem.Click
        procCompleteRequisitionOrderItem()
    End Sub

    Private Sub CompleteRequisitionOrderItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CompleteRequisitionOrderItem.Click
        procCompleteRequisitionOrderItem()
    End Sub

    Private Sub cbtSplitItem_Click(sender As Object, e As EventArgs) Handles cbtSplitItem.Click
        procSplitRequisitionOrderItem()
    End Sub

    Private Sub SplitRequisitionOrderItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitRequisitionOrderItem.Click
        procSplitRequisitionOrderItem()
    End Sub

    Private Sub cbtSplitHistory_Click(sender As Object, e As EventArgs) Handles cbtSplitHistory.Click
        procSplitRequisitionOrderHistory()
    End Sub

#End Region

#Region "EMPTY VALUES"

    ''' <summary>
    ''' Reads the error text stored in provErrEntry for the control. Empty text means the control is
    ''' valid and the function returns False. Otherwise it shows the error, moves focus to the
    ''' control and returns True.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length = 0 Then Return False Else XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString(), "", MessageBoxButtons.OK, MessageBoxIcon.Error) : ValidatedControl.Focus() : Return True
    End Function

    ''' <summary>
    ''' Marks the text editor as an error when its text is empty or cancel_event is already True,
    ''' and clears the mark otherwise. The outcome is recorded only in provErrEntry, where
    ''' funIsInvalidField reads it later.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then provErrEntry.SetError(myTextBox, "Empty field not alowed !") Else provErrEntry.SetError(myTextBox, "")
    End Sub

    ''' <summary>
    ''' Same rule as for the text editor, applied to a combo box's displayed text.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then cancel_event = True
        If cancel_event Then provErrEntry.SetError(myCmb, "Empty field not alowed !") Else provErrEntry.SetError(myCmb, "")
    End Sub

    Private Sub txtRequisitionOrderTitle_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles txtRequisitionOrderTitle.Validating
        procValidateTxtNoEmptyDX(Me.txtRequisitionOrderTitle, e.Cancel)
    End Sub

    Private Sub cmbGeneralDepartment_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles cmbGeneralDepartment.Validating
        procValidateCmbNoEmptyDX(Me.cmbGeneralDepartment, e.Cancel)
    End Sub

    Private Sub cmbTechnicalManager_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles cmbTechnicalManager.Validating
        procValidateCmbNoEmptyDX(Me.cmbTechnicalManager, e.Cancel)
    End Sub

    ''' <summary>
    ''' Focusing each control and then btnHelp moves focus off that control, so its Validating
    ''' handler runs and updates provErrEntry before the check. The checks run in order: title,
    ''' department, technical manager. The first invalid control stops the check, gets focus and
    ''' makes the function return False.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        txtRequisitionOrderTitle.Focus() : btnHelp.Focus() : If Me.funIsInvalidField(txtRequisitionOrderTitle) Then Return False
        cmbGeneralDepartment.Focus() : btnHelp.Focus() : If Me.funIsInvalidField(cmbGeneralDepartment) Then Return False
        cmbTechnicalManager.Focus() : btnHelp.Focus() : If Me.funIsInvalidField(cmbTechnicalManager) Then Return False

        Return True
    End Function

#End Region

#Region "MODIFY ORDER ITEMS FROM USER'S INTERFACE"

    Private Sub procAddNewConsumableItem()
        ' ROICDLG is the consumable item dialog. A new item is built from the order number and
        ' vessel and shown modally.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROICDLG", 1, "New") = True Then
            Dim newPartsItem As New dlgROItemCONNewEdit(RequisitionOrderHeaderEdited.RequisitionOrderNumber, Vessel, "New")
            newPartsItem.ShowDialog(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Opens the part item dialog (ROIPDLG) modally for the given component. It passes the order
    ''' number and the order's language so the dialog can create a new line for this order.
    ''' </summary>
    Public Sub AddNewPartItem(ByRef Component As clsMAComponent)
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROIPDLG", 1, "New") = True Then
            Dim newPARTitem As New dlgROItemPARTNewEdit(Component, RequisitionOrderHeaderEdited.RequisitionOrderNumber, RequisitionOrderHeaderEdited.Language, Vessel, "New")
            newPARTitem.ShowDialog(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub procEditRequisitionOrderItem()
        ' flagIsConsumable selects the dialog: consumable items use ROICDLG and parts use ROIPDLG.
        ' Both edit the item at RequisitionOrderItemIndex modally, so that index must point to an
        ' existing item.
        Select Case flagIsConsumable
            Case True
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROICDLG", 1, "Edit") = True Then
                    Dim editROItem As New dlgROItemCONNewEdit(RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex), Vessel, "Edit")
                    editROItem.ShowDialog(Me)
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case False
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROIPDLG", 1, "Edit") = True Then
                    Dim editROItem As New dlgROItemPARTNewEdit(RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex), Vessel, "Edit")
                    editROItem.ShowDialog(Me)
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
        End Select
    End Sub

    Private Sub procViewRequisitionOrderItem()
        ' Same choice of dialog as for editing. Here the dialog opens in "View" mode and is
        ' modeless, so the order form stays usable.
        Select Case flagIsConsumable
            Case True
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROICDLG", 1, "View") = True Then
                    Dim editPRItem As New dlgROItemCONNewEdit(RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex), Vessel, "View")
                    editPRItem.Show(Me)
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case False
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROIPDLG", 1, "View") = True Then
                    Dim editPRItem As New dlgROItemPARTNewEdit(RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex), Vessel, "View")
                    editPRItem.Show(Me)
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
        End Select
    End Sub

    Private Sub procCancelRequisitionOrderItem()
        ' An item still flagged IsNew is removed from the list outright. Its database count is
        ' lowered by one and the grid is refreshed.
        Select Case RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).IsNew
            Case True  'delete a requisitionoderitem just created but not updated in database
                RequisitionOrderHeaderEdited.RequisitionOrderItems.RemoveAt(RequisitionOrderItemIndex)
                RequisitionOrderHeaderEdited.CountItemsInDatabase -= 1
                Me.RefreshRequisitionOrderItemsData()

            Case False  'cancel a requisitionoderitem already in database
                ' Items already stored are cancelled only when CanBeCanceled allows it. After that
                ' the grid is refreshed, the same item is reselected by its stamp, and the order
                ' status is recomputed from the items.
                If RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).CanBeCanceled = True Then
                    RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).CancelOrderItem()
                    RefreshRequisitionOrderItemsData()
                    RemoteSelectRequisitionOrderItem(RequisitionOrderItemStampSelected)
                    RequisitionOrderHeaderEdited.SetOrderStatus()
                Else
                    XtraMessageBox.Show("Can't cancel order item.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
        End Select
    End Sub

    Private Sub procReceiveRequisitionOrderItem()
        ' The receive dialog gets the selected item, the vessel and the order date, and opens
        ' modeless.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROIRDLG", 1, "New") = True Then
            Dim receiveROItem As New dlgReceiveROItemNew(RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex), Vessel, RequisitionOrderHeaderEdited.DateOrder)
            receiveROItem.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub procCompleteRequisitionOrderItem()
        ' Asks for confirmation first. On Yes it marks the item complete and then runs the same
        ' refresh, reselect and status steps as cancelling.
        If XtraMessageBox.Show("Complete selected item?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).CompleteOrderItem()
            RefreshRequisitionOrderItemsData()
            RemoteSelectRequisitionOrderItem(RequisitionOrderItemStampSelected)
            RequisitionOrderHeaderEdited.SetOrderStatus()
        End If
    End Sub

    Private Sub procSplitRequisitionOrderItem()
        ' The split dialog receives both the header and the selected item, so it can work on the
        ' order as a whole. It is shown modally.
        Dim splitROItem As New dlgRequisitionOrderSplit(RequisitionOrderHeaderEdited, RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex), Vessel)
        splitROItem.ShowDialog(Me)
    End Sub

    Private Sub procSplitRequisitionOrderHistory()
        ' An index of -1 means no item is selected, and then no history window opens.
        If RequisitionOrderItemIndex <> -1 Then
            Dim RequisitionOrderSplitHistory As New dlgRequisitionOrderSplitHistory(RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex))
            RequisitionOrderSplitHistory.ShowDialog(Me)
        End If
    End Sub

    Private Sub cbtTransactionsHistory_Click(sender As Object, e As EventArgs) Handles cbtTransactionsHistory.Click
        Dim Transactions As Boolean
        ' ManageFrame runs first. Its result decides below whether the log window is shown, and
        ' the registry entry for this vessel's LOGTRA frame is read afterwards.
        Transactions = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGTRA" & Vessel.ItemStamp, 1, "View")
        ' When exactly one instance is open and no selection key is stored yet, an empty key for
        ' grid gridLT is added to that frame's ItemSelectedKeys.
        If frmZALVINIA.ZALVINIA.Frames("LOGTRA" & Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("LOGTRA" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then frmZALVINIA.ZALVINIA.Frames("LOGTRA" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLT", New modCls.clsItemSelectedKey("gridLT", ""))
        End If
        If Transactions Then
            ' The transactions log opens modeless, filtered by this order's number with an empty
            ' second filter.
            Dim printTransactions As New frmLogTransactions(Vessel, "", RequisitionOrderHeaderEdited.RequisitionOrderNumber)
            printTransactions.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cbtChangesHistory_Click(sender As Object, e As EventArgs) Handles cbtChangesHistory.Click
        Dim Edits As Boolean
        ' Follows the same sequence as the transactions log, using the per-vessel LOGCOM frame.
        Edits = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGCOM" & Vessel.ItemStamp, 1, "View")
        ' When one instance is open and no key is stored, an empty selection key for grid gridLC
        ' is added.
        If frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLC", New modCls.clsItemSelectedKey("gridLC", ""))
        End If
        If Edits Then
            ' The change log is opened for this order's ItemStamp.
            Dim LogComponents As New frmLogComponents(Vessel, RequisitionOrderHeaderEdited.ItemStamp)
            LogComponents.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub gviewMainViewRequisitionOrderItems_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles gviewMainViewRequisitionOrderItems.RowClick
        ' Integer.MinValue is taken to mean that no data row is focused, and then both selection
        ' fields are cleared. Otherwise the row's component is loaded from the vessel database in
        ' the vessel's database language.
        If gviewMainViewRequisitionOrderItems.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Dim Part As New clsMAComponent(RequisitionOrderHeaderEdited.RequisitionOrderItems.Item(gviewMainViewRequisitionOrderItems.GetFocusedDataSourceRowIndex).ComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.dbLanguage)
            flagSelectedPartItemStamp = Part.ItemStamp
            flagSelectedPartComponentNumber = Part.ComponentNumberOwner
        Else
            flagSelectedPartItemStamp = ""
            flagSelectedPartComponentNumber = ""
        End If
        ' The selection is passed on only when both the part stamp and its owner component number
        ' are non-empty.
        If flagSelectedPartItemStamp <> "" And flagSelectedPartComponentNumber <> "" Then
            For i = 0 To Application.OpenForms.Count - 1
                Try
                    ' Open forms are matched by caption, which is the vessel name followed by " -
                    ' components manager". The owner component is selected first, then the part
                    ' within it. An exception from a failed cast or selection is caught, and the
                    ' loop continues with the next form.
                    If Application.OpenForms(i).Text = Vessel.VesselName & " - components manager" Then
                        DirectCast(Application.OpenForms(i), frmComponentsManager).RemoteSelectComponent(flagSelectedPartComponentNumber)
                        DirectCast(Application.OpenForms(i), frmComponentsManager).RemoteSelectPart(flagSelectedPartItemStamp)
                    End If
                Catch ex As Exception

                End Try
            Next
        End If
    End Sub

    Private Sub lstComponentsTree_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstComponentsTree.SelectedIndexChanged
        ' Ignored during loading. Otherwise the selected list position indexes ComponentsTree in
        ' enumeration order, and that component is selected in each matching components manager
        ' form. A position outside the tree raises an exception inside the Try, and the exception
        ' is ignored.
        If Not flagLoadingData Then
            For i = 0 To Application.OpenForms.Count - 1
                Try
                    If Application.OpenForms(i).Text = Vessel.VesselName & " - components manager" Then
                        DirectCast(Application.OpenForms(i), frmComponentsManager).RemoteSelectComponent(RequisitionOrderHeaderEdited.ComponentsTree.ElementAt(lstComponentsTree.SelectedIndex).Value.ComponentNumber)
                    End If
                Catch ex As Exception

                End Try

            Next
        End If
    End Sub

    Private Sub cbtPreviewLines_Click(sender As Object, e As EventArgs) Handles cbtPreviewLines.Click
        ' The current cursor is saved and a wait cursor is shown while the document is built. The
        ' saved cursor is restored once the preview call returns.
        Dim currentCursor As Cursor = Cursor.Current : Cursor.Current = Cursors.WaitCursor
        Me.PrintableComponentLinkOrderLines.CreateDocument()
        ' The document is created first so that its settings can be changed. Setting
        ' AutoFitToPagesWidth to 1 scales the order lines to fit one page across.
        Me.PrintableComponentLinkOrderLines.PrintingSystem.Document.AutoFitToPagesWidth = 1
        Me.PrintableComponentLinkOrderLines.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
        Cursor.Current = currentCursor
    End Sub

    Private Sub chkApproveOrder_CheckedChanged(sender As Object, e As EventArgs) Handles chkApproveOrder.CheckedChanged
        ' The header is saved with UpdateEdit before the approval state changes. It is then set
        ' approved or not approved under the current user's signature. The approval signature that
        ' results is copied into the read-only field.
        If Not flagLoadingData Then
            RequisitionOrderHeaderEdited.UpdateEdit()
            If chkApproveOrder.Checked Then
                RequisitionOrderHeaderEdited.SetApproved(frmZALVINIA.ZALVINIA.User.UserSignature)
            Else
                RequisitionOrderHeaderEdited.SetNotApproved(frmZALVINIA.ZALVINIA.User.UserSignature)
            End If
            txtApprovedBySignature.Text = RequisitionOrderHeaderEdited.ApprovedBySignature
            SetUpButtons()
        End If
    End Sub

    Private Sub chkMonitOrder_CheckedChanged(sender As Object, e As EventArgs) Handles chkMonitOrder.CheckedChanged
        ' Same sequence as approval. Turning monitoring on shows the header's DateMonit in the
        ' date editor, and turning it off clears the date. The monitoring signature is then
        ' mirrored and the buttons are reset.
        If Not flagLoadingData Then
            RequisitionOrderHeaderEdited.UpdateEdit()
            If chkMonitOrder.Checked Then
                RequisitionOrderHeaderEdited.SetMonit(frmZALVINIA.ZALVINIA.User.UserSignature)
                dtpMonitDate.EditValue = RequisitionOrderHeaderEdited.DateMonit
            Else
                RequisitionOrderHeaderEdited.SetNotMonit(frmZALVINIA.ZALVINIA.User.UserSignature)
                dtpMonitDate.EditValue = Nothing
            End If
            txtMonitBySignature.Text = RequisitionOrderHeaderEdited.MonitBySignature
            SetUpButtons()
        End If
    End Sub

#End Region

End Class
