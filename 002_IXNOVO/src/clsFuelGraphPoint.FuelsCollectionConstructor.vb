' Computes one point of a fuel graph inside the constructor: it derives a date window from the
' grouping type and subrange label, sums consumption, delivery and survey quantities from
' DRFuelOperation, and sums distance, hours and an hour-weighted weather factor from DRItems. With
' standard roundtrips only set, DRHeaders in the window are first filtered by distance and, with a
' nonzero standard time, by summed sea hours; only operations and items of the surviving reports
' then count. Every grouping repeats this pipeline with its own window. Each query opens its own
' connection, and a failed step shows a message while later steps still run.
Partial Public Class clsFuelGraphPoint
    Implements IDisposable

#Region " CONSTRUCTION OF OBJECT "
    ''' <summary>
    ''' Initializes a new instance of the <see cref="clsFuelGraphPoint"/> class.
    ''' </summary>
    ''' <param name="FuelsCollection">The fuels collection.</param>
    ''' <param name="DateInitial">The date initial.</param>
    ''' <param name="DateFinal">The date final.</param>
    ''' <param name="DateInitialFixed">The date initial fixed.</param>
    ''' <param name="DateFinalFixed">The date final fixed.</param>
    ''' <param name="Subrange">The subrange.</param>
    ''' <param name="GroupingType">Type of the grouping.</param>
    ''' <param name="IsNormalized">if set to <c>true</c> [is normalized].</param>
    ''' <param name="StandardRoundtripOnly">if set to <c>true</c> [standard roundtrip only].</param>
    ''' <param name="StandardDistance">The standard distance.</param>
    ''' <param name="StandardTime">The standard time.</param>
    ''' <param name="StandardDistancePercent">The standard distance percent.</param>
    ''' <param name="StandardTimePercent">The standard time percent.</param>
    ''' <param name="VesselConnectionString">The vessel connection string.</param>
    Public Sub New(ByVal FuelsCollection As List(Of String),
                   ByVal DateInitial As Date,
                   ByVal DateFinal As Date,
                   ByVal DateInitialFixed As Date,
                   ByVal DateFinalFixed As Date,
                   ByVal Subrange As String,
                   ByVal GroupingType As String,
                   ByVal IsNormalized As Boolean,
                   ByVal StandardRoundtripOnly As Boolean,
                   ByVal StandardDistance As Single,
                   ByVal StandardTime As Single,
                   ByVal StandardDistancePercent As Integer,
                   ByVal StandardTimePercent As Integer,
                   ByVal VesselConnectionString As String)

        ' An empty connection string makes each grouping branch leave the Select before any query
        ' runs. All totals then keep the zero values set below, and only the closing X-value
        ' default and the rounding run.
        _ConnectionString = VesselConnectionString
        _FuelName = ""
        ' The fuel list drives every fuel query. Each entry becomes one @FuelN parameter in list
        ' order, and the same index builds the IN placeholders, so the two loops in each branch
        ' must stay in step.
        FuelsSelected = FuelsCollection
        ' The fixed dates bound the calendar and master groupings: their start is raised to the
        ' fixed initial date and their end lowered to 23:59 of the fixed final date. The -none-
        ' grouping uses only the fixed initial date, and the voyage groupings apply neither one
        ' here.
        datDateInitialFixed = DateInitialFixed
        datDateFinalFixed = DateFinalFixed
        ' These hold the user's range. The -none- grouping may overwrite them with the fixed
        ' initial date. The calendar and master groupings use them as a second clamp after the
        ' fixed dates. The voyage groupings pass them straight to the queries for an empty or
        ' '-none-' label.
        _DateInitial = DateInitial
        _DateFinal = DateFinal
        ' These settings drive the standard-roundtrip filter. Each header's Distance goes to
        ' IsInRange with the standard distance and its percent, and each report's summed sea hours
        ' go with the standard time and its percent. A standard time of 0 turns the hour check
        ' off.
        _StandardRoundtripsOnly = StandardRoundtripOnly
        _StandardDistance = StandardDistance
        _StandardTime = StandardTime
        _StandardDistancePercent = StandardDistancePercent
        _StandardTimePercent = StandardTimePercent
        ' _RoundtripsTotal counts every header read in the window, including those the distance
        ' check rejects. _RoundtripsStandard ends as the number that passed every check. Both stay
        ' 0 when the standard filter is off or when the header query fails before its first row.
        _RoundtripsTotal = 0
        _RoundtripsStandard = 0
        ' The subrange label becomes the point's X value. Depending on the grouping, it is also
        ' parsed below as a day, a month, a quarter, a year, a voyage number or a pair of dates.
        _X_Value = Subrange

        'PARTIAL: FUEL CONSUMPTION - FUEL DELIVERY - FUEL SURVEY
        _Y_ValueConsumption = 0
        ' Delivery and survey sums come from the same fuel query as consumption, split by
        ' OperationKind, so within a grouping all three cover the same fuels, window and reports.
        _Y_ValueDelivery = 0
        _Y_ValueSurvey = 0

        'PARTIAL: FUEL CONSUMPTION - FUEL SURVEY
        _Y_ValueConsumptionSurveyed = 0

        'PARTIAL: FUEL CONSUMPTION - FUEL SURVEY NORMALIZED 
        _Y_ValueConsumptionSurveyedNormalized = 0

        'PARTIAL: FUEL CONSUMPTION - FUEL SURVEY AVERAGE
        _Y_ValueConsumptionSurveyedAverege = 0

        'PARTIAL: DISTANCE GONE
        _Y_ValueDistanceGone = 0

        'PARTIAL: WEATHER FACTOR
        _Y_ValueWeatherFactor = 0

        'PARTIAL: HOUR BEGIN - HOUR END - HOURS SINGLE TOTAL
        HourBegin = ""
        ' HourBegin, HourEnd and HoursSingle are overwritten row by row in the item loops, so
        ' after construction they hold the last item's values. If the first item read has null
        ' hour columns, HoursToSingle receives these empty strings.
        HourEnd = ""
        HoursSingle = 0

        'PARTIAL:  AVERAGE WEATHER INFO
        WeatherWindForce = 0
        ' The weather fields are also overwritten per item and keep the last non-null values read.
        ' The hull direction stays '-' when no item supplies one, and force and sea state stay 0.
        WeatherSeaState = 0
        WeatherHullDirection = "-"

        'Roundtrips without [Distance] and [Time]
        Dim sldSortedRoundtripsTotal As New SortedList(Of String, String)

        ' sldSortedRoundtripsTotal, declared above, holds report numbers as both key and value. It
        ' is filled only when the standard filter is on, and its keys then select operations and
        ' items. A GroupingType that matches no case runs no query and leaves every total at zero.
        Select Case GroupingType
            ' -none- takes the user's range itself as the window, raised only by the fixed initial
            ' date, and widens a midnight final date to the whole day.
            Case "-none-"
                If _ConnectionString = "" Then Exit Select
                ' This connection serves only the fuel query. The header and sea-hour checks open
                ' connections of their own, and the fuel connection is opened only after those
                ' checks finish.
                Dim cnFuelGraphPoint As New SqlClient.SqlConnection(_ConnectionString)
                Dim strWhereFuels As String = ""
                Dim intFuels As Integer = 0
                ' The IN list is built from placeholders, not from fuel names. Example: with two
                ' fuels the loop yields ' FuelName IN (@Fuel0,@Fuel1,' and the step after the loop
                ' closes the list.
                strWhereFuels = " FuelName IN ("
                For intFuels = 0 To FuelsSelected.Count - 1
                    strWhereFuels = strWhereFuels & "@Fuel" & intFuels.ToString & ","
                Next
                ' The empty literal takes up the comma the loop leaves after the last placeholder,
                ' so the clause is well formed for any count. With no fuels, the list holds just
                ' that literal and no @FuelN parameter is added.
                strWhereFuels = strWhereFuels & "'')"
                ' The lower bound is included and the upper bound, one minute after the final
                ' date, left out, so an operation at midnight or in the last minute of a whole day
                ' counts. The DRHeaders and DRItems queries below use BETWEEN, which includes both
                ' ends.
                Dim cmdText As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted " &
                    "FROM DRFuelOperation " &
                    "WHERE" & strWhereFuels & " AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) " &
                    "ORDER BY OperationDate ASC"
                Dim cmdCommand As New SqlClient.SqlCommand(cmdText, cnFuelGraphPoint)
                For intFuels = 0 To FuelsSelected.Count - 1
                    ' Parameter names are rebuilt with the same index as the placeholders, so
                    ' @Fuel0 binds the first list entry, @Fuel1 the second, and so on. ElementAt
                    ' walks the list by position.
                    cmdCommand.Parameters.AddWithValue("@Fuel" & intFuels.ToString, FuelsSelected.ElementAt(intFuels))
                Next

                ' A start before the fixed initial date is raised to it. The new value is written
                ' into _DateInitial itself, so afterwards the field no longer holds the caller's
                ' date.
                If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                    _DateInitial = datDateInitialFixed
                End If
                ' A final date before the fixed initial date is moved onto the fixed initial date
                ' as well. With that date at midnight, the widening below turns the window into
                ' that single day.
                If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then
                    _DateFinal = datDateInitialFixed
                End If

                ' datDateInitial and datDateFinal form the window shared by the fuel query, the
                ' header query and the item query below.
                datDateInitial = _DateInitial
                ' A final date at exactly midnight (hour 0, minute 0) is read as a whole day and
                ' widened to 23:59 of that day. A final date with any other time is used as given.
                ' The fuel query adds the last minute, so an operation at 23:59:30 is counted.
                If _DateFinal.Hour = 0 And _DateFinal.Minute = 0 Then
                    datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                Else
                    datDateFinal = _DateFinal
                End If

                cmdCommand.Parameters.AddWithValue("@DateInitial", datDateInitial)
                cmdCommand.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))

                'WITH COMPARISON WITH STANDARD ROUNDTRIP ONLY
                If StandardRoundtripsOnly Then
                    ' With the standard filter on, report headers whose DateDRBegin lies in the
                    ' window are read first. Their Number values become the keys that later select
                    ' fuel operations by DRNumber and items by OwnerNumber.
                    Dim cnFuelGraphPointRoundtrip As New SqlClient.SqlConnection(_ConnectionString)
                    Try
                        Dim strSQLFuelGraphPointRoundtrip As String = "SELECT Number, Distance " &
                            "FROM DRHeaders " &
                            "WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"

                        Dim cmdFuelGraphPointRoundtrip As New SqlClient.SqlCommand(strSQLFuelGraphPointRoundtrip, cnFuelGraphPointRoundtrip)
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        ' The header query takes datDateFinal without the extra minute. A header
                        ' beginning at 23:59:30 on the last day therefore falls outside, while a
                        ' fuel operation at that moment is counted.
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateFinal", datDateFinal)

                        cnFuelGraphPointRoundtrip.Open()

                        Dim drdFuelGraphPointRoundtrip = cmdFuelGraphPointRoundtrip.ExecuteReader
                        Do While drdFuelGraphPointRoundtrip.Read
                            ' Each header read is counted before the distance test, so
                            ' _RoundtripsTotal includes rejected ones. Example: five headers of
                            ' which three pass give a total of 5 and, before the time check, three
                            ' stored keys.
                            _RoundtripsTotal += 1
                            ' Passing headers are stored under their Number text. SortedList.Add
                            ' throws on a key already present, so a repeated Number ends the read
                            ' through the Catch, keeping the keys added before it.
                            If IsInRange(drdFuelGraphPointRoundtrip.Item("Distance"), StandardDistance, StandardDistancePercent) Then
                                sldSortedRoundtripsTotal.Add(drdFuelGraphPointRoundtrip.Item("Number").ToString, drdFuelGraphPointRoundtrip.Item("Number").ToString)
                            End If
                        Loop
                        drdFuelGraphPointRoundtrip.Close()
                        cnFuelGraphPointRoundtrip.Close()
                    Catch ex As Exception
                        ' On failure the message is shown and construction continues. The time
                        ' check and the sums below then work on whatever keys were stored before
                        ' the error.
                        cnFuelGraphPointRoundtrip.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    'TIMED ROUNDTRIPS
                    If StandardTime <> 0 Then
                        ' This time check runs only when StandardTime is not 0 and at least one
                        ' roundtrip passed the distance check.
                        If sldSortedRoundtripsTotal.Count <> 0 Then
                            ' Reports that fail the time check are gathered here and removed only
                            ' after the loop. Removing from sldSortedRoundtripsTotal while walking
                            ' it by ElementAt index would shift later entries and skip some.
                            Dim sldRoundtripsIncorrectHours As New SortedList(Of String, String)
                            'Use roundtrips total for add the time
                            For intRoundtripTotalIndex As Integer = 0 To sldSortedRoundtripsTotal.Count - 1
                                ' A new connection and query run for each kept report, so the
                                ' number of database calls grows with the number of reports that
                                ' passed the distance check.
                                Dim cnSeaHours As New SqlClient.SqlConnection(_ConnectionString)
                                Try
                                    Dim strSQLSeaHours As String = "SELECT OwnerNumber, HourBegin, HourEnd " &
                                        "FROM DRItems " &
                                        "WHERE OwnerNumber=@DailyReport " &
                                        "AND Type='Sea' " &
                                        "AND IsDeleted='False'"

                                    Dim cmdSeaHours As New SqlClient.SqlCommand(strSQLSeaHours, cnSeaHours)
                                    ' The report key is matched against DRItems.OwnerNumber, and
                                    ' only Sea items that are not deleted are read. Their hours
                                    ' decide whether the report stays.
                                    cmdSeaHours.Parameters.AddWithValue("@DailyReport", sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    cnSeaHours.Open()
                                    Dim drdSeaHours = cmdSeaHours.ExecuteReader
                                    ' TotalHours restarts at 0 for each report and sums
                                    ' HoursToSingle over its Sea items. Example: items of 10.5 and
                                    ' 13.5 hours give 24, which is then compared with the standard
                                    ' time.
                                    Dim TotalHours As Single = 0
                                    Do While drdSeaHours.Read
                                        'IF HoursBegin AND HoursEnd ARE NOT NULL 
                                        If Not drdSeaHours.Item("HourBegin") Is DBNull.Value And
                                            Not drdSeaHours.Item("HourEnd") Is DBNull.Value Then

                                            TotalHours += HoursToSingle(drdSeaHours.Item("HourBegin").ToString, drdSeaHours.Item("HourEnd").ToString)
                                        End If
                                    Loop

                                    ' A report with no usable Sea items keeps a total of 0 and is
                                    ' judged on that value. Every report that IsInRange rejects is
                                    ' marked for removal.
                                    If Not IsInRange(TotalHours, StandardTime, StandardTimePercent) Then
                                        sldRoundtripsIncorrectHours.Add(sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key, sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    End If

                                    drdSeaHours.Close()
                                    cnSeaHours.Close()
                                Catch ex As Exception
                                    ' A failure for one report shows a message and moves on to the
                                    ' next. The mark is added only after a successful read, so
                                    ' that report stays in the kept set.
                                    cnSeaHours.Close()
                                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                            If sldRoundtripsIncorrectHours.Count <> 0 Then
                                For intRoundtripTotalIndex As Integer = 0 To sldRoundtripsIncorrectHours.Count - 1
                                    ' Marked keys are removed from the kept set. Example: of five
                                    ' distance-passing reports, two with sea hours out of range
                                    ' leave three, and three becomes _RoundtripsStandard below.
                                    sldSortedRoundtripsTotal.Remove(sldRoundtripsIncorrectHours.ElementAt(intRoundtripTotalIndex).Key)
                                Next
                            End If
                            'Apply compare with time
                        End If
                    End If
                    'Quantity of roundtrips with distances
                    _RoundtripsStandard = sldSortedRoundtripsTotal.Count

                    ' The fuel connection opens only after the header and hour checks, because the
                    ' key test in this loop needs the final kept set.
                    Try
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            ' Operations with no kind or no report number cannot be tied to a kept
                            ' report and are skipped. AndAlso keeps DRNumber from being read when
                            ' the kind is already null.
                            If drdFuelConsumption.Item("OperationKind") IsNot DBNull.Value AndAlso drdFuelConsumption.Item("DRNumber") IsNot DBNull.Value Then
                                ' The lookup compares the DRNumber text with the stored Number
                                ' text exactly, so a report contributes only when both columns
                                ' produce the same string.
                                If sldSortedRoundtripsTotal.IndexOfKey(drdFuelConsumption.Item("DRNumber").ToString) <> -1 Then
                                    ' Only kinds C, D and S are summed; any other kind passes
                                    ' without effect. CDbl on a null Quantity raises an error,
                                    ' which leaves the loop through the Catch with the sums
                                    ' reached so far.
                                    Select Case drdFuelConsumption.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "D"
                                            _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                    End Select
                                End If
                            End If
                        Loop

                        ' Example: consumption 120 and survey 20 give 100 surveyed consumption;
                        ' with 4 kept reports, the average below is 25.
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        ' With no kept reports, no operation matched and the sums are 0. The
                        ' average then stays at 0 instead of dividing by zero.
                        If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()

                    Catch ex As Exception
                        ' If the read fails partway, the sums keep what was added, and the
                        ' subtraction and the average above may not have run. Surveyed consumption
                        ' can therefore stay 0 while consumption is not.
                        cnFuelGraphPoint.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    'Modif 15 01 2013
                    'Add DR liner with operationDate IsFixed
                    Try
                        ' Without the filter, every operation in the window counts whatever its
                        ' report number. _RoundtripsStandard stays 0, and the per-report average
                        ' is left at 0.
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            ' Only the kind is tested for null here. DRNumber is never read, so
                            ' operations without a report number are counted too.
                            If Not drdFuelConsumption.Item("OperationKind") Is DBNull.Value Then
                                Select Case drdFuelConsumption.Item("OperationKind").ToString
                                    Case "C"
                                        _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "D"
                                        _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "S"
                                        _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                End Select
                            End If
                        Loop

                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()
                    Catch ex As Exception
                        cnFuelGraphPoint.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

                If _ConnectionString = "" Then Exit Select
                ' Items are read for distance, hours and weather over the same window, and the
                ' query drops rows whose Distance is 0. DateEnd is tested with BETWEEN against
                ' datDateFinal, so an item ending at 23:59:30 on the last day falls outside.
                Dim cnDRItem As New SqlClient.SqlConnection(_ConnectionString)
                Dim strSQLDRItem As String = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance " &
                    "FROM DRItems " &
                    "WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"
                'Modif 15 01 2013
                'Add DR liner with operationDate IsFixed
                Dim cmdDRItem As New SqlClient.SqlCommand(strSQLDRItem, cnDRItem)
                cmdDRItem.Parameters.AddWithValue("@DateInitial", datDateInitial)
                cmdDRItem.Parameters.AddWithValue("@DateFinal", datDateFinal)

                ' With the filter on, an item counts only when its OwnerNumber is a kept report.
                ' With the filter off, every item the query returns counts.
                If StandardRoundtripsOnly Then
                    Try
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            ' A null OwnerNumber cannot match a kept key, so such an item adds
                            ' nothing at all: no distance and no hours.
                            If Not drdDRItem.Item("OwnerNumber") Is DBNull.Value Then
                                If sldSortedRoundtripsTotal.IndexOfKey(drdDRItem.Item("OwnerNumber").ToString) <> -1 Then
                                    If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                        ' A null Distance adds nothing to the distance sum, but
                                        ' the item's hours and weather still count toward the
                                        ' weather average.
                                        _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                                    End If
                                    If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                        ' A null HourBegin or HourEnd leaves the value from the
                                        ' previous counted item in place, or the empty string set
                                        ' at the start for the first item. HoursToSingle below is
                                        ' then called with that value.
                                        HourBegin = drdDRItem.Item("HourBegin").ToString
                                    End If
                                    If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                        HourEnd = drdDRItem.Item("HourEnd").ToString
                                    End If
                                    If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                        ' Wind force and sea state take the column value as it
                                        ' comes. As with the hour fields, a null keeps the earlier
                                        ' value.
                                        WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                                    End If
                                    If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                        WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                                    End If
                                    If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                        WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                                    End If

                                    'Call function of hours single total calculation
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)

                                    ' The factor is weighted by this item's hours.
                                    ' funFixWeatherFactor runs after this row's weather fields are
                                    ' assigned, so moving the call above those assignments would
                                    ' change the values present when it runs.
                                    _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                                    ' _Hours collects the weights, and after the loop it becomes
                                    ' the divisor.
                                    _Hours += HoursSingle
                                End If
                            End If
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' The sum of factor times hours is divided by the total hours and rounded
                        ' to two decimals. Example: factor 1.2 over 10 hours and 0.8 over 30 hours
                        ' give (12 + 24) / 40 = 0.9. With no hours at all, the factor is 0 instead
                        ' of a division by zero.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        ' After a failure inside the loop the division is skipped, so the weather
                        ' factor keeps its running sum of factor times hours rather than an
                        ' average.
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    'Modif 15 01 2013
                    'Add DR liner with operationDate IsFixed
                    Try
                        ' Without the filter, every item from the query counts, with no
                        ' OwnerNumber check. Null hour and weather values carry over from the
                        ' previous item as in the filtered branch.
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                            End If
                            If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                HourBegin = drdDRItem.Item("HourBegin").ToString
                            End If
                            If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                HourEnd = drdDRItem.Item("HourEnd").ToString
                            End If
                            If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                            End If
                            If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                            End If
                            If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                            End If

                            'Call function of hours single total calculation
                            HoursSingle = HoursToSingle(HourBegin, HourEnd)

                            ' Weighting by hours works as in the filtered branch, but over all
                            ' items in the window rather than only those of kept reports.
                            _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                            _Hours += HoursSingle
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' Example: a single item of 6 hours with a factor of 1.5 gives 9 / 6 =
                        ' 1.5. Items whose hours come out as 0 add nothing to either sum.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        ' As in the filtered branch, a failure here leaves the factor as its
                        ' undivided running sum and the distance sum partial.
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

            ' Daily reads the subrange as one date and spans from it to 23 hours 59 minutes later.
            ' It then narrows that span first by the fixed range and then by the user's range.
            Case "Daily"

                If _ConnectionString = "" Then Exit Select
                ' The fuel query is built as in -none-, with one placeholder per selected fuel and
                ' the list closed by the empty literal.
                Dim cnFuelGraphPoint As New SqlClient.SqlConnection(_ConnectionString)
                Dim strWhereFuels As String
                Dim intFuels As Integer
                strWhereFuels = " FuelName IN ("
                For intFuels = 0 To FuelsSelected.Count - 1
                    strWhereFuels = strWhereFuels & "@Fuel" & intFuels.ToString & ","
                Next
                strWhereFuels = strWhereFuels & "'')"
                ' Same included start and left-out end (one minute after the 23:59 final) on
                ' OperationDate as the other whole-day groupings.
                Dim cmdText As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted " &
                    "FROM DRFuelOperation " &
                    "WHERE" & strWhereFuels & " AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) " &
                    "ORDER BY OperationDate ASC"
                Dim cmdCommand As New SqlClient.SqlCommand(cmdText, cnFuelGraphPoint)
                ' Placeholders and parameters share the index, so the N-th fuel binds @FuelN.
                For intFuels = 0 To FuelsSelected.Count - 1
                    cmdCommand.Parameters.AddWithValue("@Fuel" & intFuels.ToString, FuelsSelected.ElementAt(intFuels))
                Next
                ' CDate parses the label with the current culture. A label it cannot read raises
                ' an error here, outside any Try, and the exception leaves the constructor.
                datDateInitial = CDate(Subrange)
                ' The end is 23 hours 59 minutes after the start. A time part in the label would
                ' shift both ends by that time.
                datDateFinal = CDate(Subrange).AddHours(23).AddMinutes(59)

                ' The start is raised to the fixed initial date when it is earlier. Example: a day
                ' wholly before the fixed initial date ends up with a start later than its end, so
                ' every query below returns nothing.
                If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                    datDateInitial = datDateInitialFixed
                End If
                ' The end is lowered to 23:59 of the fixed final date when it is later, so the
                ' last allowed day is still covered in full.
                If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                End If

                ' The user's range narrows the window the same way: the later start and the
                ' earlier end win. The user's final date is widened to 23:59 before the
                ' comparison.
                If datDateInitial.ToBinary < _DateInitial.ToBinary Then
                    datDateInitial = _DateInitial
                End If
                If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                End If

                cmdCommand.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' The fuel query gets one minute past datDateFinal for its exclusive end, while
                ' the header and item queries get datDateFinal itself.
                cmdCommand.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))

                'WITH COMPARISON WITH STANDARD ROUNDTRIP ONLY
                If StandardRoundtripsOnly Then
                    ' The day's headers are checked by distance and then by sea hours exactly as
                    ' in -none-. Only the clamped window of the day differs.
                    Dim cnFuelGraphPointRoundtrip As New SqlClient.SqlConnection(_ConnectionString)
                    Try
                        Dim strSQLFuelGraphPointRoundtrip As String = "SELECT Number, Distance " &
                            "FROM DRHeaders " &
                            "WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"

                        Dim cmdFuelGraphPointRoundtrip As New SqlClient.SqlCommand(strSQLFuelGraphPointRoundtrip, cnFuelGraphPointRoundtrip)
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateFinal", datDateFinal)

                        cnFuelGraphPointRoundtrip.Open()

                        Dim drdFuelGraphPointRoundtrip = cmdFuelGraphPointRoundtrip.ExecuteReader
                        Do While drdFuelGraphPointRoundtrip.Read
                            _RoundtripsTotal += 1
                            ' A header that passes IsInRange is stored under its Number. A
                            ' repeated Number makes Add throw and ends the read through the Catch.
                            If IsInRange(drdFuelGraphPointRoundtrip.Item("Distance"), StandardDistance, StandardDistancePercent) Then
                                sldSortedRoundtripsTotal.Add(drdFuelGraphPointRoundtrip.Item("Number").ToString, drdFuelGraphPointRoundtrip.Item("Number").ToString)
                            End If
                        Loop

                        drdFuelGraphPointRoundtrip.Close()
                        cnFuelGraphPointRoundtrip.Close()
                    Catch ex As Exception
                        ' A failure here shows a message, and the checks that follow run on the
                        ' keys stored so far.
                        cnFuelGraphPointRoundtrip.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    'TIMED ROUNDTRIPS
                    If StandardTime <> 0 Then
                        If sldSortedRoundtripsTotal.Count <> 0 Then
                            ' Failing reports are collected first and removed after the pass,
                            ' which keeps the ElementAt indexes stable during the walk.
                            Dim sldRoundtripsIncorrectHours As New SortedList(Of String, String)
                            'Use roundtrips total for add the time
                            For intRoundtripTotalIndex As Integer = 0 To sldSortedRoundtripsTotal.Count - 1
                                Dim cnSeaHours As New SqlClient.SqlConnection(_ConnectionString)
                                Try
                                    Dim strSQLSeaHours As String = "SELECT OwnerNumber, HourBegin, HourEnd " &
                                        "FROM DRItems " &
                                        "WHERE OwnerNumber=@DailyReport " &
                                        "AND Type='Sea' " &
                                        "AND IsDeleted='False'"

                                    Dim cmdSeaHours As New SqlClient.SqlCommand(strSQLSeaHours, cnSeaHours)
                                    ' The current key goes in as @DailyReport and is matched with
                                    ' DRItems.OwnerNumber for Sea items.
                                    cmdSeaHours.Parameters.AddWithValue("@DailyReport", sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    cnSeaHours.Open()
                                    Dim drdSeaHours = cmdSeaHours.ExecuteReader
                                    Dim TotalHours As Single = 0
                                    Do While drdSeaHours.Read
                                        'IF HoursBegin AND HoursEnd ARE NOT NULL 
                                        If Not drdSeaHours.Item("HourBegin") Is DBNull.Value And
                                            Not drdSeaHours.Item("HourEnd") Is DBNull.Value Then

                                            ' HoursToSingle turns each item's begin and end text
                                            ' into hours, and these are summed for the report.
                                            TotalHours += HoursToSingle(drdSeaHours.Item("HourBegin").ToString, drdSeaHours.Item("HourEnd").ToString)
                                        End If
                                    Loop

                                    ' A total that IsInRange rejects against the standard time and
                                    ' its percent marks the report for removal.
                                    If Not IsInRange(TotalHours, StandardTime, StandardTimePercent) Then
                                        sldRoundtripsIncorrectHours.Add(sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key, sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    End If

                                    drdSeaHours.Close()
                                    cnSeaHours.Close()
                                Catch ex As Exception
                                    cnSeaHours.Close()
                                    ' One report's failure is shown and skipped. That report stays
                                    ' kept, because its mark was never added.
                                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                            If sldRoundtripsIncorrectHours.Count <> 0 Then
                                For intRoundtripTotalIndex As Integer = 0 To sldRoundtripsIncorrectHours.Count - 1
                                    ' Removing the marked keys leaves the reports that passed both
                                    ' checks.
                                    sldSortedRoundtripsTotal.Remove(sldRoundtripsIncorrectHours.ElementAt(intRoundtripTotalIndex).Key)
                                Next
                            End If
                            'Apply compare with time
                        End If
                    End If
                    'Quantity of roundtrips with distances
                    _RoundtripsStandard = sldSortedRoundtripsTotal.Count

                    Try
                        ' The fuel read starts only now, because its key test needs the final kept
                        ' set.
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            ' Both kind and report number must be present. AndAlso avoids reading
                            ' DRNumber when the kind is null.
                            If drdFuelConsumption.Item("OperationKind") IsNot DBNull.Value AndAlso drdFuelConsumption.Item("DRNumber") IsNot DBNull.Value Then
                                ' Only operations whose DRNumber text equals a kept Number are
                                ' summed.
                                If sldSortedRoundtripsTotal.IndexOfKey(drdFuelConsumption.Item("DRNumber").ToString) <> -1 Then
                                    ' C, D and S go to consumption, delivery and survey; other
                                    ' kinds are not summed.
                                    Select Case drdFuelConsumption.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "D"
                                            _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                    End Select
                                End If
                            End If
                        Loop

                        ' Surveyed consumption can be negative when the surveys of kept reports
                        ' exceed their consumption.
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        ' The average is computed only when at least one roundtrip passed the
                        ' checks.
                        If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()

                    Catch ex As Exception
                        cnFuelGraphPoint.Close()
                        ' A failure leaves the partial sums in place, and the subtraction and the
                        ' average may not have run.
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    'Modif 15 01 2013
                    'Add DR liner with operationDate IsFixed
                    Try
                        ' Without the filter, all operations of the day count and no per-report
                        ' average is computed.
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            ' Only a null kind is skipped here; the report number is not needed.
                            If Not drdFuelConsumption.Item("OperationKind") Is DBNull.Value Then
                                Select Case drdFuelConsumption.Item("OperationKind").ToString
                                    Case "C"
                                        _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "D"
                                        _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "S"
                                        _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                End Select
                            End If
                        Loop

                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()
                    Catch ex As Exception
                        cnFuelGraphPoint.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If


                If _ConnectionString = "" Then Exit Select
                ' The item query uses the same clamped day. DateEnd is tested inclusive at both
                ' ends, and items with Distance 0 are left out.
                Dim cnDRItem As New SqlClient.SqlConnection(_ConnectionString)
                Dim strSQLDRItem As String = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance " &
                    "FROM DRItems " &
                    "WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"
                'Modif 15 01 2013
                'Add DR liner with operationDate IsFixed
                Dim cmdDRItem As New SqlClient.SqlCommand(strSQLDRItem, cnDRItem)
                cmdDRItem.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' The end is datDateFinal without the extra minute, so the item window ends at
                ' 23:59:00.
                cmdDRItem.Parameters.AddWithValue("@DateFinal", datDateFinal)

                ' Filtering by kept report applies only with the standard option; otherwise all
                ' items of the day count.
                If StandardRoundtripsOnly Then
                    Try
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            If Not drdDRItem.Item("OwnerNumber") Is DBNull.Value Then
                                ' An item is kept only when its OwnerNumber text is a key of the
                                ' kept set.
                                If sldSortedRoundtripsTotal.IndexOfKey(drdDRItem.Item("OwnerNumber").ToString) <> -1 Then
                                    If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                        ' Distance sums every kept item whose Distance is not
                                        ' null.
                                        _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                                    End If
                                    If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                        ' A null hour column keeps the previous item's text, and
                                        ' HoursToSingle then uses that text for this item too.
                                        HourBegin = drdDRItem.Item("HourBegin").ToString
                                    End If
                                    If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                        HourEnd = drdDRItem.Item("HourEnd").ToString
                                    End If
                                    If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                        WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                                    End If
                                    If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                        WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                                    End If
                                    If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                        WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                                    End If

                                    'Call function of hours single total calculation
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)

                                    ' Each item's factor is multiplied by its hours before
                                    ' summing. This happens after the weather fields for this row
                                    ' have been set.
                                    _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                                    _Hours += HoursSingle
                                End If
                            End If
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' The weighted sum becomes an hour-weighted average rounded to two
                        ' decimals; zero total hours give 0.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        ' A failure skips the division, leaving the running weighted sum in the
                        ' factor.
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    'Modif 15 01 2013
                    'Add DR liner with operationDate IsFixed
                    Try
                        ' Without the filter, every item of the day is summed and weighted,
                        ' whatever its report.
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                            End If
                            If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                HourBegin = drdDRItem.Item("HourBegin").ToString
                            End If
                            If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                HourEnd = drdDRItem.Item("HourEnd").ToString
                            End If
                            If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                            End If
                            If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                            End If
                            If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                            End If

                            'Call function of hours single total calculation
                            HoursSingle = HoursToSingle(HourBegin, HourEnd)

                            _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                            _Hours += HoursSingle
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' Example: items of 4 and 12 hours with factors 2 and 1 give (8 + 12) / 16
                        ' = 1.25.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

            ' Monthly reads a year and a month from the label and spans the whole month, from the
            ' first day at 00:00 to the last day at 23:59. The span is then clamped.
            Case "Monthly"

                If _ConnectionString = "" Then Exit Select
                ' The fuel query matches the other calendar groupings, with an inclusive start and
                ' an exclusive end one minute after datDateFinal.
                Dim cnFuelGraphPoint As New SqlClient.SqlConnection(_ConnectionString)
                Dim strWhereFuels As String
                Dim intFuels As Integer
                strWhereFuels = " FuelName IN ("
                For intFuels = 0 To FuelsSelected.Count - 1
                    strWhereFuels = strWhereFuels & "@Fuel" & intFuels.ToString & ","
                Next
                strWhereFuels = strWhereFuels & "'')"
                Dim cmdText As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted " &
                    "FROM DRFuelOperation " &
                    "WHERE" & strWhereFuels & " AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) " &
                    "ORDER BY OperationDate ASC"
                Dim cmdCommand As New SqlClient.SqlCommand(cmdText, cnFuelGraphPoint)
                For intFuels = 0 To FuelsSelected.Count - 1
                    cmdCommand.Parameters.AddWithValue("@Fuel" & intFuels.ToString, FuelsSelected.ElementAt(intFuels))
                Next
                ' The year is the first four characters and the month is everything from index 5
                ' on, so the fifth character is skipped as a separator. Example: a seven-character
                ' label ending in '11' gives month 11, and a six-character one ending in '3' gives
                ' month 3.
                datDateInitial = New Date(CInt(Subrange.Substring(0, 4)), CInt(Subrange.Substring(5, Subrange.Length - 5)), 1)
                ' DaysInMonth gives the last day, so month 2 ends on day 29 in a leap year and on
                ' day 28 otherwise, and month 4 ends on day 30. A month outside 1 to 12, or a part
                ' that is not numeric, makes this line throw outside any Try.
                datDateFinal = New Date(CInt(Subrange.Substring(0, 4)), CInt(Subrange.Substring(5, Subrange.Length - 5)),
                                            Date.DaysInMonth(CInt(Subrange.Substring(0, 4)), CInt(Subrange.Substring(5, Subrange.Length - 5))), 23, 59, 0)

                ' The month is clipped to the fixed range first: its start is raised to the fixed
                ' initial date and its end lowered to 23:59 of the fixed final date.
                If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                    datDateInitial = datDateInitialFixed
                End If
                If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                End If

                ' The user's range then clips it again, so a month only partly inside the user's
                ' range shrinks to that part.
                If datDateInitial.ToBinary < _DateInitial.ToBinary Then
                    datDateInitial = _DateInitial
                End If
                If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                End If

                cmdCommand.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' @DateFinal for the fuel query is one minute after datDateFinal, so the month's
                ' last minute is included.
                cmdCommand.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))

                'WITH COMPARISON WITH STANDARD ROUNDTRIP ONLY
                If StandardRoundtripsOnly Then
                    ' The header and sea-hour checks repeat over the month's clamped window.
                    Dim cnFuelGraphPointRoundtrip As New SqlClient.SqlConnection(_ConnectionString)
                    Try
                        Dim strSQLFuelGraphPointRoundtrip As String = "SELECT Number, Distance " &
                            "FROM DRHeaders " &
                            "WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"

                        Dim cmdFuelGraphPointRoundtrip As New SqlClient.SqlCommand(strSQLFuelGraphPointRoundtrip, cnFuelGraphPointRoundtrip)
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateFinal", datDateFinal)

                        cnFuelGraphPointRoundtrip.Open()

                        Dim drdFuelGraphPointRoundtrip = cmdFuelGraphPointRoundtrip.ExecuteReader
                        Do While drdFuelGraphPointRoundtrip.Read
                            ' Every header read counts in _RoundtripsTotal before its distance is
                            ' tested.
                            _RoundtripsTotal += 1
                            ' Headers that pass the distance check are stored by Number. A
                            ' repeated Number ends the read through the Catch.
                            If IsInRange(drdFuelGraphPointRoundtrip.Item("Distance"), StandardDistance, StandardDistancePercent) Then
                                sldSortedRoundtripsTotal.Add(drdFuelGraphPointRoundtrip.Item("Number").ToString, drdFuelGraphPointRoundtrip.Item("Number").ToString)
                            End If
                        Loop

                        drdFuelGraphPointRoundtrip.Close()
                        cnFuelGraphPointRoundtrip.Close()
                    Catch ex As Exception
                        cnFuelGraphPointRoundtrip.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    'TIMED ROUNDTRIPS
                    If StandardTime <> 0 Then
                        If sldSortedRoundtripsTotal.Count <> 0 Then
                            ' Marks are held apart and applied after the loop, so the index walk
                            ' over the kept set is not disturbed.
                            Dim sldRoundtripsIncorrectHours As New SortedList(Of String, String)
                            'Use roundtrips total for add the time
                            For intRoundtripTotalIndex As Integer = 0 To sldSortedRoundtripsTotal.Count - 1
                                Dim cnSeaHours As New SqlClient.SqlConnection(_ConnectionString)
                                Try
                                    Dim strSQLSeaHours As String = "SELECT OwnerNumber, HourBegin, HourEnd " &
                                        "FROM DRItems " &
                                        "WHERE OwnerNumber=@DailyReport " &
                                        "AND Type='Sea' " &
                                        "AND IsDeleted='False'"

                                    Dim cmdSeaHours As New SqlClient.SqlCommand(strSQLSeaHours, cnSeaHours)
                                    ' Each kept report is looked up by its number among the Sea
                                    ' items.
                                    cmdSeaHours.Parameters.AddWithValue("@DailyReport", sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    cnSeaHours.Open()
                                    Dim drdSeaHours = cmdSeaHours.ExecuteReader
                                    Dim TotalHours As Single = 0
                                    Do While drdSeaHours.Read
                                        'IF HoursBegin AND HoursEnd ARE NOT NULL
                                        If Not drdSeaHours.Item("HourBegin") Is DBNull.Value And
                                        Not drdSeaHours.Item("HourEnd") Is DBNull.Value Then

                                            ' The report's sea hours are summed from the items
                                            ' that have both hour columns.
                                            TotalHours += HoursToSingle(drdSeaHours.Item("HourBegin").ToString, drdSeaHours.Item("HourEnd").ToString)
                                        End If
                                    Loop

                                    ' The report is marked when IsInRange rejects its summed
                                    ' hours.
                                    If Not IsInRange(TotalHours, StandardTime, StandardTimePercent) Then
                                        sldRoundtripsIncorrectHours.Add(sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key, sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    End If

                                    drdSeaHours.Close()
                                    cnSeaHours.Close()
                                Catch ex As Exception
                                    cnSeaHours.Close()
                                    ' A report whose check fails with an error is reported and
                                    ' left in the kept set.
                                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                            If sldRoundtripsIncorrectHours.Count <> 0 Then
                                For intRoundtripTotalIndex As Integer = 0 To sldRoundtripsIncorrectHours.Count - 1
                                    ' The marked reports are dropped from the kept set.
                                    sldSortedRoundtripsTotal.Remove(sldRoundtripsIncorrectHours.ElementAt(intRoundtripTotalIndex).Key)
                                Next
                            End If
                            'Apply compare with time
                        End If
                    End If
                    'Quantity of roundtrips with distances
                    _RoundtripsStandard = sldSortedRoundtripsTotal.Count

                    Try
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            ' An operation counts only when its kind and report number are present
                            ' and the number is a kept key.
                            If drdFuelConsumption.Item("OperationKind") IsNot DBNull.Value AndAlso drdFuelConsumption.Item("DRNumber") IsNot DBNull.Value Then
                                If sldSortedRoundtripsTotal.IndexOfKey(drdFuelConsumption.Item("DRNumber").ToString) <> -1 Then
                                    ' Each of the three kinds feeds its own sum; other kinds are
                                    ' ignored.
                                    Select Case drdFuelConsumption.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "D"
                                            _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                    End Select
                                End If
                            End If
                        Loop

                        ' Example: 300 consumed and 40 surveyed give 260; with 10 kept reports,
                        ' the average below is 26.
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        ' The division runs only when at least one report was kept.
                        If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()

                    Catch ex As Exception
                        cnFuelGraphPoint.Close()
                        ' A failure keeps the partial sums and may leave the derived values at 0.
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    'Modif 15 01 2013
                    'Add DR liner with operationDate IsFixed
                    Try
                        ' Without the filter, the month's operations are summed regardless of
                        ' report, and the average stays 0.
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            If Not drdFuelConsumption.Item("OperationKind") Is DBNull.Value Then
                                Select Case drdFuelConsumption.Item("OperationKind").ToString
                                    Case "C"
                                        _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "D"
                                        _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "S"
                                        _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                End Select
                            End If
                        Loop

                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()
                    Catch ex As Exception
                        cnFuelGraphPoint.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If


                If _ConnectionString = "" Then Exit Select
                ' The month's items are read when Distance is not 0 and DateEnd lies between the
                ' clamped start and 23:59:00 of the end day.
                Dim cnDRItem As New SqlClient.SqlConnection(_ConnectionString)
                Dim strSQLDRItem As String = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance " &
                    "FROM DRItems " &
                    "WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"
                'Modif 15 01 2013
                'Add DR liner with operationDate IsFixed
                Dim cmdDRItem As New SqlClient.SqlCommand(strSQLDRItem, cnDRItem)
                cmdDRItem.Parameters.AddWithValue("@DateInitial", datDateInitial)
                cmdDRItem.Parameters.AddWithValue("@DateFinal", datDateFinal)

                ' With the standard option, only the items of kept reports count; otherwise every
                ' item counts.
                If StandardRoundtripsOnly Then
                    Try
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            If Not drdDRItem.Item("OwnerNumber") Is DBNull.Value Then
                                ' An item needs a non-null OwnerNumber whose text is a kept key.
                                If sldSortedRoundtripsTotal.IndexOfKey(drdDRItem.Item("OwnerNumber").ToString) <> -1 Then
                                    If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                        _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                                    End If
                                    ' A null hour column keeps the previous item's text.
                                    If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                        HourBegin = drdDRItem.Item("HourBegin").ToString
                                    End If
                                    If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                        HourEnd = drdDRItem.Item("HourEnd").ToString
                                    End If
                                    If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                        WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                                    End If
                                    If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                        WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                                    End If
                                    If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                        WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                                    End If

                                    'Call function of hours single total calculation
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)

                                    ' This builds the month's weighted factor sum, and it runs
                                    ' after the row's weather fields are assigned.
                                    _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                                    _Hours += HoursSingle
                                End If
                            End If
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' The result is the hour-weighted average to two decimals, or 0 when no
                        ' hours were summed.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        ' On failure the factor keeps its undivided sum.
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    'Modif 15 01 2013
                    'Add DR liner with operationDate IsFixed
                    Try
                        ' This is the month's unfiltered item pass, with the same null carry-over
                        ' and hour weighting.
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                            End If
                            If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                HourBegin = drdDRItem.Item("HourBegin").ToString
                            End If
                            If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                HourEnd = drdDRItem.Item("HourEnd").ToString
                            End If
                            If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                            End If
                            If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                            End If
                            If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                            End If

                            'Call function of hours single total calculation
                            HoursSingle = HoursToSingle(HourBegin, HourEnd)

                            _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                            _Hours += HoursSingle
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' Example: one item of 8 hours with factor 0.5 gives 4 / 8 = 0.5.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If


            Case "Quarterly"

                If _ConnectionString = "" Then Exit Select
                ' The fuel query and its parameters are built as in the other calendar groupings.
                Dim cnFuelGraphPoint As New SqlClient.SqlConnection(_ConnectionString)
                Dim strWhereFuels As String
                Dim intFuels As Integer
                strWhereFuels = " FuelName IN ("
                For intFuels = 0 To FuelsSelected.Count - 1
                    strWhereFuels = strWhereFuels & "@Fuel" & intFuels.ToString & ","
                Next
                strWhereFuels = strWhereFuels & "'')"
                Dim cmdText As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted " &
                    "FROM DRFuelOperation " &
                    "WHERE" & strWhereFuels & " AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) " &
                    "ORDER BY OperationDate ASC"
                Dim cmdCommand As New SqlClient.SqlCommand(cmdText, cnFuelGraphPoint)
                For intFuels = 0 To FuelsSelected.Count - 1
                    cmdCommand.Parameters.AddWithValue("@Fuel" & intFuels.ToString, FuelsSelected.ElementAt(intFuels))
                Next
                ' The quarter text is everything from index 5 on. A value other than I, II, III or
                ' IV matches no case, so datDateInitial and datDateFinal keep the values those
                ' fields already held.
                Dim strQuarter As String = Subrange.Substring(5, Subrange.Length - 5)
                Select Case strQuarter

                    Case "I"
                        ' Each quarter runs from the first day of its first month at 00:00 to the
                        ' last day of its third month at 23:59. Example: III covers months 7 to 9.
                        datDateInitial = New Date(CInt(Subrange.Substring(0, 4)), 1, 1)
                        ' Quarter ends are fixed day numbers: 31, 30, 30 and 31, the lengths of
                        ' months 3, 6, 9 and 12 in every year, so no leap-year check is needed.
                        datDateFinal = New Date(CInt(Subrange.Substring(0, 4)), 3, 31, 23, 59, 0)
                    Case "II"
                        datDateInitial = New Date(CInt(Subrange.Substring(0, 4)), 4, 1)
                        datDateFinal = New Date(CInt(Subrange.Substring(0, 4)), 6, 30, 23, 59, 0)
                    Case "III"
                        datDateInitial = New Date(CInt(Subrange.Substring(0, 4)), 7, 1)
                        datDateFinal = New Date(CInt(Subrange.Substring(0, 4)), 9, 30, 23, 59, 0)
                    Case "IV"
                        datDateInitial = New Date(CInt(Subrange.Substring(0, 4)), 10, 1)
                        datDateFinal = New Date(CInt(Subrange.Substring(0, 4)), 12, 31, 23, 59, 0)
                End Select

                ' The quarter is clipped by the fixed range and then by the user's range, as in
                ' the other calendar groupings.
                If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                    datDateInitial = datDateInitialFixed
                End If
                If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                End If

                ' A quarter only partly inside the user's range shrinks to that part.
                If datDateInitial.ToBinary < _DateInitial.ToBinary Then
                    datDateInitial = _DateInitial
                End If
                If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                End If

                cmdCommand.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' The fuel query's exclusive end is one minute past datDateFinal.
                cmdCommand.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))

                'WITH COMPARISON WITH STANDARD ROUNDTRIP ONLY
                If StandardRoundtripsOnly Then
                    ' The quarter's headers go through the distance and sea-hour checks.
                    Dim cnFuelGraphPointRoundtrip As New SqlClient.SqlConnection(_ConnectionString)
                    Try
                        Dim strSQLFuelGraphPointRoundtrip As String = "SELECT Number, Distance " &
                            "FROM DRHeaders " &
                            "WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"

                        Dim cmdFuelGraphPointRoundtrip As New SqlClient.SqlCommand(strSQLFuelGraphPointRoundtrip, cnFuelGraphPointRoundtrip)
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateFinal", datDateFinal)

                        cnFuelGraphPointRoundtrip.Open()

                        Dim drdFuelGraphPointRoundtrip = cmdFuelGraphPointRoundtrip.ExecuteReader
                        Do While drdFuelGraphPointRoundtrip.Read
                            ' The total counts every header read, passing or not.
                            _RoundtripsTotal += 1
                            ' Distance-passing headers are stored under their Number; a duplicate
                            ' ends the read through the Catch.
                            If IsInRange(drdFuelGraphPointRoundtrip.Item("Distance"), StandardDistance, StandardDistancePercent) Then
                                sldSortedRoundtripsTotal.Add(drdFuelGraphPointRoundtrip.Item("Number").ToString, drdFuelGraphPointRoundtrip.Item("Number").ToString)
                            End If
                        Loop

                        drdFuelGraphPointRoundtrip.Close()
                        cnFuelGraphPointRoundtrip.Close()
                    Catch ex As Exception
                        cnFuelGraphPointRoundtrip.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    'TIMED ROUNDTRIPS
                    If StandardTime <> 0 Then
                        If sldSortedRoundtripsTotal.Count <> 0 Then
                            ' Time-check failures are collected here for removal after the pass.
                            Dim sldRoundtripsIncorrectHours As New SortedList(Of String, String)
                            'Use roundtrips total for add the time
                            For intRoundtripTotalIndex As Integer = 0 To sldSortedRoundtripsTotal.Count - 1
                                Dim cnSeaHours As New SqlClient.SqlConnection(_ConnectionString)
                                Try
                                    Dim strSQLSeaHours As String = "SELECT OwnerNumber, HourBegin, HourEnd " &
                                        "FROM DRItems " &
                                        "WHERE OwnerNumber=@DailyReport " &
                                        "AND Type='Sea' " &
                                        "AND IsDeleted='False'"

                                    Dim cmdSeaHours As New SqlClient.SqlCommand(strSQLSeaHours, cnSeaHours)
                                    ' The report key is matched against the OwnerNumber of the Sea
                                    ' items.
                                    cmdSeaHours.Parameters.AddWithValue("@DailyReport", sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    cnSeaHours.Open()
                                    Dim drdSeaHours = cmdSeaHours.ExecuteReader
                                    Dim TotalHours As Single = 0
                                    Do While drdSeaHours.Read
                                        'IF HoursBegin AND HoursEnd ARE NOT NULL
                                        If Not drdSeaHours.Item("HourBegin") Is DBNull.Value And
                                        Not drdSeaHours.Item("HourEnd") Is DBNull.Value Then

                                            ' Hours are summed per report from the items that have
                                            ' both hour columns.
                                            TotalHours += HoursToSingle(drdSeaHours.Item("HourBegin").ToString, drdSeaHours.Item("HourEnd").ToString)
                                        End If
                                    Loop

                                    ' A report is marked when IsInRange finds its sea hours out of
                                    ' range.
                                    If Not IsInRange(TotalHours, StandardTime, StandardTimePercent) Then
                                        sldRoundtripsIncorrectHours.Add(sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key, sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    End If

                                    drdSeaHours.Close()
                                    cnSeaHours.Close()
                                Catch ex As Exception
                                    cnSeaHours.Close()
                                    ' An error for one report leaves that report kept and moves
                                    ' on.
                                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                            If sldRoundtripsIncorrectHours.Count <> 0 Then
                                For intRoundtripTotalIndex As Integer = 0 To sldRoundtripsIncorrectHours.Count - 1
                                    ' Removing the marked reports leaves _RoundtripsStandard, set
                                    ' below, as the count of those passing both checks.
                                    sldSortedRoundtripsTotal.Remove(sldRoundtripsIncorrectHours.ElementAt(intRoundtripTotalIndex).Key)
                                Next
                            End If
                            'Apply compare with time
                        End If
                    End If
                    'Quantity of roundtrips with distances
                    _RoundtripsStandard = sldSortedRoundtripsTotal.Count

                    Try
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            ' An operation needs both a kind and a report number, and the report
                            ' must be kept.
                            If drdFuelConsumption.Item("OperationKind") IsNot DBNull.Value AndAlso drdFuelConsumption.Item("DRNumber") IsNot DBNull.Value Then
                                If sldSortedRoundtripsTotal.IndexOfKey(drdFuelConsumption.Item("DRNumber").ToString) <> -1 Then
                                    Select Case drdFuelConsumption.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "D"
                                            _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                    End Select
                                End If
                            End If
                        Loop

                        ' This is consumption minus survey, over kept reports only.
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        ' The average per kept report is computed only when there is at least one.
                        If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()

                    Catch ex As Exception
                        cnFuelGraphPoint.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    'Modif 15 01 2013
                    'Add DR liner with operationDate IsFixed
                    Try
                        ' For the unfiltered quarter, all operations are counted and no average is
                        ' computed.
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            If Not drdFuelConsumption.Item("OperationKind") Is DBNull.Value Then
                                Select Case drdFuelConsumption.Item("OperationKind").ToString
                                    Case "C"
                                        _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "D"
                                        _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "S"
                                        _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                End Select
                            End If
                        Loop

                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()
                    Catch ex As Exception
                        cnFuelGraphPoint.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If


                If _ConnectionString = "" Then Exit Select
                ' The item query covers the clamped quarter.
                Dim cnDRItem As New SqlClient.SqlConnection(_ConnectionString)
                Dim strSQLDRItem As String = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance " &
                    "FROM DRItems " &
                    "WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"
                'Modif 15 01 2013
                'Add DR liner with operationDate IsFixed
                Dim cmdDRItem As New SqlClient.SqlCommand(strSQLDRItem, cnDRItem)
                cmdDRItem.Parameters.AddWithValue("@DateInitial", datDateInitial)
                cmdDRItem.Parameters.AddWithValue("@DateFinal", datDateFinal)

                If StandardRoundtripsOnly Then
                    Try
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            If Not drdDRItem.Item("OwnerNumber") Is DBNull.Value Then
                                ' Only the items of kept reports pass this test.
                                If sldSortedRoundtripsTotal.IndexOfKey(drdDRItem.Item("OwnerNumber").ToString) <> -1 Then
                                    If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                        _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                                    End If
                                    If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                        HourBegin = drdDRItem.Item("HourBegin").ToString
                                    End If
                                    If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                        HourEnd = drdDRItem.Item("HourEnd").ToString
                                    End If
                                    If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                        WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                                    End If
                                    If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                        WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                                    End If
                                    If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                        WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                                    End If

                                    'Call function of hours single total calculation
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)

                                    ' Each factor is weighted by its item's hours.
                                    _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                                    _Hours += HoursSingle
                                End If
                            End If
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' Example: three items of 10 hours each with factors 1, 2 and 3 give 60 /
                        ' 30 = 2.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    'Modif 15 01 2013
                    'Add DR liner with operationDate IsFixed
                    Try
                        ' This is the quarter's unfiltered item pass.
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                            End If
                            If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                HourBegin = drdDRItem.Item("HourBegin").ToString
                            End If
                            If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                HourEnd = drdDRItem.Item("HourEnd").ToString
                            End If
                            If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                            End If
                            If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                            End If
                            If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                            End If

                            'Call function of hours single total calculation
                            HoursSingle = HoursToSingle(HourBegin, HourEnd)

                            _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                            _Hours += HoursSingle
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' No summed hours gives a factor of 0 rather than a division by zero.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If


            ' Yearly takes the year from the first four characters and spans months 1 to 12, from
            ' the first day at 00:00 to the last day at 23:59.
            Case "Yearly"

                If _ConnectionString = "" Then Exit Select
                ' The fuel query is built as in the other calendar groupings.
                Dim cnFuelGraphPoint As New SqlClient.SqlConnection(_ConnectionString)
                Dim strWhereFuels As String
                Dim intFuels As Integer
                strWhereFuels = " FuelName IN ("
                For intFuels = 0 To FuelsSelected.Count - 1
                    strWhereFuels = strWhereFuels & "@Fuel" & intFuels.ToString & ","
                Next
                strWhereFuels = strWhereFuels & "'')"
                Dim cmdText As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted " &
                    "FROM DRFuelOperation " &
                    "WHERE" & strWhereFuels & " AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) " &
                    "ORDER BY OperationDate ASC"
                Dim cmdCommand As New SqlClient.SqlCommand(cmdText, cnFuelGraphPoint)
                For intFuels = 0 To FuelsSelected.Count - 1
                    cmdCommand.Parameters.AddWithValue("@Fuel" & intFuels.ToString, FuelsSelected.ElementAt(intFuels))
                Next
                ' Characters after the first four are not read. A year that is not numeric throws
                ' here, outside any Try.
                datDateInitial = New Date(CInt(Subrange.Substring(0, 4)), 1, 1)
                datDateFinal = New Date(CInt(Subrange.Substring(0, 4)), 12, 31, 23, 59, 0)

                ' The year is clipped to the fixed range, then to the user's range.
                If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                    datDateInitial = datDateInitialFixed
                End If
                If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                End If

                ' A year only partly inside the user's range shrinks to that part.
                If datDateInitial.ToBinary < _DateInitial.ToBinary Then
                    datDateInitial = _DateInitial
                End If
                If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                End If


                cmdCommand.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' The fuel query's exclusive end is one minute past datDateFinal.
                cmdCommand.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))

                'WITH COMPARISON WITH STANDARD ROUNDTRIP ONLY
                If StandardRoundtripsOnly Then
                    ' The year's headers go through the distance and sea-hour checks.
                    Dim cnFuelGraphPointRoundtrip As New SqlClient.SqlConnection(_ConnectionString)
                    Try
                        Dim strSQLFuelGraphPointRoundtrip As String = "SELECT Number, Distance " &
                            "FROM DRHeaders " &
                            "WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"

                        Dim cmdFuelGraphPointRoundtrip As New SqlClient.SqlCommand(strSQLFuelGraphPointRoundtrip, cnFuelGraphPointRoundtrip)
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateFinal", datDateFinal)

                        cnFuelGraphPointRoundtrip.Open()

                        Dim drdFuelGraphPointRoundtrip = cmdFuelGraphPointRoundtrip.ExecuteReader
                        Do While drdFuelGraphPointRoundtrip.Read
                            ' Every header read is counted, before the distance test.
                            _RoundtripsTotal += 1
                            ' Distance-passing headers are stored by Number; a duplicate ends the
                            ' read through the Catch.
                            If IsInRange(drdFuelGraphPointRoundtrip.Item("Distance"), StandardDistance, StandardDistancePercent) Then
                                sldSortedRoundtripsTotal.Add(drdFuelGraphPointRoundtrip.Item("Number").ToString, drdFuelGraphPointRoundtrip.Item("Number").ToString)
                            End If
                        Loop

                        drdFuelGraphPointRoundtrip.Close()
                        cnFuelGraphPointRoundtrip.Close()
                    Catch ex As Exception
                        cnFuelGraphPointRoundtrip.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    'TIMED ROUNDTRIPS
                    If StandardTime <> 0 Then
                        If sldSortedRoundtripsTotal.Count <> 0 Then
                            ' Failures are collected and applied after the loop, keeping the index
                            ' walk intact.
                            Dim sldRoundtripsIncorrectHours As New SortedList(Of String, String)
                            'Use roundtrips total for add the time
                            For intRoundtripTotalIndex As Integer = 0 To sldSortedRoundtripsTotal.Count - 1
                                Dim cnSeaHours As New SqlClient.SqlConnection(_ConnectionString)
                                Try
                                    Dim strSQLSeaHours As String = "SELECT OwnerNumber, HourBegin, HourEnd " &
                                        "FROM DRItems " &
                                        "WHERE OwnerNumber=@DailyReport " &
                                        "AND Type='Sea' " &
                                        "AND IsDeleted='False'"

                                    Dim cmdSeaHours As New SqlClient.SqlCommand(strSQLSeaHours, cnSeaHours)
                                    ' The report key selects Sea items by OwnerNumber.
                                    cmdSeaHours.Parameters.AddWithValue("@DailyReport", sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    cnSeaHours.Open()
                                    Dim drdSeaHours = cmdSeaHours.ExecuteReader
                                    Dim TotalHours As Single = 0
                                    Do While drdSeaHours.Read
                                        'IF HoursBegin AND HoursEnd ARE NOT NULL
                                        If Not drdSeaHours.Item("HourBegin") Is DBNull.Value And
                                        Not drdSeaHours.Item("HourEnd") Is DBNull.Value Then

                                            ' Sea hours are summed over the items that have both
                                            ' hour columns.
                                            TotalHours += HoursToSingle(drdSeaHours.Item("HourBegin").ToString, drdSeaHours.Item("HourEnd").ToString)
                                        End If
                                    Loop

                                    ' A report whose sea hours IsInRange rejects is marked.
                                    If Not IsInRange(TotalHours, StandardTime, StandardTimePercent) Then
                                        sldRoundtripsIncorrectHours.Add(sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key, sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    End If

                                    drdSeaHours.Close()
                                    cnSeaHours.Close()
                                Catch ex As Exception
                                    cnSeaHours.Close()
                                    ' A report whose check fails with an error stays kept.
                                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                            If sldRoundtripsIncorrectHours.Count <> 0 Then
                                For intRoundtripTotalIndex As Integer = 0 To sldRoundtripsIncorrectHours.Count - 1
                                    ' The marked reports are removed.
                                    sldSortedRoundtripsTotal.Remove(sldRoundtripsIncorrectHours.ElementAt(intRoundtripTotalIndex).Key)
                                Next
                            End If
                            'Apply compare with time
                        End If
                    End If
                    'Quantity of roundtrips with distances
                    _RoundtripsStandard = sldSortedRoundtripsTotal.Count

                    Try
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            ' An operation needs a kind and a kept report number to count.
                            If drdFuelConsumption.Item("OperationKind") IsNot DBNull.Value AndAlso drdFuelConsumption.Item("DRNumber") IsNot DBNull.Value Then
                                If sldSortedRoundtripsTotal.IndexOfKey(drdFuelConsumption.Item("DRNumber").ToString) <> -1 Then
                                    Select Case drdFuelConsumption.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "D"
                                            _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                    End Select
                                End If
                            End If
                        Loop

                        ' Example: consumption 80 and survey 30 give 50.
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        ' The average per kept report is computed only when at least one report
                        ' was kept.
                        If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()

                    Catch ex As Exception
                        cnFuelGraphPoint.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    Try
                        ' Without the filter, all of the year's operations count. Unlike the
                        ' voyage groupings, surveys are not compared with the fixed initial date
                        ' here.
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            If Not drdFuelConsumption.Item("OperationKind") Is DBNull.Value Then
                                Select Case drdFuelConsumption.Item("OperationKind").ToString
                                    Case "C"
                                        _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "D"
                                        _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "S"
                                        _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                End Select
                            End If
                        Loop

                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()
                    Catch ex As Exception
                        cnFuelGraphPoint.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If


                If _ConnectionString = "" Then Exit Select
                Dim cnDRItem As New SqlClient.SqlConnection(_ConnectionString)
                ' The item query covers the clamped year, with Distance not 0.
                Dim strSQLDRItem As String = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance " &
                    "FROM DRItems " &
                    "WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"
                'Modif 15 01 2013
                'Add DR liner with operationDate IsFixed
                Dim cmdDRItem As New SqlClient.SqlCommand(strSQLDRItem, cnDRItem)
                cmdDRItem.Parameters.AddWithValue("@DateInitial", datDateInitial)
                cmdDRItem.Parameters.AddWithValue("@DateFinal", datDateFinal)

                ' Items are filtered by kept report only with the standard option.
                If StandardRoundtripsOnly Then
                    Try
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            If Not drdDRItem.Item("OwnerNumber") Is DBNull.Value Then
                                ' An item counts only when its OwnerNumber text is a kept key.
                                If sldSortedRoundtripsTotal.IndexOfKey(drdDRItem.Item("OwnerNumber").ToString) <> -1 Then
                                    If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                        _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                                    End If
                                    If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                        HourBegin = drdDRItem.Item("HourBegin").ToString
                                    End If
                                    If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                        HourEnd = drdDRItem.Item("HourEnd").ToString
                                    End If
                                    If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                        WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                                    End If
                                    If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                        WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                                    End If
                                    If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                        WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                                    End If

                                    'Call function of hours single total calculation
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)

                                    ' Factor times hours is added after the weather fields for
                                    ' this row are set.
                                    _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                                    _Hours += HoursSingle
                                End If
                            End If
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' The result is the hour-weighted average to two decimals, or 0 without
                        ' hours.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    'Modif 15 01 2013
                    'Add DR liner with operationDate IsFixed
                    Try
                        ' This is the year's unfiltered item pass.
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                            End If
                            If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                HourBegin = drdDRItem.Item("HourBegin").ToString
                            End If
                            If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                HourEnd = drdDRItem.Item("HourEnd").ToString
                            End If
                            If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                            End If
                            If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                            End If
                            If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                            End If

                            'Call function of hours single total calculation
                            HoursSingle = HoursToSingle(HourBegin, HourEnd)

                            _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                            _Hours += HoursSingle
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' A failure inside the loop would skip this division and leave the running
                        ' sum.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If


            ' The owner voyage grouping filters fuel operations by an OwnerVoyageNumber equal to
            ' the subrange. It picks its dates by the subrange value: the user's range for an
            ' empty or '-none-' label, and datDateInitial and datDateFinal otherwise.
            Case "By owner voyage number"

                If _ConnectionString = "" Then Exit Select
                Dim cnFuelGraphPoint As New SqlClient.SqlConnection(_ConnectionString)
                Dim strWhereFuels As String
                Dim intFuels As Integer
                strWhereFuels = " FuelName IN ("
                For intFuels = 0 To FuelsSelected.Count - 1
                    strWhereFuels = strWhereFuels & "@Fuel" & intFuels.ToString & ","
                Next
                strWhereFuels = strWhereFuels & "'')"
                ' OperationDate is compared with > at the start and <= at the end, the reverse of
                ' the calendar groupings, with no minute added. An operation at exactly the start
                ' is left out.
                Dim cmdText As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted " &
                    "FROM DRFuelOperation " &
                    "WHERE" & strWhereFuels & " AND IsDeleted='False' AND OwnerVoyageNumber=@OwnerVoyageNumber AND (OperationDate>@DateInitial) AND (OperationDate<=@DateFinal) " &
                    "ORDER BY OperationDate ASC"
                Dim cmdCommand As New SqlClient.SqlCommand(cmdText, cnFuelGraphPoint)
                For intFuels = 0 To FuelsSelected.Count - 1
                    cmdCommand.Parameters.AddWithValue("@Fuel" & intFuels.ToString, FuelsSelected.ElementAt(intFuels))
                Next
                ' Subrange is bound as the voyage number even when it is '' or '-none-', so those
                ' cases match operations stored with that exact text.
                cmdCommand.Parameters.AddWithValue("@OwnerVoyageNumber", Subrange)
                ' This call comes before the Select below, whose Case Else reads datDateInitial
                ' and datDateFinal. Its first argument names the voyage kind, matching the 'CVN'
                ' call in the charterer grouping.
                FixSingleOwnerVoyageNumberDates("OVN", Subrange)
                ' The '' and '-none-' labels take the user's dates unchanged, with no 23:59
                ' widening and no fixed-date clamp.
                Select Case Subrange
                    Case ""
                        ' For an empty label, the user's dates go to the query as given.
                        cmdCommand.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        cmdCommand.Parameters.AddWithValue("@DateFinal", _DateFinal)
                    Case "-none-"
                        cmdCommand.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        cmdCommand.Parameters.AddWithValue("@DateFinal", _DateFinal)
                    Case Else
                        ' Any other label uses datDateInitial and datDateFinal as they stand after
                        ' the call above.
                        cmdCommand.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        cmdCommand.Parameters.AddWithValue("@DateFinal", datDateFinal)
                End Select

                ' The header check is not tied to the voyage number. It takes every report whose
                ' DateDRBegin lies between datDateInitial and datDateFinal, whichever subrange
                ' case was chosen above.
                If StandardRoundtripsOnly Then
                    Dim cnFuelGraphPointRoundtrip As New SqlClient.SqlConnection(_ConnectionString)
                    Try
                        Dim strSQLFuelGraphPointRoundtrip As String = "SELECT Number, Distance " &
                            "FROM DRHeaders " &
                            "WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"

                        Dim cmdFuelGraphPointRoundtrip As New SqlClient.SqlCommand(strSQLFuelGraphPointRoundtrip, cnFuelGraphPointRoundtrip)
                        ' The header query always uses datDateInitial and datDateFinal, even for
                        ' an empty or '-none-' label for which the fuel query used the user's
                        ' dates.
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateFinal", datDateFinal)

                        cnFuelGraphPointRoundtrip.Open()

                        Dim drdFuelGraphPointRoundtrip = cmdFuelGraphPointRoundtrip.ExecuteReader
                        Do While drdFuelGraphPointRoundtrip.Read
                            _RoundtripsTotal += 1
                            ' Distance-passing headers are stored by Number; a duplicate ends the
                            ' read through the Catch.
                            If IsInRange(drdFuelGraphPointRoundtrip.Item("Distance"), StandardDistance, StandardDistancePercent) Then
                                sldSortedRoundtripsTotal.Add(drdFuelGraphPointRoundtrip.Item("Number").ToString, drdFuelGraphPointRoundtrip.Item("Number").ToString)
                            End If
                        Loop

                        drdFuelGraphPointRoundtrip.Close()
                        cnFuelGraphPointRoundtrip.Close()
                    Catch ex As Exception
                        cnFuelGraphPointRoundtrip.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    'TIMED ROUNDTRIPS
                    If StandardTime <> 0 Then
                        If sldSortedRoundtripsTotal.Count <> 0 Then
                            ' Reports failing the sea-hour check are collected and removed after
                            ' the loop.
                            Dim sldRoundtripsIncorrectHours As New SortedList(Of String, String)
                            'Use roundtrips total for add the time
                            For intRoundtripTotalIndex As Integer = 0 To sldSortedRoundtripsTotal.Count - 1
                                Dim cnSeaHours As New SqlClient.SqlConnection(_ConnectionString)
                                Try
                                    Dim strSQLSeaHours As String = "SELECT OwnerNumber, HourBegin, HourEnd " &
                                        "FROM DRItems " &
                                        "WHERE OwnerNumber=@DailyReport " &
                                        "AND Type='Sea' " &
                                        "AND IsDeleted='False'"

                                    Dim cmdSeaHours As New SqlClient.SqlCommand(strSQLSeaHours, cnSeaHours)
                                    ' The report key selects its Sea items by OwnerNumber.
                                    cmdSeaHours.Parameters.AddWithValue("@DailyReport", sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    cnSeaHours.Open()
                                    Dim drdSeaHours = cmdSeaHours.ExecuteReader
                                    Dim TotalHours As Single = 0
                                    Do While drdSeaHours.Read
                                        'IF HoursBegin AND HoursEnd ARE NOT NULL
                                        If Not drdSeaHours.Item("HourBegin") Is DBNull.Value And
                                        Not drdSeaHours.Item("HourEnd") Is DBNull.Value Then

                                            ' Sea hours are summed only from items that have both
                                            ' hour columns.
                                            TotalHours += HoursToSingle(drdSeaHours.Item("HourBegin").ToString, drdSeaHours.Item("HourEnd").ToString)
                                        End If
                                    Loop

                                    ' The report is marked when its summed hours are rejected by
                                    ' IsInRange.
                                    If Not IsInRange(TotalHours, StandardTime, StandardTimePercent) Then
                                        sldRoundtripsIncorrectHours.Add(sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key, sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    End If

                                    drdSeaHours.Close()
                                    cnSeaHours.Close()
                                Catch ex As Exception
                                    cnSeaHours.Close()
                                    ' A report whose check fails with an error stays kept.
                                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                            If sldRoundtripsIncorrectHours.Count <> 0 Then
                                For intRoundtripTotalIndex As Integer = 0 To sldRoundtripsIncorrectHours.Count - 1
                                    ' Marked reports are removed, and the count left becomes
                                    ' _RoundtripsStandard.
                                    sldSortedRoundtripsTotal.Remove(sldRoundtripsIncorrectHours.ElementAt(intRoundtripTotalIndex).Key)
                                Next
                            End If
                            'Apply compare with time
                        End If
                    End If
                    'Quantity of roundtrips with distances
                    _RoundtripsStandard = sldSortedRoundtripsTotal.Count

                    'WITH COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    Try
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            ' An operation counts only when its kind and report number are present
                            ' and the number is a kept key.
                            If drdFuelConsumption.Item("OperationKind") IsNot DBNull.Value AndAlso drdFuelConsumption.Item("DRNumber") IsNot DBNull.Value Then
                                If sldSortedRoundtripsTotal.IndexOfKey(drdFuelConsumption.Item("DRNumber").ToString) <> -1 Then
                                    Select Case drdFuelConsumption.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "D"
                                            _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                    End Select
                                End If
                            End If
                        Loop

                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        ' The average per kept report is computed only when at least one report
                        ' was kept.
                        If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()

                    Catch ex As Exception
                        cnFuelGraphPoint.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    'Modif 15 01 2013
                    'Add DR liner with operationDate IsFixed
                    Try
                        ' Without the filter, every operation of the voyage in the window counts,
                        ' but surveys pass an extra date test.
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            If Not drdFuelConsumption.Item("OperationKind") Is DBNull.Value Then
                                Select Case drdFuelConsumption.Item("OperationKind").ToString
                                    Case "C"
                                        _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "D"
                                        _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "S"
                                        ' Here a survey counts only when its OperationDate is on
                                        ' or after the DateInitialFixed argument; consumption and
                                        ' delivery have no such test. Example: with a fixed
                                        ' initial date in the middle of the voyage, surveys before
                                        ' it are dropped while earlier consumption still counts.
                                        If CDate(drdFuelConsumption.Item("OperationDate")).ToBinary >= DateInitialFixed.ToBinary Then
                                            _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                        End If
                                End Select
                            End If
                        Loop

                        ' Example: consumptions of 50 and 70 with one survey of 15 after the fixed
                        ' initial date give 105; a survey dated before it would not be subtracted.
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()
                    Catch ex As Exception
                        cnFuelGraphPoint.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If


                If _ConnectionString = "" Then Exit Select
                Dim cnDRItem As New SqlClient.SqlConnection(_ConnectionString)
                ' The item query text depends on the label, so it is chosen here before the
                ' command is built.
                Dim strSQLDRItem As String = ""
                Select Case Subrange
                    Case ""
                        ' For an empty label, the join ties each item to its header, so the voyage
                        ' filter applies through DRHeaders.OwnerVoyageNumber, and the selected
                        ' columns keep the names the loops read.
                        strSQLDRItem = "SELECT DRItems.OwnerNumber, DRItems.HourBegin, DRItems.HourEnd, DRItems.WeatherWindForce, DRItems.WeatherHullDirection, DRItems.WeatherSeaState, DRItems.Distance " &
                            "FROM DRItems " &
                            "INNER JOIN DRHeaders " &
                            "ON DRItems.OwnerNumber=DRHeaders.Number " &
                            "WHERE DRItems.Distance<>0 AND DRHeaders.OwnerVoyageNumber=@OwnerVoyageNumber AND DRItems.IsDeleted='False' AND DRItems.DateEnd BETWEEN @DateInitial AND @DateFinal"
                        'Modif 15 01 2013
                        'Add DR liner with operationDate IsFixed
                    Case "-none-"
                        strSQLDRItem = "SELECT DRItems.OwnerNumber, DRItems.HourBegin, DRItems.HourEnd, DRItems.WeatherWindForce, DRItems.WeatherHullDirection, DRItems.WeatherSeaState, DRItems.Distance " &
                            "FROM DRItems " &
                            "INNER JOIN DRHeaders " &
                            "ON DRItems.OwnerNumber=DRHeaders.Number " &
                            "WHERE DRItems.Distance<>0 AND DRHeaders.OwnerVoyageNumber=@OwnerVoyageNumber AND DRItems.IsDeleted='False' AND DRItems.DateEnd BETWEEN @DateInitial AND @DateFinal"
                        'Modif 15 01 2013
                        'Add DR liner with operationDate IsFixed
                    Case Else
                        ' Any other label reads items by date only, with no voyage column in the
                        ' query.
                        strSQLDRItem = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance " &
                            "FROM DRItems " &
                            "WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"
                        'Modif 15 01 2013
                        'Add DR liner with operationDate IsFixed
                End Select
                Dim cmdDRItem As New SqlClient.SqlCommand(strSQLDRItem, cnDRItem)

                ' Parameters must match the query chosen above. The joined query needs
                ' @OwnerVoyageNumber and the user's dates as given; the date-only query takes just
                ' the two dates.
                Select Case Subrange
                    Case ""
                        cmdDRItem.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        cmdDRItem.Parameters.AddWithValue("@DateFinal", _DateFinal)
                        ' @OwnerVoyageNumber is added only in the two cases whose query uses it.
                        cmdDRItem.Parameters.AddWithValue("@OwnerVoyageNumber", Subrange)
                    Case "-none-"
                        cmdDRItem.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        cmdDRItem.Parameters.AddWithValue("@DateFinal", _DateFinal)
                        cmdDRItem.Parameters.AddWithValue("@OwnerVoyageNumber", Subrange)
                        'Modif 15 01 2013
                        'Add DR liner with operationDate IsFixed
                    Case Else
                        ' The date-only item query takes datDateInitial and datDateFinal as left
                        ' by the call above.
                        cmdDRItem.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        cmdDRItem.Parameters.AddWithValue("@DateFinal", datDateFinal)
                        'Modif 15 01 2013
                        'Add DR liner with operationDate IsFixed
                End Select

                ' Items are filtered by kept report only with the standard option.
                If StandardRoundtripsOnly Then
                    Try
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            If Not drdDRItem.Item("OwnerNumber") Is DBNull.Value Then
                                ' An item counts only when its OwnerNumber text is a kept key.
                                If sldSortedRoundtripsTotal.IndexOfKey(drdDRItem.Item("OwnerNumber").ToString) <> -1 Then
                                    If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                        _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                                    End If
                                    If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                        HourBegin = drdDRItem.Item("HourBegin").ToString
                                    End If
                                    If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                        HourEnd = drdDRItem.Item("HourEnd").ToString
                                    End If
                                    If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                        WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                                    End If
                                    If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                        WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                                    End If
                                    If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                        WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                                    End If

                                    'Call function of hours single total calculation
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)

                                    ' Factor times hours is added after this row's weather fields
                                    ' are set.
                                    _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                                    _Hours += HoursSingle
                                End If
                            End If
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' The result is the hour-weighted average to two decimals, or 0 when no
                        ' hours were summed.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    'Modif 15 01 2013
                    'Add DR liner with operationDate IsFixed
                    Try
                        ' For the unfiltered voyage, all items the chosen query returns are summed
                        ' and weighted.
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                            End If
                            If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                HourBegin = drdDRItem.Item("HourBegin").ToString
                            End If
                            If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                HourEnd = drdDRItem.Item("HourEnd").ToString
                            End If
                            If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                            End If
                            If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                            End If
                            If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                            End If

                            'Call function of hours single total calculation
                            HoursSingle = HoursToSingle(HourBegin, HourEnd)

                            _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                            _Hours += HoursSingle
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' A failure inside the loop skips this division and leaves the running
                        ' weighted sum.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

            ' The charterer voyage grouping mirrors the owner voyage grouping, but filters on
            ' ChartererVoyageNumber in both the fuel query and the joined item query.
            Case "By charterer voyage number"

                If _ConnectionString = "" Then Exit Select
                Dim cnFuelGraphPoint As New SqlClient.SqlConnection(_ConnectionString)
                Dim strWhereFuels As String
                Dim intFuels As Integer
                strWhereFuels = " FuelName IN ("
                For intFuels = 0 To FuelsSelected.Count - 1
                    strWhereFuels = strWhereFuels & "@Fuel" & intFuels.ToString & ","
                Next
                strWhereFuels = strWhereFuels & "'')"
                ' As in the owner voyage grouping, OperationDate is taken after the start and up
                ' to the end inclusive.
                Dim cmdText As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted " &
                    "FROM DRFuelOperation " &
                    "WHERE" & strWhereFuels & " AND IsDeleted='False' AND ChartererVoyageNumber=@ChartererVoyageNumber AND (OperationDate>@DateInitial) AND (OperationDate<=@DateFinal) " &
                    "ORDER BY OperationDate ASC"
                Dim cmdCommand As New SqlClient.SqlCommand(cmdText, cnFuelGraphPoint)
                For intFuels = 0 To FuelsSelected.Count - 1
                    cmdCommand.Parameters.AddWithValue("@Fuel" & intFuels.ToString, FuelsSelected.ElementAt(intFuels))
                Next
                ' The label is bound as the charterer voyage number, including the '' and '-none-'
                ' values.
                cmdCommand.Parameters.AddWithValue("@ChartererVoyageNumber", Subrange)
                ' The call comes before the Select that reads datDateInitial and datDateFinal in
                ' its Case Else.
                FixSingleOwnerVoyageNumberDates("CVN", Subrange)
                ' The '' and '-none-' labels pass the user's dates unchanged; other labels pass
                ' datDateInitial and datDateFinal.
                Select Case Subrange
                    Case ""
                        cmdCommand.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        cmdCommand.Parameters.AddWithValue("@DateFinal", _DateFinal)
                    Case "-none-"
                        cmdCommand.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        cmdCommand.Parameters.AddWithValue("@DateFinal", _DateFinal)
                    Case Else
                        cmdCommand.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        cmdCommand.Parameters.AddWithValue("@DateFinal", datDateFinal)
                End Select

                ' The header check uses datDateInitial and datDateFinal and no voyage filter,
                ' whatever the label.
                If StandardRoundtripsOnly Then
                    Dim cnFuelGraphPointRoundtrip As New SqlClient.SqlConnection(_ConnectionString)
                    Try
                        Dim strSQLFuelGraphPointRoundtrip As String = "SELECT Number, Distance " &
                            "FROM DRHeaders " &
                            "WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"

                        Dim cmdFuelGraphPointRoundtrip As New SqlClient.SqlCommand(strSQLFuelGraphPointRoundtrip, cnFuelGraphPointRoundtrip)
                        ' These are the same two fields, even for labels whose fuel query used the
                        ' user's dates.
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateFinal", datDateFinal)

                        cnFuelGraphPointRoundtrip.Open()

                        Dim drdFuelGraphPointRoundtrip = cmdFuelGraphPointRoundtrip.ExecuteReader
                        Do While drdFuelGraphPointRoundtrip.Read
                            _RoundtripsTotal += 1
                            ' Distance-passing headers are stored by Number; a duplicate ends the
                            ' read through the Catch.
                            If IsInRange(drdFuelGraphPointRoundtrip.Item("Distance"), StandardDistance, StandardDistancePercent) Then
                                sldSortedRoundtripsTotal.Add(drdFuelGraphPointRoundtrip.Item("Number").ToString, drdFuelGraphPointRoundtrip.Item("Number").ToString)
                            End If
                        Loop

                        drdFuelGraphPointRoundtrip.Close()
                        cnFuelGraphPointRoundtrip.Close()
                    Catch ex As Exception
                        cnFuelGraphPointRoundtrip.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    'TIMED ROUNDTRIPS
                    If StandardTime <> 0 Then
                        ' Skipped when StandardTime is 0, which leaves distance as the only check.
                        If sldSortedRoundtripsTotal.Count <> 0 Then
                            ' Failing reports are collected first and removed after the pass, so
                            ' the index walk stays valid.
                            Dim sldRoundtripsIncorrectHours As New SortedList(Of String, String)
                            'Use roundtrips total for add the time
                            For intRoundtripTotalIndex As Integer = 0 To sldSortedRoundtripsTotal.Count - 1
                                Dim cnSeaHours As New SqlClient.SqlConnection(_ConnectionString)
                                Try
                                    Dim strSQLSeaHours As String = "SELECT OwnerNumber, HourBegin, HourEnd " &
                                        "FROM DRItems " &
                                        "WHERE OwnerNumber=@DailyReport " &
                                        "AND Type='Sea' " &
                                        "AND IsDeleted='False'"

                                    Dim cmdSeaHours As New SqlClient.SqlCommand(strSQLSeaHours, cnSeaHours)
                                    ' The report key selects its Sea items.
                                    cmdSeaHours.Parameters.AddWithValue("@DailyReport", sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    cnSeaHours.Open()
                                    Dim drdSeaHours = cmdSeaHours.ExecuteReader
                                    Dim TotalHours As Single = 0
                                    Do While drdSeaHours.Read
                                        'IF HoursBegin AND HoursEnd ARE NOT NULL
                                        If Not drdSeaHours.Item("HourBegin") Is DBNull.Value And
                                        Not drdSeaHours.Item("HourEnd") Is DBNull.Value Then

                                            ' Sea hours are summed from items that have both hour
                                            ' columns.
                                            TotalHours += HoursToSingle(drdSeaHours.Item("HourBegin").ToString, drdSeaHours.Item("HourEnd").ToString)
                                        End If
                                    Loop

                                    ' A report is marked when IsInRange rejects its summed hours.
                                    If Not IsInRange(TotalHours, StandardTime, StandardTimePercent) Then
                                        sldRoundtripsIncorrectHours.Add(sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key, sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    End If

                                    drdSeaHours.Close()
                                    cnSeaHours.Close()
                                Catch ex As Exception
                                    cnSeaHours.Close()
                                    ' A report whose check fails with an error stays in the kept
                                    ' set.
                                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                            If sldRoundtripsIncorrectHours.Count <> 0 Then
                                For intRoundtripTotalIndex As Integer = 0 To sldRoundtripsIncorrectHours.Count - 1
                                    ' The marked reports are removed.
                                    sldSortedRoundtripsTotal.Remove(sldRoundtripsIncorrectHours.ElementAt(intRoundtripTotalIndex).Key)
                                Next
                            End If
                            'Apply compare with time
                        End If
                    End If
                    'Quantity of roundtrips with distances
                    _RoundtripsStandard = sldSortedRoundtripsTotal.Count

                    'WITH COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    Try
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            ' Kind and report number must both be present, and the report must be
                            ' kept.
                            If drdFuelConsumption.Item("OperationKind") IsNot DBNull.Value AndAlso drdFuelConsumption.Item("DRNumber") IsNot DBNull.Value Then
                                If sldSortedRoundtripsTotal.IndexOfKey(drdFuelConsumption.Item("DRNumber").ToString) <> -1 Then
                                    Select Case drdFuelConsumption.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "D"
                                            _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                    End Select
                                End If
                            End If
                        Loop

                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        ' The average per kept report is computed only when at least one report
                        ' was kept.
                        If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()

                    Catch ex As Exception
                        cnFuelGraphPoint.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    'Modif 15 01 2013
                    'Add DR liner with operationDate IsFixed
                    Try
                        ' Without the filter, all matching operations count, subject to the survey
                        ' date test below.
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            If Not drdFuelConsumption.Item("OperationKind") Is DBNull.Value Then
                                Select Case drdFuelConsumption.Item("OperationKind").ToString
                                    Case "C"
                                        _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "D"
                                        _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "S"
                                        ' A survey dated before the DateInitialFixed argument is
                                        ' skipped, while consumption and delivery at that date
                                        ' still count.
                                        If CDate(drdFuelConsumption.Item("OperationDate")).ToBinary >= DateInitialFixed.ToBinary Then
                                            _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                        End If
                                End Select
                            End If
                        Loop

                        ' Example: consumption 90 with surveys of 10 before and 25 after the fixed
                        ' initial date gives 65, since only the later survey is subtracted.
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()
                    Catch ex As Exception
                        cnFuelGraphPoint.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

                If _ConnectionString = "" Then Exit Select
                Dim cnDRItem As New SqlClient.SqlConnection(_ConnectionString)
                Dim strSQLDRItem As String = ""

                ' The item query is chosen by label before the command is built, as in the owner
                ' voyage grouping.
                Select Case Subrange
                    Case ""
                        ' For an empty label, the join filters items through
                        ' DRHeaders.ChartererVoyageNumber.
                        strSQLDRItem = "SELECT DRItems.OwnerNumber, DRItems.HourBegin, DRItems.HourEnd, DRItems.WeatherWindForce, DRItems.WeatherHullDirection, DRItems.WeatherSeaState, DRItems.Distance " &
                            "FROM DRItems " &
                            "INNER JOIN DRHeaders " &
                            "ON DRItems.OwnerNumber=DRHeaders.Number " &
                            "WHERE DRItems.Distance<>0 AND DRHeaders.ChartererVoyageNumber=@ChartererVoyageNumber AND DRItems.IsDeleted='False' AND DRItems.DateEnd BETWEEN @DateInitial AND @DateFinal"
                        'Modif 15 01 2013
                        'Add DR liner with operationDate IsFixed
                    Case "-none-"
                        strSQLDRItem = "SELECT DRItems.OwnerNumber, DRItems.HourBegin, DRItems.HourEnd, DRItems.WeatherWindForce, DRItems.WeatherHullDirection, DRItems.WeatherSeaState, DRItems.Distance " &
                            "FROM DRItems " &
                            "INNER JOIN DRHeaders " &
                            "ON DRItems.OwnerNumber=DRHeaders.Number " &
                            "WHERE DRItems.Distance<>0 AND DRHeaders.ChartererVoyageNumber=@ChartererVoyageNumber AND DRItems.IsDeleted='False' AND DRItems.DateEnd BETWEEN @DateInitial AND @DateFinal"
                        'Modif 15 01 2013
                        'Add DR liner with operationDate IsFixed
                    Case Else
                        ' Any other label reads items by date only, with no voyage filter.
                        strSQLDRItem = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance " &
                            "FROM DRItems " &
                            "WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"
                        'Modif 15 01 2013
                        'Add DR liner with operationDate IsFixed
                End Select

                Dim cmdDRItem As New SqlClient.SqlCommand(strSQLDRItem, cnDRItem)

                ' The parameters added depend on which query text was chosen above.
                Select Case Subrange
                    Case ""
                        cmdDRItem.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        cmdDRItem.Parameters.AddWithValue("@DateFinal", _DateFinal)
                        ' @ChartererVoyageNumber is bound only where the joined query expects it.
                        cmdDRItem.Parameters.AddWithValue("@ChartererVoyageNumber", Subrange)
                    Case "-none-"
                        cmdDRItem.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        cmdDRItem.Parameters.AddWithValue("@DateFinal", _DateFinal)
                        cmdDRItem.Parameters.AddWithValue("@ChartererVoyageNumber", Subrange)
                        'Modif 15 01 2013
                        'Add DR liner with operationDate IsFixed
                    Case Else
                        ' The date-only query gets datDateInitial and datDateFinal.
                        cmdDRItem.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        cmdDRItem.Parameters.AddWithValue("@DateFinal", datDateFinal)
                        'Modif 15 01 2013
                        'Add DR liner with operationDate IsFixed
                End Select

                ' Items are filtered by kept report only with the standard option.
                If StandardRoundtripsOnly Then
                    Try
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            If Not drdDRItem.Item("OwnerNumber") Is DBNull.Value Then
                                ' An item counts only when its OwnerNumber text is a kept key.
                                If sldSortedRoundtripsTotal.IndexOfKey(drdDRItem.Item("OwnerNumber").ToString) <> -1 Then
                                    If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                        _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                                    End If
                                    If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                        HourBegin = drdDRItem.Item("HourBegin").ToString
                                    End If
                                    If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                        HourEnd = drdDRItem.Item("HourEnd").ToString
                                    End If
                                    If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                        WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                                    End If
                                    If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                        WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                                    End If
                                    If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                        WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                                    End If

                                    'Call function of hours single total calculation
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)

                                    ' Factor times hours is added after this row's weather fields
                                    ' are set.
                                    _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                                    _Hours += HoursSingle
                                End If
                            End If
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' The result is the hour-weighted average to two decimals, or 0 without
                        ' hours.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    'Modif 15 01 2013
                    'Add DR liner with operationDate IsFixed
                    Try
                        ' For the unfiltered voyage, every item the query returns is summed and
                        ' weighted.
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                            End If
                            If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                HourBegin = drdDRItem.Item("HourBegin").ToString
                            End If
                            If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                HourEnd = drdDRItem.Item("HourEnd").ToString
                            End If
                            If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                            End If
                            If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                            End If
                            If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                            End If

                            'Call function of hours single total calculation
                            HoursSingle = HoursToSingle(HourBegin, HourEnd)

                            _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                            _Hours += HoursSingle
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' A failure inside the loop leaves the factor as its undivided sum.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

            ' By master takes two 16-character date texts from the end of the label as start and
            ' end, then clamps them like the calendar groupings, keeping their time parts.
            Case "By master"
                If _ConnectionString = "" Then Exit Select

                Dim cnFuelGraphPoint As New SqlClient.SqlConnection(_ConnectionString)
                Dim strWhereFuels As String
                Dim intFuels As Integer
                strWhereFuels = " FuelName IN ("
                For intFuels = 0 To FuelsSelected.Count - 1
                    strWhereFuels = strWhereFuels & "@Fuel" & intFuels.ToString & ","
                Next
                strWhereFuels = strWhereFuels & "'')"
                ' Like the voyage groupings, this query takes OperationDate after the start and up
                ' to the end inclusive.
                Dim cmdText As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted " &
                        "FROM DRFuelOperation " &
                        "WHERE" & strWhereFuels & " AND IsDeleted='False' AND (OperationDate>@DateInitial) AND (OperationDate<=@DateFinal) " &
                        "ORDER BY OperationDate ASC"
                Dim cmdCommand As New SqlClient.SqlCommand(cmdText, cnFuelGraphPoint)
                For intFuels = 0 To FuelsSelected.Count - 1
                    cmdCommand.Parameters.AddWithValue("@Fuel" & intFuels.ToString, FuelsSelected.ElementAt(intFuels))
                Next

                ' Example: for a label of length 50, the start is the text at indexes 17 to 32 and
                ' the end the text at indexes 34 to 49, leaving index 33 as the one character
                ' between them. A label shorter than 33 characters makes Substring throw, outside
                ' any Try.
                datDateInitial = CDate(Subrange.Substring(Subrange.Length - 33, 16))
                ' Both texts are parsed with CDate under the current culture. Their time parts are
                ' kept as given rather than widened to 23:59.
                datDateFinal = CDate(Subrange.Substring(Subrange.Length - 16, 16))

                ' The range is clipped to the fixed range first.
                If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                    datDateInitial = datDateInitialFixed
                End If
                If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                End If

                ' The user's range then clips the range again, with the user's final date widened
                ' to 23:59.
                If datDateInitial.ToBinary < _DateInitial.ToBinary Then
                    datDateInitial = _DateInitial
                End If
                If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                End If

                cmdCommand.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' Here @DateFinal is datDateFinal itself with no extra minute, so together with
                ' the <= test, an operation at exactly the end counts and one at exactly the start
                ' does not.
                cmdCommand.Parameters.AddWithValue("@DateFinal", datDateFinal)

                'WITH COMPARISON WITH STANDARD ROUNDTRIP ONLY
                If StandardRoundtripsOnly Then
                    ' The headers in the master's window go through the distance and sea-hour
                    ' checks.
                    Dim cnFuelGraphPointRoundtrip As New SqlClient.SqlConnection(_ConnectionString)
                    Try
                        Dim strSQLFuelGraphPointRoundtrip As String = "SELECT Number, Distance " &
                                "FROM DRHeaders " &
                                "WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"

                        Dim cmdFuelGraphPointRoundtrip As New SqlClient.SqlCommand(strSQLFuelGraphPointRoundtrip, cnFuelGraphPointRoundtrip)
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        cmdFuelGraphPointRoundtrip.Parameters.AddWithValue("@DateFinal", datDateFinal)

                        cnFuelGraphPointRoundtrip.Open()

                        Dim drdFuelGraphPointRoundtrip = cmdFuelGraphPointRoundtrip.ExecuteReader
                        Do While drdFuelGraphPointRoundtrip.Read
                            ' Every header read is counted before the distance test.
                            _RoundtripsTotal += 1
                            ' Distance-passing headers are stored by Number; a duplicate ends the
                            ' read through the Catch.
                            If IsInRange(drdFuelGraphPointRoundtrip.Item("Distance"), StandardDistance, StandardDistancePercent) Then
                                sldSortedRoundtripsTotal.Add(drdFuelGraphPointRoundtrip.Item("Number").ToString, drdFuelGraphPointRoundtrip.Item("Number").ToString)
                            End If
                        Loop

                        drdFuelGraphPointRoundtrip.Close()
                        cnFuelGraphPointRoundtrip.Close()
                    Catch ex As Exception
                        cnFuelGraphPointRoundtrip.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    'TIMED ROUNDTRIPS
                    If StandardTime <> 0 Then
                        If sldSortedRoundtripsTotal.Count <> 0 Then
                            ' Failures are collected here and removed after the loop.
                            Dim sldRoundtripsIncorrectHours As New SortedList(Of String, String)
                            'Use roundtrips total for add the time
                            For intRoundtripTotalIndex As Integer = 0 To sldSortedRoundtripsTotal.Count - 1
                                Dim cnSeaHours As New SqlClient.SqlConnection(_ConnectionString)
                                Try
                                    Dim strSQLSeaHours As String = "SELECT OwnerNumber, HourBegin, HourEnd " &
                                            "FROM DRItems " &
                                            "WHERE OwnerNumber=@DailyReport " &
                                            "AND Type='Sea' " &
                                            "AND IsDeleted='False'"

                                    Dim cmdSeaHours As New SqlClient.SqlCommand(strSQLSeaHours, cnSeaHours)
                                    ' The report key selects Sea items by OwnerNumber.
                                    cmdSeaHours.Parameters.AddWithValue("@DailyReport", sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    cnSeaHours.Open()
                                    Dim drdSeaHours = cmdSeaHours.ExecuteReader
                                    Dim TotalHours As Single = 0
                                    Do While drdSeaHours.Read
                                        'IF HoursBegin AND HoursEnd ARE NOT NULL
                                        If Not drdSeaHours.Item("HourBegin") Is DBNull.Value And
                                                Not drdSeaHours.Item("HourEnd") Is DBNull.Value Then

                                            ' Sea hours are summed from items that have both hour
                                            ' columns.
                                            TotalHours += HoursToSingle(drdSeaHours.Item("HourBegin").ToString, drdSeaHours.Item("HourEnd").ToString)
                                        End If
                                    Loop

                                    ' A report is marked when its hours are rejected by IsInRange.
                                    If Not IsInRange(TotalHours, StandardTime, StandardTimePercent) Then
                                        sldRoundtripsIncorrectHours.Add(sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key, sldSortedRoundtripsTotal.ElementAt(intRoundtripTotalIndex).Key)
                                    End If

                                    drdSeaHours.Close()
                                    cnSeaHours.Close()
                                Catch ex As Exception
                                    cnSeaHours.Close()
                                    ' A report whose check fails with an error stays kept.
                                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                            If sldRoundtripsIncorrectHours.Count <> 0 Then
                                For intRoundtripTotalIndex As Integer = 0 To sldRoundtripsIncorrectHours.Count - 1
                                    ' The marked reports are removed from the kept set.
                                    sldSortedRoundtripsTotal.Remove(sldRoundtripsIncorrectHours.ElementAt(intRoundtripTotalIndex).Key)
                                Next
                            End If
                            'Apply compare with time
                        End If
                    End If
                    'Quantity of roundtrips with distances
                    _RoundtripsStandard = sldSortedRoundtripsTotal.Count

                    Try
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            ' An operation needs a kind and a kept report number to count.
                            If drdFuelConsumption.Item("OperationKind") IsNot DBNull.Value AndAlso drdFuelConsumption.Item("DRNumber") IsNot DBNull.Value Then
                                If sldSortedRoundtripsTotal.IndexOfKey(drdFuelConsumption.Item("DRNumber").ToString) <> -1 Then
                                    Select Case drdFuelConsumption.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "D"
                                            _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                    End Select
                                End If
                            End If
                        Loop

                        ' This is consumption minus survey over the kept reports.
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        ' The average per kept report is computed only when at least one report
                        ' was kept.
                        If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()

                    Catch ex As Exception
                        cnFuelGraphPoint.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    'Modif 15 01 2013
                    'Add DR liner with operationDate IsFixed
                    Try
                        ' Without the filter, all operations in the window count and no average is
                        ' computed.
                        cnFuelGraphPoint.Open()
                        Dim drdFuelConsumption = cmdCommand.ExecuteReader
                        Do While drdFuelConsumption.Read
                            If Not drdFuelConsumption.Item("OperationKind") Is DBNull.Value Then
                                Select Case drdFuelConsumption.Item("OperationKind").ToString
                                    Case "C"
                                        _Y_ValueConsumption += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "D"
                                        _Y_ValueDelivery += CDbl(drdFuelConsumption.Item("Quantity"))
                                    Case "S"
                                        _Y_ValueSurvey += CDbl(drdFuelConsumption.Item("Quantity"))
                                End Select
                            End If
                        Loop

                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey

                        drdFuelConsumption.Close()
                        cnFuelGraphPoint.Close()
                    Catch ex As Exception
                        cnFuelGraphPoint.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If


                If _ConnectionString = "" Then Exit Select
                Dim cnDRItem As New SqlClient.SqlConnection(_ConnectionString)
                ' The item query covers the master's clamped window, with Distance not 0.
                Dim strSQLDRItem As String = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance " &
                        "FROM DRItems " &
                        "WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"

                'Modif 15 01 2013
                'Add DR liner with operationDate IsFixed
                Dim cmdDRItem As New SqlClient.SqlCommand(strSQLDRItem, cnDRItem)
                cmdDRItem.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' The item query's end is datDateFinal, inclusive through BETWEEN.
                cmdDRItem.Parameters.AddWithValue("@DateFinal", datDateFinal)

                ' Items are filtered by kept report only with the standard option.
                If StandardRoundtripsOnly Then
                    Try
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            If Not drdDRItem.Item("OwnerNumber") Is DBNull.Value Then
                                ' An item counts only when its OwnerNumber text is a kept key.
                                If sldSortedRoundtripsTotal.IndexOfKey(drdDRItem.Item("OwnerNumber").ToString) <> -1 Then
                                    If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                        _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                                    End If
                                    If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                        HourBegin = drdDRItem.Item("HourBegin").ToString
                                    End If
                                    If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                        HourEnd = drdDRItem.Item("HourEnd").ToString
                                    End If
                                    If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                        WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                                    End If
                                    If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                        WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                                    End If
                                    If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                        WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                                    End If

                                    'Call function of hours single total calculation
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)

                                    ' Factor times hours is added after this row's weather fields
                                    ' are set.
                                    _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                                    _Hours += HoursSingle
                                End If
                            End If
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' The result is the hour-weighted average to two decimals, or 0 when no
                        ' hours were summed.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'WITHOUT COMPARISON WITH STANDARD ROUNDTRIP ONLY
                    'Modif 15 01 2013
                    'Add DR liner with operationDate IsFixed
                    Try
                        ' This is the unfiltered item pass for the master's window.
                        cnDRItem.Open()
                        Dim drdDRItem = cmdDRItem.ExecuteReader
                        Do While drdDRItem.Read
                            If Not drdDRItem.Item("Distance") Is DBNull.Value Then
                                _Y_ValueDistanceGone += CDbl(drdDRItem.Item("Distance"))
                            End If
                            If Not drdDRItem.Item("HourBegin") Is DBNull.Value Then
                                HourBegin = drdDRItem.Item("HourBegin").ToString
                            End If
                            If Not drdDRItem.Item("HourEnd") Is DBNull.Value Then
                                HourEnd = drdDRItem.Item("HourEnd").ToString
                            End If
                            If Not drdDRItem.Item("WeatherWindForce") Is DBNull.Value Then
                                WeatherWindForce = drdDRItem.Item("WeatherWindForce")
                            End If
                            If Not drdDRItem.Item("WeatherSeaState") Is DBNull.Value Then
                                WeatherSeaState = drdDRItem.Item("WeatherSeaState")
                            End If
                            If Not drdDRItem.Item("WeatherHullDirection") Is DBNull.Value Then
                                WeatherHullDirection = drdDRItem.Item("WeatherHullDirection").ToString
                            End If

                            'Call function of hours single total calculation
                            HoursSingle = HoursToSingle(HourBegin, HourEnd)

                            _Y_ValueWeatherFactor += (funFixWeatherFactor() * HoursSingle)

                            _Hours += HoursSingle
                        Loop
                        drdDRItem.Close()
                        cnDRItem.Close()
                        ' A failure inside the loop skips this division and leaves the running
                        ' weighted sum.
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        cnDRItem.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
        End Select

        'PARTIAL DEFAULT VALUES
        If _X_Value = "" Then _X_Value = " "


        'Formatting values to show
        _Y_ValueConsumption = FormatNumber(_Y_ValueConsumption, 1)
        ' Each sum is rounded to one decimal place by FormatNumber, and the result is assigned
        ' back to the field. Example: 123.46 becomes 123.5. The weather factor already has two
        ' decimals from the item loops and is not rounded again here.
        _Y_ValueDelivery = FormatNumber(_Y_ValueDelivery, 1)
        _Y_ValueSurvey = FormatNumber(_Y_ValueSurvey, 1)
        _Y_ValueConsumptionSurveyed = FormatNumber(_Y_ValueConsumptionSurveyed, 1)
        ' The average is rounded too; when no average was computed it stays 0.
        _Y_ValueConsumptionSurveyedAverege = FormatNumber(_Y_ValueConsumptionSurveyedAverege, 1)
        ' Distance gone is rounded last. Hours, HoursSingle and the roundtrip counts are left as
        ' computed.
        _Y_ValueDistanceGone = FormatNumber(_Y_ValueDistanceGone, 1)

    End Sub
#End Region

End Class
