' Builds the annual emission table from the clsMRVReport given to the constructor. Each figure is
' read once, scaled where it is a mass, rounded, and handed to procAddRow. procAddRow appends a
' two-cell row to tabTotals. The two methods share only tabTotals, so the rows appear on the page
' in the order of the calls below.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

''' <summary>
''' Annual emission part of the MRV report: the period totals of clsMRVReport, one table row per
''' figure. Consumption and CO2 values are divided by 1000 to show tonnes and rounded to 3 decimals,
''' like the voyage and port stay rows.
''' </summary>
Public Class repMRVReportTotalSub

    ''' <summary>
    ''' InitializeComponent must run first, because it creates tabTotals, which procAddRow adds to.
    ''' </summary>
    Public Sub New(ByVal nMRVReport As clsMRVReport)
        InitializeComponent()

        With nMRVReport
            ' For example, 1234567.8 / 1000 = 1234.5678, which shows as 1234.568. Math.Round
            ' without a MidpointRounding argument sends exact midpoints to the even digit.
            procAddRow("HFO consumed on voyages [t]", Math.Round(.HFOConsumedInVoyages / 1000, 3))
            procAddRow("Hybrid FO consumed on voyages [t]", Math.Round(.LFOConsumedInVoyages / 1000, 3))
            procAddRow("MGO consumed on voyages [t]", Math.Round(.MGOConsumedInVoyages / 1000, 3))
            procAddRow("HFO consumed in total [t]", Math.Round(.HFOConsumedTotal / 1000, 3))
            procAddRow("Hybrid FO consumed in total [t]", Math.Round(.LFOConsumedTotal / 1000, 3))
            procAddRow("MGO consumed in total [t]", Math.Round(.MGOConsumedTotal / 1000, 3))
            ' Emission factors are ratios, not masses, so they are shown unscaled and only
            ' rounded.
            procAddRow("HFO emission factor", Math.Round(.HFOCF, 3))
            procAddRow("Hybrid FO emission factor", Math.Round(.LFOCF, 3))
            procAddRow("MGO emission factor", Math.Round(.MGOCF, 3))
            procAddRow("HFO CO2 emission [t]", Math.Round(.HFOCO2Emited / 1000, 3))
            procAddRow("Hybrid FO CO2 emission [t]", Math.Round(.LFOCO2Emited / 1000, 3))
            procAddRow("MGO CO2 emission [t]", Math.Round(.MGOCO2Emited / 1000, 3))
            procAddRow("Total CO2 emission [t]", Math.Round(.CO2Emited / 1000, 3))
            procAddRow("CO2 emission on voyages between EU ports [t]", Math.Round(.CO2Emited_EU_EU / 1000, 3))
            procAddRow("CO2 emission on voyages departed from EU ports [t]", Math.Round(.CO2Emited_EU_WO / 1000, 3))
            procAddRow("CO2 emission on voyages to EU ports [t]", Math.Round(.CO2Emited_WO_EU / 1000, 3))
            procAddRow("CO2 emission on voyages outside EU ports [t]", Math.Round(.CO2Emited_WO_WO / 1000, 3))
            procAddRow("CO2 emission within EU ports at berth [t]", Math.Round(.CO2Emited_EUPorts / 1000, 3))
            procAddRow("FO consumed for cargo carried [t]", Math.Round(.FOConsumedForCargoCarry / 1000, 3))
            procAddRow("FO consumed for passengers carried [t]", Math.Round(.FOConsumedForPassengersCarry / 1000, 3))
            procAddRow("CO2 emission for cargo carried [t]", Math.Round(.CO2EmitedForCargoCarry / 1000, 3))
            procAddRow("CO2 emission for passengers carried [t]", Math.Round(.CO2EmitedForPassengersCarry / 1000, 3))
            ' Hours keep 2 decimals and distance keeps 1, and neither is scaled; for example,
            ' 1234.567 h shows as 1234.57.
            procAddRow("Time spent at sea [h]", Math.Round(.HoursAtSea, 2))
            procAddRow("Distance travelled [NM]", Math.Round(.DistanceGone, 1))
            procAddRow("Transport work - cargo", Math.Round(.TransportWorkCargo, 3))
            procAddRow("Transport work - passengers", Math.Round(.TransportWorkPassengers, 3))
            procAddRow("FO consumption per distance [kg/NM]", Math.Round(.FOConsumedForNM, 3))
            ' These ratios keep 6 decimals: 0.0004567 shows as 0.000457, where 3 decimals would
            ' print 0.
            procAddRow("FO consumption per transport work - passengers", Math.Round(.FOConsumedForPassengersNM, 6))
            procAddRow("FO consumption per transport work - cargo", Math.Round(.FOConsumedForKgNM, 6))
            procAddRow("CO2 emission per distance [kg/NM]", Math.Round(.CO2EmitedForNM, 3))
            procAddRow("CO2 emission per transport work - passengers", Math.Round(.CO2EmitedForPassengersNM, 6))
            procAddRow("CO2 emission per transport work - cargo", Math.Round(.CO2EmitedForKgNM, 6))
        End With
    End Sub

    ''' <summary>
    ''' Appends one row to tabTotals; the widths 1400 + 598 fill the table width.
    ''' </summary>
    Private Sub procAddRow(ByVal nCaption As String, ByVal nValue As Double)
        Dim aRow As New XRTableRow
        aRow.Cells.Add(New XRTableCell)
        aRow.Cells.Add(New XRTableCell)
        ' The caption column is 1400 wide and the value column 598, and every appended row repeats
        ' these widths.
        aRow.Cells(0).WidthF = 1400
        aRow.Cells(0).TextAlignment = TextAlignment.MiddleLeft
        aRow.Cells(0).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
        aRow.Cells(0).Text = nCaption
        aRow.Cells(1).WidthF = 598
        aRow.Cells(1).TextAlignment = TextAlignment.MiddleRight
        aRow.Cells(1).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
        ' ToString uses the current culture's decimal separator and drops trailing zeros, so 12.5
        ' prints as "12.5", not "12.500".
        aRow.Cells(1).Text = nValue.ToString
        ' Rows go after any rows the designer created, so each call lands below the previous one.
        Me.tabTotals.Rows.Add(aRow)
    End Sub
End Class
