''' <summary>
''' Builds the points of one oil's graph series over a date range, split into subranges read from
''' the DRHeaders table. The constructor does all the work: it picks a refresh method by the
''' Grouping text, and that method fills OilSubrangesGrouped with one label per subrange. It then
''' makes one clsOilGraphPoint per label into OilGraphPoints, or a single point for the whole range
''' when no label was found. A ResultsCompare choice that matches the grouping then reorders the
''' points by a key that puts the period part before the year. Each refresh method opens its own
''' connection, reads only rows not marked deleted, shows any error in a message box and closes the
''' connection.
''' </summary>
Public Class clsOilGraphSerie
    Implements IDisposable

    Private _OilName As String
    Private _DateInitial As Date
    Private _DateFinal As Date
    Private _ConnectionString As String
    Private _Grouping As String
    Private _ResultsCompare As String
    ''' <summary>
    ''' Passed unchanged to every clsOilGraphPoint the constructor makes; no other code of this
    ''' class reads it or datDateFinalFixed.
    ''' </summary>
    Private datDateInitialFixed As Date
    Private datDateFinalFixed As Date
    ''' <summary>
    ''' The constructor replaces this with the caller's list itself, so later changes the caller
    ''' makes to that list are visible here. Only procRefreshSubrangeMasters reads it, and only
    ''' during construction.
    ''' </summary>
    Private MastersSelected As New List(Of String)
    ''' <summary>
    ''' Holds one text label per subrange, in the order the points are built from. Each refresh
    ''' method clears it before filling it, so only the last grouping run is kept.
    ''' </summary>
    Public OilSubrangesGrouped As New ArrayList
    ''' <summary>
    ''' Holds the clsOilGraphPoint objects of the series. It is filled once in the constructor and
    ''' possibly reordered there; nothing else in the class adds to it.
    ''' </summary>
    Public OilGraphPoints As New ArrayList

    Public Property OilName() As String
        Get
            Return _OilName
        End Get
        Set(ByVal value As String)
            _OilName = value
        End Set
    End Property

    Public Property DateInitial() As Date
        Get
            Return _DateInitial
        End Get
        Set(ByVal value As Date)
            _DateInitial = value
        End Set
    End Property

    Public Property DateFinal() As Date
        Get
            Return _DateFinal
        End Get
        Set(ByVal value As Date)
            _DateFinal = value
        End Set
    End Property

    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Only the constructor reads Grouping and ResultsCompare to build the lists, so setting either
    ''' one afterwards leaves OilSubrangesGrouped and OilGraphPoints as they were.
    ''' </summary>
    Public Property Grouping() As String
        Get
            Return _Grouping
        End Get
        Set(ByVal value As String)
            _Grouping = value
        End Set
    End Property

    Public Property ResultsCompare() As String
        Get
            Return _ResultsCompare
        End Get
        Set(ByVal value As String)
            _ResultsCompare = value
        End Set
    End Property

    ''' <summary>
    ''' The fields must be set before the Select runs, because every refresh method reads
    ''' _ConnectionString, _DateInitial, _DateFinal, and for masters MastersSelected, from the
    ''' fields rather than from the arguments.
    ''' </summary>
    Public Sub New(ByVal OilName As String, ByVal DateInitial As Date, ByVal DateFinal As Date, ByVal DateInitialFixed As Date, ByVal DateFinalFixed As Date, ByVal Grouping As String, ByVal MastersCollection As List(Of String), ByVal ResultsCompare As String, ByVal ConnectionString As String)
        _OilName = OilName
        datDateInitialFixed = DateInitialFixed
        datDateFinalFixed = DateFinalFixed
        MastersSelected = MastersCollection

        _DateInitial = DateInitial
        _DateFinal = DateFinal
        _Grouping = Grouping
        _ResultsCompare = ResultsCompare
        _ConnectionString = ConnectionString
        Dim i As Integer = 0, tmpOilGraph As clsOilGraphPoint
        OilSubrangesGrouped.Clear()
        ' Any Grouping text not listed, as well as "-none-", leaves the label list empty. That
        ' leads to the single whole-range point below.
        Select Case _Grouping
            Case "-none-"
                OilSubrangesGrouped.Clear()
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
                ' Both voyage groupings call the same method. It chooses the owner or charterer
                ' column by reading Grouping again.
                procRefreshSubrangeVoyages()
            Case "By master"
                procRefreshSubrangeMasters()
        End Select

        i = 0
        OilGraphPoints.Clear()
        ' The list is also empty when the connection string is empty, when the query finds no
        ' rows, or when it fails. In each case one point covers the whole range, labelled for
        ' example "01/03/2023 - 31/03/2023" in the short date format of the current culture.
        If OilSubrangesGrouped.Count = 0 Then
            tmpOilGraph = New clsOilGraphPoint(_OilName, _DateInitial, _DateFinal, datDateInitialFixed, datDateFinalFixed, _DateInitial.ToShortDateString + " - " + _DateFinal.ToShortDateString, _Grouping, _ConnectionString)
            OilGraphPoints.Add(tmpOilGraph)
        Else
            For i = 0 To OilSubrangesGrouped.Count - 1
                ' Every point gets the same overall dates and grouping and differs only in its
                ' label. Any narrowing to the subrange is therefore left to clsOilGraphPoint
                ' working from that label.
                tmpOilGraph = New clsOilGraphPoint(_OilName, _DateInitial, _DateFinal, datDateInitialFixed, datDateFinalFixed, OilSubrangesGrouped.Item(i).ToString, _Grouping, _ConnectionString)
                OilGraphPoints.Add(tmpOilGraph)
            Next
        End If

        ' The reordering only happens when the compare mode matches the grouping, such as "Month
        ' to Month" with "Monthly". Any other pair leaves the points in the order the labels were
        ' read.
        Select Case _ResultsCompare
            Case "-none-"
            Case "Month to Month"
                If _Grouping = "Monthly" Then
                    Dim iPoint As Integer = 0
                    ' SortedList keeps its keys in ascending string order, so rebuilding
                    ' OilGraphPoints from it gives the new order. Add raises an exception if two
                    ' points produce the same key.
                    Dim SortedItems As New SortedList(Of String, clsOilGraphPoint)
                    For iPoint = 0 To OilGraphPoints.Count - 1
                        Dim tmpGrafoPoint As New clsOilGraphPoint
                        tmpGrafoPoint = TryCast(OilGraphPoints.Item(iPoint), clsOilGraphPoint)
                        ' The key takes the text from the sixth character of X_Value on, passed
                        ' through NumExtender with 2, then a dash and the first four characters. A
                        ' monthly label such as 2023_7 would give the parts 7 and 2023, so the
                        ' month part leads the key and the year only orders within it.
                        SortedItems.Add(NumExtender(tmpGrafoPoint.X_Value.Substring(5, tmpGrafoPoint.X_Value.Length - 5), 2) + "-" + tmpGrafoPoint.X_Value.Substring(0, 4), tmpGrafoPoint)
                    Next
                    ' The list is cleared only after every key was built, so an exception while
                    ' building the keys leaves the points in their earlier order.
                    OilGraphPoints.Clear()
                    For iPoint = 0 To SortedItems.Count - 1
                        OilGraphPoints.Add(SortedItems.ElementAt(iPoint).Value)
                    Next
                End If
            Case "Quarter to Quarter"
                If _Grouping = "Quarterly" Then
                    Dim iPoint As Integer = 0
                    Dim SortedItems As New SortedList(Of String, clsOilGraphPoint)
                    For iPoint = 0 To OilGraphPoints.Count - 1
                        Dim tmpGrafoPoint As New clsOilGraphPoint
                        tmpGrafoPoint = TryCast(OilGraphPoints.Item(iPoint), clsOilGraphPoint)
                        ' The same scheme as the monthly case, with NumCompleter and 3 applied to
                        ' the part after the underscore. A quarterly label such as 2023_III would
                        ' give the parts III and 2023.
                        SortedItems.Add(NumCompleter(tmpGrafoPoint.X_Value.Substring(5, tmpGrafoPoint.X_Value.Length - 5), 3) + "-" + tmpGrafoPoint.X_Value.Substring(0, 4), tmpGrafoPoint)
                    Next
                    OilGraphPoints.Clear()
                    For iPoint = 0 To SortedItems.Count - 1
                        OilGraphPoints.Add(SortedItems.ElementAt(iPoint).Value)
                    Next
                End If
            Case "Year to Year"
                If _Grouping = "Yearly" Then
                    Dim iPoint As Integer = 0
                    Dim SortedItems As New SortedList(Of String, clsOilGraphPoint)
                    For iPoint = 0 To OilGraphPoints.Count - 1
                        Dim tmpGrafoPoint As New clsOilGraphPoint
                        tmpGrafoPoint = TryCast(OilGraphPoints.Item(iPoint), clsOilGraphPoint)
                        ' Yearly labels such as 2023_1-12 are keyed by their first four
                        ' characters, 2023, which gives plain year order.
                        SortedItems.Add(tmpGrafoPoint.X_Value.Substring(0, 4), tmpGrafoPoint)
                    Next
                    OilGraphPoints.Clear()
                    For iPoint = 0 To SortedItems.Count - 1
                        OilGraphPoints.Add(SortedItems.ElementAt(iPoint).Value)
                    Next
                End If
        End Select


    End Sub

    ''' <summary>
    ''' Fills the labels with each distinct report end date in the range, oldest first. It issues a
    ''' single query and returns with the list empty when the connection string is empty.
    ''' </summary>
    Private Sub procRefreshSubrangeGroupedDays()
        Dim SqlRead As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim sqlConnection As New SqlClient.SqlConnection(_ConnectionString)
        Dim sqlCommand As SqlClient.SqlCommand

        OilSubrangesGrouped.Clear()
        If _ConnectionString <> "" Then
            strSQL = "SELECT DISTINCT DateDREnd FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY DateDREnd ASC"
            sqlCommand = New SqlClient.SqlCommand(strSQL, sqlConnection)
            ' The start bound is moved back to midnight, so 14:35:20 becomes 00:00:00 of the same
            ' day. The end bound is used as given, and BETWEEN includes both ends.
            sqlCommand.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
            sqlCommand.Parameters.AddWithValue("@EndDate", _DateFinal)
            Try
                'Openning SQL connection
                sqlConnection.Open()
                SqlRead = sqlCommand.ExecuteReader
                While SqlRead.Read()
                    ' Null end dates are skipped, so they never become a label.
                    If SqlRead.Item("DateDREnd") IsNot DBNull.Value Then
                        ' The label is the date in the short format of the current culture. Two
                        ' stored values on the same day but with different times would give two
                        ' equal labels.
                        OilSubrangesGrouped.Add(CDate(SqlRead.Item("DateDREnd")).ToShortDateString)
                    End If
                End While
                SqlRead.Close()
            Catch oException As Exception
                ' On any failure the error text is shown and the labels already added stay in the
                ' list, so the series can be built from a partial set.
                DevExpress.XtraEditors.XtraMessageBox.Show(oException.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            'Closing connection to database
            sqlConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fills the labels with each distinct year and month of report end dates in the range. The
    ''' order comes from the query, not from sorting the text.
    ''' </summary>
    Private Sub procRefreshSubrangeGroupedMonths()

        Dim SqlRead As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim sqlConnection As New SqlClient.SqlConnection(_ConnectionString)
        Dim sqlCommand As SqlClient.SqlCommand

        OilSubrangesGrouped.Clear()
        If _ConnectionString <> "" Then
            ' Labels are the year and month joined by an underscore with no padding, such as
            ' 2023_7. The query orders by year, then by month within each year.
            strSQL = "SELECT DISTINCT DATEPART(yyyy, DateDREnd) as exYear, DATEPART(m, DateDREnd) as exMonth  FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY exYear ASC, exMonth ASC"
            sqlCommand = New SqlClient.SqlCommand(strSQL, sqlConnection)
            sqlCommand.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
            sqlCommand.Parameters.AddWithValue("@EndDate", _DateFinal)
            Try
                'Openning SQL connection
                sqlConnection.Open()
                SqlRead = sqlCommand.ExecuteReader
                While SqlRead.Read()
                    ' A row is used only when both parts are present. Either part being null drops
                    ' the row.
                    If SqlRead.Item("exYear") IsNot DBNull.Value AndAlso SqlRead.Item("exMonth") IsNot DBNull.Value Then
                        OilSubrangesGrouped.Add(SqlRead.Item("exYear").ToString + "_" + SqlRead.Item("exMonth").ToString)
                    End If
                End While
                SqlRead.Close()
            Catch oException As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(oException.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            'Closing connection to database
            sqlConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fills the labels with each distinct year and quarter in the range, written with a Roman
    ''' numeral. For example, an end date in August 2023 gives quarter 3 and the label 2023_III.
    ''' </summary>
    Private Sub procRefreshSubrangeGroupedQuarters()
        Dim SqlRead As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim sqlConnection As New SqlClient.SqlConnection(_ConnectionString)
        Dim sqlCommand As SqlClient.SqlCommand

        OilSubrangesGrouped.Clear()
        If _ConnectionString <> "" Then
            strSQL = "SELECT DISTINCT DATEPART(yyyy, DateDREnd) as exYear, DATEPART(q, DateDREnd) as exQuarter  FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY exYear ASC, exQuarter ASC"
            sqlCommand = New SqlClient.SqlCommand(strSQL, sqlConnection)
            sqlCommand.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
            sqlCommand.Parameters.AddWithValue("@EndDate", _DateFinal)
            Try
                'Openning SQL connection
                sqlConnection.Open()
                SqlRead = sqlCommand.ExecuteReader
                While SqlRead.Read()
                    If SqlRead.Item("exYear") IsNot DBNull.Value AndAlso SqlRead.Item("exQuarter") IsNot DBNull.Value Then
                        ' DATEPART with q only returns 1 to 4, so each row falls into exactly one
                        ' of these cases.
                        Select Case CInt(SqlRead.Item("exQuarter"))
                            Case 1
                                OilSubrangesGrouped.Add(SqlRead.Item("exYear").ToString + "_I")
                            Case 2
                                OilSubrangesGrouped.Add(SqlRead.Item("exYear").ToString + "_II")
                            Case 3
                                OilSubrangesGrouped.Add(SqlRead.Item("exYear").ToString + "_III")
                            Case 4
                                OilSubrangesGrouped.Add(SqlRead.Item("exYear").ToString + "_IV")
                        End Select
                    End If
                End While
                SqlRead.Close()
            Catch oException As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(oException.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            'Closing connection to database
            sqlConnection.Close()
        End If

    End Sub

    ''' <summary>
    ''' Fills the labels with each distinct year in the range. The fixed suffix _1-12 is added to
    ''' each, so 2023 becomes 2023_1-12.
    ''' </summary>
    Private Sub procRefreshSubrangeGroupedYears()
        Dim SqlRead As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim sqlConnection As New SqlClient.SqlConnection(_ConnectionString)
        Dim sqlCommand As SqlClient.SqlCommand

        OilSubrangesGrouped.Clear()
        If _ConnectionString <> "" Then
            strSQL = "SELECT DISTINCT DATEPART(yyyy, DateDREnd) as exYear FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY exYear ASC"
            sqlCommand = New SqlClient.SqlCommand(strSQL, sqlConnection)
            sqlCommand.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
            sqlCommand.Parameters.AddWithValue("@EndDate", _DateFinal)
            Try
                'Openning SQL connection
                sqlConnection.Open()
                SqlRead = sqlCommand.ExecuteReader
                While SqlRead.Read()
                    If SqlRead.Item("exYear") IsNot DBNull.Value Then
                        OilSubrangesGrouped.Add(SqlRead.Item("exYear").ToString + "_1-12")
                    End If
                End While
                SqlRead.Close()
            Catch oException As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(oException.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            'Closing connection to database
            sqlConnection.Close()
        End If

    End Sub

    ''' <summary>
    ''' Fills the labels with the distinct owner or charterer voyage numbers of reports ending in
    ''' the range. Both commands are prepared, but Grouping decides which one runs.
    ''' </summary>
    Private Sub procRefreshSubrangeVoyages()
        Dim SqlRead As SqlClient.SqlDataReader
        Dim strSQL1, strSQL2 As String
        Dim sqlConnection As New SqlClient.SqlConnection(_ConnectionString)
        Dim sqlCommand1, sqlCommand2 As SqlClient.SqlCommand

        OilSubrangesGrouped.Clear()
        If _ConnectionString <> "" Then
            strSQL1 = "SELECT DISTINCT OwnerVoyageNumber FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False'"
            strSQL2 = "SELECT DISTINCT ChartererVoyageNumber FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False'"
            sqlCommand1 = New SqlClient.SqlCommand(strSQL1, sqlConnection)
            ' Unlike the other refresh methods, the start bound here keeps its time of day instead
            ' of being moved back to midnight.
            sqlCommand1.Parameters.AddWithValue("@BeginDate", _DateInitial)
            sqlCommand1.Parameters.AddWithValue("@EndDate", _DateFinal)
            sqlCommand2 = New SqlClient.SqlCommand(strSQL2, sqlConnection)
            sqlCommand2.Parameters.AddWithValue("@BeginDate", _DateInitial)
            sqlCommand2.Parameters.AddWithValue("@EndDate", _DateFinal)
            ' Neither case runs for any other Grouping, and the list stays empty. The constructor
            ' only calls this method for the two voyage groupings.
            Select Case Grouping
                Case "By owner voyage number"
                    Try
                        'Openning SQL connection
                        sqlConnection.Open()
                        SqlRead = sqlCommand1.ExecuteReader
                        While SqlRead.Read()
                            If SqlRead.Item("OwnerVoyageNumber") IsNot DBNull.Value Then
                                OilSubrangesGrouped.Add(SqlRead.Item("OwnerVoyageNumber").ToString)
                            End If
                        End While
                        SqlRead.Close()
                        ' ArrayList.Sort compares the labels as text using the current culture,
                        ' not as numbers. With this, V10 sorts before V9, and 10 sorts before 9.
                        OilSubrangesGrouped.Sort()
                    Catch oException As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(oException.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Case "By charterer voyage number"
                    Try
                        'Openning SQL connection
                        sqlConnection.Open()
                        SqlRead = sqlCommand2.ExecuteReader
                        While SqlRead.Read()
                            If SqlRead.Item("ChartererVoyageNumber") IsNot DBNull.Value Then
                                OilSubrangesGrouped.Add(SqlRead.Item("ChartererVoyageNumber").ToString)
                            End If
                        End While
                        SqlRead.Close()
                        OilSubrangesGrouped.Sort()
                    Catch oException As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(oException.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
            End Select
            'Closing connection to database
            sqlConnection.Close()
        End If

    End Sub

    ''' <summary>
    ''' Builds one label per unbroken run of consecutive reports by the same selected master, taking
    ''' reports in end date order. Each label has three lines: the master name, the run's start date
    ''' and time, and its end date and time. The run starts at the first report's DateDRBegin plus
    ''' HourFrom and ends at the last report's DateDREnd plus HourTo.
    ''' </summary>
    Private Sub procRefreshSubrangeMasters()
        Dim SqlRead As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim sqlConnection As New SqlClient.SqlConnection(_ConnectionString)
        Dim sqlCommand As SqlClient.SqlCommand

        ' The run in progress is held in tmpStringWIPMaster, the two dates and tmpCountWIP. An
        ' empty master name with a count of 0 means no run is open.
        Dim tmpStringWIP As String = ""
        Dim tmpStringWIPMaster As String = ""
        Dim tmpDateStartMaster As Date
        Dim tmpDateEndMaster As Date
        Dim tmpCountWIP As Integer = 0
        Dim MasterFounded As Boolean = False
        Dim i As Integer = 0
        OilSubrangesGrouped.Clear()

        If _ConnectionString <> "" Then
            strSQL = "SELECT MasterName, DateDRBegin, DateDREnd, HourFrom, HourTo FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY DateDREnd ASC"
            sqlCommand = New SqlClient.SqlCommand(strSQL, sqlConnection)
            sqlCommand.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
            sqlCommand.Parameters.AddWithValue("@EndDate", _DateFinal)
            Try
                ' Assigning Nothing to a Date gives its minimum value, midnight of 1 January of
                ' year 1. The run dates therefore start from that value until a run opens.
                tmpDateStartMaster = Nothing
                tmpDateEndMaster = Nothing

                'Openning SQL connection
                sqlConnection.Open()
                SqlRead = sqlCommand.ExecuteReader
                While SqlRead.Read()
                    ' Rows with a null master are skipped entirely, so they neither extend nor end
                    ' a run.
                    If SqlRead.Item("MasterName") IsNot DBNull.Value Then

                        MasterFounded = False
                        ' Each entry in MastersSelected equal to the row's master counts as one
                        ' match. The count therefore rises once per matching entry.
                        For i = 0 To MastersSelected.Count - 1
                            If MastersSelected.ElementAt(i).ToString = SqlRead.Item("MasterName").ToString Then
                                MasterFounded = True
                                tmpCountWIP += 1
                                If tmpStringWIPMaster <> SqlRead.Item("MasterName").ToString Then
                                    ' A count of 1 means no run was open, so this row starts one.
                                    ' A larger count means another selected master's run was open;
                                    ' it is written out first and a new run is then started from
                                    ' this row.
                                    If tmpCountWIP = 1 Then
                                        tmpStringWIPMaster = SqlRead.Item("MasterName").ToString
                                        tmpDateStartMaster = CDate(SqlRead.Item("DateDRBegin"))
                                        ' HourFrom is read as text with the hours in its first two
                                        ' characters and the minutes in characters four and five.
                                        ' For example, 08:30 adds 8 hours and 30 minutes to
                                        ' DateDRBegin. A null HourFrom gives an empty string, so
                                        ' Substring raises an exception, which ends the whole read
                                        ' in the outer Catch.
                                        tmpDateStartMaster = tmpDateStartMaster.AddHours(CInt(SqlRead.Item("HourFrom").ToString.Substring(0, 2)))
                                        tmpDateStartMaster = tmpDateStartMaster.AddMinutes(CInt(SqlRead.Item("HourFrom").ToString.Substring(3, 2)))
                                        tmpDateEndMaster = CDate(SqlRead.Item("DateDREnd"))
                                        tmpDateEndMaster = tmpDateEndMaster.AddHours(CInt(SqlRead.Item("HourTo").ToString.Substring(0, 2)))
                                        tmpDateEndMaster = tmpDateEndMaster.AddMinutes(CInt(SqlRead.Item("HourTo").ToString.Substring(3, 2)))
                                    Else
                                        ' The label joins the name and the two moments with line
                                        ' feeds. For example, a run by M1 from 1 March 08:00 to 5
                                        ' March 17:30 gives three lines: M1, then the start date
                                        ' with 08:00, then the end date with 17:30.
                                        tmpStringWIP = tmpStringWIPMaster + vbLf + tmpDateStartMaster.ToShortDateString + " " + tmpDateStartMaster.ToShortTimeString + vbLf +
                                                                                                                tmpDateEndMaster.ToShortDateString + " " + tmpDateEndMaster.ToShortTimeString
                                        Try
                                            OilSubrangesGrouped.Add(tmpStringWIP)
                                        Catch ex As Exception

                                        End Try
                                        tmpCountWIP = 1
                                        tmpStringWIPMaster = SqlRead.Item("MasterName").ToString
                                        tmpDateStartMaster = CDate(SqlRead.Item("DateDRBegin"))
                                        tmpDateStartMaster = tmpDateStartMaster.AddHours(CInt(SqlRead.Item("HourFrom").ToString.Substring(0, 2)))
                                        tmpDateStartMaster = tmpDateStartMaster.AddMinutes(CInt(SqlRead.Item("HourFrom").ToString.Substring(3, 2)))
                                        tmpDateEndMaster = CDate(SqlRead.Item("DateDREnd"))
                                        tmpDateEndMaster = tmpDateEndMaster.AddHours(CInt(SqlRead.Item("HourTo").ToString.Substring(0, 2)))
                                        tmpDateEndMaster = tmpDateEndMaster.AddMinutes(CInt(SqlRead.Item("HourTo").ToString.Substring(3, 2)))
                                    End If
                                Else
                                    ' A further report by the same master only moves the run's
                                    ' end. Its start stays at the first report of the run.
                                    tmpDateEndMaster = CDate(SqlRead.Item("DateDREnd"))
                                    tmpDateEndMaster = tmpDateEndMaster.AddHours(CInt(SqlRead.Item("HourTo").ToString.Substring(0, 2)))
                                    tmpDateEndMaster = tmpDateEndMaster.AddMinutes(CInt(SqlRead.Item("HourTo").ToString.Substring(3, 2)))
                                End If
                            End If
                        Next

                        ' A report by a master who is not selected closes any open run. With
                        ' selected {A} and masters A, A, B, A in end date order, the result is two
                        ' labels for A: one covering the first two reports and one covering the
                        ' last.
                        If MasterFounded = False Then
                            If tmpStringWIPMaster <> "" And tmpCountWIP <> 0 Then
                                tmpStringWIP = tmpStringWIPMaster + vbLf + tmpDateStartMaster.ToShortDateString + " " + tmpDateStartMaster.ToShortTimeString + vbLf +
                                                tmpDateEndMaster.ToShortDateString + " " + tmpDateEndMaster.ToShortTimeString
                                Try
                                    OilSubrangesGrouped.Add(tmpStringWIP)
                                Catch ex As Exception

                                End Try
                                tmpStringWIPMaster = ""
                                tmpCountWIP = 0
                            Else
                                tmpStringWIPMaster = ""
                                tmpCountWIP = 0
                            End If
                        End If
                    End If
                End While
                ' The run still open when the rows run out has not been written yet. It is added
                ' here so the last master is not lost.
                If tmpStringWIPMaster <> "" Then
                    tmpStringWIP = tmpStringWIPMaster + vbLf + tmpDateStartMaster.ToShortDateString + " " + tmpDateStartMaster.ToShortTimeString + vbLf +
                                    tmpDateEndMaster.ToShortDateString + " " + tmpDateEndMaster.ToShortTimeString
                    Try
                        If tmpStringWIP <> vbLf + "0001-01-01 00:00" + vbLf + "0001-01-01 00:00" Then
                            OilSubrangesGrouped.Add(tmpStringWIP)
                        End If
                    Catch ex As Exception

                    End Try
                End If
                SqlRead.Close()
            Catch oException As Exception
                ' The labels completed before a failure stay in the list, and the open run is
                ' dropped because the final add above is skipped.
                DevExpress.XtraEditors.XtraMessageBox.Show(oException.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            'Closing connection to database
            sqlConnection.Close()
        End If
    End Sub


#Region "IDisposable Support"
    Private disposedValue As Boolean ' Per rilevare chiamate ridondanti

    ' L'override di IDisposable consente all'utente di rilasciare
    ' risorse non gestite e di aggiungere il codice di pulitura in Dispose(Boolean).
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        ' The flag is set on every call, and no resource is released here. Each refresh method
        ' already closes its own connection before returning, so a second Dispose call has no
        ' further effect.
        Me.disposedValue = True
    End Sub

    ' Questo codice è aggiunto da Visual Basic per implementare in modo corretto il modello Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Non modificare questo codice. Inserire il codice della pulitura in Dispose(Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
