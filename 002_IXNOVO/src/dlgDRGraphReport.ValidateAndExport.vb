' Checks the report options chosen in this dialog and, if they pass, builds chart series from the
' selected data and shows them as a printable graph report. The click handler calls
' funValidateControls first. That function clears old error marks, runs the data-source, subrange,
' per-source and grouping checks, and collects every failure into one message. Only when nothing
' fails does it refill the five domain collections from the checked items. funExportToGraphReport
' then reads those collections and form-level fields, asks the source's report object for its
' series, and turns each series into a chart series through funGraphSerie. It then picks a chart
' subreport, fills the header cells and opens the preview. The collections are refreshed only
' during validation, so export must always run after a successful validation.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class dlgDRGraphReport
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Each failed check appends a line to the result, starting with a space and ending with vbLf.
    ''' An empty string therefore means every check passed, and several failures come back together
    ''' in one string. Offending controls are marked through ErrorText or provErrEntry as a side
    ''' effect.
    ''' </summary>
    Private Function funValidateControls() As String
        funValidateControls = ""


        ' Shared loop bounds, reused by every checked-item scan below; colCount is always Count -
        ' 1, so an empty list gives For 0 To -1 and the loop body never runs.
        Dim colIndex As Integer
        Dim colCount As Integer

        ' Count the checked items and checked operations of the selected source only, since just
        ' one Case of the source Select runs. Their product is limited to 28 further down.
        Dim colChechedPositions As Integer
        Dim colChechedOperations As Integer
        colChechedPositions = 0
        colChechedOperations = 0

        ' Every mark is cleared up front because the checks below mostly set marks and only some
        ' branches clear them. Without this, a control fixed since the last click, such as
        ' cmbPorts, would keep its old error.
        cmbDateSubrange.ErrorText = ""
        cmbSubrangeFrom.ErrorText = ""
        cmbSubrangeTo.ErrorText = ""
        provErrEntry.SetError(radgroupDataSource, "")
        cmbFuels.ErrorText = ""
        cmbOils.ErrorText = ""
        cmbCargos.ErrorText = ""
        cmbOperationsFO.ErrorText = ""
        cmbOperationsC.ErrorText = ""
        cmbPorts.ErrorText = ""
        cmbMasterName.ErrorText = ""

        ' SelectedIndex -1 means no radio item is chosen. The source Select below then matches no
        ' Case, so only this message reports the missing source.
        If radgroupDataSource.SelectedIndex = -1 Then
            funValidateControls = funValidateControls & " Data source not selected. Select at list one data to report." & vbLf

            provErrEntry.SetError(radgroupDataSource, "Data source not selected. Select at list one data to report.")

        Else
            provErrEntry.SetError(radgroupDataSource, "")

        End If


        ' The subrange check follows flagSubrangeResult. A value not listed here gets no subrange
        ' check at all.
        Select Case flagSubrangeResult

            Case "-none-"

                cmbSubrangeFrom.ErrorText = ""
                cmbSubrangeTo.ErrorText = ""

            Case "Months"

                ' Both bounds must be filled before any comparison is attempted; an empty From or
                ' To reports the missing month on both combos.
                If cmbSubrangeFrom.Text = "" Or cmbSubrangeTo.Text = "" Then
                    funValidateControls = funValidateControls & " Months not selected" & vbLf
                    cmbSubrangeFrom.ErrorText = "Month not selected"
                    cmbSubrangeTo.ErrorText = "Month not selected"

                ElseIf CDate(cmbSubrangeFrom.Text).ToBinary > CDate(cmbSubrangeTo.Text).ToBinary Then

                    ' Reached when From converts to a later date than To, for example a From month
                    ' after the To month. The range is flagged rather than swapped.
                    funValidateControls = funValidateControls & " Invert months range" & vbLf
                    cmbSubrangeFrom.ErrorText = "Invert months range"
                    cmbSubrangeTo.ErrorText = "Invert months range"

                Else

                    cmbSubrangeFrom.ErrorText = ""
                    cmbSubrangeTo.ErrorText = ""

                End If

            Case "Years"

                If cmbSubrangeFrom.Text = "" Or cmbSubrangeTo.Text = "" Then
                    funValidateControls = funValidateControls & " Years not selected" & vbLf
                    cmbSubrangeFrom.ErrorText = "Year not selected"
                    cmbSubrangeTo.ErrorText = "Year not selected"

                ElseIf CInt(cmbSubrangeFrom.Text) > CInt(cmbSubrangeTo.Text) Then

                        ' Years are compared as integers: From 2021 and To 2019 gives 2021 > 2019,
                        ' so the inverted-range message is added.
                        funValidateControls = funValidateControls & " Invert years range" & vbLf
                        cmbSubrangeFrom.ErrorText = "Invert years range"
                        cmbSubrangeTo.ErrorText = "Invert years range"

                Else

                        cmbSubrangeFrom.ErrorText = ""
                        cmbSubrangeTo.ErrorText = ""

                End If

            Case "Owner voyage numbers"

                ' Owner voyage numbers are checked only for presence; unlike months and years,
                ' their order is not compared.
                If cmbSubrangeFrom.Text = "" Or cmbSubrangeTo.Text = "" Then
                    funValidateControls = funValidateControls & " Owner voyages numbers not selected" & vbLf
                    cmbSubrangeFrom.ErrorText = "Owner voyage number not selected"
                    cmbSubrangeTo.ErrorText = "Owner voyage number not selected"

                Else

                    cmbSubrangeFrom.ErrorText = ""
                    cmbSubrangeTo.ErrorText = ""

                End If

            Case "Charterer voyage numbers"

                ' Charterer voyage numbers, like owner ones, get only the presence check, with no
                ' order comparison.
                If cmbSubrangeFrom.Text = "" Or cmbSubrangeTo.Text = "" Then
                    funValidateControls = funValidateControls & " Charterer voyages numbers not selected" & vbLf
                    cmbSubrangeFrom.ErrorText = "Charterer voyage number not selected"
                    cmbSubrangeTo.ErrorText = "Charterer voyage number not selected"

                Else

                        cmbSubrangeFrom.ErrorText = ""
                        cmbSubrangeTo.ErrorText = ""

                    End If


        End Select

        ' Index 0 checks fuels, 1 oils and 2 cargos, each against its own item list and an
        ' operations list. Any other index adds no source-specific check.
        Select Case radgroupDataSource.SelectedIndex

            Case 0
                Dim flagFuelSelection As Boolean

                Dim flagOperation As Boolean
                flagFuelSelection = False
                flagOperation = False

                ' A fuel list with no items leaves flagFuelSelection False, so it reports "not
                ' selected" exactly as an unchecked list does.
                colCount = cmbFuels.Properties.Items.Count - 1
                For colIndex = 0 To colCount
                    If cmbFuels.Properties.Items.Item(colIndex).CheckState = CheckState.Checked Then
                        flagFuelSelection = True
                        colChechedPositions += 1
                    End If
                Next

                If Not flagFuelSelection Then

                    funValidateControls = funValidateControls & " Fuel not selected. Select at list one fuel to report." & vbLf
                    cmbFuels.ErrorText = "Fuel not selected. Select at list one fuel to report."

                Else

                    cmbFuels.ErrorText = ""

                End If

                colCount = cmbOperationsFO.Properties.Items.Count - 1
                For colIndex = 0 To colCount
                    If cmbOperationsFO.Properties.Items.Item(colIndex).CheckState = CheckState.Checked Then
                        flagOperation = True
                        colChechedOperations += 1
                    End If
                Next

                If Not flagOperation Then

                    funValidateControls = funValidateControls & " Operation not selected. Select at list one operation to report." & vbLf
                    cmbOperationsFO.ErrorText = "Operation not selected. Select at list one operation to report."

                Else

                    cmbOperationsFO.ErrorText = ""

                End If

                ' Limits the number of item and operation pairs. For example, 7 fuels × 4
                ' operations = 28 passes, while 8 × 4 = 32 fails. If either count is zero the
                ' product is 0, so only the "not selected" messages appear.
                If colChechedPositions * colChechedOperations > 28 Then
                    funValidateControls = funValidateControls & " To many positions or operations selected" & vbLf
                End If

            Case 1
                Dim flagOilSelection As Boolean

                Dim flagOperation As Boolean
                flagOilSelection = False
                flagOperation = False

                colCount = cmbOils.Properties.Items.Count - 1
                For colIndex = 0 To colCount
                    If cmbOils.Properties.Items.Item(colIndex).CheckState = CheckState.Checked Then
                        flagOilSelection = True
                        colChechedPositions += 1
                    End If
                Next

                If Not flagOilSelection Then

                    funValidateControls = funValidateControls & " Oil not selected. Select at list one oil to report." & vbLf
                    cmbOils.ErrorText = "Oil not selected. Select at list one oil to report."

                Else

                    cmbOils.ErrorText = ""

                End If

                ' Oils are checked against the same cmbOperationsFO list as fuels, so its error
                ' mark is shared by both sources.
                colCount = cmbOperationsFO.Properties.Items.Count - 1
                For colIndex = 0 To colCount
                    If cmbOperationsFO.Properties.Items.Item(colIndex).CheckState = CheckState.Checked Then
                        flagOperation = True
                        colChechedOperations += 1
                    End If
                Next

                If Not flagOperation Then

                    funValidateControls = funValidateControls & " Operation not selected. Select at list one operation to report." & vbLf
                    cmbOperationsFO.ErrorText = "Operation not selected. Select at list one operation to report."

                Else

                    cmbOperationsFO.ErrorText = ""

                End If

                If colChechedPositions * colChechedOperations > 28 Then
                    funValidateControls = funValidateControls & " To many positions or operations selected" & vbLf
                End If



            Case 2
                Dim flagCargo As Boolean
                Dim flagCargoSelection As Boolean

                Dim flagPort As Boolean
                flagCargo = False
                flagCargoSelection = False
                flagPort = False

                colCount = cmbCargos.Properties.Items.Count - 1
                For colIndex = 0 To colCount
                    If cmbCargos.Properties.Items.Item(colIndex).CheckState = CheckState.Checked Then
                        flagCargoSelection = True
                        colChechedPositions += 1
                    End If
                Next

                If Not flagCargoSelection Then

                    funValidateControls = funValidateControls & " Cargo not selected. Select at list one cargo to report." & vbLf
                    cmbCargos.ErrorText = "Cargo not selected. Select at list one cargo to report."

                Else

                    cmbCargos.ErrorText = ""

                End If

                ' Cargos use their own operations list, cmbOperationsC, whose checked entries feed
                ' the same pair counter.
                colCount = cmbOperationsC.Properties.Items.Count - 1
                For colIndex = 0 To colCount
                    If cmbOperationsC.Properties.Items.Item(colIndex).CheckState = CheckState.Checked Then
                        flagCargo = True
                        colChechedOperations += 1
                    End If
                Next

                If Not flagCargo Then

                    funValidateControls = funValidateControls & " Cargo operation not selected. Select at list one cargo operation to report." & vbLf
                    cmbOperationsC.ErrorText = "Cargo operation not selected. Select at list one cargo operation to report."

                Else

                    cmbOperationsC.ErrorText = ""

                End If

                ' Ports are counted after this check, so the number of ports does not enter the
                ' 28-pair limit.
                If colChechedPositions * colChechedOperations > 28 Then
                    funValidateControls = funValidateControls & " To many positions or operations selected" & vbLf
                End If

                ' At least one port is required for cargos. There is no Else branch here; the port
                ' mark is cleared only by the reset at the top.
                colCount = cmbPorts.Properties.Items.Count - 1
                For colIndex = 0 To colCount
                    If cmbPorts.Properties.Items.Item(colIndex).CheckState = CheckState.Checked Then
                        flagPort = True
                    End If
                Next

                If Not flagPort Then

                    funValidateControls = funValidateControls & " At list one port must be selected" & vbLf
                    cmbPorts.ErrorText = "At list one port must be selected"

                End If

        End Select


        ' Grouping by voyage number reads cmbDateSubrange.Text, not flagSubrangeResult. It demands
        ' the matching subrange kind, and then both bounds, before grouping can proceed.
        Select Case flagGroupingResult
            Case "By owner voyage number"

                If cmbDateSubrange.Text <> "Owner voyage numbers" Then

                    funValidateControls = funValidateControls & " Subrange - owner voyage number must be selected" & vbLf
                    cmbDateSubrange.ErrorText = "Subrange - owner voyage number must be selected"

                Else

                    cmbDateSubrange.ErrorText = ""

                    If cmbSubrangeFrom.Text = "" Or cmbSubrangeTo.Text = "" Then
                        funValidateControls = funValidateControls & " Owner voyage number not selected" & vbLf
                        cmbSubrangeFrom.ErrorText = "Owner voyage number not selected"
                        cmbSubrangeTo.ErrorText = "Owner voyage number not selected"

                    Else

                        cmbSubrangeFrom.ErrorText = ""
                        cmbSubrangeTo.ErrorText = ""

                    End If

                End If


            Case "By charterer voyage number"

                If cmbDateSubrange.Text <> "Charterer voyage numbers" Then

                    funValidateControls = funValidateControls & " Subrange - charterer voyage number must be selected" & vbLf
                    cmbDateSubrange.ErrorText = "Subrange - charterer voyage number must be selected"

                Else

                    cmbDateSubrange.ErrorText = ""
                    If cmbSubrangeFrom.Text = "" Or cmbSubrangeTo.Text = "" Then
                        funValidateControls = funValidateControls & " Charterer voyage number not selected" & vbLf
                        cmbSubrangeFrom.ErrorText = "Charterer voyage number not selected"
                        cmbSubrangeTo.ErrorText = "Charterer voyage number not selected"

                    Else

                        cmbSubrangeFrom.ErrorText = ""
                        cmbSubrangeTo.ErrorText = ""

                    End If
                End If

            ' Grouping by master needs at least one checked entry in cmbMasterName; unchecked or
            ' empty lists both fail.
            Case "By master"

                'At list one master must be selected

                Dim MasterSelected As Boolean

                MasterSelected = False

                colCount = cmbMasterName.Properties.Items.Count - 1
                For colIndex = 0 To colCount
                    If cmbMasterName.Properties.Items.Item(colIndex).CheckState = CheckState.Checked Then
                        MasterSelected = True
                    End If
                Next

                If Not MasterSelected Then

                    funValidateControls = funValidateControls & " At list one master must be selected" & vbLf
                    cmbMasterName.ErrorText = "At list one master must be selected"

                End If


        End Select

        ' The collections are rebuilt only on a fully valid form. All five lists are read whatever
        ' the source, so each collection holds every checked item of its combo.
        If funValidateControls = "" Then

            ' --- Fill Domain Collections to be used in procedure for export data to result dialog

            colFuelsCollection.Clear()
            colOilsCollection.Clear()
            colCargosCollection.Clear()
            colPortsCollection.Clear()
            colMastersCollection.Clear()


            colCount = cmbFuels.Properties.Items.Count - 1
            For colIndex = 0 To colCount
                If cmbFuels.Properties.Items.Item(colIndex).CheckState = CheckState.Checked Then
                    ' The item's Value, not its display text, is stored as a string; the export
                    ' passes these strings to the report classes.
                    colFuelsCollection.Add(CType(cmbFuels.Properties.Items.Item(colIndex), DevExpress.XtraEditors.Controls.ListBoxItem).Value.ToString)

                End If
            Next

            colCount = cmbOils.Properties.Items.Count - 1
            For colIndex = 0 To colCount
                If cmbOils.Properties.Items.Item(colIndex).CheckState = CheckState.Checked Then
                    colOilsCollection.Add(CType(cmbOils.Properties.Items.Item(colIndex), DevExpress.XtraEditors.Controls.ListBoxItem).Value.ToString)

                End If
            Next

            colCount = cmbCargos.Properties.Items.Count - 1
            For colIndex = 0 To colCount
                If cmbCargos.Properties.Items.Item(colIndex).CheckState = CheckState.Checked Then
                    colCargosCollection.Add(CType(cmbCargos.Properties.Items.Item(colIndex), DevExpress.XtraEditors.Controls.ListBoxItem).Value.ToString)

                End If
            Next

            colCount = cmbPorts.Properties.Items.Count - 1
            For colIndex = 0 To colCount
                If cmbPorts.Properties.Items.Item(colIndex).CheckState = CheckState.Checked Then
                    colPortsCollection.Add(CType(cmbPorts.Properties.Items.Item(colIndex), DevExpress.XtraEditors.Controls.ListBoxItem).Value.ToString)

                End If
            Next

            colCount = cmbMasterName.Properties.Items.Count - 1
            For colIndex = 0 To colCount
                If cmbMasterName.Properties.Items.Item(colIndex).CheckState = CheckState.Checked Then
                    colMastersCollection.Add(CType(cmbMasterName.Properties.Items.Item(colIndex), DevExpress.XtraEditors.Controls.ListBoxItem).Value.ToString)

                End If
            Next


        End If

    End Function

    ''' <summary>
    ''' Nothing is exported while any check fails. All messages appear together in one error box.
    ''' </summary>
    Private Sub cbtShowGraphReport_Click(sender As Object, e As EventArgs) Handles cbtShowGraphReport.Click

        Dim strValidateResult As String = ""

        strValidateResult = funValidateControls()

        If strValidateResult <> "" Then

            XtraMessageBox.Show(strValidateResult, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End If

        ' A 0 from the export covers both an unknown source flag and any exception during data
        ' building, so the user sees only this generic message.
        If funExportToGraphReport() = 0 Then
            XtraMessageBox.Show("Unable to show graph report", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Builds the graph data of the chosen source (F fuels, O oils, C cargos, E EEOI) and shows it
    ''' as a report: each checked operation of each selected item is one chart series of its
    ''' X_Value points. Returns 1 when the preview is shown, 0 when the data could not be built.
    ''' </summary>
    Private Function funExportToGraphReport() As Integer
        ' Operation names come from the cargo operations list when flagDataSource is "C", and from
        ' the fuel and oil list otherwise, including "E". Later code matches them by exact text,
        ' such as "Consumption" or "Loading".
        Dim Operations As New List(Of String)
        For Each Item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In If(flagDataSource = "C", cmbOperationsC, cmbOperationsFO).Properties.Items
            If Item.CheckState = CheckState.Checked Then Operations.Add(Item.Value.ToString)
        Next
        Dim ChartSeries As New List(Of DevExpress.XtraCharts.Series)
        Try
            ' For "F" each fuel series can yield up to four chart series. For example, Consumption
            ' and Delivery checked plus distance enclosed gives three series per fuel.
            Select Case flagDataSource
                Case "F"
                    ' The vessel status supplies the standard distance, time and percentage values
                    ' that the fuel report receives alongside the round-trip options.
                    With Vessel.VesselStatus
                        Dim FuelsReport As New clsFuelsGraphReport(colFuelsCollection, colMastersCollection, Operations.Contains("Consumption"), Operations.Contains("Delivery"), datDateBegin, datDateEnd, strSubrangeFrom, strSubrangeTo, flagSubrangeResult, flagGroupingResult, flagCompareResult, chkNormalizeFuelsConsumption.Checked, chkFuelSummary.Checked, chkStandardRoundtripsOnly.Checked, .StandardDistance, .StandardTime, .StandardDistancePercent, .StandardTimePercent, Vessel.DatabaseConnectionString)
                        For Each Serie As clsFuelGraphSerie In FuelsReport.FuelsGraphSeries.Values
                            ' With normalization checked, consumption is plotted from the
                            ' normalized surveyed value instead of the raw consumption value.
                            If Operations.Contains("Consumption") Then ChartSeries.Add(funGraphSerie(Serie.FuelName & " consumption", Serie.FuelGraphPoints, If(chkNormalizeFuelsConsumption.Checked, "Y_ValueConsumptionSurveyedNormalized", "Y_ValueConsumption")))
                            If Operations.Contains("Delivery") Then ChartSeries.Add(funGraphSerie(Serie.FuelName & " delivery", Serie.FuelGraphPoints, "Y_ValueDelivery"))
                            ' Distance and weather-factor series depend only on their checkboxes,
                            ' not on the checked operations. Enclosing either one selects the
                            ' two-axis subreport below.
                            If chkEncloseDistance.Checked Then ChartSeries.Add(funGraphSerie(Serie.FuelName & " distance", Serie.FuelGraphPoints, "Y_ValueDistanceGone"))
                            If chkEncloseWeatherFactor.Checked Then ChartSeries.Add(funGraphSerie(Serie.FuelName & " weather factor", Serie.FuelGraphPoints, "Y_ValueWeatherFactor"))
                        Next
                    End With
                Case "O"
                    Dim OilsReport As New clsOilsGraphReport(colOilsCollection, colMastersCollection, Operations.Contains("Consumption"), Operations.Contains("Delivery"), datDateBegin, datDateEnd, strSubrangeFrom, strSubrangeTo, flagSubrangeResult, flagGroupingResult, flagCompareResult, Vessel.DatabaseConnectionString)
                    For Each Serie As clsOilGraphSerie In OilsReport.OilsGraphSeries.Values
                        If Operations.Contains("Consumption") Then ChartSeries.Add(funGraphSerie(Serie.OilName & " consumption", Serie.OilGraphPoints, "Y_ValueConsumption"))
                        If Operations.Contains("Delivery") Then ChartSeries.Add(funGraphSerie(Serie.OilName & " delivery", Serie.OilGraphPoints, "Y_ValueDelivery"))
                    Next
                Case "C"
                    ' Only the cargo report receives the port collection; the other sources ignore
                    ' ports.
                    Dim CargosReport As New clsCargosGraphReport(colCargosCollection, colMastersCollection, colPortsCollection, Operations.Contains("Discharging"), Operations.Contains("Loading"), datDateBegin, datDateEnd, strSubrangeFrom, strSubrangeTo, flagSubrangeResult, flagGroupingResult, flagCompareResult, Vessel.DatabaseConnectionString)
                    For Each Serie As clsCargoGraphSerie In CargosReport.CargosGraphSeries.Values
                        If Operations.Contains("Discharging") Then ChartSeries.Add(funGraphSerie(Serie.CargoName & " discharging", Serie.CargoGraphPoints, "Y_ValueDischarging"))
                        If Operations.Contains("Loading") Then ChartSeries.Add(funGraphSerie(Serie.CargoName & " loading", Serie.CargoGraphPoints, "Y_ValueLoading"))
                    Next
                Case "E"
                    Dim EEOIReport As New clsEEOIGraphReport(Vessel, colFuelsCollection, colMastersCollection, datDateBegin, datDateEnd, strSubrangeFrom, strSubrangeTo, flagSubrangeResult, flagGroupingResult, flagCompareResult, Vessel.DatabaseConnectionString)
                    ' EEOI always produces a single series, whatever operations are checked.
                    ChartSeries.Add(funGraphSerie("EEOI", EEOIReport.EEOIGraphSeries.EEOIGraphPoints, "Y_ValueEEOI"))
                Case Else
                    ' A flag outside F, O, C and E builds nothing and fails the export.
                    Return 0
            End Select
        Catch ex As Exception
            ' Any exception while building the data ends the export with 0. The exception itself
            ' is not shown; the caller displays only its generic message.
            Return 0
        End Try

        Dim GraphReport As New repGraphReport
        Dim GraphSubreport As DevExpress.XtraReports.UI.XtraReport
        Dim GraphChart As DevExpress.XtraReports.UI.XRChart
        ' The subreport is chosen in a fixed order. The regression line wins over everything else,
        ' then the enclosed distance or weather factor, then the two 3D bar types. Every other
        ' graph type uses the plain layout. So with regression checked and distance enclosed, the
        ' regression layout is still used.
        If chkRegressionLine.Checked Then
            Dim SubRegress As New repGraphReportSubRegress : GraphSubreport = SubRegress : GraphChart = SubRegress.chartGraph
        ElseIf chkEncloseDistance.Checked Or chkEncloseWeatherFactor.Checked Then
            Dim Sub2Yaxies As New repGraphReportSub2Yaxies : GraphSubreport = Sub2Yaxies : GraphChart = Sub2Yaxies.chartGraph
        ElseIf cmbGraphType.Text = "Bars 3D" Then
            Dim SubBars3D As New repGraphReportSubBars3D : GraphSubreport = SubBars3D : GraphChart = SubBars3D.chartGraph
        ElseIf cmbGraphType.Text = "Bars 3D stacked" Then
            Dim SubBars3DStacked As New repGraphReportSubBars3DStacked : GraphSubreport = SubBars3DStacked : GraphChart = SubBars3DStacked.chartGraph
        Else
            Dim SubNoRegress As New repGraphReportSubNoRegress : GraphSubreport = SubNoRegress : GraphChart = SubNoRegress.chartGraph
        End If
        ' Any series already in the chosen chart are removed first, so it shows exactly the series
        ' built above.
        GraphChart.Series.Clear()
        GraphChart.Series.AddRange(ChartSeries)

        With GraphReport
            .detlblHeader.Text = txtmemHeader.Text
            .detlblComments.Text = txtmemComments.Text
            .detcelVesselName.Text = Vessel.VesselName
            .detcelVesselPrefix.Text = Vessel.VesselPrefix
            .detcellDateFrom.Text = datDateBegin.ToShortDateString
            .detcelDateTo.Text = datDateEnd.ToShortDateString
            ' For example, a "Years" subrange from 2019 to 2021 prints "Years: 2019 - 2021"; with
            ' no subrange it prints just "-none-".
            .detcelSubrangeFromTo.Text = If(flagSubrangeResult = "-none-", "-none-", flagSubrangeResult & ": " & strSubrangeFrom & " - " & strSubrangeTo)
            .detcelGrouping.Text = flagGroupingResult
            .detcelValueCompare.Text = flagCompareResult
            ' SelectedIndex is at least 0 here, because validation rejects -1 before any export.
            .detcelDataKind.Text = radgroupDataSource.Properties.Items(radgroupDataSource.SelectedIndex).Description
            .detcelOperations.Text = String.Join(", ", Operations)
            .detcelNormalize.Text = If(chkNormalizeFuelsConsumption.Checked, "Yes", "No")
            ' The port collection is filled from checked ports whatever the source, so this cell
            ' can list ports for fuel or oil reports too.
            .detcelPorts.Text = String.Join(", ", colPortsCollection)
            .subreportGraph.ReportSource = GraphSubreport
            ' The document is generated before the print tool opens it, so the preview shows the
            ' filled cells and the attached subreport.
            .CreateDocument()
        End With
        Dim Printer As New DevExpress.XtraReports.UI.ReportPrintTool(GraphReport)
        Printer.ShowRibbonPreview()
        ' Reaching this point means the preview was shown; 1 tells the click handler that no error
        ' message is needed.
        Return 1
    End Function

    ''' <summary>
    ''' One chart series named SerieName from the graph points, each point giving its X_Value and the
    ''' value of the property named ValueName.
    ''' </summary>
    Private Function funGraphSerie(ByVal SerieName As String, ByVal GraphPoints As ArrayList, ByVal ValueName As String) As DevExpress.XtraCharts.Series
        ' Graph types whose text starts with "Lines" become line series; all others, including
        ' both 3D bar types, become bar series, and the 3D look comes from the subreport chosen
        ' above.
        Dim ChartSerie As New DevExpress.XtraCharts.Series(SerieName, If(cmbGraphType.Text.StartsWith("Lines"), DevExpress.XtraCharts.ViewType.Line, DevExpress.XtraCharts.ViewType.Bar))
        For Each GraphPoint As Object In GraphPoints
            ' X_Value and the value property are both read late-bound. ValueName, for example
            ' "Y_ValueDelivery", names the property to read through CallByName, and the value is
            ' converted to Double. A missing property or a non-numeric value throws, and the
            ' export's Try turns that into a 0 result.
            ChartSerie.Points.Add(New DevExpress.XtraCharts.SeriesPoint(GraphPoint.X_Value, New Double() {CDbl(CallByName(GraphPoint, ValueName, CallType.Get))}))
        Next
        Return ChartSerie
    End Function

End Class
