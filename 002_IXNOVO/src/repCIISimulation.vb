' Builds a printable report of one CII simulation. The parameterized constructor copies the vessel
' name, the current user's signature, and the simulated dates, CII values, rating, distance and
' comments into header, detail and footer labels. It also embeds the caller's GaugeControl in the
' report. Then it appends one table row for each entry in the fuel list, each row with five
' fixed-width cells. All data is set during construction, so the parameterless constructor leaves
' only the designer layout.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraRichEdit
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Imaging
Imports DevExpress.XtraGauges.Win

Public Class repCIISimulation

    ''' <summary>
    ''' In the shown code this supplies only the header's vessel name.
    ''' </summary>
    Dim Vessel As clsVessel
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.


    End Sub
    ''' <summary>
    ''' nCIIBeforeSimulation arrives as ready-made text and is shown verbatim, while the after value
    ''' is formatted here with ToString, so the two can differ in decimals or culture.
    ''' </summary>
    Public Sub New(ByVal nVessel As clsVessel,
                   ByVal nCCAttained As clsDRCII,
                   ByVal nCIIFuelsList As clsDRCIISimulationFuelList,
                   ByVal nCIIGauge As GaugeControl,
                   ByVal nCIIBeforeSimulation As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Vessel = nVessel

        printcontCIIGauge.PrintableComponent = nCIIGauge


        headlblVesselName.Text = Vessel.VesselName

        fotlblCreatedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature

        ' The calculated and final dates use the fixed "yyyy-MM-dd HH:mm" pattern, for example
        ' "2024-03-05 14:30".
        detlblSimulationDate.Text = nCCAttained.DateCalculated.ToString("yyyy-MM-dd HH:mm")

        ' ToShortDateString follows the current culture and drops the time, so this date can look
        ' different from the two fixed-pattern dates.
        detlblSimulationDateInitial.Text = nCCAttained.DateInitial.ToShortDateString

        detlblSimulationDateFinal.Text = nCCAttained.DateFinalSymulated.ToString("yyyy-MM-dd HH:mm")

        detlblCIIBeforeSimulation.Text = nCIIBeforeSimulation

        detlblCIIAfterSimulation.Text = nCCAttained.CIIAttained.ToString

        detlblRating.Text = nCCAttained.CIIRating

        detlblDistance.Text = nCCAttained.DistanceGoneSymulated.ToString

        detlblComments.Text = nCCAttained.SymulationComments

        ' With an empty list the loop runs 0 To -1, which is zero times, so dettabFuels keeps only
        ' its designed rows.
        For mFuel As Integer = 0 To nCIIFuelsList.Count - 1

            Dim row As New DevExpress.XtraReports.UI.XRTableRow
            ' Each cell is added before it is configured, so row.Cells(mCell) is always the cell
            ' just created; the widths 240+180+225+130+275 total 1050 report units.
            For mCell As Integer = 0 To 4
                row.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

                Select Case mCell

                    Case 0
                        row.Cells(mCell).WidthF = 240
                        row.Cells(mCell).BackColor = System.Drawing.Color.WhiteSmoke
                        row.Cells(mCell).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                        row.Cells(mCell).Borders = DevExpress.XtraPrinting.BorderSide.Left Or
                                                   DevExpress.XtraPrinting.BorderSide.Right Or
                                                   DevExpress.XtraPrinting.BorderSide.Bottom
                        row.Cells(mCell).Text = nCIIFuelsList.Item(mFuel).FuelName

                    Case 1
                        row.Cells(mCell).WidthF = 180
                        row.Cells(mCell).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                        row.Cells(mCell).Borders = DevExpress.XtraPrinting.BorderSide.Right Or
                                                   DevExpress.XtraPrinting.BorderSide.Bottom
                        row.Cells(mCell).Text = nCIIFuelsList.Item(mFuel).FuelType
                    Case 2
                        row.Cells(mCell).WidthF = 225
                        row.Cells(mCell).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                        row.Cells(mCell).Borders = DevExpress.XtraPrinting.BorderSide.Right Or
                                                   DevExpress.XtraPrinting.BorderSide.Bottom
                        ' Math.Round uses banker's rounding by default, so a quantity of 12.5
                        ' prints as 12 and 13.5 prints as 14.
                        row.Cells(mCell).Text = Math.Round(nCIIFuelsList.Item(mFuel).Quantity, 0).ToString
                    Case 3
                        row.Cells(mCell).WidthF = 130
                        row.Cells(mCell).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                        row.Cells(mCell).Borders = DevExpress.XtraPrinting.BorderSide.Right Or
                                                   DevExpress.XtraPrinting.BorderSide.Bottom
                        ' CF keeps three decimals, so 3.11444 prints as 3.114.
                        row.Cells(mCell).Text = Math.Round(nCIIFuelsList.Item(mFuel).CF, 3).ToString
                    Case 4
                        row.Cells(mCell).WidthF = 275
                        row.Cells(mCell).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                        row.Cells(mCell).Borders = DevExpress.XtraPrinting.BorderSide.Right Or
                                                   DevExpress.XtraPrinting.BorderSide.Bottom
                        row.Cells(mCell).Text = Math.Round(nCIIFuelsList.Item(mFuel).CO2Emited, 0).ToString
                End Select
            Next
            ' Rows are appended in list order after any rows already in the table.
            Me.dettabFuels.Rows.Add(row)
        Next
    End Sub

End Class
