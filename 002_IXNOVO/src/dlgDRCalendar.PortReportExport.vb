' Builds a printable port report for one selected calendar entry and opens it in a ribbon preview.
' The single function reads form-level state: the vessel, the selected row, fuel and oil reports,
' deliveries, surveys, stoppages and the operating report's export and import items. All of that
' state must be loaded before the call. Fixed cells are filled first. Rows are then generated into
' the deliveries-and-surveys and stoppages tables, and finally the loaded and discharged cargo
' subreports each get one row per operating item plus a summary row. The result is 1 once the
' preview has been opened and 0 if any step throws.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Partial Public Class dlgDRCalendar
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills a new repPortReport and previews it; ReportType only picks the header text. Returns 1
    ''' after the preview call, or 0 when an exception reaches the outer Catch. If the failure comes
    ''' before the preview call, no preview appears. Nothing is written to a file here, and the
    ''' caller learns of a failure only through the return value.
    ''' </summary>
    Private Function funExportToPortReport(ReportType As String) As Integer

        ' Each call builds its own report instance, so rows appended to its tables below start
        ' from whatever the report designer defines, not from a previous export.
        Dim rep As New repPortReport

        ' One padding value, with Left set to 5 further down, is given to every generated
        ' delivery, survey and stoppage cell to indent its text.
        Dim ItemLeftPAdding As New DevExpress.XtraPrinting.PaddingInfo

        ' Cargo collections that name the columns of the two cargo subreports. They start empty,
        ' so when there are no operating items the heading loops below run zero times and the
        ' designed headings stay as they are.
        Dim OperationsCollectionExport As New SortedList(Of String, clsDRCargoUnitQuantity)
        Dim OperationsCollectionImport As New SortedList(Of String, clsDRCargoUnitQuantity)
        ' cnt is the left-packed column counter. It starts at -1 so the first non-zero-sum cargo
        ' lands at offset 0, and it is reset to -1 before each heading, row and summary pass.
        Dim cnt As Integer = -1
        Dim i As Integer
        Dim j As Integer

        Try
            ' Inside this With block, names with a leading dot are controls of the report being
            ' filled.
            With rep
                ' Any value other than "Partly" or "Full" leaves the header text as the report
                ' designer set it.
                Select Case ReportType
                    Case "Partly"
                        .hdrlblReportHeader.Text = "PORT REPORT - partly"
                    Case "Full"
                        .hdrlblReportHeader.Text = "PORT REPORT - consolidated"
                End Select


                .detlblVesselName.Text = Vessel.VesselName
                .detlblPrefix.Text = Vessel.VesselPrefix
                ' The report period is the begin and end date in short date format, joined by " -
                ' ".
                .detcellDateReport.Text = SelectedRow.DateBegin.ToShortDateString & " - " & SelectedRow.DateEnd.ToShortDateString

                .detcelYearMonth.Text = SelectedRow.YearMonth

                ' Berthing and unberthing reuse the period's begin and end dates, each followed by
                ' the hour and its time type, separated by spaces.
                .detcelDateBerthed.Text = SelectedRow.DateBegin.ToShortDateString & " " & SelectedRow.HourBerthed & " " & SelectedRow.HourBerthedTimeType
                .detcelDateUnberthed.Text = SelectedRow.DateEnd.ToShortDateString & " " & SelectedRow.HourUnberthed & " " & SelectedRow.HourUnberthedTimeType

                .detcelMasterName.Text = SelectedRow.MasterName
                .detcelCEName.Text = SelectedRow.CEName
                .detcelCOName.Text = SelectedRow.COName

                .detcelPortName.Text = SelectedRow.PortName
                .detcelVoyageNo.Text = SelectedRow.VoyageNumber
                .detcelStatus.Text = SelectedRow.Status

                ' Commencement and completion of discharge and loading are each one cell made of
                ' date, hour and time type, concatenated as stored.
                .detcelDiscComm.Text = SelectedRow.DischCommDate & " " & SelectedRow.DischCommHour & " " & SelectedRow.DischCommHourTimeType

                .detcelDiscComp.Text = SelectedRow.DischCompDate & " " & SelectedRow.DischCompHour & " " & SelectedRow.DischCompHourTimeType

                .detcelDischarged.Text = SelectedRow.CargoDischarged

                .detcelLoadComm.Text = SelectedRow.LoadCommDate & " " & SelectedRow.LoadCommHour & " " & SelectedRow.LoadCommHourTimeType
                .detcelLoadComp.Text = SelectedRow.LoadCompDate & " " & SelectedRow.LoadCompHour & " " & SelectedRow.LoadCompHourTimeType

                .detcelLoaded.Text = SelectedRow.CargoLoaded

                ' Drafts are rounded to two decimals, e.g. FormatNumber(7.456, 2) gives 7.46.
                ' Water, garbage and free deadweight below use one decimal, and free volume uses
                ' none.
                .detcelDraftFWDArr.Text = FormatNumber(SelectedRow.DraftFWDArr, 2)
                .detcelDraftAFTArr.Text = FormatNumber(SelectedRow.DraftAFTArr, 2)

                .detcelDraftFWDDep.Text = FormatNumber(SelectedRow.DraftFWDDep, 2)
                .detcelDraftAFTDep.Text = FormatNumber(SelectedRow.DraftAFTDep, 2)


                .detcelFWArr.Text = FormatNumber(SelectedRow.FWOnBoardArr, 1)
                .detcelFWDep.Text = FormatNumber(SelectedRow.FWOnBoardDep, 1)
                .detcelGarbageDischarged.Text = FormatNumber(SelectedRow.GarbageDischarged, 1)

                .detcelFWSupplied.Text = FormatNumber(SelectedRow.FWSupplied, 1)
                .detcelFreeDWT.Text = FormatNumber(SelectedRow.FreeDWT, 1)
                .detcelFreeVolume.Text = FormatNumber(SelectedRow.FreeVolume, 0)

                j = 0
                ' Fuels fill at most seven fixed slots, F1 to F7, in the collection's order. The
                ' Select has no case past 6, so an eighth fuel and beyond is not shown; with fewer
                ' fuels, the unused slots keep their designed text. The key serves as the caption
                ' on both the arrival and the departure line.
                For j = 0 To FuelsReports.FuelsReports.Count - 1
                    Select Case j
                        Case 0
                            .detcelF1ArrCaption.Text = FuelsReports.FuelsReports.ElementAt(j).Key
                            ' QuantityInitial feeds the arrival figure and QuantityFinal the
                            ' departure figure, both to one decimal.
                            .detcelF1Arr.Text = FormatNumber(FuelsReports.FuelsReports.ElementAt(j).Value.QuantityInitial, 1)

                            .detcelF1DepCaption.Text = FuelsReports.FuelsReports.ElementAt(j).Key
                            .detcelF1Dep.Text = FormatNumber(FuelsReports.FuelsReports.ElementAt(j).Value.QuantityFinal, 1)

                        Case 1
                            .detcelF2ArrCaption.Text = FuelsReports.FuelsReports.ElementAt(j).Key
                            .detcelF2Arr.Text = FormatNumber(FuelsReports.FuelsReports.ElementAt(j).Value.QuantityInitial, 1)

                            .detcelF2DepCaption.Text = FuelsReports.FuelsReports.ElementAt(j).Key
                            .detcelF2Dep.Text = FormatNumber(FuelsReports.FuelsReports.ElementAt(j).Value.QuantityFinal, 1)

                        Case 2
                            .detcelF3ArrCaption.Text = FuelsReports.FuelsReports.ElementAt(j).Key
                            .detcelF3Arr.Text = FormatNumber(FuelsReports.FuelsReports.ElementAt(j).Value.QuantityInitial, 1)

                            .detcelF3DepCaption.Text = FuelsReports.FuelsReports.ElementAt(j).Key
                            .detcelF3Dep.Text = FormatNumber(FuelsReports.FuelsReports.ElementAt(j).Value.QuantityFinal, 1)

                        Case 3
                            .detcelF4ArrCaption.Text = FuelsReports.FuelsReports.ElementAt(j).Key
                            .detcelF4Arr.Text = FormatNumber(FuelsReports.FuelsReports.ElementAt(j).Value.QuantityInitial, 1)

                            .detcelF4DepCaption.Text = FuelsReports.FuelsReports.ElementAt(j).Key
                            .detcelF4Dep.Text = FormatNumber(FuelsReports.FuelsReports.ElementAt(j).Value.QuantityFinal, 1)

                        Case 4
                            .detcelF5ArrCaption.Text = FuelsReports.FuelsReports.ElementAt(j).Key
                            .detcelF5Arr.Text = FormatNumber(FuelsReports.FuelsReports.ElementAt(j).Value.QuantityInitial, 1)

                            .detcelF5DepCaption.Text = FuelsReports.FuelsReports.ElementAt(j).Key
                            .detcelF5Dep.Text = FormatNumber(FuelsReports.FuelsReports.ElementAt(j).Value.QuantityFinal, 1)

                        Case 5
                            .detcelF6ArrCaption.Text = FuelsReports.FuelsReports.ElementAt(j).Key
                            .detcelF6Arr.Text = FormatNumber(FuelsReports.FuelsReports.ElementAt(j).Value.QuantityInitial, 1)

                            .detcelF6DepCaption.Text = FuelsReports.FuelsReports.ElementAt(j).Key
                            .detcelF6Dep.Text = FormatNumber(FuelsReports.FuelsReports.ElementAt(j).Value.QuantityFinal, 1)

                        Case 6
                            .detcelF7ArrCaption.Text = FuelsReports.FuelsReports.ElementAt(j).Key
                            .detcelF7Arr.Text = FormatNumber(FuelsReports.FuelsReports.ElementAt(j).Value.QuantityInitial, 1)

                            .detcelF7DepCaption.Text = FuelsReports.FuelsReports.ElementAt(j).Key
                            .detcelF7Dep.Text = FormatNumber(FuelsReports.FuelsReports.ElementAt(j).Value.QuantityFinal, 1)


                    End Select

                Next

                ' Oils are not listed one by one. Their initial and final quantities are summed
                ' into two totals, e.g. arrival quantities of 12.5 and 3.0 give 15.5. An empty
                ' collection leaves both totals at 0.0.
                Dim OilArr As Single = 0
                Dim OilDep As Single = 0
                For j = 0 To OilsReports.OilsReports.Count - 1
                    OilArr += OilsReports.OilsReports.ElementAt(j).Value.QuantityInitial
                    OilDep += OilsReports.OilsReports.ElementAt(j).Value.QuantityFinal

                Next

                .detcelOilsArrTotal.Text = FormatNumber(OilArr, 1)
                .detcelOilsDepTotal.Text = FormatNumber(OilDep, 1)

                ' The four comment blocks are copied unchanged from the selected row.
                .detcelCommentsGeneral.Text = SelectedRow.CommentsGEN
                .detcelCommentsMaster.Text = SelectedRow.CommentsMA
                .detcelCommentsCO.Text = SelectedRow.CommentsCO
                .detcelCommentsCE.Text = SelectedRow.CommentsCE

                ' The table is found by name in the Detail band. If the name does not match,
                ' TryCast yields Nothing and the first Rows.Add throws, which the outer Catch
                ' turns into a return value of 0.
                Dim DeliveriesSurveysTable As XRTable = TryCast(rep.Bands("Detail").Controls("tabDeliveriesSurveys"), XRTable)

                Dim i1, j1, j2 As Integer
                i1 = 0
                j1 = 0
                j2 = 0

                ItemLeftPAdding.Left = 5

                ' Rows go into this one table in a fixed order: fuel deliveries, oil deliveries,
                ' fuel surveys, oil surveys. Each row's first cell reads "Delivery" or "Survey" to
                ' tell the groups apart.
                For i1 = 0 To FuelsDeliveries.FuelsDeliveries.Count - 1
                    Dim tr As New XRTableRow
                    j1 += 1
                    ' Each row gets six cells with explicit widths. The same six widths are used
                    ' in all four loops, so rows from every source line up column by column.
                    For j2 = 0 To 5
                        tr.Cells.Add(New XRTableCell)
                        Select Case j2
                            Case 0
                                tr.Cells(j2).WidthF = 180
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = "Delivery"
                            Case 1
                                tr.Cells(j2).WidthF = 240
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = FuelsDeliveries.FuelsDeliveries.ElementAt(i1).Value.FuelName
                            Case 2
                                tr.Cells(j2).WidthF = 186
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = FuelsDeliveries.FuelsDeliveries.ElementAt(i1).Value.OperationDate.ToShortDateString
                            Case 3
                                tr.Cells(j2).WidthF = 216
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = FuelsDeliveries.FuelsDeliveries.ElementAt(i1).Value.DeliveryPlace
                            Case 4
                                tr.Cells(j2).WidthF = 186
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                ' The quantity is centred and shown with one decimal.
                                tr.Cells(j2).TextAlignment = TextAlignment.TopCenter
                                tr.Cells(j2).Text = FormatNumber(FuelsDeliveries.FuelsDeliveries.ElementAt(i1).Value.Quantity, 1)
                            Case 5
                                tr.Cells(j2).WidthF = 585.57
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = FuelsDeliveries.FuelsDeliveries.ElementAt(i1).Value.DelivererName

                        End Select
                    Next

                    ' The row is appended after any rows the table already holds, so fuel
                    ' deliveries come first among the generated rows.
                    DeliveriesSurveysTable.Rows.Add(tr)

                Next

                ' Oil deliveries use the same layout, with the oil name in the second cell.
                For i1 = 0 To OilsDeliveries.OilsDeliveries.Count - 1
                    Dim tr As New XRTableRow
                    j1 += 1
                    For j2 = 0 To 5
                        tr.Cells.Add(New XRTableCell)
                        Select Case j2
                            Case 0
                                tr.Cells(j2).WidthF = 180
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = "Delivery"
                            Case 1
                                tr.Cells(j2).WidthF = 240
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = OilsDeliveries.OilsDeliveries.ElementAt(i1).Value.OilName
                            Case 2
                                tr.Cells(j2).WidthF = 186
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = OilsDeliveries.OilsDeliveries.ElementAt(i1).Value.OperationDate.ToShortDateString
                            Case 3
                                tr.Cells(j2).WidthF = 216
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = OilsDeliveries.OilsDeliveries.ElementAt(i1).Value.DeliveryPlace
                            Case 4
                                tr.Cells(j2).WidthF = 186
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).TextAlignment = TextAlignment.TopCenter
                                tr.Cells(j2).Text = FormatNumber(OilsDeliveries.OilsDeliveries.ElementAt(i1).Value.Quantity, 1)
                            Case 5
                                tr.Cells(j2).WidthF = 585.57
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = OilsDeliveries.OilsDeliveries.ElementAt(i1).Value.DelivererName

                        End Select
                    Next

                    DeliveriesSurveysTable.Rows.Add(tr)

                Next


                ' Survey rows read the same fields as deliveries, including DeliveryPlace and
                ' DelivererName, under the label "Survey".
                For i1 = 0 To FuelsSurveys.FuelsSurveys.Count - 1
                    Dim tr As New XRTableRow
                    j1 += 1
                    For j2 = 0 To 5
                        tr.Cells.Add(New XRTableCell)
                        Select Case j2
                            Case 0
                                tr.Cells(j2).WidthF = 180
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = "Survey"
                            Case 1
                                tr.Cells(j2).WidthF = 240
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = FuelsSurveys.FuelsSurveys.ElementAt(i1).Value.FuelName
                            Case 2
                                tr.Cells(j2).WidthF = 186
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = FuelsSurveys.FuelsSurveys.ElementAt(i1).Value.OperationDate.ToShortDateString
                            Case 3
                                tr.Cells(j2).WidthF = 216
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = FuelsSurveys.FuelsSurveys.ElementAt(i1).Value.DeliveryPlace
                            Case 4
                                tr.Cells(j2).WidthF = 186
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).TextAlignment = TextAlignment.TopCenter
                                tr.Cells(j2).Text = FormatNumber(FuelsSurveys.FuelsSurveys.ElementAt(i1).Value.Quantity, 1)
                            Case 5
                                tr.Cells(j2).WidthF = 585.57
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = FuelsSurveys.FuelsSurveys.ElementAt(i1).Value.DelivererName

                        End Select
                    Next

                    DeliveriesSurveysTable.Rows.Add(tr)

                Next

                ' Oil surveys form the last group in the table.
                For i1 = 0 To OilsSurveys.OilsSurveys.Count - 1
                    Dim tr As New XRTableRow
                    j1 += 1
                    For j2 = 0 To 5
                        tr.Cells.Add(New XRTableCell)
                        Select Case j2
                            Case 0
                                tr.Cells(j2).WidthF = 180
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = "Survey"
                            Case 1
                                tr.Cells(j2).WidthF = 240
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = OilsSurveys.OilsSurveys.ElementAt(i1).Value.OilName
                            Case 2
                                tr.Cells(j2).WidthF = 186
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = OilsSurveys.OilsSurveys.ElementAt(i1).Value.OperationDate.ToShortDateString
                            Case 3
                                tr.Cells(j2).WidthF = 216
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = OilsSurveys.OilsSurveys.ElementAt(i1).Value.DeliveryPlace
                            Case 4
                                tr.Cells(j2).WidthF = 186
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).TextAlignment = TextAlignment.TopCenter
                                tr.Cells(j2).Text = FormatNumber(OilsSurveys.OilsSurveys.ElementAt(i1).Value.Quantity, 1)
                            Case 5
                                tr.Cells(j2).WidthF = 585.57
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = OilsSurveys.OilsSurveys.ElementAt(i1).Value.DelivererName

                        End Select
                    Next

                    DeliveriesSurveysTable.Rows.Add(tr)

                Next

                ' Same name lookup as above; a missing table makes Rows.Add throw and the function
                ' return 0.
                Dim StoppagesTable As XRTable = TryCast(rep.Bands("Detail").Controls("tabStoppages"), XRTable)

                i1 = 0
                j1 = 0
                j2 = 0

                ' Left padding is set again to 5, the same value as before, so stoppage cells
                ' share the indent of the deliveries table.
                ItemLeftPAdding.Left = 5

                ' One five-cell row per stoppage: kind, date, start and end hours centred, then a
                ' wide comments cell.
                For i1 = 0 To Stoppages.DRStoppages.Count - 1
                    Dim tr As New XRTableRow
                    j1 += 1
                    For j2 = 0 To 4
                        tr.Cells.Add(New XRTableCell)
                        Select Case j2
                            Case 0
                                tr.Cells(j2).WidthF = 306
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = Stoppages.DRStoppages.ElementAt(i1).Value.StoppageKind
                            Case 1
                                tr.Cells(j2).WidthF = 226
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = Stoppages.DRStoppages.ElementAt(i1).Value.StoppageDate.ToShortDateString
                            Case 2
                                tr.Cells(j2).WidthF = 200
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).TextAlignment = TextAlignment.TopCenter
                                tr.Cells(j2).Text = Stoppages.DRStoppages.ElementAt(i1).Value.HourFrom
                            Case 3
                                tr.Cells(j2).WidthF = 200
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).TextAlignment = TextAlignment.TopCenter
                                tr.Cells(j2).Text = Stoppages.DRStoppages.ElementAt(i1).Value.HourTo
                            Case 4
                                tr.Cells(j2).WidthF = 1773
                                tr.Cells(j2).Padding = ItemLeftPAdding
                                tr.Cells(j2).Text = Stoppages.DRStoppages.ElementAt(i1).Value.Comments
                        End Select
                    Next

                    StoppagesTable.Rows.Add(tr)

                Next

                ' The two cargo subreports are told apart on the page by the caption written into
                ' each one's detlblTableHeader.
                rep.subreportLoadedCargo.ReportSource.Bands("Detail").Controls("detlblTableHeader").Text = "Cargo loaded"

                rep.subreportDischargedCargo.ReportSource.Bands("Detail").Controls("detlblTableHeader").Text = "Cargo discharged"

                ' Column headings come from the first operating item's cargo collection only. The
                ' rows below index each item's own collection, so headings and quantities line up
                ' when every item lists its cargos in the same order with the same zero-sum flags.
                If OperatingReport.OperatingReportItemsExport.Count > 0 Then
                    OperationsCollectionExport = OperatingReport.OperatingReportItemsExport.ElementAt(0).Value.CargosCollection

                End If

                If OperatingReport.OperatingReportItemsImport.Count > 0 Then
                    OperationsCollectionImport = OperatingReport.OperatingReportItemsImport.ElementAt(0).Value.CargosCollection

                End If

                ' The loaded-cargo table is the subreport's dettabHeaderMain. Its rows 1 and 2
                ' receive cargo names and units, and generated item rows are appended after its
                ' existing rows.
                Dim CargoLoadedTable As XRTable = TryCast(rep.subreportLoadedCargo.ReportSource.Bands("Detail").Controls("dettabHeaderMain"), XRTable)

                cnt = -1
                ' Up to 13 cargos are considered, matching quantity cells 5 to 17 of each row.
                ' Cargos flagged zero-sum are skipped and the rest are packed leftward. Names go
                ' to row 1 at cnt + 3 and units to row 2 at cnt + 5, so the two offsets differ by
                ' two. Example: flags False, True, False put names in row 1 cells 3 and 4, and
                ' units in row 2 cells 5 and 6.
                For j = 0 To OperationsCollectionExport.Count - 1
                    If j < 13 Then
                        If OperationsCollectionExport.ElementAt(j).Value.IsZeroQuantitySum = False Then
                            cnt += 1
                            CargoLoadedTable.Rows(1).Cells(cnt + 3).Text = OperationsCollectionExport.ElementAt(j).Key
                            CargoLoadedTable.Rows(2).Cells(cnt + 5).Text = OperationsCollectionExport.ElementAt(j).Value.Unit
                        End If
                    End If


                Next

                ' One 18-cell row per export item: port, from date, to date, a number range in
                ' cells 3 and 4, and cells 5 to 17 for cargo quantities, which get width 147 in
                ' the Case Else.
                For i = 0 To OperatingReport.OperatingReportItemsExport.Count - 1
                    Dim tr As New XRTableRow
                    For j = 0 To 17
                        tr.Cells.Add(New XRTableCell)
                        Select Case j

                            Case 0
                                tr.Cells(j).WidthF = 196
                                tr.Cells(j).Text = OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.PortName

                            Case 1
                                tr.Cells(j).WidthF = 147
                                tr.Cells(j).Text = OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DateFrom.ToShortDateString

                            Case 2
                                tr.Cells(j).WidthF = 147
                                tr.Cells(j).Text = OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DateTo.ToShortDateString

                            Case 3
                                tr.Cells(j).WidthF = 145
                                ' Cells 3 and 4 show one From/To pair, checked in order: DRNumber,
                                ' then OwnerVN, then ChartererVN. A pair counts only when both
                                ' ends are non-empty, and a later match overwrites an earlier one,
                                ' so ChartererVN wins when several pairs are complete. Example:
                                ' DRNumber 5/9 and OwnerVN A1/A3 both filled gives A1 and A3. With
                                ' no complete pair, both cells stay blank.
                                If OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DRNumberFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DRNumberTo <> "" Then
                                    tr.Cells(j).Text = OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DRNumberFrom
                                End If
                                If OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.OwnerVNFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.OwnerVNTo <> "" Then
                                    tr.Cells(j).Text = OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.OwnerVNFrom
                                End If
                                If OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.ChartererVNFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.ChartererVNTo <> "" Then
                                    tr.Cells(j).Text = OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.ChartererVNFrom
                                End If
                            Case 4
                                tr.Cells(j).WidthF = 145
                                If OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DRNumberFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DRNumberTo <> "" Then
                                    tr.Cells(j).Text = OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.DRNumberTo
                                End If
                                If OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.OwnerVNFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.OwnerVNTo <> "" Then
                                    tr.Cells(j).Text = OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.OwnerVNTo
                                End If
                                If OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.ChartererVNFrom <> "" And OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.ChartererVNTo <> "" Then
                                    tr.Cells(j).Text = OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.ChartererVNTo
                                End If
                            Case Else
                                tr.Cells(j).WidthF = 147

                        End Select

                    Next

                    ' Quantities use the same left-packing as the headings. cnt restarts at -1 for
                    ' each row, zero-sum cargos are skipped and only the first 13 cargos are
                    ' considered, so cargo flags False, True, False fill cells 5 and 6.
                    ' Quantity.ToString does no rounding, unlike the FormatNumber cells above.
                    cnt = -1
                    For j = 0 To OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.CargosCollection.Count - 1
                        If j < 13 Then
                            If OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.CargosCollection.ElementAt(j).Value.IsZeroQuantitySum = False Then
                                cnt += 1
                                tr.Cells(cnt + 5).Text = OperatingReport.OperatingReportItemsExport.ElementAt(i).Value.CargosCollection.ElementAt(j).Value.Quantity.ToString
                            End If
                        End If
                    Next j

                    ' Item rows are appended in the order of the export collection.
                    CargoLoadedTable.Rows.Add(tr)

                Next i

                'Operation Summary


                Dim trSummaryExport As New XRTableRow
                ' The summary row is built after all item rows, so it is appended last.
                trSummaryExport.Name = "rowSummary"

                cnt = -1

                For j = 0 To 17

                    trSummaryExport.Cells.Add(New XRTableCell)

                    ' Every summary cell gets a new bold 7-point Arial font.
                    trSummaryExport.Cells(j).Font = New Font("Arial", 7, FontStyle.Bold)
                    Select Case j

                        Case 0
                            trSummaryExport.Cells(j).WidthF = 196
                            trSummaryExport.Cells(j).Text = "Summary"

                        Case 1
                            trSummaryExport.Cells(j).WidthF = 147

                        Case 2
                            trSummaryExport.Cells(j).WidthF = 147

                        Case 3
                            trSummaryExport.Cells(j).WidthF = 145

                        Case 4
                            trSummaryExport.Cells(j).WidthF = 145

                        ' Quantity columns get width 147 like the item rows and are filled by the
                        ' summation below.
                        Case Else
                            trSummaryExport.Cells(j).WidthF = 147

                            ' Both are reset for every column. The flag turns True once any item
                            ' contributes a value; only then is a total written and cnt advanced,
                            ' so a cargo index with no contributing item leaves no gap. Example:
                            ' quantities 10 and 5.5 at the same index in two items give 15.5 in
                            ' the next free cell.
                            Dim TotalOP As Single = 0
                            Dim isZeroSumOpExport As Boolean = False

                            ' This Try swallows any error for the current column, leaving it blank
                            ' while later columns are still processed.
                            Try
                                For i1 = 0 To OperatingReport.OperatingReportItemsExport.Count - 1
                                    ' j - 5 maps cells 5 to 17 onto cargo indices 0 to 12, and
                                    ' each item's quantity at that index is added unless it is
                                    ' flagged zero-sum. An item with fewer cargos adds nothing
                                    ' to this column.
                                    If OperatingReport.OperatingReportItemsExport.ElementAt(i1).Value.CargosCollection.Count > j - 5 AndAlso OperatingReport.OperatingReportItemsExport.ElementAt(i1).Value.CargosCollection.ElementAt(j - 5).Value.IsZeroQuantitySum = False Then
                                        TotalOP += OperatingReport.OperatingReportItemsExport.ElementAt(i1).Value.CargosCollection.ElementAt(j - 5).Value.Quantity
                                        isZeroSumOpExport = True
                                    End If
                                Next

                                If isZeroSumOpExport = True Then
                                    cnt += 1
                                    ' The total goes to the next packed cell, not to cell j, so it
                                    ' follows the same leftward packing as the headings and rows.
                                    trSummaryExport.Cells(cnt + 5).Text = TotalOP.ToString
                                End If
                            Catch ex As Exception

                            End Try

                    End Select

                Next
                ' The discharged-cargo part repeats the same steps, using the import items and the
                ' discharged subreport.
                CargoLoadedTable.Rows.Add(trSummaryExport)
                ' Same lookup in the discharged subreport; if the name does not resolve, the first
                ' row access throws and the function returns 0.
                Dim CargoDischargedTable As XRTable = TryCast(rep.subreportDischargedCargo.ReportSource.Bands("Detail").Controls("dettabHeaderMain"), XRTable)
                cnt = -1
                ' Headings come from the first import item, with the same 13-cargo cap and the
                ' same offsets of 3 and 5 as for loaded cargo.
                For j = 0 To OperationsCollectionImport.Count - 1
                    If j < 13 Then
                        If OperationsCollectionImport.ElementAt(j).Value.IsZeroQuantitySum = False Then
                            cnt += 1
                            CargoDischargedTable.Rows(1).Cells(cnt + 3).Text = OperationsCollectionImport.ElementAt(j).Key
                            CargoDischargedTable.Rows(2).Cells(cnt + 5).Text = OperationsCollectionImport.ElementAt(j).Value.Unit
                        End If
                    End If


                Next


                ' One 18-cell row per import item, laid out like the export rows.
                For i = 0 To OperatingReport.OperatingReportItemsImport.Count - 1
                    Dim tr As New XRTableRow
                    For j = 0 To 17
                        tr.Cells.Add(New XRTableCell)
                        Select Case j

                            Case 0
                                tr.Cells(j).WidthF = 196
                                tr.Cells(j).Text = OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.PortName

                            Case 1
                                tr.Cells(j).WidthF = 147
                                tr.Cells(j).Text = OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DateFrom.ToShortDateString

                            Case 2
                                tr.Cells(j).WidthF = 147
                                tr.Cells(j).Text = OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DateTo.ToShortDateString

                            Case 3
                                tr.Cells(j).WidthF = 145
                                ' Same pair order as for loaded cargo: DRNumber, then OwnerVN,
                                ' then ChartererVN, with the last complete pair winning.
                                If OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DRNumberFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DRNumberTo <> "" Then
                                    tr.Cells(j).Text = OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DRNumberFrom
                                End If
                                If OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.OwnerVNFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.OwnerVNTo <> "" Then
                                    tr.Cells(j).Text = OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.OwnerVNFrom
                                End If
                                If OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.ChartererVNFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.ChartererVNTo <> "" Then
                                    tr.Cells(j).Text = OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.ChartererVNFrom
                                End If
                            Case 4
                                tr.Cells(j).WidthF = 145
                                If OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DRNumberFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DRNumberTo <> "" Then
                                    tr.Cells(j).Text = OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.DRNumberTo
                                End If
                                If OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.OwnerVNFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.OwnerVNTo <> "" Then
                                    tr.Cells(j).Text = OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.OwnerVNTo
                                End If
                                If OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.ChartererVNFrom <> "" And OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.ChartererVNTo <> "" Then
                                    tr.Cells(j).Text = OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.ChartererVNTo
                                End If
                            Case Else
                                tr.Cells(j).WidthF = 147

                        End Select

                    Next

                    ' Quantities are left-packed into cells 5 onward, skipping zero-sum cargos, as
                    ' in the loaded rows.
                    cnt = -1
                    For j = 0 To OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.CargosCollection.Count - 1
                        If j < 13 Then
                            If OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.CargosCollection.ElementAt(j).Value.IsZeroQuantitySum = False Then
                                cnt += 1
                                tr.Cells(cnt + 5).Text = OperatingReport.OperatingReportItemsImport.ElementAt(i).Value.CargosCollection.ElementAt(j).Value.Quantity.ToString
                            End If
                        End If
                    Next
                    CargoDischargedTable.Rows.Add(tr)
                Next i

                'Operation Summary

                Dim trSummaryImport As New XRTableRow
                ' Summary row for discharged cargo, with the same name and font as the loaded
                ' summary.
                trSummaryImport.Name = "rowSummary"

                cnt = -1

                For j = 0 To 17

                    trSummaryImport.Cells.Add(New XRTableCell)

                    trSummaryImport.Cells(j).Font = New Font("Arial", 7, FontStyle.Bold)
                    Select Case j

                        Case 0
                            trSummaryImport.Cells(j).WidthF = 196
                            trSummaryImport.Cells(j).Text = "Summary"

                        Case 1
                            trSummaryImport.Cells(j).WidthF = 147

                        Case 2
                            trSummaryImport.Cells(j).WidthF = 147

                        Case 3
                            trSummaryImport.Cells(j).WidthF = 145

                        Case 4
                            trSummaryImport.Cells(j).WidthF = 145

                        Case Else
                            trSummaryImport.Cells(j).WidthF = 147

                            ' Per-column total and contribution flag, reset for each column as in
                            ' the loaded summary.
                            Dim TotalOP As Single = 0
                            Dim isZeroSumOpImport As Boolean = False

                            Try
                                For i1 = 0 To OperatingReport.OperatingReportItemsImport.Count - 1
                                    ' Same per-column total as for loaded cargo. A short
                                    ' collection adds nothing to this column.
                                    If OperatingReport.OperatingReportItemsImport.ElementAt(i1).Value.CargosCollection.Count > j - 5 AndAlso OperatingReport.OperatingReportItemsImport.ElementAt(i1).Value.CargosCollection.ElementAt(j - 5).Value.IsZeroQuantitySum = False Then
                                        TotalOP += OperatingReport.OperatingReportItemsImport.ElementAt(i1).Value.CargosCollection.ElementAt(j - 5).Value.Quantity
                                        isZeroSumOpImport = True
                                    End If
                                Next

                                ' A total is written to the next packed cell only when some import
                                ' item contributed to this column.
                                If isZeroSumOpImport = True Then
                                    cnt += 1
                                    trSummaryImport.Cells(cnt + 5).Text = TotalOP.ToString

                                End If

                            Catch ex As Exception

                            End Try

                    End Select

                Next

                ' Appended after the import rows, so the summary is last in the discharged table.
                CargoDischargedTable.Rows.Add(trSummaryImport)


                ' The bottom margin shows the UserSignature read from frmZALVINIA.ZALVINIA.User.
                .bmarglblGeneratedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature

                ' The finished report is handed to a print tool and opened in the ribbon preview
                ' window, from which the user can print or export it.
                Dim pt As New DevExpress.XtraReports.UI.ReportPrintTool(rep, False)
                pt.ShowRibbonPreview()

                ' 1 is set only after the preview call has returned.
                funExportToPortReport = 1
            End With
        Catch ex As Exception
            ' Any unhandled error, such as a missing named control or a null collection, ends here
            ' with 0 and no message to the user.
            funExportToPortReport = 0
        End Try
    End Function

End Class
