' Builds one chart data point for a cargo by summing its discharging and loading quantities from
' DRCargoOperation rows. The constructor does all the work: it filters rows by cargo name and
' selected ports, then by a date window or a voyage or master range picked by the grouping type
' and the subrange text. Date windows are clipped first to the fixed bounds and then to the
' caller's DateInitial/DateFinal. Each read row adds its quantity to the "D" or "L" total, and the
' totals are rounded to three decimals at the end. Errors show a message box and keep any totals
' already added.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Public Class clsCargoGraphPoint
    Implements IDisposable

    Dim _CargoName As String
    Dim _ConnectionString As String
    Dim _CargoUnit As String
    ''' <summary>
    ''' Working query window, filled by the constructor for the chosen grouping; only these two
    ''' values are sent as the date parameters.
    ''' </summary>
    Dim datDateInitial As DateTime
    Dim datDateFinal As DateTime
    ''' <summary>
    ''' Outer limits for every window; the grouping cases keep the window inside them, while the
    ''' "-none-" case uses only the initial limit.
    ''' </summary>
    Dim datDateInitialFixed As DateTime
    Dim datDateFinalFixed As DateTime
    ''' <summary>
    ''' Caller's selected range; the grouping cases also clip the window to it, treating DateFinal
    ''' as running to 23:59 of its day.
    ''' </summary>
    Dim _DateInitial As DateTime
    Dim _DateFinal As DateTime
    ''' <summary>
    ''' Label for the point, taken from the subrange text; it is never left empty after the full
    ''' constructor.
    ''' </summary>
    Dim _X_Value As String
    ''' <summary>
    ''' Running totals of quantities for rows whose OperationKind is "D" (discharging) or "L"
    ''' (loading).
    ''' </summary>
    Dim _Y_ValueDischarging As Double
    Dim _Y_ValueLoading As Double

    Dim PortsSelected As New List(Of String)

    ''' <summary>
    ''' Properties only store values; changing CargoName, dates or ConnectionString after
    ''' construction does not run the query again or update the totals.
    ''' </summary>
    Public Property CargoName As String
        Get
            Return _CargoName
        End Get
        Set(value As String)
            _CargoName = value
        End Set
    End Property
    Public Property CargoUnit As String
        Get
            Return _CargoUnit
        End Get
        Set(value As String)
            _CargoUnit = value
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
    Public Property DateInitial As DateTime
        Get
            Return _DateInitial
        End Get
        Set(value As DateTime)
            _DateInitial = value
        End Set
    End Property
    Public Property DateFinal As DateTime
        Get
            Return _DateFinal
        End Get
        Set(value As DateTime)
            _DateFinal = value
        End Set
    End Property
    Public Property X_Value As String
        Get
            Return _X_Value
        End Get
        Set(value As String)
            _X_Value = value
        End Set
    End Property
    Public Property Y_ValueDischarging As Double
        Get
            Return _Y_ValueDischarging
        End Get
        Set(value As Double)
            _Y_ValueDischarging = value
        End Set
    End Property
    Public Property Y_ValueLoading As Double
        Get
            Return _Y_ValueLoading
        End Get
        Set(value As Double)
            _Y_ValueLoading = value
        End Set
    End Property

    ''' <summary>
    ''' Makes an empty point: no query runs, so the totals stay 0 and CargoUnit stays empty.
    ''' </summary>
    Public Sub New()
        _ConnectionString = ""
        _CargoName = ""
        _CargoUnit = ""
        _DateInitial = Today
        _DateFinal = Today
        datDateInitialFixed = Today
        datDateFinalFixed = Today
        _X_Value = ""
        _Y_ValueDischarging = 0
        _Y_ValueLoading = 0
    End Sub

    ''' <summary>
    ''' GroupingType must equal one of the Case strings exactly; any other value skips all queries
    ''' and leaves zero totals, with Subrange still used as the label. Subrange must have the shape
    ''' that grouping parses.
    ''' </summary>
    Public Sub New(CargoName As String, DateInitial As DateTime, DateFinal As DateTime, DateInitialFixed As DateTime, DateFinalFixed As DateTime,
                   Subrange As String, GroupingType As String, PortsCollection As List(Of String), VesselConnectionString As String)
        _ConnectionString = VesselConnectionString
        _CargoName = CargoName
        ' The caller's list object is stored, not a copy, so later changes to it by the caller
        ' show here.
        PortsSelected = PortsCollection
        _CargoUnit = ""

        datDateInitialFixed = DateInitialFixed
        datDateFinalFixed = DateFinalFixed

        _DateInitial = DateInitial
        _DateFinal = DateFinal
        _X_Value = Subrange
        _Y_ValueDischarging = 0
        _Y_ValueLoading = 0

        ' Each case builds the same port filter and the same row loop; they differ only in how the
        ' row range is chosen.
        Select Case GroupingType
            Case "-none-"
                ' With no connection string there is nothing to query, so the point keeps its zero
                ' totals.
                If _ConnectionString = "" Then
                    Exit Select
                End If

                Dim cnn As New SqlConnection(_ConnectionString)
                Dim querystring As String = ""
                Dim i As Integer = 0

                'Add Ports selected to the query string
                querystring = " AND OperationPlace IN ("
                For i = 0 To PortsSelected.Count - 1
                    querystring = querystring & "@Port" & i & ","
                Next
                ' The closing '' keeps the list valid when no ports are given. Two ports give "
                ' AND OperationPlace IN (@Port0,@Port1,'')"; none gives "IN ('')", which matches
                ' only an empty place.
                querystring = querystring & "'')"

                ' Rows marked deleted are excluded. The window is half-open: from @DateInitial
                ' inclusive up to, but not including, @DateFinal.
                Dim sql = "SELECT OperationKind, CargoUnit, Quantity, OperationPlace, IsDeleted FROM DRCargoOperation WHERE CargoName=@CargoName" &
                        querystring & " AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) ORDER BY OperationDate ASC"
                'Create statement
                Dim cms As New SqlCommand(sql, cnn)
                ' The @Port names bound here use the same index order as the placeholders built
                ' above, so entry i always fills @Port i.
                cms.Parameters.AddWithValue("@CargoName", CargoName)
                For i = 0 To PortsSelected.Count - 1
                    cms.Parameters.AddWithValue("@Port" & i, PortsSelected.ElementAt(i))
                Next

                ' With no grouping, the start is only raised to the fixed initial limit and not
                ' clipped further.
                If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                    _DateInitial = datDateInitialFixed
                End If

                ' An end earlier than the fixed initial limit is moved up to it, so the window
                ' covers at least that one day, not an inverted range.
                If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then
                    _DateFinal = datDateInitialFixed
                End If

                datDateInitial = _DateInitial
                ' An end at exactly 00:00 is taken as a whole day and pushed to 23:59; an end with
                ' a time part is used as given.
                If _DateFinal.Hour = 0 And _DateFinal.Minute = 0 Then
                    datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                Else
                    datDateFinal = _DateFinal
                End If

                cms.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' The extra minute turns 23:59 into 00:00 of the next day, so with the "<" test
                ' every row up to midnight counts, seconds included.
                cms.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))

                ' A failure while opening or reading goes to the Catch, and the totals keep the
                ' rows added before it.
                Try
                    cnn.Open()

                    'Create datareader and execute statement
                    Dim reader As SqlDataReader = cms.ExecuteReader()

                    'Create variable to hold result
                    Do While reader.Read()
                        ' Rows with a null OperationKind are skipped fully, so they do not set the
                        ' unit either.
                        If Not reader("OperationKind") Is DBNull.Value Then
                            Select Case reader("OperationKind").ToString
                                Case "D"
                                    ' CDbl on a null Quantity throws, which ends the loop through
                                    ' the Catch and keeps the totals added so far.
                                    _Y_ValueDischarging += CDbl(reader("Quantity"))
                                Case "L"
                                    _Y_ValueLoading += CDbl(reader("Quantity"))
                            End Select
                            ' The unit is overwritten on every counted row, so with rows in date
                            ' order the latest row's unit is kept, including for kinds other than
                            ' D or L.
                            _CargoUnit = reader("CargoUnit").ToString
                        End If
                    Loop

                    'Dispose streaming variable
                    reader.Close()

                    'Close the connection
                    cnn.Close()
                Catch myerror As Exception
                    ' The error is only shown, not rethrown, so the caller still gets a usable
                    ' object with partial or zero totals.
                    XtraMessageBox.Show(myerror.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Runs on both paths; closing an already-closed SqlConnection does nothing, so
                    ' the earlier Close in the Try does no harm.
                    cnn.Close()
                End Try

            ' Subrange holds one day's date text.
            Case "Daily"
                If _ConnectionString = "" Then
                    Exit Select
                End If

                Dim cnn As New SqlConnection(_ConnectionString)
                Dim querystring As String = ""
                Dim i As Integer = 0

                'Add Ports selected to the query string
                querystring = " AND OperationPlace IN ("
                For i = 0 To PortsSelected.Count - 1
                    querystring = querystring & "@Port" & i & ","
                Next
                querystring = querystring & "'')"

                Dim sql = "SELECT OperationKind, CargoUnit, Quantity, OperationPlace, IsDeleted FROM DRCargoOperation WHERE CargoName=@CargoName" &
                        querystring & " AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) ORDER BY OperationDate ASC"
                'Create statement
                Dim cms As New SqlCommand(sql, cnn)
                cms.Parameters.AddWithValue("@CargoName", CargoName)
                For i = 0 To PortsSelected.Count - 1
                    cms.Parameters.AddWithValue("@Port" & i, PortsSelected.ElementAt(i))
                Next

                ' CDate parses the day with the current culture; the window is that day from 00:00
                ' to 23:59.
                datDateInitial = CDate(Subrange)
                datDateFinal = CDate(Subrange).AddHours(23).AddMinutes(59)

                ' The four clips take the later of the two starts and the earlier of the two ends.
                ' For example, if DateInitial is 08:00 on the same day, the start moves from 00:00
                ' to 08:00.
                If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                    datDateInitial = datDateInitialFixed
                End If

                ' The fixed final limit counts up to 23:59 of its day, so a day equal to the limit
                ' day stays whole.
                If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                End If

                ' A day outside the caller's range ends up with its start after its end, so the
                ' query returns no rows and the totals stay 0.
                If datDateInitial.ToBinary < _DateInitial.ToBinary Then
                    datDateInitial = _DateInitial
                End If

                If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                End If

                cms.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' Same one-minute step past 23:59 as in the other date groupings, so the last
                ' minute of the window is included.
                cms.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))

                Try
                    cnn.Open()

                    'Create datareader and execute statement
                    Dim reader As SqlDataReader = cms.ExecuteReader()

                    'Create variable to hold result
                    Do While reader.Read()
                        If Not reader("OperationKind") Is DBNull.Value Then
                            Select Case reader("OperationKind").ToString
                                Case "D"
                                    _Y_ValueDischarging += CDbl(reader("Quantity"))
                                Case "L"
                                    _Y_ValueLoading += CDbl(reader("Quantity"))
                            End Select
                            _CargoUnit = reader("CargoUnit").ToString
                        End If
                    Loop

                    'Dispose streaming variable
                    reader.Close()

                    'Close the connection
                    cnn.Close()
                Catch myerror As Exception
                    XtraMessageBox.Show(myerror.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    cnn.Close()
                End Try

            ' Subrange holds a year and a month.
            Case "Monthly"
                If _ConnectionString = "" Then
                    Exit Select
                End If

                Dim cnn As New SqlConnection(_ConnectionString)
                Dim querystring As String = ""
                Dim i As Integer = 0

                'Add Ports selected to the query string
                querystring = " AND OperationPlace IN ("
                For i = 0 To PortsSelected.Count - 1
                    querystring = querystring & "@Port" & i & ","
                Next
                querystring = querystring & "'')"

                Dim sql = "SELECT OperationKind, CargoUnit, Quantity, OperationPlace, IsDeleted FROM DRCargoOperation WHERE CargoName=@CargoName" &
                        querystring & " AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) ORDER BY OperationDate ASC"
                'Create statement
                Dim cms As New SqlCommand(sql, cnn)
                cms.Parameters.AddWithValue("@CargoName", CargoName)
                For i = 0 To PortsSelected.Count - 1
                    cms.Parameters.AddWithValue("@Port" & i, PortsSelected.ElementAt(i))
                Next

                ' The first four characters are the year and everything from the sixth character
                ' on is the month; both strings are converted to integers by the implicit
                ' conversion.
                datDateInitial = New DateTime(Subrange.Substring(0, 4), Subrange.Substring(5, Subrange.Length - 5), 1)
                ' The end is the last day of that month at 23:59, with DaysInMonth giving 29 for
                ' month 2 in a leap year and 28 otherwise.
                datDateFinal = New DateTime(Subrange.Substring(0, 4), Subrange.Substring(5, Subrange.Length - 5), Date.DaysInMonth(Subrange.Substring(0, 4), Subrange.Substring(5, Subrange.Length - 5)), 23, 59, 0)

                ' Same clipping as the daily case, so a partial first or last month counts only
                ' the part inside both ranges.
                If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                    datDateInitial = datDateInitialFixed
                End If

                If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                End If

                If datDateInitial.ToBinary < _DateInitial.ToBinary Then
                    datDateInitial = _DateInitial
                End If

                If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                End If

                cms.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' The end 23:59 plus one minute makes the bound 00:00 of the first day of the next
                ' month.
                cms.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))

                Try
                    cnn.Open()

                    'Create datareader and execute statement
                    Dim reader As SqlDataReader = cms.ExecuteReader()

                    'Create variable to hold result
                    Do While reader.Read()
                        If Not reader("OperationKind") Is DBNull.Value Then
                            Select Case reader("OperationKind").ToString
                                Case "D"
                                    _Y_ValueDischarging += CDbl(reader("Quantity"))
                                Case "L"
                                    _Y_ValueLoading += CDbl(reader("Quantity"))
                            End Select
                            _CargoUnit = reader("CargoUnit").ToString
                        End If
                    Loop

                    'Dispose streaming variable
                    reader.Close()

                    'Close the connection
                    cnn.Close()
                Catch myerror As Exception
                    XtraMessageBox.Show(myerror.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    cnn.Close()
                End Try

            ' Subrange holds a four-character year, one separator character and a quarter as a
            ' Roman numeral.
            Case "Quarterly"
                If _ConnectionString = "" Then
                    Exit Select
                End If

                Dim cnn As New SqlConnection(_ConnectionString)
                Dim querystring As String = ""
                Dim i As Integer = 0

                'Add Ports selected to the query string
                querystring = " AND OperationPlace IN ("
                For i = 0 To PortsSelected.Count - 1
                    querystring = querystring & "@Port" & i & ","
                Next
                querystring = querystring & "'')"

                Dim sql = "SELECT OperationKind, CargoUnit, Quantity, OperationPlace, IsDeleted FROM DRCargoOperation WHERE CargoName=@CargoName" &
                        querystring & " AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) ORDER BY OperationDate ASC"
                'Create statement
                Dim cms As New SqlCommand(sql, cnn)
                cms.Parameters.AddWithValue("@CargoName", CargoName)
                For i = 0 To PortsSelected.Count - 1
                    cms.Parameters.AddWithValue("@Port" & i, PortsSelected.ElementAt(i))
                Next

                ' Only "I" to "IV" set the window, each to three calendar months ending on the
                ' quarter's last day at 23:59.
                Select Case Subrange.Substring(5, Subrange.Length - 5)
                    Case "I"
                        datDateInitial = New DateTime(Subrange.Substring(0, 4), 1, 1)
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

                ' Clipping then keeps the quarter inside both the fixed limits and the caller's
                ' range.
                If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                    datDateInitial = datDateInitialFixed
                End If

                If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                End If

                If datDateInitial.ToBinary < _DateInitial.ToBinary Then
                    datDateInitial = _DateInitial
                End If

                If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                End If

                cms.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' Adding one minute puts the bound at 00:00 on the day after the quarter ends.
                cms.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))

                Try
                    cnn.Open()

                    'Create datareader and execute statement
                    Dim reader As SqlDataReader = cms.ExecuteReader()

                    'Create variable to hold result
                    Do While reader.Read()
                        If Not reader("OperationKind") Is DBNull.Value Then
                            Select Case reader("OperationKind").ToString
                                Case "D"
                                    _Y_ValueDischarging += CDbl(reader("Quantity"))
                                Case "L"
                                    _Y_ValueLoading += CDbl(reader("Quantity"))
                            End Select
                            _CargoUnit = reader("CargoUnit").ToString
                        End If
                    Loop

                    'Dispose streaming variable
                    reader.Close()

                    'Close the connection
                    cnn.Close()
                Catch myerror As Exception
                    XtraMessageBox.Show(myerror.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    cnn.Close()
                End Try

            ' Subrange starts with a four-character year; any text after it is ignored here.
            Case "Yearly"
                If _ConnectionString = "" Then
                    Exit Select
                End If

                Dim cnn As New SqlConnection(_ConnectionString)
                Dim querystring As String = ""
                Dim i As Integer = 0

                'Add Ports selected to the query string
                querystring = " AND OperationPlace IN ("
                For i = 0 To PortsSelected.Count - 1
                    querystring = querystring & "@Port" & i & ","
                Next
                querystring = querystring & "'')"

                Dim sql = "SELECT OperationKind, CargoUnit, Quantity, OperationPlace, IsDeleted FROM DRCargoOperation WHERE CargoName=@CargoName" &
                        querystring & " AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) ORDER BY OperationDate ASC"
                'Create statement
                Dim cms As New SqlCommand(sql, cnn)
                cms.Parameters.AddWithValue("@CargoName", CargoName)
                For i = 0 To PortsSelected.Count - 1
                    cms.Parameters.AddWithValue("@Port" & i, PortsSelected.ElementAt(i))
                Next

                ' The window is the whole year, from 00:00 on the first day to 23:59 on the last
                ' day.
                datDateInitial = New DateTime(Subrange.Substring(0, 4), 1, 1)
                datDateFinal = New DateTime(Subrange.Substring(0, 4), 12, 31, 23, 59, 0)

                ' Clipping trims the year to the fixed limits and the caller's range, so the first
                ' and last years shown may be partial.
                If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                    datDateInitial = datDateInitialFixed
                End If

                If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                End If

                If datDateInitial.ToBinary < _DateInitial.ToBinary Then
                    datDateInitial = _DateInitial
                End If

                If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                End If

                cms.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' Adding one minute puts the bound at 00:00 on the first day of the next year.
                cms.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))

                Try
                    cnn.Open()

                    'Create datareader and execute statement
                    Dim reader As SqlDataReader = cms.ExecuteReader()

                    'Create variable to hold result
                    Do While reader.Read()
                        If Not reader("OperationKind") Is DBNull.Value Then
                            Select Case reader("OperationKind").ToString
                                Case "D"
                                    _Y_ValueDischarging += CDbl(reader("Quantity"))
                                Case "L"
                                    _Y_ValueLoading += CDbl(reader("Quantity"))
                            End Select
                            _CargoUnit = reader("CargoUnit").ToString
                        End If
                    Loop

                    'Dispose streaming variable
                    reader.Close()

                    'Close the connection
                    cnn.Close()
                Catch myerror As Exception
                    XtraMessageBox.Show(myerror.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    cnn.Close()
                End Try

            ' Subrange is used as the owner voyage number; no date filter applies, so the date
            ' bounds and the caller's range are not used for this grouping.
            Case "By owner voyage number"
                If _ConnectionString = "" Then
                    Exit Select
                End If

                Dim cnn As New SqlConnection(_ConnectionString)
                Dim querystring As String = ""
                Dim i As Integer = 0

                'Add Ports selected to the query string
                querystring = " AND OperationPlace IN ("
                For i = 0 To PortsSelected.Count - 1
                    querystring = querystring & "@Port" & i & ","
                Next
                querystring = querystring & "'')"

                Dim sql = "SELECT OperationKind, CargoUnit, Quantity, OperationPlace, IsDeleted FROM DRCargoOperation WHERE CargoName=@CargoName" &
                        querystring & " AND IsDeleted='False' AND OwnerVoyageNumber=@OwnerVoyageNumber ORDER BY OperationDate ASC"
                'Create statement
                Dim cms As New SqlCommand(sql, cnn)
                cms.Parameters.AddWithValue("@CargoName", CargoName)
                ' The whole subrange text is bound as the voyage number, so any label formatting
                ' must match the stored value exactly.
                cms.Parameters.AddWithValue("@OwnerVoyageNumber", Subrange)
                For i = 0 To PortsSelected.Count - 1
                    cms.Parameters.AddWithValue("@Port" & i, PortsSelected.ElementAt(i))
                Next
                Try
                    cnn.Open()

                    'Create datareader and execute statement
                    Dim reader As SqlDataReader = cms.ExecuteReader()

                    'Create variable to hold result
                    Do While reader.Read()
                        If Not reader("OperationKind") Is DBNull.Value Then
                            Select Case reader("OperationKind").ToString
                                Case "D"
                                    _Y_ValueDischarging += CDbl(reader("Quantity"))
                                Case "L"
                                    _Y_ValueLoading += CDbl(reader("Quantity"))
                            End Select
                            _CargoUnit = reader("CargoUnit").ToString
                        End If
                    Loop

                    'Dispose streaming variable
                    reader.Close()

                    'Close the connection
                    cnn.Close()
                Catch myerror As Exception
                    XtraMessageBox.Show(myerror.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    cnn.Close()
                End Try

            ' Subrange is used as the charterer voyage number; like the owner case, rows are
            ' chosen by voyage and port only, with no date limit.
            Case "By charterer voyage number"
                If _ConnectionString = "" Then
                    Exit Select
                End If

                Dim cnn As New SqlConnection(_ConnectionString)
                Dim querystring As String = ""
                Dim i As Integer = 0

                'Add Ports selected to the query string
                querystring = " AND OperationPlace IN ("
                For i = 0 To PortsSelected.Count - 1
                    querystring = querystring & "@Port" & i & ","
                Next
                querystring = querystring & "'')"

                Dim sql = "SELECT OperationKind, CargoUnit, Quantity, OperationPlace, IsDeleted FROM DRCargoOperation WHERE CargoName=@CargoName" &
                        querystring & " AND IsDeleted='False' AND ChartererVoyageNumber=@ChartererVoyageNumber ORDER BY OperationDate ASC"
                'Create statement
                Dim cms As New SqlCommand(sql, cnn)
                cms.Parameters.AddWithValue("@CargoName", CargoName)
                ' The whole subrange text is bound as the charterer voyage number.
                cms.Parameters.AddWithValue("@ChartererVoyageNumber", Subrange)
                For i = 0 To PortsSelected.Count - 1
                    cms.Parameters.AddWithValue("@Port" & i, PortsSelected.ElementAt(i))
                Next
                Try
                    cnn.Open()

                    'Create datareader and execute statement
                    Dim reader As SqlDataReader = cms.ExecuteReader()

                    'Create variable to hold result
                    Do While reader.Read()
                        If Not reader("OperationKind") Is DBNull.Value Then
                            Select Case reader("OperationKind").ToString
                                Case "D"
                                    _Y_ValueDischarging += CDbl(reader("Quantity"))
                                Case "L"
                                    _Y_ValueLoading += CDbl(reader("Quantity"))
                            End Select
                            _CargoUnit = reader("CargoUnit").ToString
                        End If
                    Loop

                    'Dispose streaming variable
                    reader.Close()

                    'Close the connection
                    cnn.Close()
                Catch myerror As Exception
                    XtraMessageBox.Show(myerror.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    cnn.Close()
                End Try
            ' Subrange ends with two 16-character date-time texts that mark one master's time
            ' span.
            Case "By master"
                If _ConnectionString = "" Then
                    Exit Select
                End If

                Dim cnn As New SqlConnection(_ConnectionString)
                Dim querystring As String = ""
                Dim i As Integer = 0

                'Add Ports selected to the query string
                querystring = " AND OperationPlace IN ("
                For i = 0 To PortsSelected.Count - 1
                    querystring = querystring & "@Port" & i & ","
                Next
                querystring = querystring & "'')"

                ' Unlike the other date groupings, here the start is exclusive and the end
                ' inclusive, and no extra minute is added to the end below.
                Dim sql = "SELECT OperationKind, CargoUnit, Quantity, OperationPlace, IsDeleted FROM DRCargoOperation WHERE CargoName=@CargoName" &
                        querystring & " AND IsDeleted='False' AND (OperationDate>@DateInitial) AND (OperationDate<=@DateFinal) ORDER BY OperationDate ASC"
                'Create statement
                Dim cms As New SqlCommand(sql, cnn)
                cms.Parameters.AddWithValue("@CargoName", CargoName)
                For i = 0 To PortsSelected.Count - 1
                    cms.Parameters.AddWithValue("@Port" & i, PortsSelected.ElementAt(i))
                Next

                ' The last 33 characters are start text (16), one separator character and end text
                ' (16); each text is turned into a date by implicit conversion using the current
                ' culture.
                datDateInitial = Subrange.Substring(Subrange.Length - 33, 16)
                datDateFinal = Subrange.Substring(Subrange.Length - 16, 16)

                ' Clipping works as in the calendar groupings, so the master's span is limited to
                ' the fixed limits and the caller's range.
                If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                    datDateInitial = datDateInitialFixed
                End If

                If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                End If

                If datDateInitial.ToBinary < _DateInitial.ToBinary Then
                    datDateInitial = _DateInitial
                End If

                If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                    datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                End If

                cms.Parameters.AddWithValue("@DateInitial", datDateInitial)
                ' The end is passed as is because the query compares with "<=" here.
                cms.Parameters.AddWithValue("@DateFinal", datDateFinal)

                Try
                    cnn.Open()

                    'Create datareader and execute statement
                    Dim reader As SqlDataReader = cms.ExecuteReader()

                    'Create variable to hold result
                    Do While reader.Read()
                        If Not reader("OperationKind") Is DBNull.Value Then
                            Select Case reader("OperationKind").ToString
                                Case "D"
                                    _Y_ValueDischarging += CDbl(reader("Quantity"))
                                Case "L"
                                    _Y_ValueLoading += CDbl(reader("Quantity"))
                            End Select
                            _CargoUnit = reader("CargoUnit").ToString
                        End If
                    Loop

                    'Dispose streaming variable
                    reader.Close()

                    'Close the connection
                    cnn.Close()
                Catch myerror As Exception
                    XtraMessageBox.Show(myerror.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    cnn.Close()
                End Try

        End Select

        ' Also covers a Nothing subrange, since Nothing equals "" in a Visual Basic string
        ' comparison; the label then becomes one space.
        If _X_Value = "" Then
            _X_Value = " "
        End If

        ' FormatNumber rounds to three decimals and returns text, which is converted back to
        ' Double through the current culture; for example 2.34567 becomes 2.346.
        _Y_ValueDischarging = FormatNumber(_Y_ValueDischarging, 3)
        _Y_ValueLoading = FormatNumber(_Y_ValueLoading, 3)

    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Set after the first Dispose call so that later calls do nothing.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ''' <summary>
    ''' The class holds no connection or other resource beyond the constructor, so disposing only
    ''' records that it ran.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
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
        ' Tells the runtime not to finalize this object, since Dispose has already run.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
