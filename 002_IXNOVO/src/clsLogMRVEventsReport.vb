' Builds an MRV event log for one vessel over a reporting period and collects validation messages
' about it. The constructor does all of the work. It loads daily-report items for a window wider
' than the period and turns each item into a clsDRIEvent carrying voyage ports, hire remarks and
' an event kind. It then numbers consecutive items into events and groups them into clsLogMRVEvent
' objects in LogMRVEventList. After that it generates each event's data, applies fuel survey
' corrections, builds the log entries, runs checks that append to ErrorsLog, SurveysLog and
' NonCommercialLog, and finally inserts off-hire markers, using the two private helpers for
' time-format and distance checks.
Option Explicit On
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.TextEditController
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json.Linq
Imports IXNOVO.ZALVINIA.Main
Imports VOYAGER.modMRV

Public Class clsLogMRVEventsReport
Implements IDisposable

    ''' <summary>
    ''' Vessel whose connection strings, prefix and MRV limits (MRVPassengers, MRVDWT) feed the
    ''' database loads and the checks in the constructor.
    ''' </summary>
    Public Vessel As clsVessel

    ''' <summary>
    ''' Bounds of the reporting period as given by the caller; the loaded data covers a wider
    ''' window, and most error checks only look at events dated inside these bounds, inclusive.
    ''' </summary>
    Private _DateInitial As DateTime
    Private _DateFinal As DateTime

    Private _VesselType As String

    ''' <summary>
    ''' Passed unchanged to every event's GenerateLogData call.
    ''' </summary>
    Private _MassReportedType As String

    ''' <summary>
    ''' Newline-terminated validation messages appended by the constructor's checks; it starts as
    ''' Nothing and string concatenation treats that as empty.
    ''' </summary>
    Private _ErrorsLog As String
    ''' <summary>
    ''' One line per event remarked as noncommercial, built from the second event onward.
    ''' </summary>
    Private _NonCommercialLog As String
    ''' <summary>
    ''' Survey remarks from each event followed by the remarks of every survey correction run, in
    ''' the order the loops produce them.
    ''' </summary>
    Private _SurveysLog As String

    ''' <summary>
    ''' Its EngineeringReportDetailItems count bounds the numbering and grouping loops, and its
    ''' items are attached to groups at the same index as the matching entries in LogDRIEvents.
    ''' </summary>
    Public EngineeringReport As cls_EngineeringReport
    ''' <summary>
    ''' Detail items for the widened window, one clsDRIEvent per item, in list order.
    ''' </summary>
    Private EngineeringReportDetailItemList As cls_EngineeringReportDetailItemList
    ''' <summary>
    ''' Items for the single day before the widened window; only its last item is used, to give the
    ''' first event group a preceding stamp.
    ''' </summary>
    Private EngineeringReportDetailItemListBefore As cls_EngineeringReportDetailItemList

    ''' <summary>
    ''' Final grouped events; after construction this also holds the inserted off-hire marker
    ''' events.
    ''' </summary>
    Public LogMRVEventList As clsLogMRVEventList

    ''' <summary>
    ''' One entry per loaded detail item, index-aligned with EngineeringReportDetailItemList.
    ''' </summary>
    Public LogDRIEvents As clsDRIEventList

#Region "Deallocation methods"
    ' To detect redundant calls
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' disposedValue turns any second call into a no-op.
        If Not Me.disposedValue Then
            If disposing Then
            End If

        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Visual Basic adds this code to allow proper implementation of the Disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region

    Property DateInitial As DateTime
        Get
            Return _DateInitial
        End Get
        Set(value As DateTime)
            _DateInitial = value
        End Set
    End Property
    Property DateFinal As DateTime
        Get
            Return _DateFinal
        End Get
        Set(value As DateTime)
            _DateFinal = value
        End Set
    End Property
    Property MassReportedType As String
        Get
            Return _MassReportedType
        End Get
        Set(value As String)
            _MassReportedType = value
        End Set
    End Property
    Property VesselType As String
        Get
            Return _VesselType
        End Get
        Set(value As String)
            _VesselType = value
        End Set
    End Property
    Property ErrorsLog As String
        Get
            Return _ErrorsLog
        End Get
        Set(value As String)
            _ErrorsLog = value
        End Set
    End Property
    Property NonCommercialLog As String
        Get
            Return _NonCommercialLog
        End Get
        Set(value As String)
            _NonCommercialLog = value
        End Set
    End Property
    Property SurveysLog As String
        Get
            Return _SurveysLog
        End Get
        Set(value As String)
            _SurveysLog = value
        End Set
    End Property
    ''' <summary>
    ''' Runs the whole pipeline: load items, derive per-item ports and remarks, classify each item
    ''' as Sea or Port and as Arrival, Departure or LatLonPoint, assign event numbers, group items
    ''' into events, generate data, apply survey corrections and generate entries. Then it runs the
    ''' error checks and rebuilds the list with off-hire markers. Each later stage reads fields set
    ''' by an earlier one, so the order of the blocks matters.
    ''' </summary>
    Sub New(ByVal nDateInitial As DateTime, ByVal nDateFinal As DateTime, ByVal nMassReportdType As String, ByVal nVessel As clsVessel)

        ' The data window is widened by 30 days before and 10 after the period, e.g. a period of 1
        ' Jan to 31 Mar loads 2 Dec to 10 Apr; the detail list below adds one more day at the end.
        Dim nDateInitialCorrected As DateTime = nDateInitial.AddDays(-30)
        Dim nDateFinalCorrected As DateTime = nDateFinal.AddDays(10)

        ' This first instance is only used for its port-code lookups in the first loop; the
        ' variable is reassigned when the groups are built.
        Dim LogMRVEvent As clsLogMRVEvent = New clsLogMRVEvent(nVessel)
        Dim LogDRIEvent As clsDRIEvent
        Dim nEngineeringReportDetailItemsCount As Integer = 0

        ' Remembers the next-port code found by name for a Port item, so that later sea items
        ' whose next-port lookup comes back empty reuse it.
        Dim PortCodeFirst As String = ""

        _DateInitial = nDateInitial
        _DateFinal = nDateFinal
        _MassReportedType = nMassReportdType

        Vessel = nVessel

        EngineeringReportDetailItemList = New cls_EngineeringReportDetailItemList(nDateInitialCorrected, nDateFinalCorrected.AddDays(1), Vessel.DatabaseConnectionString, True)
        ' Both bounds are the same day, the one before the widened start, so this list covers just
        ' that day.
        EngineeringReportDetailItemListBefore = New cls_EngineeringReportDetailItemList(nDateInitialCorrected.AddDays(-1), nDateInitialCorrected.AddDays(-1), Vessel.DatabaseConnectionString, True)
        EngineeringReport = New cls_EngineeringReport(nDateInitialCorrected, nDateFinalCorrected, "", "", "", "", "", "", Vessel.VesselPrefix, Vessel.DatabaseConnectionString)

        LogMRVEventList = New clsLogMRVEventList
        LogDRIEvents = New clsDRIEventList

        ' Builds one clsDRIEvent per detail item, copying its number, count and type, and the
        ' number and type of the following item; the last item has no follower, so its next fields
        ' keep whatever the class initialises them to.
        For n As Integer = 0 To EngineeringReportDetailItemList.Count - 1
            LogDRIEvent = New clsDRIEvent(EngineeringReportDetailItemList(n).ItemStamp)
            With LogDRIEvent
                .DRNumber = EngineeringReportDetailItemList(n).DRNumber
                .DRICount = EngineeringReportDetailItemList(n).DRItemCount
                .DRIType = EngineeringReportDetailItemList(n).DRItemType

                If n < EngineeringReportDetailItemList.Count - 1 Then
                    .DRNumberNext = EngineeringReportDetailItemList(n + 1).DRNumber
                    .DRITypeNext = EngineeringReportDetailItemList(n + 1).DRItemType
                End If

                ' The full item is loaded by stamp to get its hours, port code and next port name.
                Dim DRI As clsDRItem = New clsDRItem(False, EngineeringReportDetailItemList(n).ItemStamp, Vessel.DatabaseConnectionString)

                ' For a Port item the origin is the item's own port. The destination comes from
                ' the next-port lookup, or, when that is empty, from the port record found by
                ' NextPortName.
                If .DRIType = "Port" Then
                    .VoyageTo = LogMRVEvent.GetNextPortCode(EngineeringReportDetailItemList(n).ItemStamp, EngineeringReportDetailItemList(n).DRItemDate, DRI.HourBegin)
                    If .VoyageTo = "" Then
                        Dim Port As clsPort = New clsPort(Vessel.VesselsConnectionString)
                        Port.LoadByName(DRI.NextPortName)
                        .VoyageTo = Port.PrefixCommon
                        PortCodeFirst = Port.PrefixCommon
                    End If
                    .VoyageFrom = DRI.PortCode
                Else
                    ' Sea items take both ends from the lookups around their stamp, date and start
                    ' hour.
                    .VoyageFrom = LogMRVEvent.GetLastPortCode(EngineeringReportDetailItemList(n).ItemStamp, EngineeringReportDetailItemList(n).DRItemDate, DRI.HourBegin)
                    .VoyageTo = LogMRVEvent.GetNextPortCode(EngineeringReportDetailItemList(n).ItemStamp, EngineeringReportDetailItemList(n).DRItemDate, DRI.HourBegin)
                    If .VoyageTo = "" Then
                        .VoyageTo = PortCodeFirst
                    End If
                End If

                ' Any hire status other than the two on-hire values counts as noncommercial,
                ' including an empty status.
                If EngineeringReportDetailItemList(n).HireStatus <> "On hire" And EngineeringReportDetailItemList(n).HireStatus <> "On hire T/C out" Then
                    .Remarks = "Noncommercial voyage"
                Else
                    .Remarks = "Commercial voyage"
                End If

            End With

            LogDRIEvents.Add(LogDRIEvent)


        Next n

        ' The following loops run up to this count, not up to LogDRIEvents.Count, and index both
        ' lists by the same n.
        nEngineeringReportDetailItemsCount = EngineeringReport.EngineeringReportDetailItems.Count

        For n As Integer = 0 To nEngineeringReportDetailItemsCount - 1
            With LogDRIEvents.Item(n)
                ' Every type other than "Port" becomes a Sea event.
                If .DRIType <> "Port" Then
                    .EventType = "Sea"
                Else
                    .EventType = "Port"
                End If
            End With
        Next n

        For n As Integer = 0 To nEngineeringReportDetailItemsCount - 1
            With LogDRIEvents.Item(n)
                ' A Sea item followed by a Port item marks an arrival; a Port item followed by a
                ' non-Port item marks a departure; other items keep an empty EventDNV here.
                If .EventType = "Sea" Then
                    If .DRITypeNext = "Port" Then
                        .EventDNV = "Arrival"
                    End If
                ElseIf .DRITypeNext <> "Port" Then
                    .EventDNV = "Departure"
                End If
            End With
        Next n

        For n As Integer = 0 To nEngineeringReportDetailItemsCount - 1
            With LogDRIEvents.Item(n)
                ' The last item of each report number gets LatLonPoint unless it is already an
                ' Arrival or Departure; both hour branches do the same thing.
                If .DRNumber <> .DRNumberNext Then
                    Dim DRI As clsDRItem = New clsDRItem(False, EngineeringReportDetailItemList(n).ItemStamp, Vessel.DatabaseConnectionString)
                    If DRI.HourEnd = "23:59" Then
                        If .EventDNV = "" Then
                            .EventDNV = "LatLonPoint"
                        End If
                    Else
                        If .EventDNV = "" Then
                            .EventDNV = "LatLonPoint"
                        End If
                    End If
                End If
            End With
        Next n

        'EVENT COUNT
        Dim EventCount As Integer = 0
        ' These hold the type, DNV, report number and remarks of the item that last set the event
        ' number, and decide when the number increases.
        Dim EventTypeLast As String = ""
        Dim EventDNVLast As String = ""
        Dim DRNumberLast As String = ""
        Dim RemarksLast As String = ""

        ' Gives each item an event number; items sharing a number become one clsLogMRVEvent. A
        ' change of type always starts a new number. Consecutive Sea items split when the report
        ' number changes. Consecutive Port items split when the remarks change or the previous
        ' item was a LatLonPoint. Example: Sea DR5, Sea DR5, Sea DR6, then Port gives 1, 1, 2, 3.
        For n As Integer = 0 To nEngineeringReportDetailItemsCount - 1
            With LogDRIEvents.Item(n)
                If n = 0 Then
                    EventCount += 1
                    EventTypeLast = .EventType
                    EventDNVLast = .EventDNV
                    DRNumberLast = .DRNumber
                    RemarksLast = .Remarks
                    .EventCount = EventCount

                ElseIf .EventType = EventTypeLast And .EventType = "Port" Then
                    If .Remarks = RemarksLast Then
                        ' Only the LatLonPoint at the end of a report splits a run of same-remark
                        ' port items.
                        If EventDNVLast = "LatLonPoint" Then
                            EventCount += 1
                        End If
                        .EventCount = EventCount
                        EventTypeLast = .EventType
                        DRNumberLast = .DRNumber
                        EventDNVLast = .EventDNV
                    Else
                        EventCount += 1
                        EventTypeLast = .EventType
                        EventDNVLast = .EventDNV
                        DRNumberLast = .DRNumber
                        RemarksLast = .Remarks
                        .EventCount = EventCount
                    End If

                ElseIf .EventType = EventTypeLast Then
                    If .DRNumber <> DRNumberLast Then
                        EventCount += 1
                        EventTypeLast = .EventType
                        EventDNVLast = .EventDNV
                        DRNumberLast = .DRNumber
                        .EventCount = EventCount
                    Else
                        .EventCount = EventCount
                    End If
                Else
                    EventCount += 1
                    EventTypeLast = .EventType
                    EventDNVLast = .EventDNV
                    DRNumberLast = .DRNumber
                    RemarksLast = .Remarks
                    .EventCount = EventCount
                End If

            End With
        Next n

        Dim EventCountInLoop As Integer = 0

        ' Collects consecutive items with the same event number into one clsLogMRVEvent, holding
        ' both the clsDRIEvent and the matching engineering report item. A group is added to the
        ' list when the next number starts, and the final group is added when the last index is
        ' reached.
        For n As Integer = 0 To nEngineeringReportDetailItemsCount - 1
            If n = 0 Then
                EventCountInLoop = LogDRIEvents.Item(n).EventCount
                LogMRVEvent = New clsLogMRVEvent(nVessel)
                ' The first group's preceding stamp comes from the last item of the day-before
                ' list, or "" when that day has no items.
                If EngineeringReportDetailItemListBefore.Count <> 0 Then
                    LogMRVEvent.DRItemBeforeItemStamp = EngineeringReportDetailItemListBefore.ElementAt(EngineeringReportDetailItemListBefore.Count - 1).ItemStamp
                Else
                    LogMRVEvent.DRItemBeforeItemStamp = ""
                End If
                LogMRVEvent.LogDRIEvents.Add(LogDRIEvents(n))
                LogMRVEvent.EngineeringReportDetailItemList.Add(EngineeringReport.EngineeringReportDetailItems(n))
            ElseIf EventCountInLoop = LogDRIEvents.Item(n).EventCount Then
                LogMRVEvent.LogDRIEvents.Add(LogDRIEvents(n))
                LogMRVEvent.EngineeringReportDetailItemList.Add(EngineeringReport.EngineeringReportDetailItems(n))
                If n = nEngineeringReportDetailItemsCount - 1 Then
                    ' Set just before adding, so it equals the index the group takes in
                    ' LogMRVEventList.
                    LogMRVEvent.EventsListCount = LogMRVEventList.Count
                    LogMRVEventList.Add(LogMRVEvent)
                End If
            Else
                ' A new event number closes the current group; the new group's preceding stamp is
                ' that of the item just before it.
                LogMRVEventList.Add(LogMRVEvent)
                EventCountInLoop = LogDRIEvents.Item(n).EventCount
                LogMRVEvent = New clsLogMRVEvent(nVessel)
                LogMRVEvent.DRItemBeforeItemStamp = EngineeringReport.EngineeringReportDetailItems(n - 1).ItemStamp
                LogMRVEvent.LogDRIEvents.Add(LogDRIEvents(n))
                LogMRVEvent.EngineeringReportDetailItemList.Add(EngineeringReport.EngineeringReportDetailItems(n))
                If n = nEngineeringReportDetailItemsCount - 1 Then
                    LogMRVEvent.EventsListCount = LogMRVEventList.Count
                    LogMRVEventList.Add(LogMRVEvent)
                End If
            End If
        Next n

        ' Every event's data is generated before any survey flags, surveyed amounts or remarks are
        ' read below.
        For n As Integer = 0 To LogMRVEventList.Count - 1
            LogMRVEventList.Item(n).GenerateLogData(_MassReportedType)
        Next n

        For n As Integer = 0 To LogMRVEventList.Count - 1
            If LogMRVEventList(n).SurveysRemarks <> "" Then
                _SurveysLog += LogMRVEventList(n).SurveysRemarks
            End If
        Next n

        ' For each event with a nonzero HFO survey, scanning from the latest back, the events
        ' before it up to the previous HFO-surveyed event are collected, nearest first, and
        ' corrected together. Example: HFO surveys at indices 2 and 6 correct 5, 4, 3 and then 1,
        ' 0. A surveyed event with a zero amount still ends a scan.
        For n As Integer = LogMRVEventList.Count - 1 To 0 Step -1
            If LogMRVEventList(n).IsHFOSurveyed And LogMRVEventList(n).HFOSurveyed <> 0 Then
                Dim MRVEventsSurvey As clsMRVEventsSurvey = New clsMRVEventsSurvey(LogMRVEventList(n), "HFO", LogMRVEventList(n).HFOSurveyed)
                For nj As Integer = n - 1 To 0 Step -1
                    If LogMRVEventList(nj).IsHFOSurveyed Then
                        Exit For
                    End If
                    MRVEventsSurvey.LogMRVEventsCorrectedList.Add(LogMRVEventList(nj))
                Next nj
                MRVEventsSurvey.CalculateCorrections()
                _SurveysLog += MRVEventsSurvey.SurveysRemarks
            End If
        Next n
        ' Same backward scan and correction as for HFO, using the LFO survey flags and amounts.
        For n As Integer = LogMRVEventList.Count - 1 To 0 Step -1
            If LogMRVEventList(n).IsLFOSurveyed And LogMRVEventList(n).LFOSurveyed <> 0 Then
                Dim MRVEventsSurvey As clsMRVEventsSurvey = New clsMRVEventsSurvey(LogMRVEventList(n), "LFO", LogMRVEventList(n).LFOSurveyed)
                For nj As Integer = n - 1 To 0 Step -1
                    If LogMRVEventList(nj).IsLFOSurveyed Then
                        Exit For
                    End If
                    MRVEventsSurvey.LogMRVEventsCorrectedList.Add(LogMRVEventList(nj))
                Next nj
                MRVEventsSurvey.CalculateCorrections()
                _SurveysLog += MRVEventsSurvey.SurveysRemarks
            End If
        Next n
        ' Same backward scan and correction again, for MGO.
        For n As Integer = LogMRVEventList.Count - 1 To 0 Step -1
            If LogMRVEventList(n).IsMGOSurveyed And LogMRVEventList(n).MGOSurveyed <> 0 Then
                Dim MRVEventsSurvey As clsMRVEventsSurvey = New clsMRVEventsSurvey(LogMRVEventList(n), "MGO", LogMRVEventList(n).MGOSurveyed)
                For nj As Integer = n - 1 To 0 Step -1
                    If LogMRVEventList(nj).IsMGOSurveyed Then
                        Exit For
                    End If
                    MRVEventsSurvey.LogMRVEventsCorrectedList.Add(LogMRVEventList(nj))
                Next nj
                MRVEventsSurvey.CalculateCorrections()
                _SurveysLog += MRVEventsSurvey.SurveysRemarks
            End If
        Next n

        ' Entries are generated only after all three fuel corrections have run.
        For n As Integer = 0 To LogMRVEventList.Count - 1
            LogMRVEventList.Item(n).GenerateLogEntry()
        Next n

        For n As Integer = 0 To LogMRVEventList.Count - 1
            ' The 30-day and 10-day margins are loaded only to build events; this check and most
            ' of those below report only events dated within the period, both ends inclusive.
            If LogMRVEventList.Item(n).DateEvent >= DateInitial And LogMRVEventList.Item(n).DateEvent <= DateFinal Then
                If LogMRVEventList.Item(n).ErrorsList <> "" Then
                    _ErrorsLog += LogMRVEventList(n).ErrorsList & vbLf
                End If
            End If
        Next n

        For n As Integer = 0 To LogMRVEventList.Count - 1
            If LogMRVEventList.Item(n).DateEvent >= DateInitial And LogMRVEventList.Item(n).DateEvent <= DateFinal Then
                ' Times must be exactly five characters and parse as a time, e.g. "08:30".
                If funValidateHour(LogMRVEventList.Item(n).TimeEvent) = False Then
                    _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " - time format or value improper" & vbLf
                End If
            End If
        Next n

        For n As Integer = 0 To LogMRVEventList.Count - 1
            If LogMRVEventList.Item(n).DateEvent >= DateInitial And LogMRVEventList.Item(n).DateEvent <= DateFinal Then
                If LogMRVEventList.Item(n).VoyageFrom = "" Then
                    _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " - yoyage from missing" & vbLf
                End If
            End If
        Next n

        For n As Integer = 0 To LogMRVEventList.Count - 1
            If LogMRVEventList.Item(n).DateEvent >= DateInitial And LogMRVEventList.Item(n).DateEvent <= DateFinal Then
                If LogMRVEventList.Item(n).VoyageTo = "" Then
                    _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " - yoyage to missing" & vbLf
                End If
            End If
        Next n

        ' Arrival and Departure must alternate. The first of either sets the state; a repeat is
        ' logged and leaves the state unchanged, e.g. Arrival, Arrival, Departure logs only the
        ' second Arrival. Other titles are ignored.
        Dim eventsTitleLast As String = ""
        Dim ErrorArrivalDeparture = False

        For n As Integer = 0 To LogMRVEventList.Count - 1
            If LogMRVEventList.Item(n).DateEvent >= DateInitial And LogMRVEventList.Item(n).DateEvent <= DateFinal Then

                Select Case LogMRVEventList(n).EventTitle
                    Case "Arrival"
                        If eventsTitleLast = "" Then
                            eventsTitleLast = LogMRVEventList.Item(n).EventTitle
                        ElseIf eventsTitleLast <> "Departure" Then
                            _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " - to many arrivals without departures" & vbLf
                            ErrorArrivalDeparture = True
                        Else
                            eventsTitleLast = LogMRVEventList.Item(n).EventTitle
                        End If
                    Case "Departure"
                        If eventsTitleLast = "" Then
                            eventsTitleLast = LogMRVEventList.Item(n).EventTitle
                        ElseIf eventsTitleLast <> "Arrival" Then
                            _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " - to many departures without arrivals" & vbLf
                            ErrorArrivalDeparture = True
                        Else
                            eventsTitleLast = LogMRVEventList.Item(n).EventTitle
                        End If

                End Select
            End If
        Next n

        ' The port-continuity check runs only when the alternation check found no error, and it
        ' covers every event, including those in the margins.
        If ErrorArrivalDeparture = False Then

            Dim LogTypeLast As String = ""
            Dim VoyageFromLast As String = ""
            Dim VoyageToLast As String = ""

            For n As Integer = 0 To LogMRVEventList.Count - 1

                If n = 0 Then
                    LogTypeLast = LogMRVEventList.Item(n).LogType
                    VoyageFromLast = LogMRVEventList.Item(n).VoyageFrom
                    VoyageToLast = LogMRVEventList.Item(n).VoyageTo
                Else
                    ' LogTypeLast is overwritten before it is tested, so the test below looks at
                    ' the current event's type.
                    LogTypeLast = LogMRVEventList.Item(n).LogType

                    ' A departure moves the expected ports on: the previous destination becomes
                    ' the new origin. Example: after A to B, a departure to C expects B to C on
                    ' the following non-Port events.
                    If LogMRVEventList.Item(n).EventTitle = "Departure" Then
                        VoyageFromLast = VoyageToLast
                        VoyageToLast = LogMRVEventList.Item(n).VoyageTo
                    Else
                        If LogTypeLast <> "Port" Then
                            If VoyageFromLast <> LogMRVEventList.Item(n).VoyageFrom Then
                                _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " - departure port changed during voyage" & vbLf
                            End If
                            If VoyageToLast <> LogMRVEventList.Item(n).VoyageTo Then
                                _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " - destination port changed during voyage" & vbLf
                            End If
                        End If

                    End If

                End If
            Next n
        End If


        ' Compares the hours between consecutive events with TimeSincePreviousReport, starting at
        ' the second event. A bad time on either side skips the comparison, and Mensaje is only
        ' used as that flag.
        For n As Integer = 1 To LogMRVEventList.Count - 1
            If LogMRVEventList.Item(n).DateEvent >= DateInitial And LogMRVEventList.Item(n).DateEvent <= DateFinal Then
                Dim Mensaje As String = ""
                Dim DateDifferences As TimeSpan
                Dim DateInitialForCalculation, DateFinalForCalculation As DateTime

                If funValidateHour(LogMRVEventList.Item(n - 1).TimeEvent) Then
                    DateInitialForCalculation = modCom.GetDateTime(LogMRVEventList.Item(n - 1).DateEvent, LogMRVEventList.Item(n - 1).TimeEvent, 0)
                Else
                    Mensaje += "Event " & LogMRVEventList.Item(n - 1).DateEvent.ToShortDateString & " - hour from improper format. Imposible to calculate time difference" & vbLf
                End If

                If funValidateHour(LogMRVEventList.Item(n).TimeEvent) Then
                    DateFinalForCalculation = modCom.GetDateTime(LogMRVEventList.Item(n).DateEvent, LogMRVEventList.Item(n).TimeEvent, 0)
                Else
                    Mensaje += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " - hour to improper format. Imposible to calculate time difference" & vbLf
                End If

                If Mensaje = "" Then
                    DateDifferences = DateFinalForCalculation - DateInitialForCalculation
                    ' The comparison is exact on Single values: 08:00 to 20:00 gives 12, so a
                    ' reported 12 passes and 11.9 is logged.
                    If CSng(DateDifferences.TotalHours) <> LogMRVEventList.Item(n).TimeSincePreviousReport Then
                        _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " - time between events - improper" & vbLf
                    End If
                End If
            End If
        Next n

        For n As Integer = 0 To LogMRVEventList.Count - 1
            If LogMRVEventList.Item(n).DateEvent >= DateInitial And LogMRVEventList.Item(n).DateEvent <= DateFinal Then
                If LogMRVEventList(n).EventTitle = "Departure" Then
                    ' More than 10 NM covered by a departure event is reported as movement during
                    ' the port stay.
                    If LogMRVEventList(n).Distance > 10 Then
                        _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " " & LogMRVEventList(n).TimeEventPrevious & "-" & LogMRVEventList(n).TimeEvent & " UTC - distance during port stay " & LogMRVEventList(n).Distance.ToString("F1") & " - greater than 10 NM" & vbLf
                    End If
                End If
            End If
        Next n

        For n As Integer = 0 To LogMRVEventList.Count - 1
            If LogMRVEventList.Item(n).DateEvent >= DateInitial And LogMRVEventList.Item(n).DateEvent <= DateFinal Then
                ' Implied speed is distance over hours; above 17.5 is logged, e.g. 200 NM in 10 h
                ' gives 20. A zero time is logged instead of dividing.
                If LogMRVEventList(n).TimeSincePreviousReport <> 0 Then
                    If (LogMRVEventList(n).Distance / LogMRVEventList(n).TimeSincePreviousReport) > 17.5 Then
                        _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " " & LogMRVEventList(n).TimeEventPrevious & "-" & LogMRVEventList(n).TimeEvent & " UTC - distance - improper. Speed = " & (LogMRVEventList(n).Distance / LogMRVEventList(n).TimeSincePreviousReport).ToString("F2") & vbLf
                    End If
                Else
                    _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " " & LogMRVEventList(n).TimeEventPrevious & "-" & LogMRVEventList(n).TimeEvent & " UTC - imposible to calculate distance. Time since previous event can not be 0" & vbLf
                End If

            End If
        Next n

        ' The rhumb-line distance between consecutive positions is a lower bound on the reported
        ' distance; a shortfall of 1% or more is logged.
        Dim MinimumDistance As Single
        Dim MinimumDistanceCalculationError As Single

        MinimumDistanceCalculationError = 1 'Error de calculo permitido%

        For n As Integer = 1 To LogMRVEventList.Count - 1
            If LogMRVEventList.Item(n).DateEvent >= DateInitial And LogMRVEventList.Item(n).DateEvent <= DateFinal Then
                ' Only compared when both positions have both hemisphere letters, since an empty
                ' letter marks a missing position.
                If LogMRVEventList.Item(n - 1).LatitudeNorthSouth <> "" And LogMRVEventList.Item(n - 1).LongitudeEastWest <> "" And LogMRVEventList.Item(n).LatitudeNorthSouth <> "" And LogMRVEventList.Item(n).LongitudeEastWest <> "" Then
                    MinimumDistance = funDistanceLatLon(LogMRVEventList.Item(n - 1).LatitudeDegree, LogMRVEventList.Item(n - 1).LatitudeMinutes, LogMRVEventList.Item(n - 1).LatitudeNorthSouth, LogMRVEventList.Item(n - 1).LongitudeDegree, LogMRVEventList.Item(n - 1).LongitudeMinutes, LogMRVEventList.Item(n - 1).LongitudeEastWest, LogMRVEventList.Item(n).LatitudeDegree, LogMRVEventList.Item(n).LatitudeMinutes, LogMRVEventList.Item(n).LatitudeNorthSouth, LogMRVEventList.Item(n).LongitudeDegree, LogMRVEventList.Item(n).LongitudeMinutes, LogMRVEventList.Item(n).LongitudeEastWest)
                    If LogMRVEventList.Item(n).Distance < MinimumDistance Then
                        Dim FactorDistancePercent As Single = 0
                        ' Example: minimum 100 NM and reported 98.5 gives 1.5% and is logged; 99.5
                        ' gives 0.5% and is not.
                        FactorDistancePercent = Math.Abs((MinimumDistance - LogMRVEventList.Item(n).Distance) / MinimumDistance * 100)
                        If FactorDistancePercent >= MinimumDistanceCalculationError Then
                            _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " " & LogMRVEventList(n).TimeEventPrevious & "-" & LogMRVEventList(n).TimeEvent & " UTC - distance less " & FactorDistancePercent.ToString("F1") & "% (" & Math.Abs(MinimumDistance - LogMRVEventList(n).Distance).ToString("F1") & "Nm) than minimum distance (" & MinimumDistance.ToString("F1") & ") between positions" & vbLf
                        End If
                    End If
                End If
            End If
        Next n

        For n As Integer = 0 To LogMRVEventList.Count - 1
            If LogMRVEventList.Item(n).DateEvent >= DateInitial And LogMRVEventList.Item(n).DateEvent <= DateFinal Then
                ' Only LatLonPoint events are required to carry a position here.
                If LogMRVEventList.Item(n).EventTitle = "LatLonPoint" Then
                    If LogMRVEventList(n).LatitudeNorthSouth = "" Then
                        _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " " & LogMRVEventList(n).TimeEvent & " UTC - Latitude - missing" & vbLf
                    End If
                    If LogMRVEventList(n).LongitudeEastWest = "" Then
                        _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " " & LogMRVEventList(n).TimeEvent & " UTC - Longitude - missing" & vbLf
                    End If
                End If
            End If
        Next n

        Dim VoyageFromFirst As String = ""
        Dim VoyageToFirst As String = ""
        Dim CargoQFirst As Double = 0
        Dim PassengersQFirst As Integer = 0

        ' Within a run of consecutive Sea events sharing the same origin and destination, cargo
        ' must equal the cargo of the event that started the run. Any other event starts a new
        ' baseline. This check covers every event, including the margins.
        For n As Integer = 0 To LogMRVEventList.Count - 1
            If n = 0 Then
                VoyageFromFirst = LogMRVEventList(n).VoyageFrom
                VoyageToFirst = LogMRVEventList(n).VoyageTo
                CargoQFirst = LogMRVEventList(n).CargoMt
            Else
                If LogMRVEventList(n).VoyageFrom = VoyageFromFirst And LogMRVEventList(n).VoyageTo = VoyageToFirst And LogMRVEventList(n).LogType = "Sea" Then
                    If LogMRVEventList(n).CargoMt <> CargoQFirst Then
                        _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " - cargo quantity changed during voyage." & vbLf
                    End If
                Else
                    VoyageFromFirst = LogMRVEventList(n).VoyageFrom
                    VoyageToFirst = LogMRVEventList(n).VoyageTo
                    CargoQFirst = LogMRVEventList(n).CargoMt
                End If
            End If
        Next n

        ' Passengers and cargo are checked against the vessel limits only on Departure events, in
        ' and out of the period.
        For n As Integer = 0 To LogMRVEventList.Count - 1
            If LogMRVEventList(n).EventTitle = "Departure" Then
                If LogMRVEventList(n).Passengers > Vessel.MRVPassengers Then
                    _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " - passengers number exceeds allowed " & Vessel.MRVPassengers.ToString & "." & vbLf
                End If
            End If
        Next n

        For n As Integer = 0 To LogMRVEventList.Count - 1
            If LogMRVEventList(n).EventTitle = "Departure" Then
                If LogMRVEventList(n).CargoMt > Vessel.MRVDWT Then
                    _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " - cargo/DWT carried quantity exceeds allowed " & Vessel.MRVDWT.ToString & "." & vbLf
                End If
            End If
        Next n

        VoyageFromFirst = ""
        VoyageToFirst = ""
        PassengersQFirst = 0

        ' Same run-based comparison as the cargo check, applied to the passenger count.
        For n As Integer = 0 To LogMRVEventList.Count - 1
            If n = 0 Then
                VoyageFromFirst = LogMRVEventList(n).VoyageFrom
                VoyageToFirst = LogMRVEventList(n).VoyageTo
                PassengersQFirst = LogMRVEventList(n).Passengers
            Else
                If LogMRVEventList(n).VoyageFrom = VoyageFromFirst And LogMRVEventList(n).VoyageTo = VoyageToFirst And LogMRVEventList(n).LogType = "Sea" Then
                    If LogMRVEventList(n).Passengers <> PassengersQFirst Then
                        _ErrorsLog += "Event " & LogMRVEventList.Item(n).DateEvent.ToShortDateString & " - passengers quantity changed during voyage." & vbLf
                    End If
                Else
                    VoyageFromFirst = LogMRVEventList(n).VoyageFrom
                    VoyageToFirst = LogMRVEventList(n).VoyageTo
                    PassengersQFirst = LogMRVEventList(n).Passengers
                End If
            End If
        Next n

        ' Lists noncommercial events from the second event onward, in and out of the period.
        For n As Integer = 1 To LogMRVEventList.Count - 1
            If LogMRVEventList.Item(n).Remarks = "Noncommercial voyage" Then
                With LogMRVEventList.Item(n)
                    _NonCommercialLog += "Event " & LogMRVEventList(n).DateEvent.ToShortDateString & " " & LogMRVEventList(n).TimeEvent & vbLf
                End With
            End If
        Next n

        ' Built in a separate list and copied back, so the loop reads the original indices while
        ' markers are inserted.
        Dim LogOfChanges As clsLogMRVEventList

        LogOfChanges = New clsLogMRVEventList
        Dim ux As Integer = 0

        ' Rebuilds the list, inserting a Beginofoffhire marker after the last commercial event
        ' before a noncommercial one, and an Endofoffhire marker after the last noncommercial
        ' event before a commercial one. Events with any other remarks are dropped. The last event
        ' gets no marker after it. The counter cap bounds the loop.
        Do
            If ux = 0 AndAlso LogMRVEventList.Count > 0 Then
                LogOfChanges.Add(LogMRVEventList.Item(ux))
            ElseIf ux >= LogMRVEventList.Count Then
                Exit Do
            Else
                Select Case LogMRVEventList.Item(ux).Remarks
                    Case "Commercial voyage"
                        If ux < LogMRVEventList.Count - 1 AndAlso LogMRVEventList.Item(ux + 1).Remarks = "Noncommercial voyage" Then
                            ' The marker is created from the event before the change; its title is
                            ' set and its entry regenerated, then it is added after that event.
                            Dim LogMRVEventBeginOfOffHire As clsLogMRVEvent = New clsLogMRVEvent(LogMRVEventList.Item(ux), "Beginofoffhire")
                            LogMRVEventBeginOfOffHire.EventTitle = "Beginofoffhire"
                            LogMRVEventBeginOfOffHire.GenerateLogEntry()
                            LogOfChanges.Add(LogMRVEventList.Item(ux))
                            LogOfChanges.Add(LogMRVEventBeginOfOffHire)
                        Else
                            LogOfChanges.Add(LogMRVEventList.Item(ux))
                        End If
                    Case "Noncommercial voyage"
                        If ux < LogMRVEventList.Count - 1 AndAlso LogMRVEventList.Item(ux + 1).Remarks = "Commercial voyage" Then
                            Dim LogMRVEventBeginOfOffHire As clsLogMRVEvent = New clsLogMRVEvent(LogMRVEventList.Item(ux), "Endofoffhire")
                            LogMRVEventBeginOfOffHire.EventTitle = "Endofoffhire"
                            LogMRVEventBeginOfOffHire.GenerateLogEntry()
                            LogOfChanges.Add(LogMRVEventList.Item(ux))
                            LogOfChanges.Add(LogMRVEventBeginOfOffHire)
                        Else
                            LogOfChanges.Add(LogMRVEventList.Item(ux))
                        End If
                    Case Else

                End Select
            End If

            ux += 1

            If ux > 1000000 Then
                Exit Do
            End If

        Loop

        ' The checks above ran on the list before markers were added; callers see the rebuilt
        ' list.
        LogMRVEventList.Clear()

        For n As Integer = 0 To LogOfChanges.Count - 1
            LogMRVEventList.Add(LogOfChanges(n))
        Next


    End Sub
    ''' <summary>
    ''' Returns True only for a five-character string that CDate can parse under the current
    ''' culture: "08:30" passes, "8:30" fails on length, "25:00" fails in the parse. The literal "
    ''' :" is rejected before parsing.
    ''' </summary>
    Private Function funValidateHour(ByVal nHour As String) As Boolean
        If nHour <> "  :" Then
            If nHour.Length = 5 Then
                Try
                    Dim ValidatedHour As DateTime = CDate(nHour)
                    Return True
                Catch ex As Exception
                    Return False
                End Try
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns the rhumb-line distance in nautical miles between two positions given as degrees,
    ''' minutes and hemisphere letters, by Mercator sailing.
    ''' </summary>
    Private Function funDistanceLatLon(ByVal LatitudeA_Deg As Integer, ByVal LatitudeA_Min As Single, ByVal LatituneA_NS As String, ByVal LongitudeA_Deg As Integer, ByVal LongitudeA_Min As Single, ByVal LongitudeA_EW As String, ByVal LatitudeB_Deg As Integer, ByVal LatitudeB_Min As Single, ByVal LatitudeB_NS As String, ByVal LongitudeB_Deg As Integer, ByVal LongitudeB_Min As Single, ByVal LongitudeB_EW As String) As Single
        Dim LatitudeA As Single = 0
        Dim LongitudeA As Single = 0
        Dim LatitudeB As Single = 0
        Dim LongitudeB As Single = 0
        Dim DeltaLatitude As Single = 0
        Dim DeltaLongitude As Single = 0
        Dim dphi As Single = 0
        Dim q As Single = 0
        Dim dep As Single = 0

        Dim Distance As Single = 0

        ' Positions become signed minutes of arc. Only "S" and "W" make a value negative; any
        ' other letter counts as north or east.
        LatitudeA = (LatitudeA_Deg * 60) + LatitudeA_Min
        If LatituneA_NS = "S" Then
            LatitudeA = -LatitudeA
        End If
        LongitudeA = (LongitudeA_Deg * 60) + LongitudeA_Min
        If LongitudeA_EW = "W" Then
            LongitudeA = -LongitudeA
        End If
        LatitudeB = (LatitudeB_Deg * 60) + LatitudeB_Min
        If LatitudeB_NS = "S" Then
            LatitudeB = -LatitudeB
        End If
        LongitudeB = (LongitudeB_Deg * 60) + LongitudeB_Min
        If LongitudeB_EW = "W" Then
            LongitudeB = -LongitudeB
        End If

        DeltaLatitude = LatitudeB - LatitudeA
        DeltaLongitude = LongitudeB - LongitudeA
        ' Longitude difference is wrapped into plus or minus 10800 minutes (180 degrees) so the
        ' shorter way round is used. Example: 179°E to 179°W gives -21480, wrapped to +120.
        If DeltaLongitude > 10800 Then
            DeltaLongitude -= 21600
        ElseIf DeltaLongitude < -10800 Then
            DeltaLongitude += 21600
        End If

        ' Meridional parts of latitude A in minutes: a log-tangent term with two sine correction
        ' terms. It is zero at the equator.
        dphi = 7915.70447 * Math.Log10(Math.Tan(Math.PI / 4.0 + LatitudeA * Math.PI / 180.0 / 60 / 2.0)) - 22.94479544439 * Math.Sin(LatitudeA / 60 * Math.PI / 180) - 0.051783928976666664 * Math.Sin(LatitudeA / 60 * Math.PI / 180) ^ 3

        ' Despite its name, dep holds the absolute difference in meridional parts between B and A.
        dep = Math.Abs(CSng(7915.70447 * Math.Log10(Math.Tan(Math.PI / 4.0 + LatitudeB * Math.PI / 180.0 / 60 / 2.0)) - 22.94479544439 * Math.Sin(LatitudeB / 60 * Math.PI / 180) - 0.051783928976666664 * Math.Sin(LatitudeB / 60 * Math.PI / 180) ^ 3) - dphi)

        If dep <> 0 Then
            ' Course angle from the longitude difference over the meridional-parts difference.
            ' When both points have equal meridional parts it is taken as 90 degrees, which
            ' selects the parallel formula below.
            q = Math.Atan(DeltaLongitude / dep)
        Else
            q = Math.PI / 2
        End If

        ' Mercator sailing: distance = |dLat / cos(course)|. On one parallel the distance is the
        ' departure, dLong times cos(latitude). Example: 10°00'N to 11°00'N on one meridian gives dLat
        ' 60, course 0 and 60 NM.
        If dep <> 0 Then
            Distance = Math.Abs(DeltaLatitude / Math.Cos(q))
        Else
            Distance = Math.Abs(DeltaLongitude * Math.Cos(LatitudeA / 60 * Math.PI / 180))
        End If

        Return Distance

    End Function
End Class
