''' <summary>
''' Builds an engineering summary for one vessel, and does all of the work inside the constructor.
''' The filters are a date range plus optional DR, owner-voyage and charterer-voyage number ranges.
''' The constructor stores them, then procFilterBy queries DRHeaders, fills the report-item list and
''' a matching list of DR numbers, and uses those numbers to load ERDetailItems. The constructor
''' then sums hours, distance and power, takes the exact span from the first and last DR headers,
''' and loads fuel and oil totals for that span. Last, it turns the sums into averages weighted by
''' CPP sea running hours, using zero when there are none.
''' </summary>
Public Class cls_EngineeringReport : Implements IDisposable
    Private disposedValue As Boolean ' To detect redundant calls
    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' No resources are released, so the flag only records that Dispose has run.
        Me.disposedValue = True
    End Sub
#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#Region "Members"
    Private _DateBegin As DateTime
    Private _DateEnd As DateTime
    ''' <summary>
    ''' Starts equal to DateBegin. The constructor replaces it with the first DR's start time
    ''' whenever at least one report item is found.
    ''' </summary>
    Private _DateBeginFirstDR As DateTime
    ''' <summary>
    ''' Starts equal to DateEnd. It is replaced with the last DR's end time when report items exist.
    ''' </summary>
    Private _DateEndLastDR As DateTime
    Private _FromDRNumber As String
    Private _ToDRNumber As String
    Private _FromOVNumber As String
    Private _ToOVNumber As String
    Private _FromCVNumber As String
    Private _ToCVNumber As String
    Private _VesselPrefix As String
    Private _ConnectionString As String
    'lists
    Public EngineeringReportReportItems As cls_EngineeringReportReportItemList = New cls_EngineeringReportReportItemList()
    Public EngineeringReportDetailItems As cls_EngineeringReportDetailItemList = New cls_EngineeringReportDetailItemList()
    ''' <summary>
    ''' Structure fields start at zero, so the constructor's += totals accumulate from nothing with
    ''' no explicit reset.
    ''' </summary>
    Public EngineeringReportResults As structEngineeringReportResults
    Public EngineeringReportConsumptions As structEngineeringReportConsumptions
    ''' <summary>
    ''' Holds the Number of each DRHeaders row in the same order as EngineeringReportReportItems.
    ''' procFilterBy reuses it to build the ERDetailItems IN list.
    ''' </summary>
    Private DRNumbersList As ArrayList = New ArrayList
    Private FuelsTotals As clsDRFuelsTotals
    Private OilsTotals As clsDROilsTotals
#End Region

#Region "Properties"
    Public Property DateBegin As DateTime
        Get
            Return _DateBegin
        End Get
        Set(value As DateTime)
            _DateBegin = value
        End Set
    End Property

    Public Property DateEnd As DateTime
        Get
            Return _DateEnd
        End Get
        Set(value As DateTime)
            _DateEnd = value
        End Set
    End Property

    Public Property DateBeginFirstDR As DateTime
        Get
            Return _DateBeginFirstDR
        End Get
        Set(value As DateTime)
            _DateBeginFirstDR = value
        End Set
    End Property

    Public Property DateEndLastDR As DateTime
        Get
            Return _DateEndLastDR
        End Get
        Set(value As DateTime)
            _DateEndLastDR = value
        End Set
    End Property

    Public Property FromDRNumber As String
        Get
            Return _FromDRNumber
        End Get
        Set(value As String)
            _FromDRNumber = value
        End Set
    End Property

    Public Property ToDRNumber As String
        Get
            Return _ToDRNumber
        End Get
        Set(value As String)
            _ToDRNumber = value
        End Set
    End Property

    Public Property FromOVNumber As String
        Get
            Return _FromOVNumber
        End Get
        Set(value As String)
            _FromOVNumber = value
        End Set
    End Property

    Public Property ToOVNumber As String
        Get
            Return _ToOVNumber
        End Get
        Set(value As String)
            _ToOVNumber = value
        End Set
    End Property

    Public Property FromCVNumber As String
        Get
            Return _FromCVNumber
        End Get
        Set(value As String)
            _FromCVNumber = value
        End Set
    End Property

    Public Property ToCVNumber As String
        Get
            Return _ToCVNumber
        End Get
        Set(value As String)
            _ToCVNumber = value
        End Set
    End Property

    Public Property VesselPrefix As String
        Get
            Return _VesselPrefix
        End Get
        Set(value As String)
            _VesselPrefix = value
        End Set
    End Property

    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property
#End Region

#Region "Constructors"
    Public Sub New(ByVal BeginDate As Date, ByVal EndDate As Date,
                   ByVal DRNumberFrom As String, ByVal DRNumberTo As String,
                   ByVal OVNumberFrom As String, ByVal OVNumberTo As String,
                   ByVal CVNumberFrom As String, ByVal CVNumberTo As String,
                   ByVal VesselPrefix As String, ByVal VesselConnectionString As String)

        _VesselPrefix = VesselPrefix
        _DateBegin = BeginDate
        _DateEnd = EndDate
        _DateBeginFirstDR = BeginDate
        _DateEndLastDR = EndDate
        _FromDRNumber = DRNumberFrom
        _ToDRNumber = DRNumberTo
        _FromOVNumber = OVNumberFrom
        _ToOVNumber = OVNumberTo
        _FromCVNumber = CVNumberFrom
        _ToCVNumber = CVNumberTo
        _ConnectionString = VesselConnectionString

        ' Must run first, because every total below reads EngineeringReportReportItems, and this
        ' call is what fills that list.
        Call procFilterBy(_DateBegin, _DateEnd, _FromDRNumber, _ToDRNumber, FromOVNumber, ToOVNumber, FromCVNumber, ToCVNumber)

        Dim Cnt As Integer
        Dim TotalFuelIndex As Double = 0
        Dim TotalSlip As Double = 0
        Dim TotalRevolutions As Double = 0
        Dim TotalPeriodHoursME As Double = 0
        Dim TotalPeriodHoursCPPRunSea As Double = 0
        Dim WeatehrFactor As Single = 0
        ' These locals hide the DateBegin and DateEnd properties. They are set only inside the
        ' Count check below, so with no report items they keep the default DateTime value when
        ' passed to the fuel and oil totals.
        Dim DateBegin As DateTime
        Dim DateEnd As DateTime

        For Cnt = 0 To EngineeringReportReportItems.Count - 1
            EngineeringReportResults.TotalHoursSea += EngineeringReportReportItems.ElementAt(Cnt).TotalHoursSea
            EngineeringReportResults.TotalHoursManouvering += EngineeringReportReportItems.ElementAt(Cnt).TotalHoursManouvering
            EngineeringReportResults.TotalHoursAnchor += EngineeringReportReportItems.ElementAt(Cnt).TotalHoursAnchor
            EngineeringReportResults.TotalHoursPort += EngineeringReportReportItems.ElementAt(Cnt).TotalHoursPort
            ' Recomputed on every pass from the running totals, so after the loop it equals the
            ' sum of sea, manoeuvring, anchor and port hours.
            EngineeringReportResults.TotalHoursInPeriod = EngineeringReportResults.TotalHoursSea + EngineeringReportResults.TotalHoursManouvering + EngineeringReportResults.TotalHoursAnchor + EngineeringReportResults.TotalHoursPort
            EngineeringReportResults.DistanceNauticalSea += EngineeringReportReportItems.ElementAt(Cnt).TotalDistanceSea
            EngineeringReportResults.DistanceNauticalManouvering += EngineeringReportReportItems.ElementAt(Cnt).TotalDistanceManouvering

            EngineeringReportResults.MERuningSea += EngineeringReportReportItems.ElementAt(Cnt).TotalHoursSeaME
            EngineeringReportResults.MERuningManouvering += EngineeringReportReportItems.ElementAt(Cnt).TotalHoursManouveringME
            EngineeringReportResults.SGRuning += EngineeringReportReportItems.ElementAt(Cnt).SGRunHours

            ' Fuel index, slip, revolutions and weather factor are each weighted by the item's CPP
            ' sea run hours. For example, index 50 over 10 h and 60 over 30 h give 2300 here, and
            ' 2300 / 40 = 57.5 later.
            TotalFuelIndex += EngineeringReportReportItems.ElementAt(Cnt).CPPFuelIndex * EngineeringReportReportItems.ElementAt(Cnt).CPPRunHoursSea
            TotalSlip += EngineeringReportReportItems.ElementAt(Cnt).CPPSlip * EngineeringReportReportItems.ElementAt(Cnt).CPPRunHoursSea
            TotalRevolutions += EngineeringReportReportItems.ElementAt(Cnt).CPPRevolutions * EngineeringReportReportItems.ElementAt(Cnt).CPPRunHoursSea
            TotalPeriodHoursME += EngineeringReportReportItems.ElementAt(Cnt).TotalHoursSeaME
            TotalPeriodHoursCPPRunSea += EngineeringReportReportItems.ElementAt(Cnt).CPPRunHoursSea
            WeatehrFactor += EngineeringReportReportItems.ElementAt(Cnt).WeatherFactor * EngineeringReportReportItems.ElementAt(Cnt).CPPRunHoursSea
            EngineeringReportResults.OutputPowerSG += EngineeringReportReportItems.ElementAt(Cnt).SGPowerConsumed
            EngineeringReportResults.OutputPowerAE += EngineeringReportReportItems.ElementAt(Cnt).AE1PowerConsumed + EngineeringReportReportItems.ElementAt(Cnt).AE2PowerConsumed + EngineeringReportReportItems.ElementAt(Cnt).AE3PowerConsumed + EngineeringReportReportItems.ElementAt(Cnt).AE4PowerConsumed
        Next

        ' A non-zero Count converts to True. The first and last items come from the ORDER BY
        ' DateDREnd query, so they bound the period.
        If EngineeringReportReportItems.Count Then
            Dim Header As clsDRHeader = New clsDRHeader(_VesselPrefix, _ConnectionString, False)
            Call Header.LoadByItemStamp(EngineeringReportReportItems(0).ItemStamp, _ConnectionString, False, False)
            Dim HeaderLast As clsDRHeader = New clsDRHeader(_VesselPrefix, _ConnectionString, False)
            Call HeaderLast.LoadByItemStamp(EngineeringReportReportItems(EngineeringReportReportItems.Count - 1).ItemStamp, _ConnectionString, False, False)
            Dim tmpDate As DateTime
            ' A five-character HourFrom is read as "HH:MM". For example, "06:30" gives DateDRBegin
            ' plus 6 h 30 min, plus the extra minute, which is 06:31. Any other length uses
            ' DateDRBegin plus one minute.
            If Header.HourFrom.Length = 5 Then
                tmpDate = Header.DateDRBegin
                ' The two-character substring is implicitly converted to a number for AddHours. A
                ' non-numeric value would throw here.
                tmpDate = tmpDate.AddHours(Header.HourFrom.Substring(0, 2))
                tmpDate = tmpDate.AddMinutes(Header.HourFrom.Substring(3, 2))
                DateBegin = tmpDate.AddMinutes(1)
            Else
                tmpDate = Header.DateDRBegin
                DateBegin = tmpDate.AddMinutes(1)
            End If
            _DateBeginFirstDR = DateBegin
            ' "18:45" gives DateDREnd at 18:45. Any other length falls to 23:59 on DateDREnd, so
            ' the whole last day is covered.
            If HeaderLast.HourTo.Length = 5 Then
                tmpDate = HeaderLast.DateDREnd
                tmpDate = tmpDate.AddHours(HeaderLast.HourTo.Substring(0, 2))
                DateEnd = tmpDate.AddMinutes(HeaderLast.HourTo.Substring(3, 2))
            Else
                tmpDate = HeaderLast.DateDREnd
                tmpDate = tmpDate.AddHours(23) 'this to cater for DRs with Zero hours where time of day has not been set.
                DateEnd = tmpDate.AddMinutes(59)
            End If
            _DateEndLastDR = DateEnd
        End If

        ' Fuel and oil totals are loaded for the span taken from the DR headers, not for the dates
        ' passed to the constructor.
        FuelsTotals = New clsDRFuelsTotals(DateBegin, DateEnd, _ConnectionString)
        OilsTotals = New clsDROilsTotals(DateBegin, DateEnd, _ConnectionString)

        For Cnt = 0 To FuelsTotals.FuelsReports.Count - 1
            ' Each entry's consumption is reduced by its survey correction before being added. ME,
            ' AE and total fuel are each corrected by their own figure.
            EngineeringReportConsumptions.MEFuelConsumption += FuelsTotals.FuelsReports.ElementAt(Cnt).Value.QuantityConsumedMETotal - FuelsTotals.FuelsReports.ElementAt(Cnt).Value.QuantitySurveyCorrectionME
            EngineeringReportConsumptions.AEFuelConsumption += FuelsTotals.FuelsReports.ElementAt(Cnt).Value.QuantityConsumedAETotal - FuelsTotals.FuelsReports.ElementAt(Cnt).Value.QuantitySurveyCorrectionAE
            EngineeringReportConsumptions.TotalFuelConsumption += FuelsTotals.FuelsReports.ElementAt(Cnt).Value.QuantityConsumed - FuelsTotals.FuelsReports.ElementAt(Cnt).Value.QuantitySurveyCorrection
        Next
        For Cnt = 0 To OilsTotals.OilsReports.Count - 1
            EngineeringReportConsumptions.MECylinderOilConsumption += OilsTotals.OilsReports.ElementAt(Cnt).Value.QuantityConsumedCylinder
            EngineeringReportConsumptions.MECirculatOilConsumption += OilsTotals.OilsReports.ElementAt(Cnt).Value.QuantityConsumedCirculat
        Next
        ' A non-zero Double converts to True. This guard keeps each division from dividing by zero
        ' hours, and the same guard is repeated below for speed and per-hour consumption.
        If TotalPeriodHoursCPPRunSea Then
            EngineeringReportResults.FuelIndexSea = TotalFuelIndex / TotalPeriodHoursCPPRunSea
            EngineeringReportResults.SlipSea = TotalSlip / TotalPeriodHoursCPPRunSea
        Else
            EngineeringReportResults.FuelIndexSea = 0
            EngineeringReportResults.SlipSea = 0
        End If
        If TotalPeriodHoursCPPRunSea Then
            ' Sea distance is divided by CPP sea run hours, not by sea hours or ME hours. For
            ' example, 300 nm over 25 h gives 12.
            EngineeringReportResults.SpeedAvSea = EngineeringReportResults.DistanceNauticalSea / TotalPeriodHoursCPPRunSea
            EngineeringReportResults.RevoulutionSea = TotalRevolutions / TotalPeriodHoursCPPRunSea
            EngineeringReportResults.WeatherFactor = WeatehrFactor / TotalPeriodHoursCPPRunSea

            ' Per-hour consumption divides the whole-period ME fuel and cylinder or circulating
            ' oil totals by the same CPP sea run hours.
            EngineeringReportConsumptions.FuelConsKgPerHour = EngineeringReportConsumptions.MEFuelConsumption / TotalPeriodHoursCPPRunSea
            EngineeringReportConsumptions.OilCylConsKgPerHour = EngineeringReportConsumptions.MECylinderOilConsumption / TotalPeriodHoursCPPRunSea
            EngineeringReportConsumptions.OilCircConsKgPerHour = EngineeringReportConsumptions.MECirculatOilConsumption / TotalPeriodHoursCPPRunSea
        Else
            EngineeringReportResults.SpeedAvSea = 0
            EngineeringReportResults.RevoulutionSea = 0
            EngineeringReportResults.WeatherFactor = 0

            EngineeringReportConsumptions.FuelConsKgPerHour = 0
            EngineeringReportConsumptions.OilCylConsKgPerHour = 0
            EngineeringReportConsumptions.OilCircConsKgPerHour = 0
        End If

    End Sub
    Private Sub procFilterBy(ByVal BeginDate As Date, ByVal EndDate As Date,
                             ByVal DRNumberFrom As String, ByVal DRNumberTo As String,
                             ByVal OVNumberFrom As String, ByVal OVNumberTo As String,
                             ByVal CVNumberFrom As String, ByVal CVNumberTo As String)
        ' The query ends in WHERE, so one DR-number condition must always follow. That is why the
        ' no-DR-filter case still adds a placeholder condition.
        Dim sqlSELECT As String = "SELECT ItemStamp, Number, DateDREnd, OwnerVoyageNumber, ChartererVoyageNumber, IsDeleted ,IsCompleted FROM DRHeaders WHERE"
        Dim sqlDRWHERE As String = ""
        Dim sqlOVWHERE As String = ""
        Dim sqlCVWHERE As String = ""
        Dim sqlTIMEWHERE As String = ""
        Dim sqlIfDeletedWHERE As String = ""
        Dim sqlERDEPORTSELECT As String = "SELECT ERD_ItemStamp FROM ERDetailItems WHERE ERD_IsDeleted='False'"
        Dim sqlERDWHERE As String = " AND ERD_DRNumber IN ("

        ' With an empty connection string nothing is queried, and both item lists stay empty.
        If _ConnectionString <> "" Then
            Dim ConnectionString As String = _ConnectionString
            Dim sqlConnection As New SqlClient.SqlConnection(ConnectionString)
            Dim sqlString As String = sqlSELECT
            If DRNumberFrom = "" And DRNumberTo = "" Then
                ' This matches every non-null Number, so it adds no real filtering. It exists only
                ' to fill the WHERE.
                sqlDRWHERE = " Number >= ''"
            Else
                ' This is used when either bound is given. An empty From matches from the lowest
                ' number, and an empty To leaves the range open above, so a From alone matches
                ' that number and every later one.
                sqlDRWHERE = " Number >= @DRNumberFrom AND (@DRNumberTo = '' OR Number <= @DRNumberTo)"
            End If

            If OVNumberFrom = "" And OVNumberTo = "" Then
                sqlOVWHERE = ""
            Else
                ' These comparisons are on strings, so ranges follow the database's text ordering,
                ' not numeric order. The empty-To test leaves the upper end open, matching the DR
                ' clause.
                sqlOVWHERE = " AND OwnerVoyageNumber >= @OVNumberFrom AND (@OVNumberTo = '' OR OwnerVoyageNumber <= @OVNumberTo)"
            End If

            If CVNumberFrom = "" And CVNumberTo = "" Then
                sqlCVWHERE = ""
            Else
                sqlCVWHERE = " AND ChartererVoyageNumber >= @CVNumberFrom AND (@CVNumberTo = '' OR ChartererVoyageNumber <= @CVNumberTo)"
            End If

            ' Only headers with IsDeleted = '0' are reported.
            sqlIfDeletedWHERE = " AND IsDeleted = '0'"

            ' Reversed dates are swapped, so the BETWEEN range is always low to high. The ORDER BY
            ' decides which headers the constructor treats as first and last.
            If EndDate >= BeginDate Then
                sqlTIMEWHERE = " AND DateDREnd BETWEEN @BeginDate AND @EndDate ORDER BY DateDREnd ASC, Count ASC, HourTo ASC"
            Else
                sqlTIMEWHERE = " AND DateDREnd BETWEEN @EndDate AND @BeginDate ORDER BY DateDREnd ASC, Count ASC, HourTo ASC"
            End If

            sqlString = sqlSELECT + sqlDRWHERE + sqlOVWHERE + sqlCVWHERE + sqlIfDeletedWHERE + sqlTIMEWHERE

            Dim sqlCommand As New SqlClient.SqlCommand(sqlString, sqlConnection)
            ' Every parameter is added even when its clause was left out of the SQL. Unused
            ' parameters do no harm here.
            sqlCommand.Parameters.AddWithValue("@DRNumberFrom", DRNumberFrom)
            sqlCommand.Parameters.AddWithValue("@DRNumberTo", DRNumberTo)
            sqlCommand.Parameters.AddWithValue("@OVNumberFrom", OVNumberFrom)
            sqlCommand.Parameters.AddWithValue("@OVNumberTo", OVNumberTo)
            sqlCommand.Parameters.AddWithValue("@CVNumberFrom", CVNumberFrom)
            sqlCommand.Parameters.AddWithValue("@CVNumberTo", CVNumberTo)
            sqlCommand.Parameters.AddWithValue("@BeginDate", BeginDate)
            sqlCommand.Parameters.AddWithValue("@EndDate", EndDate)

            Dim sqlDataReader As SqlClient.SqlDataReader

            Try
                ' Only the number list is cleared. Report items are appended to whatever
                ' EngineeringReportReportItems already holds.
                Me.DRNumbersList.Clear()
                sqlConnection.Open()
                sqlDataReader = sqlCommand.ExecuteReader()
                Do While sqlDataReader.Read
                    ' Each row becomes a report item loaded by its ItemStamp. The DR number is
                    ' stored at the same position, so both lists stay index-aligned.
                    EngineeringReportReportItems.Add(New cls_EngineeringReportReportItem(sqlDataReader.Item("ItemStamp").ToString, _ConnectionString))
                    DRNumbersList.Add(sqlDataReader.Item("Number").ToString)
                Loop
                sqlDataReader.Close()
                sqlConnection.Close()
            Catch ex As Exception
                sqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "clsEngineeringReport procFilterBy ZALVINIAError1", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            'Loading detail portion of timesheet for conditional formating purposes, if the Deck ER has less rows than the Engine ER
            Dim sqlERDWhereString As String = ""
            ' This command shares the connection with the header query. That connection is closed
            ' above, so it is opened again before use.
            Dim sqlCommandERDWhere As New SqlClient.SqlCommand("", sqlConnection)
            For idx As Integer = 0 To Me.DRNumbersList.Count - 1
                If idx = 0 Then
                    ' This builds one named parameter per DR number, for example
                    ' "@DRNumber0,@DRNumber1", so no number is placed into the SQL text directly.
                    sqlERDWHERE = sqlERDWHERE + "@DRNumber" + idx.ToString
                Else
                    sqlERDWHERE = sqlERDWHERE + "," + "@DRNumber" + idx.ToString
                End If
                sqlCommandERDWhere.Parameters.AddWithValue("@DRNumber" + idx.ToString, Me.DRNumbersList(idx).ToString)
            Next

            ' Detail rows are ordered by item date, then DR number, then item count, matching the
            ' order the report shows them.
            sqlERDWHERE = sqlERDWHERE + ") ORDER BY ERD_DRItemDate ASC, ERD_DRNumber ASC, ERD_DRItemCount ASC"
            sqlERDWhereString = sqlERDEPORTSELECT + sqlERDWHERE
            sqlCommandERDWhere.CommandText = sqlERDWhereString

            ' This is skipped when no headers matched, since "IN ()" with no values would not be
            ' valid SQL.
            If Me.DRNumbersList.Count > 0 Then
                Try
                    sqlConnection.Open()
                    sqlDataReader = sqlCommandERDWhere.ExecuteReader()
                    Do While sqlDataReader.Read
                        ' Only non-deleted detail rows (ERD_IsDeleted = 'False') whose DR number
                        ' is in the header list are loaded, each by its ERD_ItemStamp.
                        EngineeringReportDetailItems.Add(New cls_EngineeringReportDetailItem(sqlDataReader.Item("ERD_ItemStamp").ToString, _ConnectionString))
                    Loop
                    sqlDataReader.Close()
                    sqlConnection.Close()
                Catch ex As Exception
                    sqlConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "clsEngineeringReport procFilterBy ZALVINIAError2", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub
#End Region
End Class
