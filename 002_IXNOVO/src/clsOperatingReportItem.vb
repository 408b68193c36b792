' Builds a per-cargo summary of quantities handled at one port for one operation kind, reading the
' DRCargoOperation table through one shared SqlConnection, and does all of this inside the
' constructor. The constructor picks a filter mode: a date window when all six number bounds are
' empty; otherwise each complete From/To pair (DR number, owner voyage number, charterer voyage
' number) runs in turn and the results are merged. Every mode takes the same three steps in order.
' It collects distinct cargo names into CargosCollection, then stores the earliest and latest
' matching OperationDate in DateFrom and DateTo, then sums Quantity per cargo. Failures inside the
' query blocks are shown in an XtraMessageBox and not rethrown, so later queries still run and
' callers see only what was loaded.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class clsOperatingReportItem
    Implements IDisposable

    ''' <summary>
    ''' Bounds used in the date-mode queries; DateFinal may already be one day past the value the
    ''' caller passed, depending on UseHoursMinutes in the constructor.
    ''' </summary>
    Public Property DateInitial As Date
    Public Property DateFinal As Date


    ''' <summary>
    ''' Earliest and latest OperationDate among matching rows; they start as the caller's unadjusted
    ''' dates and are replaced only when the database returns a non-null MIN or MAX.
    ''' </summary>
    Public Property DateFrom As Date
    Public Property DateTo As Date

    ''' <summary>
    ''' Matched against OperationKind in the quantity queries only; the distinct-cargo and date
    ''' queries ignore it, so a cargo handled solely in other operation kinds still appears with
    ''' quantity 0 and an empty unit.
    ''' </summary>
    Public Property Operation As String
    ''' <summary>
    ''' Matched against OperationPlace in every query, so a name with no rows yields an empty
    ''' collection rather than an error.
    ''' </summary>
    Public Property PortName As String
    ''' <summary>
    ''' Range bounds act only as pairs: a branch runs only when both ends of its pair are non-empty,
    ''' and one filled end alone is ignored.
    ''' </summary>
    Public Property DRNumberFrom As String
    Public Property DRNumberTo As String
    Public Property OwnerVNFrom As String
    Public Property OwnerVNTo As String
    Public Property ChartererVNFrom As String
    Public Property ChartererVNTo As String
    ''' <summary>
    ''' An empty value, or Nothing, which VB string comparison treats as empty, skips all loading.
    ''' </summary>
    Public Property ConnectionString As String

    ''' <summary>
    ''' Keyed by cargo name; the SortedList keeps keys in sorted order, which is the order the
    ''' quantity loops visit by index. Each value starts as quantity 0 with an empty unit and is
    ''' then updated in place.
    ''' </summary>
    Public CargosCollection As New SortedList(Of String, clsDRCargoUnitQuantity)

    ''' <summary>
    ''' No other member queries the database, so creating the object is what fills CargosCollection,
    ''' DateFrom and DateTo.
    ''' </summary>
    Public Sub New(PortName As String, Operation As String, DateInitial As Date, DateFinal As Date, DRNumberFrom As String, DRNumberTo As String, OVNumberFrom As String, OVNumberTo As String, CVNumberFrom As String, CVNumberTo As String, UseHoursMinutes As Boolean, VesselsConnectionString As String)

        ' Stored before the check below, which decides whether anything is loaded at all.
        ConnectionString = VesselsConnectionString

        ' These assign the backing fields that VB generates for the auto-properties, which has the
        ' same effect as setting the properties.
        _Operation = Operation
        _PortName = PortName

        'If Date has hours and minutes, DateFinal is used as given. If it has only date, DateFinal becomes the start of the next day.
        Select Case UseHoursMinutes
            Case True
                Me.DateInitial = DateInitial
                Me.DateFinal = DateFinal
            Case Else
                Me.DateInitial = DateInitial
                ' Example: a DateFinal of midnight on day D becomes midnight on day D+1, so rows
                ' at any time on day D fall inside the inclusive BETWEEN; a row stamped exactly at
                ' midnight on D+1 is also included.
                Me.DateFinal = (DateFinal).AddDays(1)
        End Select

        ' These take the parameters, not the adjusted Me.DateFinal, so DateTo keeps the caller's
        ' value without the added day until a MAX query replaces it.
        Me.DateFrom = DateInitial
        Me.DateTo = DateFinal

        _DRNumberFrom = DRNumberFrom
        _DRNumberTo = DRNumberTo
        _OwnerVNFrom = OVNumberFrom
        _OwnerVNTo = OVNumberTo
        _ChartererVNFrom = CVNumberFrom
        _ChartererVNTo = CVNumberTo

        'Clear Cargos Collection before each loading procedure 
        CargosCollection.Clear()
        ' With no connection string the collection stays empty, and DateFrom and DateTo keep the
        ' caller's dates.
        If Me.ConnectionString <> "" Then

            Dim myConnectionString As String = Me.ConnectionString
            ' One connection serves every query below. Each block opens it, runs one reader and
            ' closes it again, in the Catch as well, so the next block's Open does not meet an
            ' already open connection.
            Dim SQLConnect As SqlConnection = New SqlConnection(myConnectionString)

            ' Date mode applies only when all six bounds are empty, and it ends with Exit Sub. If
            ' some bounds are set but no pair is complete, none of the branches below match and
            ' nothing is loaded.
            If Me.DRNumberFrom = "" And Me.DRNumberTo = "" And Me.OwnerVNFrom = "" And Me.OwnerVNTo = "" And Me.ChartererVNFrom = "" And Me.ChartererVNTo = "" Then

                'Get All the Different Cargos Operated in the desired time period
                Dim Sql As String = "SELECT DISTINCT CargoName FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND OperationDate BETWEEN @DateInitial AND @DateFinal"

                ' Parameters are matched by name, so the order they are added in does not matter.
                Dim SQLCommand As SqlCommand = New SqlCommand(Sql, SQLConnect)

                SQLCommand.Parameters.AddWithValue("@DateFinal", Me.DateFinal)
                SQLCommand.Parameters.AddWithValue("@DateInitial", Me.DateInitial)
                SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                Try

                    SQLConnect.Open()

                    Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                    While RecordSet.Read
                        ' Add throws on a duplicate key; DISTINCT keeps names unique and the
                        ' collection is still empty here. A NULL CargoName becomes the
                        ' empty-string key through ToString.
                        Me.CargosCollection.Add(RecordSet("CargoName").ToString, New clsDRCargoUnitQuantity(0, ""))
                    End While

                    ' The reader is closed before the connection so the connection can be reopened
                    ' for the next command.
                    RecordSet.Close()
                    SQLConnect.Close()

                Catch ex As Exception
                    ' Names added before a failure stay in the collection, and the queries that
                    ' follow still run.
                    SQLConnect.Close()
                    ' The error is shown to the user and swallowed; the caller sees only the
                    ' contents of CargosCollection and the dates.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try

                'Initialize variables (DateFrom)
                Sql = "SELECT MIN(OperationDate) AS MinOperationDate FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND OperationDate BETWEEN @DateInitial AND @DateFinal"

                ' A new command is built for each query because each needs its own parameter set;
                ' all of them share SQLConnect.
                SQLCommand = New SqlCommand(Sql, SQLConnect)

                SQLCommand.Parameters.AddWithValue("@DateFinal", Me.DateFinal)
                SQLCommand.Parameters.AddWithValue("@DateInitial", Me.DateInitial)
                SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                Try
                    SQLConnect.Open()

                    Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                    If RecordSet.Read Then
                        ' MIN over no matching rows still returns one row holding NULL, so this
                        ' check keeps the caller's DateInitial as DateFrom in that case.
                        If RecordSet("MinOperationDate") IsNot DBNull.Value Then
                            Me.DateFrom = RecordSet("MinOperationDate")
                        End If
                    End If
                    RecordSet.Close()
                    SQLConnect.Close()

                Catch ex As Exception
                    SQLConnect.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try

                ' Mirrors the MIN query with the same filter and parameters.
                Sql = "SELECT MAX(OperationDate) AS MaxOperationDate FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND OperationDate BETWEEN @DateInitial AND @DateFinal"

                SQLCommand = New SqlCommand(Sql, SQLConnect)

                SQLCommand.Parameters.AddWithValue("@DateFinal", Me.DateFinal)
                SQLCommand.Parameters.AddWithValue("@DateInitial", Me.DateInitial)
                SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                Try

                    SQLConnect.Open()

                    Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                    If RecordSet.Read Then
                        If RecordSet("MaxOperationDate") IsNot DBNull.Value Then
                            ' Same rule as for DateFrom: with no matching rows DateTo keeps the
                            ' caller's unadjusted DateFinal.
                            Me.DateTo = RecordSet("MaxOperationDate")
                        End If
                    End If
                    RecordSet.Close()
                    SQLConnect.Close()

                Catch ex As Exception
                    SQLConnect.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try

                ' The upper bound is evaluated once; the loop changes only values, never keys, so
                ' Count and the index order stay stable while it runs.
                For i = 0 To CargosCollection.Count - 1

                    'Get Total Quantity Operated
                    Sql = "SELECT SUM(Quantity) AS OperatedQuantity, CargoUnit FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND CargoName=@CargoName AND OperationKind=@OperationKind AND OperationDate BETWEEN @DateInitial AND @DateFinal GROUP BY CargoUnit"

                    ' One query per cargo, so the number of round trips grows with the number of
                    ' distinct cargos found.
                    SQLCommand = New SqlCommand(Sql, SQLConnect)

                    SQLCommand.Parameters.AddWithValue("@DateFinal", Me.DateFinal)
                    SQLCommand.Parameters.AddWithValue("@DateInitial", Me.DateInitial)
                    SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                    SQLCommand.Parameters.AddWithValue("@OperationKind", Me.Operation)
                    ' ElementAt(i) gives the i-th key in sorted order. It is an enumerable
                    ' extension, so it walks the list from the start on each call.
                    SQLCommand.Parameters.AddWithValue("@CargoName", Me.CargosCollection.ElementAt(i).Key)

                    Try
                        SQLConnect.Open()
                        Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                        While RecordSet.Read
                            ' GROUP BY CargoUnit returns one row per unit, and each row overwrites
                            ' the same entry. If a cargo was recorded in two units, say 100 in one
                            ' and 40 in another, only the last row read remains. If no row matches
                            ' the operation kind, the entry keeps 0 and an empty unit.
                            Me.CargosCollection.Item(Me.CargosCollection.ElementAt(i).Key).Quantity = RecordSet("OperatedQuantity")
                            Me.CargosCollection.Item(Me.CargosCollection.ElementAt(i).Key).Unit = RecordSet("CargoUnit").ToString
                        End While
                        RecordSet.Close()
                        SQLConnect.Close()

                    Catch ex As Exception
                        SQLConnect.Close()
                        XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                    End Try
                Next

                ' Stops here so the date-mode results are never mixed with a number-range branch.
                Exit Sub
            End If

            ' The three number-range branches are separate Ifs, not ElseIf, so any combination of
            ' complete pairs runs in sequence, each adding to the same collection. This branch
            ' ignores the dates; cargos and dates come only from the DR number range and the port.
            If Me.DRNumberFrom <> "" And Me.DRNumberTo <> "" Then

                Dim Sql As String = "SELECT DISTINCT CargoName FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND DRNumber>=@DRNumberFrom AND DRNumber<=@DRNumberTo"

                Dim SQLCommand As SqlCommand = New SqlCommand(Sql, SQLConnect)

                SQLCommand.Parameters.AddWithValue("@DRNumberFrom", Me.DRNumberFrom)
                ' Bounds are sent as strings through AddWithValue; how the >= and <= comparisons
                ' order them depends on the DRNumber column type.
                SQLCommand.Parameters.AddWithValue("@DRNumberTo", Me.DRNumberTo)
                SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                Try

                    SQLConnect.Open()

                    Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                    While RecordSet.Read
                        ' Plain Add is enough because this is the first branch to fill the
                        ' collection, and DISTINCT rules out duplicates.
                        Me.CargosCollection.Add(RecordSet("CargoName").ToString, New clsDRCargoUnitQuantity(0, ""))
                    End While

                    RecordSet.Close()
                    SQLConnect.Close()

                Catch ex As Exception
                    SQLConnect.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try

                'Initialize variables (DateFrom)
                Sql = "SELECT MIN(OperationDate) AS MinOperationDate FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND DRNumber>=@DRNumberFrom AND DRNumber<=@DRNumberTo"

                SQLCommand = New SqlCommand(Sql, SQLConnect)

                SQLCommand.Parameters.AddWithValue("@DRNumberFrom", Me.DRNumberFrom)
                SQLCommand.Parameters.AddWithValue("@DRNumberTo", Me.DRNumberTo)
                SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                Try
                    SQLConnect.Open()

                    Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                    If RecordSet.Read Then
                        If RecordSet("MinOperationDate") IsNot DBNull.Value Then
                            ' Each branch that finds rows replaces DateFrom and DateTo. When
                            ' several pairs are given, the last branch with matches sets the
                            ' reported range, not the union of all branches.
                            Me.DateFrom = RecordSet("MinOperationDate")
                        End If
                    End If
                    RecordSet.Close()
                    SQLConnect.Close()

                Catch ex As Exception
                    SQLConnect.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try

                Sql = "SELECT MAX(OperationDate) AS MaxOperationDate FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND DRNumber>=@DRNumberFrom AND DRNumber<=@DRNumberTo"

                SQLCommand = New SqlCommand(Sql, SQLConnect)

                SQLCommand.Parameters.AddWithValue("@DRNumberFrom", Me.DRNumberFrom)
                SQLCommand.Parameters.AddWithValue("@DRNumberTo", Me.DRNumberTo)
                SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                Try

                    SQLConnect.Open()

                    Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                    If RecordSet.Read Then
                        If RecordSet("MaxOperationDate") IsNot DBNull.Value Then
                            Me.DateTo = RecordSet("MaxOperationDate")
                        End If
                    End If
                    RecordSet.Close()
                    SQLConnect.Close()

                Catch ex As Exception
                    SQLConnect.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try

                ' Recomputes every cargo in the collection under the DR filter only.
                For i = 0 To CargosCollection.Count - 1

                    'Get Total Quantity Operated
                    Sql = "SELECT SUM(Quantity) AS OperatedQuantity, CargoUnit FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND CargoName=@CargoName AND OperationKind=@OperationKind AND DRNumber>=@DRNumberFrom AND DRNumber<=@DRNumberTo GROUP BY CargoUnit"

                    SQLCommand = New SqlCommand(Sql, SQLConnect)

                    SQLCommand.Parameters.AddWithValue("@DRNumberFrom", Me.DRNumberFrom)
                    SQLCommand.Parameters.AddWithValue("@DRNumberTo", Me.DRNumberTo)
                    SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                    SQLCommand.Parameters.AddWithValue("@OperationKind", Me.Operation)
                    SQLCommand.Parameters.AddWithValue("@CargoName", Me.CargosCollection.ElementAt(i).Key)

                    Try
                        SQLConnect.Open()
                        Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                        While RecordSet.Read
                            Me.CargosCollection.Item(Me.CargosCollection.ElementAt(i).Key).Quantity = RecordSet("OperatedQuantity")
                            Me.CargosCollection.Item(Me.CargosCollection.ElementAt(i).Key).Unit = RecordSet("CargoUnit").ToString
                        End While
                        RecordSet.Close()
                        SQLConnect.Close()

                    Catch ex As Exception
                        SQLConnect.Close()
                        XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                    End Try
                Next

            End If

            ' Runs after the DR branch when both pairs are given; the cargo list then becomes the
            ' union of both ranges.
            If Me.OwnerVNFrom <> "" And Me.OwnerVNTo <> "" Then

                Dim Sql As String = "SELECT DISTINCT CargoName FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND OwnerVoyageNumber>=@OwnerVNFrom AND OwnerVoyageNumber<=@OwnerVNTo"

                Dim SQLCommand As SqlCommand = New SqlCommand(Sql, SQLConnect)

                SQLCommand.Parameters.AddWithValue("@OwnerVNFrom", Me.OwnerVNFrom)
                SQLCommand.Parameters.AddWithValue("@OwnerVNTo", Me.OwnerVNTo)
                SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                Try

                    SQLConnect.Open()

                    Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                    While RecordSet.Read
                        ' ContainsKey is required because the DR branch may already have added the
                        ' same name. A duplicate Add would throw, land in the Catch and stop
                        ' reading the remaining names.
                        If Not Me.CargosCollection.ContainsKey(RecordSet("CargoName").ToString) Then
                            Me.CargosCollection.Add(RecordSet("CargoName").ToString, New clsDRCargoUnitQuantity(0, ""))
                        End If
                    End While

                    RecordSet.Close()
                    SQLConnect.Close()
                Catch ex As Exception
                    SQLConnect.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try

                'Initialize variables (DateFrom)
                Sql = "SELECT MIN(OperationDate) AS MinOperationDate FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND OwnerVoyageNumber>=@OwnerVNFrom AND OwnerVoyageNumber<=@OwnerVNTo"

                SQLCommand = New SqlCommand(Sql, SQLConnect)

                SQLCommand.Parameters.AddWithValue("@OwnerVNFrom", Me.OwnerVNFrom)
                SQLCommand.Parameters.AddWithValue("@OwnerVNTo", Me.OwnerVNTo)
                SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                Try
                    SQLConnect.Open()

                    Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                    If RecordSet.Read Then
                        If RecordSet("MinOperationDate") IsNot DBNull.Value Then
                            ' Overwrites any DateFrom set by the DR branch whenever this range has
                            ' matches.
                            Me.DateFrom = RecordSet("MinOperationDate")
                        End If
                    End If
                    RecordSet.Close()
                    SQLConnect.Close()

                Catch ex As Exception
                    SQLConnect.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try

                Sql = "SELECT MAX(OperationDate) AS MaxOperationDate FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND OwnerVoyageNumber>=@OwnerVNFrom AND OwnerVoyageNumber<=@OwnerVNTo"

                SQLCommand = New SqlCommand(Sql, SQLConnect)

                SQLCommand.Parameters.AddWithValue("@OwnerVNFrom", Me.OwnerVNFrom)
                SQLCommand.Parameters.AddWithValue("@OwnerVNTo", Me.OwnerVNTo)
                SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                Try

                    SQLConnect.Open()

                    Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                    If RecordSet.Read Then
                        If RecordSet("MaxOperationDate") IsNot DBNull.Value Then
                            Me.DateTo = RecordSet("MaxOperationDate")
                        End If
                    End If
                    RecordSet.Close()
                    SQLConnect.Close()

                Catch ex As Exception
                    SQLConnect.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try

                ' Recomputes all cargos, including ones found only by the DR branch, under the
                ' owner voyage filter. A cargo with matching rows here gets this branch's sum, and
                ' one without keeps its earlier value. Example: a cargo summing 500 over the DR
                ' range and 200 over the owner range ends at 200.
                For i = 0 To CargosCollection.Count - 1

                    'Get Total Quantity Operated
                    Sql = "SELECT SUM(Quantity) AS OperatedQuantity, CargoUnit FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND CargoName=@CargoName AND OperationKind=@OperationKind AND OwnerVoyageNumber>=@OwnerVNFrom AND OwnerVoyageNumber<=@OwnerVNTo GROUP BY CargoUnit"

                    SQLCommand = New SqlCommand(Sql, SQLConnect)

                    SQLCommand.Parameters.AddWithValue("@OwnerVNFrom", Me.OwnerVNFrom)
                    SQLCommand.Parameters.AddWithValue("@OwnerVNTo", Me.OwnerVNTo)
                    SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                    SQLCommand.Parameters.AddWithValue("@OperationKind", Me.Operation)
                    SQLCommand.Parameters.AddWithValue("@CargoName", Me.CargosCollection.ElementAt(i).Key)

                    Try
                        SQLConnect.Open()
                        Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                        While RecordSet.Read
                            Me.CargosCollection.Item(Me.CargosCollection.ElementAt(i).Key).Quantity = RecordSet("OperatedQuantity")
                            Me.CargosCollection.Item(Me.CargosCollection.ElementAt(i).Key).Unit = RecordSet("CargoUnit").ToString
                        End While
                        RecordSet.Close()
                        SQLConnect.Close()

                    Catch ex As Exception
                        SQLConnect.Close()
                        XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                    End Try
                Next
            End If

            ' Last branch; it merges with whatever the DR and owner branches added, using the same
            ' ContainsKey guard.
            If Me.ChartererVNFrom <> "" And Me.ChartererVNTo <> "" Then

                Dim Sql As String = "SELECT DISTINCT CargoName FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND ChartererVoyageNumber>=@ChartererVNFrom AND ChartererVoyageNumber<=@ChartererVNTo"

                Dim SQLCommand As SqlCommand = New SqlCommand(Sql, SQLConnect)

                SQLCommand.Parameters.AddWithValue("@ChartererVNFrom", Me.ChartererVNFrom)
                SQLCommand.Parameters.AddWithValue("@ChartererVNTo", Me.ChartererVNTo)
                SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                Try

                    SQLConnect.Open()

                    Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                    While RecordSet.Read
                        If Not Me.CargosCollection.ContainsKey(RecordSet("CargoName").ToString) Then
                            Me.CargosCollection.Add(RecordSet("CargoName").ToString, New clsDRCargoUnitQuantity(0, ""))
                        End If
                    End While

                    RecordSet.Close()
                    SQLConnect.Close()
                Catch ex As Exception
                    SQLConnect.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try

                'Initialize variables (DateFrom)
                Sql = "SELECT MIN(OperationDate) AS MinOperationDate FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND ChartererVoyageNumber>=@ChartererVNFrom AND ChartererVoyageNumber<=@ChartererVNTo"

                SQLCommand = New SqlCommand(Sql, SQLConnect)

                SQLCommand.Parameters.AddWithValue("@ChartererVNFrom", Me.ChartererVNFrom)
                SQLCommand.Parameters.AddWithValue("@ChartererVNTo", Me.ChartererVNTo)
                SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                Try
                    SQLConnect.Open()

                    Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                    If RecordSet.Read Then
                        If RecordSet("MinOperationDate") IsNot DBNull.Value Then
                            Me.DateFrom = RecordSet("MinOperationDate")
                        End If
                    End If
                    RecordSet.Close()
                    SQLConnect.Close()

                Catch ex As Exception
                    SQLConnect.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try

                Sql = "SELECT MAX(OperationDate) AS MaxOperationDate FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND ChartererVoyageNumber>=@ChartererVNFrom AND ChartererVoyageNumber<=@ChartererVNTo"

                SQLCommand = New SqlCommand(Sql, SQLConnect)

                SQLCommand.Parameters.AddWithValue("@ChartererVNFrom", Me.ChartererVNFrom)
                SQLCommand.Parameters.AddWithValue("@ChartererVNTo", Me.ChartererVNTo)
                SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                Try

                    SQLConnect.Open()

                    Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                    If RecordSet.Read Then
                        If RecordSet("MaxOperationDate") IsNot DBNull.Value Then
                            Me.DateTo = RecordSet("MaxOperationDate")
                        End If
                    End If
                    RecordSet.Close()
                    SQLConnect.Close()

                Catch ex As Exception
                    SQLConnect.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try

                ' Same recomputation as the other branches; since it runs last, its sums replace
                ' earlier ones for every cargo it finds rows for.
                For i = 0 To CargosCollection.Count - 1

                    'Get Total Quantity Operated
                    Sql = "SELECT SUM(Quantity) AS OperatedQuantity, CargoUnit FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND CargoName=@CargoName AND OperationKind=@OperationKind AND ChartererVoyageNumber>=@ChartererVNFrom AND ChartererVoyageNumber<=@ChartererVNTo GROUP BY CargoUnit"

                    SQLCommand = New SqlCommand(Sql, SQLConnect)

                    SQLCommand.Parameters.AddWithValue("@ChartererVNFrom", Me.ChartererVNFrom)
                    SQLCommand.Parameters.AddWithValue("@ChartererVNTo", Me.ChartererVNTo)
                    SQLCommand.Parameters.AddWithValue("@PortName", Me.PortName)
                    SQLCommand.Parameters.AddWithValue("@OperationKind", Me.Operation)
                    SQLCommand.Parameters.AddWithValue("@CargoName", Me.CargosCollection.ElementAt(i).Key)

                    Try
                        SQLConnect.Open()
                        Dim RecordSet As SqlDataReader = SQLCommand.ExecuteReader
                        While RecordSet.Read
                            Me.CargosCollection.Item(Me.CargosCollection.ElementAt(i).Key).Quantity = RecordSet("OperatedQuantity")
                            Me.CargosCollection.Item(Me.CargosCollection.ElementAt(i).Key).Unit = RecordSet("CargoUnit").ToString
                        End While
                        RecordSet.Close()
                        SQLConnect.Close()

                    Catch ex As Exception
                        SQLConnect.Close()
                        XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                    End Try
                Next
            End If

        End If

    End Sub


#Region "IDisposable Support"
    ''' <summary>
    ''' Set to True by the first Dispose call; later calls only set it again.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        ' Disposal touches neither SQLConnect nor the collection; each query block closes the
        ' connection itself, and CargosCollection stays readable after Dispose.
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
