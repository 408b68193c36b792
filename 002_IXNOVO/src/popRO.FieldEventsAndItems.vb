' Event handlers copy the user's edits from the popup's date, combo and grid-lookup editors into
' RequisitionOrderHeaderEdited, then call RefreshCards and SetUpButtons so the view and buttons
' follow the new header state. Every CheckedChanged, SelectedIndexChanged and EditValueChanged
' handler here does nothing while flagLoadingData is True, so filling the controls from a loaded
' header does not write back into it. Item commands act on the order line at
' RequisitionOrderItemIndex, opening consumable or part dialogs only when the main window's
' ManageFrame allows another window. Empty-field errors are kept in provErrEntry and read back by
' funIsInvalidField, and grid or tree selections are forwarded to an open components manager
' window for the same vessel.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class popRO
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Checking sets the order date to today in both the editor and the header; unchecking makes
    ''' the header fall back to DateIssue and blanks only the editor, so the header keeps a date
    ''' either way.
    ''' </summary>
    Private Sub chkIsOrderDate_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsOrderDate.CheckedChanged
        If Not flagLoadingData = True Then


            If chkIsOrderDate.Checked = True Then
                dtpOrderDate.DateTime = Today
                RequisitionOrderHeaderEdited.DateOrder = dtpOrderDate.DateTime.Date
            Else
                RequisitionOrderHeaderEdited.DateOrder = RequisitionOrderHeaderEdited.DateIssue
                dtpOrderDate.EditValue = Nothing
            End If

            SetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the order date: checked means today's date, unchecked copies DateIssue into
    ''' DateDelivery and blanks the editor.
    ''' </summary>
    Private Sub chkIsDeliveryDate_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsDeliveryDate.CheckedChanged
        If Not flagLoadingData = True Then

            If chkIsDeliveryDate.Checked = True Then
                dtpDeliveryDate.DateTime = Today
                RequisitionOrderHeaderEdited.DateDelivery = dtpDeliveryDate.DateTime.Date
            Else
                RequisitionOrderHeaderEdited.DateDelivery = RequisitionOrderHeaderEdited.DateIssue
                dtpDeliveryDate.EditValue = Nothing
            End If

            SetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' Only the two exact captions change IsUrgent; any other text leaves the flag as it was, and
    ''' no button refresh follows.
    ''' </summary>
    Private Sub cmbPriority_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPriority.SelectedIndexChanged
        If Not flagLoadingData = True Then
            Select Case cmbPriority.Text
                Case "Urgent"
                    RequisitionOrderHeaderEdited.IsUrgent = True
                Case "Not urgent"
                    RequisitionOrderHeaderEdited.IsUrgent = False
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Button index 1 clears the choice. Setting EditValue to an empty string also raises
    ''' EditValueChanged when the value actually changes, so outside loading the handler below runs
    ''' as well and adds a SetUpButtons call.
    ''' </summary>
    Private Sub cmbgridComponentTechnicalDesription_ButtonClick(sender As Object, e As Controls.ButtonPressedEventArgs) Handles cmbgridComponentTechnicalDesription.ButtonClick
        If e.Button.Index = 1 Then
            cmbgridComponentTechnicalDesription.EditValue = ""
            RequisitionOrderHeaderEdited.TechnicalDescriptionComponentItemStamp = ""
            RequisitionOrderHeaderEdited.RefreshCards()
        End If
    End Sub

    ''' <summary>
    ''' Stores the text form of the lookup's EditValue as the stamp that links the header to the
    ''' chosen technical description.
    ''' </summary>
    Private Sub cmbgridComponentTechnicalDesription_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridComponentTechnicalDesription.EditValueChanged
        If Not flagLoadingData = True Then
            RequisitionOrderHeaderEdited.TechnicalDescriptionComponentItemStamp = cmbgridComponentTechnicalDesription.EditValue.ToString
            RequisitionOrderHeaderEdited.RefreshCards()

            SetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' Index 1 clears the manufacturer link, both in the editor and in the header stamp.
    ''' </summary>
    Private Sub cmbgridComponentManufacturer_ButtonClick(sender As Object, e As Controls.ButtonPressedEventArgs) Handles cmbgridComponentManufacturer.ButtonClick
        If e.Button.Index = 1 Then
            cmbgridComponentManufacturer.EditValue = ""
            RequisitionOrderHeaderEdited.ManufacturerComponentItemStamp = ""
            RequisitionOrderHeaderEdited.RefreshCards()
        End If
    End Sub

    ''' <summary>
    ''' Stores the selected manufacturer's key as text, then refreshes the cards and the buttons.
    ''' </summary>
    Private Sub cmbgridComponentManufacturer_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridComponentManufacturer.EditValueChanged
        If Not flagLoadingData = True Then
            RequisitionOrderHeaderEdited.ManufacturerComponentItemStamp = cmbgridComponentManufacturer.EditValue.ToString
            RequisitionOrderHeaderEdited.RefreshCards()

            SetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' The manager is loaded by the combo's display text and its ItemStamp is then copied to the
    ''' header, so LoadByContactPerson must run first. The error marker is updated here as well as
    ''' in Validating, so it appears or clears as soon as the selection changes.
    ''' </summary>
    Private Sub cmbTechnicalManager_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTechnicalManager.SelectedIndexChanged
        If Not flagLoadingData = True Then
            RequisitionOrderHeaderEdited.TechnicalManager.LoadByContactPerson(cmbTechnicalManager.Text)
            RequisitionOrderHeaderEdited.TechnicalManagerItemStamp = RequisitionOrderHeaderEdited.TechnicalManager.ItemStamp
            RequisitionOrderHeaderEdited.RefreshCards()

            SetUpButtons()

            If cmbTechnicalManager.Text = "" Then
                ' An empty error string clears the error provider's marker; any other text shows
                ' it beside the combo.
                provErrEntry.SetError(cmbTechnicalManager, "Empty field not alowed !")
            Else
                provErrEntry.SetError(cmbTechnicalManager, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index 1 clears the vendor link; the stamp is set to empty and the cards are refreshed.
    ''' </summary>
    Private Sub cmbgridVendorSupplier_ButtonClick(sender As Object, e As Controls.ButtonPressedEventArgs) Handles cmbgridVendorSupplier.ButtonClick
        If e.Button.Index = 1 Then
            cmbgridVendorSupplier.EditValue = ""
            RequisitionOrderHeaderEdited.VendorItemStamp = ""
            RequisitionOrderHeaderEdited.RefreshCards()
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen vendor's key into VendorItemStamp before refreshing.
    ''' </summary>
    Private Sub cmbgridVendorSupplier_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridVendorSupplier.EditValueChanged
        If Not flagLoadingData = True Then
            RequisitionOrderHeaderEdited.VendorItemStamp = cmbgridVendorSupplier.EditValue.ToString
            RequisitionOrderHeaderEdited.RefreshCards()

            SetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' Index 1 clears the delivery place in the editor and in the header.
    ''' </summary>
    Private Sub cmbgridDeliveryPlace_ButtonClick(sender As Object, e As Controls.ButtonPressedEventArgs) Handles cmbgridDeliveryPlace.ButtonClick
        If e.Button.Index = 1 Then
            cmbgridDeliveryPlace.EditValue = ""
            RequisitionOrderHeaderEdited.DeliveryPlaceItemStamp = ""
            RequisitionOrderHeaderEdited.RefreshCards()
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen delivery place's key into DeliveryPlaceItemStamp before refreshing.
    ''' </summary>
    Private Sub cmbgridDeliveryPlace_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridDeliveryPlace.EditValueChanged
        If Not flagLoadingData = True Then
            RequisitionOrderHeaderEdited.DeliveryPlaceItemStamp = cmbgridDeliveryPlace.EditValue.ToString
            RequisitionOrderHeaderEdited.RefreshCards()

            SetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' Index 1 clears the agent in the editor and in the header.
    ''' </summary>
    Private Sub cmbgridAgent_ButtonClick(sender As Object, e As Controls.ButtonPressedEventArgs) Handles cmbgridAgent.ButtonClick
        If e.Button.Index = 1 Then
            cmbgridAgent.EditValue = ""
            RequisitionOrderHeaderEdited.AgentItemStamp = ""
            RequisitionOrderHeaderEdited.RefreshCards()
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen agent's key into AgentItemStamp before refreshing.
    ''' </summary>
    Private Sub cmbgridAgent_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridAgent.EditValueChanged
        If Not flagLoadingData = True Then
            RequisitionOrderHeaderEdited.AgentItemStamp = cmbgridAgent.EditValue.ToString
            RequisitionOrderHeaderEdited.RefreshCards()

            SetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' Index 1 clears the invoicing address in the editor and in the header.
    ''' </summary>
    Private Sub cmbgridInvoicingAddress_ButtonClick(sender As Object, e As Controls.ButtonPressedEventArgs) Handles cmbgridInvoicingAddress.ButtonClick
        If e.Button.Index = 1 Then
            cmbgridInvoicingAddress.EditValue = ""
            RequisitionOrderHeaderEdited.InvoicingAddressItemStamp = ""
            RequisitionOrderHeaderEdited.RefreshCards()
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen invoicing address's key into InvoicingAddressItemStamp before refreshing.
    ''' </summary>
    Private Sub cmbgridInvoicingAddress_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridInvoicingAddress.EditValueChanged
        If Not flagLoadingData = True Then
            RequisitionOrderHeaderEdited.InvoicingAddressItemStamp = cmbgridInvoicingAddress.EditValue.ToString
            RequisitionOrderHeaderEdited.RefreshCards()

            SetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' Returns True after showing the stored error text and moving focus to the control. With no
    ''' error set, the function ends without a Return and so yields False, the Boolean default.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            ValidatedControl.Focus()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Marks the editor when its text is empty or when the passed flag is already True, and clears
    ''' the marker otherwise. The flag is passed by value, so the caller's copy is not changed.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(myTextBox As TextEdit, cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event = True Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Combo counterpart of the text check: an empty Text or a True flag sets the empty-field
    ''' error, anything else clears it.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(myCmb As ComboBoxEdit, cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then cancel_event = True
        If cancel_event = True Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub

    ''' <summary>
    ''' The sender is cast to ComboBoxEdit, so this handler must stay attached only to combo
    ''' editors.
    ''' </summary>
    Private Sub cmbGeneralDepartment_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles cmbGeneralDepartment.Validating
        're1.se aosiguro od praznog unosa
        Dim CMB As ComboBoxEdit
        CMB = sender
        procValidateCmbNoEmptyDX(CMB, e.Cancel)
    End Sub

    ''' <summary>
    ''' Runs the same empty-text check for the technical manager when the combo loses focus.
    ''' </summary>
    Private Sub cmbTechnicalManager_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles cmbTechnicalManager.Validating
        Dim CMB As ComboBoxEdit
        CMB = sender
        procValidateCmbNoEmptyDX(CMB, e.Cancel)
    End Sub

    ''' <summary>
    ''' The "ROICDLG" key gates the consumable item dialog. The new item dialog gets only the order
    ''' number, Vessel and mode, and it is shown modally and disposed once it closes.
    ''' </summary>
    Private Sub procAddNewConsumableItem()
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROICDLG", 1, "New") = True Then
            Dim dialogRONewEdit As New dlgROItemCONNewEdit(RequisitionOrderHeaderEdited.RequisitionOrderNumber, Vessel, "New")
            dialogRONewEdit.ShowDialog(Me)
            dialogRONewEdit.Dispose()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Public so other code can start a part line for a given component. The part dialog also
    ''' receives the header's Language.
    ''' </summary>
    Public Sub AddNewPartItem(ByRef Component As clsMAComponent)
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROIPDLG", 1, "New") = True Then
            Dim dialogRONewEdit As New dlgROItemPARTNewEdit(Component, RequisitionOrderHeaderEdited.RequisitionOrderNumber, RequisitionOrderHeaderEdited.Language, Vessel, "New") ' avo novo menjano u lang
            dialogRONewEdit.ShowDialog(Me)
            dialogRONewEdit.Dispose()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' flagIsConsumable selects the consumable or part dialog, and both edit the item at
    ''' RequisitionOrderItemIndex, which must be a valid index into RequisitionOrderItems.
    ''' </summary>
    Private Sub procEditRequisitionOrderItem()
        Select Case flagIsConsumable
            Case True
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROICDLG", 1, "Edit") = True Then
                    Dim dialogRONewEdit As New dlgROItemCONNewEdit(RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex), Vessel, "Edit")
                    dialogRONewEdit.ShowDialog(Me)
                    dialogRONewEdit.Dispose()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case False
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROIPDLG", 1, "Edit") = True Then
                    Dim dialogRONewEdit As New dlgROItemPARTNewEdit(RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex), Vessel, "Edit")
                    dialogRONewEdit.ShowDialog(Me)
                    dialogRONewEdit.Dispose()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' View dialogs are opened modeless with Show(Me), so they are not disposed here: they stay
    ''' open after this method returns.
    ''' </summary>
    Private Sub procViewRequisitionOrderItem()
        Select Case flagIsConsumable
            Case True
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROICDLG", 1, "View") = True Then
                    Dim dialogRONewEdit As New dlgROItemCONNewEdit(RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex), Vessel, "View")
                    dialogRONewEdit.Show(Me)
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case False
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROIPDLG", 1, "View") = True Then
                    Dim dialogRONewEdit As New dlgROItemPARTNewEdit(RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex), Vessel, "View")
                    dialogRONewEdit.Show(Me)
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' A line that is still new is simply removed from the list, and CountItemsInDatabase is
    ''' lowered by one to match. A saved line is cancelled only if CanBeCanceled allows it.
    ''' </summary>
    Private Sub procCancelRequisitionOrderItem()
        Select Case RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).IsNew
            Case True
                RequisitionOrderHeaderEdited.RequisitionOrderItems.RemoveAt(RequisitionOrderItemIndex)
                RequisitionOrderHeaderEdited.CountItemsInDatabase -= 1
                Me.RefreshRequisitionOrderItemsData()
            Case False
                If RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).CanBeCanceled Then
                    RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).CancelOrderItem()
                    Me.RefreshRequisitionOrderItemsData()
                    ' After the grid is refreshed, the row is found again by its stamp rather than
                    ' by index, so the same line stays focused.
                    Me.RemoteSelectRequisitionOrderItem(Me.RequisitionOrderItemStampSelected)
                    ' CANCELED NOT ADDING THE CANCELED VALIUES
                    RequisitionOrderHeaderEdited.SetOrderStatus("")
                Else
                    XtraMessageBox.Show("Can't cancel order item.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Receiving opens modeless and passes the header's DateOrder along with the selected item and
    ''' Vessel.
    ''' </summary>
    Private Sub procReceiveRequisitionOrderItem()
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ROIRDLG", 1, "New") = True Then
            Dim dialogReceiveRONew As New dlgReceiveROItemNew(RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex), Vessel, RequisitionOrderHeaderEdited.DateOrder)
            dialogReceiveRONew.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Nothing changes unless the user answers Yes. After completion the grid is refreshed, the
    ''' line is reselected by stamp, and SetOrderStatus("") is called on the header.
    ''' </summary>
    Private Sub procCompleteRequisitionOrderItem()
        If (XtraMessageBox.Show("Complete selected item?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
            RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex).CompleteOrderItem()
            Me.RefreshRequisitionOrderItemsData()
            Me.RemoteSelectRequisitionOrderItem(Me.RequisitionOrderItemStampSelected)
            RequisitionOrderHeaderEdited.SetOrderStatus("")
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other item dialogs, this one is not gated by ManageFrame. It gets the whole
    ''' header as well as the selected line, is shown modally and is disposed afterwards.
    ''' </summary>
    Private Sub procSplitRequisitionOrderItem()
        Dim dlgSplitOrderLine As dlgRequisitionOrderSplit
        dlgSplitOrderLine = New dlgRequisitionOrderSplit(RequisitionOrderHeaderEdited, RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex), Vessel)
        dlgSplitOrderLine.ShowDialog(Me)
        dlgSplitOrderLine.Dispose()
    End Sub

    ''' <summary>
    ''' Runs only when an item is selected; RequisitionOrderItemIndex of -1 means no line, and then
    ''' nothing is shown.
    ''' </summary>
    Private Sub procSplitRequisitionOrderHistory()
        Dim dlgSplitOrderLine As dlgRequisitionOrderSplitHistory
        If RequisitionOrderItemIndex <> -1 Then
            dlgSplitOrderLine = New dlgRequisitionOrderSplitHistory(RequisitionOrderHeaderEdited.RequisitionOrderItems(RequisitionOrderItemIndex))
            dlgSplitOrderLine.ShowDialog(Me)
            dlgSplitOrderLine.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The code treats Integer.MinValue as no focused data row. Otherwise the row's ComponentNumber
    ''' loads a clsMAComponent, whose ItemStamp and ComponentNumberOwner are kept for forwarding.
    ''' </summary>
    Private Sub gviewMainViewRequisitionOrderItems_RowClick(sender As Object, e As RowClickEventArgs) Handles gviewMainViewRequisitionOrderItems.RowClick
        Dim Part As clsMAComponent
        If gviewMainViewRequisitionOrderItems.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Part = New clsMAComponent(RequisitionOrderHeaderEdited.RequisitionOrderItems(gviewMainViewRequisitionOrderItems.GetFocusedDataSourceRowIndex).ComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, False, False)
            Me.flagSelectedPartItemStamp = Part.ItemStamp
            Me.flagSelectedPartComponentNumber = Part.ComponentNumberOwner
        Else
            Me.flagSelectedPartItemStamp = ""
            Me.flagSelectedPartComponentNumber = ""
        End If

        ' Both values must be non-empty before forwarding. Windows are matched by caption, so with
        ' VesselName "Alpha" only a form titled "Alpha - components manager" is driven; its owner
        ' component is selected before the part.
        If Not Me.flagSelectedPartItemStamp = "" And Not Me.flagSelectedPartComponentNumber = "" Then
            For i = 0 To Application.OpenForms.Count - 1 Step 1
                If Application.OpenForms(i).Text = Vessel.VesselName & " - components manager" Then
                    CType(Application.OpenForms(i), frmComponentsManager).RemoteSelectComponent(Me.flagSelectedPartComponentNumber)
                    CType(Application.OpenForms(i), frmComponentsManager).RemoteSelectPart(Me.flagSelectedPartItemStamp)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The list's SelectedIndex is used as a position in ComponentsTree, so the list order must
    ''' match the collection order. Each matching components manager window is told to select that
    ''' component.
    ''' </summary>
    Private Sub lstComponentsTree_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstComponentsTree.SelectedIndexChanged
        If Not flagLoadingData Then
            For i = 0 To Application.OpenForms.Count - 1 Step 1
                If Application.OpenForms(i).Text = Vessel.VesselName & " - components manager" Then
                    CType(Application.OpenForms(i), frmComponentsManager).RemoteSelectComponent(RequisitionOrderHeaderEdited.ComponentsTree.ElementAt(lstComponentsTree.SelectedIndex).Value.ComponentNumber)
                End If
            Next
        End If
    End Sub

End Class
