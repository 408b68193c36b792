' Builds the series of EEOI graph points for a vessel over a date range, split according to a
' grouping mode. The constructor stores its inputs and picks one subrange builder by the grouping
' text. That builder queries DRHeaders for non-deleted rows whose DateDREnd falls in the range and
' fills EEOISubrangesGrouped with one label string per group. The constructor then creates one
' clsEEOIGraphPoint per label, or a single point with an empty label when no labels were produced.
' All work happens in the constructor, so both public lists are complete once the object exists.
Imports System.Data.SqlClient

Public Class clsEEOIGraphSerie
    Implements IDisposable

    ''' <summary>
    ''' Start of the requested range. Every builder except the voyage one passes only its date part
    ''' to the query.
    ''' </summary>
    Dim _DateInitial As Date
    ''' <summary>
    ''' End of the range. Every builder passes it with its time of day, so reports ending later on
    ''' that same day fall outside the inclusive upper bound.
    ''' </summary>
    Dim _DateFinal As Date
    Dim _ConnectionString As String
    ''' <summary>
    ''' Grouping mode text. Only the exact strings matched in the constructor's Select Case build
    ''' subranges; any other value leaves the label list empty and yields one point.
    ''' </summary>
    Dim _Grouping As String
    Dim _ResultsCompare As String

    ''' <summary>
    ''' Fixed range that is handed unchanged to every graph point; no query in this class uses it.
    ''' </summary>
    Dim datDateInitialFixed As Date
    Dim datDateFinalFixed As Date

    ''' <summary>
    ''' Vessel handed to each graph point; this class only stores it.
    ''' </summary>
    Private Vessel As IXNOVO.clsVessel
    Dim FuelsUsed As New List(Of String)
    ''' <summary>
    ''' Names of the masters to include when grouping by master. Each is compared to MasterName by
    ''' exact string equality.
    ''' </summary>
    Dim MastersSelected As New List(Of String)

    ''' <summary>
    ''' Setting this or the other properties after construction does not rebuild the lists, because
    ''' they are filled only in the constructor.
    ''' </summary>
    Property DateInitial As Date
        Get
            Return _DateInitial
        End Get
        Set(ByVal value As Date)
            _DateInitial = value
        End Set
    End Property

    Property DateFinal As Date
        Get
            Return _DateFinal
        End Get
        Set(ByVal value As Date)
            _DateFinal = value
        End Set
    End Property

    Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    Property Grouping As String
        Get
            Return _Grouping
        End Get
        Set(ByVal value As String)
            _Grouping = value
        End Set
    End Property

    Property ResultsCompare As String
        Get
            Return _ResultsCompare
        End Get
        Set(ByVal value As String)
            _ResultsCompare = value
        End Set
    End Property

    'A list of subranges
    Public EEOISubrangesGrouped As ArrayList = New ArrayList
    ''' <summary>
    ''' Graph points in the same order as EEOISubrangesGrouped, so point i belongs to label i. Holds
    ''' exactly one point when the label list is empty.
    ''' </summary>
    Public EEOIGraphPoints As ArrayList = New ArrayList


    ''' <summary>
    ''' ConnectionString must be non-empty for any grouping to produce labels. With an empty string
    ''' every builder skips its query, and the series collapses to one whole-range point.
    ''' </summary>
    Public Sub New(ByRef refVessel As IXNOVO.clsVessel, ByVal FuelsUsed As List(Of String), ByVal DateInitial As Date, ByVal DateFinal As Date, ByVal DateInitialFixed As Date, ByVal DateFinalFixed As Date, ByVal Grouping As String, ByVal MastersCollection As List(Of String), ByVal ResultsCompare As String, ByVal ConnectionString As String)

        Vessel = refVessel

        FuelsUsed = FuelsUsed
        datDateInitialFixed = DateInitialFixed
        datDateFinalFixed = DateFinalFixed
        MastersSelected = MastersCollection

        _DateInitial = DateInitial
        _DateFinal = DateFinal
        _Grouping = Grouping
        _ResultsCompare = ResultsCompare
        _ConnectionString = ConnectionString

        'We refresh the subrange
        EEOISubrangesGrouped.Clear()

        ' Both voyage modes call the same builder, which checks Grouping again to choose the owner
        ' or the charterer column.
        Select Case _Grouping
            Case "-none-"
                'Create a unique point for each dateTo
                EEOISubrangesGrouped.Clear()
            Case "Daily"
                procRefreshSubrangeGroupedDays()
            Case "Monthly"
                procRefreshSubrangeGroupedMonths()
            Case "Quarterly"
                procRefreshSubrangeGroupedQuarters()
            Case "Yearly"
                procRefreshSubrangeGroupedYears()
            Case "By owner voyage number"
                procRefreshSubrangeVoyages()
            Case "By charterer voyage number"
                procRefreshSubrangeVoyages()
            Case "By master"
                procRefreshSubrangeMasters()
        End Select

        Dim intI As Integer = 0

        ' Cleared before filling, so the series holds only the points from this build.
        EEOIGraphPoints.Clear()
        ' The label list is empty for "-none-", for an unknown mode, when no reports match, or
        ' when a query failed before adding rows. In all these cases one point covers the whole
        ' range with an empty label.
        If EEOISubrangesGrouped.Count() = 0 Then
            Dim newGraphPoint As New clsEEOIGraphPoint(Vessel, FuelsUsed, _DateInitial, _DateFinal, datDateInitialFixed, datDateFinalFixed, "", _Grouping, _ConnectionString)
            EEOIGraphPoints.Add(newGraphPoint)
        Else

            For intI = 0 To EEOISubrangesGrouped.Count() - 1
                ' Each point still receives the full initial and final dates. The label alone
                ' tells it which group it covers, in the format its builder produced: a short
                ' date, year-month, year-quarter, year, voyage number or master block.
                Dim newGraphPoint As New clsEEOIGraphPoint(Vessel, FuelsUsed, _DateInitial, _DateFinal, datDateInitialFixed, datDateFinalFixed, EEOISubrangesGrouped(intI).ToString(), _Grouping, _ConnectionString)
                EEOIGraphPoints.Add(newGraphPoint)
            Next

        End If

    End Sub


#Region "Construccion lista sub-rangos"

    ''' <summary>
    ''' Lists each distinct DateDREnd value in the range in ascending order, formatted as a short
    ''' date string in the current culture. Each value becomes one label.
    ''' </summary>
    Private Sub procRefreshSubrangeGroupedDays()

        'Daily reports
        'We refresh the subrange
        EEOISubrangesGrouped.Clear()

        ' Without a connection string the list stays empty, and the constructor turns that into a
        ' single whole-range point.
        If _ConnectionString <> "" Then

            Dim SQLconn As New SqlConnection(_ConnectionString)
            ' BETWEEN is inclusive at both ends, and rows marked IsDeleted are left out.
            Dim strSQL As String = "SELECT DISTINCT DateDREnd FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY DateDREnd ASC"

            Dim SQLcmd As New SqlCommand(strSQL, SQLconn)

            ' The time is cleared, so 14:35:20 becomes 00:00:00 on the same day and earlier
            ' reports from that day fall inside the inclusive BETWEEN.
            SQLcmd.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)

            'And we use the date the DR was ended
            SQLcmd.Parameters.AddWithValue("@EndDate", _DateFinal)

            ' Any database error is shown to the user in a message box and swallowed. The list
            ' keeps whatever labels were added before the failure, and the connection is closed
            ' after the Try either way.
            Try

                SQLconn.Open()
                Dim reader As SqlDataReader = SQLcmd.ExecuteReader()

                While reader.Read()
                    If reader(("DateDREnd")) IsNot DBNull.Value Then
                        EEOISubrangesGrouped.Add(CType(reader("DateDREnd"), Date).ToShortDateString)
                    End If

                End While

                reader.Close()

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            SQLconn.Close()

        End If


    End Sub

    ''' <summary>
    ''' Produces one year-month label for each calendar month that has at least one report ending in
    ''' the range, sorted chronologically.
    ''' </summary>
    Private Sub procRefreshSubrangeGroupedMonths()

        'We refresh the subrange
        EEOISubrangesGrouped.Clear()

        If _ConnectionString <> "" Then

            Dim SQLconn As New SqlConnection(_ConnectionString)
            ' Sorting on the numeric DATEPART values keeps month 10 after month 9, which sorting
            ' the text labels would not.
            Dim strSQL As String = "SELECT DISTINCT DATEPART(yyyy, DateDREnd) as exYear, DATEPART(m, DateDREnd) as exMonth  FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY exYear ASC, exMonth ASC"

            Dim SQLcmd As New SqlCommand(strSQL, SQLconn)

            ' As in the daily query, the time is cleared here, so every report ending on the first
            ' day counts toward its month.
            SQLcmd.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
            ' And we use the date the DR was ended
            SQLcmd.Parameters.AddWithValue("@EndDate", _DateFinal)

            Try

                SQLconn.Open()
                Dim reader As SqlDataReader = SQLcmd.ExecuteReader()

                While reader.Read()
                    If reader(("exYear")) IsNot DBNull.Value AndAlso reader(("exMonth")) IsNot DBNull.Value Then
                        ' Months are not zero-padded, so July 2023 gives "2023-7". Rows come
                        ' sorted by year, then by month within each year.
                        EEOISubrangesGrouped.Add(reader(("exYear")).ToString & "-" & reader(("exMonth")).ToString)
                    End If

                End While

                reader.Close()

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            SQLconn.Close()

        End If

    End Sub

    ''' <summary>
    ''' Produces one label for each year and quarter that has a report ending in the range, with
    ''' quarters written as Roman numerals.
    ''' </summary>
    Private Sub procRefreshSubrangeGroupedQuarters()

        'We refresh the subrange
        EEOISubrangesGrouped.Clear()

        If _ConnectionString <> "" Then

            Dim SQLconn As New SqlConnection(_ConnectionString)
            Dim strSQL As String = "SELECT DISTINCT DATEPART(yyyy, DateDREnd) as exYear, DATEPART(q, DateDREnd) as exQuarter  FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY exYear ASC, exQuarter ASC"

            Dim SQLcmd As New SqlCommand(strSQL, SQLconn)

            SQLcmd.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
            ' And we use the date the DR was ended
            SQLcmd.Parameters.AddWithValue("@EndDate", _DateFinal)

            Try

                SQLconn.Open()
                Dim reader As SqlDataReader = SQLcmd.ExecuteReader()

                While reader.Read()
                    If reader(("exYear")) IsNot DBNull.Value AndAlso reader(("exQuarter")) IsNot DBNull.Value Then
                        ' DATEPART(q) yields 1 to 4. For example, year 2023 with quarter 3 gives
                        ' "2023-III". Any other value would add no label.
                        Select Case CInt(reader(("exQuarter")))
                            Case 1
                                EEOISubrangesGrouped.Add(reader(("exYear")).ToString & "-I")
                            Case 2
                                EEOISubrangesGrouped.Add(reader(("exYear")).ToString & "-II")
                            Case 3
                                EEOISubrangesGrouped.Add(reader(("exYear")).ToString & "-III")
                            Case 4
                                EEOISubrangesGrouped.Add(reader(("exYear")).ToString & "-IV")
                        End Select
                    End If

                End While

                reader.Close()

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            SQLconn.Close()

        End If


    End Sub

    ''' <summary>
    ''' Produces one label for each calendar year that has a report ending in the range, such as
    ''' "2023", in ascending order.
    ''' </summary>
    Private Sub procRefreshSubrangeGroupedYears()

        'We refresh the subrange
        EEOISubrangesGrouped.Clear()

        If _ConnectionString <> "" Then

            Dim SQLconn As New SqlConnection(_ConnectionString)
            Dim strSQL As String = "SELECT DISTINCT DATEPART(yyyy, DateDREnd) as exYear FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY exYear ASC"

            Dim SQLcmd As New SqlCommand(strSQL, SQLconn)

            SQLcmd.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
            ' And we use the date the DR was ended
            SQLcmd.Parameters.AddWithValue("@EndDate", _DateFinal)

            Try
                SQLconn.Open()
                Dim reader As SqlDataReader = SQLcmd.ExecuteReader()

                While reader.Read()
                    If reader(("exYear")) IsNot DBNull.Value Then
                        EEOISubrangesGrouped.Add(reader(("exYear")).ToString)
                    End If
                End While
                reader.Close()

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            SQLconn.Close()

        End If

    End Sub

    ''' <summary>
    ''' Collects the distinct owner or charterer voyage numbers of reports in the range, choosing
    ''' the column by the Grouping text. Both commands are built, but only one of them runs.
    ''' </summary>
    Private Sub procRefreshSubrangeVoyages()

        'We refresh the subrange
        EEOISubrangesGrouped.Clear()


        If _ConnectionString <> "" Then

            Dim SQLconn As New SqlConnection(_ConnectionString)
            ' Unlike the other builders, the lower bound is exclusive and uses _DateInitial with
            ' its time, so a report ending exactly at that moment is not included. The upper bound
            ' stays inclusive. With no ORDER BY, labels come in whatever order the server returns.
            Dim strSQLOwner As String = "SELECT DISTINCT OwnerVoyageNumber FROM DRHeaders WHERE (DateDREnd>@BeginDate) AND (DateDREnd<=@EndDate) AND IsDeleted='False'"
            Dim strSQLCharterer As String = "SELECT DISTINCT ChartererVoyageNumber FROM DRHeaders WHERE (DateDREnd>@BeginDate) AND (DateDREnd<=@EndDate) AND IsDeleted='False'"


            Dim SQLcmdOwner As New SqlCommand(strSQLOwner, SQLconn)

            SQLcmdOwner.Parameters.AddWithValue("@BeginDate", _DateInitial)
            SQLcmdOwner.Parameters.AddWithValue("@EndDate", _DateFinal)

            Dim SQLcmdCharterer As New SqlCommand(strSQLCharterer, SQLconn)

            SQLcmdCharterer.Parameters.AddWithValue("@BeginDate", _DateInitial)
            SQLcmdCharterer.Parameters.AddWithValue("@EndDate", _DateFinal)

            Select Case Grouping
                Case "By owner voyage number"
                    Try

                        SQLconn.Open()
                        Dim reader As SqlDataReader = SQLcmdOwner.ExecuteReader()

                        While reader.Read()
                            ' Null voyage numbers, the placeholder "-none-" and a single space are
                            ' not added as labels.
                            If reader(("OwnerVoyageNumber")) IsNot DBNull.Value AndAlso reader(("OwnerVoyageNumber")).ToString <> "-none-" And reader(("OwnerVoyageNumber")).ToString <> " " Then
                                EEOISubrangesGrouped.Add(reader(("OwnerVoyageNumber")).ToString)
                            End If
                        End While
                        reader.Close()

                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                Case "By charterer voyage number"
                    Try

                        SQLconn.Open()
                        Dim reader As SqlDataReader = SQLcmdCharterer.ExecuteReader()

                        While reader.Read()
                            If reader(("ChartererVoyageNumber")) IsNot DBNull.Value AndAlso reader(("ChartererVoyageNumber")).ToString <> "-none-" And reader(("ChartererVoyageNumber")).ToString <> " " Then
                                EEOISubrangesGrouped.Add(reader(("ChartererVoyageNumber")).ToString)
                            End If
                        End While
                        reader.Close()

                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

            End Select

            ' Reached for both voyage modes. If Grouping matched neither case, the connection was
            ' never opened.
            SQLconn.Close()

        End If


    End Sub

    ''' <summary>
    ''' Splits the range into continuous runs of reports by the same selected master, reading rows
    ''' in DateDREnd order. A run starts at the begin date and HourFrom of its first row and ends at
    ''' the end date and HourTo of its last row. It closes when a different selected master appears,
    ''' when a row of an unselected master appears, or when the data ends. Each label holds the
    ''' master name, the start and the end, separated by line feeds.
    ''' </summary>
    Private Sub procRefreshSubrangeMasters()

        Dim masterString As String = ""
        Dim masterName As String = ""
        Dim tdDateTimeFrom As Date
        Dim tdDateTimeTo As Date
        ' Counts the matched rows since the last reset. When the name changes and the value is 1,
        ' no run is open yet, so the row starts a run instead of closing a previous one.
        Dim intContinuousMasterLoops As Integer = 0
        Dim boolMasterIsInArray As Boolean = False
        Dim intI As Integer = 0

        'We refresh the subrange
        EEOISubrangesGrouped.Clear()

        If _ConnectionString <> "" Then

            Dim SQLconn As New SqlConnection(_ConnectionString)
            ' HourFrom and HourTo are read as text: the first two characters give the hour and
            ' characters four and five give the minutes.
            Dim strSQL As String = "SELECT MasterName, DateDRBegin, DateDREnd, HourFrom, HourTo FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY DateDREnd ASC"
            Dim SQLcmd As New SqlCommand(strSQL, SQLconn)

            SQLcmd.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)

            ' And we use the date the DR was ended
            SQLcmd.Parameters.AddWithValue("@EndDate", _DateFinal)

            Try

                SQLconn.Open()
                Dim reader As SqlDataReader = SQLcmd.ExecuteReader()

                While reader.Read()
                    ' A row with a null MasterName is skipped without closing the current run, so
                    ' a run can continue across such rows.
                    If reader(("MasterName")) IsNot DBNull.Value Then

                        'Only if there is a master selected
                        boolMasterIsInArray = False
                        ' Linear search over the selected names. A match sets the flag that
                        ' decides, below, whether this row ends the open run.
                        For intI = 0 To MastersSelected.Count - 1
                            If MastersSelected(intI).ToString = reader(("MasterName")).ToString Then
                                boolMasterIsInArray = True
                                intContinuousMasterLoops = intContinuousMasterLoops + 1

                                'The master changed, so we evaluate master change
                                If masterName <> reader(("MasterName")).ToString Then
                                    'We have a different master than the previous one

                                    If intContinuousMasterLoops = 1 Then
                                        'Is this the first one?
                                        masterName = reader(("MasterName")).ToString
                                        ' For example, a DateDRBegin at midnight with HourFrom
                                        ' "08:30" gives that day at 08:30, via AddHours(8) and
                                        ' then AddMinutes(30).
                                        tdDateTimeFrom = (CType(reader(("DateDRBegin")), Date)).AddHours(CType(reader(("HourFrom")).ToString.Substring(0, 2), Integer)).AddMinutes(CType(reader(("HourFrom")).ToString.Substring(3, 2), Integer))
                                        tdDateTimeTo = (CType(reader(("DateDREnd")), Date)).AddHours(CType(reader(("HourTo")).ToString.Substring(0, 2), Integer)).AddMinutes(CType(reader(("HourTo")).ToString.Substring(3, 2), Integer))

                                    Else
                                        'We have two consecutive dr of the same master, so we continue this period
                                        'We change record
                                        masterString = masterName & vbLf & tdDateTimeFrom.ToShortDateString & " " & tdDateTimeFrom.ToShortTimeString & vbLf & tdDateTimeTo.ToShortDateString & " " & tdDateTimeTo.ToShortTimeString
                                        ' Trace with masters A and B selected and rows A, A, B, C,
                                        ' A. The first A opens a run and the second A only moves
                                        ' its end. B closes A's run here and opens its own. The
                                        ' unselected C closes B's run below. The last A opens a
                                        ' new run, which the check after the loop adds, giving
                                        ' three labels.
                                        Try
                                            'We insert the record, or else entity existing error (for one same master but with 2 consecutive voyages
                                            EEOISubrangesGrouped.Add(masterString)

                                        Catch ex As Exception
                                            'We catch the error here
                                        End Try
                                        ' The counter is set to 1 because the new master's first
                                        ' row is already taken and his period has begun.
                                        intContinuousMasterLoops = 1

                                        'We change it again for next dr of a different master
                                        masterName = reader(("MasterName")).ToString
                                        tdDateTimeFrom = (CType(reader(("DateDRBegin")), Date)).AddHours(CType(reader(("HourFrom")).ToString.Substring(0, 2), Integer)).AddMinutes(CType(reader(("HourFrom")).ToString.Substring(3, 2), Integer))
                                        tdDateTimeTo = (CType(reader(("DateDREnd")), Date)).AddHours(CType(reader(("HourTo")).ToString.Substring(0, 2), Integer)).AddMinutes(CType(reader(("HourTo")).ToString.Substring(3, 2), Integer))


                                    End If

                                Else
                                    'We have the same master as before, so only we change the final date time
                                    tdDateTimeTo = (CType(reader(("DateDREnd")), Date)).AddHours(CType(reader(("HourTo")).ToString.Substring(0, 2), Integer)).AddMinutes(CType(reader(("HourTo")).ToString.Substring(3, 2), Integer))

                                End If

                            End If
                        Next

                        ' The row's master is not selected, so any open run ends here and the
                        ' state is reset.
                        If boolMasterIsInArray = False Then

                            If masterName <> "" And intContinuousMasterLoops <> 0 Then

                                'We add the previous master
                                masterString = masterName & vbLf & tdDateTimeFrom.ToShortDateString & " " & tdDateTimeFrom.ToShortTimeString & vbLf & tdDateTimeTo.ToShortDateString & " " & tdDateTimeTo.ToShortTimeString
                                Try
                                    'We insert the record, or else entity existing error (for one same master but with 2 consecutive voyages
                                    EEOISubrangesGrouped.Add(masterString)

                                Catch ex As Exception
                                    'We catch the error here
                                End Try

                                'We refresh the span var
                                masterName = ""
                                intContinuousMasterLoops = 0
                            Else
                                ' The state is reset even when no run was open, so the next
                                ' selected row starts cleanly with the counter at 1.
                                masterName = ""
                                intContinuousMasterLoops = 0
                            End If

                        End If
                    End If

                End While

                'We consider if the last one has to be added
                If masterName <> "" Then

                    'We add the previous master
                    masterString = masterName & vbLf & tdDateTimeFrom.ToShortDateString & " " & tdDateTimeFrom.ToShortTimeString & vbLf & tdDateTimeTo.ToShortDateString & " " & tdDateTimeTo.ToShortTimeString
                    Try
                        'We insert the record, or else entity existing error (for one same master but with 2 consecutive voyages
                        If masterString <> (vbLf & "0001-01-01 00:00" & vbLf & "0001-01-01 00:00") Then
                            ' The final open run is added here because no later row closes it.
                            EEOISubrangesGrouped.Add(masterString)
                        End If
                    Catch ex As Exception
                        'We catch the error here
                    End Try
                End If

                reader.Close()

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            SQLconn.Close()

        End If

    End Sub

#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Only records that Dispose has run. Each builder creates and closes its own connection, so no
    ''' connection is kept between calls.
    ''' </summary>
    Private disposedValue As Boolean = False ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing is released in either branch, and the flag is set even when it was already true.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub


    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class
