''' <summary>
''' Computes figures for one voyage leg between two timestamps from daily-report tables, all inside
''' the constructor, so the properties hold results once it returns. A first query walks the report
''' items whose fuel operations fall in the period. It sums distance and hours and weights each
''' item's hours by funFixWeatherFactor, which reads the weather fields the loop has just set for
''' that item. A second query for each listed fuel sums the quantity consumed and multiplies it by
''' that fuel's CF from the vessel to build EEOILi, and EEOIMi is then cargo times distance. The
''' setters only store values and start no recalculation.
''' </summary>
Public Class clsEEOILeg
    Implements IDisposable

    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    Private _PortNameFrom As String
    Public Property PortNameFrom() As String
        Get
            Return _PortNameFrom
        End Get
        Set(ByVal value As String)
            _PortNameFrom = value
        End Set
    End Property

    Private _PortNameTo As String
    Public Property PortNameTo() As String
        Get
            Return _PortNameTo
        End Get
        Set(ByVal value As String)
            _PortNameTo = value
        End Set
    End Property

    Private _DateHourFrom As Date
    Public Property DateHourFrom() As Date
        Get
            Return _DateHourFrom
        End Get
        Set(ByVal value As Date)
            _DateHourFrom = value
        End Set
    End Property

    Private _DateHourTo As Date
    Public Property DateHourTo() As Date
        Get
            Return _DateHourTo
        End Get
        Set(ByVal value As Date)
            _DateHourTo = value
        End Set
    End Property

    Private _CargoOnBoard As Double
    Public Property CargoOnBoard() As Double
        Get
            Return _CargoOnBoard
        End Get
        Set(ByVal value As Double)
            _CargoOnBoard = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the summed distance of the distinct report items, rounded to one decimal in the
    ''' constructor.
    ''' </summary>
    Private _Distance As Double
    Public Property Distance() As Double
        Get
            Return _Distance
        End Get
        Set(ByVal value As Double)
            _Distance = value
        End Set
    End Property

    ''' <summary>
    ''' Sum of the per-item hours, rounded to two decimals and narrowed to Single.
    ''' </summary>
    Private _Hours As Single
    Public Property Hours() As Single
        Get
            Return _Hours
        End Get
        Set(ByVal value As Single)
            _Hours = value
        End Set
    End Property

    ''' <summary>
    ''' Hours-weighted average of funFixWeatherFactor over the items. For example, items of 10 h at
    ''' -2.5 and 30 h at 0.5 give (-25 + 15) / 40 = -0.25.
    ''' </summary>
    Private _WeatherFactor As Double
    Public Property WeatherFactor() As Double
        Get
            Return _WeatherFactor
        End Get
        Set(ByVal value As Double)
            _WeatherFactor = value
        End Set
    End Property

    ''' <summary>
    ''' Built with += across the fuels, starting from the field's default 0.
    ''' </summary>
    Private _EEOILi As Double
    Public Property EEOILi() As Double
        Get
            Return _EEOILi
        End Get
        Set(ByVal value As Double)
            _EEOILi = value
        End Set
    End Property

    ''' <summary>
    ''' Set only at the end of the constructor, so changing CargoOnBoard or Distance later through
    ''' their setters leaves it unchanged.
    ''' </summary>
    Private _EEOIMi As Double
    Public Property EEOIMi() As Double
        Get
            Return _EEOIMi
        End Get
        Set(ByVal value As Double)
            _EEOIMi = value
        End Set
    End Property

    ''' <summary>
    ''' These are fields, not locals, because funFixWeatherFactor reads them for the current report.
    ''' </summary>
    Dim WeatherSeaState As Single = 0, WeatherWindForce As Single = 0, WeatherHullDirection As String = "-"

    ''' <summary>
    ''' Runs both database passes during construction: the connection opens once for the items query
    ''' and once more for each fuel. Any SQL error closes the connection and is rethrown, so no
    ''' instance is returned. Each FuelsUsed entry serves both as the FuelName parameter and as the
    ''' key into Vessel.VesselFuels.FuelsCollection.
    ''' </summary>
    Public Sub New(ByVal Vessel As IXNOVO.clsVessel, ByVal FuelsUsed As List(Of String), ByVal PortNameFrom As String, ByVal PortNameTo As String, ByVal CargoOnBoard As Double, ByVal DateHourFrom As Date, ByVal DateHourTo As Date, ByVal DatabaseConnectionString As String)

        _ConnectionString = DatabaseConnectionString
        _PortNameFrom = PortNameFrom
        _PortNameTo = PortNameTo
        _DateHourFrom = DateHourFrom
        _DateHourTo = DateHourTo
        _CargoOnBoard = CargoOnBoard

        Dim cnn As SqlClient.SqlConnection
        Dim cmd As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        Dim strSQL As String

        ' Without a connection string every figure, including EEOIMi, stays 0.
        If _ConnectionString = "" Then Exit Sub

        cnn = New SqlClient.SqlConnection(_ConnectionString)

        ' The period excludes DateHourFrom and includes DateHourTo, so an operation dated exactly
        ' at the start is left out. An item comes back once for each matching fuel operation,
        ' which is why the loop skips repeats.
        strSQL = "SELECT DRItems.ItemStamp, DRItems.Distance, DRItems.WeatherWindForce, DRItems.WeatherSeaState, DRItems.WeatherHullDirection, DRItems.HourBegin, DRItems.HourEnd " &
                 "FROM DRItems INNER JOIN DRFuelOperation ON DRItems.ItemStamp=DRFuelOperation.DRItemItemStamp AND DRItems.IsDeleted='False' AND (DRFuelOperation.OperationDate>@DateInitial) AND (DRFuelOperation.OperationDate<=@DateFinal) " &
                 "ORDER BY DRItems.DateEnd ASC, DRItems.Count ASC"


        cmd = New SqlClient.SqlCommand(strSQL, cnn)

        cmd.Parameters.AddWithValue("@DateInitial", _DateHourFrom)
        cmd.Parameters.AddWithValue("@DateFinal", _DateHourTo)

        Try
            cnn.Open()

            dr = cmd.ExecuteReader()

            ' These values carry across iterations, and C_WC_Distance accumulates weather factor
            ' multiplied by hours.
            Dim C_Distance As Double = 0, C_HourBegin As String = "", C_HourEnd As String = "", C_Hours As Single = 0
            Dim C_WC_Distance As Double = 0
            Dim SumHours As Double = 0
            ' Starts empty, so the first row counts unless its stamp is an empty string.
            Dim ItemStamp As String = ""

            Do While dr.Read()


                If dr("ItemStamp") IsNot DBNull.Value Then

                    ' Only the previous row's stamp is compared, so an item joined to several fuel
                    ' operations counts once only while the ORDER BY keeps its rows next to each
                    ' other.
                    If dr("ItemStamp").ToString() = ItemStamp = False Then

                        ItemStamp = dr("ItemStamp").ToString()

                        If dr("Distance") IsNot DBNull.Value Then
                            C_Distance += CDbl(dr("Distance"))
                        End If
                        ' These weather fields and the hour strings keep the last non-null value,
                        ' so a null column reuses the previous report's reading.
                        If dr("WeatherWindForce") IsNot DBNull.Value Then
                            WeatherWindForce = CSng(dr("WeatherWindForce"))
                        End If
                        If dr("WeatherSeaState") IsNot DBNull.Value Then
                            WeatherSeaState = CSng(dr("WeatherSeaState"))
                        End If
                        If dr("WeatherHullDirection") IsNot DBNull.Value Then
                            WeatherHullDirection = dr("WeatherHullDirection").ToString()
                        End If
                        If dr("HourBegin") IsNot DBNull.Value Then
                            C_HourBegin = dr("HourBegin").ToString()
                        End If
                        If dr("HourEnd") IsNot DBNull.Value Then
                            C_HourEnd = dr("HourEnd").ToString()
                        End If

                        ' HoursToSingle receives the begin and end strings as they stand after the
                        ' updates above, and they may be carried over from an earlier item.
                        C_Hours = HoursToSingle(C_HourBegin, C_HourEnd)

                        ' funFixWeatherFactor takes no arguments and reads the three weather
                        ' fields just assigned, so those assignments must come before this call.
                        C_WC_Distance += funFixWeatherFactor() * C_Hours

                        SumHours += C_Hours

                    End If

                End If


            Loop

            _Distance = System.Math.Round(C_Distance, 1)
            ' Hours is rounded for storage, but the WeatherFactor division below uses the
            ' unrounded SumHours.
            _Hours = CSng(System.Math.Round(SumHours, 2))

            ' With no hours counted, WeatherFactor stays 0 rather than dividing by zero.
            If SumHours <> 0 Then
                ' FormatNumber turns the quotient into text with two decimals and CDbl reads it
                ' back, which gives the value rounded to two places.
                _WeatherFactor = CDbl(FormatNumber((C_WC_Distance / SumHours), 2))
            End If

            dr.Close()
            cnn.Close()
        Catch ex As System.Exception
            cnn.Close()
            Throw
        End Try


        strSQL = ""
        ' With an empty FuelsUsed list the loop is skipped and EEOILi stays 0.
        For F = 0 To FuelsUsed.Count - 1

            ' Rows with OperationKind 'D' are left out of the fuel total.
            strSQL = "SELECT Sum(Quantity) As FuelConsumed FROM DRFuelOperation WHERE IsDeleted='False' AND OperationKind<>'D' AND FuelName=@FuelName AND (OperationDate>@DateInitial) AND (OperationDate<=@DateFinal)"
            ' A new command is built for each fuel, so parameters do not pile up across
            ' iterations, and the same connection, closed at the end of the previous pass, is
            ' reopened each time.
            cmd = New SqlClient.SqlCommand(strSQL, cnn)

            cmd.Parameters.AddWithValue("@DateInitial", _DateHourFrom)
            cmd.Parameters.AddWithValue("@DateFinal", _DateHourTo)
            cmd.Parameters.AddWithValue("@FuelName", FuelsUsed.Item(F))

            Try

                cnn.Open()

                dr = cmd.ExecuteReader()

                ' SUM gives NULL when no rows match, and then that fuel adds nothing.
                If dr.Read() AndAlso dr("FuelConsumed") IsNot DBNull.Value Then
                    Dim FuelConsumed As Double = CDbl(dr("FuelConsumed"))
                    ' The CF lookup is keyed by the fuel name string, so FuelsUsed names must
                    ' match the keys of the vessel's fuel collection.
                    Dim CF As Double = Vessel.VesselFuels.FuelsCollection(FuelsUsed(F)).CF
                    Dim FuelName As String = FuelsUsed(F)

                    ' Each fuel adds quantity × CF / 1000. For example, 2500 with CF 3 adds 7.5.
                    _EEOILi += CDbl(dr("FuelConsumed")) * Vessel.VesselFuels.FuelsCollection(FuelsUsed(F)).CF / 1000
                End If

                dr.Close()
                cnn.Close()

            Catch ex As System.Exception
                cnn.Close()
                Throw
            End Try

        Next

        ' Uses the distance already rounded to one decimal. For example, 20000 × 350.5 =
        ' 7,010,000.
        _EEOIMi = _CargoOnBoard * _Distance


    End Sub

    ''' <summary>
    ''' Returns the weather correction for the current report, rounded to one decimal. For example,
    ''' sea state 4, wind force 6 and direction "F" give R_wind = 1 + (6 - 4) / 8 = 1.25, and 1 ×
    ''' 1.25 × -2 = -2.5.
    ''' </summary>
    Private Function funFixWeatherFactor() As Single

        Dim dblBFT As Single = 0
        Dim R_wind As Single = 0
        Dim C_wind As Single = 0

        ' A sea state outside 0–12, or a fractional one, matches no case and leaves dblBFT at 0,
        ' so the result is 0.
        Select Case WeatherSeaState
            Case 0
                ' For example, sea state 0, wind force 2 and direction "A" give R_wind = 1 + 2.5 /
                ' 1 = 3.5, and 0.05 × 3.5 × 0.8 = 0.14, which rounds to 0.1.
                dblBFT = 0.05
                ' Sea state 0 adds 0.5 in the divisor so the ratio does not divide by zero.
                R_wind = 1 + ((WeatherWindForce - WeatherSeaState + 0.5) / (2 * (WeatherSeaState + 0.5)))
            Case 1
                dblBFT = 0.15
                ' From sea state 1 upward, R_wind is 1 plus (wind − sea) / (2 × sea). Sea state 1
                ' with wind 3 gives 1 + 2 / 2 = 2, and a wind force below the sea state makes
                ' R_wind smaller than 1.
                R_wind = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 2
                ' Sea states 2 and 3 share one dblBFT value, as do 4 and 5, and 6 and 7.
                dblBFT = 0.5
                R_wind = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 3
                dblBFT = 0.5
                R_wind = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 4
                dblBFT = 1
                R_wind = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 5
                dblBFT = 1
                R_wind = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 6
                dblBFT = 1.5
                R_wind = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 7
                dblBFT = 1.5
                R_wind = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 8
                dblBFT = 2
                R_wind = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 9
                dblBFT = 2.5
                R_wind = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 10
                dblBFT = 3.5
                R_wind = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 11
                dblBFT = 4.5
                R_wind = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
            Case 12
                dblBFT = 5.5
                R_wind = 1 + ((WeatherWindForce - WeatherSeaState) / (2 * WeatherSeaState))
        End Select

        ' A direction code not listed leaves C_wind at 0, which also makes the result 0.
        Select Case WeatherHullDirection
            ' The field's initial value "-" lands here, so if no row ever supplies a hull
            ' direction, the correction uses -0.5.
            Case "-"
                C_wind = -0.5
            Case "F"
                C_wind = -2
            Case "FP"
                C_wind = -1
            Case "FS"
                C_wind = -1
            Case "P"
                C_wind = -0.5
            Case "S"
                C_wind = -0.5
            Case "AP"
                ' Only AP, AS and A give positive values, so only these directions make the
                ' product positive when R_wind is positive.
                C_wind = 0.4
            Case "AS"
                C_wind = 0.4
            Case "A"
                C_wind = 0.8
        End Select

        ' Math.Round with one digit rounds halves to even, so a product of 0.25 becomes 0.2.
        Return CSng(System.Math.Round(dblBFT * R_wind * C_wind, 1))

    End Function

#Region " Dispose "

    ''' <summary>
    ''' Only records that Dispose has run, since no field holds a connection or reader to release.
    ''' </summary>
    Private disposedValue As Boolean       'Para detectar llamadas redundantes

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The empty block makes a first call and a repeated call behave the same.
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements System.IDisposable.Dispose
        ' No cambie este código. Coloque el código de limpieza anterior
        ' en el Dispose(ByVal disposing As Boolean).
        Dispose(True)
        ' The class declares no finalizer, so this call changes no cleanup here.
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
