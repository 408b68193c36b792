''' <summary>
''' Fills a DevExpress report table with one entry per transfer in the list passed to the
''' constructor, and does all of this work once, at construction. The first transfer is written into
''' cells that already exist in the designer layout. Each later transfer is appended to
''' tabTransferItems as two new rows: the first holds the item, the locations, the quantity, the
''' unit and the transfer date, and the second holds the remarks and the return quantity, unit and
''' date. Status picks the text colour of an entry, and TransferType decides whether return values
''' or dashes are shown.
''' </summary>
Public Class repTransfersSub

    ''' <summary>
    ''' InitializeComponent must run first, because the loop writes into the detabcell cells and
    ''' appends to tabTransferItems, and these exist only after that call. With an empty list the
    ''' loop body never runs, so the designer cells keep their design-time content.
    ''' </summary>
    Public Sub New(ByVal nTransferList As clsMATransferList)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim mTransfer As clsMATransfer
        ' Holds the first row of a transfer that is built in code; a fresh row replaces it for
        ' every later transfer.
        Dim mRow As DevExpress.XtraReports.UI.XRTableRow
        ' Holds the second row of the same transfer, with the remarks and return details, which is
        ' appended right after mRow.
        Dim mNextRow As DevExpress.XtraReports.UI.XRTableRow
        ' Counter shared by both cell-building loops; within each loop it is also the index of the
        ' cell just added.
        Dim x As Integer

        ' Walks the list in order, so entries appear in list order and each later transfer's rows
        ' follow those of the one before.
        For n = 0 To nTransferList.Count - 1
            ' Only the first transfer goes into the designer cells; later transfers get built
            ' rows, since reusing those cells would overwrite the first entry.
            If n = 0 Then
                mTransfer = CType(nTransferList.Item(n), clsMATransfer)

                detabcellNumber.Text = mTransfer.TransferItemNumber
                detabcellName.Text = mTransfer.TransferItemName
                detabcellFromDepartment.Text = mTransfer.LocationVesselDepartmentFrom
                detabcellToVessel.Text = mTransfer.LocationVesselNameTo
                detabcellToDepartment.Text = mTransfer.LocationVesselDepartmentTo
                detabcellTransQuantity.Text = mTransfer.QuantityTransfered.ToString
                detabcellTransUnit.Text = mTransfer.UnitName
                detabcellTransDate.Text = mTransfer.TransferDate.ToShortDateString
                detabcellTransRemarks.Text = mTransfer.Remarks

                ' A TransferType other than "WithReturn" or "NonReturn" matches neither case, so
                ' the three return cells keep whatever text the designer gave them.
                Select Case CType(nTransferList.Item(n), clsMATransfer).TransferType
                    Case "WithReturn"
                        detabcellRecQuantity.Text = mTransfer.QuantityReturned.ToString
                        detabcellRecUnit.Text = mTransfer.UnitName
                        detabcellRecDate.Text = mTransfer.ReturnDate.ToShortDateString
                    Case "NonReturn"
                        detabcellRecQuantity.Text = "-"
                        detabcellRecUnit.Text = "-"
                        detabcellRecDate.Text = "-"
                End Select

                ' Colour is set cell by cell because these are existing designer cells; any status
                ' other than "Filed" or "Canceled" leaves their designed colour.
                Select Case mTransfer.Status
                    Case "Filed"
                        detabcellNumber.ForeColor = Color.Gray
                        detabcellName.ForeColor = Color.Gray
                        detabcellFromDepartment.ForeColor = Color.Gray
                        detabcellToVessel.ForeColor = Color.Gray
                        detabcellToDepartment.ForeColor = Color.Gray
                        detabcellTransQuantity.ForeColor = Color.Gray
                        detabcellTransUnit.ForeColor = Color.Gray
                        detabcellTransDate.ForeColor = Color.Gray
                        detabcellTransRemarks.ForeColor = Color.Gray
                        detabcellRecQuantity.ForeColor = Color.Gray
                        detabcellRecUnit.ForeColor = Color.Gray
                        detabcellRecDate.ForeColor = Color.Gray
                    Case "Canceled"
                        detabcellNumber.ForeColor = Color.Red
                        detabcellName.ForeColor = Color.Red
                        detabcellFromDepartment.ForeColor = Color.Red
                        detabcellToVessel.ForeColor = Color.Red
                        detabcellToDepartment.ForeColor = Color.Red
                        detabcellTransQuantity.ForeColor = Color.Red
                        detabcellTransUnit.ForeColor = Color.Red
                        detabcellTransDate.ForeColor = Color.Red
                        detabcellTransRemarks.ForeColor = Color.Red
                        detabcellRecQuantity.ForeColor = Color.Red
                        detabcellRecUnit.ForeColor = Color.Red
                        detabcellRecDate.ForeColor = Color.Red
                End Select

            Else
                mTransfer = CType(nTransferList.Item(n), clsMATransfer)
                mRow = New DevExpress.XtraReports.UI.XRTableRow
                ' Here the colour is set once on the whole row; the new cells get no colour of
                ' their own, so they draw in the row's colour.
                Select Case mTransfer.Status
                    Case "Filed"
                        mRow.ForeColor = Color.Gray
                    Case "Canceled"
                        mRow.ForeColor = Color.Red
                End Select

                ' Builds eight cells, one per column, with widths 260, 415, 200, 250, 200, 150,
                ' 180 and 180, which add up to 1835. The second row below also adds up to 1835, so
                ' the two rows line up, and changing one width needs a matching change in the
                ' other row.
                For x = 0 To 7
                    ' Each pass adds exactly one cell, so Cells(x) below is the cell just added,
                    ' and the Select then gives it its width, alignment, full border and text.
                    mRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                    Select Case x
                        Case 0
                            mRow.Cells(x).WidthF = 260
                            mRow.Cells(x).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                            mRow.Cells(x).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            mRow.Cells(x).Text = nTransferList(n).TransferItemNumber
                        Case 1
                            mRow.Cells(x).WidthF = 415
                            mRow.Cells(x).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                            mRow.Cells(x).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            mRow.Cells(x).Text = nTransferList(n).TransferItemName
                        Case 2
                            mRow.Cells(x).WidthF = 200
                            mRow.Cells(x).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
                            mRow.Cells(x).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            mRow.Cells(x).Text = nTransferList(n).LocationVesselDepartmentFrom
                        Case 3
                            mRow.Cells(x).WidthF = 250
                            mRow.Cells(x).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
                            mRow.Cells(x).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            mRow.Cells(x).Text = nTransferList(n).LocationVesselNameTo
                        Case 4
                            mRow.Cells(x).WidthF = 200
                            mRow.Cells(x).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
                            mRow.Cells(x).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            mRow.Cells(x).Text = nTransferList(n).LocationVesselDepartmentTo
                        Case 5
                            mRow.Cells(x).WidthF = 150
                            mRow.Cells(x).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
                            mRow.Cells(x).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            ' The quantity is turned into text with ToString and dates with
                            ' ToShortDateString, so both follow the current culture's format.
                            mRow.Cells(x).Text = nTransferList(n).QuantityTransfered.ToString
                        Case 6
                            mRow.Cells(x).WidthF = 180
                            mRow.Cells(x).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
                            mRow.Cells(x).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            mRow.Cells(x).Text = nTransferList(n).UnitName
                        Case 7
                            mRow.Cells(x).WidthF = 180
                            mRow.Cells(x).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
                            mRow.Cells(x).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            mRow.Cells(x).Text = nTransferList(n).TransferDate.ToShortDateString
                    End Select
                Next

                ' Appends the row at the end of tabTransferItems, after the rows of earlier
                ' transfers.
                Me.tabTransferItems.Rows.Add(mRow)

                ' Builds four cells. The remarks width of 1325 equals 260+415+200+250+200, the
                ' first five columns of the row above, so the remarks span from item number to
                ' destination department. The cells of 150, 180 and 180 then sit under the
                ' quantity, unit and date.
                mNextRow = New DevExpress.XtraReports.UI.XRTableRow
                For x = 0 To 3

                    mNextRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                    ' This check sits inside the loop and repeats for each of the four cells with
                    ' the same result; like mRow, it colours the whole row.
                    Select Case mTransfer.Status
                        Case "Filed"
                            mNextRow.ForeColor = Color.Gray
                        Case "Canceled"
                            mNextRow.ForeColor = Color.Red
                    End Select
                    Select Case x
                        Case 0
                            mNextRow.Cells(x).WidthF = 1325
                            mNextRow.Cells(x).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                            mNextRow.Cells(x).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            mNextRow.Cells(x).Text = nTransferList(n).Remarks
                        Case 1
                            mNextRow.Cells(x).WidthF = 150
                            mNextRow.Cells(x).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
                            mNextRow.Cells(x).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            ' Return quantity, unit and date are filled only for "WithReturn", and
                            ' "NonReturn" shows a dash, matching the first transfer. For any other
                            ' TransferType the new cell is given no text.
                            Select Case CType(nTransferList.Item(n), clsMATransfer).TransferType
                                Case "WithReturn"
                                    mNextRow.Cells(x).Text = nTransferList(n).QuantityReturned.ToString
                                Case "NonReturn"
                                    mNextRow.Cells(x).Text = "-"
                            End Select
                        Case 2
                            mNextRow.Cells(x).WidthF = 180
                            mNextRow.Cells(x).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
                            mNextRow.Cells(x).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            Select Case CType(nTransferList.Item(n), clsMATransfer).TransferType
                                Case "WithReturn"
                                    mNextRow.Cells(x).Text = nTransferList(n).UnitName
                                Case "NonReturn"
                                    mNextRow.Cells(x).Text = "-"
                            End Select
                        Case 3
                            mNextRow.Cells(x).WidthF = 180
                            mNextRow.Cells(x).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
                            mNextRow.Cells(x).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            Select Case CType(nTransferList.Item(n), clsMATransfer).TransferType
                                Case "WithReturn"
                                    mNextRow.Cells(x).Text = nTransferList(n).ReturnDate.ToShortDateString
                                Case "NonReturn"
                                    mNextRow.Cells(x).Text = "-"
                            End Select
                    End Select

                Next

                ' Added directly after mRow, so the two rows of each transfer stay adjacent.
                Me.tabTransferItems.Rows.Add(mNextRow)

            End If
            ' Clears the reference before the next pass; each branch assigns it again at its
            ' start, so nothing carries over between transfers.
            mTransfer = Nothing

        Next


    End Sub


End Class
