Partial Class repCalendarDetails
    Inherits DevExpress.XtraReports.UI.XtraReport

    Public Sub New(ByRef nVessel As clsVessel, ByRef nCalendarItem As clsDRCalendarItem)
        MyBase.New()
        InitializeComponent()

        'Operating report for ports
        Dim lstHarbour As New List(Of String)
        Dim lstCurOcc As New List(Of String)
        lstHarbour.Add(nCalendarItem.PortName)
        lstCurOcc.Add(nCalendarItem.PortName)
        Dim oprGeneral As New clsOperatingReport(lstHarbour, lstCurOcc, nCalendarItem.DateBegin, nCalendarItem.DateEnd, "A", "", "", "", "", "", "", False, nVessel.DatabaseConnectionString)

        'Variables declararion
        Dim drFuelsTotals As clsDRFuelsTotals
        Dim drOilsTotals As clsDROilsTotals
        Dim drFuelsDeliveries As clsDRFuelsDeliveries
        Dim drFuelsSurveys As clsDRFuelsSurveys
        Dim drOilsDeliveries As clsDROilsDeliveries
        Dim drOilsSurveys As clsDROilsSurveys
        Dim drStoppages As clsDRStoppages
        Dim sortlstCargoExport As New SortedList(Of String, clsDRCargoUnitQuantity)()
        Dim sortlstCargoImport As New SortedList(Of String, clsDRCargoUnitQuantity)()
        Dim tol As Integer = -1


        'Creating the reports
        With nCalendarItem
            drFuelsTotals = New clsDRFuelsTotals(.DateHourBegin, .DateHourEnd, nVessel.DatabaseConnectionString)
            drOilsTotals = New clsDROilsTotals(.DateHourBegin, .DateHourEnd, nVessel.DatabaseConnectionString)
            drFuelsDeliveries = New clsDRFuelsDeliveries(.DateHourBegin, .DateHourEnd, nVessel.DatabaseConnectionString)
            drFuelsSurveys = New clsDRFuelsSurveys(.DateHourBegin, .DateHourEnd, nVessel.DatabaseConnectionString)
            drOilsDeliveries = New clsDROilsDeliveries(.DateHourBegin, .DateHourEnd, nVessel.DatabaseConnectionString)
            drOilsSurveys = New clsDROilsSurveys(.DateHourBegin, .DateHourEnd, nVessel.DatabaseConnectionString)
            drStoppages = New clsDRStoppages(.DateHourBegin, .DateHourEnd, nVessel.DatabaseConnectionString)
        End With


        'Assigning field values
        Try
            detcellDateReport.Text = nCalendarItem.DateBegin.ToShortDateString & vbLf & nCalendarItem.DateEnd.ToShortDateString
            detcelYearMonth.Text = nCalendarItem.YearMonth
            detcelDateBerthed.Text = nCalendarItem.DateBegin.ToShortDateString & " " & nCalendarItem.HourBerthed & " " & nCalendarItem.HourBerthedTimeType
            detcelDateUnberthed.Text = nCalendarItem.DateEnd.ToShortDateString & " " & nCalendarItem.HourUnberthed & " " & nCalendarItem.HourUnberthedTimeType
            detcelMasterName.Text = nCalendarItem.MasterName
            detcelCEName.Text = nCalendarItem.CEName
            detcelCOName.Text = nCalendarItem.COName
            detcelPortName.Text = nCalendarItem.PortName
            detcelVoyageNo.Text = nCalendarItem.VoyageNumber
            detcelStatus.Text = nCalendarItem.Status
            detcellDistance.Text = FormatNumber(nCalendarItem.DistanceGone, 1)
            detcelDiscComm.Text = nCalendarItem.DischCommDate & " " & nCalendarItem.DischCommHour & " " & nCalendarItem.DischCommHourTimeType
            detcelDiscComp.Text = nCalendarItem.DischCompDate & " " & nCalendarItem.DischCompHour & " " & nCalendarItem.DischCompHourTimeType
            detcelDischarged.Text = nCalendarItem.CargoDischarged
            detcelLoadComm.Text = nCalendarItem.LoadCommDate & " " & nCalendarItem.LoadCommHour & " " & nCalendarItem.LoadCommHourTimeType
            detcelLoadComp.Text = nCalendarItem.LoadCompDate & " " & nCalendarItem.LoadCompHour & " " & nCalendarItem.LoadCompHourTimeType
            detcelLoaded.Text = nCalendarItem.CargoLoaded
            detcelDraftFWDArr.Text = FormatNumber(nCalendarItem.DraftFWDArr, 2)
            detcelDraftAFTArr.Text = FormatNumber(nCalendarItem.DraftAFTArr, 2)
            detcelDraftFWDDep.Text = FormatNumber(nCalendarItem.DraftFWDDep, 2)
            detcelDraftAFTDep.Text = FormatNumber(nCalendarItem.DraftAFTDep, 2)
            detcelFWArr.Text = FormatNumber(nCalendarItem.FWOnBoardArr, 1)
            detcelFWDep.Text = FormatNumber(nCalendarItem.FWOnBoardDep, 1)
            detcelGarbageDischarged.Text = FormatNumber(nCalendarItem.GarbageDischarged, 1)
            detcelFWSupplied.Text = FormatNumber(nCalendarItem.FWSupplied, 1)
            detcelFreeDWT.Text = FormatNumber(nCalendarItem.FreeDWT, 1)
            detcelFreeVolume.Text = FormatNumber(nCalendarItem.FreeVolume, 0)

            'fuels final and initial quantity
            Dim tolFuels As Integer = 0
            For tolFuels = 0 To drFuelsTotals.FuelsReports.Count - 1
                Select Case tolFuels
                    Case 0
                        detcelF1ArrCaption.Text = drFuelsTotals.FuelsReports.ElementAt(tolFuels).Key
                        detcelF1Arr.Text = FormatNumber(drFuelsTotals.FuelsReports.ElementAt(tolFuels).Value.QuantityInitial, 1)
                        detcelF1DepCaption.Text = drFuelsTotals.FuelsReports.ElementAt(tolFuels).Key
                        detcelF1Dep.Text = FormatNumber(drFuelsTotals.FuelsReports.ElementAt(tolFuels).Value.QuantityFinal, 1)
                    Case 1
                        detcelF2ArrCaption.Text = drFuelsTotals.FuelsReports.ElementAt(tolFuels).Key
                        detcelF2Arr.Text = FormatNumber(drFuelsTotals.FuelsReports.ElementAt(tolFuels).Value.QuantityInitial, 1)
                        detcelF2DepCaption.Text = drFuelsTotals.FuelsReports.ElementAt(tolFuels).Key
                        detcelF2Dep.Text = FormatNumber(drFuelsTotals.FuelsReports.ElementAt(tolFuels).Value.QuantityFinal, 1)
                    Case 2
                        detcelF3ArrCaption.Text = drFuelsTotals.FuelsReports.ElementAt(tolFuels).Key
                        detcelF3Arr.Text = FormatNumber(drFuelsTotals.FuelsReports.ElementAt(tolFuels).Value.QuantityInitial, 1)
                        detcelF3DepCaption.Text = drFuelsTotals.FuelsReports.ElementAt(tolFuels).Key
                        detcelF3Dep.Text = FormatNumber(drFuelsTotals.FuelsReports.ElementAt(tolFuels).Value.QuantityFinal, 1)
                    Case 3
                        detcelF4ArrCaption.Text = drFuelsTotals.FuelsReports.ElementAt(tolFuels).Key
                        detcelF4Arr.Text = FormatNumber(drFuelsTotals.FuelsReports.ElementAt(tolFuels).Value.QuantityInitial, 1)
                        detcelF4DepCaption.Text = drFuelsTotals.FuelsReports.ElementAt(tolFuels).Key
                        detcelF4Dep.Text = FormatNumber(drFuelsTotals.FuelsReports.ElementAt(tolFuels).Value.QuantityFinal, 1)
                    Case 4
                        detcelF5ArrCaption.Text = drFuelsTotals.FuelsReports.ElementAt(tolFuels).Key
                        detcelF5Arr.Text = FormatNumber(drFuelsTotals.FuelsReports.ElementAt(tolFuels).Value.QuantityInitial, 1)
                        detcelF5DepCaption.Text = drFuelsTotals.FuelsReports.ElementAt(tolFuels).Key
                        detcelF5Dep.Text = FormatNumber(drFuelsTotals.FuelsReports.ElementAt(tolFuels).Value.QuantityFinal, 1)
                    Case 5
                        detcelF6ArrCaption.Text = drFuelsTotals.FuelsReports.ElementAt(tolFuels).Key
                        detcelF6Arr.Text = FormatNumber(drFuelsTotals.FuelsReports.ElementAt(tolFuels).Value.QuantityInitial, 1)
                        detcelF6DepCaption.Text = drFuelsTotals.FuelsReports.ElementAt(tolFuels).Key
                        detcelF6Dep.Text = FormatNumber(drFuelsTotals.FuelsReports.ElementAt(tolFuels).Value.QuantityFinal, 1)
                    Case 6
                        detcelF7ArrCaption.Text = drFuelsTotals.FuelsReports.ElementAt(tolFuels).Key
                        detcelF7Arr.Text = FormatNumber(drFuelsTotals.FuelsReports.ElementAt(tolFuels).Value.QuantityInitial, 1)
                        detcelF7DepCaption.Text = drFuelsTotals.FuelsReports.ElementAt(tolFuels).Key
                        detcelF7Dep.Text = FormatNumber(drFuelsTotals.FuelsReports.ElementAt(tolFuels).Value.QuantityFinal, 1)
                End Select
            Next

            'oils final and initial quantity
            Dim totOilsInit As Single = 0
            Dim totOilsFinal As Single = 0
            For tolFuels = 0 To drOilsTotals.OilsReports.Count - 1
                totOilsInit = totOilsInit + drOilsTotals.OilsReports.ElementAt(tolFuels).Value.QuantityInitial
                totOilsFinal = totOilsFinal + drOilsTotals.OilsReports.ElementAt(tolFuels).Value.QuantityFinal
            Next
            detcelOilsArrTotal.Text = FormatNumber(totOilsInit, 1)
            detcelOilsDepTotal.Text = FormatNumber(totOilsFinal, 1)

            'Comments
            detcelCommentsGeneral.Text = nCalendarItem.CommentsGEN
            detcelCommentsMaster.Text = nCalendarItem.CommentsMA
            detcelCommentsCO.Text = nCalendarItem.CommentsCO
            detcelCommentsCE.Text = nCalendarItem.CommentsCE

            'Table construction
            Dim tabDeliveriesSurveys As DevExpress.XtraReports.UI.XRTable = TryCast(Me.Bands("Detail").Controls("tabDeliveriesSurveys"), DevExpress.XtraReports.UI.XRTable)
            Dim intj As Integer = 0
            Dim intCellCounter As Integer = 0
            Dim intRowID As Integer = 0

            Dim objPadding As DevExpress.XtraPrinting.PaddingInfo
            objPadding.Left = 5

            For intj = 0 To drFuelsDeliveries.FuelsDeliveries.Count - 1
                Dim rowNew As New DevExpress.XtraReports.UI.XRTableRow()
                intCellCounter += 1
                For intRowID = 0 To 5
                    rowNew.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell())
                    Select Case intRowID
                        Case 0 'type
                            rowNew.Cells(intRowID).WidthF = 180
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = "Delivery"
                        Case 1 'name
                            rowNew.Cells(intRowID).WidthF = 240
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drFuelsDeliveries.FuelsDeliveries.ElementAt(intj).Value.FuelName
                        Case 2 'opdate
                            rowNew.Cells(intRowID).WidthF = 186
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drFuelsDeliveries.FuelsDeliveries.ElementAt(intj).Value.OperationDate.ToShortDateString
                        Case 3 'opplace
                            rowNew.Cells(intRowID).WidthF = 216
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drFuelsDeliveries.FuelsDeliveries.ElementAt(intj).Value.DeliveryPlace
                        Case 4 'qty
                            rowNew.Cells(intRowID).WidthF = 186
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            rowNew.Cells(intRowID).Text = FormatNumber(drFuelsDeliveries.FuelsDeliveries.ElementAt(intj).Value.Quantity, 1)
                        Case 5 'opname
                            rowNew.Cells(intRowID).WidthF = 585.57
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drFuelsDeliveries.FuelsDeliveries.ElementAt(intj).Value.DelivererName
                    End Select
                Next
                tabDeliveriesSurveys.Rows.Add(rowNew)
            Next

            For intj = 0 To drOilsDeliveries.OilsDeliveries.Count - 1
                Dim rowNew As New DevExpress.XtraReports.UI.XRTableRow()
                intCellCounter += 1
                For intRowID = 0 To 5
                    rowNew.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell())
                    Select Case intRowID
                        Case 0 'type
                            rowNew.Cells(intRowID).WidthF = 180
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = "Delivery"
                        Case 1 'name
                            rowNew.Cells(intRowID).WidthF = 240
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drOilsDeliveries.OilsDeliveries.ElementAt(intj).Value.OilName
                        Case 2 'opdate
                            rowNew.Cells(intRowID).WidthF = 186
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drOilsDeliveries.OilsDeliveries.ElementAt(intj).Value.OperationDate.ToShortDateString
                        Case 3 'opplace
                            rowNew.Cells(intRowID).WidthF = 216
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drOilsDeliveries.OilsDeliveries.ElementAt(intj).Value.DeliveryPlace
                        Case 4 'qty
                            rowNew.Cells(intRowID).WidthF = 186
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            rowNew.Cells(intRowID).Text = FormatNumber(drOilsDeliveries.OilsDeliveries.ElementAt(intj).Value.Quantity, 1)
                        Case 5 'opname
                            rowNew.Cells(intRowID).WidthF = 585.57
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drOilsDeliveries.OilsDeliveries.ElementAt(intj).Value.DelivererName
                    End Select
                Next
                tabDeliveriesSurveys.Rows.Add(rowNew)
            Next

            For intj = 0 To drFuelsSurveys.FuelsSurveys.Count - 1
                Dim rowNew As New DevExpress.XtraReports.UI.XRTableRow()
                intCellCounter += 1
                For intRowID = 0 To 5
                    rowNew.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell())
                    Select Case intRowID
                        Case 0 'type
                            rowNew.Cells(intRowID).WidthF = 180
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = "Survey"
                        Case 1 'name
                            rowNew.Cells(intRowID).WidthF = 240
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drFuelsSurveys.FuelsSurveys.ElementAt(intj).Value.FuelName
                        Case 2 'opdate
                            rowNew.Cells(intRowID).WidthF = 186
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drFuelsSurveys.FuelsSurveys.ElementAt(intj).Value.OperationDate.ToShortDateString
                        Case 3 'opplace
                            rowNew.Cells(intRowID).WidthF = 216
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drFuelsSurveys.FuelsSurveys.ElementAt(intj).Value.DeliveryPlace
                        Case 4 'qty
                            rowNew.Cells(intRowID).WidthF = 186
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            rowNew.Cells(intRowID).Text = FormatNumber(drFuelsSurveys.FuelsSurveys.ElementAt(intj).Value.Quantity, 1)
                        Case 5 'opname
                            rowNew.Cells(intRowID).WidthF = 585.57
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drFuelsSurveys.FuelsSurveys.ElementAt(intj).Value.DelivererName
                    End Select
                Next
                tabDeliveriesSurveys.Rows.Add(rowNew)
            Next

            For intj = 0 To drOilsSurveys.OilsSurveys.Count - 1
                Dim rowNew As New DevExpress.XtraReports.UI.XRTableRow()
                intCellCounter += 1
                For intRowID = 0 To 5
                    rowNew.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell())
                    Select Case intRowID
                        Case 0 'type
                            rowNew.Cells(intRowID).WidthF = 180
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = "Survey"
                        Case 1 'name
                            rowNew.Cells(intRowID).WidthF = 240
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drOilsSurveys.OilsSurveys.ElementAt(intj).Value.OilName
                        Case 2 'opdate
                            rowNew.Cells(intRowID).WidthF = 186
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drOilsSurveys.OilsSurveys.ElementAt(intj).Value.OperationDate.ToShortDateString
                        Case 3 'opplace
                            rowNew.Cells(intRowID).WidthF = 216
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drOilsSurveys.OilsSurveys.ElementAt(intj).Value.DeliveryPlace
                        Case 4 'qty
                            rowNew.Cells(intRowID).WidthF = 186
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            rowNew.Cells(intRowID).Text = FormatNumber(drOilsSurveys.OilsSurveys.ElementAt(intj).Value.Quantity, 1)
                        Case 5 'opname
                            rowNew.Cells(intRowID).WidthF = 585.57
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drOilsSurveys.OilsSurveys.ElementAt(intj).Value.DelivererName
                    End Select
                Next
                tabDeliveriesSurveys.Rows.Add(rowNew)
            Next


            'Table Stoppages
            Dim tabStoppages As DevExpress.XtraReports.UI.XRTable = TryCast(Me.Bands("Detail").Controls("tabStoppages"), DevExpress.XtraReports.UI.XRTable)
            intj = 0
            intCellCounter = 0
            intRowID = 0

            objPadding.Left = 5

            For intj = 0 To drStoppages.DRStoppages.Count - 1
                Dim rowNew As New DevExpress.XtraReports.UI.XRTableRow()
                intCellCounter += 1
                For intRowID = 0 To 4
                    rowNew.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell())
                    Select Case intRowID
                        Case 0 'type
                            rowNew.Cells(intRowID).WidthF = 306
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drStoppages.DRStoppages.ElementAt(intj).Value.StoppageKind
                        Case 1 'date
                            rowNew.Cells(intRowID).WidthF = 226
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drStoppages.DRStoppages.ElementAt(intj).Value.StoppageDate.ToShortDateString
                        Case 2 'hourfrom
                            rowNew.Cells(intRowID).WidthF = 200
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            rowNew.Cells(intRowID).Text = drStoppages.DRStoppages.ElementAt(intj).Value.HourFrom
                        Case 3 'hourTo
                            rowNew.Cells(intRowID).WidthF = 200
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            rowNew.Cells(intRowID).Text = drStoppages.DRStoppages.ElementAt(intj).Value.HourTo
                        Case 4 'name
                            rowNew.Cells(intRowID).WidthF = 1773
                            rowNew.Cells(intRowID).Padding = objPadding
                            rowNew.Cells(intRowID).Text = drStoppages.DRStoppages.ElementAt(intj).Value.Comments
                    End Select
                Next
                tabStoppages.Rows.Add(rowNew)
            Next

            'Cargo table
            Me.subreportLoadedCargo.ReportSource.Bands("Detail").Controls("detlblTableHeader").Text = "Cargo loaded"
            Me.subreportDischargedCargo.ReportSource.Bands("Detail").Controls("detlblTableHeader").Text = "Cargo discharged"


            'Fill Cargo units
            If oprGeneral.OperatingReportItemsExport.Count > 0 Then
                sortlstCargoExport = oprGeneral.OperatingReportItemsExport.ElementAt(0).Value.CargosCollection
            End If
            If oprGeneral.OperatingReportItemsImport.Count > 0 Then
                sortlstCargoImport = oprGeneral.OperatingReportItemsImport.ElementAt(0).Value.CargosCollection
            End If


            Dim tabLoadedCargoTable As DevExpress.XtraReports.UI.XRTable = TryCast(subreportLoadedCargo.ReportSource.Bands("Detail").Controls("dettabHeaderMain"), DevExpress.XtraReports.UI.XRTable)

            tol = -1
            For intj = 0 To sortlstCargoExport.Count - 1
                If intj < 13 Then
                    If Not sortlstCargoExport.ElementAt(intj).Value.IsZeroQuantitySum Then
                        tol = tol + 1
                        tabLoadedCargoTable.Rows(1).Cells(tol + 3).Text = sortlstCargoExport.ElementAt(intj).Key
                        tabLoadedCargoTable.Rows(2).Cells(tol + 5).Text = sortlstCargoExport.ElementAt(intj).Value.Unit
                    End If
                End If
            Next


            ' Add a row of data.
            ' To create a new row, create an XRTableRow object, populate it with cells, and add it to the table.
            For intj = 0 To oprGeneral.OperatingReportItemsExport.Count - 1
                Dim row As New DevExpress.XtraReports.UI.XRTableRow()
                For intRowID = 0 To 17
                    ' Create cells compatible with the controls displaying data.
                    Dim xrTableCell As New DevExpress.XtraReports.UI.XRTableCell
                    row.Cells.Add(xrTableCell)
                    Select Case intRowID
                        Case 0
                            row.Cells(intRowID).WidthF = 196
                            row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.PortName
                        Case 1
                            row.Cells(intRowID).WidthF = 147
                            row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.DateFrom.ToShortDateString
                        Case 2
                            row.Cells(intRowID).WidthF = 147
                            row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.DateTo.ToShortDateString
                        Case 3
                            row.Cells(intRowID).WidthF = 145
                            If oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.DRNumberFrom <> "" And oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.DRNumberTo <> "" Then
                                row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.DRNumberFrom
                            End If
                            If oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.OwnerVNFrom <> "" And oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.OwnerVNTo <> "" Then
                                row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.OwnerVNFrom
                            End If
                            If oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.ChartererVNFrom <> "" And oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.ChartererVNTo <> "" Then
                                row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.ChartererVNFrom
                            End If
                        Case 4
                            row.Cells(intRowID).WidthF = 145
                            If oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.DRNumberFrom <> "" And oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.DRNumberTo <> "" Then
                                row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.DRNumberTo
                            End If
                            If oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.OwnerVNFrom <> "" And oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.OwnerVNTo <> "" Then
                                row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.OwnerVNTo
                            End If
                            If oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.ChartererVNFrom <> "" And oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.ChartererVNTo <> "" Then
                                row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.ChartererVNTo
                            End If
                        Case Else
                            row.Cells(intRowID).WidthF = 147
                    End Select
                Next

                tol = -1
                For intRowID = 0 To oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.CargosCollection.Count - 1
                    If intRowID < 13 Then
                        If Not oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.CargosCollection.ElementAt(intRowID).Value.IsZeroQuantitySum Then
                            tol = tol + 1
                            row.Cells(tol + 5).Text = oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.CargosCollection.ElementAt(intRowID).Value.Quantity.ToString()
                        End If
                    End If
                Next
                tabLoadedCargoTable.Rows.Add(row)
            Next

            Dim rowSummary As New DevExpress.XtraReports.UI.XRTableRow()
            rowSummary.Name = "rowSummary"
            tol = -1
            For intRowID = 0 To 17
                ' Create cells compatible with the controls displaying data.
                Dim xrTableCell As New DevExpress.XtraReports.UI.XRTableCell

                rowSummary.Cells.Add(xrTableCell)
                rowSummary.Cells(intRowID).Font = New Font("Arial", 7, FontStyle.Bold)
                Select Case intRowID
                    Case 0
                        rowSummary.Cells(intRowID).WidthF = 196
                        rowSummary.Cells(intRowID).Text = "Summary"
                    Case 1
                        rowSummary.Cells(intRowID).WidthF = 147
                    Case 2
                        rowSummary.Cells(intRowID).WidthF = 147
                    Case 3
                        rowSummary.Cells(intRowID).WidthF = 145
                    Case 4
                        rowSummary.Cells(intRowID).WidthF = 145
                    Case Else
                        rowSummary.Cells(intRowID).WidthF = 147
                        Dim sum As Single = 0
                        Dim flag As Boolean = False
                        Try
                            For intj = 0 To oprGeneral.OperatingReportItemsExport.Count - 1
                                If oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.CargosCollection.Count > intRowID - 5 AndAlso Not oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.CargosCollection.ElementAt(intRowID - 5).Value.IsZeroQuantitySum Then
                                    sum = sum + oprGeneral.OperatingReportItemsExport.ElementAt(intj).Value.CargosCollection.ElementAt(intRowID - 5).Value.Quantity
                                    flag = True
                                End If
                            Next

                            If flag Then
                                tol = tol + 1
                                rowSummary.Cells(tol + 5).Text = sum.ToString()
                            End If
                        Catch ex As Exception

                        End Try
                End Select
            Next
            tabLoadedCargoTable.Rows.Add(rowSummary)


            'Fill Cargo units
            Dim tabDischargedCargoTable As DevExpress.XtraReports.UI.XRTable = TryCast(subreportDischargedCargo.ReportSource.Bands("Detail").Controls("dettabHeaderMain"), DevExpress.XtraReports.UI.XRTable)
            tol = -1
            For intj = 0 To sortlstCargoImport.Count - 1
                If intj < 13 Then
                    If Not sortlstCargoImport.ElementAt(intj).Value.IsZeroQuantitySum Then
                        tol = tol + 1
                        tabDischargedCargoTable.Rows(1).Cells(tol + 3).Text = sortlstCargoImport.ElementAt(intj).Key
                        tabDischargedCargoTable.Rows(2).Cells(tol + 5).Text = sortlstCargoImport.ElementAt(intj).Value.Unit
                    End If
                End If
            Next

            ' Add a row of data.
            ' To create a new row, create an XRTableRow object, populate it with cells, and add it to the table.
            For intj = 0 To oprGeneral.OperatingReportItemsImport.Count - 1
                Dim row As New DevExpress.XtraReports.UI.XRTableRow()
                For intRowID = 0 To 17
                    ' Create cells compatible with the controls displaying data.
                    Dim xrTableCell As New DevExpress.XtraReports.UI.XRTableCell
                    row.Cells.Add(xrTableCell)
                    Select Case intRowID
                        Case 0
                            row.Cells(intRowID).WidthF = 196
                            row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.PortName
                        Case 1
                            row.Cells(intRowID).WidthF = 147
                            row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.DateFrom.ToShortDateString
                        Case 2
                            row.Cells(intRowID).WidthF = 147
                            row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.DateTo.ToShortDateString
                        Case 3
                            row.Cells(intRowID).WidthF = 145
                            If oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.DRNumberFrom <> "" And oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.DRNumberTo <> "" Then
                                row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.DRNumberFrom
                            End If
                            If oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.OwnerVNFrom <> "" And oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.OwnerVNTo <> "" Then
                                row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.OwnerVNFrom
                            End If
                            If oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.ChartererVNFrom <> "" And oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.ChartererVNTo <> "" Then
                                row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.ChartererVNFrom
                            End If
                        Case 4
                            row.Cells(intRowID).WidthF = 145
                            If oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.DRNumberFrom <> "" And oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.DRNumberTo <> "" Then
                                row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.DRNumberTo
                            End If
                            If oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.OwnerVNFrom <> "" And oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.OwnerVNTo <> "" Then
                                row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.OwnerVNTo
                            End If
                            If oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.ChartererVNFrom <> "" And oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.ChartererVNTo <> "" Then
                                row.Cells(intRowID).Text = oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.ChartererVNTo
                            End If
                        Case Else
                            row.Cells(intRowID).WidthF = 147
                    End Select
                Next

                tol = -1
                For intRowID = 0 To oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.CargosCollection.Count - 1
                    If intRowID < 13 Then
                        If Not oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.CargosCollection.ElementAt(intRowID).Value.IsZeroQuantitySum Then
                            tol = tol + 1
                            row.Cells(tol + 5).Text = oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.CargosCollection.ElementAt(intRowID).Value.Quantity.ToString()
                        End If
                    End If
                Next
                tabDischargedCargoTable.Rows.Add(row)
            Next

            Dim rowSummary2 As New DevExpress.XtraReports.UI.XRTableRow()
            rowSummary2.Name = "rowSummary"
            tol = -1
            For intRowID = 0 To 17
                ' Create cells compatible with the controls displaying data.
                Dim xrTableCell As New DevExpress.XtraReports.UI.XRTableCell

                rowSummary2.Cells.Add(xrTableCell)
                rowSummary2.Cells(intRowID).Font = New Font("Arial", 7, FontStyle.Bold)
                Select Case intRowID
                    Case 0
                        rowSummary2.Cells(intRowID).WidthF = 196
                        rowSummary2.Cells(intRowID).Text = "Summary"
                    Case 1
                        rowSummary2.Cells(intRowID).WidthF = 147
                    Case 2
                        rowSummary2.Cells(intRowID).WidthF = 147
                    Case 3
                        rowSummary2.Cells(intRowID).WidthF = 145
                    Case 4
                        rowSummary2.Cells(intRowID).WidthF = 145
                    Case Else
                        rowSummary2.Cells(intRowID).WidthF = 147
                        Dim sum As Single = 0
                        Dim flag As Boolean = False
                        Try
                            For intj = 0 To oprGeneral.OperatingReportItemsImport.Count - 1
                                If oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.CargosCollection.Count > intRowID - 5 AndAlso Not oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.CargosCollection.ElementAt(intRowID - 5).Value.IsZeroQuantitySum Then
                                    sum = sum + oprGeneral.OperatingReportItemsImport.ElementAt(intj).Value.CargosCollection.ElementAt(intRowID - 5).Value.Quantity
                                    flag = True
                                End If
                            Next

                            If flag Then
                                tol = tol + 1
                                rowSummary2.Cells(tol + 5).Text = sum.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                End Select
            Next
            tabDischargedCargoTable.Rows.Add(rowSummary2)

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Unable to generate details" & vbLf & ex.Message.ToString, "repCalendarDetails_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
