' Holds one calendar entry of daily-report data as a flat set of properties, most of them strings
' that default to "" or "--:--", plus a list of map positions. The constructor fills the backing
' fields directly and gives the item a new GUID stamp. Only the HourBegin and HourEnd setters
' derive anything: each turns an "hh:mm" string into DateHourBegin or DateHourEnd, using DateBegin
' or DateEnd as the base date. GetPositions reads the daily-report headers whose numbers fall
' between NumberFrom and NumberTo and rebuilds PositionsList from their start and end coordinates.
' ConnectionString and both bounds must therefore be set before it is called.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Public Class clsDRCalendarItem
    Implements System.IDisposable

#Region "Variables & propeties"

#Region "Database items"
    ''' <summary>
    ''' The constructor sets this to a new GUID string, so each instance starts with its own value.
    ''' The setter can overwrite it, and nothing here checks the new value's form or uniqueness.
    ''' </summary>
    Private _DRCalendarItemStamp As String
    Public Property DRCalendarItemStamp() As String
        Get
            Return _DRCalendarItemStamp
        End Get
        Set(ByVal value As String)
            _DRCalendarItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' GetPositions reads this each time it runs and opens a fresh SqlConnection with it. Nothing
    ''' is opened when the property is set, so a bad value only shows up later as the error message
    ''' box from that call.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

#End Region

#Region "Data"
    Private _IsFind As Boolean
    Public Property IsFind() As Boolean
        Get
            Return _IsFind
        End Get
        Set(ByVal value As Boolean)
            _IsFind = value
        End Set
    End Property

    ''' <summary>
    ''' Lower bound of the inclusive BETWEEN filter on DRHeaders.Number in GetPositions. It is sent
    ''' as a string parameter together with NumberTo, and both must be set before that call.
    ''' </summary>
    Private _NumberFrom As String
    Public Property NumberFrom() As String
        Get
            Return _NumberFrom
        End Get
        Set(ByVal value As String)
            _NumberFrom = value
        End Set
    End Property

    ''' <summary>
    ''' Upper bound of the same filter. If it sorts before NumberFrom, BETWEEN matches no row and
    ''' GetPositions leaves PositionsList empty.
    ''' </summary>
    Private _NumberTo As String
    Public Property NumberTo() As String
        Get
            Return _NumberTo
        End Get
        Set(ByVal value As String)
            _NumberTo = value
        End Set
    End Property

    ''' <summary>
    ''' The constructor sets this to "" and the setter stores it without checks. The GetPositions
    ''' filter does not use it; that filter reads only NumberFrom and NumberTo.
    ''' </summary>
    Private _NumberFromTo As String
    Public Property NumberFromTo() As String
        Get
            Return _NumberFromTo
        End Get
        Set(ByVal value As String)
            _NumberFromTo = value
        End Set
    End Property

    Private _Status As String
    Public Property Status() As String
        Get
            Return _Status
        End Get
        Set(ByVal value As String)
            _Status = value
        End Set
    End Property

    Private _Type As String
    Public Property Type() As String
        Get
            Return _Type
        End Get
        Set(ByVal value As String)
            _Type = value
        End Set
    End Property

    ''' <summary>
    ''' Setting DateBegin does not refresh DateHourBegin. The HourBegin setter reads this value at
    ''' the moment it runs, so assign DateBegin first and HourBegin after it, or the combined time
    ''' keeps the old day.
    ''' </summary>
    Private _DateBegin As Date
    Public Property DateBegin() As Date
        Get
            Return _DateBegin
        End Get
        Set(ByVal value As Date)
            _DateBegin = value
        End Set
    End Property

    ''' <summary>
    ''' The same order rule holds on the end side: DateEnd must be set before HourEnd for
    ''' DateHourEnd to use the new day.
    ''' </summary>
    Private _DateEnd As Date
    Public Property DateEnd() As Date
        Get
            Return _DateEnd
        End Get
        Set(ByVal value As Date)
            _DateEnd = value
        End Set
    End Property

    ''' <summary>
    ''' Normally derived by the HourBegin setter. A value assigned here directly lasts only until
    ''' HourBegin is next set, which overwrites it.
    ''' </summary>
    Private _DateHourBegin As Date
    Public Property DateHourBegin() As Date
        Get
            Return _DateHourBegin
        End Get
        Set(ByVal value As Date)
            _DateHourBegin = value
        End Set
    End Property

    Private _DateHourEnd As Date
    Public Property DateHourEnd() As Date
        Get
            Return _DateHourEnd
        End Get
        Set(ByVal value As Date)
            _DateHourEnd = value
        End Set
    End Property

    Private _HourBegin As String
    Public Property HourBegin() As String
        Get
            Return _HourBegin
        End Get
        Set(ByVal value As String)
            ' The raw string is stored before parsing, so if the conversion below throws,
            ' HourBegin keeps the new text while DateHourBegin keeps its previous value.
            _HourBegin = value

            ' Any five-character value other than the "--:--" placeholder is read as "hh:mm".
            ' Characters 0-1 are hours and 3-4 are
            ' minutes, and the separator is not checked. The pairs are converted implicitly, so
            ' non-numeric digits throw. Example: DateBegin at midnight with "08:15" gives 08:15
            ' that day. If DateBegin already has a time part, the hours and minutes are added on
            ' top of it.
            If _HourBegin.Length = 5 AndAlso _HourBegin <> "--:--" Then
                _DateHourBegin = _DateBegin.AddHours(_HourBegin.Substring(0, 2)).AddMinutes(_HourBegin.Substring(3, 2))
            Else
                _DateHourBegin = _DateBegin
            End If
        End Set
    End Property

    Private _HourEnd As String
    Public Property HourEnd() As String
        Get
            Return _HourEnd
        End Get
        Set(ByVal value As String)
            _HourEnd = value

            ' Same parse as HourBegin, but based on DateEnd. Worked cases with DateEnd at
            ' midnight: "23:45" gives 23:45 that day; "24:00" adds 24 hours and lands on midnight
            ' of the next day; "8:15" has four characters, so no time is added and DateHourEnd
            ' equals DateEnd. A Nothing value throws on Length before the test is made.
            If _HourEnd.Length = 5 AndAlso _HourEnd <> "--:--" Then
                _DateHourEnd = _DateEnd.AddHours(_HourEnd.Substring(0, 2)).AddMinutes(_HourEnd.Substring(3, 2))
            Else
                _DateHourEnd = _DateEnd
            End If
        End Set
    End Property

    ''' <summary>
    ''' The TimeType strings are stored as given next to each hour string. No setter here reads
    ''' them, and they do not change how DateHourBegin or DateHourEnd are computed.
    ''' </summary>
    Private _HourBeginTimeType As String
    Public Property HourBeginTimeType() As String
        Get
            Return _HourBeginTimeType
        End Get
        Set(ByVal value As String)
            _HourBeginTimeType = value
        End Set
    End Property

    Private _HourEndTimeType As String
    Public Property HourEndTimeType() As String
        Get
            Return _HourEndTimeType
        End Get
        Set(ByVal value As String)
            _HourEndTimeType = value
        End Set
    End Property

    Private _YearMonth As String
    Public Property YearMonth() As String
        Get
            Return _YearMonth
        End Get
        Set(ByVal value As String)
            _YearMonth = value
        End Set
    End Property

    Private _VoyageNumber As String
    Public Property VoyageNumber() As String
        Get
            Return _VoyageNumber
        End Get
        Set(ByVal value As String)
            _VoyageNumber = value
        End Set
    End Property

    Private _MasterName As String
    Public Property MasterName() As String
        Get
            Return _MasterName
        End Get
        Set(ByVal value As String)
            _MasterName = value
        End Set
    End Property

    Private _CEName As String
    Public Property CEName() As String
        Get
            Return _CEName
        End Get
        Set(ByVal value As String)
            _CEName = value
        End Set
    End Property

    Private _COName As String
    Public Property COName() As String
        Get
            Return _COName
        End Get
        Set(ByVal value As String)
            _COName = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike HourBegin and HourEnd, this and the other event hours below are plain strings.
    ''' "--:--" is the constructor's placeholder, and no setter parses them into a date or validates
    ''' them.
    ''' </summary>
    Private _HourEOSP As String
    Public Property HourEOSP() As String
        Get
            Return _HourEOSP
        End Get
        Set(ByVal value As String)
            _HourEOSP = value
        End Set
    End Property

    Private _HourCOSP As String
    Public Property HourCOSP() As String
        Get
            Return _HourCOSP
        End Get
        Set(ByVal value As String)
            _HourCOSP = value
        End Set
    End Property

    Private _HourBerthed As String
    Public Property HourBerthed() As String
        Get
            Return _HourBerthed
        End Get
        Set(ByVal value As String)
            _HourBerthed = value
        End Set
    End Property

    Private _HourUnberthed As String
    Public Property HourUnberthed() As String
        Get
            Return _HourUnberthed
        End Get
        Set(ByVal value As String)
            _HourUnberthed = value
        End Set
    End Property

    Private _HourEOSPTimeType As String
    Public Property HourEOSPTimeType() As String
        Get
            Return _HourEOSPTimeType
        End Get
        Set(ByVal value As String)
            _HourEOSPTimeType = value
        End Set
    End Property

    Private _HourCOSPTimeType As String
    Public Property HourCOSPTimeType() As String
        Get
            Return _HourCOSPTimeType
        End Get
        Set(ByVal value As String)
            _HourCOSPTimeType = value
        End Set
    End Property

    Private _HourBerthedTimeType As String
    Public Property HourBerthedTimeType() As String
        Get
            Return _HourBerthedTimeType
        End Get
        Set(ByVal value As String)
            _HourBerthedTimeType = value
        End Set
    End Property

    Private _HourUnberthedTimeType As String
    Public Property HourUnberthedTimeType() As String
        Get
            Return _HourUnberthedTimeType
        End Get
        Set(ByVal value As String)
            _HourUnberthedTimeType = value
        End Set
    End Property

    Private _PortName As String
    Public Property PortName() As String
        Get
            Return _PortName
        End Get
        Set(ByVal value As String)
            _PortName = value
        End Set
    End Property

    ''' <summary>
    ''' The discharge and loading dates are kept as strings, not Date values. They start as ""
    ''' rather than today's date, so an unset date reads as an empty string.
    ''' </summary>
    Private _DischCommDate As String
    Public Property DischCommDate() As String
        Get
            Return _DischCommDate
        End Get
        Set(ByVal value As String)
            _DischCommDate = value
        End Set
    End Property

    Private _DischCompDate As String
    Public Property DischCompDate() As String
        Get
            Return _DischCompDate
        End Get
        Set(ByVal value As String)
            _DischCompDate = value
        End Set
    End Property

    Private _LoadCommDate As String
    Public Property LoadCommDate() As String
        Get
            Return _LoadCommDate
        End Get
        Set(ByVal value As String)
            _LoadCommDate = value
        End Set
    End Property

    Private _LoadCompDate As String
    Public Property LoadCompDate() As String
        Get
            Return _LoadCompDate
        End Get
        Set(ByVal value As String)
            _LoadCompDate = value
        End Set
    End Property

    Private _DischCommHour As String
    Public Property DischCommHour() As String
        Get
            Return _DischCommHour
        End Get
        Set(ByVal value As String)
            _DischCommHour = value
        End Set
    End Property

    Private _DischCompHour As String
    Public Property DischCompHour() As String
        Get
            Return _DischCompHour
        End Get
        Set(ByVal value As String)
            _DischCompHour = value
        End Set
    End Property

    Private _LoadCommHour As String
    Public Property LoadCommHour() As String
        Get
            Return _LoadCommHour
        End Get
        Set(ByVal value As String)
            _LoadCommHour = value
        End Set
    End Property

    Private _LoadCompHour As String
    Public Property LoadCompHour() As String
        Get
            Return _LoadCompHour
        End Get
        Set(ByVal value As String)
            _LoadCompHour = value
        End Set
    End Property

    Private _DischCommHourTimeType As String
    Public Property DischCommHourTimeType() As String
        Get
            Return _DischCommHourTimeType
        End Get
        Set(ByVal value As String)
            _DischCommHourTimeType = value
        End Set
    End Property

    Private _DischCompHourTimeType As String
    Public Property DischCompHourTimeType() As String
        Get
            Return _DischCompHourTimeType
        End Get
        Set(ByVal value As String)
            _DischCompHourTimeType = value
        End Set
    End Property

    Private _LoadCommHourTimeType As String
    Public Property LoadCommHourTimeType() As String
        Get
            Return _LoadCommHourTimeType
        End Get
        Set(ByVal value As String)
            _LoadCommHourTimeType = value
        End Set
    End Property

    Private _LoadCompHourTimeType As String
    Public Property LoadCompHourTimeType() As String
        Get
            Return _LoadCompHourTimeType
        End Get
        Set(ByVal value As String)
            _LoadCompHourTimeType = value
        End Set
    End Property

    Private _AnchorOperationDrop As String
    Public Property AnchorOperationDrop() As String
        Get
            Return _AnchorOperationDrop
        End Get
        Set(ByVal value As String)
            _AnchorOperationDrop = value
        End Set
    End Property

    Private _HourAnchorDrop As String
    Public Property HourAnchorDrop() As String
        Get
            Return _HourAnchorDrop
        End Get
        Set(ByVal value As String)
            _HourAnchorDrop = value
        End Set
    End Property

    Private _HourAnchorDropTimeType As String
    Public Property HourAnchorDropTimeType() As String
        Get
            Return _HourAnchorDropTimeType
        End Get
        Set(ByVal value As String)
            _HourAnchorDropTimeType = value
        End Set
    End Property

    Private _AnchorOperationUp As String
    Public Property AnchorOperationUp() As String
        Get
            Return _AnchorOperationUp
        End Get
        Set(ByVal value As String)
            _AnchorOperationUp = value
        End Set
    End Property

    Private _HourAnchorUp As String
    Public Property HourAnchorUp() As String
        Get
            Return _HourAnchorUp
        End Get
        Set(ByVal value As String)
            _HourAnchorUp = value
        End Set
    End Property

    Private _HourAnchorUpTimeType As String
    Public Property HourAnchorUpTimeType() As String
        Get
            Return _HourAnchorUpTimeType
        End Get
        Set(ByVal value As String)
            _HourAnchorUpTimeType = value
        End Set
    End Property

    Private _CommentsGEN As String
    Public Property CommentsGEN() As String
        Get
            Return _CommentsGEN
        End Get
        Set(ByVal value As String)
            _CommentsGEN = value
        End Set
    End Property

    Private _CommentsMA As String
    Public Property CommentsMA() As String
        Get
            Return _CommentsMA
        End Get
        Set(ByVal value As String)
            _CommentsMA = value
        End Set
    End Property

    Private _CommentsCE As String
    Public Property CommentsCE() As String
        Get
            Return _CommentsCE
        End Get
        Set(ByVal value As String)
            _CommentsCE = value
        End Set
    End Property

    Private _CommentsCO As String
    Public Property CommentsCO() As String
        Get
            Return _CommentsCO
        End Get
        Set(ByVal value As String)
            _CommentsCO = value
        End Set
    End Property

    Private _FuelsDeliveries As String
    Public Property FuelsDeliveries() As String
        Get
            Return _FuelsDeliveries
        End Get
        Set(ByVal value As String)
            _FuelsDeliveries = value
        End Set
    End Property

    Private _FuelsSurveys As String
    Public Property FuelsSurveys() As String
        Get
            Return _FuelsSurveys
        End Get
        Set(ByVal value As String)
            _FuelsSurveys = value
        End Set
    End Property

    Private _OilsDeliveries As String
    Public Property OilsDeliveries() As String
        Get
            Return _OilsDeliveries
        End Get
        Set(ByVal value As String)
            _OilsDeliveries = value
        End Set
    End Property

    Private _OilsSurveys As String
    Public Property OilsSurveys() As String
        Get
            Return _OilsSurveys
        End Get
        Set(ByVal value As String)
            _OilsSurveys = value
        End Set
    End Property

    Private _CargoLoaded As String
    Public Property CargoLoaded() As String
        Get
            Return _CargoLoaded
        End Get
        Set(ByVal value As String)
            _CargoLoaded = value
        End Set
    End Property

    Private _CargoDischarged As String
    Public Property CargoDischarged() As String
        Get
            Return _CargoDischarged
        End Get
        Set(ByVal value As String)
            _CargoDischarged = value
        End Set
    End Property

    ''' <summary>
    ''' The numeric values from here on start at 0 in the constructor, and their setters accept any
    ''' value, including negatives.
    ''' </summary>
    Private _DraftAFTArr As Single
    Public Property DraftAFTArr() As Single
        Get
            Return _DraftAFTArr
        End Get
        Set(ByVal value As Single)
            _DraftAFTArr = value
        End Set
    End Property

    Private _DraftFWDArr As Single
    Public Property DraftFWDArr() As Single
        Get
            Return _DraftFWDArr
        End Get
        Set(ByVal value As Single)
            _DraftFWDArr = value
        End Set
    End Property

    Private _DraftAFTDep As Single
    Public Property DraftAFTDep() As Single
        Get
            Return _DraftAFTDep
        End Get
        Set(ByVal value As Single)
            _DraftAFTDep = value
        End Set
    End Property

    Private _DraftFWDDep As Single
    Public Property DraftFWDDep() As Single
        Get
            Return _DraftFWDDep
        End Get
        Set(ByVal value As Single)
            _DraftFWDDep = value
        End Set
    End Property

    Private _GarbageDischarged As Single
    Public Property GarbageDischarged() As Single
        Get
            Return _GarbageDischarged
        End Get
        Set(ByVal value As Single)
            _GarbageDischarged = value
        End Set
    End Property

    Private _FWSupplied As Single
    Public Property FWSupplied() As Single
        Get
            Return _FWSupplied
        End Get
        Set(ByVal value As Single)
            _FWSupplied = value
        End Set
    End Property

    Private _FWOnBoardArr As Single
    Public Property FWOnBoardArr() As Single
        Get
            Return _FWOnBoardArr
        End Get
        Set(ByVal value As Single)
            _FWOnBoardArr = value
        End Set
    End Property

    Private _FWOnBoardDep As Single
    Public Property FWOnBoardDep() As Single
        Get
            Return _FWOnBoardDep
        End Get
        Set(ByVal value As Single)
            _FWOnBoardDep = value
        End Set
    End Property

    Private _FreeDWT As Single
    Public Property FreeDWT() As Single
        Get
            Return _FreeDWT
        End Get
        Set(ByVal value As Single)
            _FreeDWT = value
        End Set
    End Property

    Private _FreeVolume As Single
    Public Property FreeVolume() As Single
        Get
            Return _FreeVolume
        End Get
        Set(ByVal value As Single)
            _FreeVolume = value
        End Set
    End Property

    Private _PilotsNoArr As Integer
    Public Property PilotsNoArr() As Integer
        Get
            Return _PilotsNoArr
        End Get
        Set(ByVal value As Integer)
            _PilotsNoArr = value
        End Set
    End Property

    Private _TugsNoArr As Integer
    Public Property TugsNoArr() As Integer
        Get
            Return _TugsNoArr
        End Get
        Set(ByVal value As Integer)
            _TugsNoArr = value
        End Set
    End Property

    Private _PilotsNoDep As Integer
    Public Property PilotsNoDep() As Integer
        Get
            Return _PilotsNoDep
        End Get
        Set(ByVal value As Integer)
            _PilotsNoDep = value
        End Set
    End Property

    Private _TugsNoDep As Integer
    Public Property TugsNoDep() As Integer
        Get
            Return _TugsNoDep
        End Get
        Set(ByVal value As Integer)
            _TugsNoDep = value
        End Set
    End Property

    Private _DistanceGone As Single
    Public Property DistanceGone() As Single
        Get
            Return _DistanceGone
        End Get
        Set(ByVal value As Single)
            _DistanceGone = value
        End Set
    End Property
#End Region

#Region "Positions"
    ''' <summary>
    ''' GetPositions clears and refills this list. Because it is a public field created with each
    ''' instance, callers can also read or change it directly between calls.
    ''' </summary>
    Public PositionsList As New clsDRCalendarItemPositionList
#End Region

#End Region

#Region "Method and functions"

#Region "Subs and functions"
    ''' <summary>
    ''' Sets the backing fields directly, bypassing the setters, so the HourBegin and HourEnd
    ''' parsing does not run here. That is why DateHourBegin and DateHourEnd are assigned
    ''' explicitly, to the same value the setters give for "--:--".
    ''' </summary>
    Public Sub New(ByVal nConnectionString As String)
        _DRCalendarItemStamp = System.Guid.NewGuid.ToString
        _ConnectionString = nConnectionString

        _IsFind = False

        _NumberFrom = ""
        _NumberTo = ""
        _NumberFromTo = ""

        _Status = ""
        _Type = ""

        ' Today has no time part, so DateBegin and DateEnd start at midnight and a later "hh:mm"
        ' adds straight onto that.
        _DateBegin = Today
        _DateEnd = Today

        _DateHourBegin = Today
        _DateHourEnd = Today

        _HourBegin = "--:--"
        _HourEnd = "--:--"

        _HourBeginTimeType = ""
        _HourEndTimeType = ""

        ' Built once from DateEnd: the year, then " - ", then the NumExtender result for the month
        ' number with argument 2, then the full month name from MonthName in parentheses. Later
        ' changes to DateEnd leave it unchanged.
        _YearMonth = Year(_DateEnd).ToString & " - " & NumExtender(Month(_DateEnd).ToString, 2) & " (" & MonthName(_DateEnd.Month, False) & ")"
        _VoyageNumber = ""

        _MasterName = ""
        _CEName = ""
        _COName = ""

        ' The same "--:--" placeholder as the begin and end hours; the HourBegin and HourEnd
        ' setters treat that value as "no time".
        _HourEOSP = "--:--"
        _HourCOSP = "--:--"
        _HourBerthed = "--:--"
        _HourUnberthed = "--:--"

        _HourEOSPTimeType = ""
        _HourCOSPTimeType = ""
        _HourBerthedTimeType = ""
        _HourUnberthedTimeType = ""

        _PortName = ""

        _DischCommDate = ""
        _DischCompDate = ""
        _LoadCommDate = ""
        _LoadCompDate = ""

        _DischCommHour = "--:--"
        _DischCompHour = "--:--"
        _LoadCommHour = "--:--"
        _LoadCompHour = "--:--"

        _DischCommHourTimeType = ""
        _DischCompHourTimeType = ""
        _LoadCommHourTimeType = ""
        _LoadCompHourTimeType = ""

        _AnchorOperationDrop = ""
        _HourAnchorDrop = "--:--"
        _HourAnchorDropTimeType = ""

        _AnchorOperationUp = ""
        _HourAnchorUp = "--:--"
        _HourAnchorUpTimeType = ""

        _CommentsGEN = ""
        _CommentsMA = ""
        _CommentsCE = ""
        _CommentsCO = ""

        _FuelsDeliveries = ""
        _FuelsSurveys = ""

        _OilsDeliveries = ""
        _OilsSurveys = ""

        _CargoLoaded = ""
        _CargoDischarged = ""

        _DraftAFTArr = 0
        _DraftFWDArr = 0
        _DraftAFTDep = 0
        _DraftFWDDep = 0
        _GarbageDischarged = 0
        _FWSupplied = 0
        _FWOnBoardArr = 0
        _FWOnBoardDep = 0
        _FreeDWT = 0
        _FreeVolume = 0
        _PilotsNoArr = 0
        _TugsNoArr = 0
        _PilotsNoDep = 0
        _TugsNoDep = 0

        _DistanceGone = 0
    End Sub

    ''' <summary>
    ''' Rebuilds PositionsList from the non-deleted daily-report headers whose Number lies between
    ''' NumberFrom and NumberTo. Each header row yields up to two positions, start then end, so
    ''' entries follow ascending DateDREnd with each header's start just before its end. Positions
    ''' that fail IsValidPosition are dropped, so one row can add zero, one or two entries.
    ''' </summary>
    Public Sub GetPositions()
        Dim QPosition As String = ""
        Dim Position1 As clsDRCalendarItemPosition
        Dim Position2 As clsDRCalendarItemPosition
        ' The list is cleared before the query so repeated calls do not duplicate entries. Because
        ' this happens outside the Try, a failed query leaves the list empty or holding only the
        ' rows read before the error.
        PositionsList.Clear()

        ' Deleted headers are excluded by comparing IsDeleted with the string 'False'. The nine
        ' selected columns are exactly those read in the loop below.
        QPosition = "SELECT InitialLat, InitialLon, FinalLat, FinalLon, DateDRBegin, DateDREnd, HourFrom, HourTo, Distance FROM DRHeaders WHERE Number BETWEEN @DRNumberFrom AND @DRNumberTo AND IsDeleted = 'False' ORDER BY DateDREnd ASC"
        Dim QPConnection As SqlConnection = New SqlConnection(_ConnectionString)
        Dim QPCommand As SqlCommand = New SqlCommand(QPosition, QPConnection)
        ' The bounds go in as parameters, not as text in the query; AddWithValue types them from
        ' the .NET String values.
        QPCommand.Parameters.AddWithValue("@DRNumberFrom", _NumberFrom)
        QPCommand.Parameters.AddWithValue("@DRNumberTo", _NumberTo)
        Try
            QPConnection.Open()

            Dim QPReader As SqlDataReader = QPCommand.ExecuteReader()

            Do While QPReader.Read()
                ' Start point: DateDRBegin combined with HourFrom through GetDateTime, plus the
                ' initial coordinates. Its distance is fixed at 0; only the end point carries the
                ' row's Distance.
                Position1 = New clsDRCalendarItemPosition(GetDateTime(QPReader("DateDRBegin"), QPReader("HourFrom").ToString), QPReader("InitialLat").ToString, QPReader("InitialLon").ToString, 0)
                ' End point: DateDREnd combined with HourTo, plus the final coordinates and the
                ' header's Distance value passed through as read.
                Position2 = New clsDRCalendarItemPosition(GetDateTime(QPReader("DateDREnd"), QPReader("HourTo").ToString), QPReader("FinalLat").ToString, QPReader("FinalLon").ToString, QPReader("Distance"))

                ' Each point is checked on its own, so a row with a valid end but an invalid start
                ' still contributes its end position.
                If Position1.IsValidPosition = True Then
                    PositionsList.Add(Position1)
                End If

                If Position2.IsValidPosition = True Then
                    PositionsList.Add(Position2)
                End If
            Loop

            QPReader.Close()
            QPConnection.Close()
        Catch ex As Exception
            ' On any failure the connection is closed and the message appears in a DevExpress
            ' message box captioned "clsDRCalendar_New_Positions". The exception is not rethrown,
            ' so a caller sees no difference between a failed load and an empty one other than
            ' that box.
            QPConnection.Close()

            XtraMessageBox.Show(ex.Message.ToString, "clsDRCalendar_New_Positions", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Only records that Dispose has run. The class keeps no connection open between calls, because
    ''' GetPositions opens and closes its own.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Set whether or not disposing is True, and nothing is released in either case, so a
        ' second Dispose call does nothing more.
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Tells the garbage collector not to run a finalizer for this instance.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
