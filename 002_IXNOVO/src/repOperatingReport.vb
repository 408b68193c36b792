' Builds a two-part port operations report for one vessel and one calendar item: one part for
' cargo loaded and one for cargo discharged, plus a chart comparing the two totals. The data
' constructor asks clsOperatingReport for figures on the calendar item's port and date range. It
' fills the labels and takes cargo headings from the first export and first import item. It
' appends one table row per item and then a summary row to each subreport's header table. The
' chart is built last from the heading row and summary row of those tables, so the tables must be
' complete before the chart step runs.
Imports DevExpress.XtraCharts

Public Class repOperatingReport
    ''' <summary>
    ''' Only builds the designed layout; no data is loaded and no rows are added.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Does all data work inside the constructor, so the report is fully populated once it is
    ''' created. Neither argument is reassigned here despite being passed ByRef.
    ''' </summary>
    Public Sub New(ByRef nVessel As clsVessel, _
                   ByRef nCalendarItem As clsDRCalendarItem)
        InitializeComponent()

        ' These start empty so that, if the report returns no items, the heading loops below
        ' simply run zero times.
        Dim oCargosExport As New SortedList(Of String, clsDRCargoUnitQuantity)
        Dim oCargosImport As New SortedList(Of String, clsDRCargoUnitQuantity)
        Dim oPortsExport As New List(Of String)
        Dim oPortsImport As New List(Of String)
        Dim oOperatingReport As clsOperatingReport
        Dim m As Integer
        Dim ooPortCellIndex As Integer = -1
        Dim i As Integer
        Dim j As Integer
        Dim oTable As DevExpress.XtraReports.UI.XRTable
        Dim oTableImport As DevExpress.XtraReports.UI.XRTable
        Dim oRow As DevExpress.XtraReports.UI.XRTableRow
        Dim graCargo As DevExpress.XtraReports.UI.XRChart

        With nCalendarItem
            oPortsExport.Add(nCalendarItem.PortName)
            oPortsImport.Add(nCalendarItem.PortName)
            ' The calendar item's single port goes into both the export and the import list. The
            ' export and import tables therefore describe the same port over DateBegin to DateEnd.
            oOperatingReport = New clsOperatingReport(oPortsExport, oPortsImport, _
                                            .DateBegin, .DateEnd, _
                                             "A", "", "", "", "", "", "", False, nVessel.DatabaseConnectionString)
        End With

        Try

            ' Everything from here runs under one Try; any failure stops filling at that point and
            ' is shown by the handler at the end.
            detlblVesselName.Text = nVessel.VesselName
            detlblVesselPrefix.Text = nVessel.VesselPrefix

            detlblDateInitial.Text = nCalendarItem.DateBegin.ToShortDateString
            detlblDateFinal.Text = nCalendarItem.DateEnd.ToShortDateString

            ' Takes the signature of the user held by frmZALVINIA.ZALVINIA, not a value passed in.
            bmarglblGeneratedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature

            ' The three counters are fixed to "-" rather than computed.
            detlblOwnerVoyages.Text = "-"
            detlblChartererVoyages.Text = "-"
            detlblDailyReports.Text = "-"
            detlblCargoOperations.Text = "Loading and discharging"
            detlblHeader.Text = "Loading discharging recapitulation"


            ' Controls are found by name inside the subreport's "Detail" band. Renaming one in the
            ' designer makes this lookup fail, and the error lands in the outer Catch.
            subrepExportPorts.ReportSource.Bands("Detail").Controls("detlblTableHeader").Text = "Cargo loaded"
            subrepImportPorts.ReportSource.Bands("Detail").Controls("detlblTableHeader").Text = "Cargo discharged"

            ' Only the first item's cargo list is used for headings; cargos that appear in later
            ' items get no heading of their own.
            If oOperatingReport.OperatingReportItemsExport.Count > 0 Then
                oCargosExport = oOperatingReport.OperatingReportItemsExport.ElementAt(0).Value.CargosCollection
            End If


            If oOperatingReport.OperatingReportItemsImport.Count > 0 Then
                oCargosImport = oOperatingReport.OperatingReportItemsImport.ElementAt(0).Value.CargosCollection
            End If


            ' New rows are appended to this header table itself, after its existing rows. Row 1
            ' holds cargo names and row 2 holds units.
            oTable = TryCast(subrepExportPorts.ReportSource.Bands("Detail").Controls("dettabHeaderMain"), DevExpress.XtraReports.UI.XRTable)

            ' ooPortCellIndex is the compacted slot counter: it starts at -1 and rises only for
            ' cargos that are shown, so skipped cargos leave no gap.
            ooPortCellIndex = -1
            For i = 0 To oCargosExport.Count - 1
                ' At most 13 cargo positions are looked at, because quantity cells start at index
                ' 5 and a row has cells 0 to 17 (5 + 12 = 17).
                If i >= 13 Then Exit For

                ' Cargos whose quantity sum is zero get no column. For sorted keys A (non-zero), B
                ' (zero), C (non-zero), A takes slot 0 and C takes slot 1.
                If oCargosExport.ElementAt(i).Value.IsZeroQuantitySum = False Then
                    ooPortCellIndex += 1

                    ' Names go at slot + 3 in row 1, but units and quantities go at slot + 5. The
                    ' chart step relies on this same two-cell offset to pair a name with its
                    ' total.
                    DirectCast(oTable.Rows(1).Cells(ooPortCellIndex + 3), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oCargosExport.ElementAt(i).Key
                    DirectCast(oTable.Rows(2).Cells(ooPortCellIndex + 5), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oCargosExport.ElementAt(i).Value.Unit

                End If
            Next

            ' One row per export item, in the collection's own order.
            For i = 0 To oOperatingReport.OperatingReportItemsExport.Count - 1
                oRow = New DevExpress.XtraReports.UI.XRTableRow

                ' Every row gets 18 cells with fixed widths per position, so the columns line up
                ' with the header rows above.
                For j = 0 To 17
                    oRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                    Select Case j
                        Case 0
                            oRow.Cells(j).WidthF = 196
                            DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.PortName
                        Case 1
                            oRow.Cells(j).WidthF = 147

                            DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DateFrom.ToShortDateString
                        Case 2
                            oRow.Cells(j).WidthF = 147

                            DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DateTo.ToShortDateString
                        Case 3
                            oRow.Cells(j).WidthF = 145

                            ' Columns 3 and 4 show a from/to pair only when both ends are
                            ' non-empty. The checks run in order and each later match overwrites
                            ' the cell, so charterer numbers win over owner numbers, which win
                            ' over DR numbers; with none present the cells stay blank.
                            If oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DRNumberFrom <> "" And _
                                oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DRNumberTo <> "" Then
                                DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DRNumberFrom
                            End If
                            If oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.OwnerVNFrom <> "" And _
                                oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.OwnerVNTo <> "" Then
                                DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.OwnerVNFrom
                            End If
                            If oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.ChartererVNFrom <> "" And _
                                oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.ChartererVNTo <> "" Then
                                DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.ChartererVNFrom
                            End If
                        Case 4
                            oRow.Cells(j).WidthF = 145

                            If oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DRNumberFrom <> "" And _
                                oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DRNumberTo <> "" Then
                                DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DRNumberTo
                            End If

                            If oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.OwnerVNFrom <> "" And _
                                oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.OwnerVNTo <> "" Then
                                DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.OwnerVNTo
                            End If
                            If oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.ChartererVNFrom <> "" And _
                                oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.ChartererVNTo <> "" Then
                                DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.ChartererVNTo
                            End If
                        Case Else
                            oRow.Cells(j).WidthF = 147
                    End Select
                Next

                ' The slot counter restarts for each row, so this item's shown cargos fill cells
                ' 5, 6, … in its own order.
                ooPortCellIndex = -1

                For j = 0 To oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.CargosCollection.Count - 1
                    ' Same 13-cargo cap and zero-sum skip as the headings. The quantity only sits
                    ' under the right heading when this item's shown cargos match the first
                    ' item's.
                    If j >= 13 Then Exit For

                    If oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.CargosCollection.ElementAt(j).Value.IsZeroQuantitySum = False Then
                        ooPortCellIndex += 1
                        DirectCast(oRow.Cells(ooPortCellIndex + 5), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsExport.ElementAt(i).Value.CargosCollection.ElementAt(j).Value.Quantity.ToString
                    End If

                Next

                ' Item rows go after the header rows. The summary row added below therefore ends
                ' up as the table's last row.
                oTable.Rows.Add(oRow)

            Next

            ' The summary row is built with the same 18-cell widths as the item rows.
            oRow = New DevExpress.XtraReports.UI.XRTableRow
            oRow.Name = "rowSummary"
            ooPortCellIndex = -1
            For j = 0 To 17
                oRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                ' Every summary cell, including the label and the blank date/number cells, is bold
                ' 7-point Arial.
                oRow.Cells(j).Font = New Font("Arial", 7, FontStyle.Bold)
                Select Case j
                    Case 0
                        oRow.Cells(j).WidthF = 196
                        DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = "Summary"
                    Case 1
                        oRow.Cells(j).WidthF = 147
                    Case 2
                        oRow.Cells(j).WidthF = 147
                    Case 3
                        oRow.Cells(j).WidthF = 145
                    Case 4
                        oRow.Cells(j).WidthF = 145
                    Case Else
                        oRow.Cells(j).WidthF = 147

                        ' Per-column total and flag. bEmpty turns True as soon as any item
                        ' contributes, so it marks a column that has a value.
                        Dim oValue As Single = 0
                        Dim bEmpty As Boolean = False

                        ' An exception while totalling one column is swallowed. That column stays
                        ' blank and the loop moves on to the next j.
                        Try

                            For m = 0 To oOperatingReport.OperatingReportItemsExport.Count - 1
                                ' Summary column j adds up the (j - 5)-th cargo of every item by
                                ' raw position, but writes into the next compacted slot. It lines
                                ' up with the headings only when every item lists the same cargos
                                ' in the same order. An item with fewer cargos adds nothing to
                                ' this column.
                                If oOperatingReport.OperatingReportItemsExport.ElementAt(m).Value.CargosCollection.Count > j - 5 AndAlso oOperatingReport.OperatingReportItemsExport.ElementAt(m).Value.CargosCollection.ElementAt(j - 5).Value.IsZeroQuantitySum = False Then
                                    ' Two items with quantities 10 and 15 at cargo position 0 give
                                    ' 25 in this column's slot. Totals are accumulated as Single.
                                    oValue += oOperatingReport.OperatingReportItemsExport.ElementAt(m).Value.CargosCollection.ElementAt(j - 5).Value.Quantity
                                    bEmpty = True
                                End If
                            Next
                            ' A column to which no item contributed is not written and does not
                            ' use up a slot, so later totals shift left.
                            If bEmpty = True Then
                                ooPortCellIndex += 1
                                DirectCast(oRow.Cells(ooPortCellIndex + 5), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oValue.ToString
                            End If
                        Catch ex As Exception

                        End Try


                End Select
            Next

            ' Added last, so the chart step reads it as Rows(Rows.Count - 1).
            oTable.Rows.Add(oRow)

            ' The import side repeats the export steps exactly, using the import subreport's
            ' header table and the import items.
            oTableImport = TryCast(subrepImportPorts.ReportSource.Bands("Detail").Controls("dettabHeaderMain"), DevExpress.XtraReports.UI.XRTable)

            ' Headings for discharged cargos come from the first import item, with the same cap,
            ' zero-sum skip and +3/+5 offsets.
            ooPortCellIndex = -1
            For i = 0 To oCargosImport.Count - 1
                If i >= 13 Then Exit For

                If oCargosImport.ElementAt(i).Value.IsZeroQuantitySum = False Then
                    ooPortCellIndex += 1

                    DirectCast(oTableImport.Rows(1).Cells(ooPortCellIndex + 3), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oCargosImport.ElementAt(i).Key
                    DirectCast(oTableImport.Rows(2).Cells(ooPortCellIndex + 5), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oCargosImport.ElementAt(i).Value.Unit

                End If
            Next

            ' One row per import item, with 18 cells sized like the export rows.
            For i = 0 To oOperatingReport.OperatingReportItemsImport.Count - 1
                oRow = New DevExpress.XtraReports.UI.XRTableRow

                For j = 0 To 17
                    oRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                    Select Case j
                        Case 0
                            oRow.Cells(j).WidthF = 196

                            DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.PortName
                        Case 1
                            oRow.Cells(j).WidthF = 147

                            DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DateFrom.ToShortDateString
                        Case 2
                            oRow.Cells(j).WidthF = 147

                            DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DateTo.ToShortDateString
                        Case 3
                            oRow.Cells(j).WidthF = 145
                            ' As on the export side, charterer numbers overwrite owner numbers,
                            ' which overwrite DR numbers, and only complete from/to pairs are
                            ' shown.
                            If oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DRNumberFrom <> "" And _
                            oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DRNumberTo <> "" Then
                                DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DRNumberFrom
                            End If

                            If oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.OwnerVNFrom <> "" And _
                             oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.OwnerVNTo <> "" Then
                                DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.OwnerVNFrom
                            End If
                            If oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.ChartererVNFrom <> "" And _
                            oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.ChartererVNTo <> "" Then
                                DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.ChartererVNFrom
                            End If
                        Case 4
                            oRow.Cells(j).WidthF = 145
                            If oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DRNumberFrom <> "" And _
                            oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DRNumberTo <> "" Then
                                DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DRNumberTo
                            End If

                            If oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.OwnerVNFrom <> "" And _
                            oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.OwnerVNTo <> "" Then
                                DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.OwnerVNTo
                            End If
                            If oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.ChartererVNFrom <> "" And _
                            oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.ChartererVNTo <> "" Then
                                DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.ChartererVNTo
                            End If
                        Case Else
                            oRow.Cells(j).WidthF = 147
                    End Select

                Next

                ' The compacted slot counter restarts for each import row.
                ooPortCellIndex = -1
                For j = 0 To oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.CargosCollection.Count - 1
                    If j >= 13 Then Exit For

                    ' Zero-sum cargos are skipped, so quantities are packed left from cell 5.
                    If oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.CargosCollection.ElementAt(j).Value.IsZeroQuantitySum = False Then
                        ooPortCellIndex += 1
                        DirectCast(oRow.Cells(ooPortCellIndex + 5), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oOperatingReport.OperatingReportItemsImport.ElementAt(i).Value.CargosCollection.ElementAt(j).Value.Quantity.ToString
                    End If

                Next

                ' Import rows are appended after the header rows of the import table.
                oTableImport.Rows.Add(oRow)

            Next

            ' The import summary row totals by raw cargo position and writes into compacted slots,
            ' the same way as the export summary.
            oRow = New DevExpress.XtraReports.UI.XRTableRow
            oRow.Name = "rowSummary"
            ooPortCellIndex = -1
            For j = 0 To 17
                oRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                oRow.Cells(j).Font = New Font("Arial", 7, FontStyle.Bold)
                Select Case j
                    Case 0
                        oRow.Cells(j).WidthF = 196
                        DirectCast(oRow.Cells(j), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = "Summary"
                    Case 1
                        oRow.Cells(j).WidthF = 147
                    Case 2
                        oRow.Cells(j).WidthF = 147
                    Case 3
                        oRow.Cells(j).WidthF = 145
                    Case 4
                        oRow.Cells(j).WidthF = 145
                    Case Else
                        oRow.Cells(j).WidthF = 147

                        Dim oValue As Single = 0
                        Dim bEmpty As Boolean = False

                        Try

                            ' An item with fewer cargos than position j - 5 adds nothing to this
                            ' column.
                            For m = 0 To oOperatingReport.OperatingReportItemsImport.Count - 1
                                If oOperatingReport.OperatingReportItemsImport.ElementAt(m).Value.CargosCollection.Count > j - 5 AndAlso oOperatingReport.OperatingReportItemsImport.ElementAt(m).Value.CargosCollection.ElementAt(j - 5).Value.IsZeroQuantitySum = False Then
                                    oValue += oOperatingReport.OperatingReportItemsImport.ElementAt(m).Value.CargosCollection.ElementAt(j - 5).Value.Quantity
                                    bEmpty = True
                                End If
                            Next
                            ' Only columns with at least one contribution take a slot and show a
                            ' total.
                            If bEmpty = True Then
                                ooPortCellIndex += 1
                                DirectCast(oRow.Cells(ooPortCellIndex + 5), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text = oValue.ToString
                            End If
                        Catch ex As Exception

                        End Try


                End Select
            Next

            ' Being last, this row is what the chart reads for discharged totals.
            oTableImport.Rows.Add(oRow)

            ' GRAPH

            graCargo = TryCast(Bands.Item("DetailReport").Controls("Detail1").Controls("graCargoCompare"), DevExpress.XtraReports.UI.XRChart)

            ' The chart is found by name through the "DetailReport" band and its "Detail1"
            ' control. Series 0 carries loaded totals and series 1 carries discharged totals.
            graCargo.Series(0).Name = "Loaded cargo"

            ' For each i, heading cell i - 2 in row 1 is paired with summary cell i. This matches
            ' the slot + 3 and slot + 5 offsets used when the table was filled.
            For i = 5 To 17
                ' Slots without a cargo heading add no point to the chart.
                If DirectCast(oTable.Rows(1).Cells(i - 2), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text <> "" Then
                    ' The last row is the summary row. A blank or non-numeric total is plotted as
                    ' 0, so a heading whose column got no total still appears with zero height.
                    If IsNumeric(DirectCast(oTable.Rows(oTable.Rows.Count - 1).Cells(i), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text) Then
                        Dim graCargoPoint As New SeriesPoint(DirectCast(oTable.Rows(1).Cells(i - 2), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text, _
                            DirectCast(oTable.Rows(oTable.Rows.Count - 1).Cells(i), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text)
                        graCargo.Series(0).Points.Add(graCargoPoint)
                    Else
                        Dim graCargoPoint As New SeriesPoint(DirectCast(oTable.Rows(1).Cells(i - 2), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text,
                                                             0)
                        graCargo.Series(0).Points.Add(graCargoPoint)
                    End If
                End If
            Next

            ' The discharged series is built the same way from the import table.
            graCargo.Series(1).Name = "Discharged cargo"

            For i = 5 To 17

                ' Only slots with a cargo heading in the import table become chart points.
                If DirectCast(oTableImport.Rows(1).Cells(i - 2), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text <> "" Then
                    ' A blank or non-numeric import total becomes a 0 point.
                    If IsNumeric(DirectCast(oTableImport.Rows(oTableImport.Rows.Count - 1).Cells(i), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text) Then
                        Dim graCargoPoint As New SeriesPoint(DirectCast(oTableImport.Rows(1).Cells(i - 2), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text, _
                           DirectCast(oTableImport.Rows(oTableImport.Rows.Count - 1).Cells(i), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text)
                        graCargo.Series(1).Points.Add(graCargoPoint)
                    Else
                        Dim graCargoPoint As New SeriesPoint(DirectCast(oTableImport.Rows(1).Cells(i - 2), DevExpress.XtraReports.UI.XRFieldEmbeddableControl).Text,
                                                             0)
                        graCargo.Series(1).Points.Add(graCargoPoint)
                    End If
                End If
            Next


        Catch ex As Exception
            ' The error is only reported. The report object still exists, filled up to the step
            ' that failed.
            DevExpress.XtraEditors.XtraMessageBox.Show("Unable to generate operating report" & vbLf & ex.Message.ToString, "repOperatingReport_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
