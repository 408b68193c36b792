' This dialog moves one requisition order item to another order of the same department, or to a
' new order when the check box is ticked. The constructor stores the source header, the item and
' the vessel. Load fills the read-only item fields, and fills the combo box together with a list
' of order numbers kept in the same order. OK checks the item status and the selection, then
' passes everything to SplitPurchaseOrderItem and acts on the status string it returns. The dialog
' result becomes OK only for the three split outcomes.
Imports DevExpress.XtraEditors
''' <summary>
''' Splits one requisition order item out of its order, into a new order or into another open order
''' of the same department, through clsRORequisitionOrderItem.SplitPurchaseOrderItem, and reports
''' the result. An item moved away is taken off the order's item list.
''' </summary>
Public Class dlgRequisitionOrderSplit

#Region "Declarations"
    ''' <summary>
    ''' The order the item leaves; after a full move its item list loses the item and its status is
    ''' set again.
    ''' </summary>
    Private RequisitionOrderHeaderSplitFrom As clsRORequisitionOrderHeader
    Private RequisitionOrderItemSplit As clsRORequisitionOrderItem
    ''' <summary>
    ''' Supplies both connection strings for the order lookup, and is handed on to the split call.
    ''' </summary>
    Private Vessel As clsVessel
    ''' <summary>
    ''' Order numbers of the lines of cmbRequisitionOrders, in the same order.
    ''' </summary>
    Private RequisitionOrderNumbers As New List(Of String)
#End Region

#Region "Form Events"
    Sub New(ByRef relRequisitionOrderHeader As clsRORequisitionOrderHeader, ByRef relRequisitionOrderItem As clsRORequisitionOrderItem, ByRef relVessel As clsVessel)
        ' This call is required by the designer.
        InitializeComponent()

        RequisitionOrderHeaderSplitFrom = relRequisitionOrderHeader
        RequisitionOrderItemSplit = relRequisitionOrderItem
        Vessel = relVessel
    End Sub

    Private Sub dlgRequisitionOrderSplit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Shrinks fonts when the screen is not at 96 DPI, dividing by DpiX over 100: at 120 DPI a
        ' 9 pt font becomes 9 * 100 / 120 = 7.5 pt.
        With Me.CreateGraphics
            If .DpiX <> 96 Then
                Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / .DpiX)
                Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / .DpiX, FontStyle.Bold)
            End If
        End With
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

        With RequisitionOrderItemSplit
            Me.txtRequisitionOrderNumber.Text = .RequisitionOrderNumber
            Me.txtComponentTitle.Text = .ComponentTitle
            Me.txtOrderItemStatus.Text = .OrderItemStatus
            ' Shows ordered over received with the unit, so 10 ordered and 4 received in pcs reads
            ' "10 / 4 pcs".
            Me.txtQuantities.Text = .QuantityOrdered.ToString & " / " & .QuantityReceived.ToString & " " & .UnitTitle
        End With

        ' The target orders: those of the same department that are not canceled, except this one.
        Me.cmbRequisitionOrders.Properties.Items.Clear()
        RequisitionOrderNumbers.Clear()
        Dim RequisitionOrders As SortedList(Of String, String) = New clsRORequisitionOrderHeaderList().GetForRequisitionOrderOrders(RequisitionOrderHeaderSplitFrom.GeneralDepartment, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
        If RequisitionOrders IsNot Nothing Then
            ' Reverse walks the sorted keys from last to first, so the highest order numbers head
            ' the combo box.
            For Each RequisitionOrder As KeyValuePair(Of String, String) In RequisitionOrders.Reverse
                If RequisitionOrder.Key = RequisitionOrderItemSplit.RequisitionOrderNumber Then Continue For
                RequisitionOrderNumbers.Add(RequisitionOrder.Key)
                Me.cmbRequisitionOrders.Properties.Items.Add(RequisitionOrder.Key & " - " & RequisitionOrder.Value)
            Next
        End If

        ' With no other order to pick, a new order is the only target, so the box starts ticked
        ' and the combo is disabled.
        Me.chkNewRequisitionOrder.Checked = (RequisitionOrderNumbers.Count = 0)
        Me.cmbRequisitionOrders.Enabled = Not Me.chkNewRequisitionOrder.Checked
    End Sub

    Private Sub chkNewRequisitionOrder_CheckedChanged(sender As Object, e As EventArgs) Handles chkNewRequisitionOrder.CheckedChanged
        Me.cmbRequisitionOrders.Enabled = Not Me.chkNewRequisitionOrder.Checked
    End Sub
#End Region

#Region "Form command buttons"
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' Stays empty when a new order is chosen; the split call then gets an empty number with
        ' the new-order flag set.
        Dim RequisitionOrderNumberSplitTo As String = ""

        ' Only items still expecting delivery can be split.
        If RequisitionOrderItemSplit.OrderItemStatus <> "Not received" And RequisitionOrderItemSplit.OrderItemStatus <> "Partly received" Then
            XtraMessageBox.Show("Only a not received or partly received item can be split.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If Not Me.chkNewRequisitionOrder.Checked Then
            ' SelectedIndex is -1 when nothing is picked; this range check protects the list
            ' lookup below.
            If Me.cmbRequisitionOrders.SelectedIndex < 0 Or Me.cmbRequisitionOrders.SelectedIndex >= RequisitionOrderNumbers.Count Then
                XtraMessageBox.Show("Select the requisition order to split the item to.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.cmbRequisitionOrders.Focus()
                Exit Sub
            End If
            RequisitionOrderNumberSplitTo = RequisitionOrderNumbers(Me.cmbRequisitionOrders.SelectedIndex)
        End If

        ' The flag decides whether the split goes to a new order or to
        ' RequisitionOrderNumberSplitTo; the outcome comes back only as a status string.
        Dim ReturnStatus As String = RequisitionOrderItemSplit.SplitPurchaseOrderItem(RequisitionOrderHeaderSplitFrom, RequisitionOrderNumberSplitTo, Me.chkNewRequisitionOrder.Checked, Vessel)

        Select Case ReturnStatus
            Case "SplitWithRemove"
                ' The whole item now belongs to the other order.
                RequisitionOrderHeaderSplitFrom.RequisitionOrderItems.Remove(RequisitionOrderItemSplit)
                ' Runs after the item list changes, so the header sees the list without the moved
                ' item.
                RequisitionOrderHeaderSplitFrom.SetOrderStatus()
                XtraMessageBox.Show("Item moved to requisition order " & RequisitionOrderItemSplit.RequisitionOrderNumber & ".", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Here the item stays on its order, so only the header status is set again.
            Case "SplitWithoutRemove", "SplitPartlyReceived"
                ' The quantity still expected went to the other order; this item is completed.
                RequisitionOrderHeaderSplitFrom.SetOrderStatus()
                XtraMessageBox.Show("Item split. The quantity still expected is ordered in the other requisition order.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case "ErrNewRO"
                XtraMessageBox.Show("New requisition order not created. Item not split.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Each error case leaves with no dialog result set, keeping the dialog open so the
                ' user can change the target or cancel.
                Exit Sub
            Case "ErrSplitItemToNewRO"
                XtraMessageBox.Show("Item not added to the new requisition order.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Case "ErrSplitItemToEditRO"
                XtraMessageBox.Show("Item not added to the requisition order.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Case "ErrEditNoSplitToNumber"
                XtraMessageBox.Show("No requisition order selected. Item not split.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            ' Any status not listed above, including an empty one, counts as a failure.
            Case Else
                XtraMessageBox.Show("Item not split.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
        End Select

        ' Reached only after one of the three split outcomes, so a caller can refresh its view on
        ' OK alone.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
#End Region

End Class
