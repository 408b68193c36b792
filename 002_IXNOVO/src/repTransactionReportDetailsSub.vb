''' <summary>
''' Builds the detail table of a transaction report from a window of log items, taken from an
''' ArrayList of clsMALogTransactionItem. The constructor picks the window from an index number and
''' writes the first item into the table cells made by the designer. Each later item in the window
''' gets two rows added in code: one with eight data columns, then one with the user name and
''' remarks. relStoreComponentNumber carries the current item's component number into the border
''' logic. There the number column keeps its bottom border open while the next item in the list has
''' the same component number, so a run of one component reads as one merged cell.
''' </summary>
Public Class repTransactionReportDetailsSub
    ''' <summary>
    ''' relIndexNumber 0 takes the whole list, and 1 to 8 take pages of 500 items each. Any other
    ''' value leaves start and stop at 0, so only the item at index 0 is shown. If a page starts
    ''' past the end of the list, stop is below start and the loop never runs, so the designer cells
    ''' keep their design-time content. An empty list with index 0 gives a stop of -1 and the same
    ''' result.
    ''' </summary>
    Sub New(ByVal relPartsTransactionReportDetailsArrayList As ArrayList, ByVal relIndexNumber As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim fontTabHeader As Font = New Font("Arial", 10, FontStyle.Bold)
        ' One font is shared by every cell built in code.
        Dim fontTabText As Font = New Font("Arial", 10, FontStyle.Regular)
        Dim relStartIndex As Integer = 0
        Dim relStopIndex As Integer = 0
        ' Set for each rendered item and compared with the component number of the item after it,
        ' to decide whether the number column is closed at the bottom.
        Dim relStoreComponentNumber As String = ""
        ' Each page clamps its stop to the last index of the list. For example, index 3 with 1200
        ' items gives start 1000 and stop 1199, because 1199 is not above 1499, so 200 items are
        ' rendered.
        Select Case relIndexNumber
            Case 0
                relStartIndex = 0
                ' Case 0 has no 500-item cap, so the whole list is rendered in one pass.
                relStopIndex = relPartsTransactionReportDetailsArrayList.Count - 1
            Case 1
                relStartIndex = 0
                ' With 300 items, Count - 1 is 299, which is not above 499, so the stop becomes
                ' 299.
                If relPartsTransactionReportDetailsArrayList.Count - 1 > 499 Then
                    relStopIndex = 499
                Else
                    relStopIndex = relPartsTransactionReportDetailsArrayList.Count - 1
                End If
            Case 2
                relStartIndex = 500
                If relPartsTransactionReportDetailsArrayList.Count - 1 > 999 Then
                    relStopIndex = 999
                Else
                    relStopIndex = relPartsTransactionReportDetailsArrayList.Count - 1
                End If
            Case 3
                relStartIndex = 1000
                If relPartsTransactionReportDetailsArrayList.Count - 1 > 1499 Then
                    relStopIndex = 1499
                Else
                    relStopIndex = relPartsTransactionReportDetailsArrayList.Count - 1
                End If
            Case 4
                relStartIndex = 1500
                If relPartsTransactionReportDetailsArrayList.Count - 1 > 1999 Then
                    relStopIndex = 1999
                Else
                    relStopIndex = relPartsTransactionReportDetailsArrayList.Count - 1
                End If
            Case 5
                relStartIndex = 2000
                If relPartsTransactionReportDetailsArrayList.Count - 1 > 2499 Then
                    relStopIndex = 2499
                Else
                    relStopIndex = relPartsTransactionReportDetailsArrayList.Count - 1
                End If
            Case 6
                relStartIndex = 2500
                If relPartsTransactionReportDetailsArrayList.Count - 1 > 2999 Then
                    relStopIndex = 2999
                Else
                    relStopIndex = relPartsTransactionReportDetailsArrayList.Count - 1
                End If
            Case 7
                relStartIndex = 3000
                If relPartsTransactionReportDetailsArrayList.Count - 1 > 3499 Then
                    relStopIndex = 3499
                Else
                    relStopIndex = relPartsTransactionReportDetailsArrayList.Count - 1
                End If
            Case 8
                relStartIndex = 3500
                If relPartsTransactionReportDetailsArrayList.Count - 1 > 3999 Then
                    relStopIndex = 3999
                Else
                    relStopIndex = relPartsTransactionReportDetailsArrayList.Count - 1
                End If
        End Select
        ' The first item of the window fills the designer row, and every later item appends rows
        ' to tabDetails. This means the designer row always shows the window's first item.
        For i As Integer = relStartIndex To relStopIndex
            If i = relStartIndex Then
                ' The ArrayList element is converted implicitly, so each element must be a
                ' clsMALogTransactionItem, or the assignment throws.
                Dim relMALogTransactionItem As clsMALogTransactionItem = relPartsTransactionReportDetailsArrayList(i)
                Me.tabcelldetNumber.Text = relMALogTransactionItem.ComponentNumber
                relStoreComponentNumber = relMALogTransactionItem.ComponentNumber
                Me.tabcelldetTitle.Text = relMALogTransactionItem.ComponentTitle
                Me.tabcelldetUnit.Text = relMALogTransactionItem.Unit
                Me.tabcelldetDate.Text = relMALogTransactionItem.DateTime.ToShortDateString
                ' "D" is shown as "+" and "C" as "-". Any other code leaves the operation cell
                ' with its design-time text.
                Select Case relMALogTransactionItem.Operation
                    Case "D"
                        Me.tabcelldetOperation.Text = "+"
                    Case "C"
                        Me.tabcelldetOperation.Text = "-"
                End Select
                Me.tabcelldetQuantity.Text = relMALogTransactionItem.Quantity.ToString
                Me.tabcelldetOrderNo.Text = relMALogTransactionItem.RequisitionOrder
                Me.tabcelldetInvoiceNo.Text = relMALogTransactionItem.Invoice
                Me.tabcelldetUserSignature.Text = relMALogTransactionItem.LogUserName
                ' The inventarisation prefix goes on its own line before the remarks, the same as
                ' in the rows built in code.
                If relMALogTransactionItem.IsInventarisation Then Me.tabcelldetRemarks.Text = "Inventarisation transaction" & vbLf & relMALogTransactionItem.Remarks Else Me.tabcelldetRemarks.Text = relMALogTransactionItem.Remarks

                relMALogTransactionItem = Nothing
                ' The bottom border closes only on the last item of the whole list, not of the
                ' window. When a page ends before the list does, the item at i + 1 comes from the
                ' next page and still decides the border.
                If i = relPartsTransactionReportDetailsArrayList.Count - 1 Then
                    Me.tabcelldetNumberBottom.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                Else
                    ' If the next item has the same component number, only the left and right
                    ' sides are drawn, so the number column stays open into the next item's rows.
                    If CType(relPartsTransactionReportDetailsArrayList(i + 1), clsMALogTransactionItem).ComponentNumber = relStoreComponentNumber Then Me.tabcelldetNumberBottom.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Else Me.tabcelldetNumberBottom.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                End If
            Else
                ' Each later item produces a pair of rows. The number cell of the first row has no
                ' bottom border, and the blank first cell of the second row decides whether the
                ' group is closed.
                Dim XrTableRow2 As New DevExpress.XtraReports.UI.XRTableRow
                Dim relMALogTransactionItem As clsMALogTransactionItem = relPartsTransactionReportDetailsArrayList(i)
                ' The eight widths add up to 1840 (250+590+125+195+120+170+190+200). The second
                ' row of the pair must match this total so the columns line up.
                For j As Integer = 0 To 7
                    XrTableRow2.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                    Select Case j
                        Case 0
                            XrTableRow2.Cells(j).WidthF = 250
                            XrTableRow2.Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            XrTableRow2.Cells(j).Font = fontTabText
                            ' No bottom border here, because the blank cell in the row below
                            ' continues the number column.
                            XrTableRow2.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right
                            CType(XrTableRow2.Cells(j), DevExpress.XtraReports.UI.XRTableCell).Text = relMALogTransactionItem.ComponentNumber
                            ' Updated before the second row is built, so the border test at the
                            ' next step compares against this item.
                            relStoreComponentNumber = relMALogTransactionItem.ComponentNumber
                        Case 1
                            XrTableRow2.Cells(j).WidthF = 590
                            XrTableRow2.Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                            XrTableRow2.Cells(j).Font = fontTabText
                            XrTableRow2.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            CType(XrTableRow2.Cells(j), DevExpress.XtraReports.UI.XRTableCell).Text = relMALogTransactionItem.ComponentTitle
                        Case 2
                            XrTableRow2.Cells(j).WidthF = 125
                            XrTableRow2.Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            XrTableRow2.Cells(j).Font = fontTabText
                            XrTableRow2.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            CType(XrTableRow2.Cells(j), DevExpress.XtraReports.UI.XRTableCell).Text = relMALogTransactionItem.Unit
                        Case 3
                            XrTableRow2.Cells(j).WidthF = 195
                            XrTableRow2.Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            XrTableRow2.Cells(j).Font = fontTabText
                            XrTableRow2.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            CType(XrTableRow2.Cells(j), DevExpress.XtraReports.UI.XRTableCell).Text = relMALogTransactionItem.DateTime.ToShortDateString
                        Case 4
                            XrTableRow2.Cells(j).WidthF = 120
                            XrTableRow2.Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            XrTableRow2.Cells(j).Font = fontTabText
                            XrTableRow2.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            ' The cell is new and empty, so an operation code other than "D" or
                            ' "C" leaves it blank.
                            Select Case relMALogTransactionItem.Operation
                                Case "D"
                                    CType(XrTableRow2.Cells(j), DevExpress.XtraReports.UI.XRTableCell).Text = "+"
                                Case "C"
                                    CType(XrTableRow2.Cells(j), DevExpress.XtraReports.UI.XRTableCell).Text = "-"
                            End Select
                        Case 5
                            XrTableRow2.Cells(j).WidthF = 170
                            XrTableRow2.Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            XrTableRow2.Cells(j).Font = fontTabText
                            XrTableRow2.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            CType(XrTableRow2.Cells(j), DevExpress.XtraReports.UI.XRTableCell).Text = relMALogTransactionItem.Quantity.ToString
                        Case 6
                            XrTableRow2.Cells(j).WidthF = 190
                            XrTableRow2.Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            XrTableRow2.Cells(j).Font = fontTabText
                            XrTableRow2.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            CType(XrTableRow2.Cells(j), DevExpress.XtraReports.UI.XRTableCell).Text = relMALogTransactionItem.RequisitionOrder
                        Case 7
                            XrTableRow2.Cells(j).WidthF = 200
                            XrTableRow2.Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            XrTableRow2.Cells(j).Font = fontTabText
                            XrTableRow2.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            CType(XrTableRow2.Cells(j), DevExpress.XtraReports.UI.XRTableCell).Text = relMALogTransactionItem.Invoice
                    End Select
                Next
                ' Rows are appended in list order, so the printed order follows the order of the
                ' ArrayList.
                Me.tabDetails.Rows.Add(XrTableRow2)
                Dim XrTableRow3 As New DevExpress.XtraReports.UI.XRTableRow
                For j As Integer = 0 To 2
                    XrTableRow3.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                    Select Case j
                        Case 0
                            XrTableRow3.Cells(j).WidthF = 250
                            XrTableRow3.Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                            XrTableRow3.Cells(j).Font = fontTabText
                            ' The same closing rule as for the designer row: close on the last
                            ' list item, or when the next item's component number differs.
                            If i = relPartsTransactionReportDetailsArrayList.Count - 1 Then
                                XrTableRow3.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            Else
                                If CType(relPartsTransactionReportDetailsArrayList(i + 1), clsMALogTransactionItem).ComponentNumber = relStoreComponentNumber Then XrTableRow3.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Else XrTableRow3.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            End If
                            ' An empty cell, kept only to carry the number column's left, right
                            ' and optional bottom borders.
                            CType(XrTableRow3.Cells(j), DevExpress.XtraReports.UI.XRTableCell).Text = ""
                        Case 1
                            XrTableRow3.Cells(j).WidthF = 590
                            XrTableRow3.Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                            XrTableRow3.Cells(j).Font = fontTabText
                            XrTableRow3.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            CType(XrTableRow3.Cells(j), DevExpress.XtraReports.UI.XRTableCell).Text = relMALogTransactionItem.LogUserName
                        Case 2
                            ' A width of 1000 equals columns 2 to 7 of the first row
                            ' (125+195+120+170+190+200), so the remarks span from the unit column
                            ' to the invoice column.
                            XrTableRow3.Cells(j).WidthF = 1000
                            XrTableRow3.Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                            XrTableRow3.Cells(j).Font = fontTabText
                            XrTableRow3.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            If relMALogTransactionItem.IsInventarisation Then CType(XrTableRow3.Cells(j), DevExpress.XtraReports.UI.XRTableCell).Text = "Inventarisation transaction" & vbLf & relMALogTransactionItem.Remarks Else CType(XrTableRow3.Cells(j), DevExpress.XtraReports.UI.XRTableCell).Text = relMALogTransactionItem.Remarks
                    End Select
                Next
                Me.tabDetails.Rows.Add(XrTableRow3)
                ' The local is cleared once both rows are added. Each iteration declares a fresh
                ' reference.
                relMALogTransactionItem = Nothing

            End If
        Next
    End Sub

End Class
