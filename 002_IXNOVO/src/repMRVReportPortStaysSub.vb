Imports DevExpress.XtraReports.UI

Public Class repMRVReportPortStaysSub

    ''' <summary>
    ''' nMRVPortStay must not be Nothing. Consumption and CO2 values are divided by 1000 to show
    ''' tonnes and rounded to 3 decimals, e.g. 12345.6 becomes 12.346. Conversion factors are only
    ''' rounded, never divided.
    ''' </summary>
    Public Sub New(ByVal nMRVPortStay As clsMRVPortStay)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        With nMRVPortStay
            'Port Name
            tabcellPortNameN.Text = .PortName
            'Port Code
            tabcellPortCodeN.Text = .PortCode
            'Port EU FLag
            If .PortIsEUPort = True Then
                Dim pct As New XRPictureBox
                ' The cell already draws its own borders, so the flag gets none.
                pct.Borders = DevExpress.XtraPrinting.BorderSide.None
                pct.Image = My.Resources.EUFlag_16

                ' Only EU ports get the flag; for other ports the cell stays empty.
                tabcellEU.Controls.Add(pct)
            End If
            'Port Arrival Date
            tabcellPortArrDateN.Text = .ArrivalDate.ToShortDateString
            'Port Departure Date
            tabcellPortDepDateN.Text = .DepartureDate.ToShortDateString
            'Port Arrival Time UTC
            tabcellPortArrTimeN.Text = .ArrivalTimeUTC
            'Port Departure Time UTC
            tabcellPortDepTimeN.Text = .DepartureTimeUTC
            'HFO Consumed (MT)
            tabcellHFOConsumptionN.Text = Math.Round(.HFOConsumed / 1000, 3)
            'LFO Consumed (MT)
            tabcellHybridFOConsumptionN.Text = Math.Round(.LFOConsumed / 1000, 3)
            'MGO Consumed (MT)
            tabcellMGOConsumptionN.Text = Math.Round(.MGOConsumed / 1000, 3)
            'HFO CF
            tabcellHFOCFN.Text = Math.Round(.HFOCF, 3)
            'LFO CF
            tabcellHybridFOCFN.Text = Math.Round(.LFOCF, 3)
            'MGO CF
            tabcellMGOCFN.Text = Math.Round(.MGOCF, 3)
            'CO2 HFO Emitted
            tabcellHFOCO2EmissionN.Text = Math.Round(.HFOCO2Emited / 1000, 3)
            'CO2 LFO Emitted
            tabcellHybridFOCO2EmissionN.Text = Math.Round(.LFOCO2Emited / 1000, 3)
            'CO2 MGO Emitted
            tabcellMGOCO2EmissionN.Text = Math.Round(.MGOCO2Emited / 1000, 3)

        End With

    End Sub

End Class
