''' <summary>
''' Builds the printed item table of a requisition order from a list of its items, leaving canceled
''' items out. The first non-canceled item is written into the cells already laid out in the
''' designer. Every later non-canceled item gets two new rows added to tabItems: a seven-column data
''' row, then a two-column row holding a split icon and the remarks text. For split items, a split
''' history list is built from the item's SplitFrom and SplitTo, and its first and last entries
''' decide which icon and which split note appear.
''' </summary>
Public Class repRequisitionOrderItemsSub

    ''' <summary>
    ''' The parameterless constructor only runs the designer setup, so the table keeps whatever
    ''' content the designer gave its cells.
    ''' </summary>
    Public Sub New()

        '  This call is required by the Designer.
        InitializeComponent()

        '  Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Fills the report from ROItemsList, with rows following the list order. With an empty list,
    ''' or one where every item is canceled, the loop writes nothing and the designer cells stay as
    ''' laid out.
    ''' </summary>
    Public Sub New(ROItemsList As clsRORequisitionOrderItemList)

        '  This call is required by the Designer.
        InitializeComponent()

        '  Add any initialization after the InitializeComponent() call.

        Dim X As clsRORequisitionOrderItem
        ' One bold 9-point Arial font object, reused for the description cell of the first item
        ' and of every added row.
        Dim fntFont = New Font("Arial", 9, FontStyle.Bold)
        ' z counts the non-canceled items seen so far and starts at -1, so the first one brings it
        ' to 0. Canceled items never change it: for items [canceled, A, B], A gets z = 0 and B
        ' gets z = 1.
        Dim z As Integer = -1

        For i = 0 To ROItemsList.Count - 1
            If ROItemsList.Item(i).IsCanceled = False Then
                z += 1
                ' Only the first non-canceled item goes into the designer cells; every later one
                ' takes the Else branch and adds new rows.
                If z = 0 Then
                    X = ROItemsList.Item(i)
                    ' The item number column shows the item's own Count value, not the loop index
                    ' or z, so the shown number does not depend on how many canceled items were
                    ' skipped.
                    cellItemNo.Text = X.Count.ToString
                    cellDescription.Font = fntFont
                    cellDescription.Multiline = True
                    cellDescription.Text = X.ComponentTitle
                    cellNumber.Text = X.ComponentNumber
                    cellRefNo.Text = X.CodeNumber
                    cellOwnerNo.Text = X.OwnerNumber
                    cellUnit.Text = X.UnitTitle
                    cellQuantity.Text = X.QuantityOrdered.ToString

                    ' The lower row pairs a "." text with a 16 by 16 icon, added as a child
                    ' control of the same cell.
                    cellItemNoBottom.Text = "."
                    cellRemarks.Multiline = True
                    ' A split item is checked against its split history; a non-split item gets the
                    ' empty placeholder icon and its plain remarks.
                    If X.IsSplited = True Then
                        ' The history list is built from the item's SplitFrom and SplitTo values,
                        ' and only its first and last entries are read below.
                        Dim clsROSplitHistoryItems = New clsROSplitHistoryItemList(X.SplitFrom, X.SplitTo)
                        ' When the first history entry starts at this order, the item was split
                        ' off to another order. The split-to icon is then shown, and the remarks
                        ' are prefixed with the target order taken from that entry.
                        If clsROSplitHistoryItems(0).SplitFrom = X.RequisitionOrderNumber Then
                            Dim imgPictureBox As New DevExpress.XtraReports.UI.XRPictureBox
                            imgPictureBox.WidthF = 16
                            imgPictureBox.HeightF = 16
                            imgPictureBox.Borders = DevExpress.XtraPrinting.BorderSide.None
                            imgPictureBox.Image = My.Resources.RO_SplitTo_16
                            cellItemNoBottom.Controls.Add(imgPictureBox)
                            cellRemarks.Text = "[Splitted to: " & clsROSplitHistoryItems(0).SplitTo & "]" & vbLf & X.Remarks
                        End If
                        ' When the last history entry ends at this order, the item came from
                        ' another order. If this test and the one above both hold, two icons are
                        ' added to the cell and this text replaces the split-to text. If neither
                        ' holds, no icon is added and cellRemarks keeps its designer text.
                        If clsROSplitHistoryItems(clsROSplitHistoryItems.Count - 1).SplitTo = X.RequisitionOrderNumber Then
                            Dim imgPictureBox As New DevExpress.XtraReports.UI.XRPictureBox
                            imgPictureBox.WidthF = 16
                            imgPictureBox.HeightF = 16
                            imgPictureBox.Borders = DevExpress.XtraPrinting.BorderSide.None
                            imgPictureBox.Image = My.Resources.RO_SplitFrom_16
                            cellItemNoBottom.Controls.Add(imgPictureBox)
                            cellRemarks.Text = "[Splitted from: " & clsROSplitHistoryItems(clsROSplitHistoryItems.Count - 1).SplitFrom & "]" & vbLf & X.Remarks
                        End If
                    Else
                        Dim imgPictureBox As New DevExpress.XtraReports.UI.XRPictureBox
                        imgPictureBox.WidthF = 16
                        imgPictureBox.HeightF = 16
                        imgPictureBox.Borders = DevExpress.XtraPrinting.BorderSide.None
                        imgPictureBox.Image = My.Resources.Empty_16
                        cellItemNoBottom.Controls.Add(imgPictureBox)
                        cellRemarks.Text = X.Remarks
                    End If
                    ' The ordering reason is appended on its own line after whatever remarks text
                    ' was set. A reason of Nothing also compares equal to "" in VB, so it is
                    ' skipped as well.
                    If X.OrderingReason <> "" Then
                        cellRemarks.Text = cellRemarks.Text & vbLf & "Ordering reason: " & X.OrderingReason
                    End If

                    X = Nothing
                Else

                    ' Each later item gets a data row built cell by cell. The widths 90 + 730 +
                    ' 230 + 200 + 210 + 190 + 185 add up to 1835, the same as the 90 + 1745 of the
                    ' remarks row below, so the two rows keep the same overall width.
                    Dim row As New DevExpress.XtraReports.UI.XRTableRow
                    For k As Integer = 0 To 6
                        row.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell())
                        Select Case k
                            Case 0
                                row.Cells(k).WidthF = 90.0!
                                row.Cells(k).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                ' The first column has no bottom border, so it stays open into the
                                ' item number cell of the remarks row below, which draws only left
                                ' and right borders.
                                row.Cells(k).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
                                row.Cells(k).Text = ROItemsList.Item(i).Count.ToString

                            Case 1
                                row.Cells(k).WidthF = 730.0!
                                row.Cells(k).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                                row.Cells(k).Borders = DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right
                                row.Cells(k).Font = fntFont
                                ' The cell is cast to XRTableCell to set Multiline, so long
                                ' component titles wrap inside the 730-wide column.
                                CType(row.Cells(k), DevExpress.XtraReports.UI.XRTableCell).Multiline = True
                                row.Cells(k).Text = ROItemsList.Item(i).ComponentTitle
                            Case 2
                                row.Cells(k).WidthF = 230.0!
                                row.Cells(k).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                row.Cells(k).Borders = DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right
                                row.Cells(k).Text = ROItemsList.Item(i).ComponentNumber
                            Case 3
                                row.Cells(k).WidthF = 200.0!
                                row.Cells(k).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                row.Cells(k).Borders = DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right
                                row.Cells(k).Text = ROItemsList.Item(i).CodeNumber
                            Case 4
                                row.Cells(k).WidthF = 210.0!
                                row.Cells(k).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                row.Cells(k).Borders = DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right
                                row.Cells(k).Text = ROItemsList.Item(i).OwnerNumber
                            Case 5
                                row.Cells(k).WidthF = 190.0!
                                row.Cells(k).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                row.Cells(k).Borders = DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right
                                row.Cells(k).Text = ROItemsList.Item(i).UnitTitle
                            Case 6
                                row.Cells(k).WidthF = 185.0!
                                row.Cells(k).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                row.Cells(k).Borders = DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right
                                row.Cells(k).Text = ROItemsList.Item(i).QuantityOrdered.ToString
                        End Select
                    Next
                    ' The data row is added before row2 so that each item's remarks row sits
                    ' directly beneath its data row.
                    tabItems.Rows.Add(row)

                    ' The second row has two cells: the icon cell sits under the 90-wide item
                    ' number column, and the remarks cell spans the remaining 1745, the width of
                    ' the other six columns.
                    Dim row2 As New DevExpress.XtraReports.UI.XRTableRow
                    For k2 As Integer = 0 To 1
                        row2.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell())
                        Select Case k2
                            Case 0
                                row2.Cells(k2).WidthF = 90.0!
                                row2.Cells(k2).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                row2.Cells(k2).Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 3, 0)
                                row2.Cells(k2).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right
                                row2.Cells(k2).Text = "."
                                ' This is the same split test as for the first item. It is
                                ' repeated here and again for the remarks cell, and each time
                                ' builds its own history list.
                                If ROItemsList.Item(i).IsSplited = True Then
                                    Dim clsROSplitHistoryItems = New clsROSplitHistoryItemList(ROItemsList.Item(i).SplitFrom, ROItemsList.Item(i).SplitTo)
                                    If clsROSplitHistoryItems(0).SplitFrom = ROItemsList.Item(i).RequisitionOrderNumber Then
                                        Dim imgPictureBox As New DevExpress.XtraReports.UI.XRPictureBox
                                        imgPictureBox.WidthF = 16
                                        imgPictureBox.HeightF = 16
                                        imgPictureBox.Borders = DevExpress.XtraPrinting.BorderSide.None
                                        imgPictureBox.Image = My.Resources.RO_SplitTo_16
                                        row2.Cells(k2).Controls.Add(imgPictureBox)
                                    End If
                                    If clsROSplitHistoryItems(clsROSplitHistoryItems.Count - 1).SplitTo = ROItemsList.Item(i).RequisitionOrderNumber Then
                                        Dim imgPictureBox As New DevExpress.XtraReports.UI.XRPictureBox
                                        imgPictureBox.WidthF = 16
                                        imgPictureBox.HeightF = 16
                                        imgPictureBox.Borders = DevExpress.XtraPrinting.BorderSide.None
                                        imgPictureBox.Image = My.Resources.RO_SplitFrom_16
                                        row2.Cells(k2).Controls.Add(imgPictureBox)
                                    End If
                                Else
                                    Dim imgPictureBox As New DevExpress.XtraReports.UI.XRPictureBox
                                    imgPictureBox.WidthF = 16
                                    imgPictureBox.HeightF = 16
                                    imgPictureBox.Borders = DevExpress.XtraPrinting.BorderSide.None
                                    imgPictureBox.Image = My.Resources.Empty_16
                                    row2.Cells(k2).Controls.Add(imgPictureBox)
                                End If
                            Case 1
                                row2.Cells(k2).WidthF = 1745.0!
                                row2.Cells(k2).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                                CType(row2.Cells(k2), DevExpress.XtraReports.UI.XRTableCell).Multiline = True
                                ' The remarks cell has only a right border, so its top and bottom
                                ' lines come from the data rows above and below it.
                                row2.Cells(k2).Borders = DevExpress.XtraPrinting.BorderSide.Right
                                ' The remarks cell applies the same first and last history checks
                                ' as the icon cell. When neither matches, its text is left unset
                                ' before the ordering reason is appended.
                                If ROItemsList.Item(i).IsSplited = True Then
                                    Dim clsROSplitHistoryItems = New clsROSplitHistoryItemList(ROItemsList.Item(i).SplitFrom, ROItemsList.Item(i).SplitTo)
                                    If clsROSplitHistoryItems(0).SplitFrom = ROItemsList.Item(i).RequisitionOrderNumber Then
                                        row2.Cells(k2).Text = "[Splitted to: " & clsROSplitHistoryItems(0).SplitTo & "]" & vbLf & ROItemsList.Item(i).Remarks
                                    End If
                                    If clsROSplitHistoryItems(clsROSplitHistoryItems.Count - 1).SplitTo = ROItemsList.Item(i).RequisitionOrderNumber Then
                                        row2.Cells(k2).Text = "[Splitted from: " & clsROSplitHistoryItems(clsROSplitHistoryItems.Count - 1).SplitFrom & "]" & vbLf & ROItemsList.Item(i).Remarks
                                    End If
                                Else
                                    row2.Cells(k2).Text = ROItemsList.Item(i).Remarks
                                End If
                                If ROItemsList.Item(i).OrderingReason <> "" Then
                                    row2.Cells(k2).Text = row2.Cells(k2).Text & vbLf & "Ordering reason: " & ROItemsList.Item(i).OrderingReason
                                End If
                        End Select
                    Next
                    ' Appends the remarks row, completing the pair of rows for this item.
                    tabItems.Rows.Add(row2)



                End If
            End If
        Next

    End Sub

End Class
