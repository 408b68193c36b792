' Builds the data series for a cargo chart over a date range by splitting the range into labelled
' subranges and creating one clsCargoGraphPoint per label. All the work runs inside the
' constructor. It picks a subrange loader from the Grouping text, and that loader fills
' CargoSubrangesGrouped from non-deleted DRHeaders rows whose DateDREnd falls in the range. It
' then turns each label into a point, or makes a single whole-range point when no labels were
' found. An optional compare mode then reorders the points. Every loader opens and closes its own
' SqlConnection and reports failures in a message box rather than throwing, so construction does
' database I/O and can block on a dialog.
Imports System.Data.SqlClient

Public Class clsCargoGraphSerie
    Implements IDisposable

    Public Property CargoName As String
    Public Property DateInitial As Date
    Public Property DateFinal As Date

    Public Property ConnectionString As String
    Public Property Grouping As String
    Public Property ResultsCompare As String

    ''' <summary>
    ''' Both "fixed" dates are only stored here and passed unchanged to every point the constructor
    ''' creates.
    ''' </summary>
    Private datDateInitialFixed As Date
    Private datDateFinalFixed As Date
    ''' <summary>
    ''' Read only by procRefreshSubrangeMasters, as the set of master names allowed to form spans.
    ''' The constructor replaces this initial list with the caller's reference, so the caller's list
    ''' is shared, not copied.
    ''' </summary>
    Private MastersSelected As New List(Of String)
    Private PortsSelected As New List(Of String)

    ''' <summary>
    ''' Holds the subrange labels as strings, in the order the active loader produced them. Callers
    ''' read it after construction.
    ''' </summary>
    Public CargoSubrangesGrouped As New ArrayList
    ''' <summary>
    ''' Holds the clsCargoGraphPoint objects in display order. The compare modes in the constructor
    ''' may reorder it after it is first filled.
    ''' </summary>
    Public CargoGraphPoints As New ArrayList

    Private isDisposed As Boolean = False

    ''' <summary>
    ''' The order is fixed: fields first, then subranges, then points, then the optional reordering.
    ''' Each step reads the state the previous step left. Grouping and ResultsCompare are matched as
    ''' exact, case-sensitive strings.
    ''' </summary>
    Public Sub New(CargoName As String, DateInitial As Date, DateFinal As Date, DateInitialFixed As Date, DateFinalFixed As Date,
                   ByVal Grouping As String, ByVal MastersCollection As List(Of String), ByVal PortsCollection As List(Of String),
                   ByVal ResultsCompare As String, ByVal ConnectionString As String)

        _CargoName = CargoName
        datDateInitialFixed = DateInitialFixed
        datDateFinalFixed = DateFinalFixed
        ' These are reference assignments, so later changes the caller makes to these lists are
        ' seen here.
        PortsSelected = PortsCollection
        MastersSelected = MastersCollection
        _DateInitial = DateInitial
        _DateFinal = DateFinal
        _Grouping = Grouping
        _ResultsCompare = ResultsCompare
        _ConnectionString = ConnectionString

        Dim counter As Integer
        ' If Grouping matches none of the cases below, the list simply stays empty, and the
        ' constructor then builds the single whole-range point as for "-none-".
        CargoSubrangesGrouped.Clear()

        ' llena la lista de subrangos
        Select Case _Grouping
            Case "-none-"
                CargoSubrangesGrouped.Clear()
            Case "Daily"
                procRefreshSubrangeGroupedDays()
            Case "Monthly"
                procRefreshSubrangeGroupedMonths()
            Case "Quarterly"
                procRefreshSubrangeGroupedQuarters()
            Case "Yearly"
                procRefreshSubrangeGroupedYears()
            ' Both voyage groupings share one loader, which reads Grouping again to choose the
            ' owner or charterer column.
            Case "By owner voyage number"
                procRefreshSubrangeVoyages()
            Case "By charterer voyage number"
                procRefreshSubrangeVoyages()
            Case "By master"
                procRefreshSubrangeMasters()
        End Select


        counter = 0
        CargoGraphPoints.Clear()

        '  Crea punto para rango global
        If CargoSubrangesGrouped.Count = 0 Then
            ' Reached for "-none-", an unknown grouping, an empty connection string, a query error
            ' or a range with no reports. The label is the two short dates joined by " - ", for
            ' example "01/03/2021 - 31/03/2021" under a day-first culture.
            Dim celGraphPoint0 As New clsCargoGraphPoint(_CargoName, _DateInitial, _DateFinal, datDateInitialFixed, datDateFinalFixed, _DateInitial.ToShortDateString + " - " + _DateFinal.ToShortDateString, _Grouping, PortsSelected, _ConnectionString)
            CargoGraphPoints.Add(celGraphPoint0)
        Else
            ' Points keep the label order, so their order is the one set by the SQL ORDER BY, or
            ' by the ArrayList sort for voyages.
            For counter = 0 To CargoSubrangesGrouped.Count - 1
                Dim celGraphPoint As New clsCargoGraphPoint(_CargoName, _DateInitial, _DateFinal, datDateInitialFixed, datDateFinalFixed, CargoSubrangesGrouped(counter).ToString, _Grouping, PortsSelected, _ConnectionString)
                CargoGraphPoints.Add(celGraphPoint)
            Next
        End If

        ' Each compare mode only applies when Grouping matches it. Otherwise, or for an unknown
        ' value, the points keep their label order.
        Select Case _ResultsCompare
            Case "-none-"
                Exit Sub
            Case "Month to Month"
                ' Exits the constructor and leaves the chronological order, because the month key
                ' below assumes the "yyyy_m" X_Value shape.
                If _Grouping <> "Monthly" Then Exit Sub
                Dim counter2 As Integer = 0
                Dim celSortedList As New SortedList(Of String, clsCargoGraphPoint)
                For counter2 = 0 To CargoGraphPoints.Count - 1
                    Dim celGraphPoint As New clsCargoGraphPoint
                    celGraphPoint = TryCast(CargoGraphPoints(counter2), clsCargoGraphPoint)
                    ' The key puts the text after the fifth character first and the four-character
                    ' year last, for example "3" and "2021" from "2021_3". The sorted list
                    ' therefore groups the same month of different years together. SortedList.Add
                    ' throws on a duplicate key, and nothing here catches that exception.
                    celSortedList.Add(NumExtender(celGraphPoint.X_Value.Substring(5, celGraphPoint.X_Value.Length - 5), 2) + "-" + celGraphPoint.X_Value.Substring(0, 4), celGraphPoint)
                Next
                ' Rebuilds the points from the SortedList in ascending key order.
                CargoGraphPoints.Clear()
                For counter2 = 0 To celSortedList.Count - 1
                    CargoGraphPoints.Add(celSortedList.ElementAt(counter2).Value)
                Next
            Case "Quarter to Quarter"
                If _Grouping <> "Quarterly" Then Exit Sub
                Dim counter2 As Integer = 0
                Dim celSortedList As New SortedList(Of String, clsCargoGraphPoint)
                For counter2 = 0 To CargoGraphPoints.Count - 1
                    Dim celGraphPoint As New clsCargoGraphPoint
                    celGraphPoint = TryCast(CargoGraphPoints(counter2), clsCargoGraphPoint)
                    ' Same reordering as Month to Month, but the part after the year is the
                    ' quarter suffix, such as "IV" from "2021_IV".
                    celSortedList.Add(NumCompleter(celGraphPoint.X_Value.Substring(5, celGraphPoint.X_Value.Length - 5), 3) + "-" + celGraphPoint.X_Value.Substring(0, 4), celGraphPoint)
                Next
                CargoGraphPoints.Clear()
                For counter2 = 0 To celSortedList.Count - 1
                    CargoGraphPoints.Add(celSortedList.ElementAt(counter2).Value)
                Next
            Case "Year to Year"
                If _Grouping <> "Yearly" Then Exit Sub
                Dim counter2 As Integer = 0
                Dim celSortedList As New SortedList(Of String, clsCargoGraphPoint)
                For counter2 = 0 To CargoGraphPoints.Count - 1
                    Dim celGraphPoint As New clsCargoGraphPoint
                    celGraphPoint = TryCast(CargoGraphPoints(counter2), clsCargoGraphPoint)
                    ' The key is the first four characters alone, so two points whose X_Value
                    ' starts with the same year would make Add throw.
                    celSortedList.Add(celGraphPoint.X_Value.Substring(0, 4), celGraphPoint)
                Next
                CargoGraphPoints.Clear()
                For counter2 = 0 To celSortedList.Count - 1
                    CargoGraphPoints.Add(celSortedList.ElementAt(counter2).Value)
                Next
        End Select


    End Sub

    Private Sub procRefreshSubrangeGroupedDays()
        CargoSubrangesGrouped.Clear()
        ' With no connection string the list stays empty, which later yields the single
        ' whole-range point.
        If _ConnectionString = "" Then Exit Sub

        Dim conecta As New SqlConnection(_ConnectionString)
        ' The lower bound is the start of the initial day and the upper bound is the full
        ' DateFinal value, so BETWEEN includes both ends.
        Dim adoquery As String = "SELECT DISTINCT DateDREnd FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY DateDREnd ASC"
        Dim comando As New SqlCommand(adoquery, conecta)
        ' Moves the start back to midnight of the same day, so reports ending earlier that day are
        ' included. For example, 14:35:20 becomes 00:00:00.
        comando.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
        comando.Parameters.AddWithValue("@EndDate", _DateFinal)

        Try
            conecta.Open()

            Dim registro As SqlDataReader
            registro = comando.ExecuteReader()

            While registro.Read
                If registro("DateDREnd") IsNot DBNull.Value Then

                    ' The label is the date only, in the current culture's short date format.
                    CargoSubrangesGrouped.Add(CDate(registro("DateDREnd")).ToShortDateString)

                End If
            End While
            registro.Close()
        Catch ex As Exception
            ' The error is shown to the user and swallowed. Any labels added before the failure
            ' stay in the list.
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Runs whether or not the query failed, because the Catch does not leave the method.
        conecta.Close()
    End Sub

    Private Sub procRefreshSubrangeGroupedMonths()
        CargoSubrangesGrouped.Clear()
        If _ConnectionString = "" Then Exit Sub

        Dim conecta As New SqlConnection(_ConnectionString)
        ' Rows are ordered by year, then by month within each year.
        Dim adoquery As String = "SELECT DISTINCT DATEPART(yyyy, DateDREnd) as exYear, DATEPART(m, DateDREnd) as exMonth  FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY exYear ASC, exMonth ASC"
        Dim comando As New SqlCommand(adoquery, conecta)
        comando.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
        comando.Parameters.AddWithValue("@EndDate", _DateFinal)

        Try
            conecta.Open()

            Dim registro As SqlDataReader
            registro = comando.ExecuteReader()

            While registro.Read

                If registro("exYear") IsNot DBNull.Value AndAlso registro("exMonth") IsNot DBNull.Value Then
                    ' DATEPART returns plain integers, so labels look like "2021_3" or "2021_12",
                    ' with no zero padding on the month.
                    CargoSubrangesGrouped.Add(registro("exYear").ToString + "_" + registro("exMonth").ToString)
                End If
            End While
            registro.Close()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        conecta.Close()
    End Sub

    Private Sub procRefreshSubrangeGroupedQuarters()
        CargoSubrangesGrouped.Clear()
        If _ConnectionString = "" Then Exit Sub

        Dim conecta As New SqlConnection(_ConnectionString)
        Dim adoquery As String = "SELECT DISTINCT DATEPART(yyyy, DateDREnd) as exYear, DATEPART(q, DateDREnd) as exQuarter  FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY exYear ASC, exQuarter ASC"
        Dim comando As New SqlCommand(adoquery, conecta)
        comando.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
        comando.Parameters.AddWithValue("@EndDate", _DateFinal)

        Try
            conecta.Open()

            Dim registro As SqlDataReader
            registro = comando.ExecuteReader()

            While registro.Read

                If registro("exYear") IsNot DBNull.Value AndAlso registro("exQuarter") IsNot DBNull.Value Then
                    ' Quarter numbers 1 to 4 become Roman suffixes, for example quarter 3 of 2021
                    ' gives "2021_III".
                    Select Case CType(registro("exQuarter"), Integer)
                        Case 1
                            CargoSubrangesGrouped.Add(registro("exYear").ToString + "_I")
                        Case 2
                            CargoSubrangesGrouped.Add(registro("exYear").ToString + "_II")
                        Case 3
                            CargoSubrangesGrouped.Add(registro("exYear").ToString + "_III")
                        Case 4
                            CargoSubrangesGrouped.Add(registro("exYear").ToString + "_IV")
                    End Select

                End If
            End While
            registro.Close()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        conecta.Close()

    End Sub

    Private Sub procRefreshSubrangeGroupedYears()
        CargoSubrangesGrouped.Clear()
        If _ConnectionString = "" Then Exit Sub

        Dim conecta As New SqlConnection(_ConnectionString)
        Dim adoquery As String = "SELECT DISTINCT DATEPART(yyyy, DateDREnd) as exYear FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY exYear ASC"
        Dim comando As New SqlCommand(adoquery, conecta)
        comando.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
        comando.Parameters.AddWithValue("@EndDate", _DateFinal)

        Try
            conecta.Open()

            Dim registro As SqlDataReader
            registro = comando.ExecuteReader()

            While registro.Read

                If registro("exYear") IsNot DBNull.Value Then
                    ' Every year label carries the fixed suffix "_1-12", for example "2021_1-12".
                    CargoSubrangesGrouped.Add(registro("exYear").ToString + "_1-12")
                End If
            End While
            registro.Close()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        conecta.Close()
    End Sub

    Private Sub procRefreshSubrangeVoyages()
        CargoSubrangesGrouped.Clear()
        If _ConnectionString = "" Then Exit Sub

        Dim conecta As New SqlConnection(_ConnectionString)
        ' Neither query has an ORDER BY, so the order comes only from the Sort calls below.
        Dim adoquery As String = "SELECT DISTINCT OwnerVoyageNumber FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False'"
        Dim adoquery2 As String = "SELECT DISTINCT ChartererVoyageNumber FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False'"

        Dim comando As New SqlCommand(adoquery, conecta)
        ' Unlike the other loaders, the start bound here keeps DateInitial's time of day instead
        ' of moving it to midnight.
        comando.Parameters.AddWithValue("@BeginDate", _DateInitial)
        comando.Parameters.AddWithValue("@EndDate", _DateFinal)
        Dim comando2 As New SqlCommand(adoquery2, conecta)
        comando2.Parameters.AddWithValue("@BeginDate", _DateInitial)
        comando2.Parameters.AddWithValue("@EndDate", _DateFinal)

        ' Uses the Grouping property, which holds the same value as _Grouping. Any other text
        ' leaves the list empty.
        Select Case Grouping
            Case "By owner voyage number"
                Try
                    conecta.Open()

                    Dim registro As SqlDataReader
                    registro = comando.ExecuteReader()

                    While registro.Read
                        If registro("OwnerVoyageNumber") IsNot DBNull.Value Then
                            CargoSubrangesGrouped.Add(registro("OwnerVoyageNumber").ToString)
                        End If
                    End While
                    registro.Close()

                    ' ArrayList.Sort compares the numbers as strings, so "10" comes before "9".
                    CargoSubrangesGrouped.Sort()

                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case "By charterer voyage number"
                Try
                    conecta.Open()

                    Dim registro As SqlDataReader
                    registro = comando2.ExecuteReader()

                    While registro.Read
                        If registro("ChartererVoyageNumber") IsNot DBNull.Value Then
                            CargoSubrangesGrouped.Add(registro("ChartererVoyageNumber").ToString)
                        End If
                    End While
                    registro.Close()

                    CargoSubrangesGrouped.Sort()

                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select

        ' Closing here also covers the case where neither Select branch opened the connection.
        conecta.Close()
    End Sub

    Private Sub procRefreshSubrangeMasters()
        ' Tracks one open span of consecutive reports by a single selected master. Mastah holds
        ' its name ("" when no span is open), saBeginDate and saEndDate hold its bounds, and
        ' contador counts the reports it contains.
        Dim mithingA As String = ""
        Dim Mastah As String = ""
        Dim saBeginDate As Date, saEndDate As Date
        Dim contador As Integer = 0
        Dim esta As Boolean = False
        Dim igual As Integer = 0

        CargoSubrangesGrouped.Clear()
        If _ConnectionString = "" Then Exit Sub

        Dim conecta As New SqlConnection(_ConnectionString)
        ' Rows come in DateDREnd order and are not filtered by master, so runs of consecutive
        ' reports by the same master form the spans.
        Dim adoquery As String = "SELECT MasterName, DateDRBegin, DateDREnd, HourFrom, HourTo FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY DateDREnd ASC"
        Dim comando As New SqlCommand(adoquery, conecta)
        comando.Parameters.AddWithValue("@BeginDate", _DateInitial.Date)
        comando.Parameters.AddWithValue("@EndDate", _DateFinal)

        Try
            conecta.Open()

            Dim registro As SqlDataReader
            registro = comando.ExecuteReader()

            While registro.Read
                ' A row with a null master name is skipped entirely. It neither extends nor closes
                ' the open span.
                If registro("MasterName") IsNot DBNull.Value Then
                    'Determina si capitán está en la lista
                    esta = False
                    ' Scans the selected masters for this row's name. A match sets esta and counts
                    ' the row toward the span.
                    For igual = 0 To MastersSelected.Count - 1
                        If MastersSelected.ElementAt(igual).ToString = registro("MasterName").ToString Then
                            esta = True
                            contador = contador + 1
                            'determina si capitán anterior es igual al actual
                            If Mastah <> registro("MasterName").ToString Then

                                ' A count of 1 means no span was open before this row, so this row
                                ' starts the first one.
                                If contador = 1 Then
                                    'capitán nuevo, encuentra fechas de inicio y final, reinicia contador y pasa a que compare el siguiente
                                    Mastah = registro("MasterName").ToString
                                    saBeginDate = CType(registro("DateDRBegin"), Date)
                                    ' HourFrom is read as text, with the hours in its first two
                                    ' characters and the minutes in characters 4 and 5. For
                                    ' example, "14:30" adds 14 hours and 30 minutes to
                                    ' DateDRBegin.
                                    saBeginDate = saBeginDate.AddHours(CType(registro("HourFrom").ToString.Substring(0, 2), Integer))
                                    saBeginDate = saBeginDate.AddMinutes(CType(registro("HourFrom").ToString.Substring(3, 2), Integer))
                                    saEndDate = CType(registro("DateDREnd"), Date)
                                    saEndDate = saEndDate.AddHours(CType(registro("HourTo").ToString.Substring(0, 2), Integer))
                                    saEndDate = saEndDate.AddMinutes(CType(registro("HourTo").ToString.Substring(3, 2), Integer))
                                Else
                                    'construir y sumar capitán
                                    mithingA = Mastah + vbLf + saBeginDate.ToShortDateString + " " + saBeginDate.ToShortTimeString + vbLf + saEndDate.ToShortDateString + " " + saEndDate.ToShortTimeString
                                    ' The label has three lines separated by line feeds: the
                                    ' master name, the start date and time, and the end date and
                                    ' time, each in the current culture's short format.
                                    Try
                                        CargoSubrangesGrouped.Add(mithingA)
                                    Catch ex As Exception
                                        ' Just a mather, value is already there
                                    End Try
                                    ' contador is set to 1 here because a new span has just
                                    ' started.
                                    contador = 1
                                    'capitán nuevo, encuentra fechas de inicio y final, reinicia contador y pasa a que compare el siguiente
                                    Mastah = registro("MasterName").ToString
                                    saBeginDate = CType(registro("DateDRBegin"), Date)
                                    saBeginDate = saBeginDate.AddHours(CType(registro("HourFrom").ToString.Substring(0, 2), Integer))
                                    saBeginDate = saBeginDate.AddMinutes(CType(registro("HourFrom").ToString.Substring(3, 2), Integer))
                                    saEndDate = CType(registro("DateDREnd"), Date)
                                    saEndDate = saEndDate.AddHours(CType(registro("HourTo").ToString.Substring(0, 2), Integer))
                                    saEndDate = saEndDate.AddMinutes(CType(registro("HourTo").ToString.Substring(3, 2), Integer))
                                End If
                            Else
                                'sumar a capitán, buscar fecha final y reiniciar contador
                                saEndDate = CType(registro("DateDREnd"), Date)
                                ' The same master continues the span, so only the end moves to
                                ' this later report. The start stays at the span's first report.
                                saEndDate = saEndDate.AddHours(CType(registro("HourTo").ToString.Substring(0, 2), Integer))
                                saEndDate = saEndDate.AddMinutes(CType(registro("HourTo").ToString.Substring(3, 2), Integer))
                            End If
                        End If
                    Next
                    ' A report by a master who is not selected closes any open span. For example,
                    ' the sequence A, A, B, A with only A selected produces two A spans: the first
                    ' two reports, then the fourth on its own.
                    If esta = False Then
                        If Mastah <> "" And contador <> 0 Then
                            'construir y sumar capitán
                            mithingA = Mastah + vbLf + saBeginDate.ToShortDateString + " " + saBeginDate.ToShortTimeString + vbLf + saEndDate.ToShortDateString + " " + saEndDate.ToShortTimeString
                            Try
                                CargoSubrangesGrouped.Add(mithingA)
                            Catch ex As Exception
                                ' Just a mather, value is already there
                            End Try
                            Mastah = ""
                            contador = 0
                        Else
                            Mastah = ""
                            contador = 0
                        End If
                    End If
                End If
            End While

            'Recgistro agregado despues, capitán leido en ESTA vuelta no asumado en la lista
            If Mastah <> "" Then
                'construir y sumar capitán
                mithingA = Mastah + vbLf + saBeginDate.ToShortDateString + " " + saBeginDate.ToShortTimeString + vbLf + saEndDate.ToShortDateString + " " + saEndDate.ToShortTimeString
                ' Rows have run out while a span is still open, so it is emitted here. Without
                ' this step the last master's span would be lost.
                Try
                    If mithingA <> vbLf & "0001-01-01 00:00" & vbLf & "0001-01-01 00:00" Then CargoSubrangesGrouped.Add(mithingA)
                Catch ex As Exception
                    ' Just a mather, value is already there
                End Try
            End If

            ' The reader is only closed on success. On an exception the method moves straight to
            ' the Catch.
            registro.Close()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        conecta.Close()
    End Sub


#Region "IDisposable Support"
    ' Este código se agrega para implementar correctamente el modelo descartable
    Protected Overridable Sub Dispose(disposing As Boolean) 'Esta Rutina hace el trabajo respectivo para liberar memoria
        ' The class holds no unmanaged resources or open connections between calls, so disposing
        ' only sets the flag.
        If Not isDisposed Then

        End If
        isDisposed = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose 'Esta es la instrucción "Publica" para desechar la memoria utilizada por el Objeto instanciado
        ' Este código no debe modificarse. Coloque el código de limpieza en el reemplazo anterior de Dispose(disposing As Boolean).
        Dispose(True)
        ' No finalizer is declared here, so this call only matters for a derived class that adds
        ' one.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
