' Computes every Y value of one fuel chart point from three SQL Server tables: DRFuelOperation for
' fuel quantities, DRHeaders for the roundtrips that can form a standard set, and DRItems for sea
' hours, distance and weather. Within each grouping the work runs in a fixed order: first the date
' window is built in datDateInitial and datDateFinal, then SLOutput is optionally narrowed to
' standard roundtrips, then fuel is summed, and then distance is summed and the weather factor
' weighted. The totals are rounded after the Select. SLOutput, the two window fields and the
' HourBegin, HourEnd and weather fields are shared between these steps, so each later query
' depends on what an earlier step left there. Each step reads through its own SqlConnection, which
' is opened just before its reader runs.
Imports System.Data.SqlClient
Partial Public Class clsFuelGraphPoint
    Implements IDisposable
    ''' <summary>
    ''' Builds one chart point entirely inside the constructor. GroupingType decides how Subrange
    ''' becomes a date window. Fuel operations, roundtrip headers and daily report items in that
    ''' window are then summed. Each database query is wrapped in its own Try; a failure shows an
    ''' XtraMessageBox, and the point keeps whatever was summed before it. Parsing Subrange into
    ''' dates happens outside any Try, so a malformed Subrange ends the constructor with an
    ''' exception.
    ''' </summary>
    Public Sub New(ByVal FuelName As String, ByVal DateInitial As DateTime, ByVal DateFinal As DateTime, ByVal DateInitialFixed As DateTime, ByVal DateFinalFixed As DateTime, ByVal Subrange As String, ByVal GroupingType As String, ByVal IsNormalized As Boolean, ByVal StandardRoundtripsOnly As Boolean, ByVal StandardDistance As Single, ByVal StandardTime As Single, ByVal StandardDistancePercent As Integer, ByVal StandardTimePercent As Integer, ByVal VesselConnectionString As String)
        ' A new, empty list is created for each point, so no two points built here share one
        ' selection list.
        FuelsSelected = New List(Of String)
        ' disposedValue is the IDisposable flag. A freshly built point starts as not disposed.
        disposedValue = False
        ' Every grouping tests this value for an empty string before it creates any connection. An
        ' empty connection string therefore yields a point that carries only its label and zero
        ' values, which are still rounded at the end.
        _ConnectionString = VesselConnectionString
        _FuelName = FuelName
        ' The fixed bounds are kept exactly as passed. The calendar and master groupings clamp
        ' their window into both of them, stretching the fixed final date to 23:59 of its day,
        ' while the first grouping uses only the lower one.
        datDateInitialFixed = DateInitialFixed
        datDateFinalFixed = DateFinalFixed
        ' _DateInitial and _DateFinal hold the caller's range. The first grouping may overwrite
        ' them when it raises them to the fixed start. The voyage groupings pass them unchanged to
        ' SQL for the empty and "-none-" keys.
        _DateInitial = DateInitial
        _DateFinal = DateFinal
        ' The five standard settings are stored on the point, but the filter below mostly reads
        ' the constructor arguments of the same names, which hold identical values. The one
        ' exception is the sea-time switch, which tests the _StandardTime field.
        _StandardRoundtripsOnly = StandardRoundtripsOnly
        _StandardDistance = StandardDistance
        _StandardTime = StandardTime
        _StandardDistancePercent = StandardDistancePercent
        _StandardTimePercent = StandardTimePercent
        ' Both counters stay zero unless StandardRoundtripsOnly is True, because only the standard
        ' branches change them. _RoundtripsTotal counts the headers read in the window, and
        ' _RoundtripsStandard counts those left after the distance and time checks.
        _RoundtripsTotal = 0
        _RoundtripsStandard = 0
        ' The X label is the raw Subrange, taken before any date parsing or clamping. Two points
        ' whose windows end up clamped to the same dates still carry their own labels.
        _X_Value = Subrange
        ' Every Y value starts at zero because the query loops only add to it with +=.
        _Y_ValueConsumption = 0.0#
        _Y_ValueDelivery = 0.0#
        _Y_ValueSurvey = 0.0#
        _Y_ValueConsumptionSurveyed = 0.0#
        _Y_ValueConsumptionSurveyedNormalized = 0.0#
        _Y_ValueConsumptionSurveyedAverege = 0.0#
        _Y_ValueDistanceGone = 0.0#
        _Y_ValueDistanceGoneNormalized = 0.0#
        ' The weather factor first collects a sum of factor times hours across the items. It is
        ' overwritten by the hour-weighted average once the items are read, so between those two
        ' steps it is not an average.
        _Y_ValueWeatherFactor = 0.0#
        ' HourBegin, HourEnd and the weather fields carry over from row to row in the DRItems
        ' loops below. These start values apply only until the first row that supplies a non-null
        ' value.
        HourBegin = ""
        HourEnd = ""
        HoursSingle = 0
        WeatherWindForce = 0
        WeatherSeaState = 0
        WeatherHullDirection = "-"
        'Si calcolano le Roundtrips da considerare nel grouping (standard solo o tutti)
        Dim SLOutput As New SortedList(Of String, String)
        ' The seven groupings repeat the same blocks: fuel sums, the standard-roundtrip filter,
        ' and distance and weather sums. They differ only in how the date window is built and, for
        ' voyages, in an extra filter. A change to one block has to be made in every Case, or the
        ' groupings will disagree. A GroupingType that matches no Case leaves every value at zero.
        Select Case GroupingType
            ' In this grouping Subrange serves only as the label. The window comes from the
            ' caller's dates, raised to the fixed start where needed, and the 23:59 stretch
            ' applies only to a final date at midnight.
            Case "-none-"
                ' With no connection string nothing is queried and every value stays zero. The
                ' rounding after End Select still runs.
                If _ConnectionString = "" Then Exit Select
                ' Conn is created here but is opened only when the fuel query runs, after the
                ' standard filter has finished with its own connections.
                Dim Conn As New SqlConnection(_ConnectionString)
                ' For fuel operations the window runs from @DateInitial, included, to one minute
                ' after datDateFinal, left out, so an operation at midnight or in the last minute
                ' of a whole day counts. The DRHeaders and DRItems queries use BETWEEN and include
                ' both ends.
                Dim Sql As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted FROM DRFuelOperation " & _
                    "WHERE FuelName=@FuelName AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) " & _
                    "ORDER BY OperationDate ASC"
                Dim Cmd As New SqlCommand(Sql, Conn)
                ' AddWithValue infers the parameter type from the .NET value: a String becomes
                ' nvarchar and a DateTime becomes datetime. FuelName has to match the column
                ' exactly as SQL Server compares it.
                Cmd.Parameters.AddWithValue("@FuelName", FuelName)
                ' The comparisons go through ToBinary, which packs the DateTimeKind into the high
                ' bits. They order correctly only while both sides have the same Kind. In this
                ' grouping only the lower fixed bound applies: a final date earlier than
                ' datDateInitialFixed is raised to it, so the window never runs backwards.
                ' datDateFinalFixed is not consulted here.
                If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then _DateInitial = datDateInitialFixed
                If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then _DateFinal = datDateInitialFixed
                ' The start needs no widening, and only the end is stretched below. An initial
                ' date at 08:00 stays at 08:00, so operations earlier that morning are outside the
                ' window.
                datDateInitial = _DateInitial
                ' A final date at exactly midnight is taken as a whole day and stretched to 23:59
                ' of that day. A final date with a time part is used as given. The fuel query adds
                ' the last minute, up to the end of the day.
                If _DateFinal.Hour = 0 And _DateFinal.Minute = 0 Then
                    datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                Else
                    datDateFinal = _DateFinal
                End If
                ' The clamped and stretched dates are kept in datDateInitial and datDateFinal
                ' because the DRHeaders and DRItems queries further down reuse them. All three
                ' queries must see the same window; the fuel query adds only its last minute.
                Cmd.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' With datDateFinal at 23:59 this bound becomes 00:00 of the next day. An
                ' operation logged at 23:59:40 then passes the strict < test and is counted in
                ' this point.
                Cmd.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))
                ' Standard mode runs in three steps, and their order matters. First roundtrips are
                ' picked by distance. Then those whose sea time is off are dropped. Only then are
                ' fuel and items summed for the survivors.
                If StandardRoundtripsOnly = True Then
                    'Si considerano solo le Roundtrips Standard
                    Dim Con As New SqlConnection(_ConnectionString)
                    Try
                        ' A roundtrip enters the standard set by its DateDRBegin alone. Its fuel
                        ' operations and items are then checked against the window by their own
                        ' OperationDate and DateEnd. A roundtrip that starts near the end of the
                        ' window therefore contributes only the part that falls inside it.
                        Dim Sql1 As String = "SELECT Number, Distance FROM DRHeaders WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"
                        Dim Cmd1 As New SqlCommand(Sql1, Con)
                        ' The headers get datDateFinal without the extra minute, and BETWEEN
                        ' includes it. With the end at 23:59:00, a roundtrip beginning at 23:59:30
                        ' on the last day falls outside the header window, while a fuel operation
                        ' logged at that moment falls inside the fuel window.
                        Cmd1.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        Cmd1.Parameters.AddWithValue("@DateFinal", datDateFinal)
                        ' Con opens only after both parameters are set. A failure to connect goes
                        ' straight to the Catch before any header has been counted.
                        Con.Open()
                        Dim Rdr1 As SqlDataReader = Cmd1.ExecuteReader
                        While Rdr1.Read
                            ' Counts every header read, whether or not it passes the distance
                            ' check, so it can be set against _RoundtripsStandard.
                            _RoundtripsTotal += 1
                            ' SortedList.Add throws on a duplicate key. Two headers with the same
                            ' Number end the read in the Catch below, and headers after the
                            ' duplicate are neither counted in _RoundtripsTotal nor considered.
                            If IsInRange(Rdr1.Item("Distance"), StandardDistance, StandardDistancePercent) = True Then SLOutput.Add(Rdr1.Item("Number").ToString, Rdr1.Item("Number").ToString)
                        End While
                        Rdr1.Close()
                        Con.Close()
                    Catch ex As Exception
                        ' Close is repeated here because the Close inside the Try is skipped when
                        ' the read throws. SqlConnection.Close on a connection that is already
                        ' closed does nothing. If this query fails before any header is added,
                        ' SLOutput stays empty, and every later standard step matches nothing, so
                        ' the fuel, distance and weather sums stay zero.
                        Con.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' A StandardTime of zero switches the sea-time check off, leaving distance as
                    ' the only criterion. The distance check has no such switch.
                    If _StandardTime <> 0 Then
                        ' With no roundtrip left after the distance check, the per-roundtrip
                        ' queries are not run at all.
                        If SLOutput.Count <> 0 Then
                            ' Roundtrips that fail the time check are first collected in SLOutput2
                            ' and removed after the loop. SLOutput is walked by index with
                            ' ElementAt, and removing from it mid-loop would shift the later
                            ' entries so that one is skipped.
                            Dim SLOutput2 As New SortedList(Of String, String)
                            ' The upper bound of a VB For loop is evaluated once, at the start.
                            ' SLOutput is not changed inside this loop, so every index from 0 to
                            ' Count minus 1 stays valid for ElementAt.
                            For i As Integer = 0 To SLOutput.Count - 1
                                ' Each roundtrip gets its own connection and query. If that query
                                ' fails, the message is shown and the roundtrip is never added to
                                ' SLOutput2, so it stays in the standard set unchecked.
                                Dim Con2 As New SqlConnection(_ConnectionString)
                                Try
                                    ' Only items of Type 'Sea' count toward a roundtrip's time.
                                    ' The weather hours further down take every item with a
                                    ' non-zero distance, whatever its type.
                                    Dim Sql3 As String = "SELECT OwnerNumber, HourBegin, HourEnd FROM DRItems WHERE OwnerNumber=@DailyReport AND Type='Sea' AND IsDeleted='False'"
                                    ' The Sea-hours query has no date condition. A roundtrip is
                                    ' therefore timed over all of its Sea items, including those
                                    ' whose dates lie outside the window, while its fuel and
                                    ' distance are still cut to the window by the later queries.
                                    Dim Cmd3 As New SqlCommand(Sql3, Con2)
                                    ' The key passed is the header Number as text. DRItems rows
                                    ' belong to a roundtrip through OwnerNumber, which is the same
                                    ' link the distance query relies on later.
                                    Cmd3.Parameters.AddWithValue("@DailyReport", SLOutput.ElementAt(i).Key)
                                    Con2.Open()
                                    ' Each roundtrip's reader runs on its own Con2. An exception
                                    ' for one roundtrip is caught inside this iteration, and the
                                    ' loop goes on to check the next one.
                                    Dim Rdr2 As SqlDataReader = Cmd3.ExecuteReader
                                    ' TotalHours is local to one roundtrip and restarts at zero
                                    ' for each one, so hours never carry over from one roundtrip's
                                    ' check into the next.
                                    Dim TotalHours As Single = 0
                                    While Rdr2.Read
                                        ' An item needs both HourBegin and HourEnd to add hours.
                                        ' One missing end drops the whole item rather than
                                        ' counting part of it. And evaluates both sides here,
                                        ' which is harmless since each side is a plain null test.
                                        If Rdr2.Item("HourBegin") IsNot DBNull.Value And Rdr2.Item("HourEnd") IsNot DBNull.Value Then
                                            ' HoursToSingle receives both columns as text, and the
                                            ' running total is kept as Single.
                                            TotalHours = TotalHours + HoursToSingle(Rdr2.Item("HourBegin").ToString, Rdr2.Item("HourEnd").ToString)
                                        End If
                                    End While
                                    ' A roundtrip with no Sea items, or with none that have both
                                    ' hours, is checked with TotalHours still at zero.
                                    If IsInRange(TotalHours, StandardTime, StandardTimePercent) = False Then
                                        ' Keys here are unique because they come from SLOutput's
                                        ' own keys, so this Add cannot meet a duplicate.
                                        SLOutput2.Add(SLOutput.ElementAt(i).Key, SLOutput.ElementAt(i).Key)
                                    End If
                                    Rdr2.Close()
                                    Con2.Close()
                                Catch ex As Exception
                                    Con2.Close()
                                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                            ' Removal happens only after every roundtrip has been checked, so the
                            ' loop above always saw the full set left by the distance check.
                            If SLOutput2.Count <> 0 Then
                                For i = 0 To SLOutput2.Count - 1
                                    ' SortedList.Remove returns False without an error for a
                                    ' missing key. Every key here comes from SLOutput, so each
                                    ' call removes exactly one entry.
                                    SLOutput.Remove(SLOutput2.ElementAt(i).Key)
                                Next
                            End If
                        End If
                    End If
                    ' Taken after the time filter, so it counts the roundtrips that passed both
                    ' checks. The average below divides by it.
                    _RoundtripsStandard = SLOutput.Count
                    Try
                        ' Conn opens only after _RoundtripsStandard is fixed, because the average
                        ' computed at the end of this read divides by it.
                        Conn.Open()
                        ' Cmd received its window before the standard filter ran, and the filter
                        ' does not change which rows this query returns. Only the IndexOfKey test
                        ' below narrows them to the standard set.
                        Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                        While Rdr.Read
                            ' In standard mode, a fuel operation without a DRNumber cannot be tied
                            ' to a roundtrip and is skipped. The all-roundtrips branch below
                            ' requires only OperationKind.
                            If IsDBNull(Rdr.Item("OperationKind")) = False And IsDBNull(Rdr.Item("DRNumber")) = False Then
                                ' Matching is done on text. DRNumber.ToString must equal the
                                ' Number.ToString stored in SLOutput, so both columns have to
                                ' render identically, down to padding or leading zeros. Otherwise
                                ' a standard roundtrip's fuel is silently left out.
                                If SLOutput.IndexOfKey(Rdr.Item("DRNumber").ToString) <> -1 Then
                                    ' Only the kinds C, D and S are summed; any other
                                    ' OperationKind is read and ignored. A null Quantity on one of
                                    ' these kinds makes CDbl throw, which ends the loop in the
                                    ' Catch with the sums reached so far.
                                    Select Case Rdr.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                        Case "D"
                                            ' Deliveries are summed on their own and take no part
                                            ' in the consumption-minus-survey difference computed
                                            ' after the loop.
                                            _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                    End Select
                                End If
                            End If
                        End While
                        ' Consumption minus survey: 500.0 consumed and 120.0 surveyed give 380.0.
                        ' It is set only after the loop ends, so a failed read leaves it at zero
                        ' while the raw sums keep their partial values.
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                        ' Average per standard roundtrip: 1200.0 over 4 roundtrips gives 300.0.
                        ' With no standard roundtrip the division is skipped and the average stays
                        ' zero. The all-roundtrips branch never sets it.
                        If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard
                        Rdr.Close()
                        Conn.Close()
                    Catch ex As Exception
                        ' Unlike the other Catch blocks, this one does not close Conn. The
                        ' Conn.Close at the end of this Case does that, whichever branch ran.
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    Try
                        Conn.Open()
                        ' Both branches use the same Cmd and window. Only the loop body differs in
                        ' how rows are filtered.
                        Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                        While Rdr.Read
                            ' All-roundtrips mode: every operation of this fuel in the window
                            ' counts, including ones with no DRNumber.
                            If IsDBNull(Rdr.Item("OperationKind")) = False Then
                                Select Case Rdr.Item("OperationKind").ToString
                                    Case "C"
                                        ' In this branch every C, D or S row of the fuel in the
                                        ' window counts, whichever roundtrip it belongs to. Every
                                        ' row counted by the standard branch over the same window
                                        ' is therefore counted here too.
                                        _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                    Case "D"
                                        _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                    Case "S"
                                        _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                End Select
                            End If
                        End While
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                        Rdr.Close()
                        Conn.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                If _ConnectionString = "" Then Exit Select
                ' Conn2 is used only for the DRItems read and is independent of the fuel
                ' connection Conn.
                Dim Conn2 As New SqlConnection(_ConnectionString)
                ' Distance<>0 drops both zero and NULL distances, since NULL<>0 is not true in
                ' SQL. Items without sailing therefore add neither distance nor weather hours.
                Dim Sql2 As String = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance FROM DRItems WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"
                Dim Cmd2 As New SqlCommand(Sql2, Conn2)
                ' DateEnd is compared with the same window as the headers: inclusive at both ends
                ' and without the extra minute. An item is placed in the window by when it ends,
                ' not by when it begins.
                Cmd2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                Cmd2.Parameters.AddWithValue("@DateFinal", datDateFinal)
                ' Both branches collect distance, hours and weather in the same way. The standard
                ' branch only adds the checks that the item has an OwnerNumber and that this
                ' Number is in SLOutput.
                If StandardRoundtripsOnly = True Then
                    'Se Roundtrips Standard
                    Try
                        'Si fa la somma della distance ed _Hours
                        Conn2.Open()
                        Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                        While Rdr2.Read
                            ' In standard mode, an item without an OwnerNumber cannot be matched
                            ' to a roundtrip and is skipped.
                            If Rdr2.Item("OwnerNumber") IsNot DBNull.Value Then
                                ' IndexOfKey returns -1 for a Number outside the standard set.
                                ' Such items add neither distance nor hours, so distance and
                                ' weather in standard mode describe only the surviving roundtrips.
                                If SLOutput.IndexOfKey(Rdr2.Item("OwnerNumber").ToString) <> -1 Then
                                    ' Distance is summed as Double from whatever numeric type the
                                    ' column holds. The query already drops zero and NULL
                                    ' distances, so every matched row adds a non-zero amount.
                                    If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                                    ' HourBegin and the other fields set here are class fields,
                                    ' not locals. A null column leaves the value from the previous
                                    ' matching row in place, so an item without HourBegin is timed
                                    ' with the earlier item's start.
                                    If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                                    If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                                    ' WeatherWindForce and WeatherSeaState take the raw column
                                    ' values and are converted to the fields' types on assignment.
                                    ' WeatherHullDirection is kept as text.
                                    If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                                    If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                                    If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                                    ' funFixWeatherFactor takes no arguments. The wind, sea state
                                    ' and hull direction set just above can reach it only through
                                    ' those fields, so the assignments must stay before this call.
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)
                                    ' Weather is weighted by hours: each item adds factor × hours,
                                    ' and the total is divided by all hours afterwards. Items of
                                    ' 10 h at 3.0 and 30 h at 5.0 give (30 + 150) / 40 = 4.5.
                                    _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                                    ' _Hours is a field that this loop only adds to. After the
                                    ' loop it is the divisor for the weighted weather sum.
                                    _Hours = _Hours + HoursSingle
                                End If
                            End If
                        End While
                        Rdr2.Close()
                        ' Rdr2 and Conn2 are closed before the average is taken, since the
                        ' division needs only the two fields.
                        Conn2.Close()
                        ' With no hours there is nothing to weight by. In Double, 0 / 0 gives NaN
                        ' rather than an error, so the factor is set to zero instead.
                        If _Hours <> 0 Then
                            ' FormatNumber returns a string rounded to two decimals, which is
                            ' converted back to a number on assignment; 4.456 becomes 4.46.
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        ' The connection is closed here too, because the Close above is skipped
                        ' when the read throws.
                        Conn2.Close()
                        ' After a failed read, _Y_ValueWeatherFactor keeps the sum of factor times
                        ' hours reached so far, not an average, because the division after the
                        ' loop is skipped. _Y_ValueDistanceGone keeps its partial total.
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'Se Tutte
                    Try
                        'Si fa la somma della distance ed _Hours
                        Conn2.Open()
                        Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                        ' Every item with a distance counts here, including items with no
                        ' OwnerNumber. Only DRItems.IsDeleted is tested, so the state of the
                        ' owning header plays no part.
                        While Rdr2.Read
                            If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                            If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                            If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                            If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                            If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                            If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                            ' The query has no ORDER BY, so rows come in no specified order. Which
                            ' earlier item supplies a missing HourBegin or HourEnd is therefore
                            ' not fixed, and here it may belong to a different roundtrip.
                            HoursSingle = HoursToSingle(HourBegin, HourEnd)
                            _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                            _Hours = _Hours + HoursSingle
                        End While
                        Rdr2.Close()
                        Conn2.Close()
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        Conn2.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                ' This closes the fuel connection Conn. The fuel step's Catch blocks do not close
                ' it, and this line runs whichever branch was taken.
                Conn.Close()
            Case "Daily"
                If _ConnectionString = "" Then Exit Select
                ' From here on the Daily block follows the first grouping step for step. It
                ' differs only in how the window is built and in applying both fixed bounds and
                ' both caller bounds.
                Dim Conn As New SqlConnection(_ConnectionString)
                Dim Sql As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted FROM DRFuelOperation " & _
                    "WHERE FuelName=@FuelName AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) " & _
                    "ORDER BY OperationDate ASC"
                Dim Cmd As New SqlCommand(Sql, Conn)
                Cmd.Parameters.AddWithValue("@FuelName", FuelName)
                ' Subrange is one day in text form, parsed by CDate with the current culture. The
                ' window is that whole day, from 00:00 to 23:59. An unparsable Subrange throws out
                ' of the constructor, since this runs outside any Try.
                datDateInitial = CDate(Subrange)
                ' CDate(Subrange) is parsed a second time here. If Subrange carried a time, both
                ' bounds would shift by it: 06:00 gives a window from 06:00 to 05:59 of the next
                ' day, before the clamps apply.
                datDateFinal = CDate(Subrange).AddHours(23).AddMinutes(59)
                ' These four checks narrow the window to the intersection of the subrange, the
                ' fixed range and the caller's range. Each check only raises the start or lowers
                ' the end, so their order does not change the result. Both upper bounds are given
                ' as dates and are stretched to 23:59. If the ranges do not overlap, the start
                ' ends up after the end, and every query below returns no rows.
                If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then datDateInitial = datDateInitialFixed
                ' If the fixed range ends on the Subrange day, its stretched end is 23:59 of that
                ' day, equal to datDateFinal, so the test is false and nothing changes. A fixed
                ' end one day earlier lowers datDateFinal by a full day.
                If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                ' A caller start of 14:00 on the Subrange day raises datDateInitial from 00:00 to
                ' 14:00, so only the afternoon is summed in this day's point.
                If datDateInitial.ToBinary < _DateInitial.ToBinary Then datDateInitial = _DateInitial
                If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                ' The parameters are added only after all four clamps, because AddWithValue stores
                ' the DateTime value at the moment it is called. A later change to datDateInitial
                ' would not reach this command.
                Cmd.Parameters.AddWithValue("@DateInitial", datDateInitial)
                Cmd.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))
                ' Same three-step standard filter as in the first grouping: distance, then sea
                ' time, then sums over the survivors.
                If StandardRoundtripsOnly = True Then
                    'Si considerano solo le Roundtrips Standard
                    Dim Con As New SqlConnection(_ConnectionString)
                    Try
                        ' The header query takes the clamped window, so a day point's standard set
                        ' holds only the roundtrips that begin on that day, within both ranges.
                        Dim Sql1 As String = "SELECT Number, Distance FROM DRHeaders WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"
                        Dim Cmd1 As New SqlCommand(Sql1, Con)
                        Cmd1.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        Cmd1.Parameters.AddWithValue("@DateFinal", datDateFinal)
                        Con.Open()
                        Dim Rdr1 As SqlDataReader = Cmd1.ExecuteReader
                        While Rdr1.Read
                            _RoundtripsTotal += 1
                            ' Headers are collected per point. A roundtrip that begins on this day
                            ' is in this day's set only, so its fuel and items on later days are
                            ' not counted in those later days' standard sums.
                            If IsInRange(Rdr1.Item("Distance"), StandardDistance, StandardDistancePercent) = True Then SLOutput.Add(Rdr1.Item("Number").ToString, Rdr1.Item("Number").ToString)
                        End While
                        Rdr1.Close()
                        Con.Close()
                    Catch ex As Exception
                        Con.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    If _StandardTime <> 0 Then
                        If SLOutput.Count <> 0 Then
                            Dim SLOutput2 As New SortedList(Of String, String)
                            For i As Integer = 0 To SLOutput.Count - 1
                                Dim Con2 As New SqlConnection(_ConnectionString)
                                Try
                                    ' As in the first grouping, the Sea hours of a roundtrip begun
                                    ' on this day are summed over all its Sea items, even those
                                    ' that end on later days.
                                    Dim Sql3 As String = "SELECT OwnerNumber, HourBegin, HourEnd FROM DRItems WHERE OwnerNumber=@DailyReport AND Type='Sea' AND IsDeleted='False'"
                                    Dim Cmd3 As New SqlCommand(Sql3, Con2)
                                    Cmd3.Parameters.AddWithValue("@DailyReport", SLOutput.ElementAt(i).Key)
                                    Con2.Open()
                                    Dim Rdr2 As SqlDataReader = Cmd3.ExecuteReader
                                    Dim TotalHours As Single = 0
                                    While Rdr2.Read
                                        If Rdr2.Item("HourBegin") IsNot DBNull.Value And Rdr2.Item("HourEnd") IsNot DBNull.Value Then
                                            TotalHours = TotalHours + HoursToSingle(Rdr2.Item("HourBegin").ToString, Rdr2.Item("HourEnd").ToString)
                                        End If
                                    End While
                                    If IsInRange(TotalHours, StandardTime, StandardTimePercent) = False Then
                                        SLOutput2.Add(SLOutput.ElementAt(i).Key, SLOutput.ElementAt(i).Key)
                                    End If
                                    Rdr2.Close()
                                    Con2.Close()
                                Catch ex As Exception
                                    Con2.Close()
                                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                            If SLOutput2.Count <> 0 Then
                                For i = 0 To SLOutput2.Count - 1
                                    SLOutput.Remove(SLOutput2.ElementAt(i).Key)
                                Next
                            End If
                        End If
                    End If
                    ' In a day point this is the number of standard roundtrips that begin that
                    ' day. It is often zero, which leaves the average below at zero.
                    _RoundtripsStandard = SLOutput.Count
                    Try
                        Conn.Open()
                        Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                        While Rdr.Read
                            If IsDBNull(Rdr.Item("OperationKind")) = False And IsDBNull(Rdr.Item("DRNumber")) = False Then
                                If SLOutput.IndexOfKey(Rdr.Item("DRNumber").ToString) <> -1 Then
                                    Select Case Rdr.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                        Case "D"
                                            _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                    End Select
                                End If
                            End If
                        End While
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                        ' A day point's average divides the day's standard consumption by the
                        ' roundtrips that begin that day. 90.0 of surveyed consumption over 2 such
                        ' roundtrips gives 45.0.
                        If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard
                        Rdr.Close()
                        Conn.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    Try
                        Conn.Open()
                        Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                        While Rdr.Read
                            If IsDBNull(Rdr.Item("OperationKind")) = False Then
                                Select Case Rdr.Item("OperationKind").ToString
                                    Case "C"
                                        _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                    Case "D"
                                        _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                    Case "S"
                                        _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                End Select
                            End If
                        End While
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                        Rdr.Close()
                        Conn.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                If _ConnectionString = "" Then Exit Select
                Dim Conn2 As New SqlConnection(_ConnectionString)
                ' An item is counted on the day its DateEnd falls in, whatever day it began.
                Dim Sql2 As String = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance FROM DRItems WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"
                Dim Cmd2 As New SqlCommand(Sql2, Conn2)
                Cmd2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                Cmd2.Parameters.AddWithValue("@DateFinal", datDateFinal)
                If StandardRoundtripsOnly = True Then
                    'Se Roundtrips Standard
                    Try
                        'Si fa la somma della distance ed _Hours
                        Conn2.Open()
                        Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                        While Rdr2.Read
                            If Rdr2.Item("OwnerNumber") IsNot DBNull.Value Then
                                ' Ownership is checked per item. An item of a roundtrip begun on
                                ' an earlier day is skipped here even if it ends on this day,
                                ' because that roundtrip is not in this day's SLOutput.
                                If SLOutput.IndexOfKey(Rdr2.Item("OwnerNumber").ToString) <> -1 Then
                                    If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                                    If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                                    If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                                    If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                                    If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                                    If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)
                                    _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                                    _Hours = _Hours + HoursSingle
                                End If
                            End If
                        End While
                        Rdr2.Close()
                        Conn2.Close()
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        Conn2.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'Se Tutte
                    Try
                        'Si fa la somma della distance ed _Hours
                        Conn2.Open()
                        Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                        While Rdr2.Read
                            If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                            If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                            If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                            If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                            If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                            If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                            HoursSingle = HoursToSingle(HourBegin, HourEnd)
                            _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                            _Hours = _Hours + HoursSingle
                        End While
                        Rdr2.Close()
                        Conn2.Close()
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        Conn2.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                ' Closes Conn for the Daily block.
                Conn.Close()
            Case "Monthly"
                ' The Monthly block differs from Daily only in how Subrange is turned into the
                ' first and last moments of a calendar month.
                If _ConnectionString = "" Then Exit Select
                Dim Conn As New SqlConnection(_ConnectionString)
                Dim Sql As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted FROM DRFuelOperation " & _
                    "WHERE FuelName=@FuelName AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) " & _
                    "ORDER BY OperationDate ASC"
                Dim Cmd As New SqlCommand(Sql, Conn)
                Cmd.Parameters.AddWithValue("@FuelName", FuelName)
                ' The year is read from the first four characters and the month from the sixth
                ' character to the end. The fifth character is treated as a separator and never
                ' looked at. The strings are converted to Integer implicitly, so a non-numeric
                ' part throws out of the constructor.
                datDateInitial = New DateTime(Subrange.Substring(0, 4), Subrange.Substring(5, Subrange.Length - 5), 1)
                ' DaysInMonth supplies the last day, including 29 for February in a leap year, and
                ' the month ends at 23:59 on that day.
                datDateFinal = New DateTime(Subrange.Substring(0, 4), Subrange.Substring(5, Subrange.Length - 5), System.DateTime.DaysInMonth(Subrange.Substring(0, 4), Subrange.Substring(5, Subrange.Length - 5)), 23, 59, 0)
                ' A fixed range that begins on the tenth of the month raises datDateInitial from
                ' the first to the tenth, so a partial first month is summed only from that day
                ' on.
                If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then datDateInitial = datDateInitialFixed
                If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                If datDateInitial.ToBinary < _DateInitial.ToBinary Then datDateInitial = _DateInitial
                ' A caller range ending on the twentieth at 00:00 lowers datDateFinal from the
                ' month's last day at 23:59 to the twentieth at 23:59.
                If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                Cmd.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' With the month ending at 23:59, the fuel bound becomes 00:00 on the first day of
                ' the next month, and the strict < keeps that instant out.
                Cmd.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))
                ' Same three-step standard filter as in the first grouping: distance, then sea
                ' time, then sums over the survivors.
                If StandardRoundtripsOnly = True Then
                    'Si considerano solo le Roundtrips Standard
                    Dim Con As New SqlConnection(_ConnectionString)
                    Try
                        ' In a monthly point the standard set is the roundtrips that begin in the
                        ' month. Their fuel and items are still limited to the month by the
                        ' operation and item dates.
                        Dim Sql1 As String = "SELECT Number, Distance FROM DRHeaders WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"
                        Dim Cmd1 As New SqlCommand(Sql1, Con)
                        Cmd1.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        Cmd1.Parameters.AddWithValue("@DateFinal", datDateFinal)
                        Con.Open()
                        Dim Rdr1 As SqlDataReader = Cmd1.ExecuteReader
                        While Rdr1.Read
                            _RoundtripsTotal += 1
                            If IsInRange(Rdr1.Item("Distance"), StandardDistance, StandardDistancePercent) = True Then SLOutput.Add(Rdr1.Item("Number").ToString, Rdr1.Item("Number").ToString)
                        End While
                        Rdr1.Close()
                        Con.Close()
                    Catch ex As Exception
                        Con.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    If _StandardTime <> 0 Then
                        If SLOutput.Count <> 0 Then
                            Dim SLOutput2 As New SortedList(Of String, String)
                            For i As Integer = 0 To SLOutput.Count - 1
                                Dim Con2 As New SqlConnection(_ConnectionString)
                                Try
                                    Dim Sql3 As String = "SELECT OwnerNumber, HourBegin, HourEnd FROM DRItems WHERE OwnerNumber=@DailyReport AND Type='Sea' AND IsDeleted='False'"
                                    Dim Cmd3 As New SqlCommand(Sql3, Con2)
                                    Cmd3.Parameters.AddWithValue("@DailyReport", SLOutput.ElementAt(i).Key)
                                    Con2.Open()
                                    Dim Rdr2 As SqlDataReader = Cmd3.ExecuteReader
                                    Dim TotalHours As Single = 0
                                    While Rdr2.Read
                                        If Rdr2.Item("HourBegin") IsNot DBNull.Value And Rdr2.Item("HourEnd") IsNot DBNull.Value Then
                                            TotalHours = TotalHours + HoursToSingle(Rdr2.Item("HourBegin").ToString, Rdr2.Item("HourEnd").ToString)
                                        End If
                                    End While
                                    If IsInRange(TotalHours, StandardTime, StandardTimePercent) = False Then
                                        SLOutput2.Add(SLOutput.ElementAt(i).Key, SLOutput.ElementAt(i).Key)
                                    End If
                                    Rdr2.Close()
                                    Con2.Close()
                                Catch ex As Exception
                                    Con2.Close()
                                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                            If SLOutput2.Count <> 0 Then
                                For i = 0 To SLOutput2.Count - 1
                                    SLOutput.Remove(SLOutput2.ElementAt(i).Key)
                                Next
                            End If
                        End If
                    End If
                    ' Counted after the time check, so a month with 5 headers of which 2 fail the
                    ' checks has _RoundtripsTotal 5 and _RoundtripsStandard 3.
                    _RoundtripsStandard = SLOutput.Count
                    Try
                        Conn.Open()
                        Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                        While Rdr.Read
                            If IsDBNull(Rdr.Item("OperationKind")) = False And IsDBNull(Rdr.Item("DRNumber")) = False Then
                                If SLOutput.IndexOfKey(Rdr.Item("DRNumber").ToString) <> -1 Then
                                    Select Case Rdr.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                        Case "D"
                                            _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                    End Select
                                End If
                            End If
                        End While
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                        ' 900.0 consumed, 60.0 surveyed and 3 standard roundtrips give a surveyed
                        ' consumption of 840.0 and an average of 280.0.
                        If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard
                        Rdr.Close()
                        Conn.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    Try
                        Conn.Open()
                        Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                        While Rdr.Read
                            If IsDBNull(Rdr.Item("OperationKind")) = False Then
                                Select Case Rdr.Item("OperationKind").ToString
                                    Case "C"
                                        _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                    Case "D"
                                        _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                    Case "S"
                                        _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                End Select
                            End If
                        End While
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                        Rdr.Close()
                        Conn.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                If _ConnectionString = "" Then Exit Select
                Dim Conn2 As New SqlConnection(_ConnectionString)
                ' The month's distance is the sum of Distance over the items whose DateEnd falls
                ' in the clamped month window.
                Dim Sql2 As String = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance FROM DRItems WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"
                Dim Cmd2 As New SqlCommand(Sql2, Conn2)
                Cmd2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                Cmd2.Parameters.AddWithValue("@DateFinal", datDateFinal)
                If StandardRoundtripsOnly = True Then
                    'Se Roundtrips Standard
                    Try
                        'Si fa la somma della distance ed _Hours
                        Conn2.Open()
                        Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                        While Rdr2.Read
                            If Rdr2.Item("OwnerNumber") IsNot DBNull.Value Then
                                If SLOutput.IndexOfKey(Rdr2.Item("OwnerNumber").ToString) <> -1 Then
                                    If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                                    If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                                    If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                                    If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                                    If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                                    If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)
                                    _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                                    _Hours = _Hours + HoursSingle
                                End If
                            End If
                        End While
                        Rdr2.Close()
                        Conn2.Close()
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        Conn2.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'Se Tutte
                    Try
                        'Si fa la somma della distance ed _Hours
                        Conn2.Open()
                        Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                        While Rdr2.Read
                            If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                            If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                            If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                            If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                            If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                            If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                            HoursSingle = HoursToSingle(HourBegin, HourEnd)
                            _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                            _Hours = _Hours + HoursSingle
                        End While
                        Rdr2.Close()
                        Conn2.Close()
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        Conn2.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                ' Closes Conn for the Monthly block.
                Conn.Close()
            Case "Quarterly"
                If _ConnectionString = "" Then Exit Select
                Dim Conn As New SqlConnection(_ConnectionString)
                Dim Sql As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted FROM DRFuelOperation " & _
                    "WHERE FuelName=@FuelName AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) " & _
                    "ORDER BY OperationDate ASC"
                Dim Cmd As New SqlCommand(Sql, Conn)
                Cmd.Parameters.AddWithValue("@FuelName", FuelName)
                ' The quarter is read from the sixth character to the end and must be exactly I,
                ' II, III or IV. Any other text assigns neither bound, and the clamps below then
                ' work on whatever datDateInitial and datDateFinal already hold. A non-numeric
                ' year part throws outside any Try.
                Select Case Subrange.Substring(5, Subrange.Length - 5)
                    Case "I"
                        ' Each quarter spans three whole months, from 00:00 on its first day to
                        ' 23:59 on its last.
                        datDateInitial = New DateTime(Subrange.Substring(0, 4), 1, 1)
                        ' Each quarter's last day is written out directly. None of them falls in
                        ' February, so the end day never depends on leap years.
                        datDateFinal = New DateTime(Subrange.Substring(0, 4), 3, 31, 23, 59, 0)
                    Case "II"
                        datDateInitial = New DateTime(Subrange.Substring(0, 4), 4, 1)
                        datDateFinal = New DateTime(Subrange.Substring(0, 4), 6, 30, 23, 59, 0)
                    Case "III"
                        datDateInitial = New DateTime(Subrange.Substring(0, 4), 7, 1)
                        datDateFinal = New DateTime(Subrange.Substring(0, 4), 9, 30, 23, 59, 0)
                    Case "IV"
                        datDateInitial = New DateTime(Subrange.Substring(0, 4), 10, 1)
                        datDateFinal = New DateTime(Subrange.Substring(0, 4), 12, 31, 23, 59, 0)
                End Select
                If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then datDateInitial = datDateInitialFixed
                ' A fixed range ending in mid-May lowers the end of quarter II from June 30 at
                ' 23:59 to that May day at 23:59, so the point covers a partial quarter.
                If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                If datDateInitial.ToBinary < _DateInitial.ToBinary Then datDateInitial = _DateInitial
                If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                Cmd.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' As in Daily and Monthly, the fuel bound adds one minute to the clamped end,
                ' while the header and item queries below use the end as it is.
                Cmd.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))
                ' Same three-step standard filter as in the first grouping: distance, then sea
                ' time, then sums over the survivors.
                If StandardRoundtripsOnly = True Then
                    'Si considerano solo le Roundtrips Standard
                    Dim Con As New SqlConnection(_ConnectionString)
                    Try
                        ' A quarterly point's standard set holds the roundtrips that begin in the
                        ' clamped quarter.
                        Dim Sql1 As String = "SELECT Number, Distance FROM DRHeaders WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"
                        Dim Cmd1 As New SqlCommand(Sql1, Con)
                        Cmd1.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        Cmd1.Parameters.AddWithValue("@DateFinal", datDateFinal)
                        Con.Open()
                        Dim Rdr1 As SqlDataReader = Cmd1.ExecuteReader
                        While Rdr1.Read
                            _RoundtripsTotal += 1
                            If IsInRange(Rdr1.Item("Distance"), StandardDistance, StandardDistancePercent) = True Then SLOutput.Add(Rdr1.Item("Number").ToString, Rdr1.Item("Number").ToString)
                        End While
                        Rdr1.Close()
                        Con.Close()
                    Catch ex As Exception
                        Con.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    If _StandardTime <> 0 Then
                        If SLOutput.Count <> 0 Then
                            Dim SLOutput2 As New SortedList(Of String, String)
                            For i As Integer = 0 To SLOutput.Count - 1
                                Dim Con2 As New SqlConnection(_ConnectionString)
                                Try
                                    Dim Sql3 As String = "SELECT OwnerNumber, HourBegin, HourEnd FROM DRItems WHERE OwnerNumber=@DailyReport AND Type='Sea' AND IsDeleted='False'"
                                    Dim Cmd3 As New SqlCommand(Sql3, Con2)
                                    Cmd3.Parameters.AddWithValue("@DailyReport", SLOutput.ElementAt(i).Key)
                                    Con2.Open()
                                    Dim Rdr2 As SqlDataReader = Cmd3.ExecuteReader
                                    Dim TotalHours As Single = 0
                                    While Rdr2.Read
                                        If Rdr2.Item("HourBegin") IsNot DBNull.Value And Rdr2.Item("HourEnd") IsNot DBNull.Value Then
                                            TotalHours = TotalHours + HoursToSingle(Rdr2.Item("HourBegin").ToString, Rdr2.Item("HourEnd").ToString)
                                        End If
                                    End While
                                    If IsInRange(TotalHours, StandardTime, StandardTimePercent) = False Then
                                        SLOutput2.Add(SLOutput.ElementAt(i).Key, SLOutput.ElementAt(i).Key)
                                    End If
                                    Rdr2.Close()
                                    Con2.Close()
                                Catch ex As Exception
                                    Con2.Close()
                                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                            If SLOutput2.Count <> 0 Then
                                For i = 0 To SLOutput2.Count - 1
                                    SLOutput.Remove(SLOutput2.ElementAt(i).Key)
                                Next
                            End If
                        End If
                    End If
                    _RoundtripsStandard = SLOutput.Count
                    Try
                        Conn.Open()
                        Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                        While Rdr.Read
                            If IsDBNull(Rdr.Item("OperationKind")) = False And IsDBNull(Rdr.Item("DRNumber")) = False Then
                                If SLOutput.IndexOfKey(Rdr.Item("DRNumber").ToString) <> -1 Then
                                    Select Case Rdr.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                        Case "D"
                                            _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                    End Select
                                End If
                            End If
                        End While
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                        ' 3000.0 of surveyed consumption over 12 standard roundtrips gives an
                        ' average of 250.0.
                        If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard
                        Rdr.Close()
                        Conn.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    Try
                        Conn.Open()
                        Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                        While Rdr.Read
                            If IsDBNull(Rdr.Item("OperationKind")) = False Then
                                Select Case Rdr.Item("OperationKind").ToString
                                    Case "C"
                                        _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                    Case "D"
                                        _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                    Case "S"
                                        _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                End Select
                            End If
                        End While
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                        Rdr.Close()
                        Conn.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                If _ConnectionString = "" Then Exit Select
                Dim Conn2 As New SqlConnection(_ConnectionString)
                ' Distance and weather for the quarter come from the items whose DateEnd falls in
                ' the clamped quarter window.
                Dim Sql2 As String = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance FROM DRItems WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"
                Dim Cmd2 As New SqlCommand(Sql2, Conn2)
                Cmd2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                Cmd2.Parameters.AddWithValue("@DateFinal", datDateFinal)
                If StandardRoundtripsOnly = True Then
                    'Se Roundtrips Standard
                    Try
                        'Si fa la somma della distance ed _Hours
                        Conn2.Open()
                        Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                        While Rdr2.Read
                            If Rdr2.Item("OwnerNumber") IsNot DBNull.Value Then
                                If SLOutput.IndexOfKey(Rdr2.Item("OwnerNumber").ToString) <> -1 Then
                                    If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                                    If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                                    If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                                    If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                                    If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                                    If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)
                                    _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                                    _Hours = _Hours + HoursSingle
                                End If
                            End If
                        End While
                        Rdr2.Close()
                        Conn2.Close()
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        Conn2.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'Se Tutte
                    Try
                        'Si fa la somma della distance ed _Hours
                        Conn2.Open()
                        Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                        While Rdr2.Read
                            If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                            If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                            If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                            If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                            If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                            If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                            HoursSingle = HoursToSingle(HourBegin, HourEnd)
                            _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                            _Hours = _Hours + HoursSingle
                        End While
                        Rdr2.Close()
                        Conn2.Close()
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        Conn2.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                ' Closes Conn for the Quarterly block.
                Conn.Close()
            Case "Yearly"
                If _ConnectionString = "" Then Exit Select
                Dim Conn As New SqlConnection(_ConnectionString)
                Dim Sql As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted FROM DRFuelOperation " & _
                    "WHERE FuelName=@FuelName AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) " & _
                    "ORDER BY OperationDate ASC"
                Dim Cmd As New SqlCommand(Sql, Conn)
                Cmd.Parameters.AddWithValue("@FuelName", FuelName)
                ' Only the first four characters of Subrange are read, as the year. The window is
                ' that calendar year, ending at 23:59 on its last day.
                datDateInitial = New DateTime(Subrange.Substring(0, 4), 1, 1)
                ' Characters after the fourth are ignored here, so a Subrange with any suffix
                ' still gives the same calendar year. A Subrange shorter than four characters
                ' makes Substring throw.
                datDateFinal = New DateTime(Subrange.Substring(0, 4), 12, 31, 23, 59, 0)
                ' A fixed range that starts mid-year makes the first year's point cover only the
                ' part from that start on. The same applies at the end through the next check.
                If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then datDateInitial = datDateInitialFixed
                If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                If datDateInitial.ToBinary < _DateInitial.ToBinary Then datDateInitial = _DateInitial
                If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                Cmd.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' The year ends at 23:59 on its last day, so this bound is 00:00 of the next year,
                ' kept out by the strict <.
                Cmd.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))
                ' Same three-step standard filter as in the first grouping: distance, then sea
                ' time, then sums over the survivors.
                If StandardRoundtripsOnly = True Then
                    'Si considerano solo le Roundtrips Standard
                    Dim Con As New SqlConnection(_ConnectionString)
                    Try
                        Dim Sql1 As String = "SELECT Number, Distance FROM DRHeaders WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"
                        Dim Cmd1 As New SqlCommand(Sql1, Con)
                        Cmd1.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        Cmd1.Parameters.AddWithValue("@DateFinal", datDateFinal)
                        Con.Open()
                        Dim Rdr1 As SqlDataReader = Cmd1.ExecuteReader
                        While Rdr1.Read
                            _RoundtripsTotal += 1
                            ' Across a whole year every header beginning in the clamped window is
                            ' counted, and each one that passes the distance check joins SLOutput
                            ' before the time check.
                            If IsInRange(Rdr1.Item("Distance"), StandardDistance, StandardDistancePercent) = True Then SLOutput.Add(Rdr1.Item("Number").ToString, Rdr1.Item("Number").ToString)
                        End While
                        Rdr1.Close()
                        Con.Close()
                    Catch ex As Exception
                        Con.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    If _StandardTime <> 0 Then
                        If SLOutput.Count <> 0 Then
                            Dim SLOutput2 As New SortedList(Of String, String)
                            For i As Integer = 0 To SLOutput.Count - 1
                                Dim Con2 As New SqlConnection(_ConnectionString)
                                Try
                                    Dim Sql3 As String = "SELECT OwnerNumber, HourBegin, HourEnd FROM DRItems WHERE OwnerNumber=@DailyReport AND Type='Sea' AND IsDeleted='False'"
                                    Dim Cmd3 As New SqlCommand(Sql3, Con2)
                                    Cmd3.Parameters.AddWithValue("@DailyReport", SLOutput.ElementAt(i).Key)
                                    Con2.Open()
                                    Dim Rdr2 As SqlDataReader = Cmd3.ExecuteReader
                                    Dim TotalHours As Single = 0
                                    While Rdr2.Read
                                        If Rdr2.Item("HourBegin") IsNot DBNull.Value And Rdr2.Item("HourEnd") IsNot DBNull.Value Then
                                            TotalHours = TotalHours + HoursToSingle(Rdr2.Item("HourBegin").ToString, Rdr2.Item("HourEnd").ToString)
                                        End If
                                    End While
                                    If IsInRange(TotalHours, StandardTime, StandardTimePercent) = False Then
                                        SLOutput2.Add(SLOutput.ElementAt(i).Key, SLOutput.ElementAt(i).Key)
                                    End If
                                    Rdr2.Close()
                                    Con2.Close()
                                Catch ex As Exception
                                    Con2.Close()
                                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                            If SLOutput2.Count <> 0 Then
                                For i = 0 To SLOutput2.Count - 1
                                    SLOutput.Remove(SLOutput2.ElementAt(i).Key)
                                Next
                            End If
                        End If
                    End If
                    _RoundtripsStandard = SLOutput.Count
                    Try
                        Conn.Open()
                        Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                        While Rdr.Read
                            If IsDBNull(Rdr.Item("OperationKind")) = False And IsDBNull(Rdr.Item("DRNumber")) = False Then
                                If SLOutput.IndexOfKey(Rdr.Item("DRNumber").ToString) <> -1 Then
                                    Select Case Rdr.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                        Case "D"
                                            _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                    End Select
                                End If
                            End If
                        End While
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                        ' 12600.0 over 42 standard roundtrips gives an average of 300.0. With none
                        ' left, the average stays zero.
                        If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard
                        Rdr.Close()
                        Conn.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    Try
                        Conn.Open()
                        Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                        While Rdr.Read
                            If IsDBNull(Rdr.Item("OperationKind")) = False Then
                                Select Case Rdr.Item("OperationKind").ToString
                                    Case "C"
                                        _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                    Case "D"
                                        _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                    Case "S"
                                        _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                End Select
                            End If
                        End While
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                        Rdr.Close()
                        Conn.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                If _ConnectionString = "" Then Exit Select
                Dim Conn2 As New SqlConnection(_ConnectionString)
                Dim Sql2 As String = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance FROM DRItems WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"
                Dim Cmd2 As New SqlCommand(Sql2, Conn2)
                Cmd2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                Cmd2.Parameters.AddWithValue("@DateFinal", datDateFinal)
                If StandardRoundtripsOnly = True Then
                    'Se Roundtrips Standard
                    Try
                        'Si fa la somma della distance ed _Hours
                        Conn2.Open()
                        Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                        While Rdr2.Read
                            If Rdr2.Item("OwnerNumber") IsNot DBNull.Value Then
                                If SLOutput.IndexOfKey(Rdr2.Item("OwnerNumber").ToString) <> -1 Then
                                    If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                                    If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                                    If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                                    If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                                    If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                                    If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)
                                    _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                                    _Hours = _Hours + HoursSingle
                                End If
                            End If
                        End While
                        Rdr2.Close()
                        Conn2.Close()
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        Conn2.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'Se Tutte
                    Try
                        'Si fa la somma della distance ed _Hours
                        Conn2.Open()
                        Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                        While Rdr2.Read
                            If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                            If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                            If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                            If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                            If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                            If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                            HoursSingle = HoursToSingle(HourBegin, HourEnd)
                            _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                            _Hours = _Hours + HoursSingle
                        End While
                        Rdr2.Close()
                        Conn2.Close()
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        Conn2.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                ' Closes Conn for the Yearly block.
                Conn.Close()
            Case "By owner voyage number"
                If _ConnectionString = "" Then Exit Select
                ' This grouping ties fuel to a voyage through a voyage-number column instead of a
                ' calendar period. The window comes from the caller's dates for the empty and
                ' "-none-" keys and from datDateInitial and datDateFinal for any other key.
                Dim Conn As New SqlConnection(_ConnectionString)
                ' OwnerVoyageNumber=@OwnerVoyageNumber limits fuel to this voyage. This also holds
                ' for the empty and "-none-" keys, where the parameter is that literal string.
                Dim Sql As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted FROM DRFuelOperation " & _
                    "WHERE FuelName=@FuelName AND IsDeleted='False' AND OwnerVoyageNumber=@OwnerVoyageNumber AND (OperationDate>@DateInitial) AND (OperationDate<=@DateFinal) " & _
                    "ORDER BY OperationDate ASC"
                ' Unlike the calendar groupings, the operations window here is open at the start
                ' and closed at the end, with > and <=, and gets no extra minute. An operation
                ' exactly at the start instant is left out, and one exactly at the end is counted.
                Dim Cmd As New SqlCommand(Sql, Conn)
                Cmd.Parameters.AddWithValue("@FuelName", FuelName)
                ' The voyage parameter is added before the date parameters. SqlClient binds named
                ' parameters by name, so their order in the collection does not matter.
                Cmd.Parameters.AddWithValue("@OwnerVoyageNumber", Subrange)
                ' Fix OwnerVoyageNumber dates
                FixSingleOwnerVoyageNumberDates("OVN", Subrange)
                ' For an empty or "-none-" voyage, the caller's dates go in exactly as passed. The
                ' 23:59 stretch and the fixed-range clamping of the other groupings do not apply.
                Select Case Subrange
                    Case ""
                        ' The caller's dates go in exactly as passed. A caller end at 00:00
                        ' therefore stops the window at the very start of that day: an operation
                        ' at 00:00 is counted, and one at 00:01 is not.
                        Cmd.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        Cmd.Parameters.AddWithValue("@DateFinal", _DateFinal)
                    Case "-none-"
                        Cmd.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        Cmd.Parameters.AddWithValue("@DateFinal", _DateFinal)
                    Case Else
                        Cmd.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        Cmd.Parameters.AddWithValue("@DateFinal", datDateFinal)
                End Select
                If StandardRoundtripsOnly = True Then
                    'Si considerano solo le Roundtrips Standard
                    Dim Con As New SqlConnection(_ConnectionString)
                    Try
                        Dim Sql1 As String = "SELECT Number, Distance FROM DRHeaders WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"
                        Dim Cmd1 As New SqlCommand(Sql1, Con)
                        ' The header query takes datDateInitial and datDateFinal for every key,
                        ' including "" and "-none-", where the fuel query uses the caller's dates
                        ' instead. The standard set and the fuel rows can therefore be drawn from
                        ' different windows.
                        Cmd1.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        Cmd1.Parameters.AddWithValue("@DateFinal", datDateFinal)
                        Con.Open()
                        Dim Rdr1 As SqlDataReader = Cmd1.ExecuteReader
                        While Rdr1.Read
                            _RoundtripsTotal += 1
                            If IsInRange(Rdr1.Item("Distance"), StandardDistance, StandardDistancePercent) = True Then SLOutput.Add(Rdr1.Item("Number").ToString, Rdr1.Item("Number").ToString)
                        End While
                        Rdr1.Close()
                        Con.Close()
                    Catch ex As Exception
                        Con.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    If _StandardTime <> 0 Then
                        If SLOutput.Count <> 0 Then
                            Dim SLOutput2 As New SortedList(Of String, String)
                            For i As Integer = 0 To SLOutput.Count - 1
                                Dim Con2 As New SqlConnection(_ConnectionString)
                                Try
                                    Dim Sql3 As String = "SELECT OwnerNumber, HourBegin, HourEnd FROM DRItems WHERE OwnerNumber=@DailyReport AND Type='Sea' AND IsDeleted='False'"
                                    Dim Cmd3 As New SqlCommand(Sql3, Con2)
                                    Cmd3.Parameters.AddWithValue("@DailyReport", SLOutput.ElementAt(i).Key)
                                    Con2.Open()
                                    Dim Rdr2 As SqlDataReader = Cmd3.ExecuteReader
                                    Dim TotalHours As Single = 0
                                    While Rdr2.Read
                                        If Rdr2.Item("HourBegin") IsNot DBNull.Value And Rdr2.Item("HourEnd") IsNot DBNull.Value Then
                                            TotalHours = TotalHours + HoursToSingle(Rdr2.Item("HourBegin").ToString, Rdr2.Item("HourEnd").ToString)
                                        End If
                                    End While
                                    If IsInRange(TotalHours, StandardTime, StandardTimePercent) = False Then
                                        SLOutput2.Add(SLOutput.ElementAt(i).Key, SLOutput.ElementAt(i).Key)
                                    End If
                                    Rdr2.Close()
                                    Con2.Close()
                                Catch ex As Exception
                                    Con2.Close()
                                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                            If SLOutput2.Count <> 0 Then
                                For i = 0 To SLOutput2.Count - 1
                                    SLOutput.Remove(SLOutput2.ElementAt(i).Key)
                                Next
                            End If
                        End If
                    End If
                    ' The standard set here is chosen by header dates alone. The voyage number
                    ' limits only the fuel rows and, for the two joined keys, the items.
                    _RoundtripsStandard = SLOutput.Count
                    Try
                        Conn.Open()
                        Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                        While Rdr.Read
                            If IsDBNull(Rdr.Item("OperationKind")) = False And IsDBNull(Rdr.Item("DRNumber")) = False Then
                                If SLOutput.IndexOfKey(Rdr.Item("DRNumber").ToString) <> -1 Then
                                    Select Case Rdr.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                        Case "D"
                                            _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                    End Select
                                End If
                            End If
                        End While
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                        If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard
                        Rdr.Close()
                        Conn.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    Try
                        Conn.Open()
                        Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                        While Rdr.Read
                            If IsDBNull(Rdr.Item("OperationKind")) = False Then
                                Select Case Rdr.Item("OperationKind").ToString
                                    Case "C"
                                        ' Consumption and deliveries get no extra date test in
                                        ' this branch. Their only bounds are the window and the
                                        ' voyage number in the query.
                                        _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                    Case "D"
                                        _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                    Case "S"
                                        ' In this branch a survey counts only when its
                                        ' OperationDate is on or after DateInitialFixed, while
                                        ' consumption and deliveries are taken in full. The
                                        ' standard-roundtrips branch above applies no such date
                                        ' check to surveys. DateInitialFixed is the constructor
                                        ' argument and holds the same value as
                                        ' datDateInitialFixed.
                                        If CDate(Rdr.Item("OperationDate")).ToBinary >= DateInitialFixed.ToBinary Then _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                End Select
                            End If
                        End While
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                        Rdr.Close()
                        Conn.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                If _ConnectionString = "" Then Exit Select
                Dim Conn2 As New SqlConnection(_ConnectionString)
                ' Sql2 starts empty and is always replaced by one of the three branches below,
                ' which together cover every Subrange.
                Dim Sql2 As String = ""
                ' For the empty and "-none-" keys, the items are limited by joining DRHeaders on
                ' the owner voyage number. For a named voyage, the DRItems query has no voyage
                ' condition, and only the date window limits it.
                Select Case Subrange
                    Case ""
                        Sql2 = "SELECT DRItems.OwnerNumber, DRItems.HourBegin, DRItems.HourEnd, DRItems.WeatherWindForce, DRItems.WeatherHullDirection, DRItems.WeatherSeaState, DRItems.Distance " & _
                                    "FROM DRItems INNER JOIN DRHeaders ON DRItems.OwnerNumber=DRHeaders.Number " & _
                                    "WHERE DRItems.Distance<>0 AND DRHeaders.OwnerVoyageNumber=@OwnerVoyageNumber " & _
                                    "AND DRItems.IsDeleted='False' AND DRItems.DateEnd BETWEEN @DateInitial AND @DateFinal"
                    Case "-none-"
                        Sql2 = "SELECT DRItems.OwnerNumber, DRItems.HourBegin, DRItems.HourEnd, DRItems.WeatherWindForce, DRItems.WeatherHullDirection, DRItems.WeatherSeaState, DRItems.Distance " & _
                                    "FROM DRItems INNER JOIN DRHeaders ON DRItems.OwnerNumber=DRHeaders.Number " & _
                                    "WHERE DRItems.Distance<>0 AND DRHeaders.OwnerVoyageNumber=@OwnerVoyageNumber " & _
                                    "AND DRItems.IsDeleted='False' AND DRItems.DateEnd BETWEEN @DateInitial AND @DateFinal"
                    Case Else
                        Sql2 = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance FROM DRItems WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"
                End Select
                Dim Cmd2 As New SqlCommand(Sql2, Conn2)
                ' The voyage parameter is added only for the two join queries, which are the only
                ' ones that reference it.
                Select Case Subrange
                    Case ""
                        Cmd2.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        Cmd2.Parameters.AddWithValue("@DateFinal", _DateFinal)
                        ' Here the voyage parameter holds the empty or "-none-" text itself, so
                        ' the join keeps only items whose header has exactly that string as
                        ' OwnerVoyageNumber.
                        Cmd2.Parameters.AddWithValue("@OwnerVoyageNumber", Subrange)
                    Case "-none-"
                        Cmd2.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        Cmd2.Parameters.AddWithValue("@DateFinal", _DateFinal)
                        Cmd2.Parameters.AddWithValue("@OwnerVoyageNumber", Subrange)
                    Case Else
                        ' For a named voyage the items of other voyages whose DateEnd falls in the
                        ' window are read too. In standard mode the SLOutput check then narrows
                        ' them to the standard set, and in all-roundtrips mode they all count.
                        Cmd2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        Cmd2.Parameters.AddWithValue("@DateFinal", datDateFinal)
                End Select
                If StandardRoundtripsOnly = True Then
                    'Se Roundtrips Standard
                    Try
                        'Si fa la somma della distance ed _Hours
                        Conn2.Open()
                        Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                        While Rdr2.Read
                            If Rdr2.Item("OwnerNumber") IsNot DBNull.Value Then
                                If SLOutput.IndexOfKey(Rdr2.Item("OwnerNumber").ToString) <> -1 Then
                                    If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                                    If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                                    If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                                    If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                                    If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                                    If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                                    ' The carry-over of HourBegin and HourEnd works as in the
                                    ' other groupings. With the join, only items of the matching
                                    ' voyage can supply a carried value.
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)
                                    _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                                    _Hours = _Hours + HoursSingle
                                End If
                            End If
                        End While
                        Rdr2.Close()
                        Conn2.Close()
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        Conn2.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'Se Tutte
                    Try
                        'Si fa la somma della distance ed _Hours
                        Conn2.Open()
                        Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                        While Rdr2.Read
                            If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                            If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                            If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                            If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                            If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                            If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                            HoursSingle = HoursToSingle(HourBegin, HourEnd)
                            _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                            _Hours = _Hours + HoursSingle
                        End While
                        Rdr2.Close()
                        Conn2.Close()
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        Conn2.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                ' Closes Conn for the owner voyage block.
                Conn.Close()
            Case "By charterer voyage number"
                If _ConnectionString = "" Then Exit Select
                ' These are the same steps as in the owner voyage grouping, with
                ' ChartererVoyageNumber in place of OwnerVoyageNumber and the tag "CVN" passed to
                ' the date helper.
                Dim Conn As New SqlConnection(_ConnectionString)
                Dim Sql As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted FROM DRFuelOperation " & _
                    "WHERE FuelName=@FuelName AND IsDeleted='False' AND ChartererVoyageNumber=@ChartererVoyageNumber AND (OperationDate>@DateInitial) AND (OperationDate<=@DateFinal) " & _
                    "ORDER BY OperationDate ASC"
                Dim Cmd As New SqlCommand(Sql, Conn)
                Cmd.Parameters.AddWithValue("@FuelName", FuelName)
                Cmd.Parameters.AddWithValue("@ChartererVoyageNumber", Subrange)
                ' Fix ChartererVoyageNumber dates
                FixSingleOwnerVoyageNumberDates("CVN", Subrange)
                Select Case Subrange
                    Case ""
                        ' With a caller start at 00:00, the > test excludes an operation logged
                        ' exactly at 00:00 and counts one at 00:01.
                        Cmd.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        Cmd.Parameters.AddWithValue("@DateFinal", _DateFinal)
                    Case "-none-"
                        Cmd.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        Cmd.Parameters.AddWithValue("@DateFinal", _DateFinal)
                    Case Else
                        Cmd.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        Cmd.Parameters.AddWithValue("@DateFinal", datDateFinal)
                End Select
                If StandardRoundtripsOnly = True Then
                    'Si considerano solo le Roundtrips Standard
                    Dim Con As New SqlConnection(_ConnectionString)
                    Try
                        Dim Sql1 As String = "SELECT Number, Distance FROM DRHeaders WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"
                        Dim Cmd1 As New SqlCommand(Sql1, Con)
                        ' As with the owner voyage, the headers take datDateInitial and
                        ' datDateFinal even for "" and "-none-", while the fuel query takes the
                        ' caller's dates for those two keys.
                        Cmd1.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        Cmd1.Parameters.AddWithValue("@DateFinal", datDateFinal)
                        Con.Open()
                        Dim Rdr1 As SqlDataReader = Cmd1.ExecuteReader
                        While Rdr1.Read
                            _RoundtripsTotal += 1
                            If IsInRange(Rdr1.Item("Distance"), StandardDistance, StandardDistancePercent) = True Then SLOutput.Add(Rdr1.Item("Number").ToString, Rdr1.Item("Number").ToString)
                        End While
                        Rdr1.Close()
                        Con.Close()
                    Catch ex As Exception
                        Con.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    If _StandardTime <> 0 Then
                        If SLOutput.Count <> 0 Then
                            Dim SLOutput2 As New SortedList(Of String, String)
                            For i As Integer = 0 To SLOutput.Count - 1
                                Dim Con2 As New SqlConnection(_ConnectionString)
                                Try
                                    Dim Sql3 As String = "SELECT OwnerNumber, HourBegin, HourEnd FROM DRItems WHERE OwnerNumber=@DailyReport AND Type='Sea' AND IsDeleted='False'"
                                    Dim Cmd3 As New SqlCommand(Sql3, Con2)
                                    Cmd3.Parameters.AddWithValue("@DailyReport", SLOutput.ElementAt(i).Key)
                                    Con2.Open()
                                    Dim Rdr2 As SqlDataReader = Cmd3.ExecuteReader
                                    Dim TotalHours As Single = 0
                                    While Rdr2.Read
                                        If Rdr2.Item("HourBegin") IsNot DBNull.Value And Rdr2.Item("HourEnd") IsNot DBNull.Value Then
                                            TotalHours = TotalHours + HoursToSingle(Rdr2.Item("HourBegin").ToString, Rdr2.Item("HourEnd").ToString)
                                        End If
                                    End While
                                    If IsInRange(TotalHours, StandardTime, StandardTimePercent) = False Then
                                        SLOutput2.Add(SLOutput.ElementAt(i).Key, SLOutput.ElementAt(i).Key)
                                    End If
                                    Rdr2.Close()
                                    Con2.Close()
                                Catch ex As Exception
                                    Con2.Close()
                                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                            If SLOutput2.Count <> 0 Then
                                For i = 0 To SLOutput2.Count - 1
                                    SLOutput.Remove(SLOutput2.ElementAt(i).Key)
                                Next
                            End If
                        End If
                    End If
                    _RoundtripsStandard = SLOutput.Count
                    Try
                        Conn.Open()
                        Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                        While Rdr.Read
                            If IsDBNull(Rdr.Item("OperationKind")) = False And IsDBNull(Rdr.Item("DRNumber")) = False Then
                                If SLOutput.IndexOfKey(Rdr.Item("DRNumber").ToString) <> -1 Then
                                    Select Case Rdr.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                        Case "D"
                                            _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                    End Select
                                End If
                            End If
                        End While
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                        ' 480.0 of surveyed consumption over 4 standard roundtrips of the
                        ' charterer voyage window gives an average of 120.0.
                        If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard
                        Rdr.Close()
                        Conn.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    Try
                        Conn.Open()
                        Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                        While Rdr.Read
                            If IsDBNull(Rdr.Item("OperationKind")) = False Then
                                Select Case Rdr.Item("OperationKind").ToString
                                    Case "C"
                                        ' Consumption and deliveries are taken with no date test
                                        ' beyond the window and the charterer voyage number.
                                        _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                    Case "D"
                                        _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                    Case "S"
                                        ' Same survey rule as in the owner voyage grouping:
                                        ' surveys before DateInitialFixed are left out, while
                                        ' consumption and deliveries are not filtered by it.
                                        If CDate(Rdr.Item("OperationDate")).ToBinary >= DateInitialFixed.ToBinary Then _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                End Select
                            End If
                        End While
                        _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                        Rdr.Close()
                        Conn.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                If _ConnectionString = "" Then Exit Select
                Dim Conn2 As New SqlConnection(_ConnectionString)
                Dim Sql2 As String = ""
                ' As in the owner voyage grouping, only the empty and "-none-" keys join DRHeaders
                ' on the charterer voyage number. A named voyage is limited by the date window
                ' alone.
                Select Case Subrange
                    Case ""
                        Sql2 = "SELECT DRItems.OwnerNumber, DRItems.HourBegin, DRItems.HourEnd, DRItems.WeatherWindForce, DRItems.WeatherHullDirection, DRItems.WeatherSeaState, DRItems.Distance " & _
                                    "FROM DRItems INNER JOIN DRHeaders ON DRItems.OwnerNumber=DRHeaders.Number " & _
                                    "WHERE DRItems.Distance<>0 AND DRHeaders.ChartererVoyageNumber=@ChartererVoyageNumber " & _
                                    "AND DRItems.IsDeleted='False' AND DRItems.DateEnd BETWEEN @DateInitial AND @DateFinal"
                    Case "-none-"
                        Sql2 = "SELECT DRItems.OwnerNumber, DRItems.HourBegin, DRItems.HourEnd, DRItems.WeatherWindForce, DRItems.WeatherHullDirection, DRItems.WeatherSeaState, DRItems.Distance " & _
                                    "FROM DRItems INNER JOIN DRHeaders ON DRItems.OwnerNumber=DRHeaders.Number " & _
                                    "WHERE DRItems.Distance<>0 AND DRHeaders.ChartererVoyageNumber=@ChartererVoyageNumber " & _
                                    "AND DRItems.IsDeleted='False' AND DRItems.DateEnd BETWEEN @DateInitial AND @DateFinal"
                    Case Else
                        Sql2 = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance FROM DRItems WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"
                End Select
                Dim Cmd2 As New SqlCommand(Sql2, Conn2)
                Select Case Subrange
                    Case ""
                        Cmd2.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        Cmd2.Parameters.AddWithValue("@DateFinal", _DateFinal)
                        ' As in the owner voyage grouping, the parameter carries the literal empty
                        ' or "-none-" text, which the join compares with
                        ' DRHeaders.ChartererVoyageNumber.
                        Cmd2.Parameters.AddWithValue("@ChartererVoyageNumber", Subrange)
                    Case "-none-"
                        Cmd2.Parameters.AddWithValue("@DateInitial", _DateInitial)
                        Cmd2.Parameters.AddWithValue("@DateFinal", _DateFinal)
                        Cmd2.Parameters.AddWithValue("@ChartererVoyageNumber", Subrange)
                    Case Else
                        ' For a named charterer voyage only the window applies to the items, since
                        ' this query has no voyage condition.
                        Cmd2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        Cmd2.Parameters.AddWithValue("@DateFinal", datDateFinal)
                End Select
                If StandardRoundtripsOnly = True Then
                    'Se Roundtrips Standard
                    Try
                        'Si fa la somma della distance ed _Hours
                        Conn2.Open()
                        Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                        While Rdr2.Read
                            If Rdr2.Item("OwnerNumber") IsNot DBNull.Value Then
                                If SLOutput.IndexOfKey(Rdr2.Item("OwnerNumber").ToString) <> -1 Then
                                    If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                                    If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                                    If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                                    If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                                    If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                                    If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)
                                    _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                                    _Hours = _Hours + HoursSingle
                                End If
                            End If
                        End While
                        Rdr2.Close()
                        Conn2.Close()
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        Conn2.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    'Se Tutte
                    Try
                        'Si fa la somma della distance ed _Hours
                        Conn2.Open()
                        Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                        While Rdr2.Read
                            If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                            If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                            If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                            If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                            If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                            If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                            HoursSingle = HoursToSingle(HourBegin, HourEnd)
                            _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                            _Hours = _Hours + HoursSingle
                        End While
                        Rdr2.Close()
                        Conn2.Close()
                        If _Hours <> 0 Then
                            _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                        Else
                            _Y_ValueWeatherFactor = 0
                        End If
                    Catch ex As Exception
                        Conn2.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                ' Closes Conn for the charterer voyage block.
                Conn.Close()
            Case "By master"
                ' This grouping wraps its body in If rather than using Exit Select. With no
                ' connection string the point stays at zero, as in the other groupings.
                If _ConnectionString <> "" Then
                    Dim Conn As New SqlConnection(_ConnectionString)
                    Dim Sql As String = "SELECT DRNumber, OperationDate, OperationKind, FuelName, Quantity, IsDeleted FROM DRFuelOperation " & _
                        "WHERE FuelName=@FuelName AND IsDeleted='False' AND (OperationDate>@DateInitial) AND (OperationDate<=@DateFinal) " & _
                        "ORDER BY OperationDate ASC"
                    ' The fuel query again uses > and <= without the extra minute. Its window
                    ' therefore matches the header and item windows except at the start instant,
                    ' which only the fuel query leaves out.
                    Dim Cmd As New SqlCommand(Sql, Conn)
                    Cmd.Parameters.AddWithValue("@FuelName", FuelName)
                    ' Subrange must end with two 16-character date-time texts separated by one
                    ' character. The last 16 characters are the end, and the 16 starting 33 from
                    ' the end are the start; anything before them is ignored. A Subrange shorter
                    ' than 33 characters makes Substring throw. CDate parses with the current
                    ' culture. Both happen outside any Try.
                    datDateInitial = CDate(Subrange.Substring(Subrange.Length - 33, 16))
                    ' For a Subrange 40 characters long, the start is read from position 7 and the
                    ' end from position 24, with the character at position 23 between them.
                    datDateFinal = CDate(Subrange.Substring(Subrange.Length - 16, 16))
                    ' As in the calendar groupings, the term is narrowed to the fixed range and to
                    ' the caller's range, with both upper bounds stretched to 23:59.
                    If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then datDateInitial = datDateInitialFixed
                    ' CDate can yield a time of day, so a term ending at 14:30 keeps that time
                    ' unless a stretched bound at 23:59 of an earlier day lies below it.
                    If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                    If datDateInitial.ToBinary < _DateInitial.ToBinary Then datDateInitial = _DateInitial
                    If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                    Cmd.Parameters.AddWithValue("@DateInitial", datDateInitial)
                    ' datDateFinal goes in without AddMinutes. With a term ending at 14:30, an
                    ' operation at exactly 14:30 is still counted by <=, and one at 14:31 is not.
                    Cmd.Parameters.AddWithValue("@DateFinal", datDateFinal)
                    ' Same three-step standard filter as in the first grouping: distance, then sea
                    ' time, then sums over the survivors.
                    If StandardRoundtripsOnly = True Then
                        'Si considerano solo le Roundtrips Standard
                        Dim Con As New SqlConnection(_ConnectionString)
                        Try
                            ' The standard set for a master's term is the roundtrips that begin
                            ' within the clamped term.
                            Dim Sql1 As String = "SELECT Number, Distance FROM DRHeaders WHERE DateDRBegin BETWEEN @DateInitial AND @DateFinal AND IsDeleted='False'"
                            Dim Cmd1 As New SqlCommand(Sql1, Con)
                            Cmd1.Parameters.AddWithValue("@DateInitial", datDateInitial)
                            Cmd1.Parameters.AddWithValue("@DateFinal", datDateFinal)
                            Con.Open()
                            Dim Rdr1 As SqlDataReader = Cmd1.ExecuteReader
                            While Rdr1.Read
                                _RoundtripsTotal += 1
                                If IsInRange(Rdr1.Item("Distance"), StandardDistance, StandardDistancePercent) = True Then SLOutput.Add(Rdr1.Item("Number").ToString, Rdr1.Item("Number").ToString)
                            End While
                            Rdr1.Close()
                            Con.Close()
                        Catch ex As Exception
                            Con.Close()
                            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                        If _StandardTime <> 0 Then
                            If SLOutput.Count <> 0 Then
                                Dim SLOutput2 As New SortedList(Of String, String)
                                For i As Integer = 0 To SLOutput.Count - 1
                                    Dim Con2 As New SqlConnection(_ConnectionString)
                                    Try
                                        Dim Sql3 As String = "SELECT OwnerNumber, HourBegin, HourEnd FROM DRItems WHERE OwnerNumber=@DailyReport AND Type='Sea' AND IsDeleted='False'"
                                        Dim Cmd3 As New SqlCommand(Sql3, Con2)
                                        Cmd3.Parameters.AddWithValue("@DailyReport", SLOutput.ElementAt(i).Key)
                                        Con2.Open()
                                        Dim Rdr2 As SqlDataReader = Cmd3.ExecuteReader
                                        Dim TotalHours As Single = 0
                                        While Rdr2.Read
                                            If Rdr2.Item("HourBegin") IsNot DBNull.Value And Rdr2.Item("HourEnd") IsNot DBNull.Value Then
                                                TotalHours = TotalHours + HoursToSingle(Rdr2.Item("HourBegin").ToString, Rdr2.Item("HourEnd").ToString)
                                            End If
                                        End While
                                        If IsInRange(TotalHours, StandardTime, StandardTimePercent) = False Then
                                            SLOutput2.Add(SLOutput.ElementAt(i).Key, SLOutput.ElementAt(i).Key)
                                        End If
                                        Rdr2.Close()
                                        Con2.Close()
                                    Catch ex As Exception
                                        Con2.Close()
                                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End Try
                                Next
                                If SLOutput2.Count <> 0 Then
                                    For i = 0 To SLOutput2.Count - 1
                                        SLOutput.Remove(SLOutput2.ElementAt(i).Key)
                                    Next
                                End If
                            End If
                        End If
                        _RoundtripsStandard = SLOutput.Count
                        Try
                            Conn.Open()
                            Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                            While Rdr.Read
                                If IsDBNull(Rdr.Item("OperationKind")) = False And IsDBNull(Rdr.Item("DRNumber")) = False Then
                                    If SLOutput.IndexOfKey(Rdr.Item("DRNumber").ToString) <> -1 Then
                                        Select Case Rdr.Item("OperationKind").ToString
                                            Case "C"
                                                _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                            Case "D"
                                                _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                            Case "S"
                                                _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                        End Select
                                    End If
                                End If
                            End While
                            _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                            ' A term with 2 standard roundtrips and 700.0 of surveyed consumption
                            ' averages 350.0.
                            If _RoundtripsStandard <> 0 Then _Y_ValueConsumptionSurveyedAverege = _Y_ValueConsumptionSurveyed / _RoundtripsStandard
                            Rdr.Close()
                            Conn.Close()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    Else
                        Try
                            Conn.Open()
                            Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                            While Rdr.Read
                                If IsDBNull(Rdr.Item("OperationKind")) = False Then
                                    Select Case Rdr.Item("OperationKind").ToString
                                        Case "C"
                                            _Y_ValueConsumption += CDbl(Rdr.Item("Quantity"))
                                        Case "D"
                                            _Y_ValueDelivery += CDbl(Rdr.Item("Quantity"))
                                        Case "S"
                                            _Y_ValueSurvey += CDbl(Rdr.Item("Quantity"))
                                    End Select
                                End If
                            End While
                            _Y_ValueConsumptionSurveyed = _Y_ValueConsumption - _Y_ValueSurvey
                            Rdr.Close()
                            Conn.Close()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If
                    If _ConnectionString <> "" Then
                        Dim Conn2 As New SqlConnection(_ConnectionString)
                        Dim Sql2 As String = "SELECT OwnerNumber, HourBegin, HourEnd, WeatherWindForce, WeatherHullDirection, WeatherSeaState, Distance FROM DRItems WHERE Distance<>0 AND IsDeleted='False' AND DateEnd BETWEEN @DateInitial AND @DateFinal"
                        Dim Cmd2 As New SqlCommand(Sql2, Conn2)
                        ' Items are chosen by DateEnd within the master's clamped term. An item
                        ' ending after the term's last instant is not counted in this point.
                        Cmd2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                        Cmd2.Parameters.AddWithValue("@DateFinal", datDateFinal)
                        If StandardRoundtripsOnly = True Then
                            'Se Roundtrips Standard
                            Try
                                'Si fa la somma della distance ed _Hours
                                Conn2.Open()
                                Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                                While Rdr2.Read
                                    If Rdr2.Item("OwnerNumber") IsNot DBNull.Value Then
                                        If SLOutput.IndexOfKey(Rdr2.Item("OwnerNumber").ToString) <> -1 Then
                                            If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                                            If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                                            If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                                            If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                                            If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                                            If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                                            HoursSingle = HoursToSingle(HourBegin, HourEnd)
                                            _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                                            _Hours = _Hours + HoursSingle
                                        End If
                                    End If
                                End While
                                Rdr2.Close()
                                Conn2.Close()
                                If _Hours <> 0 Then
                                    _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                                Else
                                    _Y_ValueWeatherFactor = 0
                                End If
                            Catch ex As Exception
                                Conn2.Close()
                                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        Else
                            'Se Tutte
                            Try
                                'Si fa la somma della distance ed _Hours
                                Conn2.Open()
                                Dim Rdr2 As SqlDataReader = Cmd2.ExecuteReader
                                While Rdr2.Read
                                    If Rdr2.Item("Distance") IsNot DBNull.Value Then _Y_ValueDistanceGone += CDbl(Rdr2.Item("Distance"))
                                    If Rdr2.Item("HourBegin") IsNot DBNull.Value Then HourBegin = Rdr2.Item("HourBegin").ToString
                                    If Rdr2.Item("HourEnd") IsNot DBNull.Value Then HourEnd = Rdr2.Item("HourEnd").ToString
                                    If Rdr2.Item("WeatherWindForce") IsNot DBNull.Value Then WeatherWindForce = Rdr2.Item("WeatherWindForce")
                                    If Rdr2.Item("WeatherSeaState") IsNot DBNull.Value Then WeatherSeaState = Rdr2.Item("WeatherSeaState")
                                    If Rdr2.Item("WeatherHullDirection") IsNot DBNull.Value Then WeatherHullDirection = Rdr2.Item("WeatherHullDirection").ToString
                                    HoursSingle = HoursToSingle(HourBegin, HourEnd)
                                    _Y_ValueWeatherFactor = _Y_ValueWeatherFactor + (funFixWeatherFactor() * HoursSingle)
                                    _Hours = _Hours + HoursSingle
                                End While
                                Rdr2.Close()
                                Conn2.Close()
                                If _Hours <> 0 Then
                                    _Y_ValueWeatherFactor = FormatNumber(_Y_ValueWeatherFactor / _Hours, 2)
                                Else
                                    _Y_ValueWeatherFactor = 0
                                End If
                            Catch ex As Exception
                                Conn2.Close()
                                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                    End If
                    ' Closes Conn for this grouping. It sits inside the If, so with an empty
                    ' connection string no connection was ever created.
                    Conn.Close()
                End If
        End Select
        ' An empty subrange, which the voyage groupings accept, becomes a single space so the
        ' point still carries a non-empty X value.
        If _X_Value = "" Then _X_Value = " "
        ' Totals are rounded to one decimal through FormatNumber, so 1234.56 becomes 1234.6. The
        ' weather factor was already rounded to two decimals above. The normalized values are
        ' never assigned in this constructor beyond their zero start.
        _Y_ValueConsumption = FormatNumber(_Y_ValueConsumption, 1)
        ' FormatNumber returns text in the current culture, and the implicit conversion back to
        ' the field parses it in that same culture. The values therefore come back as numbers with
        ' one decimal.
        _Y_ValueDelivery = FormatNumber(_Y_ValueDelivery, 1)
        _Y_ValueSurvey = FormatNumber(_Y_ValueSurvey, 1)
        ' The difference is rounded on its own rather than recomputed from the rounded totals.
        ' With 10.26 consumed and 0.14 surveyed, the stored totals are 10.3 and 0.1, but the
        ' stored difference is 10.1, rounded from 10.12.
        _Y_ValueConsumptionSurveyed = FormatNumber(_Y_ValueConsumptionSurveyed, 1)
        ' The average is also rounded from its unrounded value: 1000.0 over 3 roundtrips gives
        ' 333.33..., stored as 333.3.
        _Y_ValueConsumptionSurveyedAverege = FormatNumber(_Y_ValueConsumptionSurveyedAverege, 1)
        ' Distance is rounded last. Like the other totals it stays at 0.0 when no item matched or
        ' the connection string was empty.
        _Y_ValueDistanceGone = FormatNumber(_Y_ValueDistanceGone, 1)
    End Sub


End Class
