' Builds and previews a loading and discharging recapitulation report for the current vessel and
' date range, as a method of the dlgDRCalendar form. Its data comes from the form's
' OperatingReport: the export item list fills a table in one subreport and the import item list
' fills a table in another. Each table gets a header of cargo names and units, one row per port,
' and a closing summary row of per-cargo totals. Cargo columns are packed left: only the first 13
' cargo entries count, and zero-sum cargos are skipped. The finished summary rows are then read
' back to feed the two series of a comparison chart, so the tables must be filled before the
' chart.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports IXNOVO.clsMapPopup

Partial Public Class dlgDRCalendar
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Custom methods"

    ''' <summary>
    ''' Returns 1 once the preview has been opened and 0 when any exception reaches the outer Catch;
    ''' the exception itself is not passed on. The form's Vessel, SelectedRow and OperatingReport
    ''' members must be set before the call, because every part of the report is read from them.
    ''' </summary>
    Private Function funExportToOperatingReport() As Integer
        Dim repExport As New repOperatingReport
        ' Both lists start empty, so when a direction has no items the header loops below run zero
        ' times and the header cells keep their designer text.
        Dim objPortCargosExport As New SortedList(Of String, clsDRCargoUnitQuantity)
        Dim objPortCargosImport As New SortedList(Of String, clsDRCargoUnitQuantity)
        Dim intCargoindex As Integer
        ' Packed column counter. A value of -1 means no cargo column is used yet, and each kept
        ' cargo moves it to the next free column, so it is reset to -1 before every pass.
        Dim intCargoColumn As Integer = -1

        Try
            With repExport
                CType(.detlblVesselName, XRLabel).Text = Vessel.VesselName
                CType(.detlblVesselPrefix, XRLabel).Text = Vessel.VesselPrefix
                CType(.detlblDateInitial, XRLabel).Text = SelectedRow.DateBegin.ToShortDateString
                CType(.detlblDateFinal, XRLabel).Text = SelectedRow.DateEnd.ToShortDateString
                ' The generated-by label takes the signature of the user currently logged in,
                ' found through the main form.
                CType(.bmarglblGeneratedBy, XRLabel).Text = frmZALVINIA.ZALVINIA.User.UserSignature
                ' The voyage and daily report labels are set to a fixed dash; only the cargo
                ' operations label and the header get real text.
                CType(.detlblOwnerVoyages, XRLabel).Text = "-"
                CType(.detlblChartererVoyages, XRLabel).Text = "-"
                CType(.detlblDailyReports, XRLabel).Text = "-"
                CType(.detlblCargoOperations, XRLabel).Text = "Loading and discharging"
                CType(.detlblHeader, XRLabel).Text = "Loading discharging recapitulation"

                ' Both subreports share one layout and are reached through ReportSource by band
                ' and control name. Renaming "Detail", "detlblTableHeader" or "dettabHeaderMain"
                ' in the subreport designer breaks these lookups at run time, and the method then
                ' returns 0.
                .subrepExportPorts.ReportSource.Bands("Detail").Controls("detlblTableHeader").Text = "Cargo loaded"
                .subrepImportPorts.ReportSource.Bands("Detail").Controls("detlblTableHeader").Text = "Cargo discharged"

                ' Only the first item's cargo collection sets the column titles. The Count check
                ' keeps ElementAt(0) from throwing on an empty list.
                If OperatingReport.OperatingReportItemsExport.Count > 0 Then
                    objPortCargosExport = OperatingReport.OperatingReportItemsExport.ElementAt(0).Value.CargosCollection
                End If
                If OperatingReport.OperatingReportItemsImport.Count > 0 Then
                    objPortCargosImport = OperatingReport.OperatingReportItemsImport.ElementAt(0).Value.CargosCollection
                End If

                Dim objdetailHeaderTableExport As XRTable
                Dim objRowSummaryExport As XRTableRow
                ' TryCast yields Nothing if the control is not an XRTable. The first access to
                ' Rows then throws, and the method returns 0.
                objdetailHeaderTableExport = TryCast(.subrepExportPorts.ReportSource.Bands("Detail").Controls("dettabHeaderMain"), XRTable)
                intCargoColumn = -1
                ' Writes the cargo names and units into the header. With cargos A, B and C where B
                ' is zero-sum, A takes column 0 (row 1 cell 3, row 2 cell 5) and C takes column 1
                ' (row 1 cell 4, row 2 cell 6), so no gap is left for B.
                For intCargoindex = 0 To objPortCargosExport.Count - 1
                    ' Only cargo indexes 0 to 12 are used, matching the 13 quantity cells 5 to 17
                    ' of each row; any later cargo is dropped.
                    If intCargoindex < 13 Then
                        If objPortCargosExport.ElementAt(intCargoindex).Value.IsZeroQuantitySum = False Then
                            intCargoColumn = intCargoColumn + 1
                            ' Names go into row 1 starting at cell 3 and units go into row 2
                            ' starting at cell 5. The chart code below relies on this two-cell
                            ' difference.
                            CType(objdetailHeaderTableExport.Rows(1).Cells(intCargoColumn + 3), XRFieldEmbeddableControl).Text = objPortCargosExport.ElementAt(intCargoindex).Key
                            CType(objdetailHeaderTableExport.Rows(2).Cells(intCargoColumn + 5), XRFieldEmbeddableControl).Text = objPortCargosExport.ElementAt(intCargoindex).Value.Unit
                        End If
                    End If
                Next
                Dim intCargoCells As Integer
                ' Adds one data row per export item, in the list's order. Each row gets 18 fresh
                ' cells: a port name cell 196 wide, two date cells 147 wide, two number cells 145
                ' wide, and 13 quantity cells 147 wide.
                For intportCargoIndex = 0 To OperatingReport.OperatingReportItemsExport.Count - 1
                    Dim objPortCargoRow As New XRTableRow
                    For intCargoCells = 0 To 17
                        objPortCargoRow.Cells.Add(New XRTableCell)
                        Select Case intCargoCells
                            Case 0
                                objPortCargoRow.Cells(intCargoCells).WidthF = 196
                                CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.PortName
                            Case 1
                                objPortCargoRow.Cells(intCargoCells).WidthF = 147
                                CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.DateFrom.ToShortDateString
                            Case 2
                                objPortCargoRow.Cells(intCargoCells).WidthF = 147
                                CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.DateTo.ToShortDateString
                            Case 3
                                objPortCargoRow.Cells(intCargoCells).WidthF = 145
                                ' Cells 3 and 4 show a from/to pair. The three pairs are tested in
                                ' turn and a later match overwrites an earlier one, so charterer
                                ' numbers win over owner numbers, which win over daily report
                                ' numbers. A pair counts only when both ends are non-empty; for
                                ' example DR 12 to 15 with owner 3 to "" shows 12 and 15.
                                If OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.DRNumberFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.DRNumberTo <> "" Then
                                    CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.DRNumberFrom
                                End If
                                If OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.OwnerVNFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.OwnerVNTo <> "" Then
                                    CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.OwnerVNFrom
                                End If
                                If OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.ChartererVNFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.ChartererVNTo <> "" Then
                                    CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.ChartererVNFrom
                                End If
                            ' Cell 4 uses the same three tests and the same precedence as cell 3,
                            ' but shows the To value of the winning pair.
                            Case 4
                                objPortCargoRow.Cells(intCargoCells).WidthF = 145
                                If OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.DRNumberFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.DRNumberTo <> "" Then
                                    CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.DRNumberTo
                                End If
                                If OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.OwnerVNFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.OwnerVNTo <> "" Then
                                    CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.OwnerVNTo
                                End If
                                If OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.ChartererVNFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.ChartererVNTo <> "" Then
                                    CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.ChartererVNTo
                                End If
                            Case Else
                                objPortCargoRow.Cells(intCargoCells).WidthF = 147
                        End Select
                    Next
                    ' Quantities reuse the packing rule on this port's own collection. A value
                    ' lands under the right header only if this port's collection lists the same
                    ' cargos in the same order, with the same zero flags, as the first item's
                    ' collection.
                    intCargoColumn = -1
                    For intcargoItemIndex = 0 To OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.CargosCollection.Count - 1
                        If intcargoItemIndex < 13 Then
                            If OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.CargosCollection.ElementAt(intcargoItemIndex).Value.IsZeroQuantitySum = False Then
                                intCargoColumn = intCargoColumn + 1
                                CType(objPortCargoRow.Cells(intCargoColumn + 5), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.CargosCollection.ElementAt(intcargoItemIndex).Value.Quantity.ToString
                            End If
                        End If
                    Next
                    ' Port rows are added after the designer rows, so after the summary row is
                    ' added below it is the table's last row, and the chart code reads it from
                    ' there.
                    objdetailHeaderTableExport.Rows.Add(objPortCargoRow)
                Next
                ' Summary row: cells 0 to 4 only get widths and a "Summary" label, and cells 5 to
                ' 17 get totals.
                objRowSummaryExport = New XRTableRow
                objRowSummaryExport.Name = "rowSummary"
                intCargoColumn = -1
                ' For cells 5 to 17 the cargo index is the cell number minus 5. For example, cell
                ' 7 sums the cargo at index 2 over every export port.
                For intCargoCells = 0 To 17
                    objRowSummaryExport.Cells.Add(New XRTableCell)
                    ' Each summary cell gets its own bold Arial 7 font. Port row cells get no font
                    ' here.
                    objRowSummaryExport.Cells(intCargoCells).Font = New Font("Arial", 7, FontStyle.Bold)
                    Select Case intCargoCells
                        Case 0
                            objRowSummaryExport.Cells(intCargoCells).WidthF = 196
                            CType(objRowSummaryExport.Cells(intCargoCells), XRFieldEmbeddableControl).Text = "Summary"
                        Case 1
                            objRowSummaryExport.Cells(intCargoCells).WidthF = 147
                        Case 2
                            objRowSummaryExport.Cells(intCargoCells).WidthF = 147
                        Case 3
                            objRowSummaryExport.Cells(intCargoCells).WidthF = 145
                        Case 4
                            objRowSummaryExport.Cells(intCargoCells).WidthF = 145
                        Case Else
                            objRowSummaryExport.Cells(intCargoCells).WidthF = 147
                            Dim sngTotalCargoQuantity As Single = 0
                            Dim blnIsCargoPresent As Boolean = False
                            ' If a port's collection has fewer entries than the cargo index,
                            ' ElementAt throws and the empty Catch ends the sum for that cell. No
                            ' total is written, the cell stays blank, and the ports after the
                            ' failing one are not added.
                            Try
                                'perform port count
                                For intportCargoIndex = 0 To OperatingReport.OperatingReportItemsExport.Count - 1
                                    'perform cargo loop
                                    If OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.CargosCollection.ElementAt(intCargoCells - 5).Value.IsZeroQuantitySum = False Then
                                        ' Quantities are summed in a Single, which holds about
                                        ' seven significant digits, and only ports that do not
                                        ' flag this cargo as zero-sum are added.
                                        sngTotalCargoQuantity = sngTotalCargoQuantity + OperatingReport.OperatingReportItemsExport.ElementAt(intportCargoIndex).Value.CargosCollection.ElementAt(intCargoCells - 5).Value.Quantity
                                        blnIsCargoPresent = True
                                    End If
                                Next
                                ' A total goes into the next packed column rather than into cell
                                ' intCargoCells, so zero-sum cargos leave no gaps. For example, if
                                ' cargo 1 has no total, cargo 2's total goes into cell 6.
                                If blnIsCargoPresent Then
                                    intCargoColumn = intCargoColumn + 1
                                    CType(objRowSummaryExport.Cells(intCargoColumn + 5), XRFieldEmbeddableControl).Text = sngTotalCargoQuantity.ToString
                                End If

                            Catch ex As Exception

                            End Try

                    End Select
                Next
                ' Adding the summary row last makes it the last row of the export table.
                objdetailHeaderTableExport.Rows.Add(objRowSummaryExport)

                ' The import side repeats every export step on subrepImportPorts using
                ' OperatingReportItemsImport, so any layout change on the export side must be
                ' copied here.
                Dim objRowSummaryImport As XRTableRow
                Dim objportCargoTableImport As XRTable
                objportCargoTableImport = TryCast(.subrepImportPorts.ReportSource.Bands("Detail").Controls("dettabHeaderMain"), XRTable)
                intCargoColumn = -1
                ' Import header titles come only from the first import item's cargos, with the
                ' same 13-entry limit and the same offsets of 3 and 5.
                For intCargoindex = 0 To objPortCargosImport.Count - 1
                    If intCargoindex < 13 Then
                        If objPortCargosImport.ElementAt(intCargoindex).Value.IsZeroQuantitySum = False Then
                            intCargoColumn = intCargoColumn + 1
                            CType(objportCargoTableImport.Rows(1).Cells(intCargoColumn + 3), XRFieldEmbeddableControl).Text = objPortCargosImport.ElementAt(intCargoindex).Key
                            CType(objportCargoTableImport.Rows(2).Cells(intCargoColumn + 5), XRFieldEmbeddableControl).Text = objPortCargosImport.ElementAt(intCargoindex).Value.Unit
                        End If
                    End If
                Next
                ' One row per import item, built with the same cell widths as the export rows.
                For intportCargoIndex = 0 To OperatingReport.OperatingReportItemsImport.Count - 1
                    Dim objPortCargoRow As New XRTableRow
                    For intCargoCells = 0 To 17
                        objPortCargoRow.Cells.Add(New XRTableCell)

                        Select Case intCargoCells
                            Case 0
                                objPortCargoRow.Cells(intCargoCells).WidthF = 196
                                CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.PortName
                            Case 1
                                objPortCargoRow.Cells(intCargoCells).WidthF = 147
                                CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.DateFrom.ToShortDateString
                            Case 2
                                objPortCargoRow.Cells(intCargoCells).WidthF = 147
                                CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.DateTo.ToShortDateString
                            Case 3
                                objPortCargoRow.Cells(intCargoCells).WidthF = 145
                                ' Same precedence as on the export side: a charterer pair
                                ' overrides an owner pair, which overrides a daily report pair,
                                ' and each pair needs both ends non-empty.
                                If OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.DRNumberFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.DRNumberTo <> "" Then
                                    CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.DRNumberFrom
                                End If
                                If OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.OwnerVNFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.OwnerVNTo <> "" Then
                                    CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.OwnerVNFrom
                                End If
                                If OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.ChartererVNFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.ChartererVNTo <> "" Then
                                    CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.ChartererVNFrom
                                End If
                            Case 4
                                objPortCargoRow.Cells(intCargoCells).WidthF = 145
                                If OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.DRNumberFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.DRNumberTo <> "" Then
                                    CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.DRNumberTo
                                End If
                                If OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.OwnerVNFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.OwnerVNTo <> "" Then
                                    CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.OwnerVNTo
                                End If
                                If OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.ChartererVNFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.ChartererVNTo <> "" Then
                                    CType(objPortCargoRow.Cells(intCargoCells), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.ChartererVNTo
                                End If
                            Case Else
                                objPortCargoRow.Cells(intCargoCells).WidthF = 147
                        End Select
                    Next
                    ' Quantities are packed per port here too, so they line up only when every
                    ' import port's cargo list matches the first one.
                    intCargoColumn = -1
                    For intcargoItemIndex = 0 To OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.CargosCollection.Count - 1
                        If intcargoItemIndex < 13 Then
                            If OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.CargosCollection.ElementAt(intcargoItemIndex).Value.IsZeroQuantitySum = False Then
                                intCargoColumn = intCargoColumn + 1
                                CType(objPortCargoRow.Cells(intCargoColumn + 5), XRFieldEmbeddableControl).Text = OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.CargosCollection.ElementAt(intcargoItemIndex).Value.Quantity.ToString
                            End If
                        End If
                    Next
                    ' Added after the designer rows, ahead of the import summary row.
                    objportCargoTableImport.Rows.Add(objPortCargoRow)
                Next
                ' The import summary row ends up as the import table's last row, where the second
                ' chart series reads its totals.
                objRowSummaryImport = New XRTableRow
                objRowSummaryImport.Name = "rowSummary"
                intCargoColumn = -1
                For intCargoCells = 0 To 17
                    objRowSummaryImport.Cells.Add(New XRTableCell)
                    objRowSummaryImport.Cells(intCargoCells).Font = New Font("Arial", 7, FontStyle.Bold)

                    Select Case intCargoCells
                        Case 0
                            objRowSummaryImport.Cells(intCargoCells).WidthF = 196
                            CType(objRowSummaryImport.Cells(intCargoCells), XRFieldEmbeddableControl).Text = "Summary"
                        Case 1
                            objRowSummaryImport.Cells(intCargoCells).WidthF = 147
                        Case 2
                            objRowSummaryImport.Cells(intCargoCells).WidthF = 147
                        Case 3
                            objRowSummaryImport.Cells(intCargoCells).WidthF = 145
                        Case 4
                            objRowSummaryImport.Cells(intCargoCells).WidthF = 145
                        Case Else
                            objRowSummaryImport.Cells(intCargoCells).WidthF = 147
                            Dim sngTotalCargoQuantity As Single = 0
                            Dim blnIsCargoPresent As Boolean = False
                            ' A short cargo collection throws here, the empty Catch ends the sum,
                            ' and that summary cell is left blank.
                            Try
                                'perform port count
                                For intportCargoIndex = 0 To OperatingReport.OperatingReportItemsImport.Count - 1
                                    'perform cargo loop
                                    If OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.CargosCollection.ElementAt(intCargoCells - 5).Value.IsZeroQuantitySum = False Then
                                        sngTotalCargoQuantity = sngTotalCargoQuantity + OperatingReport.OperatingReportItemsImport.ElementAt(intportCargoIndex).Value.CargosCollection.ElementAt(intCargoCells - 5).Value.Quantity
                                        blnIsCargoPresent = True
                                    End If
                                Next
                                ' The import total is placed in the next packed column, as on the
                                ' export side.
                                If blnIsCargoPresent Then
                                    intCargoColumn = intCargoColumn + 1
                                    CType(objRowSummaryImport.Cells(intCargoColumn + 5), XRFieldEmbeddableControl).Text = sngTotalCargoQuantity.ToString
                                End If
                            Catch ex As Exception

                            End Try

                    End Select
                Next
                objportCargoTableImport.Rows.Add(objRowSummaryImport)

                ' The chart lives in the main report, reached through band "DetailReport" and its
                ' "Detail1" band. It needs at least two series, because Series(0) and Series(1)
                ' are both renamed and filled.
                Dim xrGraphCargosLoaded2 As XRChart = TryCast(.Bands("DetailReport").Controls("Detail1").Controls("graCargoCompare"), XRChart)
                xrGraphCargosLoaded2.Series(0).Name = "Loaded cargo"
                ' cargoIndex walks the quantity cells 5 to 17. The matching cargo name is in
                ' header row 1 at cargoIndex - 2, which reverses the two-cell difference used when
                ' names and quantities were written.
                For cargoIndex = 5 To 17
                    ' Columns whose header name is empty, for example unused columns after the
                    ' last kept cargo, add no point.
                    If CType(objdetailHeaderTableExport.Rows(1).Cells(cargoIndex - 2), XRFieldEmbeddableControl).Text <> "" Then
                        ' The value comes from the last table row, which is the summary row. A
                        ' blank or non-numeric total adds a point with a single value of 0, so
                        ' every named cargo still appears on the chart; a cargo "X" without a
                        ' total is plotted at 0.
                        If IsNumeric(CType(objdetailHeaderTableExport.Rows(objdetailHeaderTableExport.Rows.Count - 1).Cells(cargoIndex), XRFieldEmbeddableControl).Text) Then
                            Dim graphpoint As New DevExpress.XtraCharts.SeriesPoint(CType(objdetailHeaderTableExport.Rows(1).Cells(cargoIndex - 2), XRFieldEmbeddableControl).Text, CType(objdetailHeaderTableExport.Rows(objdetailHeaderTableExport.Rows.Count - 1).Cells(cargoIndex), XRFieldEmbeddableControl).Text)
                            xrGraphCargosLoaded2.Series(0).Points.Add(graphpoint)
                        Else
                            Dim graphpoint As New DevExpress.XtraCharts.SeriesPoint(CType(objdetailHeaderTableExport.Rows(1).Cells(cargoIndex - 2), XRFieldEmbeddableControl).Text, New Double(0) {})
                            xrGraphCargosLoaded2.Series(0).Points.Add(graphpoint)
                        End If
                    End If
                Next

                ' The second series takes its names and totals from the import table in the same
                ' way, so loaded and discharged amounts appear side by side per cargo name.
                xrGraphCargosLoaded2.Series(1).Name = "Discharged cargo"
                For cargoIndex = 5 To 17
                    If CType(objportCargoTableImport.Rows(1).Cells(cargoIndex - 2), XRFieldEmbeddableControl).Text <> "" Then
                        If IsNumeric(CType(objportCargoTableImport.Rows(objportCargoTableImport.Rows.Count - 1).Cells(cargoIndex), XRFieldEmbeddableControl).Text) Then
                            Dim graphpoint As New DevExpress.XtraCharts.SeriesPoint(CType(objportCargoTableImport.Rows(1).Cells(cargoIndex - 2), XRFieldEmbeddableControl).Text, CType(objportCargoTableImport.Rows(objportCargoTableImport.Rows.Count - 1).Cells(cargoIndex), XRFieldEmbeddableControl).Text)
                            xrGraphCargosLoaded2.Series(1).Points.Add(graphpoint)
                        Else
                            Dim graphpoint As New DevExpress.XtraCharts.SeriesPoint(CType(objportCargoTableImport.Rows(1).Cells(cargoIndex - 2), XRFieldEmbeddableControl).Text, New Double(0) {})
                            xrGraphCargosLoaded2.Series(1).Points.Add(graphpoint)
                        End If
                    End If
                Next


                ' The print tool builds the preview from the report's current controls, so every
                ' table and chart change has to be made before this point.
                Dim printTool As ReportPrintTool = New ReportPrintTool(repExport, False)
                ' Invoke the Preview form.
                printTool.ShowRibbonPreview()

                ' Reached only when nothing above has thrown.
                Return 1
            End With
        Catch e As Exception
            ' Any failure, such as a named control that is not found or a cell of the wrong type,
            ' ends here with 0 and no preview.
            Return 0
        End Try
    End Function

#End Region


End Class
