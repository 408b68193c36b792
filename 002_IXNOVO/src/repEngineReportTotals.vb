' Fills a printable engine report from the totals handed to its constructor: header labels with
' the vessel name, report numbers and date range, a display name that is reused in the footer, and
' three tables for run hours, fuels and oils. In each table the first entry is written into row
' cells that InitializeComponent already created, and every later entry gets a new row built in
' code and appended below it. Fuel and oil quantities are shown with one decimal place. Cell fonts
' switch to bold when a consumed or delivered quantity is nonzero, or when the item is marked as
' surveyed. The two Arial fonts made at the start of the constructor are shared by every cell it
' styles.
Imports DevExpress.XtraPrinting

Public Class repEngineReportTotals

#Region " Data Members "

    ''' <summary>
    ''' Set once by the full constructor; within that constructor only VesselName is read from it,
    ''' to fill the header label.
    ''' </summary>
    Private Vessel As clsVessel

#End Region

#Region " New "

    ''' <summary>
    ''' Builds the report with its designed layout only, so every label and table cell keeps its
    ''' design-time text and no rows are appended.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The order matters: InitializeComponent must run before anything else because every label,
    ''' cell and table touched below is created there, and DisplayName must be assigned before the
    ''' footer label copies it. A collection with no entries leaves its table's first-row cells with
    ''' their design-time text, because the loop body never runs when Count is 0.
    ''' </summary>
    Public Sub New(ByVal nDRNumber As String, _
                   ByVal nInitialDate As DateTime, _
                   ByVal nFinalDate As DateTime, _
                   ByVal nOVNumber As String, _
                   ByVal nCVNumber As String, _
                   ByVal nFuelsReports As clsDRFuelsTotals, _
                   ByVal nOilsReports As clsDROilsTotals, _
                   ByVal nRunHoursTotals As clsDRRunHourTotals, _
                   ByVal nVessel As clsVessel)

        InitializeComponent()

        'fonts
        Dim ArialBold As New Font("Arial", 9, FontStyle.Bold)
        ' One Font instance of each style is shared by every cell styled below rather than a new
        ' Font being created per cell.
        Dim ArialRegular As New Font("Arial", 9, FontStyle.Regular)

        '-------------------------------------------------------------------------------------------------
        'header
        Vessel = nVessel
        ' The vessel's name is read immediately, so passing Nothing for nVessel raises a
        ' NullReferenceException here before any other field is filled.
        Me.headlblVesselName.Text = Vessel.VesselName

        'header
        Me.headlblDRNumber.Text = nDRNumber
        ' ToShortDateString follows the current culture, so the printed date format depends on the
        ' machine's regional settings.
        Me.headlblInitialDate.Text = nInitialDate.ToShortDateString
        Me.headlblFinalDate.Text = nFinalDate.ToShortDateString
        Me.headlblOVN.Text = nOVNumber
        Me.headlblCVN.Text = nCVNumber

        ' For example, a DR number of "15" and an initial date shown as "3/4/2021" give "DR Engine
        ' Report-15-3/4/2021"; the footer label is then set from this same value, so both always
        ' match.
        Me.DisplayName = "DR Engine Report-" & nDRNumber & "-" & nInitialDate.ToShortDateString

        '-------------------------------------------------------------------------------------------------
        'footer
        Me.footlblDisplayName.Text = DisplayName

        '-------------------------------------------------------------------------------------------------
        ''RUN HOURS
        For i As Integer = 0 To nRunHoursTotals.Count - 1
            ' The first run-hour entry reuses the two cells already present in headtabRunHours
            ' instead of adding a row, so the table never gains an extra empty row.
            If i = 0 Then
                Me.tabcellRHDevice.Text = nRunHoursTotals(i).RunHourItemName
                Me.tabcellRHRunHours.Text = nRunHoursTotals(i).RunHourItemValue.ToString
            Else
                ' Each later entry gets a fresh two-cell row; the Select Case on j styles each
                ' cell right after it is added, so Cells(j) always refers to the cell just
                ' created.
                Dim tRow As New DevExpress.XtraReports.UI.XRTableRow
                For j As Integer = 0 To 1
                    tRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                    Select Case j
                        Case 0
                            ' The two widths add up to 560, split 320 for the device name and 240
                            ' for the hour value.
                            tRow.Cells(j).WidthF = 320
                            tRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                            tRow.Cells(j).Font = ArialRegular
                            ' The top edge is left out, so the line between two rows comes from
                            ' the bottom edge of the row above and is not drawn twice.
                            tRow.Cells(j).Borders = BorderSide.Bottom + BorderSide.Left + BorderSide.Right
                            tRow.Cells(j).Text = nRunHoursTotals(i).RunHourItemName
                        Case 1
                            tRow.Cells(j).WidthF = 240
                            tRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                            tRow.Cells(j).Font = ArialRegular
                            tRow.Cells(j).Borders = BorderSide.Bottom + BorderSide.Left + BorderSide.Right
                            ' The value is shown with ToString, not FormatNumber, so run hours
                            ' keep the default formatting of their type instead of being rounded
                            ' to one decimal place.
                            tRow.Cells(j).Text = nRunHoursTotals(i).RunHourItemValue.ToString
                    End Select
                Next j
                ' Rows are appended in index order, so the printed order follows the order of
                ' entries in nRunHoursTotals.
                Me.headtabRunHours.Rows.Add(tRow)
            End If
        Next i

        '-------------------------------------------------------------------------------------------------
        ''FUELS
        With nFuelsReports
            ' FuelsReports is read through ElementAt(i) as key/value pairs: the key is the fuel
            ' type text and the value carries the quantities, so rows come out in that
            ' collection's enumeration order.
            For i As Integer = 0 To nFuelsReports.FuelsReports.Count - 1
                If i = 0 Then
                    'first row
                    Me.tabcellFuelFuelType.TextAlignment = TextAlignment.TopCenter
                    Me.tabcellFuelFuelType.Font = ArialBold
                    Me.tabcellFuelFuelType.Text = .FuelsReports.ElementAt(i).Key

                    Me.tabcellFuelInitialQuantity.TextAlignment = TextAlignment.TopCenter
                    Me.tabcellFuelInitialQuantity.Font = ArialBold
                    ' FormatNumber with 1 rounds to one decimal place and uses the current
                    ' culture's separators; for example 1234.56 prints as 1,234.6 under an English
                    ' culture.
                    Me.tabcellFuelInitialQuantity.Text = FormatNumber(.FuelsReports.ElementAt(i).Value.QuantityInitial, 1)

                    Me.tabcellFuelConsumption.TextAlignment = TextAlignment.TopCenter
                    ' Consumption is bold only when nonzero, so a zero consumption prints in
                    ' regular weight as 0.0 and nonzero values stand out.
                    If .FuelsReports.ElementAt(i).Value.QuantityConsumed <> 0 Then
                        Me.tabcellFuelConsumption.Font = ArialBold
                    Else
                        Me.tabcellFuelConsumption.Font = ArialRegular
                    End If
                    Me.tabcellFuelConsumption.Text = FormatNumber(.FuelsReports.ElementAt(i).Value.QuantityConsumed, 1)

                    Me.tabcellFuelDelivery.TextAlignment = TextAlignment.TopCenter
                    If .FuelsReports.ElementAt(i).Value.QuantityDelivered <> 0 Then
                        Me.tabcellFuelDelivery.Font = ArialBold
                    Else
                        Me.tabcellFuelDelivery.Font = ArialRegular
                    End If
                    Me.tabcellFuelDelivery.Text = FormatNumber(.FuelsReports.ElementAt(i).Value.QuantityDelivered, 1)

                    Me.tabcellFuelSurvey.TextAlignment = TextAlignment.TopCenter
                    ' The survey cell's weight depends on IsSurveyed, not on the correction
                    ' amount, so a surveyed fuel with a correction of 0 still prints a bold 0.0.
                    If .FuelsReports.ElementAt(i).Value.IsSurveyed Then
                        Me.tabcellFuelSurvey.Font = ArialBold
                    Else
                        Me.tabcellFuelSurvey.Font = ArialRegular
                    End If
                    Me.tabcellFuelSurvey.Text = FormatNumber(.FuelsReports.ElementAt(i).Value.QuantitySurveyCorrection, 1)

                    Me.tabcellFuelFinalQuantity.TextAlignment = TextAlignment.TopCenter
                    Me.tabcellFuelFinalQuantity.Font = ArialBold
                    ' Initial and final quantities, and the fuel type, are always bold regardless
                    ' of their values.
                    Me.tabcellFuelFinalQuantity.Text = FormatNumber(.FuelsReports.ElementAt(i).Value.QuantityFinal, 1)

                Else
                    'other rows
                    Dim tRow As New DevExpress.XtraReports.UI.XRTableRow
                    ' Six cells are built in the same column order as the first row; their widths
                    ' 280, 330, 300, 230, 370 and 330 add up to 1840, so changing one width shifts
                    ' the columns after it.
                    For j As Integer = 0 To 5
                        tRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                        Select Case j
                            Case 0
                                tRow.Cells(j).WidthF = 280
                                tRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                tRow.Cells(j).Font = ArialBold
                                tRow.Cells(j).Borders = BorderSide.Bottom + BorderSide.Left + BorderSide.Right
                                tRow.Cells(j).Text = .FuelsReports.ElementAt(i).Key
                            Case 1
                                tRow.Cells(j).WidthF = 330
                                tRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                tRow.Cells(j).Font = ArialBold
                                tRow.Cells(j).Borders = BorderSide.Bottom + BorderSide.Left + BorderSide.Right
                                tRow.Cells(j).Text = FormatNumber(.FuelsReports.ElementAt(i).Value.QuantityInitial, 1)
                            Case 2
                                tRow.Cells(j).WidthF = 300
                                tRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                ' Same bold-when-nonzero rule as the first-row consumption cell,
                                ' so appended rows and the first row look alike.
                                If .FuelsReports.ElementAt(i).Value.QuantityConsumed <> 0 Then
                                    tRow.Cells(j).Font = ArialBold
                                Else
                                    tRow.Cells(j).Font = ArialRegular
                                End If
                                tRow.Cells(j).Borders = BorderSide.Bottom + BorderSide.Left + BorderSide.Right
                                tRow.Cells(j).Text = FormatNumber(.FuelsReports.ElementAt(i).Value.QuantityConsumed, 1)
                            Case 3
                                tRow.Cells(j).WidthF = 230
                                tRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                If .FuelsReports.ElementAt(i).Value.QuantityDelivered <> 0 Then
                                    tRow.Cells(j).Font = ArialBold
                                Else
                                    tRow.Cells(j).Font = ArialRegular
                                End If
                                tRow.Cells(j).Borders = BorderSide.Bottom + BorderSide.Left + BorderSide.Right
                                tRow.Cells(j).Text = FormatNumber(.FuelsReports.ElementAt(i).Value.QuantityDelivered, 1)
                            Case 4
                                tRow.Cells(j).WidthF = 370
                                tRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                ' As in the first row, bold follows IsSurveyed rather than whether
                                ' QuantitySurveyCorrection is zero.
                                If .FuelsReports.ElementAt(i).Value.IsSurveyed Then
                                    tRow.Cells(j).Font = ArialBold
                                Else
                                    tRow.Cells(j).Font = ArialRegular
                                End If
                                tRow.Cells(j).Borders = BorderSide.Bottom + BorderSide.Left + BorderSide.Right
                                tRow.Cells(j).Text = FormatNumber(.FuelsReports.ElementAt(i).Value.QuantitySurveyCorrection, 1)
                            Case 5
                                tRow.Cells(j).WidthF = 330
                                tRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                tRow.Cells(j).Font = ArialBold
                                tRow.Cells(j).Borders = BorderSide.Bottom + BorderSide.Left + BorderSide.Right
                                tRow.Cells(j).Text = FormatNumber(.FuelsReports.ElementAt(i).Value.QuantityFinal, 1)
                        End Select
                    Next j
                    ' Each finished row is appended below the existing rows of tabFuels, after the
                    ' designer-made first row.
                    Me.tabFuels.Rows.Add(tRow)
                End If
            Next i
        End With

        '-------------------------------------------------------------------------------------------------
        'OILS
        With nOilsReports
            ' The oils table repeats the fuel logic field for field, with the same column order,
            ' widths and bold rules, so a layout change to one table has to be made to the other
            ' by hand to keep them aligned.
            For i As Integer = 0 To nOilsReports.OilsReports.Count - 1
                If i = 0 Then
                    Me.tabcellOilOilType.TextAlignment = TextAlignment.TopCenter
                    Me.tabcellOilOilType.Font = ArialBold
                    Me.tabcellOilOilType.Text = .OilsReports.ElementAt(i).Key

                    Me.tabcellOilInitialQuantity.TextAlignment = TextAlignment.TopCenter
                    Me.tabcellOilInitialQuantity.Font = ArialBold
                    Me.tabcellOilInitialQuantity.Text = FormatNumber(.OilsReports.ElementAt(i).Value.QuantityInitial, 1)

                    Me.tabcellOilConsumption.TextAlignment = TextAlignment.TopCenter
                    ' Consumption and delivery are bold only when nonzero; for example a delivered
                    ' quantity of 0 prints as a regular 0.0.
                    If .OilsReports.ElementAt(i).Value.QuantityConsumed <> 0 Then
                        Me.tabcellOilConsumption.Font = ArialBold
                    Else
                        Me.tabcellOilConsumption.Font = ArialRegular
                    End If
                    Me.tabcellOilConsumption.Text = FormatNumber(.OilsReports.ElementAt(i).Value.QuantityConsumed, 1)

                    Me.tabcellOilDelivery.TextAlignment = TextAlignment.TopCenter
                    If .OilsReports.ElementAt(i).Value.QuantityDelivered <> 0 Then
                        Me.tabcellOilDelivery.Font = ArialBold
                    Else
                        Me.tabcellOilDelivery.Font = ArialRegular
                    End If
                    Me.tabcellOilDelivery.Text = FormatNumber(.OilsReports.ElementAt(i).Value.QuantityDelivered, 1)

                    Me.tabcellOilSurvey.TextAlignment = TextAlignment.TopCenter
                    ' Bold follows IsSurveyed, so a surveyed oil with no correction still shows a
                    ' bold 0.0.
                    If .OilsReports.ElementAt(i).Value.IsSurveyed Then
                        Me.tabcellOilSurvey.Font = ArialBold
                    Else
                        Me.tabcellOilSurvey.Font = ArialRegular
                    End If
                    Me.tabcellOilSurvey.Text = FormatNumber(.OilsReports.ElementAt(i).Value.QuantitySurveyCorrection, 1)

                    Me.tabcellOilFinalQuantity.TextAlignment = TextAlignment.TopCenter
                    Me.tabcellOilFinalQuantity.Font = ArialBold
                    Me.tabcellOilFinalQuantity.Text = FormatNumber(.OilsReports.ElementAt(i).Value.QuantityFinal, 1)
                Else
                    'other rows
                    Dim tRow As New DevExpress.XtraReports.UI.XRTableRow
                    ' Same six-cell layout as the fuels rows, widths again adding up to 1840.
                    For j As Integer = 0 To 5
                        tRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)
                        Select Case j
                            Case 0
                                tRow.Cells(j).WidthF = 280
                                tRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                tRow.Cells(j).Font = ArialBold
                                tRow.Cells(j).Borders = BorderSide.Bottom + BorderSide.Left + BorderSide.Right
                                tRow.Cells(j).Text = .OilsReports.ElementAt(i).Key
                            Case 1
                                tRow.Cells(j).WidthF = 330
                                tRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                tRow.Cells(j).Font = ArialBold
                                tRow.Cells(j).Borders = BorderSide.Bottom + BorderSide.Left + BorderSide.Right
                                tRow.Cells(j).Text = FormatNumber(.OilsReports.ElementAt(i).Value.QuantityInitial, 1)
                            Case 2
                                tRow.Cells(j).WidthF = 300
                                tRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                If .OilsReports.ElementAt(i).Value.QuantityConsumed <> 0 Then
                                    tRow.Cells(j).Font = ArialBold
                                Else
                                    tRow.Cells(j).Font = ArialRegular
                                End If
                                tRow.Cells(j).Borders = BorderSide.Bottom + BorderSide.Left + BorderSide.Right
                                tRow.Cells(j).Text = FormatNumber(.OilsReports.ElementAt(i).Value.QuantityConsumed, 1)
                            Case 3
                                tRow.Cells(j).WidthF = 230
                                tRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                If .OilsReports.ElementAt(i).Value.QuantityDelivered <> 0 Then
                                    tRow.Cells(j).Font = ArialBold
                                Else
                                    tRow.Cells(j).Font = ArialRegular
                                End If
                                tRow.Cells(j).Borders = BorderSide.Bottom + BorderSide.Left + BorderSide.Right
                                tRow.Cells(j).Text = FormatNumber(.OilsReports.ElementAt(i).Value.QuantityDelivered, 1)
                            Case 4
                                tRow.Cells(j).WidthF = 370
                                tRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                If .OilsReports.ElementAt(i).Value.IsSurveyed Then
                                    tRow.Cells(j).Font = ArialBold
                                Else
                                    tRow.Cells(j).Font = ArialRegular
                                End If
                                tRow.Cells(j).Borders = BorderSide.Bottom + BorderSide.Left + BorderSide.Right
                                tRow.Cells(j).Text = FormatNumber(.OilsReports.ElementAt(i).Value.QuantitySurveyCorrection, 1)
                            Case 5
                                tRow.Cells(j).WidthF = 330
                                tRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                tRow.Cells(j).Font = ArialBold
                                tRow.Cells(j).Borders = BorderSide.Bottom + BorderSide.Left + BorderSide.Right
                                tRow.Cells(j).Text = FormatNumber(.OilsReports.ElementAt(i).Value.QuantityFinal, 1)
                        End Select
                    Next j
                    ' Appended in the order of nOilsReports.OilsReports, after the first row that
                    ' the loop filled in place.
                    Me.tabOils.Rows.Add(tRow)
                End If
            Next i
        End With
    End Sub

#End Region

End Class
