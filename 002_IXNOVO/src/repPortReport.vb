' Builds the consolidated port report for one vessel calendar item. It does this by filling the
' designer-made labels, cells and tables of this DevExpress report and of its two cargo
' subreports. The constructor first creates the data objects, each loaded for the item's period
' through the vessel's database connection string. It then copies header fields, fuel and oil
' figures and comments into fixed cells. Next it appends generated rows to the
' deliveries-and-surveys table and the stoppages table. Last it fills the loaded-cargo subreport
' from export items and the discharged-cargo subreport from import items, each ending with a bold
' summary row.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports System.Drawing
Imports DevExpress.XtraPrinting

Partial Public Class repPortReport
    Inherits DevExpress.XtraReports.UI.XtraReport

#Region "New report"

    ''' <summary>
    ''' The vessel supplies the name, the prefix and the connection string, and the calendar item
    ''' supplies the period and most header texts. Neither argument is reassigned here despite
    ''' ByRef. InitializeComponent must run before anything else, because every control, band and
    ''' subreport named below is created by that call.
    ''' </summary>
    Sub New(ByRef nVessel As clsVessel, ByRef nCalendarItem As clsDRCalendarItem)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Dim vPortNames, vPortCodes As New List(Of String)
        ' Holds the operating report. Its Export and Import item collections feed the loaded-cargo
        ' and discharged-cargo subreports. Each item carries a port name, a date range, number
        ' ranges and a keyed collection of cargo units.
        Dim vDutyFree As clsOperatingReport
        Dim vFuelsTotals As clsDRFuelsTotals
        Dim vOilsTotals As clsDROilsTotals
        Dim vFuelsDeliveries As clsDRFuelsDeliveries
        Dim vFuelsSurveys As clsDRFuelsSurveys
        Dim vOilsDeliveries As clsDROilsDeliveries
        Dim vOilsSurveys As clsDROilsSurveys
        Dim vDRStoppages As clsDRStoppages 'dr stoppages

        ' Keyed cargo-unit collections used only for the header rows of the two cargo tables. They
        ' start empty, so if the operating report has no export or import items the header loops
        ' run zero times and the header cells keep their designer text.
        Dim vSortedLAT As New SortedList(Of String, clsDRCargoUnitQuantity)
        Dim vSortedLOT As New SortedList(Of String, clsDRCargoUnitQuantity)

        ' Counts printed cargo columns. It is reset to -1 before each pass so that the first
        ' increment gives 0, which together with the +3 and +5 offsets picks the first cargo cell
        ' of a row.
        Dim vCargoUnitIndexToPrint As Integer = -1

        Dim I, J As Integer
        ' All loading happens before the Try below, so an exception from any of these constructors
        ' is not caught in this method and reaches whoever calls New. Both lists receive the port
        ' name once, so the operating report is built for that single port. It receives DateBegin
        ' and DateEnd, while the seven other loaders receive DateHourBegin and DateHourEnd.
        With nCalendarItem
            vPortNames.Add(nCalendarItem.PortName)
            vPortCodes.Add(nCalendarItem.PortName)
            vDutyFree = New clsOperatingReport(vPortNames, vPortCodes, .DateBegin, .DateEnd, "A", "", "", "", "", "", "", False, nVessel.DatabaseConnectionString)
            vFuelsTotals = New clsDRFuelsTotals(.DateHourBegin, .DateHourEnd, nVessel.DatabaseConnectionString)
            vOilsTotals = New clsDROilsTotals(.DateHourBegin, .DateHourEnd, nVessel.DatabaseConnectionString)
            vFuelsDeliveries = New clsDRFuelsDeliveries(.DateHourBegin, .DateHourEnd, nVessel.DatabaseConnectionString)
            vFuelsSurveys = New clsDRFuelsSurveys(.DateHourBegin, .DateHourEnd, nVessel.DatabaseConnectionString)
            vOilsDeliveries = New clsDROilsDeliveries(.DateHourBegin, .DateHourEnd, nVessel.DatabaseConnectionString)
            vOilsSurveys = New clsDROilsSurveys(.DateHourBegin, .DateHourEnd, nVessel.DatabaseConnectionString)
            vDRStoppages = New clsDRStoppages(.DateHourBegin, .DateHourEnd, nVessel.DatabaseConnectionString)
        End With

        ' From here on, the first exception stops all further filling. Texts and rows already set
        ' stay in the report, later controls keep their designer values, and the catch at the end
        ' shows the message while the constructor still completes.
        Try

            hdrlblReportHeader.Text = "PORT REPORT - consolidated"
            detlblVesselName.Text = nVessel.VesselName
            detlblPrefix.Text = nVessel.VesselPrefix
            ' The period shows only the two dates in the current culture's short date format,
            ' joined by " - ". Hours appear only in the berthed and unberthed cells below.
            detcellDateReport.Text = nCalendarItem.DateBegin.ToShortDateString + " - " + nCalendarItem.DateEnd.ToShortDateString
            detcelYearMonth.Text = nCalendarItem.YearMonth
            ' Berthed uses DateBegin and unberthed uses DateEnd. Each is followed by the hour text
            ' and its time type, separated by single spaces, so an empty part still leaves its
            ' space.
            detcelDateBerthed.Text = nCalendarItem.DateBegin.ToShortDateString + " " + nCalendarItem.HourBerthed + " " + nCalendarItem.HourBerthedTimeType
            detcelDateUnberthed.Text = nCalendarItem.DateEnd.ToShortDateString + " " + nCalendarItem.HourUnberthed + " " + nCalendarItem.HourUnberthedTimeType
            detcelMasterName.Text = nCalendarItem.MasterName
            detcelCEName.Text = nCalendarItem.CEName
            detcelCOName.Text = nCalendarItem.COName
            detcelPortName.Text = nCalendarItem.PortName
            detcelVoyageNo.Text = nCalendarItem.VoyageNumber
            detcelStatus.Text = nCalendarItem.Status

            ' Discharge and load start and completion cells are built the same way from separate
            ' date, hour and time-type texts. These are joined with spaces as they stand, with no
            ' date formatting applied here.
            detcelDiscComm.Text = nCalendarItem.DischCommDate + " " + nCalendarItem.DischCommHour + " " + nCalendarItem.DischCommHourTimeType
            detcelDiscComp.Text = nCalendarItem.DischCompDate + " " + nCalendarItem.DischCompHour + " " + nCalendarItem.DischCompHourTimeType
            detcelDischarged.Text = nCalendarItem.CargoDischarged
            detcelLoadComm.Text = nCalendarItem.LoadCommDate + " " + nCalendarItem.LoadCommHour + " " + nCalendarItem.LoadCommHourTimeType
            detcelLoadComp.Text = nCalendarItem.LoadCompDate + " " + nCalendarItem.LoadCompHour + " " + nCalendarItem.LoadCompHourTimeType
            detcelLoaded.Text = nCalendarItem.CargoLoaded

            ' FormatNumber rounds to the given number of decimals and groups digits by the current
            ' culture. For example, a draft of 7.456 prints as "7.46".
            detcelDraftFWDArr.Text = FormatNumber(nCalendarItem.DraftFWDArr, 2)
            detcelDraftAFTArr.Text = FormatNumber(nCalendarItem.DraftAFTArr, 2)
            detcelDraftFWDDep.Text = FormatNumber(nCalendarItem.DraftFWDDep, 2)
            detcelDraftAFTDep.Text = FormatNumber(nCalendarItem.DraftAFTDep, 2)
            ' Fresh water, garbage and free deadweight use one decimal, and free volume uses none.
            ' For example, 12345.6 prints as "12,346" under an en-US culture.
            detcelFWArr.Text = FormatNumber(nCalendarItem.FWOnBoardArr, 1)
            detcelFWDep.Text = FormatNumber(nCalendarItem.FWOnBoardDep, 1)
            detcelGarbageDischarged.Text = FormatNumber(nCalendarItem.GarbageDischarged, 1)
            detcelFWSupplied.Text = FormatNumber(nCalendarItem.FWSupplied, 1)
            detcelFreeDWT.Text = FormatNumber(nCalendarItem.FreeDWT, 1)
            detcelFreeVolume.Text = FormatNumber(nCalendarItem.FreeVolume, 0)

            ' K is reused as the index of every later loop over fuels, oils and cargo units.
            Dim K As Integer = 0

            'Fuel Arrival
            For K = 0 To vFuelsTotals.FuelsReports.Count - 1

                ' Fuels are placed by position in FuelsReports, not by name. Position 0 fills the
                ' F1 cells, position 1 fills F2, and so on up to position 6 in F7. Any fuel past
                ' the seventh is not shown, and with fewer fuels the unused F cells keep their
                ' designer text.
                Select Case K
                    Case 0
                        ' The fuel's key serves as both the arrival and the departure caption.
                        ' QuantityInitial goes to the arrival cell and QuantityFinal to the
                        ' departure cell, each rounded to one decimal.
                        detcelF1ArrCaption.Text = vFuelsTotals.FuelsReports.ElementAt(K).Key
                        detcelF1Arr.Text = FormatNumber(vFuelsTotals.FuelsReports.ElementAt(K).Value.QuantityInitial, 1)
                        detcelF1DepCaption.Text = vFuelsTotals.FuelsReports.ElementAt(K).Key
                        detcelF1Dep.Text = FormatNumber(vFuelsTotals.FuelsReports.ElementAt(K).Value.QuantityFinal, 1)

                    Case 1
                        detcelF2ArrCaption.Text = vFuelsTotals.FuelsReports.ElementAt(K).Key
                        detcelF2Arr.Text = FormatNumber(vFuelsTotals.FuelsReports.ElementAt(K).Value.QuantityInitial, 1)
                        detcelF2DepCaption.Text = vFuelsTotals.FuelsReports.ElementAt(K).Key
                        detcelF2Dep.Text = FormatNumber(vFuelsTotals.FuelsReports.ElementAt(K).Value.QuantityFinal, 1)

                    Case 2
                        detcelF3ArrCaption.Text = vFuelsTotals.FuelsReports.ElementAt(K).Key
                        detcelF3Arr.Text = FormatNumber(vFuelsTotals.FuelsReports.ElementAt(K).Value.QuantityInitial, 1)
                        detcelF3DepCaption.Text = vFuelsTotals.FuelsReports.ElementAt(K).Key
                        detcelF3Dep.Text = FormatNumber(vFuelsTotals.FuelsReports.ElementAt(K).Value.QuantityFinal, 1)

                    Case 3
                        detcelF4ArrCaption.Text = vFuelsTotals.FuelsReports.ElementAt(K).Key
                        detcelF4Arr.Text = FormatNumber(vFuelsTotals.FuelsReports.ElementAt(K).Value.QuantityInitial, 1)
                        detcelF4DepCaption.Text = vFuelsTotals.FuelsReports.ElementAt(K).Key
                        detcelF4Dep.Text = FormatNumber(vFuelsTotals.FuelsReports.ElementAt(K).Value.QuantityFinal, 1)

                    Case 4
                        detcelF5ArrCaption.Text = vFuelsTotals.FuelsReports.ElementAt(K).Key
                        detcelF5Arr.Text = FormatNumber(vFuelsTotals.FuelsReports.ElementAt(K).Value.QuantityInitial, 1)
                        detcelF5DepCaption.Text = vFuelsTotals.FuelsReports.ElementAt(K).Key
                        detcelF5Dep.Text = FormatNumber(vFuelsTotals.FuelsReports.ElementAt(K).Value.QuantityFinal, 1)

                    Case 5
                        detcelF6ArrCaption.Text = vFuelsTotals.FuelsReports.ElementAt(K).Key
                        detcelF6Arr.Text = FormatNumber(vFuelsTotals.FuelsReports.ElementAt(K).Value.QuantityInitial, 1)
                        detcelF6DepCaption.Text = vFuelsTotals.FuelsReports.ElementAt(K).Key
                        detcelF6Dep.Text = FormatNumber(vFuelsTotals.FuelsReports.ElementAt(K).Value.QuantityFinal, 1)

                    Case 6
                        detcelF7ArrCaption.Text = vFuelsTotals.FuelsReports.ElementAt(K).Key
                        detcelF7Arr.Text = FormatNumber(vFuelsTotals.FuelsReports.ElementAt(K).Value.QuantityInitial, 1)
                        detcelF7DepCaption.Text = vFuelsTotals.FuelsReports.ElementAt(K).Key
                        detcelF7Dep.Text = FormatNumber(vFuelsTotals.FuelsReports.ElementAt(K).Value.QuantityFinal, 1)


                End Select

            Next K

            'Arr Oils total
            Dim vOilsInitialTotal As Single = 0
            ' Unlike fuels, oils are not listed one by one. Their initial and final quantities are
            ' summed into two Single totals. For example, oils with initial amounts of 10.5 and
            ' 4.0 print "14.5". With no oils, both cells print "0.0".
            Dim vOilsFinalTotal As Single = 0

            ' Each oil contributes to both totals in the same pass, so the arrival and departure
            ' figures always cover the same set of oils.
            For K = 0 To vOilsTotals.OilsReports.Count - 1
                vOilsInitialTotal += vOilsTotals.OilsReports.ElementAt(K).Value.QuantityInitial
                vOilsFinalTotal += vOilsTotals.OilsReports.ElementAt(K).Value.QuantityFinal

            Next K
            detcelOilsArrTotal.Text = FormatNumber(vOilsInitialTotal, 1)
            detcelOilsDepTotal.Text = FormatNumber(vOilsFinalTotal, 1)

            ' The four comment texts are copied as they stand from the calendar item.
            detcelCommentsGeneral.Text = nCalendarItem.CommentsGEN
            detcelCommentsMaster.Text = nCalendarItem.CommentsMA
            detcelCommentsCO.Text = nCalendarItem.CommentsCO
            detcelCommentsCE.Text = nCalendarItem.CommentsCE

            ' The shared table in the Detail band that receives four groups of generated rows. The
            ' groups are appended after its designer rows in this fixed order: fuel deliveries,
            ' oil deliveries, fuel surveys, oil surveys. If no control of that name is an XRTable,
            ' TryCast yields Nothing and the first Rows.Add throws, ending filling.
            Dim vTableDeliveriesSurveys1 As XRTable = TryCast(Me.Bands("Detail").Controls("tabDeliveriesSurveys"), XRTable)


            '--------------------------------------------------

            Dim vRowIndex As Integer = 0
            Dim vRowsCount As Integer = 0
            Dim vCellIndex As Integer = 0

            ' The same padding, with a left inset of 5, is assigned to every generated cell in the
            ' deliveries, surveys and stoppages rows.
            Dim vPaddingInfo As New DevExpress.XtraPrinting.PaddingInfo
            vPaddingInfo.Left = 5

            'Fuels deliveries
            For vRowIndex = 0 To vFuelsDeliveries.FuelsDeliveries.Count - 1
                ' One new row per fuel delivery. Cells are added one at a time, so at each pass
                ' vCellIndex equals the index of the cell just added, which the Select then fills.
                Dim vRow As New XRTableRow
                vRowsCount = vRowsCount + 1
                For vCellIndex = 0 To 5

                    ' The cell is added before the Select because the Select reads it back through
                    ' vRow.Cells(vCellIndex).
                    vRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

                    Select Case vCellIndex
                        Case 0
                            ' Column widths are 180, 240, 186, 216, 186 and 585.57, totalling
                            ' 1593.57. All four groups use these same widths so that their columns
                            ' line up in the one table.
                            vRow.Cells(vCellIndex).WidthF = 180
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            ' The first cell is a fixed label telling deliveries apart from
                            ' surveys. The next cells hold the product name, the date, the place,
                            ' the quantity and the deliverer name.
                            vRow.Cells(vCellIndex).Text = "Delivery"
                        Case 1
                            vRow.Cells(vCellIndex).WidthF = 240
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vFuelsDeliveries.FuelsDeliveries.ElementAt(vRowIndex).Value.FuelName
                        Case 2
                            vRow.Cells(vCellIndex).WidthF = 186
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vFuelsDeliveries.FuelsDeliveries.ElementAt(vRowIndex).Value.OperationDate.ToShortDateString
                        Case 3
                            vRow.Cells(vCellIndex).WidthF = 216
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vFuelsDeliveries.FuelsDeliveries.ElementAt(vRowIndex).Value.DeliveryPlace
                        Case 4
                            vRow.Cells(vCellIndex).WidthF = 186
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).TextAlignment = TextAlignment.TopCenter
                            ' Only the quantity is centred and rounded to one decimal. For
                            ' example, 250.04 prints as "250.0".
                            vRow.Cells(vCellIndex).Text = FormatNumber(vFuelsDeliveries.FuelsDeliveries.ElementAt(vRowIndex).Value.Quantity, 1)
                        Case 5
                            vRow.Cells(vCellIndex).WidthF = 585.57
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vFuelsDeliveries.FuelsDeliveries.ElementAt(vRowIndex).Value.DelivererName
                    End Select


                Next vCellIndex

                ' Rows are appended in the order of the collection, after any rows already in the
                ' table.
                vTableDeliveriesSurveys1.Rows.Add(vRow)

            Next vRowIndex

            'Oils deliveries
            For vRowIndex = 0 To vOilsDeliveries.OilsDeliveries.Count - 1
                ' Oil deliveries use the same six-cell layout and widths as fuel deliveries. The
                ' only difference is that they take OilName in place of FuelName.
                Dim vRow As New XRTableRow
                vRowsCount = vRowsCount + 1
                For vCellIndex = 0 To 5

                    vRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

                    Select Case vCellIndex
                        Case 0
                            vRow.Cells(vCellIndex).WidthF = 180
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = "Delivery"
                        Case 1
                            vRow.Cells(vCellIndex).WidthF = 240
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vOilsDeliveries.OilsDeliveries.ElementAt(vRowIndex).Value.OilName
                        Case 2
                            vRow.Cells(vCellIndex).WidthF = 186
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vOilsDeliveries.OilsDeliveries.ElementAt(vRowIndex).Value.OperationDate.ToShortDateString
                        Case 3
                            vRow.Cells(vCellIndex).WidthF = 216
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vOilsDeliveries.OilsDeliveries.ElementAt(vRowIndex).Value.DeliveryPlace
                        Case 4
                            vRow.Cells(vCellIndex).WidthF = 186
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).TextAlignment = TextAlignment.TopCenter
                            vRow.Cells(vCellIndex).Text = FormatNumber(vOilsDeliveries.OilsDeliveries.ElementAt(vRowIndex).Value.Quantity, 1)
                        Case 5
                            vRow.Cells(vCellIndex).WidthF = 585.57
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vOilsDeliveries.OilsDeliveries.ElementAt(vRowIndex).Value.DelivererName
                    End Select


                Next vCellIndex

                vTableDeliveriesSurveys1.Rows.Add(vRow)

            Next vRowIndex

            'Fuels surveys
            For vRowIndex = 0 To vFuelsSurveys.FuelsSurveys.Count - 1
                ' Fuel surveys reuse the delivery layout and are marked "Survey" in the first
                ' cell.
                Dim vRow As New XRTableRow
                vRowsCount = vRowsCount + 1
                For vCellIndex = 0 To 5

                    vRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

                    Select Case vCellIndex
                        Case 0
                            vRow.Cells(vCellIndex).WidthF = 180
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = "Survey"
                        Case 1
                            vRow.Cells(vCellIndex).WidthF = 240
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vFuelsSurveys.FuelsSurveys.ElementAt(vRowIndex).Value.FuelName
                        Case 2
                            vRow.Cells(vCellIndex).WidthF = 186
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vFuelsSurveys.FuelsSurveys.ElementAt(vRowIndex).Value.OperationDate.ToShortDateString
                        Case 3
                            vRow.Cells(vCellIndex).WidthF = 216
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            ' Surveys fill the place and name columns from the survey object's
                            ' DeliveryPlace and DelivererName, in the same positions as
                            ' deliveries.
                            vRow.Cells(vCellIndex).Text = vFuelsSurveys.FuelsSurveys.ElementAt(vRowIndex).Value.DeliveryPlace
                        Case 4
                            vRow.Cells(vCellIndex).WidthF = 186
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).TextAlignment = TextAlignment.TopCenter
                            vRow.Cells(vCellIndex).Text = FormatNumber(vFuelsSurveys.FuelsSurveys.ElementAt(vRowIndex).Value.Quantity, 1)
                        Case 5
                            vRow.Cells(vCellIndex).WidthF = 585.57
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vFuelsSurveys.FuelsSurveys.ElementAt(vRowIndex).Value.DelivererName
                    End Select


                Next vCellIndex

                vTableDeliveriesSurveys1.Rows.Add(vRow)

            Next vRowIndex

            'Oils surveys
            For vRowIndex = 0 To vOilsSurveys.OilsSurveys.Count - 1
                ' Oil surveys are the last group added to the shared table. They use OilName and
                ' the same widths as the other three groups.
                Dim vRow As New XRTableRow
                vRowsCount = vRowsCount + 1
                For vCellIndex = 0 To 5

                    vRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

                    Select Case vCellIndex
                        Case 0
                            vRow.Cells(vCellIndex).WidthF = 180
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = "Survey"
                        Case 1
                            vRow.Cells(vCellIndex).WidthF = 240
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vOilsSurveys.OilsSurveys.ElementAt(vRowIndex).Value.OilName
                        Case 2
                            vRow.Cells(vCellIndex).WidthF = 186
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vOilsSurveys.OilsSurveys.ElementAt(vRowIndex).Value.OperationDate.ToShortDateString
                        Case 3
                            vRow.Cells(vCellIndex).WidthF = 216
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vOilsSurveys.OilsSurveys.ElementAt(vRowIndex).Value.DeliveryPlace
                        Case 4
                            vRow.Cells(vCellIndex).WidthF = 186
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).TextAlignment = TextAlignment.TopCenter
                            vRow.Cells(vCellIndex).Text = FormatNumber(vOilsSurveys.OilsSurveys.ElementAt(vRowIndex).Value.Quantity, 1)
                        Case 5
                            vRow.Cells(vCellIndex).WidthF = 585.57
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vOilsSurveys.OilsSurveys.ElementAt(vRowIndex).Value.DelivererName
                    End Select


                Next vCellIndex

                vTableDeliveriesSurveys1.Rows.Add(vRow)

            Next vRowIndex

            'Stoppages
            Dim vTableStoppages As XRTable = TryCast(Me.Bands("Detail").Controls("tabStoppages"), XRTable)
            ' The counters are reset before filling the second table. The left padding is set to 5
            ' again for the stoppage cells, the same value used above.
            vRowIndex = 0
            vRowsCount = 0
            vCellIndex = 0
            vPaddingInfo.Left = 5

            ' Each stoppage gets one five-cell row in the separate stoppages table, in collection
            ' order. If that table is not found, the first Rows.Add throws, and the cargo
            ' subreports below are then left unfilled.
            For vRowIndex = 0 To vDRStoppages.DRStoppages.Count - 1
                Dim vRow As New XRTableRow
                vRowsCount = vRowsCount + 1
                For vCellIndex = 0 To 4

                    vRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

                    Select Case vCellIndex
                        Case 0
                            ' Stoppage widths are 306, 226, 200, 200 and 1773, totalling 2705. The
                            ' cells hold the kind, the short date, the from and to hour texts
                            ' (both centred), and the comments.
                            vRow.Cells(vCellIndex).WidthF = 306
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vDRStoppages.DRStoppages.ElementAt(vRowIndex).Value.StoppageKind
                        Case 1
                            vRow.Cells(vCellIndex).WidthF = 226
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vDRStoppages.DRStoppages.ElementAt(vRowIndex).Value.StoppageDate.ToShortDateString
                        Case 2
                            vRow.Cells(vCellIndex).WidthF = 200
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).TextAlignment = TextAlignment.TopCenter
                            ' The hour texts are shown as stored, with no formatting.
                            vRow.Cells(vCellIndex).Text = vDRStoppages.DRStoppages.ElementAt(vRowIndex).Value.HourFrom
                        Case 3
                            vRow.Cells(vCellIndex).WidthF = 200
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).TextAlignment = TextAlignment.TopCenter
                            vRow.Cells(vCellIndex).Text = vDRStoppages.DRStoppages.ElementAt(vRowIndex).Value.HourTo
                        Case 4
                            vRow.Cells(vCellIndex).WidthF = 1773
                            vRow.Cells(vCellIndex).Padding = vPaddingInfo
                            vRow.Cells(vCellIndex).Text = vDRStoppages.DRStoppages.ElementAt(vRowIndex).Value.Comments
                    End Select


                Next vCellIndex

                ' The stoppage row is appended only after all five of its cells are set.
                vTableStoppages.Rows.Add(vRow)

            Next vRowIndex

            'Cargo table headers

            'Loaded cargo table header
            Me.subreportLoadedCargo.ReportSource.Bands("Detail").Controls("detlblTableHeader").Text = "Cargo loaded"

            'Discharged cargo table header
            Me.subreportDischargedCargo.ReportSource.Bands("Detail").Controls("detlblTableHeader").Text = "Cargo discharged"

            'Get cargo units
            If vDutyFree.OperatingReportItemsExport.Count > 0 Then vSortedLOT = vDutyFree.OperatingReportItemsExport.ElementAt(0).Value.CargosCollection
            ' Each header source is the cargo collection of the first item only, taken by
            ' reference: export for the loaded table and import for the discharged table. When a
            ' side has no items, its list stays the empty one created at the start.
            If vDutyFree.OperatingReportItemsImport.Count > 0 Then vSortedLAT = vDutyFree.OperatingReportItemsImport.ElementAt(0).Value.CargosCollection

            'Fill LAT table on Subreport loaded cargo
            Dim vXTableLocalAT As XRTable = TryCast(Me.subreportLoadedCargo.ReportSource.Bands("Detail").Controls("dettabHeaderMain"), XRTable)

            ' Header fill for the loaded table. Only the first 13 units are considered, to match
            ' the 13 cargo cells of a row. A unit whose IsZeroQuantitySum is true is skipped and
            ' later units move left. For example, with units at positions 0, 1 and 2 where
            ' position 1 is zero, position 0 goes to header cells 3 and 5 and position 2 goes to
            ' cells 4 and 6.
            vCargoUnitIndexToPrint = -1
            For K = 0 To vSortedLOT.Count - 1
                If K < 13 Then
                    If Not vSortedLOT.ElementAt(K).Value.IsZeroQuantitySum Then
                        vCargoUnitIndexToPrint = vCargoUnitIndexToPrint + 1
                        ' Header row 1 puts unit keys starting at cell 3, and header row 2 puts
                        ' units of measure starting at cell 5. Rows 1 and 2 of the designer table
                        ' must have enough cells for the printed units, or the cast or the index
                        ' throws.
                        DirectCast(vXTableLocalAT.Rows(1).Cells(vCargoUnitIndexToPrint + 3), XRTableCell).Text = vSortedLOT.ElementAt(K).Key
                        DirectCast(vXTableLocalAT.Rows(2).Cells(vCargoUnitIndexToPrint + 5), XRTableCell).Text = vSortedLOT.ElementAt(K).Value.Unit
                    End If
                End If
            Next

            'Loop thru Report items (ports)
            For I = 0 To vDutyFree.OperatingReportItemsExport.Count - 1

                ' One data row per export item (port) is built and then appended under the header
                ' rows.
                Dim vRow As New DevExpress.XtraReports.UI.XRTableRow()

                ' Each row has 18 cells. Cell 0 is the port, cells 1 and 2 are the dates, cells 3
                ' and 4 are the number range, and cells 5 to 17 are the 13 cargo slots. Widths
                ' total 196 + 2×147 + 2×145 + 13×147 = 2691.
                For J = 0 To 17
                    vRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

                    Select Case J
                        Case 0
                            vRow.Cells(J).WidthF = 196
                            CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.PortName
                        Case 1
                            vRow.Cells(J).WidthF = 147
                            CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.DateFrom.ToShortDateString
                        Case 2
                            vRow.Cells(J).WidthF = 147
                            CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.DateTo.ToShortDateString
                        Case 3
                            vRow.Cells(J).WidthF = 145
                            ' The range columns test three From/To pairs in turn: DRNumber,
                            ' OwnerVN, then ChartererVN. A pair is used only when both of its ends
                            ' are non-empty, and a later qualifying pair overwrites an earlier
                            ' one. For example, if both DRNumber and ChartererVN pairs are filled,
                            ' the ChartererVN values show.
                            If vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.DRNumberFrom <> "" And vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.DRNumberTo <> "" Then
                                CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.DRNumberFrom
                            End If
                            If vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.OwnerVNFrom <> "" And vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.OwnerVNTo <> "" Then
                                CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.OwnerVNFrom
                            End If
                            If vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.ChartererVNFrom <> "" And vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.ChartererVNTo <> "" Then
                                CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.ChartererVNFrom
                            End If
                        Case 4
                            vRow.Cells(J).WidthF = 145
                            ' The To cell repeats the same three tests in the same order as the
                            ' From cell. This keeps the pair shown in cells 3 and 4 always from
                            ' the same source.
                            If vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.DRNumberFrom <> "" And vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.DRNumberTo <> "" Then
                                CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.DRNumberTo
                            End If
                            If vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.OwnerVNFrom <> "" And vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.OwnerVNTo <> "" Then
                                CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.OwnerVNTo
                            End If
                            If vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.ChartererVNFrom <> "" And vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.ChartererVNTo <> "" Then
                                CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.ChartererVNTo
                            End If

                        ' The cargo slots get only their width here. Their text is set in the loop
                        ' below, once the row has all 18 cells.
                        Case Else

                            vRow.Cells(J).WidthF = 147

                    End Select

                Next

                'Add cargo units qty numbers for LAT table
                vCargoUnitIndexToPrint = -1
                ' The row's quantities are compacted the same way as the header, but from this
                ' port's own collection, capped at 13 units with zero-sum units skipped. A
                ' quantity lines up under its header only when this collection skips the same
                ' positions as the first item's collection used for the header.
                For K = 0 To vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.CargosCollection.Count - 1
                    If K < 13 Then
                        If Not vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.CargosCollection.ElementAt(K).Value.IsZeroQuantitySum Then
                            vCargoUnitIndexToPrint = vCargoUnitIndexToPrint + 1
                            ' Quantities use Quantity.ToString, with no rounding or digit
                            ' grouping, unlike the fuel and oil cells.
                            DirectCast(vRow.Cells(vCargoUnitIndexToPrint + 5), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsExport.ElementAt(I).Value.CargosCollection.ElementAt(K).Value.Quantity.ToString
                        End If
                    End If
                Next

                ' The port row is appended after the designer header rows and after earlier port
                ' rows, so rows follow the order of the export items.
                vXTableLocalAT.Rows.Add(vRow)


            Next

            'Add summary row
            Dim vRowSummary As New DevExpress.XtraReports.UI.XRTableRow()
            ' The summary row gets a name, set the same way for both cargo tables.
            vRowSummary.Name = "rowSummary"
            ' This reset is needed because the per-port loop left the counter at its last value.
            vCargoUnitIndexToPrint = -1
            For J = 0 To 17

                vRowSummary.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                ' Every summary cell, including the empty ones, is set to bold Arial 7 with a new
                ' Font object per cell.
                vRowSummary.Cells(J).Font = New System.Drawing.Font("Arial", 7, FontStyle.Bold)

                Select Case J
                    Case 0
                        vRowSummary.Cells(J).WidthF = 196
                        CType(vRowSummary.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = "Summary"
                    Case 1
                        vRowSummary.Cells(J).WidthF = 147
                    Case 2
                        vRowSummary.Cells(J).WidthF = 147
                    Case 3
                        vRowSummary.Cells(J).WidthF = 145
                    Case 4
                        vRowSummary.Cells(J).WidthF = 145
                    Case Else

                        vRowSummary.Cells(J).WidthF = 147

                        ' The column total starts at zero for each cargo slot J and is built from
                        ' scratch.
                        Dim vCargoUnitTotal As Single = 0
                        Dim vCargoUnitFound As Boolean = False

                        ' Any exception inside this column is swallowed. The column's summary cell
                        ' stays blank and the remaining columns and the rest of the report still
                        ' get filled.
                        Try
                            For K = 0 To vDutyFree.OperatingReportItemsExport.Count - 1
                                ' J runs 5 to 17, so J - 5 picks cargo units 0 to 12 by position
                                ' in each port's collection. A port with fewer than J - 4 units
                                ' adds nothing to this column.
                                If vDutyFree.OperatingReportItemsExport.ElementAt(K).Value.CargosCollection.Count > J - 5 AndAlso Not vDutyFree.OperatingReportItemsExport.ElementAt(K).Value.CargosCollection.ElementAt(J - 5).Value.IsZeroQuantitySum Then
                                    vCargoUnitTotal = vCargoUnitTotal + vDutyFree.OperatingReportItemsExport.ElementAt(K).Value.CargosCollection.ElementAt(J - 5).Value.Quantity
                                    vCargoUnitFound = True
                                End If
                            Next K

                            ' A total is printed only if at least one port had a non-zero unit at
                            ' that position, and totals are compacted like the data rows. For
                            ' example, with two ports whose position 0 quantities are 100 and 50,
                            ' cell 5 shows "150". If position 1 is zero-sum for both ports, it is
                            ' skipped, and position 2's total goes to cell 6.
                            If vCargoUnitFound Then
                                vCargoUnitIndexToPrint = vCargoUnitIndexToPrint + 1
                                ' The total is a Single printed with ToString, so sums of
                                ' fractional quantities can show float rounding digits.
                                DirectCast(vRowSummary.Cells(vCargoUnitIndexToPrint + 5), DevExpress.XtraReports.UI.XRTableCell).Text = vCargoUnitTotal.ToString
                            End If
                        Catch ex As Exception
                        End Try
                End Select

            Next

            ' The summary row is added last, after every port row of the loaded table.
            vXTableLocalAT.Rows.Add(vRowSummary)


            'Discharged
            Dim vXTableLocalLT As XRTable = TryCast(Me.subreportDischargedCargo.ReportSource.Bands("Detail").Controls("dettabHeaderMain"), XRTable)

            ' The discharged table mirrors the loaded one. Its header comes from the first import
            ' item's collection, with the same 13-unit cap, zero-sum skipping and +3/+5 offsets.
            vCargoUnitIndexToPrint = -1
            For K = 0 To vSortedLAT.Count - 1
                If K < 13 Then
                    If Not vSortedLAT.ElementAt(K).Value.IsZeroQuantitySum Then
                        vCargoUnitIndexToPrint = vCargoUnitIndexToPrint + 1
                        DirectCast(vXTableLocalLT.Rows(1).Cells(vCargoUnitIndexToPrint + 3), XRTableCell).Text = vSortedLAT.ElementAt(K).Key
                        DirectCast(vXTableLocalLT.Rows(2).Cells(vCargoUnitIndexToPrint + 5), XRTableCell).Text = vSortedLAT.ElementAt(K).Value.Unit
                    End If
                End If
            Next

            'Loop thru Report items (ports)
            For I = 0 To vDutyFree.OperatingReportItemsImport.Count - 1

                ' One row per import item, with the same 18-cell layout and widths as the loaded
                ' table.
                Dim vRow As New DevExpress.XtraReports.UI.XRTableRow()

                For J = 0 To 17
                    vRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

                    Select Case J
                        Case 0
                            vRow.Cells(J).WidthF = 196
                            CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.PortName
                        Case 1
                            vRow.Cells(J).WidthF = 147
                            CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.DateFrom.ToShortDateString
                        Case 2
                            vRow.Cells(J).WidthF = 147
                            CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.DateTo.ToShortDateString
                        Case 3
                            vRow.Cells(J).WidthF = 145
                            ' Same range rule as the loaded table: among the DRNumber, OwnerVN and
                            ' ChartererVN pairs with both ends non-empty, the last one wins.
                            If vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.DRNumberFrom <> "" And vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.DRNumberTo <> "" Then
                                CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.DRNumberFrom
                            End If
                            If vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.OwnerVNFrom <> "" And vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.OwnerVNTo <> "" Then
                                CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.OwnerVNFrom
                            End If
                            If vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.ChartererVNFrom <> "" And vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.ChartererVNTo <> "" Then
                                CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.ChartererVNFrom
                            End If
                        Case 4
                            vRow.Cells(J).WidthF = 145
                            If vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.DRNumberFrom <> "" And vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.DRNumberTo <> "" Then
                                CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.DRNumberTo
                            End If
                            If vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.OwnerVNFrom <> "" And vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.OwnerVNTo <> "" Then
                                CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.OwnerVNTo
                            End If
                            If vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.ChartererVNFrom <> "" And vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.ChartererVNTo <> "" Then
                                CType(vRow.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.ChartererVNTo
                            End If
                        Case Else

                            vRow.Cells(J).WidthF = 147

                    End Select

                Next

                'Add cargo units qty numbers for LT table
                vCargoUnitIndexToPrint = -1
                ' Quantities are compacted per port exactly as in the loaded table, printed with
                ' ToString and written from cell 5 onward.
                For K = 0 To vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.CargosCollection.Count - 1
                    If K < 13 Then
                        If Not vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.CargosCollection.ElementAt(K).Value.IsZeroQuantitySum Then
                            vCargoUnitIndexToPrint = vCargoUnitIndexToPrint + 1
                            DirectCast(vRow.Cells(vCargoUnitIndexToPrint + 5), DevExpress.XtraReports.UI.XRTableCell).Text = vDutyFree.OperatingReportItemsImport.ElementAt(I).Value.CargosCollection.ElementAt(K).Value.Quantity.ToString
                        End If
                    End If
                Next


                ' Import rows are appended in collection order under the discharged table's header
                ' rows.
                vXTableLocalLT.Rows.Add(vRow)


            Next

            'Add summary row
            Dim vRowSummaryD As New DevExpress.XtraReports.UI.XRTableRow()
            ' The discharged summary row is built like the loaded one.
            vRowSummaryD.Name = "rowSummary"
            vCargoUnitIndexToPrint = -1
            For J = 0 To 17

                vRowSummaryD.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                vRowSummaryD.Cells(J).Font = New System.Drawing.Font("Arial", 7, FontStyle.Bold)

                Select Case J
                    Case 0
                        vRowSummaryD.Cells(J).WidthF = 196
                        CType(vRowSummaryD.Cells(J), DevExpress.XtraReports.UI.XRTableCell).Text = "Summary"
                    Case 1
                        vRowSummaryD.Cells(J).WidthF = 147
                    Case 2
                        vRowSummaryD.Cells(J).WidthF = 147
                    Case 3
                        vRowSummaryD.Cells(J).WidthF = 145
                    Case 4
                        vRowSummaryD.Cells(J).WidthF = 145
                    Case Else

                        ' For each slot J from 5 to 17, quantities are summed across all import
                        ' items at unit position J - 5. Ports whose unit at that position is
                        ' zero-sum are left out.
                        vRowSummaryD.Cells(J).WidthF = 147

                        Dim vCargoUnitTotal As Single = 0
                        Dim vCargoUnitFound As Boolean = False

                        'Add cargo units qty numbers for LT table
                        Try
                            For K = 0 To vDutyFree.OperatingReportItemsImport.Count - 1
                                ' J runs 5 to 17, so J - 5 picks cargo units 0 to 12 by position.
                                ' A port with fewer than J - 4 units adds nothing to this
                                ' column.
                                If vDutyFree.OperatingReportItemsImport.ElementAt(K).Value.CargosCollection.Count > J - 5 AndAlso Not vDutyFree.OperatingReportItemsImport.ElementAt(K).Value.CargosCollection.ElementAt(J - 5).Value.IsZeroQuantitySum Then
                                    vCargoUnitTotal = vCargoUnitTotal + vDutyFree.OperatingReportItemsImport.ElementAt(K).Value.CargosCollection.ElementAt(J - 5).Value.Quantity
                                    vCargoUnitFound = True
                                End If
                            Next K

                            ' Printed totals are compacted the same way as the loaded summary, so
                            ' a position with no non-zero quantity in any port leaves no gap.
                            If vCargoUnitFound Then
                                vCargoUnitIndexToPrint = vCargoUnitIndexToPrint + 1
                                DirectCast(vRowSummaryD.Cells(vCargoUnitIndexToPrint + 5), DevExpress.XtraReports.UI.XRTableCell).Text = vCargoUnitTotal.ToString
                            End If
                        Catch ex As Exception

                        End Try

                End Select

            Next

            ' Appended last, after all import rows.
            vXTableLocalLT.Rows.Add(vRowSummaryD)

            ' The generating user's signature goes into the bottom-margin label. It is set only
            ' when every step above succeeded, since any earlier exception skips this line.
            bmarglblGeneratedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature

        Catch ex As Exception
            ' The message names the constructor as its caption and adds the exception text. After
            ' it is dismissed, New returns normally, so the caller receives a report filled only
            ' up to the failing step.
            XtraMessageBox.Show("Unable to generate port report" & vbLf & ex.Message.ToString, "repPortReport_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

#End Region

End Class
