' Builds the rows of a table listing received requisition order items, with two rows per item. The
' first item fills the cells already laid out in the designer. Each later item gets a new
' seven-cell row (count, title, component number, unit, quantity, date, invoice) and a two-cell
' row beneath it holding the deliverer name. Invoice and deliverer come from a
' clsMALogTransactionItem built from that item's own fields. All of this runs in the constructor
' after InitializeComponent, because it writes into controls that InitializeComponent creates.
Imports DevExpress.XtraReports.UI
Imports DevExpress.Drawing

Public Class repRequisitionOrderDeliveryReportItemsSub
  ''' <summary>
  ''' With an empty list the loop runs from 0 to -1 and never executes, so the designer cells keep
  ''' their designer text.
  ''' </summary>
  Public Sub New(ByVal ROItemsList As clsRORequisitionOrderItemList)

    ' This call is required by the designer.
    InitializeComponent()

    ' One font instance is shared by every title cell added below.
    Dim ComponentTitleFont As New Font("Arial", 9, FontStyle.Bold)

    ' Add any initialization after the InitializeComponent() call.
    For ROItemsListIndex As Integer = 0 To ROItemsList.Count - 1
      ' This is built for every item, including the first, because both branches read Invoice and
      ' DelivererName from it.
      Dim TransactionItem As New clsMALogTransactionItem(ROItemsList.Item(ROItemsListIndex).RequisitionOrderNumber,
                                                         ROItemsList.Item(ROItemsListIndex).DateReceiving,
                                                         ROItemsList.Item(ROItemsListIndex).ComponentNumber,
                                                         ROItemsList.Item(ROItemsListIndex).ComponentTitle,
                                                         "D", ROItemsList.Item(ROItemsListIndex).ConnectionString, False)

      ' The first item reuses the designer row pair instead of adding rows, so the first pair in
      ' the table is the one laid out in the designer.
      If ROItemsListIndex = 0 Then
        With ROItemsList.Item(ROItemsListIndex)
          dettabcellItem.Text = .Count.ToString
          dettabcellName.Text = .ComponentTitle
          dettabcellNumber.Text = .ComponentNumber
          dettabcellUnit.Text = .UnitTitle
          dettabcellQuantity.Text = .QuantityReceived.ToString
          dettabcellDate.Text = .DateReceiving.ToShortDateString
          dettabcellInvoice.Text = TransactionItem.Invoice
          ' This mirrors the blank cell under the count in the row pairs added for later items.
          dettabcellItemNoBottom.Text = " "
          dettabcellDeliverer.Text = TransactionItem.DelivererName
        End With
      Else
        Dim ItemTitleRow As New XRTableRow
        ' The widths 90+730+230+160+170+170+290 sum to 1840, the same total as the 90+1750 of the
        ' row below, so both rows line up at the right edge.
        For cellIndex = 0 To 6
          ItemTitleRow.Cells.Add(New XRTableCell)
          Select Case cellIndex
            Case 0
              ItemTitleRow.Cells(cellIndex).WidthF = 90
              ItemTitleRow.Cells(cellIndex).TextAlignment = TextAlignment.TopCenter
              ' This cell has only left and right borders, so it runs visually into the blank cell
              ' below, which closes it with a bottom border. Adding the BorderSide flags with +
              ' combines them because each flag is a distinct bit.
              ItemTitleRow.Cells(cellIndex).Borders = DevExpress.XtraPrinting.BorderSide.Left + DevExpress.XtraPrinting.BorderSide.Right
              ItemTitleRow.Cells(cellIndex).Text = ROItemsList.Item(ROItemsListIndex).Count.ToString
            Case 1
              ItemTitleRow.Cells(cellIndex).WidthF = 730
              ItemTitleRow.Cells(cellIndex).TextAlignment = TextAlignment.TopLeft
              ItemTitleRow.Cells(cellIndex).Borders = DevExpress.XtraPrinting.BorderSide.Bottom + DevExpress.XtraPrinting.BorderSide.Right
              ItemTitleRow.Cells(cellIndex).Font = ComponentTitleFont
              ' The cast gives access to Multiline, so long component titles can wrap inside the
              ' cell.
              CType(ItemTitleRow.Cells(cellIndex), XRLabel).Multiline = True
              ItemTitleRow.Cells(cellIndex).Text = ROItemsList.Item(ROItemsListIndex).ComponentTitle
            Case 2
              ItemTitleRow.Cells(cellIndex).WidthF = 230
              ItemTitleRow.Cells(cellIndex).TextAlignment = TextAlignment.TopCenter
              ItemTitleRow.Cells(cellIndex).Borders = DevExpress.XtraPrinting.BorderSide.Bottom + DevExpress.XtraPrinting.BorderSide.Right
              ItemTitleRow.Cells(cellIndex).Text = ROItemsList.Item(ROItemsListIndex).ComponentNumber
            Case 3
              ItemTitleRow.Cells(cellIndex).WidthF = 160
              ItemTitleRow.Cells(cellIndex).TextAlignment = TextAlignment.TopCenter
              ItemTitleRow.Cells(cellIndex).Borders = DevExpress.XtraPrinting.BorderSide.Bottom + DevExpress.XtraPrinting.BorderSide.Right
              ItemTitleRow.Cells(cellIndex).Text = ROItemsList.Item(ROItemsListIndex).UnitTitle
            Case 4
              ItemTitleRow.Cells(cellIndex).WidthF = 170
              ItemTitleRow.Cells(cellIndex).TextAlignment = TextAlignment.TopCenter
              ItemTitleRow.Cells(cellIndex).Borders = DevExpress.XtraPrinting.BorderSide.Bottom + DevExpress.XtraPrinting.BorderSide.Right
              ItemTitleRow.Cells(cellIndex).Text = ROItemsList.Item(ROItemsListIndex).QuantityReceived.ToString
            Case 5
              ItemTitleRow.Cells(cellIndex).WidthF = 170
              ItemTitleRow.Cells(cellIndex).TextAlignment = TextAlignment.TopCenter
              ItemTitleRow.Cells(cellIndex).Borders = DevExpress.XtraPrinting.BorderSide.Bottom + DevExpress.XtraPrinting.BorderSide.Right
              ItemTitleRow.Cells(cellIndex).Text = ROItemsList.Item(ROItemsListIndex).DateReceiving.ToShortDateString
            Case 6
              ItemTitleRow.Cells(cellIndex).WidthF = 290
              ItemTitleRow.Cells(cellIndex).TextAlignment = TextAlignment.TopLeft
              ItemTitleRow.Cells(cellIndex).Borders = DevExpress.XtraPrinting.BorderSide.Bottom + DevExpress.XtraPrinting.BorderSide.Right
              ItemTitleRow.Cells(cellIndex).Text = TransactionItem.Invoice
          End Select
        Next
        ' Rows are appended in order with the title row first, so each deliverer row sits directly
        ' under its own item.
        tabItems.Rows.Add(ItemTitleRow)

        Dim DataRow As New XRTableRow
        For cellIndex = 0 To 1
          DataRow.Cells.Add(New XRTableCell)
          Select Case cellIndex
            Case 0
              DataRow.Cells(cellIndex).WidthF = 90
              DataRow.Cells(cellIndex).TextAlignment = TextAlignment.TopCenter
              DataRow.Cells(cellIndex).Borders = DevExpress.XtraPrinting.BorderSide.Bottom + DevExpress.XtraPrinting.BorderSide.Left + DevExpress.XtraPrinting.BorderSide.Right
              DataRow.Cells(cellIndex).Text = " "
            Case 1
              ' One wide cell spans the six columns right of the count column, because
              ' 730+230+160+170+170+290 = 1750.
              DataRow.Cells(cellIndex).WidthF = 1750
              DataRow.Cells(cellIndex).TextAlignment = TextAlignment.TopLeft
              CType(DataRow.Cells(cellIndex), XRLabel).Multiline = True
              DataRow.Cells(cellIndex).Borders = DevExpress.XtraPrinting.BorderSide.Bottom + DevExpress.XtraPrinting.BorderSide.Right
              DataRow.Cells(cellIndex).Text = TransactionItem.DelivererName
          End Select
        Next
        tabItems.Rows.Add(DataRow)
      End If
    Next

  End Sub

End Class
