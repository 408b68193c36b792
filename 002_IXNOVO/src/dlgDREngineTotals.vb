' Shows fuel, oil and run-hour totals for one vessel over a date range, and lets the user preview
' them as a report. The caller fills the public fields before showing the dialog. Load scales
' fonts to the screen DPI, loads the vessel by its item stamp and calls procRefreshData.
' procRefreshData builds the fuel and oil totals objects from the dates and connection string,
' copies them into two grids and binds RunHourTotals to a third. The export button passes those
' same objects and the vessel to a DevExpress report preview, while funExportToExcel writes the
' grid contents into a copy of a workbook template.
Imports DevExpress.XtraReports.UI
Public Class dlgDREngineTotals

    ''' <summary>
    ''' Raised to True for the duration of procRefreshData and lowered again at its end.
    ''' </summary>
    Dim flagLoadingData As Boolean = False

    ''' <summary>
    ''' Passed to both totals constructors, so it must be set before the form loads.
    ''' </summary>
    Public VesselConnectionString As String
    Public flgVesselItemStamp As String

    Public DRItemItemStamp As String

    Public DateInitial As Date
    Public DateFinal As Date

    Public strOwnerVoyageNo As String
    Public strChartererVoyageNo As String
    Public strDRNumber As String
    ''' <summary>
    ''' Chooses which voyage or report-number labels procRefreshData fills; any value other than the
    ''' three it checks fills all three.
    ''' </summary>
    Public strFilterType As String

    ''' <summary>
    ''' Replaced on every refresh; the report preview and the fuel grid both read from the instance
    ''' built last.
    ''' </summary>
    Public FuelsReports As clsDRFuelsTotals
    Public OilsReports As clsDROilsTotals

    ''' <summary>
    ''' Only bound to the run-hour grid here, never filled, so the caller must populate it before
    ''' Load runs.
    ''' </summary>
    Public RunHourTotals As New clsDRRunHourTotals

    ''' <summary>
    ''' Starts empty and is filled in Load from flgVesselItemStamp; the export code reads its name,
    ''' prefix and path collection.
    ''' </summary>
    Dim Vessel As New clsVessel(New clsVesselPathCollection())

    Private Sub dlgDREngineTotals_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' A temporary Graphics object is created only to read the screen DPI; it is disposed once
        ' the fonts are set.
        Dim GraphLoad As Graphics = CreateGraphics()

        ' At the standard 96 DPI the designer sizes are kept and only the bold styling is applied
        ' to the value labels.
        If GraphLoad.DpiX = 96 Then
            FormBorderStyle = FormBorderStyle.FixedDialog

            lblInitialDate.Font = New Font(lblInitialDate.Font.FontFamily, lblInitialDate.Font.Size, FontStyle.Bold)
            lblFinalDate.Font = New Font(lblFinalDate.Font.FontFamily, lblFinalDate.Font.Size, FontStyle.Bold)

            lblOwnerVoyageNumber.Font = New Font(lblOwnerVoyageNumber.Font.FontFamily, lblOwnerVoyageNumber.Font.Size, FontStyle.Bold)
            lblChartererVoyageNumber.Font = New Font(lblChartererVoyageNumber.Font.FontFamily, lblChartererVoyageNumber.Font.Size, FontStyle.Bold)
            lblDailyReportNumber.Font = New Font(lblDailyReportNumber.Font.FontFamily, lblDailyReportNumber.Font.Size, FontStyle.Bold)


        Else
            ' At other DPI settings each size is multiplied by 100 / DpiX, so at 120 DPI an
            ' 8.25-point font becomes 8.25 * 100 / 120 = 6.875 points. The ratio uses 100 rather
            ' than 96, which is why the 96 DPI case is handled separately.
            Font = New Font(Font.FontFamily, Font.Size * 100 / GraphLoad.DpiX)

            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / GraphLoad.DpiX, FontStyle.Bold)

            cbtExport.Font = New Font(cbtExport.Font.FontFamily, cbtExport.Font.Size * 100 / GraphLoad.DpiX)
            cbtClose.Font = New Font(cbtClose.Font.FontFamily, cbtClose.Font.Size * 100 / GraphLoad.DpiX)

            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / GraphLoad.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / GraphLoad.DpiX)
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / GraphLoad.DpiX)
            LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / GraphLoad.DpiX)
            LabelControl5.Font = New Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / GraphLoad.DpiX)

            lblInitialDate.Font = New Font(lblInitialDate.Font.FontFamily, lblInitialDate.Font.Size * 100 / GraphLoad.DpiX, FontStyle.Bold)
            lblFinalDate.Font = New Font(lblFinalDate.Font.FontFamily, lblFinalDate.Font.Size * 100 / GraphLoad.DpiX, FontStyle.Bold)

            lblOwnerVoyageNumber.Font = New Font(lblOwnerVoyageNumber.Font.FontFamily, lblOwnerVoyageNumber.Font.Size * 100 / GraphLoad.DpiX, FontStyle.Bold)
            lblChartererVoyageNumber.Font = New Font(lblChartererVoyageNumber.Font.FontFamily, lblChartererVoyageNumber.Font.Size * 100 / GraphLoad.DpiX, FontStyle.Bold)
            lblDailyReportNumber.Font = New Font(lblDailyReportNumber.Font.FontFamily, lblDailyReportNumber.Font.Size * 100 / GraphLoad.DpiX, FontStyle.Bold)

            ' Only columns 1 and 5 of each totals grid are rescaled here; individual cells are
            ' styled later, during the refresh.
            dbgFuelTotal.Columns(1).DefaultCellStyle.Font = New Font(dbgFuelTotal.Columns(1).DefaultCellStyle.Font.FontFamily, dbgFuelTotal.Columns(1).DefaultCellStyle.Font.Size * 100 / GraphLoad.DpiX, FontStyle.Bold)
            dbgFuelTotal.Columns(5).DefaultCellStyle.Font = New Font(dbgFuelTotal.Columns(5).DefaultCellStyle.Font.FontFamily, dbgFuelTotal.Columns(5).DefaultCellStyle.Font.Size * 100 / GraphLoad.DpiX, FontStyle.Bold)

            dbgOilTotal.Columns(1).DefaultCellStyle.Font = New Font(dbgOilTotal.Columns(1).DefaultCellStyle.Font.FontFamily, dbgOilTotal.Columns(1).DefaultCellStyle.Font.Size * 100 / GraphLoad.DpiX, FontStyle.Bold)
            dbgOilTotal.Columns(5).DefaultCellStyle.Font = New Font(dbgOilTotal.Columns(5).DefaultCellStyle.Font.FontFamily, dbgOilTotal.Columns(5).DefaultCellStyle.Font.Size * 100 / GraphLoad.DpiX, FontStyle.Bold)

            gridRunHours.Font = New Font(gridRunHours.Font.FontFamily, gridRunHours.Font.Size * 100 / GraphLoad.DpiX)
            gviewMainView.Appearance.HeaderPanel.Font = New Font(gviewMainView.Appearance.HeaderPanel.Font.FontFamily, gviewMainView.Appearance.HeaderPanel.Font.Size * 100 / GraphLoad.DpiX)
            colRunHourItemName.AppearanceHeader.Font = New Font(colRunHourItemName.AppearanceHeader.Font.FontFamily, colRunHourItemName.AppearanceHeader.Font.Size * 100 / GraphLoad.DpiX)
            colRunHourItemName.AppearanceCell.Font = New Font(colRunHourItemName.AppearanceCell.Font.FontFamily, colRunHourItemName.AppearanceCell.Font.Size * 100 / GraphLoad.DpiX)
            colRunHourItemValue.AppearanceHeader.Font = New Font(colRunHourItemValue.AppearanceHeader.Font.FontFamily, colRunHourItemValue.AppearanceHeader.Font.Size * 100 / GraphLoad.DpiX)
            colRunHourItemValue.AppearanceCell.Font = New Font(colRunHourItemValue.AppearanceCell.Font.FontFamily, colRunHourItemValue.AppearanceCell.Font.Size * 100 / GraphLoad.DpiX)


            FormBorderStyle = FormBorderStyle.FixedDialog


        End If

        GraphLoad.Dispose()

        ' This must run before any export, because both export paths read the vessel's name and
        ' paths from this object.
        Vessel.LoadByItemStamp(flgVesselItemStamp)

        procRefreshData()

    End Sub

    ''' <summary>
    ''' Rebuilds the fuel and oil grids from freshly constructed totals objects and binds the
    ''' run-hour grid. It is called once from Load, after the vessel has been loaded.
    ''' </summary>
    Private Sub procRefreshData()

        flagLoadingData = True

        ' Both totals objects are built from the same date range and connection string, so they
        ' cover the same period.
        FuelsReports = New clsDRFuelsTotals(DateInitial, DateFinal, VesselConnectionString)
        OilsReports = New clsDROilsTotals(DateInitial, DateFinal, VesselConnectionString)


        Dim GraphFinal As Graphics

        lblInitialDate.Text = DateInitial.ToShortDateString
        lblFinalDate.Text = DateFinal.ToShortDateString

        ' For a known filter type only the matching label is written; the other two keep whatever
        ' text they already had.
        Select Case strFilterType
            Case Is = "OwnerVoyageNumber"
                lblOwnerVoyageNumber.Text = strOwnerVoyageNo
            Case Is = "ChartererVoyageNumber"
                lblChartererVoyageNumber.Text = strChartererVoyageNo
            Case Is = "DRNumber"
                lblDailyReportNumber.Text = strDRNumber
            Case Else
                lblOwnerVoyageNumber.Text = strOwnerVoyageNo
                lblChartererVoyageNumber.Text = strChartererVoyageNo
                lblDailyReportNumber.Text = strDRNumber
        End Select

        Dim idx As Integer
        Dim jdx As Integer

        ' A second Graphics object is used so each cell font can be scaled by the same DPI rule
        ' that Load uses.
        GraphFinal = CreateGraphics()

        ' Clearing first means a repeated refresh replaces rows instead of adding to them.
        dbgFuelTotal.Rows.Clear()
        If FuelsReports.FuelsReports.Count <> 0 Then
            ' One grid row is created for each entry, in the collection's enumeration order. The
            ' entry's key becomes the fuel name.
            For iFuel As Integer = 0 To FuelsReports.FuelsReports.Count - 1 Step 1

                idx = dbgFuelTotal.Rows.Add(New DataGridViewRow)

                dbgFuelTotal.Rows(idx).Cells("FuelName").Value = FuelsReports.FuelsReports.ElementAt(iFuel).Key
                ' FormatNumber with 1 rounds to one decimal place, so 1234.56 is shown as 1,234.6
                ' with the current culture's grouping.
                dbgFuelTotal.Rows(idx).Cells("InitialTotalFuel").Value = FormatNumber(FuelsReports.FuelsReports.ElementAt(iFuel).Value.QuantityInitial, 1)
                ' Non-zero consumption is shown in bold; a zero value keeps the column's default
                ' font.
                If FuelsReports.FuelsReports.ElementAt(iFuel).Value.QuantityConsumed <> 0 Then
                    If GraphFinal.DpiX = 96 Then
                        dbgFuelTotal.Rows(idx).Cells("ConsumedTotalFuel").Style.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
                    Else
                        ' The 8.25! literal is a Single, so at 120 DPI this gives 8.25 * 100 / 120
                        ' = 6.875 points, matching the Load scaling.
                        dbgFuelTotal.Rows(idx).Cells("ConsumedTotalFuel").Style.Font = New Font("Microsoft Sans Serif", 8.25! * 100 / GraphFinal.DpiX, FontStyle.Bold)
                    End If

                End If
                dbgFuelTotal.Rows(idx).Cells("ConsumedTotalFuel").Value = FormatNumber(FuelsReports.FuelsReports.ElementAt(iFuel).Value.QuantityConsumed, 1)

                If FuelsReports.FuelsReports.ElementAt(iFuel).Value.QuantityDelivered <> 0 Then
                    If GraphFinal.DpiX = 96 Then
                        dbgFuelTotal.Rows(idx).Cells("DeliveredTotalFuel").Style.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
                    Else
                        dbgFuelTotal.Rows(idx).Cells("DeliveredTotalFuel").Style.Font = New Font("Microsoft Sans Serif", 8.25! * 100 / GraphFinal.DpiX, FontStyle.Bold)
                    End If

                End If
                dbgFuelTotal.Rows(idx).Cells("DeliveredTotalFuel").Value = FormatNumber(FuelsReports.FuelsReports.ElementAt(iFuel).Value.QuantityDelivered, 1)

                ' A surveyed entry gets a bold survey-correction cell even when the correction
                ' itself is zero.
                If FuelsReports.FuelsReports.ElementAt(iFuel).Value.IsSurveyed Then
                    If GraphFinal.DpiX = 96 Then
                        dbgFuelTotal.Rows(idx).Cells("SurveyedTotalFuel").Style.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
                    Else
                        dbgFuelTotal.Rows(idx).Cells("SurveyedTotalFuel").Style.Font = New Font("Microsoft Sans Serif", 8.25! * 100 / GraphFinal.DpiX, FontStyle.Bold)

                    End If
                End If
                dbgFuelTotal.Rows(idx).Cells("SurveyedTotalFuel").Value = FormatNumber(FuelsReports.FuelsReports.ElementAt(iFuel).Value.QuantitySurveyCorrection, 1)

                ' The final total is copied as supplied by the totals object and never gets
                ' conditional bolding.
                dbgFuelTotal.Rows(idx).Cells("FinalTotalFuel").Value = FormatNumber(FuelsReports.FuelsReports.ElementAt(iFuel).Value.QuantityFinal, 1)

            Next
        End If


        ' The oil grid follows the same steps as the fuel grid, but uses its own cell names and
        ' row index.
        dbgOilTotal.Rows.Clear()
        If OilsReports.OilsReports.Count <> 0 Then
            For iOil As Integer = 0 To OilsReports.OilsReports.Count - 1 Step 1

                jdx = dbgOilTotal.Rows.Add(New DataGridViewRow)

                dbgOilTotal.Rows(jdx).Cells("OilName").Value = OilsReports.OilsReports.ElementAt(iOil).Key
                dbgOilTotal.Rows(jdx).Cells("InitialTotalOil").Value = FormatNumber(OilsReports.OilsReports.ElementAt(iOil).Value.QuantityInitial, 1)

                If OilsReports.OilsReports.ElementAt(iOil).Value.QuantityConsumed <> 0 Then
                    If GraphFinal.DpiX = 96 Then
                        dbgOilTotal.Rows(jdx).Cells("ConsumedTotalOil").Style.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
                    Else
                        dbgOilTotal.Rows(jdx).Cells("ConsumedTotalOil").Style.Font = New Font("Microsoft Sans Serif", 8.25! * 100 / GraphFinal.DpiX, FontStyle.Bold)

                    End If
                End If
                dbgOilTotal.Rows(jdx).Cells("ConsumedTotalOil").Value = FormatNumber(OilsReports.OilsReports.ElementAt(iOil).Value.QuantityConsumed, 1)

                If OilsReports.OilsReports.ElementAt(iOil).Value.QuantityDelivered <> 0 Then
                    If GraphFinal.DpiX = 96 Then
                        dbgOilTotal.Rows(jdx).Cells("DeliveredTotalOil").Style.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
                    Else
                        dbgOilTotal.Rows(jdx).Cells("DeliveredTotalOil").Style.Font = New Font("Microsoft Sans Serif", 8.25! * 100 / GraphFinal.DpiX, FontStyle.Bold)

                    End If
                End If
                dbgOilTotal.Rows(jdx).Cells("DeliveredTotalOil").Value = FormatNumber(OilsReports.OilsReports.ElementAt(iOil).Value.QuantityDelivered, 1)

                ' Converting the comparison with CInt gives -1 for True and 0 for False, so the
                ' bold branch runs exactly when IsSurveyed is True.
                If CInt(OilsReports.OilsReports.ElementAt(iOil).Value.IsSurveyed = True) Then
                    If GraphFinal.DpiX = 96 Then
                        dbgOilTotal.Rows(jdx).Cells("SurveyedTotalOil").Style.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
                    Else
                        dbgOilTotal.Rows(jdx).Cells("SurveyedTotalOil").Style.Font = New Font("Microsoft Sans Serif", 8.25! * 100 / GraphFinal.DpiX, FontStyle.Bold)

                    End If
                End If
                dbgOilTotal.Rows(jdx).Cells("SurveyedTotalOil").Value = FormatNumber(OilsReports.OilsReports.ElementAt(iOil).Value.QuantitySurveyCorrection, 1)

                dbgOilTotal.Rows(jdx).Cells("FinalTotalOil").Value = FormatNumber(OilsReports.OilsReports.ElementAt(iOil).Value.QuantityFinal, 1)

            Next
        End If

        ' The run-hour grid is bound to the object as the caller left it, with no row building of
        ' its own.
        gridRunHours.DataSource = RunHourTotals

        GraphFinal.Dispose()

        flagLoadingData = False

    End Sub

    ''' <summary>
    ''' Copies the two totals grids into a workbook built from a template and opens the result. It
    ''' returns 1 on success and 0 if any Excel automation step throws.
    ''' </summary>
    Private Function funExportToExcel() As Integer

        ' The template is read from the folder stored in entry 2 of the vessel's path collection.
        Dim ReportFileName As String = Vessel.VesselPaths.VesselPathCollection(2).Path & "xl_TotalsRep.rep"

        ' The output file goes to the folder in path entry 5. Its name combines the vessel name
        ' with both dates as Year-Month-Day_Hour-Minute. Month, day and hour are not padded, and
        ' minutes pass through NumExtender with 2.
        Dim myNewFileName As String = Vessel.VesselPaths.VesselPathCollection(5).Path & "TotalsRep_" & Vessel.VesselName & "_" & DateInitial.Year.ToString & "-" & DateInitial.Month.ToString & "-" & DateInitial.Day.ToString & "_" & DateInitial.Hour.ToString & "-" & NumExtender(DateInitial.Minute.ToString, 2) & "_to_" & DateFinal.Year.ToString & "-" & DateFinal.Month.ToString & "-" & DateFinal.Day.ToString & "_" & DateFinal.Hour.ToString & "-" & NumExtender(DateFinal.Minute.ToString, 2) & ".xls"

        Dim xlApp As Object
        Dim xlBook As Object, xlSheet As Object


        Try
            ' Late-bound COM automation: every call below is resolved at run time, so a misspelled
            ' member only fails when that line executes.
            xlApp = CreateObject("Excel.Application")
            ' The third argument opens the template read-only. SaveAs then switches the workbook
            ' to the new file, which leaves the template itself unchanged.
            xlBook = xlApp.Workbooks().Open(ReportFileName, , True)
            xlBook.SaveAs(myNewFileName)
            xlSheet = xlBook.Worksheets(1)

            xlSheet.Range("B1").Value = Vessel.VesselName
            xlSheet.Range("D1").Value = Vessel.VesselPrefix
            xlSheet.Range("B3").Value = DateInitial.ToShortDateString
            xlSheet.Range("B4").Value = DateFinal.ToShortDateString
            ' An empty filter value is written as '- ; the leading apostrophe makes Excel store a
            ' plain text dash.
            If strOwnerVoyageNo <> "" Then
                xlSheet.Range("B5").Value = strOwnerVoyageNo
            Else
                xlSheet.Range("B5").Value = "'-"
            End If
            If strChartererVoyageNo <> "" Then
                xlSheet.Range("B6").Value = strChartererVoyageNo
            Else
                xlSheet.Range("B6").Value = "'-"
            End If

            If strDRNumber <> "" Then
                xlSheet.Range("B7").Value = strDRNumber
            Else
                xlSheet.Range("B7").Value = "'-"
            End If

            ' Rows 1 to 7 hold the header block, row 9 the fuel section title, row 10 the column
            ' headings, and fuel data starts at row 11.
            xlSheet.Range("A9").Value = "Fuels operations"
            xlSheet.Range("A9").Font.Size = 10
            xlSheet.Range("A9").Font.Bold = True

            xlSheet.Range("A10").Value = "Fuel"
            xlSheet.Range("A10").Font.Bold = True
            xlSheet.Range("A10").BorderAround(ColorIndex:=-4105)

            xlSheet.Range("B10").Value = "Initial quantity [kg]"
            xlSheet.Range("B10").Font.Bold = True
            xlSheet.Range("B10").BorderAround(ColorIndex:=-4105)

            xlSheet.Range("C10").Value = "Consumption [kg]"
            xlSheet.Range("C10").Font.Bold = True
            xlSheet.Range("C10").BorderAround(ColorIndex:=-4105)

            xlSheet.Range("D10").Value = "Delivery [kg]"
            xlSheet.Range("D10").Font.Bold = True
            xlSheet.Range("D10").BorderAround(ColorIndex:=-4105)

            xlSheet.Range("E10").Value = "Survey correction [kg]"
            xlSheet.Range("E10").Font.Bold = True
            xlSheet.Range("E10").BorderAround(ColorIndex:=-4105)

            xlSheet.Range("F10").Value = "On board total [kg]"
            xlSheet.Range("F10").Font.Bold = True
            xlSheet.Range("F10").BorderAround(ColorIndex:=-4105)

            Dim ixRow As Int32 = 11
            Dim ixCol As String = ""


            ' The values are taken from the grid cells rather than the totals objects, so the
            ' sheet gets the already-formatted one-decimal text.
            For ixRowSheet = 0 To dbgFuelTotal.Rows.Count - 1 Step 1

                ixCol = "A" & ixRow.ToString
                xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)
                xlSheet.Range(ixCol).Value = dbgFuelTotal.Rows(ixRowSheet).Cells("FuelName").Value
                ixCol = "B" & ixRow.ToString
                xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)
                xlSheet.Range(ixCol).Value = dbgFuelTotal.Rows(ixRowSheet).Cells("InitialTotalFuel").Value
                ixCol = "C" & ixRow.ToString
                xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)
                xlSheet.Range(ixCol).Value = dbgFuelTotal.Rows(ixRowSheet).Cells("ConsumedTotalFuel").Value
                ixCol = "D" & ixRow.ToString
                xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)
                xlSheet.Range(ixCol).Value = dbgFuelTotal.Rows(ixRowSheet).Cells("DeliveredTotalFuel").Value
                ixCol = "E" & ixRow.ToString
                xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)
                xlSheet.Range(ixCol).Value = dbgFuelTotal.Rows(ixRowSheet).Cells("SurveyedTotalFuel").Value
                ixCol = "F" & ixRow.ToString
                xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)
                xlSheet.Range(ixCol).Value = dbgFuelTotal.Rows(ixRowSheet).Cells("FinalTotalFuel").Value

                ixRow = ixRow + 1

            Next

            ' After the fuel loop, ixRow points to the first free row. One blank row is skipped
            ' before the oil title. For example, with three fuels the data fills rows 11 to 13,
            ' the title goes on row 15, the headings on row 16 and the oils start at row 17.
            ixRow = ixRow + 1
            ixCol = "A" & ixRow.ToString
            xlSheet.Range(ixCol).Value = "Oils operations"
            xlSheet.Range(ixCol).Font.Size = 10
            xlSheet.Range(ixCol).Font.Bold = True

            ixRow = ixRow + 1
            ixCol = "A" & ixRow.ToString
            xlSheet.Range(ixCol).Value = "Oil"
            xlSheet.Range(ixCol).Font.Bold = True
            xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)

            ixCol = "B" & ixRow.ToString
            xlSheet.Range(ixCol).Value = "Initial quantity [kg]"
            xlSheet.Range(ixCol).Font.Bold = True
            xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)

            ixCol = "C" & ixRow.ToString
            xlSheet.Range(ixCol).Value = "Consumption [kg]"
            xlSheet.Range(ixCol).Font.Bold = True
            xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)

            ixCol = "D" & ixRow.ToString
            xlSheet.Range(ixCol).Value = "Delivery [kg]"
            xlSheet.Range(ixCol).Font.Bold = True
            xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)

            ixCol = "E" & ixRow.ToString
            xlSheet.Range(ixCol).Value = "Survey correction [kg]"
            xlSheet.Range(ixCol).Font.Bold = True
            xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)

            ixCol = "F" & ixRow.ToString
            xlSheet.Range(ixCol).Value = "On board total [kg]"
            xlSheet.Range(ixCol).Font.Bold = True
            xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)

            ixRow = ixRow + 1

            For ixRowSheet = 0 To dbgOilTotal.Rows.Count - 1 Step 1

                ixCol = "A" & ixRow.ToString
                xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)
                xlSheet.Range(ixCol).Value = dbgOilTotal.Rows(ixRowSheet).Cells("OilName").Value
                ixCol = "B" & ixRow.ToString
                xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)
                xlSheet.Range(ixCol).Value = dbgOilTotal.Rows(ixRowSheet).Cells("InitialTotalOil").Value
                ixCol = "C" & ixRow.ToString
                xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)
                xlSheet.Range(ixCol).Value = dbgOilTotal.Rows(ixRowSheet).Cells("ConsumedTotalOil").Value
                ixCol = "D" & ixRow.ToString
                xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)
                xlSheet.Range(ixCol).Value = dbgOilTotal.Rows(ixRowSheet).Cells("DeliveredTotalOil").Value
                ixCol = "E" & ixRow.ToString
                xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)
                xlSheet.Range(ixCol).Value = dbgOilTotal.Rows(ixRowSheet).Cells("SurveyedTotalOil").Value
                ixCol = "F" & ixRow.ToString
                xlSheet.Range(ixCol).BorderAround(ColorIndex:=-4105)
                xlSheet.Range(ixCol).Value = dbgOilTotal.Rows(ixRowSheet).Cells("FinalTotalOil").Value

                ixRow = ixRow + 1
            Next


            ' Save writes to myNewFileName, because SaveAs has already redirected the workbook
            ' there.
            xlBook.save()

            ' References are released and a collection is forced so the Excel process can exit
            ' after Quit.
            xlSheet = Nothing
            xlBook = Nothing

            xlApp.Quit()

            xlApp = Nothing
            GC.Collect()

            ' The finished file is opened through the shell's association for its extension.
            Process.Start(myNewFileName)

            Return 1

        Catch ex As Exception
            xlSheet = Nothing
            xlBook = Nothing

            ' Quit is guarded because xlApp is still Nothing if CreateObject itself failed.
            Try
                xlApp.Quit()
            Catch ex1 As Exception

            End Try

            xlApp = Nothing
            GC.Collect()

            Return 0
        End Try



    End Function

    ''' <summary>
    ''' Builds the DevExpress report from the same totals objects, run-hour data and vessel that the
    ''' dialog shows, and opens it in a ribbon preview window.
    ''' </summary>
    Private Sub cbtExport_Click(sender As Object, e As EventArgs) Handles cbtExport.Click


        ' FuelsReports and OilsReports are only set by procRefreshData, so this depends on Load
        ' having completed.
        Dim rep As New repEngineReportTotals(strDRNumber, DateInitial, DateFinal, strOwnerVoyageNo, strChartererVoyageNo, FuelsReports, OilsReports, RunHourTotals, Vessel)
        Dim printTool As ReportPrintTool = New ReportPrintTool(rep, False)

        printTool.ShowRibbonPreview()

    End Sub


    Private Sub cbtClose_Click(sender As Object, e As EventArgs) Handles cbtClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Opens the help page for this dialog. Where it is shown depends on the application-wide
    ''' viewer, location and language settings of frmZALVINIA.ZALVINIA.
    ''' </summary>
    Private Sub cbtHelp_Click(sender As Object, e As EventArgs) Handles cbtHelp.Click

        Dim frmHelp As IXNOVO.frmHelp

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case Is = "Help viewer"
                ' ManageFrame decides whether another help window may be opened; if it refuses,
                ' only a message is shown.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    frmHelp = New IXNOVO.frmHelp
                    frmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case Is = "On-line"
                            ' An on-line setting falls back to the local server when the
                            ' connection test fails, so the viewer still gets a usable location.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                frmHelp.HelpFilesLocation = "Local server"
                            Else
                                frmHelp.HelpFilesLocation = "On-line"
                            End If
                            ' Only English and Polish set a help file; any other language leaves
                            ' HelpFile unset before the window is shown.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case Is = "English"
                                    frmHelp.HelpFile = "3230_StatisticConsumptionReport.html"
                                Case Is = "Polish"
                                    frmHelp.HelpFile = "3230_StatisticConsumptionReportPOL.html"
                            End Select
                        Case Is = "Local server"
                            frmHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case Is = "English"
                                    frmHelp.HelpFile = "3230_StatisticConsumptionReport.html"
                                Case Is = "Polish"
                                    frmHelp.HelpFile = "3230_StatisticConsumptionReportPOL.html"
                            End Select
                    End Select
                    frmHelp.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' The browser option hands a page address or local file path straight to the shell
            ' instead of using the help window.
            Case Is = "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case Is = "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case Is = "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3230_StatisticConsumptionReport.html")
                            Case Is = "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3230_StatisticConsumptionReportPOL.html")
                        End Select
                    ' The local path is concatenated directly, so HelpDirectoryLocal must already
                    ' end with a path separator.
                    Case Is = "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case Is = "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3230_StatisticConsumptionReport.html")
                            Case Is = "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3230_StatisticConsumptionReportPOL.html")
                        End Select
                End Select

        End Select

    End Sub
End Class
