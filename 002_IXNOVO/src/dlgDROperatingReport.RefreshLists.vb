' Fills the filter controls of the operating-report dialog from the DRHeaders and DRItems tables
' and opens the dialog's help page. procRefreshData drives the refresh. procRefreshDates sets the
' date pickers and the datDateBegin/datDateEnd fields, procRefreshCmbDRNumbers reads those
' pickers, and procRefreshLstPorts is handed the range fields together with the From/To number
' fields. The three fun* functions build the same kind of filtered query as the ports list but
' return the distinct values as a list of strings instead of filling a control. Each query opens
' its own SqlConnection from Vessel.DatabaseConnectionString and is skipped when that string is
' empty. Database errors appear in a message box and are not rethrown.
Imports DevExpress.XtraEditors

Partial Public Class dlgDROperatingReport
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables Declarations"

#End Region

	''' <summary>
	''' Opens the statistic-engine report help page, either in the in-app frmHelp window or through
	''' the operating system's default handler, depending on the frmZALVINIA.ZALVINIA settings.
	''' </summary>
	Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
		' Only "Help viewer" and "Web browser" do anything. Any other value of HelpFilesViewer
		' makes the button a no-op.
		Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
			Case "Help viewer"
				' ManageFrame acts as a gate on opening another window. When it returns False, the
				' help window is not created and only the information message is shown.
				If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
					Dim dlgHelp As New frmHelp
					' Both directories are copied to the window whichever location is chosen
					' below, so frmHelp has the on-line prefix and the local directory available
					' in either case.
					dlgHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
					dlgHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

					Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
						Case "On-line"
							' The on-line location is used only if the connection test passes.
							' Otherwise the window silently falls back to the local server, and
							' the chosen file name stays the same.
							If frmZALVINIA.ZALVINIA.TestInternetConnection() = True Then
								dlgHelp.HelpFilesLocation = "On-line"
							Else
								dlgHelp.HelpFilesLocation = "Local server"
							End If

							' English and Polish select the two language variants of the page. Any
							' other language leaves HelpFile unassigned, and the window is still
							' shown.
							Select Case frmZALVINIA.ZALVINIA.HelpLanguage
								Case "English"
									dlgHelp.HelpFile = "3210_StatisticEngineReport.html"
								Case "Polish"
									dlgHelp.HelpFile = "3210_StatisticEngineReportPOL.html"
								Case Else
							End Select
						Case "Local server"
							dlgHelp.HelpFilesLocation = "Local server"
							Select Case frmZALVINIA.ZALVINIA.HelpLanguage
								Case "English"
									dlgHelp.HelpFile = "3210_StatisticEngineReport.html"
								Case "Polish"
									dlgHelp.HelpFile = "3210_StatisticEngineReportPOL.html"
								Case Else
							End Select
						' An unrecognised HelpFilesLocation sets neither location nor file, yet
						' dlgHelp.Show still runs below.
						Case Else
					End Select
					dlgHelp.Show()
				Else
					DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
				End If
			' Browser mode skips the ManageFrame gate and hands the address or path to
			' Process.Start. Unknown location or language values start nothing.
			Case "Web browser"
				Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
					Case "On-line"
						Select Case frmZALVINIA.ZALVINIA.HelpLanguage
							Case "English"
								System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3210_StatisticEngineReport.html")
							Case "Polish"
								System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3210_StatisticEngineReportPOL.html")
							Case Else
						End Select
					Case "Local server"
						Select Case frmZALVINIA.ZALVINIA.HelpLanguage
							Case "English"
								' The file name is appended to HelpDirectoryLocal with no
								' separator added, so the setting needs its own trailing separator
								' for the path to resolve.
								System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3210_StatisticEngineReport.html")
							Case "Polish"
								System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3210_StatisticEngineReportPOL.html")
							Case Else
						End Select
					Case Else
				End Select
			Case Else
		End Select
	End Sub

#Region "Procedures and Functions"
	''' <summary>
	''' The order matters: procRefreshDates sets the picker values and the begin/end fields. The DR
	''' number combos then query using those pickers. Last, the ports list is filtered with the
	''' range fields and the current From/To number fields.
	''' </summary>
	Private Sub procRefreshData()

		'Dates
		procRefreshDates()

		'DRNumbers
		procRefreshCmbDRNumbers()

		'Voyages
		procRefreshCmbVoyages()

		'Ports
		procRefreshLstPorts(datDateBegin, datDateEnd, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber)

    End Sub
    ''' <summary>
    ''' Finds the earliest and latest DateDREnd among non-deleted headers, limits both pickers to
    ''' that span, selects it, and stores it in datDateBegin/datDateEnd. If no row has a date, the
    ''' date fields keep whatever values they held before the call.
    ''' </summary>
    Private Sub procRefreshDates()

        ' Zero until the first non-null date has been read, which tells the loop to seed both
        ' bounds rather than compare against them.
        Dim intCounter As Integer = 0

        If Not Vessel.DatabaseConnectionString = "" Then

            Dim sqlconDates As New SqlClient.SqlConnection(Vessel.DatabaseConnectionString)

            ' The pickers are widened to a very broad span before the real bounds are set. This
            ' lets the later MinValue/MaxValue assignments land without clashing with limits left
            ' from an earlier refresh.
            dtpInitialDate.Properties.MinValue = Date.Today.AddYears(-100)
            dtpInitialDate.Properties.MaxValue = Date.Today.AddYears(100)

            dtpFinalDate.Properties.MinValue = Date.Today.AddYears(-100)
            dtpFinalDate.Properties.MaxValue = Date.Today.AddYears(100)

            Dim strSelectDates As String
            ' The query sorts ascending, but the loop still tracks the minimum and maximum by
            ' comparison, so the result does not depend on that ordering.
            strSelectDates = "SELECT DateDREnd FROM DRHeaders WHERE IsDeleted='False' ORDER BY DateDREnd"
            Dim sqlcomDates As New SqlClient.SqlCommand(strSelectDates, sqlconDates)

            Try

                sqlconDates.Open()

                Dim sqlreadDates As SqlClient.SqlDataReader
                sqlreadDates = sqlcomDates.ExecuteReader
                Do While sqlreadDates.Read = True
                    If Not sqlreadDates.Item("DateDREnd") Is System.DBNull.Value Then
                        ' For end dates read in the order 5, 2, 9 (days of one month), the first
                        ' row seeds both bounds to 5. Then 2 lowers the initial bound, 9 raises
                        ' the final bound, and the loop ends with 2 and 9.
                        If intCounter = 0 Then
                            datFinalDateTime = CDate(sqlreadDates.Item("DateDREnd"))
                            datInitialDateTime = CDate(sqlreadDates.Item("DateDREnd"))
                            intCounter += 1
                        Else
                            If CDate(sqlreadDates.Item("DateDREnd")) < datInitialDateTime Then
                                datInitialDateTime = CDate(sqlreadDates.Item("DateDREnd"))
                            End If

                            If CDate(sqlreadDates.Item("DateDREnd")) > datFinalDateTime Then
                                datFinalDateTime = CDate(sqlreadDates.Item("DateDREnd"))
                            End If
                        End If
                    End If
                Loop
                sqlreadDates.Close()

            Catch expError As Exception

                XtraMessageBox.Show(expError.Message.ToString, "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)

            End Try

            ' The connection is closed outside the Try, so it is also closed when the read fails
            ' and the message box has been shown.
            sqlconDates.Close()

            ' MinValue is set before MaxValue on each picker. If a MaxValue assignment throws, the
            ' fallback uses the latest date plus one day.
            dtpInitialDate.Properties.MinValue = datInitialDateTime
            Try
                dtpInitialDate.Properties.MaxValue = datFinalDateTime
            Catch expError As Exception
                dtpInitialDate.Properties.MaxValue = datFinalDateTime.AddDays(1)
            End Try

            dtpFinalDate.Properties.MinValue = datInitialDateTime
            Try
                dtpFinalDate.Properties.MaxValue = datFinalDateTime
            Catch expError As Exception
                dtpFinalDate.Properties.MaxValue = datFinalDateTime.AddDays(1)
            End Try

            ' Both pickers start on the full span of existing reports, so the first list queries
            ' cover every report.
            dtpInitialDate.DateTime = datInitialDateTime
            Try
                dtpFinalDate.DateTime = datFinalDateTime
            Catch expError As Exception
                dtpFinalDate.DateTime = datFinalDateTime.AddDays(1)
            End Try

            ' These fields are the values procRefreshData passes on to procRefreshLstPorts.
            datDateBegin = datInitialDateTime
            datDateEnd = datFinalDateTime

        End If

    End Sub
    ''' <summary>
    ''' Fills the export and import checked lists with the distinct port names of non-deleted 'Port'
    ''' items whose owning header passes the DR number, owner-voyage and charterer-voyage ranges and
    ''' whose item DateEnd lies in the date range.
    ''' </summary>
    Private Sub procRefreshLstPorts(ByVal BeginDate As Date,
                                    ByVal EndDate As Date,
                                    ByVal DRNumberFrom As String,
                                    ByVal DRNumberTo As String,
                                    ByVal OVNumberFrom As String,
                                    ByVal OVNumberTo As String,
                                    ByVal CVNumberFrom As String,
                                    ByVal CVNumberTo As String)

        ' The text deliberately ends at "ON". The DR number clause below always starts with the
        ' join condition, so that clause completes the FROM part.
        Dim strSelectDates As String = "SELECT DISTINCT PortName FROM DRItems INNER JOIN DRHeaders ON"
        Dim strWhereDRNumber As String = ""
        Dim strWhereOVNumber As String = ""
        Dim strWhereCVNumber As String = ""
        Dim strWhereDates As String = ""
        Dim strAditionalConditions As String = ""


        ' Both lists are cleared before the connection check, so with no connection string they
        ' end up empty.
        lstchkExportPorts.Items.Clear()
        lstchkImportPorts.Items.Clear()

        If Not Vessel.DatabaseConnectionString = "" Then

            Dim sqlconOperatingReport As New SqlClient.SqlConnection(Vessel.DatabaseConnectionString)

            strSelectDates = strSelectDates

            'Start DRNumber

            If DRNumberFrom = "" And DRNumberTo = "" Then
                strWhereDRNumber = " DRItems.OwnerNumber=DRHeaders.Number"
            Else
                ' The range is applied as soon as either combo has a value. An empty From matches
                ' from the lowest number, and an empty To leaves the range open above, so a From
                ' alone matches that number and every later one.
                strWhereDRNumber = " DRItems.OwnerNumber=DRHeaders.Number AND DRItems.OwnerNumber >= @DRNumberFrom AND (@DRNumberTo = '' OR DRItems.OwnerNumber <= @DRNumberTo)"
            End If
            'End DRNumber

            'Start OVNumber

            If OVNumberFrom = "" And OVNumberTo = "" Then
                ' With both owner-voyage bounds empty, no condition is added, and every owner
                ' voyage number matches.
                strWhereOVNumber = ""
            Else
                strWhereOVNumber = " AND DRHeaders.OwnerVoyageNumber >= @OVNumberFrom AND (@OVNumberTo = '' OR DRHeaders.OwnerVoyageNumber <= @OVNumberTo)"
            End If
            'End OVNumber

            'Start CVNumber

            If CVNumberFrom = "" And CVNumberTo = "" Then
                strWhereCVNumber = ""
            Else
                strWhereCVNumber = " AND DRHeaders.ChartererVoyageNumber >= @CVNumberFrom AND (@CVNumberTo = '' OR DRHeaders.ChartererVoyageNumber <= @CVNumberTo)"
            End If
            'End CVNumber

            'Start Additional Conditions
            strAditionalConditions = " AND DRItems.IsDeleted = '0' AND DRItems.Type = 'Port'"
            'End Additional Conditions

            'Start Dates

            If EndDate.ToBinary - BeginDate.ToBinary >= 0 Then
                ' The sign of the ToBinary difference decides the bound order, so a begin date
                ' later than the end date is swapped into BETWEEN and still matches. ORDER BY is
                ' carried by this clause, so it must stay last in the concatenation.
                strWhereDates = " AND DRItems.DateEnd BETWEEN @BeginDate AND @EndDate ORDER BY DRItems.PortName ASC"
            ElseIf EndDate.ToBinary - BeginDate.ToBinary < 0 Then
                strWhereDates = " AND DRItems.DateEnd BETWEEN @EndDate AND @BeginDate ORDER BY DRItems.PortName ASC"
            End If

            ' Order of the pieces: join condition with DR range, owner-voyage range,
            ' charterer-voyage range, deleted and type filters, then date range with sort.
            strSelectDates = strSelectDates & strWhereDRNumber & strWhereOVNumber & strWhereCVNumber & strAditionalConditions & strWhereDates
            Dim sqlcomOperatingReport As New SqlClient.SqlCommand(strSelectDates, sqlconOperatingReport)

            ' All eight parameters are added every time. Those whose clause was left out are
            ' simply not referenced by the SQL text, and the values are passed as parameters
            ' rather than pasted into it.
            sqlcomOperatingReport.Parameters.AddWithValue("@DRNumberFrom", DRNumberFrom)
            sqlcomOperatingReport.Parameters.AddWithValue("@DRNumberTo", DRNumberTo)

            sqlcomOperatingReport.Parameters.AddWithValue("@OVNumberFrom", OVNumberFrom)
            sqlcomOperatingReport.Parameters.AddWithValue("@OVNumberTo", OVNumberTo)

            sqlcomOperatingReport.Parameters.AddWithValue("@CVNumberFrom", CVNumberFrom)
            sqlcomOperatingReport.Parameters.AddWithValue("@CVNumberTo", CVNumberTo)
            'End Dates

            sqlcomOperatingReport.Parameters.AddWithValue("@BeginDate", BeginDate)
            sqlcomOperatingReport.Parameters.AddWithValue("@EndDate", EndDate)


            Try

                sqlconOperatingReport.Open()

                Dim sqlreadOperatingReport As SqlClient.SqlDataReader
                sqlreadOperatingReport = sqlcomOperatingReport.ExecuteReader
                Do While sqlreadOperatingReport.Read = True

                    ' Nulls, empty names and the "-none-" placeholder are skipped, so they never
                    ' appear as selectable ports.
                    If Not sqlreadOperatingReport.Item("PortName") Is System.DBNull.Value And
           Not sqlreadOperatingReport.Item("PortName").ToString = "" And
           Not sqlreadOperatingReport.Item("PortName").ToString = "-none-" Then

                        ' Each accepted name goes into both lists, so the export and import lists
                        ' always start with identical, name-sorted contents.
                        lstchkExportPorts.Items.Add(sqlreadOperatingReport.Item("PortName").ToString)
                        lstchkImportPorts.Items.Add(sqlreadOperatingReport.Item("PortName").ToString)

                    End If

                Loop

                sqlreadOperatingReport.Close()
                sqlconOperatingReport.Close()

            Catch expError As Exception

                ' On failure the connection is closed here, because the Close inside the Try is
                ' not reached.
                sqlconOperatingReport.Close()
                XtraMessageBox.Show(expError.Message.ToString, "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)

            End Try

        End If

    End Sub
    ''' <summary>
    ''' Runs the same item-level filter as procRefreshLstPorts but returns the distinct
    ''' DRItems.OwnerNumber values, sorted ascending, as strings. When the connection string is
    ''' empty, no Return is reached, so the caller receives Nothing rather than an empty list.
    ''' </summary>
    Private Function funRefreshLstDReports(ByVal BeginDate As Date,
                                           ByVal EndDate As Date,
                                           ByVal DRNumberFrom As String,
                                           ByVal DRNumberTo As String,
                                           ByVal OVNumberFrom As String,
                                           ByVal OVNumberTo As String,
                                           ByVal CVNumberFrom As String,
                                           ByVal CVNumberTo As String) As List(Of String)

        Dim strSelectDates As String = "SELECT DISTINCT OwnerNumber FROM DRItems INNER JOIN DRHeaders ON"
        Dim strWhereDRNumber As String = ""
        Dim strWhereOVNumber As String = ""
        Dim strWhereCVNumber As String = ""
        Dim strWhereDates As String = ""
        Dim strAditionalConditions As String = ""

        Dim lstNumbers As New List(Of String)

        If Not Vessel.DatabaseConnectionString = "" Then

            Dim sqlconOperatingReport As New SqlClient.SqlConnection(Vessel.DatabaseConnectionString)

            strSelectDates = strSelectDates

            'Start DRNumber

            If DRNumberFrom = "" And DRNumberTo = "" Then
                strWhereDRNumber = " DRItems.OwnerNumber=DRHeaders.Number"
            Else
                ' Same range logic as the ports list: an empty From compares from the lowest
                ' value, and an empty To leaves the range open above.
                strWhereDRNumber = " DRItems.OwnerNumber=DRHeaders.Number AND DRItems.OwnerNumber >= @DRNumberFrom AND (@DRNumberTo = '' OR DRItems.OwnerNumber <= @DRNumberTo)"
            End If
            'End DRNumber

            'Start OVNumber

            If OVNumberFrom = "" And OVNumberTo = "" Then
                strWhereOVNumber = ""
            Else
                strWhereOVNumber = " AND DRHeaders.OwnerVoyageNumber >= @OVNumberFrom AND (@OVNumberTo = '' OR DRHeaders.OwnerVoyageNumber <= @OVNumberTo)"
            End If
            'End OVNumber

            'Start CVNumber

            If CVNumberFrom = "" And CVNumberTo = "" Then
                strWhereCVNumber = ""
            Else
                strWhereCVNumber = " AND DRHeaders.ChartererVoyageNumber >= @CVNumberFrom AND (@CVNumberTo = '' OR DRHeaders.ChartererVoyageNumber <= @CVNumberTo)"
            End If
            'End CVNumber

            'Start Additional Conditions
            strAditionalConditions = " AND DRItems.IsDeleted = '0' AND DRItems.Type = 'Port'"
            'End Additional Conditions

            'Start Dates

            If EndDate.ToBinary - BeginDate.ToBinary >= 0 Then
                strWhereDates = " AND DRItems.DateEnd BETWEEN @BeginDate AND @EndDate ORDER BY DRItems.OwnerNumber ASC"
            ElseIf EndDate.ToBinary - BeginDate.ToBinary < 0 Then
                strWhereDates = " AND DRItems.DateEnd BETWEEN @EndDate AND @BeginDate ORDER BY DRItems.OwnerNumber ASC"
            End If

            strSelectDates = strSelectDates & strWhereDRNumber & strWhereOVNumber & strWhereCVNumber & strAditionalConditions & strWhereDates
            Dim sqlcomOperatingReport As New SqlClient.SqlCommand(strSelectDates, sqlconOperatingReport)

            sqlcomOperatingReport.Parameters.AddWithValue("@DRNumberFrom", DRNumberFrom)
            sqlcomOperatingReport.Parameters.AddWithValue("@DRNumberTo", DRNumberTo)

            sqlcomOperatingReport.Parameters.AddWithValue("@OVNumberFrom", OVNumberFrom)
            sqlcomOperatingReport.Parameters.AddWithValue("@OVNumberTo", OVNumberTo)

            sqlcomOperatingReport.Parameters.AddWithValue("@CVNumberFrom", CVNumberFrom)
            sqlcomOperatingReport.Parameters.AddWithValue("@CVNumberTo", CVNumberTo)
            'End Dates

            sqlcomOperatingReport.Parameters.AddWithValue("@BeginDate", BeginDate)
            sqlcomOperatingReport.Parameters.AddWithValue("@EndDate", EndDate)


            Try

                sqlconOperatingReport.Open()

                Dim sqlreadOperatingReport As SqlClient.SqlDataReader
                sqlreadOperatingReport = sqlcomOperatingReport.ExecuteReader

                ' The list is still empty at this point. Rows are added only from this reader.
                lstNumbers.Clear()

                Do While sqlreadOperatingReport.Read = True

                    ' ToString turns a database null into an empty string, so a null OwnerNumber
                    ' would appear as an empty entry.
                    lstNumbers.Add(sqlreadOperatingReport.Item("OwnerNumber").ToString)

                Loop

                sqlreadOperatingReport.Close()
                sqlconOperatingReport.Close()

                Return lstNumbers

            Catch expError As Exception

                sqlconOperatingReport.Close()
                XtraMessageBox.Show(expError.Message.ToString, "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                ' If reading fails partway, the rows gathered before the error are returned
                ' together with the message.
                Return lstNumbers

            End Try

        End If


    End Function
    ''' <summary>
    ''' Returns the distinct OwnerVoyageNumber values of non-deleted headers, sorted ascending.
    ''' Filters are read from DRHeaders alone, with DateDREnd as the date, instead of the item dates
    ''' used by the ports and DR number lists. Returns Nothing when the connection string is empty.
    ''' </summary>
    Private Function funRefreshLstOwnerVoyageNumber(ByVal BeginDate As Date,
                                                    ByVal EndDate As Date,
                                                    ByVal DRNumberFrom As String,
                                                    ByVal DRNumberTo As String,
                                                    ByVal OVNumberFrom As String,
                                                    ByVal OVNumberTo As String,
                                                    ByVal CVNumberFrom As String,
                                                    ByVal CVNumberTo As String) As List(Of String)

        ' The statement ends at WHERE, so the DR number clause must always supply the first
        ' condition for the later " AND" pieces to follow.
        Dim strSelectOwnerVoyageNumber As String = "SELECT DISTINCT OwnerVoyageNumber FROM DRHeaders WHERE"
        Dim strWhereDRNumber As String = ""
        Dim strWhereOVNumber As String = ""
        Dim strWhereCVNumber As String = ""
        Dim strWhereDates As String = ""
        Dim strAditionalConditions As String = ""

        Dim lstNumbers As New List(Of String)

        If Not Vessel.DatabaseConnectionString = "" Then

            Dim sqlconOwnerVoyageNumber As New SqlClient.SqlConnection(Vessel.DatabaseConnectionString)

            strSelectOwnerVoyageNumber = strSelectOwnerVoyageNumber

            'Start DRNumber

            If DRNumberFrom = "" And DRNumberTo = "" Then
                ' With no DR bounds, this string comparison stands in as the first condition. It
                ' matches every header whose Number is not null.
                strWhereDRNumber = " Number >= ''"
            Else
                strWhereDRNumber = " Number >= @DRNumberFrom AND (@DRNumberTo = '' OR Number <= @DRNumberTo)"
            End If
            'End DRNumber

            'Start OVNumber

            If OVNumberFrom = "" And OVNumberTo = "" Then
                strWhereOVNumber = ""
            Else
                strWhereOVNumber = " AND OwnerVoyageNumber >= @OVNumberFrom AND (@OVNumberTo = '' OR OwnerVoyageNumber <= @OVNumberTo)"
            End If
            'End OVNumber

            'Start CVNumber

            If CVNumberFrom = "" And CVNumberTo = "" Then
                strWhereCVNumber = ""
            Else
                strWhereCVNumber = " AND ChartererVoyageNumber >= @CVNumberFrom AND (@CVNumberTo = '' OR ChartererVoyageNumber <= @CVNumberTo)"
            End If
            'End CVNumber

            'Start Additional Conditions
            strAditionalConditions = " AND IsDeleted = 'False'"
            'End Additional Conditions

            'Start Dates

            If EndDate.ToBinary - BeginDate.ToBinary >= 0 Then
                ' Same swap rule as the item-level queries. The ORDER BY again travels with the
                ' date clause, so it stays last.
                strWhereDates = " AND DateDREnd BETWEEN @BeginDate AND @EndDate ORDER BY OwnerVoyageNumber ASC"
            ElseIf EndDate.ToBinary - BeginDate.ToBinary < 0 Then
                strWhereDates = " AND DateDREnd BETWEEN @EndDate AND @BeginDate ORDER BY OwnerVoyageNumber ASC"
            End If

            strSelectOwnerVoyageNumber = strSelectOwnerVoyageNumber & strWhereDRNumber & strWhereOVNumber & strWhereCVNumber & strAditionalConditions & strWhereDates
            Dim sqlcomOwnerVoyageNumber As New SqlClient.SqlCommand(strSelectOwnerVoyageNumber, sqlconOwnerVoyageNumber)

            sqlcomOwnerVoyageNumber.Parameters.AddWithValue("@DRNumberFrom", DRNumberFrom)
            sqlcomOwnerVoyageNumber.Parameters.AddWithValue("@DRNumberTo", DRNumberTo)

            sqlcomOwnerVoyageNumber.Parameters.AddWithValue("@OVNumberFrom", OVNumberFrom)
            sqlcomOwnerVoyageNumber.Parameters.AddWithValue("@OVNumberTo", OVNumberTo)

            sqlcomOwnerVoyageNumber.Parameters.AddWithValue("@CVNumberFrom", CVNumberFrom)
            sqlcomOwnerVoyageNumber.Parameters.AddWithValue("@CVNumberTo", CVNumberTo)
            'End Dates

            sqlcomOwnerVoyageNumber.Parameters.AddWithValue("@BeginDate", BeginDate)
            sqlcomOwnerVoyageNumber.Parameters.AddWithValue("@EndDate", EndDate)


            Try

                sqlconOwnerVoyageNumber.Open()

                Dim sqlreadOwnerVoyageNumber As SqlClient.SqlDataReader
                sqlreadOwnerVoyageNumber = sqlcomOwnerVoyageNumber.ExecuteReader

                lstNumbers.Clear()

                Do While sqlreadOwnerVoyageNumber.Read = True

                    ' A null voyage number becomes an empty string in the returned list.
                    lstNumbers.Add(sqlreadOwnerVoyageNumber.Item("OwnerVoyageNumber").ToString)

                Loop

                sqlreadOwnerVoyageNumber.Close()
                sqlconOwnerVoyageNumber.Close()

                Return lstNumbers

            Catch expError As Exception

                sqlconOwnerVoyageNumber.Close()
                XtraMessageBox.Show(expError.Message.ToString, "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Return lstNumbers

            End Try

        End If

    End Function
    ''' <summary>
    ''' Mirror of funRefreshLstOwnerVoyageNumber that returns distinct ChartererVoyageNumber values
    ''' instead. It has the same header-level filters, the same swap of reversed dates, and the same
    ''' Nothing result when the connection string is empty.
    ''' </summary>
    Private Function funRefreshLstChartererVoyageNumber(ByVal BeginDate As Date,
                                                        ByVal EndDate As Date,
                                                        ByVal DRNumberFrom As String,
                                                        ByVal DRNumberTo As String,
                                                        ByVal OVNumberFrom As String,
                                                        ByVal OVNumberTo As String,
                                                        ByVal CVNumberFrom As String,
                                                        ByVal CVNumberTo As String) As List(Of String)

        Dim strSelectChartererVoyageNumber As String = "SELECT DISTINCT ChartererVoyageNumber FROM DRHeaders WHERE"
        Dim strWhereDRNumber As String = ""
        Dim strWhereOVNumber As String = ""
        Dim strWhereCVNumber As String = ""
        Dim strWhereDates As String = ""
        Dim strAditionalConditions As String = ""

        Dim lstNumbers As New List(Of String)

        If Not Vessel.DatabaseConnectionString = "" Then

            Dim sqlconChartererVoyageNumber As New SqlClient.SqlConnection(Vessel.DatabaseConnectionString)

            strSelectChartererVoyageNumber = strSelectChartererVoyageNumber

            'Start DRNumber

            If DRNumberFrom = "" And DRNumberTo = "" Then
                ' Placeholder first condition after WHERE, as in the owner-voyage query. It drops
                ' only headers with a null Number.
                strWhereDRNumber = " Number >= ''"
            Else
                strWhereDRNumber = " Number >= @DRNumberFrom AND (@DRNumberTo = '' OR Number <= @DRNumberTo)"
            End If
            'End DRNumber

            'Start OVNumber

            If OVNumberFrom = "" And OVNumberTo = "" Then
                strWhereOVNumber = ""
            Else
                strWhereOVNumber = " AND OwnerVoyageNumber >= @OVNumberFrom AND (@OVNumberTo = '' OR OwnerVoyageNumber <= @OVNumberTo)"
            End If
            'End OVNumber

            'Start CVNumber

            If CVNumberFrom = "" And CVNumberTo = "" Then
                strWhereCVNumber = ""
            Else
                strWhereCVNumber = " AND ChartererVoyageNumber >= @CVNumberFrom AND (@CVNumberTo = '' OR ChartererVoyageNumber <= @CVNumberTo)"
            End If
            'End CVNumber

            'Start Additional Conditions
            strAditionalConditions = " AND IsDeleted = 'False'"
            'End Additional Conditions

            'Start Dates

            If EndDate.ToBinary - BeginDate.ToBinary >= 0 Then
                strWhereDates = " AND DateDREnd BETWEEN @BeginDate AND @EndDate ORDER BY ChartererVoyageNumber ASC"
            ElseIf EndDate.ToBinary - BeginDate.ToBinary < 0 Then
                strWhereDates = " AND DateDREnd BETWEEN @EndDate AND @BeginDate ORDER BY ChartererVoyageNumber ASC"
            End If

            strSelectChartererVoyageNumber = strSelectChartererVoyageNumber & strWhereDRNumber & strWhereOVNumber & strWhereCVNumber & strAditionalConditions & strWhereDates
            Dim sqlcomChartererVoyageNumber As New SqlClient.SqlCommand(strSelectChartererVoyageNumber, sqlconChartererVoyageNumber)

            sqlcomChartererVoyageNumber.Parameters.AddWithValue("@DRNumberFrom", DRNumberFrom)
            sqlcomChartererVoyageNumber.Parameters.AddWithValue("@DRNumberTo", DRNumberTo)

            sqlcomChartererVoyageNumber.Parameters.AddWithValue("@OVNumberFrom", OVNumberFrom)
            sqlcomChartererVoyageNumber.Parameters.AddWithValue("@OVNumberTo", OVNumberTo)

            sqlcomChartererVoyageNumber.Parameters.AddWithValue("@CVNumberFrom", CVNumberFrom)
            sqlcomChartererVoyageNumber.Parameters.AddWithValue("@CVNumberTo", CVNumberTo)
            'End Dates

            sqlcomChartererVoyageNumber.Parameters.AddWithValue("@BeginDate", BeginDate)
            sqlcomChartererVoyageNumber.Parameters.AddWithValue("@EndDate", EndDate)


            Try

                sqlconChartererVoyageNumber.Open()

                Dim sqlreadChartererVoyageNumber As SqlClient.SqlDataReader
                sqlreadChartererVoyageNumber = sqlcomChartererVoyageNumber.ExecuteReader

                lstNumbers.Clear()

                Do While sqlreadChartererVoyageNumber.Read = True

                    ' Null charterer voyage numbers are returned as empty strings.
                    lstNumbers.Add(sqlreadChartererVoyageNumber.Item("ChartererVoyageNumber").ToString)

                Loop

                sqlreadChartererVoyageNumber.Close()
                sqlconChartererVoyageNumber.Close()

                Return lstNumbers

            Catch expError As Exception

                sqlconChartererVoyageNumber.Close()
                XtraMessageBox.Show(expError.Message.ToString, "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Return lstNumbers

            End Try

        End If

    End Function
    ''' <summary>
    ''' Rebuilds the From and To DR number combos with the distinct numbers of non-deleted headers
    ''' whose DateDREnd falls between the two picker dates, newest number first.
    ''' </summary>
    Private Sub procRefreshCmbDRNumbers()

        cmbFromDRNumber.Properties.Items.Clear()
        cmbToDRNumber.Properties.Items.Clear()

        If Not Vessel.DatabaseConnectionString = "" Then

            Dim sqlconOperatingReport As New SqlClient.SqlConnection(Vessel.DatabaseConnectionString)

            ' Unlike the list queries, the bounds are not swapped here, so an initial date later
            ' than the final date returns no numbers.
            Dim strSelectDRNumbers As String = "SELECT DISTINCT Number FROM DRHeaders WHERE IsDeleted='False' AND DateDREnd BETWEEN @BeginDate AND @EndDate ORDER BY Number DESC"
            Dim sqlcomOperatingReport As New SqlClient.SqlCommand(strSelectDRNumbers, sqlconOperatingReport)

            ' The time part is removed from both pickers, so the end bound is midnight at the
            ' start of the final day.
            sqlcomOperatingReport.Parameters.AddWithValue("@BeginDate", dtpInitialDate.DateTime.Date)
            sqlcomOperatingReport.Parameters.AddWithValue("@EndDate", dtpFinalDate.DateTime.Date)

            ' The blank first entry is what lets a user clear a bound. An empty From or To is the
            ' value the list queries treat as unbounded.
            cmbFromDRNumber.Properties.Items.Add("")

            cmbToDRNumber.Properties.Items.Add("")

            Try

                sqlconOperatingReport.Open()

                Dim sqlreadOperatingReport As SqlClient.SqlDataReader
                sqlreadOperatingReport = sqlcomOperatingReport.ExecuteReader
                Do While sqlreadOperatingReport.Read = True
                    ' Null numbers are skipped, so every entry after the blank one is a real
                    ' header number, and each number is added to both combos.
                    If Not sqlreadOperatingReport.Item("Number") Is System.DBNull.Value Then

                        cmbFromDRNumber.Properties.Items.Add(sqlreadOperatingReport.Item("Number").ToString)

                        cmbToDRNumber.Properties.Items.Add(sqlreadOperatingReport.Item("Number").ToString)

                    End If
                Loop

                sqlreadOperatingReport.Close()

            Catch expError As Exception

                XtraMessageBox.Show(expError.Message.ToString, "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)

            End Try

            ' Closed after the Try, so the connection is released on both the success and the
            ' error path.
            sqlconOperatingReport.Close()

        End If

    End Sub

#End Region

End Class
