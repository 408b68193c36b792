' Builds, for one port, per-cargo totals of discharged and loaded quantities from the
' DRCargoOperation table, filtered by a date range, a DR number, or an owner or charterer voyage
' number, depending on which constructor is called. Each constructor first reads the distinct
' cargo names that match its filter and seeds both public sorted lists with a zero entry per name.
' It then runs one SUM query per cargo for operation kind 'D' and one for kind 'L' on the same
' connection, opening and closing it around each query. Database errors are shown in a message box
' and never rethrown, so construction always completes, with whatever totals were filled before
' the failure.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class clsDRCargosTotalsInPort
    Implements IDisposable

    ''' <summary>
    ''' In the date-range constructor this is an exclusive lower bound on OperationDate. The other
    ''' two constructors set it to Today, and their queries never read it.
    ''' </summary>
    Property DateInitial As Date      'Fecha Inicial del Seleccionado
    ''' <summary>
    ''' Inclusive upper bound on OperationDate in the date-range constructor. Like DateInitial, it
    ''' is only Today in the other constructors.
    ''' </summary>
    Property DateFinal As Date        'Fecha Final del Seleccionado
    Property PortName As String
    Property DRNumber As String      'Número de DR
    Property OwnerOrCharterer As String
    Property VoyageNumber As String
    ''' <summary>
    ''' The constructors write the backing field directly. Any value equal to "" (including Nothing,
    ''' which VB's string comparison treats as equal to "") skips every query and leaves both
    ''' collections empty.
    ''' </summary>
    Property ConnectionString As String

    ''' <summary>
    ''' Keyed by cargo name in sorted key order. It holds exactly the same keys as
    ''' CargosLadedCollection, because both are seeded from one reader loop. A cargo that was only
    ''' loaded still appears here with quantity 0 and an empty unit.
    ''' </summary>
    Public CargosDischargedCollection As New SortedList(Of String, clsDRCargoUnitQuantity)
    ''' <summary>
    ''' Filled from OperationKind 'L' rows. Its keys mirror CargosDischargedCollection, so a cargo
    ''' that was only discharged keeps quantity 0 and an empty unit here.
    ''' </summary>
    Public CargosLadedCollection As New SortedList(Of String, clsDRCargoUnitQuantity)

    '************************************************************************************
    '*DATA: Variables Locales del Objeto
    ' La cantidad de carga discargada y cargada del puerto en el lapso de tiempo definido

    'Con esta propiedad evitamos los "Memory Leaks"
    Private disposedValue As Boolean = False 'Para detectar las llamadas reduntantes
    ''' <summary>
    ''' Totals for operations at PortName whose OperationDate lies after DateInitial and at or
    ''' before DateFinal. DRNumber, OwnerOrCharterer and VoyageNumber are left empty.
    ''' </summary>
    Sub New(DateInitial As Date, DateFinal As Date, PortName As String, VesselConnectionString As String)
        'Captura las Cantidades de Carga movidas en el Puerto desde el DR/BE Inicial o Final del Viaje
        'y hasta la fecha del DR/BE del Puerto actual (segun el ID del puerto y del DR/BE).
        'El calculo estara basado en la sumatoria de cantidades registradas en "DRCargoOperations" que
        'se hayan realizado según esas condiciones.

        _ConnectionString = VesselConnectionString
        _DateInitial = DateInitial
        _DateFinal = DateFinal
        _DRNumber = ""
        _PortName = PortName
        _OwnerOrCharterer = ""
        _VoyageNumber = ""

        CargosDischargedCollection.Clear()
        CargosLadedCollection.Clear()

        ' All three passes (cargo names, discharged sums, loaded sums) sit inside this check, so
        ' an empty connection string produces an object with empty collections and no database
        ' access.
        If ConnectionString <> "" Then

            Dim DRSConnection As New SqlConnection(ConnectionString)
            Dim SELECTFromDRSQueryString As String
            ' The lower bound uses > and the upper bound uses <=. An operation stamped exactly at
            ' DateInitial is excluded, and one stamped exactly at DateFinal is included. Two
            ' consecutive ranges that share a boundary therefore count each operation once.
            SELECTFromDRSQueryString = "SELECT DISTINCT CargoName FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND OperationDate>@DateInitial AND OperationDate<=@DateFinal"
            Dim DRSOrder As New SqlCommand(SELECTFromDRSQueryString, DRSConnection)
            ' SqlClient binds parameters by name, so the order in which they are added does not
            ' have to follow their order in the SQL text.
            DRSOrder.Parameters.AddWithValue("@DateFinal", DateFinal)
            DRSOrder.Parameters.AddWithValue("@DateInitial", DateInitial)
            DRSOrder.Parameters.AddWithValue("@PortName", PortName)

            Try

                ' The connection is opened and closed around each query rather than held open.
                ' This lets the later loops call Open again on the same SqlConnection object.
                DRSConnection.Open()
                Dim DRSReader As SqlDataReader = DRSOrder.ExecuteReader
                While DRSReader.Read = True
                    ' SortedList.Add throws on a duplicate key. DISTINCT keeps names unique in the
                    ' result, and if Add does throw, the names added before it remain. A NULL
                    ' CargoName becomes the empty-string key, because DBNull.ToString returns "".
                    CargosDischargedCollection.Add(DRSReader("CargoName").ToString, New clsDRCargoUnitQuantity(0, ""))
                    CargosLadedCollection.Add(DRSReader("CargoName").ToString, New clsDRCargoUnitQuantity(0, ""))
                End While
                DRSReader.Close()
                DRSConnection.Close()
            Catch ex As Exception
                ' Closing a connection that is already closed or was never opened does not throw,
                ' so this line runs whether Open, ExecuteReader or Read failed.
                DRSConnection.Close()
                ' The error is only displayed. Execution continues into the sum loops, which work
                ' on whatever names were added before the failure.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' When no cargo names were found, Count - 1 is -1 and the loop body never runs.
            For i As Integer = 0 To CargosDischargedCollection.Count - 1
                ' GROUP BY CargoUnit returns one row per unit recorded for this cargo. The reader
                ' loop below therefore may see several rows for a single cargo.
                Dim SELECTLoadedFromDRSQueryString As String = "SELECT SUM(Quantity) AS DischargedQuantity, CargoUnit FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND CargoName=@CargoName AND OperationKind='D' AND OperationDate>@DateInitial AND OperationDate<=@DateFinal GROUP BY CargoUnit"
                Dim LoadedOrder As New SqlCommand(SELECTLoadedFromDRSQueryString, DRSConnection)
                LoadedOrder.Parameters.AddWithValue("@DateFinal", DateFinal)
                LoadedOrder.Parameters.AddWithValue("@DateInitial", DateInitial)
                LoadedOrder.Parameters.AddWithValue("@PortName", PortName)
                LoadedOrder.Parameters.AddWithValue("@CargoName", CargosDischargedCollection.ElementAt(i).Key)

                Try
                    DRSConnection.Open()
                    Dim LoadedReader As SqlDataReader = LoadedOrder.ExecuteReader
                    While LoadedReader.Read = True
                        ' Each row overwrites both Quantity and Unit, so when several units exist
                        ' only the last row read survives. For example, rows (120, "MT") then (30,
                        ' "BBL") leave Quantity 30 and Unit "BBL". When no 'D' rows exist, the
                        ' seeded 0 and "" remain.
                        CargosDischargedCollection.Item(CargosDischargedCollection.ElementAt(i).Key).Quantity = LoadedReader("DischargedQuantity")
                        CargosDischargedCollection.Item(CargosDischargedCollection.ElementAt(i).Key).Unit = LoadedReader("CargoUnit").ToString
                    End While
                    LoadedReader.Close()
                    DRSConnection.Close()
                Catch ex As Exception
                    DRSConnection.Close()
                    ' A failure here affects only the current cargo. The loop moves on to the next
                    ' key, and this entry keeps its seeded or partly written values.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Next

            ' Same scheme as the discharged loop, but it sums OperationKind 'L' rows into
            ' CargosLadedCollection. The result alias LoadedQuantity is the column name read
            ' below.
            For i As Integer = 0 To CargosLadedCollection.Count - 1
                Dim SELECTLoadedFromDRSQueryString As String = "SELECT SUM(Quantity) AS LoadedQuantity, CargoUnit FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND CargoName=@CargoName AND OperationKind='L' AND OperationDate>@DateInitial AND OperationDate<=@DateFinal GROUP BY CargoUnit"
                Dim LoadedOrder As New SqlCommand(SELECTLoadedFromDRSQueryString, DRSConnection)
                LoadedOrder.Parameters.AddWithValue("@DateFinal", DateFinal)
                LoadedOrder.Parameters.AddWithValue("@DateInitial", DateInitial)
                LoadedOrder.Parameters.AddWithValue("@PortName", PortName)
                LoadedOrder.Parameters.AddWithValue("@CargoName", CargosLadedCollection.ElementAt(i).Key)

                Try
                    DRSConnection.Open()
                    Dim LoadedReader As SqlDataReader = LoadedOrder.ExecuteReader
                    While LoadedReader.Read = True
                        ' As with discharged totals, the last unit row read wins, and a cargo with
                        ' no 'L' rows stays at 0 with an empty unit.
                        CargosLadedCollection.Item(CargosLadedCollection.ElementAt(i).Key).Quantity = LoadedReader("LoadedQuantity")
                        CargosLadedCollection.Item(CargosLadedCollection.ElementAt(i).Key).Unit = LoadedReader("CargoUnit").ToString
                    End While
                    LoadedReader.Close()
                    DRSConnection.Close()
                Catch ex As Exception
                    DRSConnection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Next
        End If

    End Sub
    ''' <summary>
    ''' Totals for operations at PortName that carry the given DRNumber, with no date filter.
    ''' DateInitial and DateFinal are set to Today only so that they hold a value.
    ''' </summary>
    Sub New(DRNumber As String, PortName As String, VesselConnectionString As String)
        'Captura las Cantidades de Carga movidas en el Puerto desde el DR/BE Inicial o Final del Viaje
        'y hasta la fecha del DR/BE del Puerto actual (segun el ID del puerto y del DR/BE).
        'El calculo estara basado en la sumatoria de cantidades registradas en "DRCargoOperations" que
        'se hayan realizado según esas condiciones.

        _ConnectionString = VesselConnectionString
        _DateInitial = Today
        _DateFinal = Today
        _DRNumber = DRNumber
        _PortName = PortName
        _OwnerOrCharterer = ""
        _VoyageNumber = ""

        CargosDischargedCollection.Clear()
        CargosLadedCollection.Clear()

        If ConnectionString <> "" Then

            Dim DRSConnection As New SqlConnection(ConnectionString)
            Dim SELECTFromDRSQueryString As String
            ' Filters on the DRNumber column instead of a date window. Every operation with this
            ' DR number at this port counts, whatever its OperationDate.
            SELECTFromDRSQueryString = "SELECT DISTINCT CargoName FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND DRNumber=@DRNumber"
            Dim DRSOrder As New SqlCommand(SELECTFromDRSQueryString, DRSConnection)
            DRSOrder.Parameters.AddWithValue("@DRNumber", DRNumber)
            DRSOrder.Parameters.AddWithValue("@PortName", PortName)

            Try

                DRSConnection.Open()
                Dim DRSReader As SqlDataReader = DRSOrder.ExecuteReader
                While DRSReader.Read = True
                    CargosDischargedCollection.Add(DRSReader("CargoName").ToString, New clsDRCargoUnitQuantity(0, ""))
                    CargosLadedCollection.Add(DRSReader("CargoName").ToString, New clsDRCargoUnitQuantity(0, ""))
                End While
                DRSReader.Close()
                DRSConnection.Close()
            Catch ex As Exception
                DRSConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            For i As Integer = 0 To CargosDischargedCollection.Count - 1
                ' Same per-cargo, per-unit SUM as the date-range constructor, with the date bounds
                ' replaced by the DRNumber match.
                Dim SELECTLoadedFromDRSQueryString As String = "SELECT SUM(Quantity) AS DischargedQuantity, CargoUnit FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND CargoName=@CargoName AND OperationKind='D' AND DRNumber=@DRNumber GROUP BY CargoUnit"
                Dim LoadedOrder As New SqlCommand(SELECTLoadedFromDRSQueryString, DRSConnection)
                LoadedOrder.Parameters.AddWithValue("@DRNumber", DRNumber)
                LoadedOrder.Parameters.AddWithValue("@PortName", PortName)
                LoadedOrder.Parameters.AddWithValue("@CargoName", CargosDischargedCollection.ElementAt(i).Key)

                Try
                    DRSConnection.Open()
                    Dim LoadedReader As SqlDataReader = LoadedOrder.ExecuteReader
                    While LoadedReader.Read = True
                        CargosDischargedCollection.Item(CargosDischargedCollection.ElementAt(i).Key).Quantity = LoadedReader("DischargedQuantity")
                        CargosDischargedCollection.Item(CargosDischargedCollection.ElementAt(i).Key).Unit = LoadedReader("CargoUnit").ToString
                    End While
                    LoadedReader.Close()
                    DRSConnection.Close()
                Catch ex As Exception
                    DRSConnection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Next

            For i As Integer = 0 To CargosLadedCollection.Count - 1
                Dim SELECTLoadedFromDRSQueryString As String = "SELECT SUM(Quantity) AS LoadedQuantity, CargoUnit FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND CargoName=@CargoName AND OperationKind='L' AND DRNumber=@DRNumber GROUP BY CargoUnit"
                Dim LoadedOrder As New SqlCommand(SELECTLoadedFromDRSQueryString, DRSConnection)
                LoadedOrder.Parameters.AddWithValue("@DRNumber", DRNumber)
                LoadedOrder.Parameters.AddWithValue("@PortName", PortName)
                LoadedOrder.Parameters.AddWithValue("@CargoName", CargosLadedCollection.ElementAt(i).Key)

                Try
                    DRSConnection.Open()
                    Dim LoadedReader As SqlDataReader = LoadedOrder.ExecuteReader
                    While LoadedReader.Read = True
                        CargosLadedCollection.Item(CargosLadedCollection.ElementAt(i).Key).Quantity = LoadedReader("LoadedQuantity")
                        CargosLadedCollection.Item(CargosLadedCollection.ElementAt(i).Key).Unit = LoadedReader("CargoUnit").ToString
                    End While
                    LoadedReader.Close()
                    DRSConnection.Close()
                Catch ex As Exception
                    DRSConnection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Next
        End If

    End Sub
    ''' <summary>
    ''' Totals for operations at PortName belonging to one voyage. OwnerOrCharterer chooses whether
    ''' VoyageNumber is matched against OwnerVoyageNumber or ChartererVoyageNumber.
    ''' </summary>
    Sub New(OwnerOrCharterer As String, VoyageNumber As String, PortName As String, VesselConnectionString As String)
        'Captura las Cantidades de Carga movidas en el Puerto desde el DR/BE Inicial o Final del Viaje
        'y hasta la fecha del DR/BE del Puerto actual (segun el ID del puerto y del DR/BE).
        'El calculo estara basado en la sumatoria de cantidades registradas en "DRCargoOperations" que
        'se hayan realizado según esas condiciones.

        _ConnectionString = VesselConnectionString
        _DateInitial = Today
        _DateFinal = Today
        _DRNumber = ""
        _PortName = PortName
        _OwnerOrCharterer = OwnerOrCharterer
        _VoyageNumber = VoyageNumber

        CargosDischargedCollection.Clear()
        CargosLadedCollection.Clear()

        If ConnectionString <> "" Then

            Dim DRSConnection As New SqlConnection(ConnectionString)
            Dim SELECTFromDRSQueryString As String = ""
            ' The match is exact and case-sensitive. Any other value leaves the command text as
            ' "", so ExecuteReader throws. The catch then shows the message, both collections stay
            ' empty, and the sum loops do not run.
            Select Case OwnerOrCharterer
                Case "Owner"
                    SELECTFromDRSQueryString = "SELECT DISTINCT CargoName FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND OwnerVoyageNumber=@VoyageNumber"
                Case "Charterer"
                    SELECTFromDRSQueryString = "SELECT DISTINCT CargoName FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND ChartererVoyageNumber=@VoyageNumber"
            End Select

            Dim DRSOrder As New SqlCommand(SELECTFromDRSQueryString, DRSConnection)
            ' _VoyageNumber and _PortName were just assigned from the parameters of the same
            ' names, so these are the values the caller passed.
            DRSOrder.Parameters.AddWithValue("@VoyageNumber", _VoyageNumber)
            DRSOrder.Parameters.AddWithValue("@PortName", _PortName)

            Try

                DRSConnection.Open()
                Dim DRSReader As SqlDataReader = DRSOrder.ExecuteReader
                While DRSReader.Read = True
                    CargosDischargedCollection.Add(DRSReader("CargoName").ToString, New clsDRCargoUnitQuantity(0, ""))
                    CargosLadedCollection.Add(DRSReader("CargoName").ToString, New clsDRCargoUnitQuantity(0, ""))
                End While
                DRSReader.Close()
                DRSConnection.Close()
            Catch ex As Exception
                DRSConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' The query text is chosen again on every iteration from the same OwnerOrCharterer
            ' value. It therefore always matches the column used to find the cargo names.
            Dim SELECTDischargedFromDRSQueryString As String = ""
            For i As Integer = 0 To CargosDischargedCollection.Count - 1
                Select Case OwnerOrCharterer
                    Case "Owner"
                        SELECTDischargedFromDRSQueryString = "SELECT SUM(Quantity) AS DischargedQuantity, CargoUnit FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND CargoName=@CargoName AND OperationKind='D' AND OwnerVoyageNumber=@VoyageNumber GROUP BY CargoUnit"
                    Case "Charterer"
                        SELECTDischargedFromDRSQueryString = "SELECT SUM(Quantity) AS DischargedQuantity, CargoUnit FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND CargoName=@CargoName AND OperationKind='D' AND ChartererVoyageNumber=@VoyageNumber GROUP BY CargoUnit"
                End Select
                Dim LoadedOrder As New SqlCommand(SELECTDischargedFromDRSQueryString, DRSConnection)
                LoadedOrder.Parameters.AddWithValue("@VoyageNumber", _VoyageNumber)
                LoadedOrder.Parameters.AddWithValue("@PortName", _PortName)
                LoadedOrder.Parameters.AddWithValue("@CargoName", CargosDischargedCollection.ElementAt(i).Key)

                Try
                    DRSConnection.Open()
                    Dim LoadedReader As SqlDataReader = LoadedOrder.ExecuteReader
                    While LoadedReader.Read = True
                        ' Values are written through the existing entry for this key, so the key
                        ' set stays the same and only that cargo's totals change.
                        CargosDischargedCollection.Item(CargosDischargedCollection.ElementAt(i).Key).Quantity = LoadedReader("DischargedQuantity")
                        CargosDischargedCollection.Item(CargosDischargedCollection.ElementAt(i).Key).Unit = LoadedReader("CargoUnit").ToString
                    End While
                    LoadedReader.Close()
                    DRSConnection.Close()
                Catch ex As Exception
                    DRSConnection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Next

            ' Loaded totals use the same owner or charterer column choice as the discharged
            ' totals, differing only in OperationKind 'L' and the LoadedQuantity alias.
            Dim SELECTLoadedFromDRSQueryString As String = ""
            For i As Integer = 0 To CargosLadedCollection.Count - 1
                Select Case OwnerOrCharterer
                    Case "Owner"
                        SELECTLoadedFromDRSQueryString = "SELECT SUM(Quantity) AS LoadedQuantity, CargoUnit FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND CargoName=@CargoName AND OperationKind='L' AND OwnerVoyageNumber=@VoyageNumber GROUP BY CargoUnit"
                    Case "Charterer"
                        SELECTLoadedFromDRSQueryString = "SELECT SUM(Quantity) AS LoadedQuantity, CargoUnit FROM DRCargoOperation WHERE IsDeleted='False' AND OperationPlace=@PortName AND CargoName=@CargoName AND OperationKind='L' AND ChartererVoyageNumber=@VoyageNumber GROUP BY CargoUnit"
                End Select
                Dim LoadedOrder As New SqlCommand(SELECTLoadedFromDRSQueryString, DRSConnection)
                LoadedOrder.Parameters.AddWithValue("@VoyageNumber", _VoyageNumber)
                LoadedOrder.Parameters.AddWithValue("@PortName", _PortName)
                LoadedOrder.Parameters.AddWithValue("@CargoName", CargosLadedCollection.ElementAt(i).Key)

                Try
                    DRSConnection.Open()
                    Dim LoadedReader As SqlDataReader = LoadedOrder.ExecuteReader
                    While LoadedReader.Read = True
                        CargosLadedCollection.Item(CargosLadedCollection.ElementAt(i).Key).Quantity = LoadedReader("LoadedQuantity")
                        CargosLadedCollection.Item(CargosLadedCollection.ElementAt(i).Key).Unit = LoadedReader("CargoUnit").ToString
                    End While
                    LoadedReader.Close()
                    DRSConnection.Close()
                Catch ex As Exception
                    DRSConnection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Next
        End If

    End Sub

    ' This code added by Visual Basic to
    ' correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The object holds no connection or reader beyond the constructors, so there is nothing to
        ' release on either the disposing or the finalizer path.
        If Not Me.disposedValue Then
            ' Nothing que liberar!!!!...
        End If
        ' Setting the flag after the check makes repeated Dispose calls do nothing further.
        Me.disposedValue = True
    End Sub
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Coloque el código de limpieza anterior en Dispose(ByVal disposing As Boolean).
        Dispose(True)
        ' Tells the garbage collector not to run a finalizer for this object once it has been
        ' disposed.
        GC.SuppressFinalize(Me)
    End Sub
End Class
