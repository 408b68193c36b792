' Sets up and drives the date inputs of the graph report dialog. On load it scales control fonts
' to the screen DPI, loads the vessel record, and fills the date pickers and lookup lists from the
' vessel's database while a wait splash is shown. The pickers are bounded by the range of
' DateDREnd among undeleted DRHeaders rows, and the resulting begin and end dates go into shared
' fields that the port and master lists then use. The subrange combos are refilled with the
' distinct years or year-month pairs found between the pickers' dates. Help opens either the
' in-app help form or the system browser, chosen by global settings on frmZALVINIA.ZALVINIA.
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors

Imports DevExpress.Charts.Model
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.ButtonPanel
Imports DevExpress.Spreadsheet
Imports IXNOVO.clsTSSDRGraphReport
Imports DevExpress.PivotGrid.OLAP
Imports DevExpress.GanttChartProject.MSProject
Imports IXNOVO.frmZALVINIA
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars.Helpers
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports DevExpress.Utils
Imports DevExpress.Diagram.Core.Layout.Native
Imports System.Linq
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.XtraCharts.Printing
Imports DevExpress.XtraRichEdit.Layout.Engine
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports DevExpress.DataProcessing.InMemoryDataProcessor
Imports DevExpress.Map.Native
Imports DevExpress.XtraBars.Docking2010.Customization
Imports DevExpress.XtraBars
Imports IXNOVO.frmZALVINIA.DRBFiles
Imports DevExpress.XtraGauges.Core.Base
Imports IXNOVO.frmZALVINIA.VesselFiles
Imports DevExpress.Office.Utils


Partial Public Class dlgDRGraphReport
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The help target depends on three global settings read from frmZALVINIA.ZALVINIA: the viewer,
    ''' the file location and the language. A language other than English or Polish leaves the help
    ''' file unset in the viewer branch and opens nothing in the browser branch.
    ''' </summary>
    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame decides whether another help window may open; when it refuses, the
                ' user only gets a message and no form is created.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim myfrmHelpDialog As New frmHelp
                    myfrmHelpDialog.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    myfrmHelpDialog.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' An on-line setting falls back to the local server when the internet
                            ' test fails; the browser branch below makes no such test.
                            If Not (frmZALVINIA.ZALVINIA.TestInternetConnection) Then
                                myfrmHelpDialog.HelpFilesLocation = "Local server"
                            Else
                                myfrmHelpDialog.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myfrmHelpDialog.HelpFile = "3210_StatisticEngineReport.html"
                                Case "Polish"
                                    myfrmHelpDialog.HelpFile = "3210_StatisticEngineReportPOL.html"
                            End Select
                        Case "Local server"
                            myfrmHelpDialog.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myfrmHelpDialog.HelpFile = "3210_StatisticEngineReport.html"
                                Case "Polish"
                                    myfrmHelpDialog.HelpFile = "3210_StatisticEngineReportPOL.html"
                            End Select

                    End Select
                    myfrmHelpDialog.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' Both browser targets are plain concatenations, so the local one
                                ' relies on HelpDirectoryLocal already ending with a path
                                ' separator.
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3210_StatisticEngineReport.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3210_StatisticEngineReportPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3210_StatisticEngineReport.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3210_StatisticEngineReportPOL.html")
                        End Select
                End Select
        End Select
    End Sub

    Private Sub dlgDRGraphReport_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub


    Private Sub dlgDRGraphReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fonts are scaled only when the horizontal DPI is not 96. Each listed control gets a new
        ' font sized as its size times 100 divided by DpiX; for example, 8.25 pt at 120 DPI
        ' becomes 8.25 * 100 / 120 = 6.875 pt. A control added to the form must be added to this
        ' list to be scaled too.
        Dim lbl As Graphics = Me.CreateGraphics
        If lbl.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Me.Font.FontFamily, (Me.Font.Size * 100 / lbl.DpiX))
            ' The header passes its bold style explicitly, because the other new fonts are built
            ' from family and size only and so come out in regular style.
            Me.lblHeader.Font = New Font(lblHeader.Font.FontFamily, (lblHeader.Font.Size * 100 / lbl.DpiX), FontStyle.Bold)
            Me.cbtResetDateTime.Font = New Font(cbtResetDateTime.Font.FontFamily, (cbtResetDateTime.Font.Size * 100 / lbl.DpiX))
            Me.cbtLastWeek.Font = New Font(cbtLastWeek.Font.FontFamily, (cbtLastWeek.Font.Size * 100 / lbl.DpiX))
            Me.cbtLastMonth.Font = New Font(cbtLastMonth.Font.FontFamily, (cbtLastMonth.Font.Size * 100 / lbl.DpiX))
            Me.cbtLastQuarter.Font = New Font(cbtLastQuarter.Font.FontFamily, (cbtLastQuarter.Font.Size * 100 / lbl.DpiX))
            Me.cbtShowGraphReport.Font = New Font(cbtShowGraphReport.Font.FontFamily, (cbtShowGraphReport.Font.Size * 100 / lbl.DpiX))
            Me.cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, (cbtCancel.Font.Size * 100 / lbl.DpiX))
            Me.radgroupDataSource.Font = New Font(radgroupDataSource.Font.FontFamily, (radgroupDataSource.Font.Size * 100 / lbl.DpiX))
            Me.dtpInitialDate.Font = New Font(dtpInitialDate.Font.FontFamily, (dtpInitialDate.Font.Size * 100 / lbl.DpiX))
            Me.dtpFinalDate.Font = New Font(dtpFinalDate.Font.FontFamily, (dtpFinalDate.Font.Size * 100 / lbl.DpiX))
            Me.cmbDateSubrange.Font = New Font(cmbDateSubrange.Font.FontFamily, (cmbDateSubrange.Font.Size * 100 / lbl.DpiX))
            Me.cmbSubrangeFrom.Font = New Font(cmbSubrangeFrom.Font.FontFamily, (cmbSubrangeFrom.Font.Size * 100 / lbl.DpiX))
            Me.cmbSubrangeTo.Font = New Font(cmbSubrangeTo.Font.FontFamily, (cmbSubrangeTo.Font.Size * 100 / lbl.DpiX))
            Me.chkVoyagesOnly.Font = New Font(chkVoyagesOnly.Font.FontFamily, (chkVoyagesOnly.Font.Size * 100 / lbl.DpiX))
            Me.cmbFuels.Font = New Font(cmbFuels.Font.FontFamily, (cmbFuels.Font.Size * 100 / lbl.DpiX))
            Me.cmbOils.Font = New Font(cmbOils.Font.FontFamily, (cmbOils.Font.Size * 100 / lbl.DpiX))
            Me.cmbCargos.Font = New Font(cmbCargos.Font.FontFamily, (cmbCargos.Font.Size * 100 / lbl.DpiX))
            Me.chkNormalizeFuelsConsumption.Font = New Font(chkNormalizeFuelsConsumption.Font.FontFamily, (chkNormalizeFuelsConsumption.Font.Size * 100 / lbl.DpiX))
            Me.chkFuelSummary.Font = New Font(chkFuelSummary.Font.FontFamily, (chkFuelSummary.Font.Size * 100 / lbl.DpiX))
            Me.chkEncloseWeatherFactor.Font = New Font(chkEncloseWeatherFactor.Font.FontFamily, (chkEncloseWeatherFactor.Font.Size * 100 / lbl.DpiX))
            Me.chkEncloseDistance.Font = New Font(chkEncloseDistance.Font.FontFamily, (chkEncloseDistance.Font.Size * 100 / lbl.DpiX))
            Me.chkStandardRoundtripsOnly.Font = New Font(chkStandardRoundtripsOnly.Font.FontFamily, (chkStandardRoundtripsOnly.Font.Size * 100 / lbl.DpiX))
            Me.cmbResultsCompare.Font = New Font(cmbResultsCompare.Font.FontFamily, (cmbResultsCompare.Font.Size * 100 / lbl.DpiX))
            Me.cmbOperationsFO.Font = New Font(cmbOperationsFO.Font.FontFamily, (cmbOperationsFO.Font.Size * 100 / lbl.DpiX))
            Me.cmbOperationsC.Font = New Font(cmbOperationsC.Font.FontFamily, (cmbOperationsC.Font.Size * 100 / lbl.DpiX))
            Me.cmbPorts.Font = New Font(cmbPorts.Font.FontFamily, (cmbPorts.Font.Size * 100 / lbl.DpiX))
            Me.cmbGraphType.Font = New Font(cmbGraphType.Font.FontFamily, (cmbGraphType.Font.Size * 100 / lbl.DpiX))
            Me.chkRegressionLine.Font = New Font(chkRegressionLine.Font.FontFamily, (chkRegressionLine.Font.Size * 100 / lbl.DpiX))
            Me.txtmemHeader.Font = New Font(txtmemHeader.Font.FontFamily, (txtmemHeader.Font.Size * 100 / lbl.DpiX))
            Me.txtmemComments.Font = New Font(txtmemComments.Font.FontFamily, (txtmemComments.Font.Size * 100 / lbl.DpiX))
            Me.cmbGroupingResults.Font = New Font(cmbGroupingResults.Font.FontFamily, (cmbGroupingResults.Font.Size * 100 / lbl.DpiX))
            Me.cmbMasterName.Font = New Font(cmbMasterName.Font.FontFamily, (cmbMasterName.Font.Size * 100 / lbl.DpiX))
            Me.LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, (LabelControl4.Font.Size * 100 / lbl.DpiX))
            Me.LabelControl5.Font = New Font(LabelControl5.Font.FontFamily, (LabelControl5.Font.Size * 100 / lbl.DpiX))
            ' Both branches end with a fixed dialog border.
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics object is only needed for DpiX and is disposed before the database work
        ' starts.
        lbl.Dispose()

        ' The vessel must be loaded before the refresh, because every query below takes its
        ' connection string from Vessel, and the title shows its name.
        Vessel.LoadByItemStamp(flgVesselItemStamp)
        Me.Text = "Graph report wizard" & " - " & Vessel.VesselName

        ' The wait form covers the whole synchronous refresh and is closed once procRefreshData
        ' returns.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))

        Call procRefreshData()

        SplashScreenManager.CloseForm()

    End Sub

    Private Sub cbtResetDateTime_Click(sender As Object, e As EventArgs) Handles _
        cbtResetDateTime.Click
        ' Restores the widest range allowed, which procRefreshDates set from the database, so both
        ' pickers again span all undeleted reports.
        dtpInitialDate.DateTime = dtpInitialDate.Properties.MinValue
        dtpFinalDate.DateTime = dtpFinalDate.Properties.MaxValue
    End Sub

    ''' <summary>
    ''' Dates must come first: procRefreshDates sets datDateBegin and datDateEnd, which the port and
    ''' master refreshes then receive along with four empty strings.
    ''' </summary>
    Private Sub procRefreshData()
        Call procRefreshDates()
        Call procRefreshCmbFuels()
        Call procRefreshCmbOils()
        Call procRefreshCmbCagoes()
        Call procRefreshLstPorts(datDateBegin, datDateEnd, "", "", "", "")
        Call procRefreshCmbMasters(datDateBegin, datDateEnd, "", "", "", "")
    End Sub

    Private Sub procRefreshDates()
        ' With an empty connection string nothing changes, including the pickers' limits and
        ' datDateBegin and datDateEnd.
        If Vessel.DatabaseConnectionString <> "" Then
            Dim sqlCnnLocal As SqlClient.SqlConnection = New SqlClient.SqlConnection(Vessel.DatabaseConnectionString)
            ' Limits are first widened to a hundred years around today, so the narrowing
            ' assignments below start from a range wide enough to hold the database dates rather
            ' than from limits left by an earlier refresh.
            dtpInitialDate.Properties.MinValue = Date.Today.AddYears(-100)
            dtpInitialDate.Properties.MaxValue = Date.Today.AddYears(100)
            dtpFinalDate.Properties.MinValue = Date.Today.AddYears(-100)
            dtpFinalDate.Properties.MaxValue = Date.Today.AddYears(100)

            ' MIN and MAX make the query return a single row. Both columns are NULL when no
            ' undeleted header exists, and then datInitialDateTime and datFinalDateTime keep their
            ' previous values.
            Dim QueryString As String = "SELECT MIN(DateDREnd) AS MinDate, MAX(DateDREnd) AS MaxDate FROM DRHeaders WHERE IsDeleted='False'"
            Dim sqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(QueryString, sqlCnnLocal)
            Try
                sqlCnnLocal.Open()
                Dim sqlReader As SqlClient.SqlDataReader = sqlCmd.ExecuteReader
                While sqlReader.Read
                    ' The lower bound is one day after the earliest DateDREnd, with the time of
                    ' day kept; for example, a minimum of 10 March 08:00 gives 11 March 08:00.
                    If sqlReader("MinDate") Is System.DBNull.Value = False Then datInitialDateTime = CDate(sqlReader("MinDate")).AddDays(1)
                    If sqlReader("MaxDate") Is System.DBNull.Value = False Then datFinalDateTime = CDate(sqlReader("MaxDate"))
                End While
                sqlReader.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try
            sqlCnnLocal.Close()

            dtpInitialDate.Properties.MinValue = datInitialDateTime
            ' If assigning the maximum throws, it is retried one day later. Example: when the
            ' earliest and latest DateDREnd are both 10 March 08:00, the minimum is 11 March 08:00
            ' and the maximum 10 March 08:00, and adding a day makes them equal.
            Try
                dtpInitialDate.Properties.MaxValue = datFinalDateTime
            Catch ex As Exception
                dtpInitialDate.Properties.MaxValue = datFinalDateTime.AddDays(1)
            End Try
            dtpFinalDate.Properties.MinValue = datInitialDateTime
            Try
                dtpFinalDate.Properties.MaxValue = datFinalDateTime
            Catch ex As Exception
                dtpFinalDate.Properties.MaxValue = datFinalDateTime.AddDays(1)
            End Try

            dtpInitialDate.DateTime = datInitialDateTime
            ' The picker's value gets the same one-day fallback as its maximum, so it can match
            ' the adjusted limit.
            Try
                dtpFinalDate.DateTime = datFinalDateTime
            Catch ex As Exception
                dtpFinalDate.DateTime = datFinalDateTime.AddDays(1)
            End Try

            ' These fields carry the range to the later calls in procRefreshData. They hold the
            ' values read from the database, not the one-day-adjusted fallbacks used on the
            ' pickers.
            datDateBegin = datInitialDateTime
            datDateEnd = datFinalDateTime

        End If
    End Sub

    ''' <summary>
    ''' Leaves both subrange combos empty and disabled, the same cleared state the month and year
    ''' variants start from before they enable the combos and refill them.
    ''' </summary>
    Private Sub procRefreshCmbSubrangeNone()
        cmbSubrangeFrom.Text = ""
        cmbSubrangeTo.Text = ""
        cmbSubrangeFrom.Properties.Items.Clear()
        cmbSubrangeTo.Properties.Items.Clear()
        cmbSubrangeFrom.Enabled = False
        cmbSubrangeTo.Enabled = False
    End Sub

    ''' <summary>
    ''' Both combos receive the same list, with year and month joined by a hyphen and no padding;
    ''' for example, March 2023 gives 2023-3, so order comes from the query and not from the text.
    ''' The combos are enabled even when the connection string is empty, which leaves them enabled
    ''' but without items.
    ''' </summary>
    Private Sub procRefreshCmbSubrangeMonths()
        cmbSubrangeFrom.Text = ""
        cmbSubrangeTo.Text = ""

        cmbSubrangeFrom.Properties.Items.Clear()
        cmbSubrangeTo.Properties.Items.Clear()
        cmbSubrangeFrom.Enabled = True
        cmbSubrangeTo.Enabled = True
        If Vessel.DatabaseConnectionString <> "" Then
            Dim sqlCnnLocal As SqlClient.SqlConnection = New SqlClient.SqlConnection(Vessel.DatabaseConnectionString)
            ' Results are ordered by year and then by month, newest first.
            Dim QueryString As String = "SELECT DISTINCT DATEPART(yyyy, DateDREnd) as exYear, " & _
                                        "DATEPART(m, DateDREnd) as exMonth " & _
                                        " FROM DRHeaders " & _
                                        "WHERE DateDREnd BETWEEN @BeginDate AND @EndDate " & _
                                        "AND IsDeleted='False' ORDER BY exYear DESC, exMonth DESC"
            Dim sqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(QueryString, sqlCnnLocal)
            ' Only the date part of each picker is sent, and one day is added to the final date, as
            ' in the voyage, fuel, oil and cargo lists, so the whole final date is included.
            sqlCmd.Parameters.AddWithValue("@BeginDate", dtpInitialDate.DateTime.Date)
            ' BETWEEN includes both ends, so a header ending exactly at midnight of the following
            ' day is counted too; for example, a final date of 10 March 14:30 sends 11 March
            ' 00:00.
            sqlCmd.Parameters.AddWithValue("@EndDate", dtpFinalDate.DateTime.Date.AddDays(1))
            Try
                sqlCnnLocal.Open()
                Dim sqlReader As SqlClient.SqlDataReader = sqlCmd.ExecuteReader
                While sqlReader.Read
                    ' Rows with a NULL part are skipped, and DISTINCT makes each month appear once
                    ' however many reports fall in it.
                    If sqlReader("exYear") Is System.DBNull.Value = False AndAlso sqlReader("exMonth") Is System.DBNull.Value = False Then
                        cmbSubrangeFrom.Properties.Items.Add(sqlReader("exYear").ToString() & "-" & sqlReader("exMonth").ToString())
                        cmbSubrangeTo.Properties.Items.Add(sqlReader("exYear").ToString() & "-" & sqlReader("exMonth").ToString())
                    End If
                End While
                sqlReader.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try
            sqlCnnLocal.Close()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the month list, with one entry per distinct year, such as 2023,
    ''' newest first.
    ''' </summary>
    Private Sub procRefreshCmbSubrangeYears()
        cmbSubrangeFrom.Text = ""
        cmbSubrangeTo.Text = ""

        cmbSubrangeFrom.Properties.Items.Clear()
        cmbSubrangeTo.Properties.Items.Clear()
        cmbSubrangeFrom.Enabled = True
        cmbSubrangeTo.Enabled = True
        If Vessel.DatabaseConnectionString <> "" Then
            Dim sqlCnnLocal As SqlClient.SqlConnection = New SqlClient.SqlConnection(Vessel.DatabaseConnectionString)
            Dim QueryString As String = "SELECT DISTINCT DATEPART(yyyy, DateDREnd) as exYear " & _
                                        "FROM DRHeaders " & _
                                        "WHERE DateDREnd BETWEEN @BeginDate AND @EndDate " & _
                                        "AND IsDeleted='False' ORDER BY exYear DESC"
            Dim sqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(QueryString, sqlCnnLocal)
            ' The range comes from the pickers' current dates, not from datDateBegin and
            ' datDateEnd, so it follows the user's edits.
            sqlCmd.Parameters.AddWithValue("@BeginDate", dtpInitialDate.DateTime.Date)
            sqlCmd.Parameters.AddWithValue("@EndDate", dtpFinalDate.DateTime.Date.AddDays(1))
            Try
                sqlCnnLocal.Open()
                Dim sqlReader As SqlClient.SqlDataReader = sqlCmd.ExecuteReader
                While sqlReader.Read
                    If sqlReader("exYear") Is System.DBNull.Value = False Then
                        cmbSubrangeFrom.Properties.Items.Add(sqlReader("exYear").ToString())
                        cmbSubrangeTo.Properties.Items.Add(sqlReader("exYear").ToString())
                    End If
                End While
                sqlReader.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try
            sqlCnnLocal.Close()
        End If
    End Sub
End Class
