''' <summary>
''' Builds one chart point over a time window. The constructor turns a grouping type and subrange
''' text into a start and end time, splits that window into legs between consecutive port reports
''' from the database, builds a clsEEOILeg per leg and sums the legs into the Y_Value properties.
''' Each grouping runs three queries in order: the type of the first report after the window start,
''' the port held when the window opens, then the port reports inside the window. The window is
''' stored in datDateInitial and datDateFinal first, because the queries and funNextLegStart read
''' it. Query errors show a message box, and the totals are summed from whatever legs exist.
''' </summary>
Public Class clsEEOIGraphPoint
    Implements IDisposable

#Region "Declarations"

    ''' <summary>
    ''' Every date-range grouping checks that this is not empty before it queries, so an empty value
    ''' leaves the point with no legs and all Y values at zero. The voyage-number and master
    ''' groupings do not check it; their query failures end in the Catch blocks instead.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' The caller's range start. The ungrouped case may raise it to the fixed start, and every
    ''' other grouping treats it as a lower bound for its own window.
    ''' </summary>
    Public Property DateInitial As Date
    ''' <summary>
    ''' The caller's range end. The subranged groupings treat it as a day: they compare against it
    ''' plus 23:59, so a value at midnight admits that whole last day.
    ''' </summary>
    Public Property DateFinal As Date
    Public Property Hours As Single
    ''' <summary>
    ''' The category label for the chart. It is the subrange text when one is given, and otherwise
    ''' the two short dates of the caller's range joined by " - ".
    ''' </summary>
    Public Property X_Value As String
    ''' <summary>
    ''' Summed leg EEOILi times 1,000,000 divided by summed leg EEOIMi. It is 0 when the tonne-mile
    ''' sum is 0, so an empty window never divides by zero.
    ''' </summary>
    Public Property Y_ValueEEOI As Double
    ''' <summary>
    ''' The plain sum of every leg's Distance over the window.
    ''' </summary>
    Public Property Y_ValueDistance As Double
    ''' <summary>
    ''' The sum of every leg's CargoOnBoard. It is a total across legs, not an average, so a window
    ''' with more legs reports a larger figure.
    ''' </summary>
    Public Property Y_ValueCargoCarried As Double
    ''' <summary>
    ''' The hours-weighted mean of the leg weather factors, or 0 when the legs add up to no hours.
    ''' </summary>
    Public Property Y_ValueWeatherFactor As Double
    ''' <summary>
    ''' The same sum as EEOILi: the total of every leg's EEOILi.
    ''' </summary>
    Public Property Y_ValueCO2 As Double
    ''' <summary>
    ''' The total of every leg's EEOIMi. This is the same sum that forms the EEOI denominator.
    ''' </summary>
    Public Property Y_ValueToneMiles As Double

    Private WeatherSeaState As Single
    Private WeatherWindForce As Single
    Private WeatherHullDirection As String
    Private HourBegin As String
    Private HourEnd As String
    Private HoursSingle As Single

    ''' <summary>
    ''' The start of the window the queries actually use, after clamping. It is public, and
    ''' funNextLegStart reads its partner datDateFinal, so both must be set before any leg is
    ''' created.
    ''' </summary>
    Public datDateInitial As Date
    ''' <summary>
    ''' The inclusive end of the queried window. In-window report ends are clamped to it, and the
    ''' closing leg always runs up to it.
    ''' </summary>
    Public datDateFinal As Date

    ''' <summary>
    ''' The outer lower limit passed by the caller. Every grouping raises its window start to at
    ''' least this value.
    ''' </summary>
    Private datDateInitialFixed As Date
    ''' <summary>
    ''' The outer upper limit passed by the caller. Used with 23:59 added, it caps the end of the
    ''' subranged windows; the ungrouped and voyage-number cases do not read it.
    ''' </summary>
    Private datDateFinalFixed As Date

    ''' <summary>
    ''' Accumulates leg EEOILi values in the summing loop. It starts at 0 in the constructor, so
    ''' each point sums only its own legs.
    ''' </summary>
    Private EEOILi As Double ' Sum of EEoi_i
    ''' <summary>
    ''' Accumulates leg EEOIMi values. It is the denominator of the EEOI value and is tested for
    ''' zero before dividing.
    ''' </summary>
    Private EEOIMi As Double ' Sum of EEoi_M_i

    ''' <summary>
    ''' The vessel handed unchanged to every clsEEOILeg that this point builds.
    ''' </summary>
    Private Vessel As clsVessel

    Private FuelsUsed As List(Of String) = New List(Of String)

    Private EEOILeg As clsEEOILeg
    ''' <summary>
    ''' Holds the legs as clsEEOILeg objects in the order the loop creates them, which is ascending
    ''' report end time. The summing loop casts each item back with TryCast.
    ''' </summary>
    Private EEOILegs As ArrayList = New ArrayList
#End Region

#Region "Methods"
    ''' <summary>
    ''' The constructor does all the work. It picks the window by GroupingType, which must exactly
    ''' match one of the Case strings. Subrange holds the text of one group: a day, a year-month, a
    ''' year-quarter, a voyage number, or a text ending with two dates. The fixed dates bound every
    ''' window, and the connection string is the vessel's database. A GroupingType with no matching
    ''' Case builds no legs, so every Y value stays 0.
    ''' </summary>
    Public Sub New(ByRef refVessel As clsVessel, FuelsUsed As List(Of String), DateInitial As Date, DateFinal As Date, DateInitialFixed As Date, DateFinalFixed As Date, Subrange As String, GroupingType As String, VesselConnectionString As String)

        ' The running start of the next leg. The opening-port query sets it, and the loop advances
        ' it after each report. Declared without a value, it keeps the Date default when no
        ' earlier port report is found.
        Dim PortDateCharegeOBToTimestamp As Date
        ' The cargo the next leg will carry. It is read from the report that starts that leg, so
        ' each report's cargo applies to the leg that follows it.
        Dim PortLegCargoOnBoard As Double
        ' This local hides the field of the same name, so inside the constructor each new leg goes
        ' only into this variable and EEOILegs.
        Dim EEOILeg As clsEEOILeg

        Vessel = refVessel
        ' Inside the constructor the name FuelsUsed refers to the parameter, so every leg built
        ' below receives the caller's list directly.
        FuelsUsed = FuelsUsed
        ' The list is created empty with the instance; clearing it here makes sure the summing
        ' loop sees only legs from this constructor.
        EEOILegs.Clear()

        ' The value is written to the backing field, so the property setter is bypassed and the
        ' queries below read this connection string directly.
        _ConnectionString = VesselConnectionString

        _DateInitial = DateInitial
        _DateFinal = DateFinal

        datDateInitialFixed = DateInitialFixed
        datDateFinalFixed = DateFinalFixed

        EEOILi = 0
        EEOIMi = 0

        ' A non-empty Subrange is shown as given. For example a monthly group labels its point
        ' with its year-month text rather than a date range.
        If Subrange <> "" Then
            _X_Value = Subrange
        Else
            ' ToShortDateString follows the current culture, so the label text depends on the
            ' machine's regional settings.
            _X_Value = _DateInitial.ToShortDateString & " - " & _DateFinal.ToShortDateString
        End If
        _Y_ValueEEOI = 0
        _Y_ValueDistance = 0
        _Y_ValueCargoCarried = 0
        _Y_ValueWeatherFactor = 0
        _Y_ValueCO2 = 0
        _Y_ValueToneMiles = 0

        ' These cases share one structure and differ only in how the window is derived. The
        ' matching is exact and case-sensitive, and there is no Case Else.
        Select Case GroupingType
            Case "-none-"
                ' With no connection string this grouping skips every query, leaving zero legs and
                ' an all-zero point.
                If _ConnectionString <> "" Then

                    ' The ToBinary values order the same way as the ticks when both dates have the
                    ' same Kind, as plain CDate and New Date values do. So this raises the range
                    ' start to at least the fixed start.
                    If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                        _DateInitial = datDateInitialFixed
                    End If
                    ' The end is also raised to the fixed start, not capped by the fixed end. A
                    ' range ending before the fixed start therefore collapses to the single
                    ' instant at that start.
                    If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then
                        _DateFinal = datDateInitialFixed
                    End If

                    datDateInitial = _DateInitial
                    ' An end at exactly midnight is taken as a whole day. For example, midnight of
                    ' day 10 becomes day 10 at 23:59, while an end of day 10 at 18:30 is kept as
                    ' 18:30.
                    If _DateFinal.Hour = 0 And _DateFinal.Minute = 0 Then
                        datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                    Else
                        datDateFinal = _DateFinal
                    End If

                    Dim Port As String = "-none-"
                    Dim NextPort As String = "-none-"
                    Dim HourLeg As Double
                    Dim MinuteLeg As Double

                    ' One connection object serves all three queries. It is opened before, and
                    ' closed after, each reader, and the Catch blocks close it too, so a failed
                    ' query does not leave it open for the next one.
                    Dim sqlConnection1 As New SqlClient.SqlConnection(_ConnectionString)

                    Dim PortEndType As String = ""

                    ' Finds the first non-deleted report, by end date and then Count, that is
                    ' linked to a fuel operation dated after the window start. Only its Type is
                    ' used, to decide how the opening port is looked up.
                    Dim strSQLCommand As String = "SELECT DRItems.ItemStamp, DRItems.Type FROM DRItems INNER JOIN DRFuelOperation ON DRItems.ItemStamp=DRFuelOperation.DRItemItemStamp AND DRItems.IsDeleted='False' AND DRFuelOperation.OperationDate>@DateInitial ORDER BY DRItems.DateEnd ASC, DRItems.Count ASC"
                    Dim sqlCommand1 As New SqlClient.SqlCommand(strSQLCommand, sqlConnection1)

                    ' The parameter takes the clamped window start, so the probe looks after the
                    ' same instant the later queries use.
                    sqlCommand1.Parameters.AddWithValue("@DateInitial", datDateInitial)

                    Try

                        Dim sqlReader As SqlClient.SqlDataReader

                        sqlConnection1.Open()
                        sqlReader = sqlCommand1.ExecuteReader()

                        ' Only the first row matters. No row leaves PortEndType empty, and a null
                        ' Type gives "err". Both fall through to the look-back query below.
                        If sqlReader.Read Then
                            If sqlReader("Type") IsNot DBNull.Value Then
                                PortEndType = sqlReader("Type").ToString
                            Else
                                PortEndType = "err"
                            End If
                        End If

                        sqlReader.Close()
                        sqlConnection1.Close()

                    Catch ex As Exception
                        sqlConnection1.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    Dim strSQLStringPre As String = ""
                    ' When the first report after the start is a port report, the opening port is
                    ' the port report ending exactly at the window start. Otherwise it is the most
                    ' recent port report ending before the start; the descending order puts that
                    ' report first.
                    If PortEndType = "Port" Then
                        strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd=@DateInitial ORDER BY DateEnd ASC, Count ASC"
                    Else
                        strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd<@DateInitial ORDER BY DateEnd DESC, Count DESC"
                    End If

                    Dim sqlCommand0 As New SqlClient.SqlCommand(strSQLStringPre, sqlConnection1)

                    sqlCommand0.Parameters.AddWithValue("@DateInitial", datDateInitial)

                    Try

                        Dim sqlReader As SqlClient.SqlDataReader

                        sqlConnection1.Open()
                        sqlReader = sqlCommand0.ExecuteReader()

                        ' Only the first row is read. If there is none, Port and NextPort stay
                        ' "-none-", the cargo stays 0 and the running start keeps its default, so
                        ' the first leg is built from those values.
                        If sqlReader.Read Then
                            If sqlReader("PortName") IsNot DBNull.Value Then
                                Port = sqlReader("PortName").ToString
                            Else
                                Port = "-none-"
                            End If
                            ' The opening report's next port is the first leg's destination only
                            ' until the loop replaces it with the first in-window report's port
                            ' name.
                            If sqlReader("NextPortName") IsNot DBNull.Value Then
                                NextPort = sqlReader("NextPortName").ToString
                            Else
                                NextPort = "-none-"
                            End If
                            If sqlReader("HourEnd") IsNot DBNull.Value Then
                                ' HourEnd is expected as five characters, two-digit hours and
                                ' minutes with one separator between them. For example "14:30"
                                ' adds 14 hours and 30 minutes. Any other length, or a null, adds
                                ' nothing, so the report ends at the midnight of its DateEnd.
                                If sqlReader("HourEnd").ToString.Length = 5 Then
                                    ' The two-character substring is converted to Double
                                    ' implicitly. A non-numeric pair such as "ab" throws, and the
                                    ' Catch shows the message.
                                    HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                    MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                                Else
                                    HourLeg = 0
                                    MinuteLeg = 0
                                End If
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                            If sqlReader("DateEnd") IsNot DBNull.Value Then
                                PortDateCharegeOBToTimestamp = CDate(sqlReader("DateEnd"))
                                PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddHours(HourLeg)
                                PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddMinutes(MinuteLeg)
                                ' An opening report ending before the window is pulled forward to
                                ' the window start, so the first leg never begins outside the
                                ' window. For example, a port left three days before a window that
                                ' starts at 00:00 gives a start of 00:00.
                                If PortDateCharegeOBToTimestamp.ToBinary < datDateInitial.ToBinary Then PortDateCharegeOBToTimestamp = datDateInitial
                            Else
                                ' With no end date, the opening leg starts at the window start.
                                PortDateCharegeOBToTimestamp = datDateInitial
                            End If
                            ' The opening report's cargo becomes the cargo of the first leg,
                            ' including when that leg runs to the first in-window report.
                            If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                                PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                            Else
                                PortLegCargoOnBoard = 0
                            End If
                        End If

                        sqlReader.Close()
                        sqlConnection1.Close()

                    Catch ex As Exception
                        sqlConnection1.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' The bounds are inclusive on DateEnd only, so a report dated on the final day
                    ' is included whatever its HourEnd. Its combined end time is then clamped
                    ' below.
                    Dim strSQLString As String = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND (DateEnd>=@DateInitial) AND (DateEnd<=@DateFinal) ORDER BY DateEnd ASC, Count ASC"
                    Dim sqlCommand2 As New SqlClient.SqlCommand(strSQLString, sqlConnection1)

                    sqlCommand2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                    sqlCommand2.Parameters.AddWithValue("@DateFinal", datDateFinal)

                    Try

                        Dim sqlReader As SqlClient.SqlDataReader

                        sqlConnection1.Open()
                        sqlReader = sqlCommand2.ExecuteReader()

                        ' Each row closes the current leg at that report's end and opens the next
                        ' one. The order by DateEnd then Count keeps legs in sequence when several
                        ' reports share a day.
                        Do While sqlReader.Read
                            If sqlReader("PortName") IsNot DBNull.Value Then
                                ' The report's own port is the destination of the leg that ends
                                ' here. It then becomes the current port for the following leg.
                                NextPort = sqlReader("PortName").ToString
                            Else
                                NextPort = "-none-"
                            End If
                            If sqlReader("HourEnd") IsNot DBNull.Value Then
                                If sqlReader("HourEnd").ToString.Length = 5 Then
                                    HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                    MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                                Else
                                    HourLeg = 0
                                    MinuteLeg = 0
                                End If
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                            Dim PortDateChargeOBToTimestamp_ As Date
                            If sqlReader("DateEnd") IsNot DBNull.Value Then
                                PortDateChargeOBToTimestamp_ = CDate(sqlReader("DateEnd"))
                                PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddHours(HourLeg)
                                PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddMinutes(MinuteLeg)
                                ' A report whose hour pushes it past the window end is cut back to
                                ' datDateFinal. For example, a report on the final day at 23:59 is
                                ' kept, and an hour beyond the window end is clamped to it.
                                If PortDateChargeOBToTimestamp_.ToBinary > datDateFinal.ToBinary Then
                                    PortDateChargeOBToTimestamp_ = datDateFinal
                                End If
                            Else
                                ' A report with no end date closes its leg at the window end.
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            End If
                            ' If the running start already equals this report's end, the leg would
                            ' have zero length. Instead it spans from the window start to that
                            ' end. This happens, for example, when two reports end at the same
                            ' minute.
                            If PortDateCharegeOBToTimestamp = PortDateChargeOBToTimestamp_ Then
                                EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, datDateInitial, PortDateChargeOBToTimestamp_, _ConnectionString)
                            Else
                                EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, PortDateChargeOBToTimestamp_, _ConnectionString)
                            End If
                            ' The leg is stored before the running values advance, so it keeps
                            ' this report's start, end, ports and cargo.
                            Me.EEOILegs.Add(EEOILeg)
                            ' The port just reached becomes the origin of the next leg, and its
                            ' next port, read just below, becomes that leg's provisional
                            ' destination.
                            Port = NextPort
                            If sqlReader("NextPortName") IsNot DBNull.Value Then
                                NextPort = sqlReader("NextPortName").ToString
                            Else
                                NextPort = "-none-"
                            End If
                            If sqlReader("HourEnd") IsNot DBNull.Value Then
                                If sqlReader("HourEnd").ToString.Length = 5 Then
                                    HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                    MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                                Else
                                    HourLeg = 0
                                    MinuteLeg = 0
                                End If
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                            If sqlReader("DateEnd") IsNot DBNull.Value Then
                                ' When a report names the same port as both current and next, the
                                ' next leg starts one minute after this report's end, unless that
                                ' end is the window end. Otherwise it starts at that end, so
                                ' consecutive legs share the boundary time.
                                PortDateCharegeOBToTimestamp = funNextLegStart(Port, NextPort, PortDateChargeOBToTimestamp_)
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            Else
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            End If
                            ' This report's cargo is carried by the leg that starts here, not by
                            ' the leg that ended here.
                            If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                                PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                            Else
                                PortLegCargoOnBoard = 0
                            End If
                        Loop
                        ' If the running start has not reached the window end, one closing leg
                        ' runs from it to datDateFinal. When the window holds no port reports at
                        ' all, this single leg covers the whole window from the opening port. When
                        ' the last report is clamped to the window end, no closing leg is added.
                        If PortDateCharegeOBToTimestamp <> datDateFinal Then
                            EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, datDateFinal, _ConnectionString)
                            Me.EEOILegs.Add(EEOILeg)
                        End If

                        sqlReader.Close()
                        sqlConnection1.Close()

                    Catch ex As Exception
                        ' On failure the legs already added stay in the list, and the summing
                        ' after the Select works on that partial set.
                        sqlConnection1.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

            ' A daily point queries one calendar day cut to the caller's and fixed ranges. It
            ' builds legs exactly as the ungrouped case does.
            Case "Daily"
                If _ConnectionString <> "" Then

                    ' CDate parses Subrange with the current culture. Unparseable text throws
                    ' outside any Try, so the constructor itself fails.
                    datDateInitial = CDate(Subrange)
                    ' The day runs from 00:00 to 23:59, so a report ending in the last minute of
                    ' the day is still inside the window.
                    datDateFinal = CDate(Subrange).AddHours(23).AddMinutes(59)

                    ' Four clamps follow: start at or after the fixed start, end at or before the
                    ' fixed end plus 23:59, then the same against the caller's range. For example,
                    ' a day equal to the caller's start day with that start at 06:00 opens at
                    ' 06:00 instead of 00:00.
                    If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                        datDateInitial = datDateInitialFixed
                    End If
                    If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                        datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                    End If
                    If datDateInitial.ToBinary < _DateInitial.ToBinary Then
                        datDateInitial = _DateInitial
                    End If
                    ' The caller's end is treated as a day, so 23:59 is added before comparing. A
                    ' caller end of day 5 at midnight still lets day 5 run to 23:59.
                    If datDateFinal.ToBinary > _DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                        datDateFinal = _DateFinal.AddHours(23).AddMinutes(59)
                    End If

                    Dim Port As String = "-none-"
                    Dim NextPort As String = "-none-"
                    Dim HourLeg As Double
                    Dim MinuteLeg As Double

                    Dim sqlConnection1 As New SqlClient.SqlConnection(_ConnectionString)

                    Dim PortEndType As String = ""

                    ' This is the same first-report probe as in the ungrouped case, but its
                    ' parameter is the day's clamped start.
                    Dim strSQLCommand As String = "SELECT DRItems.ItemStamp, DRItems.Type FROM DRItems INNER JOIN DRFuelOperation ON DRItems.ItemStamp=DRFuelOperation.DRItemItemStamp AND DRItems.IsDeleted='False' AND DRFuelOperation.OperationDate>@DateInitial ORDER BY DRItems.DateEnd ASC, DRItems.Count ASC"
                    Dim sqlCommand1 As New SqlClient.SqlCommand(strSQLCommand, sqlConnection1)

                    sqlCommand1.Parameters.AddWithValue("@DateInitial", datDateInitial)

                    Try

                        Dim sqlReader As SqlClient.SqlDataReader

                        sqlConnection1.Open()
                        sqlReader = sqlCommand1.ExecuteReader()

                        If sqlReader.Read Then
                            If sqlReader("Type") IsNot DBNull.Value Then
                                PortEndType = sqlReader("Type").ToString
                            Else
                                PortEndType = "err"
                            End If
                        End If

                        sqlReader.Close()
                        sqlConnection1.Close()

                    Catch ex As Exception
                        sqlConnection1.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    Dim strSQLStringPre As String = ""
                    ' When the first report after the day's start is a port report, only a port
                    ' report ending exactly at that start can open the day.
                    If PortEndType = "Port" Then
                        strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd=@DateInitial ORDER BY DateEnd ASC, Count ASC"
                    Else
                        strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd<@DateInitial ORDER BY DateEnd DESC, Count DESC"
                    End If

                    Dim sqlCommand0 As New SqlClient.SqlCommand(strSQLStringPre, sqlConnection1)

                    sqlCommand0.Parameters.AddWithValue("@DateInitial", datDateInitial)

                    Try

                        Dim sqlReader As SqlClient.SqlDataReader

                        sqlConnection1.Open()
                        sqlReader = sqlCommand0.ExecuteReader()

                        ' The opening report found here decides which port the day's first leg
                        ' leaves from and what cargo it carries.
                        If sqlReader.Read Then
                            If sqlReader("PortName") IsNot DBNull.Value Then
                                Port = sqlReader("PortName").ToString
                            Else
                                Port = "-none-"
                            End If
                            If sqlReader("NextPortName") IsNot DBNull.Value Then
                                NextPort = sqlReader("NextPortName").ToString
                            Else
                                NextPort = "-none-"
                            End If
                            If sqlReader("HourEnd") IsNot DBNull.Value Then
                                If sqlReader("HourEnd").ToString.Length = 5 Then
                                    HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                    MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                                Else
                                    HourLeg = 0
                                    MinuteLeg = 0
                                End If
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                            If sqlReader("DateEnd") IsNot DBNull.Value Then
                                PortDateCharegeOBToTimestamp = CDate(sqlReader("DateEnd"))
                                PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddHours(HourLeg)
                                PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddMinutes(MinuteLeg)
                                If PortDateCharegeOBToTimestamp.ToBinary < datDateInitial.ToBinary Then PortDateCharegeOBToTimestamp = datDateInitial
                            Else
                                PortDateCharegeOBToTimestamp = datDateInitial
                            End If
                            If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                                PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                            Else
                                PortLegCargoOnBoard = 0
                            End If
                        End If

                        sqlReader.Close()
                        sqlConnection1.Close()

                    Catch ex As Exception
                        sqlConnection1.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' Only the reports ending within this day are walked, so a day with no port
                    ' report becomes one leg across the whole day.
                    Dim strSQLString As String = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND (DateEnd>=@DateInitial) AND (DateEnd<=@DateFinal) ORDER BY DateEnd ASC, Count ASC"
                    Dim sqlCommand2 As New SqlClient.SqlCommand(strSQLString, sqlConnection1)

                    sqlCommand2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                    sqlCommand2.Parameters.AddWithValue("@DateFinal", datDateFinal)

                    Try

                        Dim sqlReader As SqlClient.SqlDataReader

                        sqlConnection1.Open()
                        sqlReader = sqlCommand2.ExecuteReader()

                        ' The loop is the same leg walk as in the ungrouped case, bounded by the
                        ' day's window.
                        Do While sqlReader.Read
                            If sqlReader("PortName") IsNot DBNull.Value Then
                                NextPort = sqlReader("PortName").ToString
                            Else
                                NextPort = "-none-"
                            End If
                            If sqlReader("HourEnd") IsNot DBNull.Value Then
                                If sqlReader("HourEnd").ToString.Length = 5 Then
                                    HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                    MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                                Else
                                    HourLeg = 0
                                    MinuteLeg = 0
                                End If
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                            Dim PortDateChargeOBToTimestamp_ As Date
                            If sqlReader("DateEnd") IsNot DBNull.Value Then
                                PortDateChargeOBToTimestamp_ = CDate(sqlReader("DateEnd"))
                                PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddHours(HourLeg)
                                PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddMinutes(MinuteLeg)
                                If PortDateChargeOBToTimestamp_.ToBinary > datDateFinal.ToBinary Then
                                    PortDateChargeOBToTimestamp_ = datDateFinal
                                End If
                            Else
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            End If
                            ' A leg whose start equals its end is widened back to the start of the
                            ' day.
                            If PortDateCharegeOBToTimestamp = PortDateChargeOBToTimestamp_ Then
                                EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, datDateInitial, PortDateChargeOBToTimestamp_, _ConnectionString)
                            Else
                                EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, PortDateChargeOBToTimestamp_, _ConnectionString)
                            End If
                            Me.EEOILegs.Add(EEOILeg)
                            Port = NextPort
                            If sqlReader("NextPortName") IsNot DBNull.Value Then
                                NextPort = sqlReader("NextPortName").ToString
                            Else
                                NextPort = "-none-"
                            End If
                            If sqlReader("HourEnd") IsNot DBNull.Value Then
                                If sqlReader("HourEnd").ToString.Length = 5 Then
                                    HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                    MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                                Else
                                    HourLeg = 0
                                    MinuteLeg = 0
                                End If
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                            If sqlReader("DateEnd") IsNot DBNull.Value Then
                                ' Staying in the same port moves the next leg's start on by one
                                ' minute, unless this report ends at the window end.
                                PortDateCharegeOBToTimestamp = funNextLegStart(Port, NextPort, PortDateChargeOBToTimestamp_)
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            Else
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            End If
                            If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                                PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                            Else
                                PortLegCargoOnBoard = 0
                            End If
                        Loop
                        ' The day is closed with a final leg to 23:59, or to the clamped end,
                        ' unless the last report already reached it.
                        If PortDateCharegeOBToTimestamp <> datDateFinal Then
                            EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, datDateFinal, _ConnectionString)
                            Me.EEOILegs.Add(EEOILeg)
                        End If

                        sqlReader.Close()
                        sqlConnection1.Close()

                    Catch ex As Exception
                        sqlConnection1.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

            ' A monthly point queries one calendar month, cut to the caller's and fixed ranges.
            Case "Monthly"
                'Monthly EEOI
                If _ConnectionString <> "" Then

                    ' Subrange holds a four-digit year and, from the sixth character on, a month
                    ' number. The fifth character is skipped as a separator. CInt fails outside
                    ' any Try when either part is not a number, and a month outside 1 to 12 makes
                    ' New Date throw.
                    datDateInitial = New Date(CInt(Subrange.Substring(0, 4)), CInt(Subrange.Substring(5, Subrange.Length - 5)), 1)
                    ' DaysInMonth gives the last day, leap years included. For example, month 2
                    ' ends on day 29 in a leap year and on day 28 otherwise, in both cases at
                    ' 23:59.
                    datDateFinal = New Date(CInt(Subrange.Substring(0, 4)), CInt(Subrange.Substring(5, Subrange.Length - 5)), Date.DaysInMonth(CInt(Subrange.Substring(0, 4)), CInt(Subrange.Substring(5, Subrange.Length - 5))), 23, 59, 0)

                    ' The same four clamps as the daily case, so a month that starts before the
                    ' caller's range opens at the caller's start.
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


                    Dim Port As String = "-none-"
                    Dim NextPort As String = "-none-"
                    Dim HourLeg As Double
                    Dim MinuteLeg As Double

                    Dim sqlConnection1 As New SqlClient.SqlConnection(_ConnectionString)

                    Dim PortEndType As String = ""

                    ' Same first-report probe as the other groupings, taken from the month's
                    ' clamped start.
                    Dim strSQLCommand As String = "SELECT DRItems.ItemStamp, DRItems.Type FROM DRItems INNER JOIN DRFuelOperation ON DRItems.ItemStamp=DRFuelOperation.DRItemItemStamp AND DRItems.IsDeleted='False' AND DRFuelOperation.OperationDate>@DateInitial ORDER BY DRItems.DateEnd ASC, DRItems.Count ASC"
                    Dim sqlCommand1 As New SqlClient.SqlCommand(strSQLCommand, sqlConnection1)

                    sqlCommand1.Parameters.AddWithValue("@DateInitial", datDateInitial)

                    Try

                        Dim sqlReader As SqlClient.SqlDataReader

                        sqlConnection1.Open()
                        sqlReader = sqlCommand1.ExecuteReader()

                        If sqlReader.Read Then
                            If sqlReader("Type") IsNot DBNull.Value Then
                                PortEndType = sqlReader("Type").ToString
                            Else
                                PortEndType = "err"
                            End If
                        End If

                        sqlReader.Close()
                        sqlConnection1.Close()

                    Catch ex As Exception
                        sqlConnection1.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    Dim strSQLStringPre As String = ""
                    ' The month's opening port depends on whether the first report after the start
                    ' is a port report.
                    If PortEndType = "Port" Then
                        strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd=@DateInitial ORDER BY DateEnd ASC, Count ASC"
                    Else
                        strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd<@DateInitial ORDER BY DateEnd DESC, Count DESC"
                    End If

                    Dim sqlCommand0 As New SqlClient.SqlCommand(strSQLStringPre, sqlConnection1)

                    sqlCommand0.Parameters.AddWithValue("@DateInitial", datDateInitial)

                    Try

                        Dim sqlReader As SqlClient.SqlDataReader

                        sqlConnection1.Open()
                        sqlReader = sqlCommand0.ExecuteReader()

                        ' If no port report precedes the month, the first leg leaves from "-none-"
                        ' with zero cargo.
                        If sqlReader.Read Then
                            If sqlReader("PortName") IsNot DBNull.Value Then
                                Port = sqlReader("PortName").ToString
                            Else
                                Port = "-none-"
                            End If
                            If sqlReader("NextPortName") IsNot DBNull.Value Then
                                NextPort = sqlReader("NextPortName").ToString
                            Else
                                NextPort = "-none-"
                            End If
                            If sqlReader("HourEnd") IsNot DBNull.Value Then
                                If sqlReader("HourEnd").ToString.Length = 5 Then
                                    HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                    MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                                Else
                                    HourLeg = 0
                                    MinuteLeg = 0
                                End If
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                            If sqlReader("DateEnd") IsNot DBNull.Value Then
                                PortDateCharegeOBToTimestamp = CDate(sqlReader("DateEnd"))
                                PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddHours(HourLeg)
                                PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddMinutes(MinuteLeg)
                                If PortDateCharegeOBToTimestamp.ToBinary < datDateInitial.ToBinary Then PortDateCharegeOBToTimestamp = datDateInitial
                            Else
                                PortDateCharegeOBToTimestamp = datDateInitial
                            End If
                            If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                                PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                            Else
                                PortLegCargoOnBoard = 0
                            End If

                        End If

                        sqlReader.Close()
                        sqlConnection1.Close()

                    Catch ex As Exception
                        sqlConnection1.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' The walk covers every port report ending inside the month.
                    Dim strSQLString As String = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND (DateEnd>=@DateInitial) AND (DateEnd<=@DateFinal) ORDER BY DateEnd ASC, Count ASC"
                    Dim sqlCommand2 As New SqlClient.SqlCommand(strSQLString, sqlConnection1)

                    sqlCommand2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                    sqlCommand2.Parameters.AddWithValue("@DateFinal", datDateFinal)

                    Try

                        Dim sqlReader As SqlClient.SqlDataReader

                        sqlConnection1.Open()
                        sqlReader = sqlCommand2.ExecuteReader()

                        ' The loop is the same leg walk, so legs follow the reports in end-time
                        ' order through the month.
                        Do While sqlReader.Read
                            If sqlReader("PortName") IsNot DBNull.Value Then
                                NextPort = sqlReader("PortName").ToString
                            Else
                                NextPort = "-none-"
                            End If
                            If sqlReader("HourEnd") IsNot DBNull.Value Then
                                If sqlReader("HourEnd").ToString.Length = 5 Then
                                    HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                    MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                                Else
                                    HourLeg = 0
                                    MinuteLeg = 0
                                End If
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                            Dim PortDateChargeOBToTimestamp_ As Date
                            If sqlReader("DateEnd") IsNot DBNull.Value Then
                                PortDateChargeOBToTimestamp_ = CDate(sqlReader("DateEnd"))
                                PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddHours(HourLeg)
                                PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddMinutes(MinuteLeg)
                                If PortDateChargeOBToTimestamp_.ToBinary > datDateFinal.ToBinary Then
                                    PortDateChargeOBToTimestamp_ = datDateFinal
                                End If
                            Else
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            End If
                            ' A zero-length leg is widened back to the month's start.
                            If PortDateCharegeOBToTimestamp = PortDateChargeOBToTimestamp_ Then
                                EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, datDateInitial, PortDateChargeOBToTimestamp_, _ConnectionString)
                            Else
                                EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, PortDateChargeOBToTimestamp_, _ConnectionString)
                            End If
                            Me.EEOILegs.Add(EEOILeg)
                            Port = NextPort
                            If sqlReader("NextPortName") IsNot DBNull.Value Then
                                NextPort = sqlReader("NextPortName").ToString
                            Else
                                NextPort = "-none-"
                            End If
                            If sqlReader("HourEnd") IsNot DBNull.Value Then
                                If sqlReader("HourEnd").ToString.Length = 5 Then
                                    HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                    MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                                Else
                                    HourLeg = 0
                                    MinuteLeg = 0
                                End If
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                            If sqlReader("DateEnd") IsNot DBNull.Value Then
                                ' When the port is the same as the next port, the following leg
                                ' starts one minute later, unless this report ends at the window
                                ' end.
                                PortDateCharegeOBToTimestamp = funNextLegStart(Port, NextPort, PortDateChargeOBToTimestamp_)
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            Else
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            End If
                            If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                                PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                            Else
                                PortLegCargoOnBoard = 0
                            End If
                        Loop
                        ' The closing leg runs to the last minute of the month, or to the clamped
                        ' end.
                        If PortDateCharegeOBToTimestamp <> datDateFinal Then
                            EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, datDateFinal, _ConnectionString)
                            Me.EEOILegs.Add(EEOILeg)
                        End If

                        sqlReader.Close()
                        sqlConnection1.Close()

                    Catch ex As Exception
                        sqlConnection1.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

            ' A quarterly point queries one calendar quarter, cut to the caller's and fixed
            ' ranges.
            Case "Quarterly"
                'Quarterly EEOI
                If _ConnectionString <> "" Then

                    Dim Port As String = "-none-"
                    Dim NextPort As String = "-none-"
                    Dim HourLeg As Double
                    Dim MinuteLeg As Double

                    ' The suffix after the fifth character picks the quarter as I, II, III or IV.
                    ' Any other suffix matches no Case, so the window keeps the values already in
                    ' the two fields.
                    Select Case Subrange.Substring(5, Subrange.Length - 5)
                        Case "I"
                            datDateInitial = New Date(CInt(Subrange.Substring(0, 4)), 1, 1)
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

                    ' These are the same four clamps, applied after the quarter is chosen, so a
                    ' quarter outside the caller's range shrinks to the part that overlaps it.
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

                    Dim sqlConnection1 As New SqlClient.SqlConnection(_ConnectionString)

                    Dim PortEndType As String = ""

                    ' Same first-report probe as the other groupings, run from the quarter's
                    ' clamped start.
                    Dim strSQLCommand As String = "SELECT DRItems.ItemStamp, DRItems.Type FROM DRItems INNER JOIN DRFuelOperation ON DRItems.ItemStamp=DRFuelOperation.DRItemItemStamp AND DRItems.IsDeleted='False' AND DRFuelOperation.OperationDate>@DateInitial ORDER BY DRItems.DateEnd ASC, DRItems.Count ASC"
                    Dim sqlCommand1 As New SqlClient.SqlCommand(strSQLCommand, sqlConnection1)

                    sqlCommand1.Parameters.AddWithValue("@DateInitial", datDateInitial)

                    Try

                        Dim sqlReader As SqlClient.SqlDataReader

                        sqlConnection1.Open()
                        sqlReader = sqlCommand1.ExecuteReader()

                        If sqlReader.Read Then
                            If sqlReader("Type") IsNot DBNull.Value Then
                                PortEndType = sqlReader("Type").ToString
                            Else
                                PortEndType = "err"
                            End If
                        End If

                        sqlReader.Close()
                        sqlConnection1.Close()

                    Catch ex As Exception
                        sqlConnection1.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    Dim strSQLStringPre As String = ""
                    ' Chooses between an exact-start match and the latest port report before the
                    ' quarter, by the type of the first report.
                    If PortEndType = "Port" Then
                        strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd=@DateInitial ORDER BY DateEnd ASC, Count ASC"
                    Else
                        strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd<@DateInitial ORDER BY DateEnd DESC, Count DESC"
                    End If

                    Dim sqlCommand0 As New SqlClient.SqlCommand(strSQLStringPre, sqlConnection1)

                    sqlCommand0.Parameters.AddWithValue("@DateInitial", datDateInitial)

                    Try

                        Dim sqlReader As SqlClient.SqlDataReader

                        sqlConnection1.Open()
                        sqlReader = sqlCommand0.ExecuteReader()

                        ' The opening report gives the quarter's first origin port, its
                        ' provisional next port, its start time and its cargo.
                        If sqlReader.Read Then
                            If sqlReader("PortName") IsNot DBNull.Value Then
                                Port = sqlReader("PortName").ToString
                            Else
                                Port = "-none-"
                            End If
                            If sqlReader("NextPortName") IsNot DBNull.Value Then
                                NextPort = sqlReader("NextPortName").ToString
                            Else
                                NextPort = "-none-"
                            End If
                            If sqlReader("HourEnd") IsNot DBNull.Value Then
                                If sqlReader("HourEnd").ToString.Length = 5 Then
                                    HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                    MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                                Else
                                    HourLeg = 0
                                    MinuteLeg = 0
                                End If
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                            If sqlReader("DateEnd") IsNot DBNull.Value Then
                                PortDateCharegeOBToTimestamp = CDate(sqlReader("DateEnd"))
                                PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddHours(HourLeg)
                                PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddMinutes(MinuteLeg)
                                If PortDateCharegeOBToTimestamp.ToBinary < datDateInitial.ToBinary Then PortDateCharegeOBToTimestamp = datDateInitial
                            Else
                                PortDateCharegeOBToTimestamp = datDateInitial
                            End If
                            If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                                PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                            Else
                                PortLegCargoOnBoard = 0
                            End If

                        End If

                        sqlReader.Close()
                        sqlConnection1.Close()

                    Catch ex As Exception
                        sqlConnection1.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' Walks the port reports that end inside the quarter.
                    Dim strSQLString As String = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND (DateEnd>=@DateInitial) AND (DateEnd<=@DateFinal) ORDER BY DateEnd ASC, Count ASC"
                    Dim sqlCommand2 As New SqlClient.SqlCommand(strSQLString, sqlConnection1)

                    sqlCommand2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                    sqlCommand2.Parameters.AddWithValue("@DateFinal", datDateFinal)

                    Try

                        Dim sqlReader As SqlClient.SqlDataReader

                        sqlConnection1.Open()
                        sqlReader = sqlCommand2.ExecuteReader()

                        ' The same leg walk as the other groupings, one leg per in-window port
                        ' report.
                        Do While sqlReader.Read
                            If sqlReader("PortName") IsNot DBNull.Value Then
                                NextPort = sqlReader("PortName").ToString
                            Else
                                NextPort = "-none-"
                            End If
                            If sqlReader("HourEnd") IsNot DBNull.Value Then
                                If sqlReader("HourEnd").ToString.Length = 5 Then
                                    HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                    MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                                Else
                                    HourLeg = 0
                                    MinuteLeg = 0
                                End If
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                            Dim PortDateChargeOBToTimestamp_ As Date
                            If sqlReader("DateEnd") IsNot DBNull.Value Then
                                PortDateChargeOBToTimestamp_ = CDate(sqlReader("DateEnd"))
                                PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddHours(HourLeg)
                                PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddMinutes(MinuteLeg)
                                If PortDateChargeOBToTimestamp_.ToBinary > datDateFinal.ToBinary Then
                                    PortDateChargeOBToTimestamp_ = datDateFinal
                                End If
                            Else
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            End If
                            ' A leg whose start equals its end is widened back to the quarter's
                            ' start.
                            If PortDateCharegeOBToTimestamp = PortDateChargeOBToTimestamp_ Then
                                EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, datDateInitial, PortDateChargeOBToTimestamp_, _ConnectionString)
                            Else
                                EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, PortDateChargeOBToTimestamp_, _ConnectionString)
                            End If
                            Me.EEOILegs.Add(EEOILeg)
                            Port = NextPort
                            If sqlReader("NextPortName") IsNot DBNull.Value Then
                                NextPort = sqlReader("NextPortName").ToString
                            Else
                                NextPort = "-none-"
                            End If
                            If sqlReader("HourEnd") IsNot DBNull.Value Then
                                If sqlReader("HourEnd").ToString.Length = 5 Then
                                    HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                    MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                                Else
                                    HourLeg = 0
                                    MinuteLeg = 0
                                End If
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                            If sqlReader("DateEnd") IsNot DBNull.Value Then
                                ' When the port is the same as the next port, the following leg
                                ' starts one minute later, unless this report ends at the window
                                ' end.
                                PortDateCharegeOBToTimestamp = funNextLegStart(Port, NextPort, PortDateChargeOBToTimestamp_)
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            Else
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            End If
                            If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                                PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                            Else
                                PortLegCargoOnBoard = 0
                            End If
                        Loop
                        ' The closing leg runs to the quarter's end unless the last report already
                        ' reached it.
                        If PortDateCharegeOBToTimestamp <> datDateFinal Then
                            EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, datDateFinal, _ConnectionString)
                            Me.EEOILegs.Add(EEOILeg)
                        End If

                        sqlReader.Close()
                        sqlConnection1.Close()

                    Catch ex As Exception
                        sqlConnection1.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

            ' A yearly point queries one calendar year, cut to the caller's and fixed ranges.
            Case "Yearly"
                'Yearly EEOI
                If _ConnectionString <> "" Then

                    ' Only the first four characters are read, as the year. The window runs from
                    ' month 1 day 1 at 00:00 to month 12 day 31 at 23:59.
                    datDateInitial = New Date(CInt(Subrange.Substring(0, 4)), 1, 1)
                    datDateFinal = New Date(CInt(Subrange.Substring(0, 4)), 12, 31, 23, 59, 0)

                    ' The four clamps trim the year to the caller's and fixed ranges. For example,
                    ' a year that starts before the fixed start opens at the fixed start.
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

                    Dim Port As String = "-none-"
                    Dim NextPort As String = "-none-"
                    Dim HourLeg As Double
                    Dim MinuteLeg As Double

                    Dim sqlConnection1 As New SqlClient.SqlConnection(_ConnectionString)

                    Dim PortEndType As String = ""

                    ' Same first-report probe as the other groupings, from the year's clamped
                    ' start.
                    Dim strSQLCommand As String = "SELECT DRItems.ItemStamp, DRItems.Type FROM DRItems INNER JOIN DRFuelOperation ON DRItems.ItemStamp=DRFuelOperation.DRItemItemStamp AND DRItems.IsDeleted='False' AND DRFuelOperation.OperationDate>@DateInitial ORDER BY DRItems.DateEnd ASC, DRItems.Count ASC"
                    Dim sqlCommand1 As New SqlClient.SqlCommand(strSQLCommand, sqlConnection1)

                    sqlCommand1.Parameters.AddWithValue("@DateInitial", datDateInitial)

                    Try

                        Dim sqlReader As SqlClient.SqlDataReader

                        sqlConnection1.Open()
                        sqlReader = sqlCommand1.ExecuteReader()

                        If sqlReader.Read Then
                            If sqlReader("Type") IsNot DBNull.Value Then
                                PortEndType = sqlReader("Type").ToString
                            Else
                                PortEndType = "err"
                            End If
                        End If

                        sqlReader.Close()
                        sqlConnection1.Close()

                    Catch ex As Exception
                        sqlConnection1.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    Dim strSQLStringPre As String = ""
                    ' The year's opening port is looked up the same two ways as in the other
                    ' groupings.
                    If PortEndType = "Port" Then
                        strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd=@DateInitial ORDER BY DateEnd ASC, Count ASC"
                    Else
                        strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd<@DateInitial ORDER BY DateEnd DESC, Count DESC"
                    End If

                    Dim sqlCommand0 As New SqlClient.SqlCommand(strSQLStringPre, sqlConnection1)

                    sqlCommand0.Parameters.AddWithValue("@DateInitial", datDateInitial)

                    Try

                        Dim sqlReader As SqlClient.SqlDataReader

                        sqlConnection1.Open()
                        sqlReader = sqlCommand0.ExecuteReader()

                        ' The first returned row supplies the origin, the provisional next port,
                        ' the start and the cargo for the year's first leg.
                        If sqlReader.Read Then
                            If sqlReader("PortName") IsNot DBNull.Value Then
                                Port = sqlReader("PortName").ToString
                            Else
                                Port = "-none-"
                            End If
                            If sqlReader("NextPortName") IsNot DBNull.Value Then
                                NextPort = sqlReader("NextPortName").ToString
                            Else
                                NextPort = "-none-"
                            End If
                            If sqlReader("HourEnd") IsNot DBNull.Value Then
                                If sqlReader("HourEnd").ToString.Length = 5 Then
                                    HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                    MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                                Else
                                    HourLeg = 0
                                    MinuteLeg = 0
                                End If
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                            If sqlReader("DateEnd") IsNot DBNull.Value Then
                                PortDateCharegeOBToTimestamp = CDate(sqlReader("DateEnd"))
                                PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddHours(HourLeg)
                                PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddMinutes(MinuteLeg)
                                If PortDateCharegeOBToTimestamp.ToBinary < datDateInitial.ToBinary Then PortDateCharegeOBToTimestamp = datDateInitial
                            Else
                                PortDateCharegeOBToTimestamp = datDateInitial
                            End If
                            If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                                PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                            Else
                                PortLegCargoOnBoard = 0
                            End If

                        End If

                        sqlReader.Close()
                        sqlConnection1.Close()

                    Catch ex As Exception
                        sqlConnection1.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try


                    ' Walks every port report ending within the year, in end-time order.
                    Dim strSQLString As String = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND (DateEnd>=@DateInitial) AND (DateEnd<=@DateFinal) ORDER BY DateEnd ASC, Count ASC"
                    Dim sqlCommand2 As New SqlClient.SqlCommand(strSQLString, sqlConnection1)

                    sqlCommand2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                    sqlCommand2.Parameters.AddWithValue("@DateFinal", datDateFinal)

                    Try

                        Dim sqlReader As SqlClient.SqlDataReader

                        sqlConnection1.Open()
                        sqlReader = sqlCommand2.ExecuteReader()

                        ' The same leg walk as the other groupings.
                        Do While sqlReader.Read
                            If sqlReader("PortName") IsNot DBNull.Value Then
                                NextPort = sqlReader("PortName").ToString
                            Else
                                NextPort = "-none-"
                            End If
                            If sqlReader("HourEnd") IsNot DBNull.Value Then
                                If sqlReader("HourEnd").ToString.Length = 5 Then
                                    HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                    MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                                Else
                                    HourLeg = 0
                                    MinuteLeg = 0
                                End If
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                            Dim PortDateChargeOBToTimestamp_ As Date
                            If sqlReader("DateEnd") IsNot DBNull.Value Then
                                PortDateChargeOBToTimestamp_ = CDate(sqlReader("DateEnd"))
                                PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddHours(HourLeg)
                                PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddMinutes(MinuteLeg)
                                If PortDateChargeOBToTimestamp_.ToBinary > datDateFinal.ToBinary Then
                                    PortDateChargeOBToTimestamp_ = datDateFinal
                                End If
                            Else
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            End If
                            ' A zero-length leg is widened back to the year's start.
                            If PortDateCharegeOBToTimestamp = PortDateChargeOBToTimestamp_ Then
                                EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, datDateInitial, PortDateChargeOBToTimestamp_, _ConnectionString)
                            Else
                                EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, PortDateChargeOBToTimestamp_, _ConnectionString)
                            End If
                            Me.EEOILegs.Add(EEOILeg)
                            Port = NextPort
                            If sqlReader("NextPortName") IsNot DBNull.Value Then
                                NextPort = sqlReader("NextPortName").ToString
                            Else
                                NextPort = "-none-"
                            End If
                            If sqlReader("HourEnd") IsNot DBNull.Value Then
                                If sqlReader("HourEnd").ToString.Length = 5 Then
                                    HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                    MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                                Else
                                    HourLeg = 0
                                    MinuteLeg = 0
                                End If
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                            If sqlReader("DateEnd") IsNot DBNull.Value Then
                                ' When the port is the same as the next port, the following leg
                                ' starts one minute later, unless this report ends at the window
                                ' end.
                                PortDateCharegeOBToTimestamp = funNextLegStart(Port, NextPort, PortDateChargeOBToTimestamp_)
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            Else
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            End If
                            If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                                PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                            Else
                                PortLegCargoOnBoard = 0
                            End If
                        Loop
                        ' The closing leg runs to the year's end, or to the clamped end, unless
                        ' the last report already reached it.
                        If PortDateCharegeOBToTimestamp <> datDateFinal Then
                            EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, datDateFinal, _ConnectionString)
                            Me.EEOILegs.Add(EEOILeg)
                        End If

                        sqlReader.Close()
                        sqlConnection1.Close()

                    Catch ex As Exception
                        sqlConnection1.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                End If

            ' A point for one owner voyage number: the window runs from the voyage's first header
            ' start to its last header end.
            Case "By owner voyage number"
                'By Owner Voyage Number
                FixSingleOwnerVoyageNumberDates("OVN", Subrange)

                Dim Port As String = "-none-"
                Dim NextPort As String = "-none-"
                Dim HourLeg As Double
                Dim MinuteLeg As Double

                ' An empty or "-none-" voyage number falls back to the caller's full range. That
                ' range is not given 23:59 and is not clamped here.
                Select Case Subrange
                    Case ""
                        datDateInitial = _DateInitial
                        datDateFinal = _DateFinal
                    Case "-none-"
                        datDateInitial = _DateInitial
                        datDateFinal = _DateFinal
                End Select

                ' This branch does not test for an empty connection string. Opening with one
                ' fails, and the message box and Catch handling apply.
                Dim sqlConnection1 As New SqlClient.SqlConnection(_ConnectionString)

                Dim PortEndType As String = ""

                ' Same first-report probe, run from the voyage start.
                Dim strSQLCommand As String = "SELECT DRItems.ItemStamp, DRItems.Type FROM DRItems INNER JOIN DRFuelOperation ON DRItems.ItemStamp=DRFuelOperation.DRItemItemStamp AND DRItems.IsDeleted='False' AND DRFuelOperation.OperationDate>@DateInitial ORDER BY DRItems.DateEnd ASC, DRItems.Count ASC"
                Dim sqlCommand1 As New SqlClient.SqlCommand(strSQLCommand, sqlConnection1)

                sqlCommand1.Parameters.AddWithValue("@DateInitial", datDateInitial)

                Try

                    Dim sqlReader As SqlClient.SqlDataReader

                    sqlConnection1.Open()
                    sqlReader = sqlCommand1.ExecuteReader()

                    If sqlReader.Read Then
                        If sqlReader("Type") IsNot DBNull.Value Then
                            PortEndType = sqlReader("Type").ToString
                        Else
                            PortEndType = "err"
                        End If
                    End If

                    sqlReader.Close()
                    sqlConnection1.Close()

                Catch ex As Exception
                    sqlConnection1.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                Dim strSQLStringPre As String = ""
                ' When the voyage's first linked report is a port report, the port report ending
                ' exactly at the voyage start opens the first leg.
                If PortEndType = "Port" Then
                    strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd=@DateInitial ORDER BY DateEnd ASC, Count ASC"
                Else
                    strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd<@DateInitial ORDER BY DateEnd DESC, Count DESC"
                End If

                Dim sqlCommand0 As New SqlClient.SqlCommand(strSQLStringPre, sqlConnection1)

                sqlCommand0.Parameters.AddWithValue("@DateInitial", datDateInitial)

                Try

                    Dim sqlReader As SqlClient.SqlDataReader

                    sqlConnection1.Open()
                    sqlReader = sqlCommand0.ExecuteReader()

                    ' If no earlier port report is found, the voyage's first leg starts from
                    ' "-none-".
                    If sqlReader.Read Then
                        If sqlReader("PortName") IsNot DBNull.Value Then
                            Port = sqlReader("PortName").ToString
                        Else
                            Port = "-none-"
                        End If
                        If sqlReader("NextPortName") IsNot DBNull.Value Then
                            NextPort = sqlReader("NextPortName").ToString
                        Else
                            NextPort = "-none-"
                        End If
                        If sqlReader("HourEnd") IsNot DBNull.Value Then
                            If sqlReader("HourEnd").ToString.Length = 5 Then
                                HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                        Else
                            HourLeg = 0
                            MinuteLeg = 0
                        End If
                        If sqlReader("DateEnd") IsNot DBNull.Value Then
                            PortDateCharegeOBToTimestamp = CDate(sqlReader("DateEnd"))
                            PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddHours(HourLeg)
                            PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddMinutes(MinuteLeg)
                            If PortDateCharegeOBToTimestamp.ToBinary < datDateInitial.ToBinary Then PortDateCharegeOBToTimestamp = datDateInitial
                        Else
                            PortDateCharegeOBToTimestamp = datDateInitial
                        End If
                        If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                            PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                        Else
                            PortLegCargoOnBoard = 0
                        End If

                    End If

                    sqlReader.Close()
                    sqlConnection1.Close()

                Catch ex As Exception
                    sqlConnection1.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try


                ' The voyage's own end is used as the inclusive upper bound, without the 23:59
                ' extension the calendar groupings add.
                Dim strSQLString As String = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND (DateEnd>=@DateInitial) AND (DateEnd<=@DateFinal) ORDER BY DateEnd ASC, Count ASC"
                Dim sqlCommand2 As New SqlClient.SqlCommand(strSQLString, sqlConnection1)

                sqlCommand2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                sqlCommand2.Parameters.AddWithValue("@DateFinal", datDateFinal)

                Try

                    Dim sqlReader As SqlClient.SqlDataReader

                    sqlConnection1.Open()
                    sqlReader = sqlCommand2.ExecuteReader()

                    ' The same leg walk as the calendar groupings.
                    Do While sqlReader.Read
                        If sqlReader("PortName") IsNot DBNull.Value Then
                            NextPort = sqlReader("PortName").ToString
                        Else
                            NextPort = "-none-"
                        End If
                        If sqlReader("HourEnd") IsNot DBNull.Value Then
                            If sqlReader("HourEnd").ToString.Length = 5 Then
                                HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                        Else
                            HourLeg = 0
                            MinuteLeg = 0
                        End If
                        Dim PortDateChargeOBToTimestamp_ As Date
                        If sqlReader("DateEnd") IsNot DBNull.Value Then
                            PortDateChargeOBToTimestamp_ = CDate(sqlReader("DateEnd"))
                            PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddHours(HourLeg)
                            PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddMinutes(MinuteLeg)
                            If PortDateChargeOBToTimestamp_.ToBinary > datDateFinal.ToBinary Then
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            End If
                        Else
                            PortDateChargeOBToTimestamp_ = datDateFinal
                        End If
                        ' A zero-length leg is widened back to the voyage start.
                        If PortDateCharegeOBToTimestamp = PortDateChargeOBToTimestamp_ Then
                            EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, datDateInitial, PortDateChargeOBToTimestamp_, _ConnectionString)
                        Else
                            EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, PortDateChargeOBToTimestamp_, _ConnectionString)
                        End If
                        Me.EEOILegs.Add(EEOILeg)
                        Port = NextPort
                        If sqlReader("NextPortName") IsNot DBNull.Value Then
                            NextPort = sqlReader("NextPortName").ToString
                        Else
                            NextPort = "-none-"
                        End If
                        If sqlReader("HourEnd") IsNot DBNull.Value Then
                            If sqlReader("HourEnd").ToString.Length = 5 Then
                                HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                        Else
                            HourLeg = 0
                            MinuteLeg = 0
                        End If
                        If sqlReader("DateEnd") IsNot DBNull.Value Then
                            ' When the port is the same as the next port, the following leg starts
                            ' one minute later, unless this report ends at the window end.
                            PortDateCharegeOBToTimestamp = funNextLegStart(Port, NextPort, PortDateChargeOBToTimestamp_)
                            PortDateChargeOBToTimestamp_ = datDateFinal
                        Else
                            PortDateChargeOBToTimestamp_ = datDateFinal
                        End If
                        If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                            PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                        Else
                            PortLegCargoOnBoard = 0
                        End If
                    Loop
                    ' The closing leg runs to the voyage end unless the last report already
                    ' reached it.
                    If PortDateCharegeOBToTimestamp <> datDateFinal Then
                        EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, datDateFinal, _ConnectionString)
                        Me.EEOILegs.Add(EEOILeg)
                    End If

                    sqlReader.Close()
                    sqlConnection1.Close()

                Catch ex As Exception
                    sqlConnection1.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            ' A point for one charterer voyage number. It follows the owner voyage case step for
            ' step, but the header lookup uses the charterer number.
            Case "By charterer voyage number"
                'By Charterer Voyage Number
                FixSingleOwnerVoyageNumberDates("CVN", Subrange)

                Dim Port As String = "-none-"
                Dim NextPort As String = "-none-"
                Dim HourLeg As Double
                Dim MinuteLeg As Double

                ' An empty or "-none-" voyage number uses the caller's range as it is.
                Select Case Subrange
                    Case ""
                        datDateInitial = _DateInitial
                        datDateFinal = _DateFinal
                    Case "-none-"
                        datDateInitial = _DateInitial
                        datDateFinal = _DateFinal
                End Select

                Dim sqlConnection1 As New SqlClient.SqlConnection(_ConnectionString)

                Dim PortEndType As String = ""
                ' Same first-report probe, from the charterer voyage's start.
                Dim strSQLCommand As String = "SELECT DRItems.ItemStamp, DRItems.Type FROM DRItems INNER JOIN DRFuelOperation ON DRItems.ItemStamp=DRFuelOperation.DRItemItemStamp AND DRItems.IsDeleted='False' AND DRFuelOperation.OperationDate>@DateInitial ORDER BY DRItems.DateEnd ASC, DRItems.Count ASC"
                Dim sqlCommand1 As New SqlClient.SqlCommand(strSQLCommand, sqlConnection1)

                sqlCommand1.Parameters.AddWithValue("@DateInitial", datDateInitial)

                Try

                    Dim sqlReader As SqlClient.SqlDataReader

                    sqlConnection1.Open()
                    sqlReader = sqlCommand1.ExecuteReader()

                    If sqlReader.Read Then
                        If sqlReader("Type") IsNot DBNull.Value Then
                            PortEndType = sqlReader("Type").ToString
                        Else
                            PortEndType = "err"
                        End If
                    End If

                    sqlReader.Close()
                    sqlConnection1.Close()

                Catch ex As Exception
                    sqlConnection1.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                Dim strSQLStringPre As String = ""
                ' Same two-way choice of the opening port.
                If PortEndType = "Port" Then
                    strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd=@DateInitial ORDER BY DateEnd ASC, Count ASC"
                Else
                    strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd<@DateInitial ORDER BY DateEnd DESC, Count DESC"
                End If

                Dim sqlCommand0 As New SqlClient.SqlCommand(strSQLStringPre, sqlConnection1)

                sqlCommand0.Parameters.AddWithValue("@DateInitial", datDateInitial)

                Try

                    Dim sqlReader As SqlClient.SqlDataReader

                    sqlConnection1.Open()
                    sqlReader = sqlCommand0.ExecuteReader()

                    ' The first returned row supplies the origin port, the start time and the
                    ' cargo of the first leg.
                    If sqlReader.Read Then
                        If sqlReader("PortName") IsNot DBNull.Value Then
                            Port = sqlReader("PortName").ToString
                        Else
                            Port = "-none-"
                        End If
                        If sqlReader("NextPortName") IsNot DBNull.Value Then
                            NextPort = sqlReader("NextPortName").ToString
                        Else
                            NextPort = "-none-"
                        End If
                        If sqlReader("HourEnd") IsNot DBNull.Value Then
                            If sqlReader("HourEnd").ToString.Length = 5 Then
                                HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                        Else
                            HourLeg = 0
                            MinuteLeg = 0
                        End If
                        If sqlReader("DateEnd") IsNot DBNull.Value Then
                            PortDateCharegeOBToTimestamp = CDate(sqlReader("DateEnd"))
                            PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddHours(HourLeg)
                            PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddMinutes(MinuteLeg)
                            If PortDateCharegeOBToTimestamp.ToBinary < datDateInitial.ToBinary Then PortDateCharegeOBToTimestamp = datDateInitial
                        Else
                            PortDateCharegeOBToTimestamp = datDateInitial
                        End If
                        If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                            PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                        Else
                            PortLegCargoOnBoard = 0
                        End If

                    End If

                    sqlReader.Close()
                    sqlConnection1.Close()

                Catch ex As Exception
                    sqlConnection1.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                ' Walks the port reports ending within the charterer voyage's window.
                Dim strSQLString As String = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND (DateEnd>=@DateInitial) AND (DateEnd<=@DateFinal) ORDER BY DateEnd ASC, Count ASC"
                Dim sqlCommand2 As New SqlClient.SqlCommand(strSQLString, sqlConnection1)

                sqlCommand2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                sqlCommand2.Parameters.AddWithValue("@DateFinal", datDateFinal)

                Try

                    Dim sqlReader As SqlClient.SqlDataReader

                    sqlConnection1.Open()
                    sqlReader = sqlCommand2.ExecuteReader()

                    ' The same leg walk as the other groupings.
                    Do While sqlReader.Read
                        If sqlReader("PortName") IsNot DBNull.Value Then
                            NextPort = sqlReader("PortName").ToString
                        Else
                            NextPort = "-none-"
                        End If
                        If sqlReader("HourEnd") IsNot DBNull.Value Then
                            If sqlReader("HourEnd").ToString.Length = 5 Then
                                HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                        Else
                            HourLeg = 0
                            MinuteLeg = 0
                        End If
                        Dim PortDateChargeOBToTimestamp_ As Date
                        If sqlReader("DateEnd") IsNot DBNull.Value Then
                            PortDateChargeOBToTimestamp_ = CDate(sqlReader("DateEnd"))
                            PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddHours(HourLeg)
                            PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddMinutes(MinuteLeg)
                            If PortDateChargeOBToTimestamp_.ToBinary > datDateFinal.ToBinary Then
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            End If
                        Else
                            PortDateChargeOBToTimestamp_ = datDateFinal
                        End If
                        ' A zero-length leg is widened back to the voyage start.
                        If PortDateCharegeOBToTimestamp = PortDateChargeOBToTimestamp_ Then
                            EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, datDateInitial, PortDateChargeOBToTimestamp_, _ConnectionString)
                        Else
                            EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, PortDateChargeOBToTimestamp_, _ConnectionString)
                        End If
                        Me.EEOILegs.Add(EEOILeg)
                        Port = NextPort
                        If sqlReader("NextPortName") IsNot DBNull.Value Then
                            NextPort = sqlReader("NextPortName").ToString
                        Else
                            NextPort = "-none-"
                        End If
                        If sqlReader("HourEnd") IsNot DBNull.Value Then
                            If sqlReader("HourEnd").ToString.Length = 5 Then
                                HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                        Else
                            HourLeg = 0
                            MinuteLeg = 0
                        End If
                        If sqlReader("DateEnd") IsNot DBNull.Value Then
                            ' When the port is the same as the next port, the following leg starts
                            ' one minute later, unless this report ends at the window end.
                            PortDateCharegeOBToTimestamp = funNextLegStart(Port, NextPort, PortDateChargeOBToTimestamp_)
                            PortDateChargeOBToTimestamp_ = datDateFinal
                        Else
                            PortDateChargeOBToTimestamp_ = datDateFinal
                        End If
                        If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                            PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                        Else
                            PortLegCargoOnBoard = 0
                        End If
                    Loop
                    ' The closing leg runs to the voyage end unless the last report already
                    ' reached it.
                    If PortDateCharegeOBToTimestamp <> datDateFinal Then
                        EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, datDateFinal, _ConnectionString)
                        Me.EEOILegs.Add(EEOILeg)
                    End If

                    sqlReader.Close()
                    sqlConnection1.Close()

                Catch ex As Exception
                    sqlConnection1.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            ' A point for one master's period. The window dates are read from the end of the
            ' subrange text rather than from the database.
            Case "By master"
                ' The last 33 characters hold two 16-character date-time texts separated by one
                ' character. This takes the first of them, and CDate parses it with the current
                ' culture. A shorter Subrange makes Substring throw outside any Try, so the
                ' constructor throws.
                datDateInitial = CDate(Subrange.Substring(Subrange.Length - 33, 16))
                ' The final 16 characters give the end of the master's period.
                datDateFinal = CDate(Subrange.Substring(Subrange.Length - 16, 16))

                ' The same four clamps as the calendar groupings, so a period that runs past the
                ' caller's last day is cut to that day at 23:59.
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

                Dim Port As String = "-none-"
                Dim NextPort As String = "-none-"
                Dim HourLeg As Double
                Dim MinuteLeg As Double

                ' Like the voyage cases, this branch runs its queries without testing for an empty
                ' connection string.
                Dim sqlConnection1 As New SqlClient.SqlConnection(_ConnectionString)

                Dim PortEndType As String = ""

                ' Same first-report probe, from the master period's clamped start.
                Dim strSQLCommand As String = "SELECT DRItems.ItemStamp, DRItems.Type FROM DRItems INNER JOIN DRFuelOperation ON DRItems.ItemStamp=DRFuelOperation.DRItemItemStamp AND DRItems.IsDeleted='False' AND DRFuelOperation.OperationDate>@DateInitial ORDER BY DRItems.DateEnd ASC, DRItems.Count ASC"
                Dim sqlCommand1 As New SqlClient.SqlCommand(strSQLCommand, sqlConnection1)

                sqlCommand1.Parameters.AddWithValue("@DateInitial", datDateInitial)

                Try

                    Dim sqlReader As SqlClient.SqlDataReader

                    sqlConnection1.Open()
                    sqlReader = sqlCommand1.ExecuteReader()

                    If sqlReader.Read Then
                        If sqlReader("Type") IsNot DBNull.Value Then
                            PortEndType = sqlReader("Type").ToString
                        Else
                            PortEndType = "err"
                        End If
                    End If

                    sqlReader.Close()
                    sqlConnection1.Close()

                Catch ex As Exception
                    sqlConnection1.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                Dim strSQLStringPre As String = ""
                ' The master period's opening port is chosen the same two ways.
                If PortEndType = "Port" Then
                    strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd=@DateInitial ORDER BY DateEnd ASC, Count ASC"
                Else
                    strSQLStringPre = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND DateEnd<@DateInitial ORDER BY DateEnd DESC, Count DESC"
                End If

                Dim sqlCommand0 As New SqlClient.SqlCommand(strSQLStringPre, sqlConnection1)

                sqlCommand0.Parameters.AddWithValue("@DateInitial", datDateInitial)

                Try

                    Dim sqlReader As SqlClient.SqlDataReader

                    sqlConnection1.Open()
                    sqlReader = sqlCommand0.ExecuteReader()

                    ' The first returned row sets up the first leg of the master's period.
                    If sqlReader.Read Then
                        If sqlReader("PortName") IsNot DBNull.Value Then
                            Port = sqlReader("PortName").ToString
                        Else
                            Port = "-none-"
                        End If
                        If sqlReader("NextPortName") IsNot DBNull.Value Then
                            NextPort = sqlReader("NextPortName").ToString
                        Else
                            NextPort = "-none-"
                        End If
                        If sqlReader("HourEnd") IsNot DBNull.Value Then
                            If sqlReader("HourEnd").ToString.Length = 5 Then
                                HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                        Else
                            HourLeg = 0
                            MinuteLeg = 0
                        End If
                        If sqlReader("DateEnd") IsNot DBNull.Value Then
                            PortDateCharegeOBToTimestamp = CDate(sqlReader("DateEnd"))
                            PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddHours(HourLeg)
                            PortDateCharegeOBToTimestamp = PortDateCharegeOBToTimestamp.AddMinutes(MinuteLeg)
                            If PortDateCharegeOBToTimestamp.ToBinary < datDateInitial.ToBinary Then PortDateCharegeOBToTimestamp = datDateInitial
                        Else
                            PortDateCharegeOBToTimestamp = datDateInitial
                        End If
                        If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                            PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                        Else
                            PortLegCargoOnBoard = 0
                        End If

                    End If

                    sqlReader.Close()
                    sqlConnection1.Close()

                Catch ex As Exception
                    sqlConnection1.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try


                ' Walks the port reports ending within the master's period.
                Dim strSQLString As String = "SELECT * FROM DRItems WHERE IsDeleted='False' AND Type='Port' AND (DateEnd>=@DateInitial) AND (DateEnd<=@DateFinal) ORDER BY DateEnd ASC, Count ASC"
                Dim sqlCommand2 As New SqlClient.SqlCommand(strSQLString, sqlConnection1)

                sqlCommand2.Parameters.AddWithValue("@DateInitial", datDateInitial)
                sqlCommand2.Parameters.AddWithValue("@DateFinal", datDateFinal)

                Try

                    Dim sqlReader As SqlClient.SqlDataReader

                    sqlConnection1.Open()
                    sqlReader = sqlCommand2.ExecuteReader()

                    ' The same leg walk as the other groupings.
                    Do While sqlReader.Read
                        If sqlReader("PortName") IsNot DBNull.Value Then
                            NextPort = sqlReader("PortName").ToString
                        Else
                            NextPort = "-none-"
                        End If
                        If sqlReader("HourEnd") IsNot DBNull.Value Then
                            If sqlReader("HourEnd").ToString.Length = 5 Then
                                HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                        Else
                            HourLeg = 0
                            MinuteLeg = 0
                        End If
                        Dim PortDateChargeOBToTimestamp_ As Date
                        If sqlReader("DateEnd") IsNot DBNull.Value Then
                            PortDateChargeOBToTimestamp_ = CDate(sqlReader("DateEnd"))
                            PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddHours(HourLeg)
                            PortDateChargeOBToTimestamp_ = PortDateChargeOBToTimestamp_.AddMinutes(MinuteLeg)
                            If PortDateChargeOBToTimestamp_.ToBinary > datDateFinal.ToBinary Then
                                PortDateChargeOBToTimestamp_ = datDateFinal
                            End If
                        Else
                            PortDateChargeOBToTimestamp_ = datDateFinal
                        End If
                        ' A zero-length leg is widened back to the period's start.
                        If PortDateCharegeOBToTimestamp = PortDateChargeOBToTimestamp_ Then
                            EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, datDateInitial, PortDateChargeOBToTimestamp_, _ConnectionString)
                        Else
                            EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, PortDateChargeOBToTimestamp_, _ConnectionString)
                        End If
                        Me.EEOILegs.Add(EEOILeg)
                        Port = NextPort
                        If sqlReader("NextPortName") IsNot DBNull.Value Then
                            NextPort = sqlReader("NextPortName").ToString
                        Else
                            NextPort = "-none-"
                        End If
                        If sqlReader("HourEnd") IsNot DBNull.Value Then
                            If sqlReader("HourEnd").ToString.Length = 5 Then
                                HourLeg = sqlReader("HourEnd").ToString.Substring(0, 2)
                                MinuteLeg = sqlReader("HourEnd").ToString.Substring(3, 2)
                            Else
                                HourLeg = 0
                                MinuteLeg = 0
                            End If
                        Else
                            HourLeg = 0
                            MinuteLeg = 0
                        End If
                        If sqlReader("DateEnd") IsNot DBNull.Value Then
                            ' When the port is the same as the next port, the following leg starts
                            ' one minute later, unless this report ends at the window end.
                            PortDateCharegeOBToTimestamp = funNextLegStart(Port, NextPort, PortDateChargeOBToTimestamp_)
                            PortDateChargeOBToTimestamp_ = datDateFinal
                        Else
                            PortDateChargeOBToTimestamp_ = datDateFinal
                        End If
                        If sqlReader("DRI_TotalCargoOnBoard") IsNot DBNull.Value Then
                            PortLegCargoOnBoard = CDbl(sqlReader("DRI_TotalCargoOnBoard"))
                        Else
                            PortLegCargoOnBoard = 0
                        End If
                    Loop
                    ' The closing leg runs to the period's end unless the last report already
                    ' reached it.
                    If PortDateCharegeOBToTimestamp <> datDateFinal Then
                        EEOILeg = New clsEEOILeg(Vessel, FuelsUsed, Port, NextPort, PortLegCargoOnBoard, PortDateCharegeOBToTimestamp, datDateFinal, _ConnectionString)
                        Me.EEOILegs.Add(EEOILeg)
                    End If

                    sqlReader.Close()
                    sqlConnection1.Close()

                Catch ex As Exception
                    sqlConnection1.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

        End Select

        ' These accumulate the hour-weighted weather factor and the total hours, used for a
        ' weighted mean once all legs are summed.
        Dim wSeaState As Double = 0
        Dim lHours As Double = 0

        ' With no legs the loop does not run, and both guarded divisions below yield 0.
        For i As Integer = 0 To EEOILegs.Count - 1
            ' Each item was added as a clsEEOILeg, so TryCast returns the leg itself and its
            ' values add straight into the sums.
            EEOILi += TryCast(EEOILegs.Item(i), clsEEOILeg).EEOILi
            EEOIMi += TryCast(EEOILegs.Item(i), clsEEOILeg).EEOIMi
            _Y_ValueDistance += TryCast(EEOILegs.Item(i), clsEEOILeg).Distance
            _Y_ValueCargoCarried += TryCast(EEOILegs.Item(i), clsEEOILeg).CargoOnBoard
            ' Weighting by hours makes long legs count more. For example, factor 2 over 10 hours
            ' and factor 4 over 30 hours give 20 plus 120, which over 40 hours is 3.5, not the
            ' plain mean of 3.
            wSeaState += TryCast(EEOILegs.Item(i), clsEEOILeg).WeatherFactor * TryCast(EEOILegs.Item(i), clsEEOILeg).Hours
            lHours += TryCast(EEOILegs.Item(i), clsEEOILeg).Hours
            ' Tonne-miles use the same per-leg EEOIMi as the EEOI denominator, so this total
            ' always equals EEOIMi once the loop ends.
            _Y_ValueToneMiles += TryCast(EEOILegs.Item(i), clsEEOILeg).EEOIMi
        Next

        _Y_ValueCO2 = EEOILi
        If EEOIMi <> 0 Then
            ' For example, legs summing to 300 in EEOILi and 2,000,000 in EEOIMi give 300 times
            ' 1,000,000 divided by 2,000,000, which is 150.
            _Y_ValueEEOI = EEOILi * 1000000 / EEOIMi
        Else
            _Y_ValueEEOI = 0
        End If
        If lHours <> 0 Then
            ' For example, 140 weighted units over 40 hours give 3.5. Legs with zero total hours
            ' leave the factor at 0.
            _Y_ValueWeatherFactor = wSeaState / lHours
        Else
            _Y_ValueWeatherFactor = 0
        End If
    End Sub

    ''' <summary>
    ''' Where the next leg starts: one minute after this report's end when the report names the same
    ''' port as current and next, unless that end is the window end; otherwise at that end.
    ''' </summary>
    Private Function funNextLegStart(nPort As String, nNextPort As String, nDateEnd As Date) As Date
        ' This reads the datDateFinal field, so the window must be set before the loop calls it.
        ' For example, a report at port X with next port X ending at 10:00 inside the window gives
        ' 10:01. An end already clamped to the window end is returned unchanged, so the running
        ' start equals datDateFinal and no closing leg is added.
        If nPort = nNextPort AndAlso nDateEnd.ToBinary < datDateFinal.ToBinary Then
            Return nDateEnd.AddMinutes(1)
        End If
        Return nDateEnd
    End Function

    ''' <summary>
    ''' Sets datDateInitial and datDateFinal from the non-deleted DRHeaders rows of one voyage
    ''' number. VoyageNumberType "OVN" matches the owner number and "CVN" the charterer number; any
    ''' other type changes nothing.
    ''' </summary>
    Private Sub FixSingleOwnerVoyageNumberDates(VoyageNumberType As String, VoyageNumber As String)
        ' With no connection string nothing is read, and the two window fields keep whatever
        ' values they already hold.
        If _ConnectionString <> "" Then
            Dim sqlConnection_ As New SqlClient.SqlConnection(_ConnectionString)
            ' Using BETWEEN with both bounds set to one value matches exactly that voyage number.
            ' Rows come in ascending DateDREnd order, so the last row read has the latest end.
            Dim strSQLString1 As String = "SELECT OwnerVoyageNumber, DateDRBegin, DateDREnd, HourFrom, HourTo FROM DRHeaders WHERE OwnerVoyageNumber BETWEEN @From AND @To AND IsDeleted='False' ORDER BY DateDREnd ASC"
            Dim strSQLString2 As String = "SELECT ChartererVoyageNumber, DateDRBegin, DateDREnd, HourFrom, HourTo FROM DRHeaders WHERE ChartererVoyageNumber BETWEEN @From AND @To AND IsDeleted='False' ORDER BY DateDREnd ASC"
            Dim sqlCommand1 As New SqlClient.SqlCommand(strSQLString1, sqlConnection_)
            Dim sqlCommand2 As New SqlClient.SqlCommand(strSQLString2, sqlConnection_)

            ' Only the chosen command gets its parameters and runs; the other is created but never
            ' executed.
            Select Case VoyageNumberType
                Case "OVN"
                    Try
                        sqlCommand1.Parameters.AddWithValue("@From", VoyageNumber)
                        sqlCommand1.Parameters.AddWithValue("@To", VoyageNumber)

                        sqlConnection_.Open()
                        ' Acts as a first-row flag. It starts at 1, and after the first matching
                        ' row sets the start it becomes 2, so later rows cannot move the start.
                        Dim TotalReads As Integer = 1
                        Dim sqlReader As SqlClient.SqlDataReader = sqlCommand1.ExecuteReader()
                        ' Rows whose voyage number is null are skipped, so they touch neither
                        ' date.
                        Do While sqlReader.Read
                            If sqlReader("OwnerVoyageNumber") IsNot DBNull.Value Then
                                If TotalReads = 1 Then
                                    ' The start is the first row's DateDRBegin plus HourFrom, read
                                    ' as two-digit hours and minutes. For example, "06:15" on that
                                    ' day gives 06:15. HourFrom must have at least five
                                    ' characters, or Substring throws and the Catch reports it.
                                    datDateInitial = CDate(sqlReader("DateDRBegin")).AddHours(CDbl(sqlReader("HourFrom").ToString.Substring(0, 2))).AddMinutes(CDbl(sqlReader("HourFrom").ToString.Substring(3, 2)))
                                    TotalReads += 1
                                End If
                                ' This is overwritten on every row, so the last row, the one with
                                ' the latest DateDREnd, gives the end, with HourTo applied the
                                ' same way as HourFrom.
                                datDateFinal = CDate(sqlReader("DateDREnd")).AddHours(CDbl(sqlReader("HourTo").ToString.Substring(0, 2))).AddMinutes(CDbl(sqlReader("HourTo").ToString.Substring(3, 2)))
                            End If
                        Loop
                        ' Both dates are raised to at least the fixed start. A voyage that ends
                        ' before the fixed start collapses to that single instant.
                        If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then datDateInitial = datDateInitialFixed
                        If datDateFinal.ToBinary < datDateInitialFixed.ToBinary Then datDateFinal = datDateInitialFixed
                        sqlReader.Close()
                        sqlConnection_.Close()
                    Catch ex As Exception
                        ' If a query or parse fails here, the window fields may be only partly
                        ' updated, and the caller's port queries then use whatever values remain.
                        sqlConnection_.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                ' The charterer branch repeats the owner logic against ChartererVoyageNumber, with
                ' the same first-row start and last-row end.
                Case "CVN"
                    Try
                        sqlCommand2.Parameters.AddWithValue("@From", VoyageNumber)
                        sqlCommand2.Parameters.AddWithValue("@To", VoyageNumber)

                        sqlConnection_.Open()
                        ' The same first-row flag as the owner branch: only the first matching row
                        ' sets the start.
                        Dim TotalReads As Integer = 1
                        Dim sqlReader As SqlClient.SqlDataReader = sqlCommand2.ExecuteReader()
                        Do While sqlReader.Read
                            If sqlReader("ChartererVoyageNumber") IsNot DBNull.Value Then
                                If TotalReads = 1 Then
                                    ' The charterer voyage starts at its first header's begin date
                                    ' plus HourFrom.
                                    datDateInitial = CDate(sqlReader("DateDRBegin")).AddHours(CDbl(sqlReader("HourFrom").ToString.Substring(0, 2))).AddMinutes(CDbl(sqlReader("HourFrom").ToString.Substring(3, 2)))
                                    TotalReads += 1
                                End If
                                ' The charterer voyage ends at its latest header's end date plus
                                ' HourTo.
                                datDateFinal = CDate(sqlReader("DateDREnd")).AddHours(CDbl(sqlReader("HourTo").ToString.Substring(0, 2))).AddMinutes(CDbl(sqlReader("HourTo").ToString.Substring(3, 2)))
                            End If
                        Loop
                        ' The same floor at the fixed start as for owner voyages.
                        If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then datDateInitial = datDateInitialFixed
                        If datDateFinal.ToBinary < datDateInitialFixed.ToBinary Then datDateFinal = datDateInitialFixed
                        sqlReader.Close()
                        sqlConnection_.Close()
                    Catch ex As Exception
                        sqlConnection_.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
            End Select
        End If
    End Sub

#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Set on the first Dispose call, so repeated calls skip the body.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The class holds no resources of its own to release here; its connections are opened and
        ' closed inside the constructor.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' The flag is set even when disposing is False, so any later call is a no-op.
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' The class declares no finalizer, so this call only tells the runtime that no
        ' finalization is needed for this object.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
