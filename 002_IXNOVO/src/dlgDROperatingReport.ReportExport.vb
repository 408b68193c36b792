' Builds and previews the vessel operating report. The data comes from the form's OperatingReport
' object and the dialog's filter controls, and goes into a repOperatingReport whose export-port
' and import-port subreports each hold a header table. First the filter labels are filled in.
' Then, for each side, up to 13 cargo columns are added to the header, one detail row is appended
' per item, and a bold "Summary" row with per-cargo totals is appended last. The cargo chart then
' reads its labels from header row 1 and its values from that final summary row, so those tables
' must be finished before the chart is filled.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraLayout
Imports DevExpress.XtraCharts
Imports DevExpress.XtraReports.Configuration
Imports DevExpress.XtraReports.UserDesigner

Partial Public Class dlgDROperatingReport
    Inherits DevExpress.XtraEditors.XtraForm

#Region " DevExpress Methods "


    ''' <summary>
    ''' Returns 1 once the ribbon preview has been shown. Returns 0 if anything throws, including a
    ''' missing subreport control, because the whole body sits inside one Try that catches every
    ''' exception.
    ''' </summary>
    Private Function funExportToReport() As Integer

        ' New report instance whose labels, header tables and chart are changed in memory before
        ' the preview is shown.
        Dim rep As New repOperatingReport
        ' Default to empty lists, so a side with no items gets no extra header columns. Its
        ' summary row then shows only the "Summary" label.
        Dim lstOperatingReportCargoColumnsExport As New SortedList(Of String, clsDRCargoUnitQuantity)
        Dim lstOperatingReportCargoColumnsImport As New SortedList(Of String, clsDRCargoUnitQuantity)
        Dim intCargosForExportedCargosIndex, intCargosIndex As Integer
        ' Counts the cargo columns used so far on the current table, starting at -1 so the first
        ' use gives index 0. The import section and every row reuse this variable and reset it
        ' before use.
        Dim intExportedCargosReportColumnIndex As Integer = -1

        ' Any exception below ends the report build and makes the function return 0.
        Try

            Dim rowAdditional As XRTableRow
            Dim tabSourceMain As XRTable
            Dim tabSourceMainImport As XRTable

            '0. DATES
            With rep
                ' The header labels come from the vessel, the chosen date range and the signature
                ' of the logged-in user.
                .detlblVesselName.Text = Vessel.VesselName
                .detlblVesselPrefix.Text = Vessel.VesselPrefix
                .detlblDateInitial.Text = datDateBegin.ToShortDateString
                .detlblDateFinal.Text = datDateEnd.ToShortDateString

                .bmarglblGeneratedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature

                ' Each voyage or daily-report range is printed as "from - to" only when its
                ' checkbox is ticked, and as "-" otherwise.
                If chkACOwnerVoyageNo.Checked Then
                    .detlblOwnerVoyages.Text = strFromOVNumber + " - " + strToOVNumber
                Else
                    .detlblOwnerVoyages.Text = "-"
                End If

                If chkACChartererVoyageNo.Checked Then
                    .detlblChartererVoyages.Text = strFromCVNumber + " - " + strToCVNumber
                Else
                    .detlblChartererVoyages.Text = "-"
                End If

                If chkACDRNumbers.Checked Then
                    .detlblDailyReports.Text = strFromDRNumber + " - " + strToDRNumber
                Else
                    .detlblDailyReports.Text = "-"
                End If


                ' Index 0 means loading and 1 means discharging. Any other index leaves the label
                ' text as designed.
                Select Case radgroupCargo.SelectedIndex
                    Case 0
                        .detlblCargoOperations.Text = "Loading"
                    Case 1
                        .detlblCargoOperations.Text = "Discharging"
                End Select

            End With

            ' The subreport table captions follow the operation code: "L" gives the loaded wording
            ' and "D" the discharged wording. Any other code leaves both captions unchanged.
            Select Case OperatingReport.Operation
                Case "L"
                    rep.subrepExportPorts.ReportSource.Bands("Detail").Controls("detlblTableHeader").Text = "Cargo loaded in export ports"
                Case "D"
                    rep.subrepExportPorts.ReportSource.Bands("Detail").Controls("detlblTableHeader").Text = "Cargo discharged in export ports"
            End Select

            Select Case OperatingReport.Operation
                Case "L"
                    rep.subrepImportPorts.ReportSource.Bands("Detail").Controls("detlblTableHeader").Text = "Cargo loaded in import ports"
                Case "D"
                    rep.subrepImportPorts.ReportSource.Bands("Detail").Controls("detlblTableHeader").Text = "Cargo discharged in import ports"
            End Select

            'ADD MINIMUM NUMBER OF COLUMNS 
            If (OperatingReport.OperatingReportItemsExport.Count > 0) Then lstOperatingReportCargoColumnsExport = OperatingReport.OperatingReportItemsExport.ElementAt(0).Value.CargosCollection
            ' The cargo collection of the first item defines the header columns and their order
            ' for each side. The later loops assume that every item's collection lines up with it
            ' entry by entry.
            If (OperatingReport.OperatingReportItemsImport.Count > 0) Then lstOperatingReportCargoColumnsImport = OperatingReport.OperatingReportItemsImport.ElementAt(0).Value.CargosCollection

            'EXPORT PORTS

            tabSourceMain = TryCast(rep.subrepExportPorts.ReportSource.Bands("Detail").Controls("dettabHeaderMain"), XRTable)
            ' Restart column numbering for the export header.
            intExportedCargosReportColumnIndex = -1

            'Add additional cargos to header                        
            For intCargosForExportedCargosIndex = 0 To lstOperatingReportCargoColumnsExport.Count - 1
                ' Cargos flagged as zero-sum get no column, so the columns that are shown pack to
                ' the left with no gaps.
                If lstOperatingReportCargoColumnsExport.ElementAt(intCargosForExportedCargosIndex).Value.IsZeroQuantitySum = False Then
                    intExportedCargosReportColumnIndex = intExportedCargosReportColumnIndex + 1
                    ' Only 13 cargo columns fit, indices 0 to 12. Any further non-zero cargos are
                    ' left out of the table, and so also out of the chart.
                    If intExportedCargosReportColumnIndex < 13 Then

                        ' The cargo name goes in header row 1 at offset 3 and its unit in row 2 at
                        ' offset 5. For example, the third non-zero cargo (index 2) fills row 1
                        ' cell 5 and row 2 cell 7. The chart later reads row 1 at cell j-2 for
                        ' data cell j, which relies on this offset.
                        tabSourceMain.Rows(1).Cells(intExportedCargosReportColumnIndex + 3).Text = lstOperatingReportCargoColumnsExport.ElementAt(intCargosForExportedCargosIndex).Key
                        tabSourceMain.Rows(2).Cells(intExportedCargosReportColumnIndex + 5).Text = lstOperatingReportCargoColumnsExport.ElementAt(intCargosForExportedCargosIndex).Value.Unit

                    End If

                End If

            Next

            ' Each export item becomes one detail row, added in collection order below the header
            ' rows.
            For intVesselsIndex As Integer = 0 To OperatingReport.OperatingReportItemsExport.Count - 1

                'Add detail row to Source table 
                rowAdditional = New XRTableRow

                ' Every row has 18 cells. Cells 0 to 4 hold port, dates and range bounds, and
                ' cells 5 to 17 hold the 13 cargo quantities.
                For intCellsIndex = 0 To 17

                    Dim xcell As New XRTableCell
                    rowAdditional.Cells.Add(xcell)

                    ' These widths must add up to the header table's column layout so the cells
                    ' line up. The widths are 196 for the port, 147 for each date, 145 for each
                    ' range bound and 147 for each cargo.
                    Select Case intCellsIndex
                        Case 0
                            rowAdditional.Cells(intCellsIndex).WidthF = 196
                            CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.PortName
                        Case 1
                            rowAdditional.Cells(intCellsIndex).WidthF = 147
                            CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.DateFrom.ToShortDateString()
                        Case 2
                            rowAdditional.Cells(intCellsIndex).WidthF = 147
                            CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.DateTo.ToShortDateString()
                        Case 3
                            rowAdditional.Cells(intCellsIndex).WidthF = 145
                            ' Cell 3 gets the lower bound of a range only when both of its ends
                            ' are non-empty. The three checks run in order, so a later valid pair
                            ' overwrites an earlier one. If the daily-report pair and the owner
                            ' voyage pair are both filled, the owner voyage value is what remains.
                            If OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.DRNumberFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.DRNumberTo <> "" Then
                                CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.DRNumberFrom
                            End If
                            ' The owner voyage pair overrides the daily-report pair.
                            If OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.OwnerVNFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.OwnerVNTo <> "" Then
                                CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.OwnerVNFrom
                            End If
                            ' The charterer voyage pair is checked last, so it takes priority over
                            ' both earlier pairs.
                            If OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.ChartererVNFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.ChartererVNTo <> "" Then
                                CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.ChartererVNFrom
                            End If
                        Case 4
                            rowAdditional.Cells(intCellsIndex).WidthF = 145
                            ' Cell 4 gets the upper bound, using the same rule and the same
                            ' priority as cell 3. Both cells therefore always show the same kind
                            ' of range.
                            If OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.DRNumberFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.DRNumberTo <> "" Then
                                CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.DRNumberTo
                            End If
                            If OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.OwnerVNFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.OwnerVNTo <> "" Then
                                CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.OwnerVNTo
                            End If
                            If OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.ChartererVNFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.ChartererVNTo <> "" Then
                                CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.ChartererVNTo
                            End If
                        ' The cargo cells start empty here. The loop below fills the ones with
                        ' quantities.
                        Case Else
                            rowAdditional.Cells(intCellsIndex).WidthF = 147
                    End Select

                Next

                ' Restart column numbering for this row, so it counts from the first cargo again.
                intExportedCargosReportColumnIndex = -1

                ' The column for each quantity is found by counting this item's own non-zero
                ' cargos. The quantity therefore sits under the right header only when this item's
                ' zero flags match the first item's in the same order.
                For intCargosIndex = 0 To OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.CargosCollection.Count - 1
                    If OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.CargosCollection.ElementAt(intCargosIndex).Value.IsZeroQuantitySum = False Then
                        intExportedCargosReportColumnIndex = intExportedCargosReportColumnIndex + 1
                        ' Quantities past the 13th non-zero cargo are dropped, as in the header.
                        If intExportedCargosReportColumnIndex < 13 Then

                            ' Data cell = column index + 5. For example, the first non-zero cargo
                            ' goes into cell 5, under the unit written into header row 2 cell 5.
                            CType(rowAdditional.Cells(intExportedCargosReportColumnIndex + 5), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intVesselsIndex).Value.CargosCollection.ElementAt(intCargosIndex).Value.Quantity.ToString()

                        End If
                    End If
                Next

                'add row to the table
                tabSourceMain.Rows.Add(rowAdditional)


            Next

            'Add Summary row to Source table 
            rowAdditional = New XRTableRow
            ' The totals row is built with the same 18-cell layout as the detail rows. It is
            ' appended after all detail rows, and the chart depends on it being the last row.
            rowAdditional.Name = "rowSummary"
            intExportedCargosReportColumnIndex = -1
            For intCellsIndex = 0 To 17
                Dim xcell As New XRTableCell
                rowAdditional.Cells.Add(xcell)
                ' Each cell gets bold 7pt Arial so the totals stand out from the detail rows.
                rowAdditional.Cells(intCellsIndex).Font = New Font("Arial", 7, FontStyle.Bold)
                Select Case intCellsIndex
                    Case 0
                        rowAdditional.Cells(intCellsIndex).WidthF = 196
                        CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = "Summary"
                    Case 1
                        rowAdditional.Cells(intCellsIndex).WidthF = 147
                    Case 2
                        rowAdditional.Cells(intCellsIndex).WidthF = 147
                    Case 3
                        rowAdditional.Cells(intCellsIndex).WidthF = 145
                    Case 4
                        rowAdditional.Cells(intCellsIndex).WidthF = 145
                    Case Else
                        rowAdditional.Cells(intCellsIndex).WidthF = 147
                End Select
            Next
            ' With no export items there are no totals, and the row keeps only its "Summary"
            ' label.
            If OperatingReport.OperatingReportItemsExport.Count <> 0 Then
                ' Loop over the cargo positions of the first item, the same list that built the
                ' header. Each position reads the same index from every item, so every item needs
                ' at least as many cargos as the first.
                For intCargosIndex = 0 To OperatingReport.OperatingReportItemsExport.ElementAt(0).Value.CargosCollection.Count - 1
                    Dim SignleSummaryCargos As Single = 0
                    Dim cellCargoHasValue As Boolean = False
                    ' Add up this cargo's quantity across all items, leaving out items whose entry
                    ' is flagged zero-sum. For example, 100 and 250.5 give 350.5.
                    For i As Integer = 0 To OperatingReport.OperatingReportItemsExport.Count - 1
                        If OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.CargosCollection.ElementAt(intCargosIndex).Value.IsZeroQuantitySum = False Then
                            SignleSummaryCargos = SignleSummaryCargos + OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.CargosCollection.ElementAt(intCargosIndex).Value.Quantity
                            cellCargoHasValue = True
                        End If
                    Next
                    ' A column is used only when at least one item contributed. This matches the
                    ' header, which gives a column only to cargos that are non-zero in the first
                    ' item.
                    If cellCargoHasValue Then
                        intExportedCargosReportColumnIndex = intExportedCargosReportColumnIndex + 1
                        ' Totals past the 13th column are dropped. The others go into cell index +
                        ' 5, written with the current culture's number format.
                        If intExportedCargosReportColumnIndex < 13 Then
                            CType(rowAdditional.Cells(intExportedCargosReportColumnIndex + 5), XRFieldEmbeddableControl).Text = SignleSummaryCargos.ToString()
                        End If
                    End If
                Next
            End If
            'End Add Summary row

            tabSourceMain.Rows.Add(rowAdditional)

            'IMPORT PORTS

            tabSourceMainImport = TryCast(rep.subrepImportPorts.ReportSource.Bands("Detail").Controls("dettabHeaderMain"), XRTable)
            ' Import side: the same steps as the export side, applied to the import subreport's
            ' header table and the import items. This shared index is reset first.
            intExportedCargosReportColumnIndex = -1

            'Add additional cargos to header                        
            For intCargosForExportedCargosIndex = 0 To lstOperatingReportCargoColumnsImport.Count - 1
                If lstOperatingReportCargoColumnsImport.ElementAt(intCargosForExportedCargosIndex).Value.IsZeroQuantitySum = False Then
                    intExportedCargosReportColumnIndex = intExportedCargosReportColumnIndex + 1
                    If intExportedCargosReportColumnIndex < 13 Then

                        tabSourceMainImport.Rows(1).Cells(intExportedCargosReportColumnIndex + 3).Text = lstOperatingReportCargoColumnsImport.ElementAt(intCargosForExportedCargosIndex).Key
                        tabSourceMainImport.Rows(2).Cells(intExportedCargosReportColumnIndex + 5).Text = lstOperatingReportCargoColumnsImport.ElementAt(intCargosForExportedCargosIndex).Value.Unit

                    End If

                End If

            Next

            ' One detail row per import item, built with the same cell layout, widths and range
            ' priority as the export rows.
            For intVesselsIndex As Integer = 0 To OperatingReport.OperatingReportItemsImport.Count - 1

                'Add detail row to Source table 
                rowAdditional = New XRTableRow

                For intCellsIndex = 0 To 17

                    Dim xcell As New XRTableCell
                    rowAdditional.Cells.Add(xcell)

                    Select Case intCellsIndex
                        Case 0
                            rowAdditional.Cells(intCellsIndex).WidthF = 196
                            CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.PortName
                        Case 1
                            rowAdditional.Cells(intCellsIndex).WidthF = 147
                            CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.DateFrom.ToShortDateString()
                        Case 2
                            rowAdditional.Cells(intCellsIndex).WidthF = 147
                            CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.DateTo.ToShortDateString()
                        Case 3
                            rowAdditional.Cells(intCellsIndex).WidthF = 145
                            If OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.DRNumberFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.DRNumberTo <> "" Then
                                CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.DRNumberFrom
                            End If
                            If OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.OwnerVNFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.OwnerVNTo <> "" Then
                                CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.OwnerVNFrom
                            End If
                            If OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.ChartererVNFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.ChartererVNTo <> "" Then
                                CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.ChartererVNFrom
                            End If
                        Case 4
                            rowAdditional.Cells(intCellsIndex).WidthF = 145
                            If OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.DRNumberFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.DRNumberTo <> "" Then
                                CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.DRNumberTo
                            End If
                            If OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.OwnerVNFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.OwnerVNTo <> "" Then
                                CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.OwnerVNTo
                            End If
                            If OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.ChartererVNFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.ChartererVNTo <> "" Then
                                CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.ChartererVNTo
                            End If
                        Case Else
                            rowAdditional.Cells(intCellsIndex).WidthF = 147
                    End Select

                Next

                ' Column numbering restarts for each import row.
                intExportedCargosReportColumnIndex = -1

                ' The column is found by counting this item's own non-zero cargos, so it lines up
                ' with the header only when the flags match the first import item's.
                For intCargosIndex = 0 To OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.CargosCollection.Count - 1
                    If OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.CargosCollection.ElementAt(intCargosIndex).Value.IsZeroQuantitySum = False Then
                        intExportedCargosReportColumnIndex = intExportedCargosReportColumnIndex + 1
                        If intExportedCargosReportColumnIndex < 13 Then

                            CType(rowAdditional.Cells(intExportedCargosReportColumnIndex + 5), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intVesselsIndex).Value.CargosCollection.ElementAt(intCargosIndex).Value.Quantity.ToString()

                        End If
                    End If
                Next

                'add row to the table
                tabSourceMainImport.Rows.Add(rowAdditional)


            Next

            'Add Summary row to Source table 
            rowAdditional = New XRTableRow
            ' The import totals row, also named "rowSummary", is appended last so the chart can
            ' read it as the final row.
            rowAdditional.Name = "rowSummary"
            intExportedCargosReportColumnIndex = -1
            For intCellsIndex = 0 To 17
                Dim xcell As New XRTableCell
                rowAdditional.Cells.Add(xcell)
                rowAdditional.Cells(intCellsIndex).Font = New Font("Arial", 7, FontStyle.Bold)
                Select Case intCellsIndex
                    Case 0
                        rowAdditional.Cells(intCellsIndex).WidthF = 196
                        CType(rowAdditional.Cells(intCellsIndex), XRFieldEmbeddableControl).Text = "Summary"
                    Case 1
                        rowAdditional.Cells(intCellsIndex).WidthF = 147
                    Case 2
                        rowAdditional.Cells(intCellsIndex).WidthF = 147
                    Case 3
                        rowAdditional.Cells(intCellsIndex).WidthF = 145
                    Case 4
                        rowAdditional.Cells(intCellsIndex).WidthF = 145
                    Case Else
                        rowAdditional.Cells(intCellsIndex).WidthF = 147
                End Select
            Next
            ' Sums follow the same rule as the export totals: only non-zero entries count, and a
            ' column is used only when some item contributed.
            If OperatingReport.OperatingReportItemsImport.Count <> 0 Then
                For intCargosIndex = 0 To OperatingReport.OperatingReportItemsImport.ElementAt(0).Value.CargosCollection.Count - 1
                    Dim SignleSummaryCargos As Single = 0
                    Dim cellCargoHasValue As Boolean = False
                    ' Each import item is indexed by the first item's cargo position, so every
                    ' collection must be at least that long.
                    For i As Integer = 0 To OperatingReport.OperatingReportItemsImport.Count - 1
                        If OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.CargosCollection.ElementAt(intCargosIndex).Value.IsZeroQuantitySum = False Then
                            SignleSummaryCargos = SignleSummaryCargos + OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.CargosCollection.ElementAt(intCargosIndex).Value.Quantity
                            cellCargoHasValue = True
                        End If
                    Next
                    If cellCargoHasValue Then
                        intExportedCargosReportColumnIndex = intExportedCargosReportColumnIndex + 1
                        If intExportedCargosReportColumnIndex < 13 Then
                            CType(rowAdditional.Cells(intExportedCargosReportColumnIndex + 5), XRFieldEmbeddableControl).Text = SignleSummaryCargos.ToString()
                        End If
                    End If
                Next
            End If
            'End Add Summary row

            tabSourceMainImport.Rows.Add(rowAdditional)


            'chart

            Dim graOutput_C As XRChart = TryCast(rep.Bands("DetailReport").Controls("Detail1").Controls("graCargoCompare"), XRChart)

            ' Series 0 shows the export totals and series 1 the import totals. The chart control
            ' must already have both series, or the indexing throws and the function returns 0.
            graOutput_C.Series(0).Name = "Exported cargo"

            ' j runs over data cells 5 to 17. The matching label is header row 1 cell j-2, so
            ' cells 3 to 15, which is the offset used when the header was filled.
            For j As Integer = 5 To 17
                ' Columns with no header text were never given a cargo, so they get no chart
                ' point.
                If CType(tabSourceMain.Rows(1).Cells(j - 2), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text <> "" Then
                    ' The value is read from the last row, the summary row. A numeric total is
                    ' converted to Double with the current culture.
                    If IsNumeric(CType(tabSourceMain.Rows(tabSourceMain.Rows.Count - 1).Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text) Then
                        Dim pointOutputCol_0 As New SeriesPoint(CType(tabSourceMain.Rows(1).Cells(j - 2), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text, New Double() {CType(CType(tabSourceMain.Rows(tabSourceMain.Rows.Count - 1).Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text, Double)})
                        graOutput_C.Series(0).Points.Add(pointOutputCol_0)
                    Else
                        ' If the total is not numeric, for example an empty cell because no item
                        ' contributed, the point is still added. Its one-element array holds the
                        ' default 0, so the cargo shows up with a zero value.
                        Dim pointOutputCol_0 As New SeriesPoint(CType(tabSourceMain.Rows(1).Cells(j - 2), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text, New Double(0) {})
                        graOutput_C.Series(0).Points.Add(pointOutputCol_0)
                    End If
                End If
            Next

            ' The import series is filled by the same rules from the import header and its summary
            ' row.
            graOutput_C.Series(1).Name = "Imported cargo"

            ' Same mapping: data cell j and header label cell j-2, for j from 5 to 17.
            For j As Integer = 5 To 17
                If CType(tabSourceMainImport.Rows(1).Cells(j - 2), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text <> "" Then
                    If IsNumeric(CType(tabSourceMainImport.Rows(tabSourceMainImport.Rows.Count - 1).Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text) Then
                        Dim pointOutputCol_0 As New SeriesPoint(CType(tabSourceMainImport.Rows(1).Cells(j - 2), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text, New Double() {CType(CType(tabSourceMainImport.Rows(tabSourceMainImport.Rows.Count - 1).Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text, Double)})
                        graOutput_C.Series(1).Points.Add(pointOutputCol_0)
                    Else
                        Dim pointOutputCol_0 As New SeriesPoint(CType(tabSourceMainImport.Rows(1).Cells(j - 2), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text, New Double(0) {})
                        graOutput_C.Series(1).Points.Add(pointOutputCol_0)
                    End If
                End If
            Next

            ' Wraps the finished report in a print tool and opens the ribbon preview window, which
            ' lets the user print or export the report.
            Dim printToolResultList As New DevExpress.XtraReports.UI.ReportPrintTool(rep, False)
            printToolResultList.ShowRibbonPreview()

            ' Reached only after the preview call returns without an exception.
            Return 1

        Catch ex As Exception

            ' Any failure, such as a control name not found by the TryCast lookups or a short
            ' cargo collection, ends here. The exception is discarded and the caller only sees 0.
            Return 0

        End Try


    End Function


#End Region

End Class
