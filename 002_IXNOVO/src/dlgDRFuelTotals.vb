' Shows one vessel's fuel quantities for a date-time window in a grid: one row per fuel with
' initial, consumed, delivered, survey-correction and final amounts, followed by a shaded Total
' row for the final amounts. The constructor turns each date and hour-string pair into an exact
' start and end instant and keeps the report number and departure hour for display. On load, the
' form adjusts fonts for the screen DPI, loads the vessel by IMO number, then refreshes the grid
' from a clsDRFuelsTotals built from both instants and the vessel's connection string. The help
' button opens the matching help page in an in-app viewer or a web browser, as the
' application-wide settings choose.
Imports DevExpress.XtraEditors
Imports IXNOVO.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Controls

Public Class dlgDRFuelTotals
    ''' <summary>
    ''' Set True at the start of procRefreshData and back to False at its end.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' Filled by LoadByIMONumber during Load; procRefreshData reads its DatabaseConnectionString,
    ''' so it must be loaded before any refresh.
    ''' </summary>
    Private Vessel As New clsVessel(New clsVesselPathCollection)
    Private flgVesselIMONo As String
    Private DateInitial As Date
    Private DateFinal As Date
    Private strDRNumber As String
    Private strDepartureHour As String
    ''' <summary>
    ''' Replaced on every refresh; its FuelsReports member is read as key/value pairs, with the fuel
    ''' name as key and the quantities as value.
    ''' </summary>
    Private FuelsReports As clsDRFuelsTotals

    ''' <summary>
    ''' Only stores values; nothing is loaded or shown until the Load event runs.
    ''' </summary>
    Public Sub New(nVesselIMONo As String, nDateFrom As Date, nDateTo As Date, nHourFrom As String, nHourTo As String, nDRNumber As String, nDepartureHour As String)
        MyBase.New()

        InitializeComponent()

        ' Hour strings are read as hours from characters 0-1 and minutes from characters 3-4, so
        ' "08:30" on a given date yields 08:30 that day; strings shorter than five characters or
        ' with non-numeric parts throw here.
        DateInitial = nDateFrom.AddHours(nHourFrom.Substring(0, 2)).AddMinutes(nHourFrom.Substring(3, 2))
        DateFinal = nDateTo.AddHours(nHourTo.Substring(0, 2)).AddMinutes(nHourTo.Substring(3, 2))
        strDRNumber = nDRNumber
        strDepartureHour = nDepartureHour

        flgVesselIMONo = nVesselIMONo
    End Sub

    Private Sub dlgDRFuelTotals_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CurrGraphicsScale As System.Drawing.Graphics
        CurrGraphicsScale = CreateGraphics()

        ' At 96 DPI (100% scaling) fonts keep their size and only the four value labels become
        ' bold; at any other DPI each font is multiplied by 100/DpiX, so at 120 DPI an 8.25pt font
        ' becomes 6.875pt.
        If CurrGraphicsScale.DpiX = 96 Then  '100%
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            lblInitialDate.Font = New Font(lblInitialDate.Font.FontFamily, lblInitialDate.Font.Size, FontStyle.Bold)
            lblFinalDate.Font = New Font(lblFinalDate.Font.FontFamily, lblFinalDate.Font.Size, FontStyle.Bold)
            lblDepartureHour.Font = New Font(lblDepartureHour.Font.FontFamily, lblDepartureHour.Font.Size, FontStyle.Bold)
            lblDailyReportNumber.Font = New Font(lblDailyReportNumber.Font.FontFamily, lblDailyReportNumber.Font.Size, FontStyle.Bold)
        Else
            '125% <> CurrGraphicsScale.DpiX =120 / < 125% <> CurrGraphicsScale.DpiX =144
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, (Me.Font.Size) * 100 / CurrGraphicsScale.DpiX)

            lblHeader.Font = New System.Drawing.Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / CurrGraphicsScale.DpiX, FontStyle.Bold)

            cbtClose.Font = New System.Drawing.Font(cbtClose.Font.FontFamily, (cbtClose.Font.Size * 100 / CurrGraphicsScale.DpiX))

            LabelControl1.Font = New System.Drawing.Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / CurrGraphicsScale.DpiX)
            LabelControl2.Font = New System.Drawing.Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / CurrGraphicsScale.DpiX)
            LabelControl3.Font = New System.Drawing.Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / CurrGraphicsScale.DpiX)
            LabelControl4.Font = New System.Drawing.Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / CurrGraphicsScale.DpiX)

            lblInitialDate.Font = New Font(lblInitialDate.Font.FontFamily, lblInitialDate.Font.Size * 100 / CurrGraphicsScale.DpiX, FontStyle.Bold)
            lblFinalDate.Font = New Font(lblFinalDate.Font.FontFamily, lblFinalDate.Font.Size * 100 / CurrGraphicsScale.DpiX, FontStyle.Bold)
            lblDepartureHour.Font = New Font(lblDepartureHour.Font.FontFamily, lblDepartureHour.Font.Size * 100 / CurrGraphicsScale.DpiX, FontStyle.Bold)
            lblDailyReportNumber.Font = New Font(lblDailyReportNumber.Font.FontFamily, lblDailyReportNumber.Font.Size * 100 / CurrGraphicsScale.DpiX, FontStyle.Bold)

            ' Grid columns are picked by index, so reordering columns in the designer changes
            ' which ones get the bold, scaled font.
            dbgFuelTotal.Columns(1).DefaultCellStyle.Font = New Font(dbgFuelTotal.Columns(1).DefaultCellStyle.Font.FontFamily, (dbgFuelTotal.Columns(1).DefaultCellStyle.Font.Size * 100 / CurrGraphicsScale.DpiX), FontStyle.Bold)
            dbgFuelTotal.Columns(5).DefaultCellStyle.Font = New Font(dbgFuelTotal.Columns(5).DefaultCellStyle.Font.FontFamily, (dbgFuelTotal.Columns(5).DefaultCellStyle.Font.Size * 100 / CurrGraphicsScale.DpiX), FontStyle.Bold)

            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If

        ' Releases the Graphics created only to read the DPI.
        CurrGraphicsScale.Dispose()

        ' Must precede procRefreshData, which builds its query object from this vessel's
        ' connection string.
        Call Vessel.LoadByIMONumber(flgVesselIMONo)
        Call procRefreshData()
    End Sub

    Private Sub procRefreshData()
        Dim i, c As Integer
        Dim FuelsFinalTotal As Single

        flagLoadingData = True
        ' A new totals object is built for the current window on each refresh.
        FuelsReports = New clsDRFuelsTotals(DateInitial, DateFinal, Vessel.DatabaseConnectionString)
        FuelsFinalTotal = 0
        lblInitialDate.Text = DateInitial.ToString
        lblFinalDate.Text = DateFinal.ToString
        lblDepartureHour.Text = strDepartureHour
        lblDailyReportNumber.Text = strDRNumber
        Dim CurrGraphicsScale As System.Drawing.Graphics
        CurrGraphicsScale = CreateGraphics()
        ' Clearing first keeps repeated refreshes from appending duplicate rows.
        dbgFuelTotal.Rows.Clear()
        ' With no fuels the grid stays empty and no Total row is added.
        If FuelsReports.FuelsReports.Count <> 0 Then
            For i = 0 To FuelsReports.FuelsReports.Count - 1
                ' Rows.Add returns the index of the new row, which addresses its cells below.
                c = dbgFuelTotal.Rows.Add(New DataGridViewRow)
                dbgFuelTotal.Rows(c).Cells("FuelName").Value = FuelsReports.FuelsReports.ElementAt(i).Key
                ' Each quantity is shown with one decimal place, other FormatNumber options left
                ' at their defaults.
                dbgFuelTotal.Rows(c).Cells("InitialTotalFuel").Value = FormatNumber(FuelsReports.FuelsReports.ElementAt(i).Value.QuantityInitial, 1, , , )
                dbgFuelTotal.Rows(c).Cells("ConsumedTotalFuel").Value = FormatNumber(FuelsReports.FuelsReports.ElementAt(i).Value.QuantityConsumed, 1, , , )
                dbgFuelTotal.Rows(c).Cells("DeliveredTotalFuel").Value = FormatNumber(FuelsReports.FuelsReports.ElementAt(i).Value.QuantityDelivered, 1, , , )
                dbgFuelTotal.Rows(c).Cells("SurveyedTotalFuel").Value = FormatNumber(FuelsReports.FuelsReports.ElementAt(i).Value.QuantitySurveyCorrection, 1, , , )
                dbgFuelTotal.Rows(c).Cells("FinalTotalFuel").Value = FormatNumber(FuelsReports.FuelsReports.ElementAt(i).Value.QuantityFinal, 1, , , )
                ' The running sum uses the unrounded final quantities, so the total can differ
                ' from the sum of the displayed values: two fuels of 1.04 show 1.0 each but total
                ' 2.1.
                FuelsFinalTotal += FuelsReports.FuelsReports.ElementAt(i).Value.QuantityFinal
            Next
            ' Only the name and final-total cells of this row get values; the other cells stay
            ' blank but are still shaded below.
            c = dbgFuelTotal.Rows.Add(New DataGridViewRow)
            dbgFuelTotal.Rows(c).Cells("FuelName").Value = "Total"
            dbgFuelTotal.Rows(c).Cells("FinalTotalFuel").Value = FormatNumber(FuelsFinalTotal, 1, , , )
            ' Matches the DPI rule of the Load handler so the Total row scales like the rest of
            ' the grid.
            If CurrGraphicsScale.DpiX = 96 Then   '100%
                dbgFuelTotal.Rows(c).Cells("FuelName").Style.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
                dbgFuelTotal.Rows(c).Cells("FinalTotalFuel").Style.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            Else       '125% <> CurrGraphicsScale.DpiX =120 / < 125% <> CurrGraphicsScale.DpiX =144
                ' 825/DpiX equals 8.25 × 100/DpiX, so at 144 DPI the Total row uses about 5.73pt.
                dbgFuelTotal.Rows(c).Cells("FuelName").Style.Font = New Font("Microsoft Sans Serif", CSng(825.0R / CurrGraphicsScale.DpiX), FontStyle.Bold)
                dbgFuelTotal.Rows(c).Cells("FinalTotalFuel").Style.Font = New Font("Microsoft Sans Serif", CSng(825.0R / CurrGraphicsScale.DpiX), FontStyle.Bold)
            End If
            ' WhiteSmoke across every cell sets the Total row apart from the fuel rows.
            dbgFuelTotal.Rows(c).Cells("FuelName").Style.BackColor = Color.WhiteSmoke
            dbgFuelTotal.Rows(c).Cells("InitialTotalFuel").Style.BackColor = Color.WhiteSmoke
            dbgFuelTotal.Rows(c).Cells("ConsumedTotalFuel").Style.BackColor = Color.WhiteSmoke
            dbgFuelTotal.Rows(c).Cells("DeliveredTotalFuel").Style.BackColor = Color.WhiteSmoke
            dbgFuelTotal.Rows(c).Cells("SurveyedTotalFuel").Style.BackColor = Color.WhiteSmoke
            dbgFuelTotal.Rows(c).Cells("FinalTotalFuel").Style.BackColor = Color.WhiteSmoke
        End If

        ' Graphics is created before the emptiness check, so it is released on both paths.
        CurrGraphicsScale.Dispose()
        flagLoadingData = False
    End Sub

    Private Sub cbtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtClose.Click
        Me.Close()
    End Sub

    Private Sub cbtHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtHelp.Click
        Dim frmCurrHelp As frmHelp
        ' Only "Help viewer" and "Web browser" are handled; any other setting makes the button do
        ' nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case Is = "Help viewer"
                ' When ManageFrame returns False, no help window is created and a message is shown
                ' instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    frmCurrHelp = New frmHelp
                    frmCurrHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmCurrHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case Is = "On-line"
                            ' An on-line preference falls back to the local server when the
                            ' connection test fails; this check exists only on the viewer path.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                frmCurrHelp.HelpFilesLocation = "Local server"
                            Else
                                frmCurrHelp.HelpFilesLocation = "On-line"
                            End If
                            ' Only English and Polish set a help file; for any other language the
                            ' window still opens with HelpFile left unset.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case Is = "English"
                                    frmCurrHelp.HelpFile = "3230_StatisticConsumptionReport.html"
                                Case Is = "Polish"
                                    frmCurrHelp.HelpFile = "3230_StatisticConsumptionReportPOL.html"
                            End Select
                        Case Is = "Local server"
                            frmCurrHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case Is = "English"
                                    frmCurrHelp.HelpFile = "3230_StatisticConsumptionReport.html"
                                Case Is = "Polish"
                                    frmCurrHelp.HelpFile = "3230_StatisticConsumptionReportPOL.html"
                            End Select
                    End Select
                    frmCurrHelp.Show()
                Else
                    Call XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            Case Is = "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case Is = "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case Is = "English"
                                ' The browser path builds the address from the configured on-line
                                ' directory with no connection test, unlike the viewer path.
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3230_StatisticConsumptionReport.html")
                            Case Is = "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3230_StatisticConsumptionReportPOL.html")
                        End Select
                    Case Is = "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case Is = "English"
                                ' The file name is appended with no separator, so the configured
                                ' local directory needs its own trailing separator.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3230_StatisticConsumptionReport.html")
                            Case Is = "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3230_StatisticConsumptionReportPOL.html")
                        End Select
                End Select
        End Select
    End Sub
End Class
