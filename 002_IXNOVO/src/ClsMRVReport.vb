' Builds a fuel and CO2 emissions report for one vessel over a date period, and does all of the
' work inside the constructor. It first loads engineering report items for a window around the
' period and keeps those matching the requested hire status as MRV events. It then marks each
' event Port or Sea by inspecting the nearest port items before and after it, and numbers runs of
' same-type events. Each numbered run becomes one clsMRVVoyageLeg or clsMRVPortStay, and their
' GetData fills in the figures. The constructor then sums fuel, CO2, distance and transport work
' from those groups, derives ratios per mile and per transport work, and writes a fixed legend
' into the internal comments. The private fun* helpers perform the neighbour-port searches and
' shift local report times by the time zone offset.
Imports IXNOVO.clsMRVReport
Imports Newtonsoft.Json

Public Class clsMRVReport
    Implements IDisposable

#Region "Attributes"
    ''' <summary>
    ''' Supplied by the constructor. Its VesselStatus sets the timetable flag, and its
    ''' DatabaseConnectionString is used for every load made in this class.
    ''' </summary>
    Public Vessel As clsVessel
    Private _DateInitial As Date
    Private _DateFinal As Date
    Private _IsEmissionComercial As Boolean
    Private _VesselType As String
    Private _MassReportedType As String
    Private _DateInitialReport As Date
    Private _DateFinalReport As Date
    Private _HourBeginReport As String
    Private _HourEndReport As String
    Private _Remarks As String
    Private _CommentsInternal As String
    Private _Header As String
    Private _IsTimetableVessel As Boolean
    ''' <summary>
    ''' Fuel burned on voyage legs only. The matching *ConsumedTotal fields below also add fuel
    ''' burned during EU port stays.
    ''' </summary>
    Private _HFOConsumedInVoyages As Double
    Private _LFOConsumedInVoyages As Double
    Private _MGOConsumedInVoyages As Double
    Private _HFOConsumedTotal As Double
    Private _LFOConsumedTotal As Double
    Private _MGOConsumedTotal As Double
    ''' <summary>
    ''' Copied from the voyage legs during aggregation. Each leg overwrites the value left by the
    ''' previous leg, so after the loop these hold the last leg's factors, or zero when there are no
    ''' legs.
    ''' </summary>
    Private _HFOCF As Single
    Private _LFOCF As Single
    Private _MGOCF As Single
    Private _HFOCO2Emited As Double
    Private _LFOCO2Emited As Double
    Private _MGOCO2Emited As Double
    ''' <summary>
    ''' CO2 from all voyage legs plus EU port stays. The four fields that follow split only the
    ''' voyage part by voyage relation, and _CO2Emited_EUPorts holds the port part.
    ''' </summary>
    Private _CO2Emited As Double
    Private _CO2Emited_EU_EU As Double
    Private _CO2Emited_EU_WO As Double
    Private _CO2Emited_WO_EU As Double
    Private _CO2Emited_WO_WO As Double
    Private _CO2Emited_EUPorts As Double
    ''' <summary>
    ''' Allocation totals filled only for the vessel types handled in the aggregation Select Case;
    ''' for any other type they stay zero.
    ''' </summary>
    Private _FOConsumedForPassengersCarry As Double
    Private _FOConsumedForCargoCarry As Double
    Private _CO2EmitedForPassengersCarry As Double
    Private _CO2EmitedForCargoCarry As Double
    Private _HoursAtSea As Single
    Private _DistanceGone As Double
    ''' <summary>
    ''' Sum over the legs. Which leg figure is added depends on _VesselType and _MassReportedType,
    ''' as the aggregation loop shows.
    ''' </summary>
    Private _TransportWorkCargo As Double
    Private _TransportWorkPassengers As Double
    ''' <summary>
    ''' Ratios computed at the end of the constructor. Each one is set to zero when its divisor is
    ''' zero.
    ''' </summary>
    Private _FOConsumedForNM As Double
    Private _FOConsumedForPassengersNM As Double
    Private _FOConsumedForKgNM As Double
    Private _CO2EmitedForNM As Double
    Private _CO2EmitedForPassengersNM As Double
    Private _CO2EmitedForKgNM As Double
    ''' <summary>
    ''' Filled by the constructor, one entry per numbered Sea run (VoyageLegs) or Port run
    ''' (PortStays).
    ''' </summary>
    Public VoyageLegs As New clsMRVVoyageLegList
    Public PortStays As New clsMRVPortStayList
    ''' <summary>
    ''' All items read for the widened load window. Legs and stays receive items from this list,
    ''' matched by DRItemNumber.
    ''' </summary>
    Public EngineeringReportDetailItemsList As cls_EngineeringReportDetailItemList
    ''' <summary>
    ''' Items from the list above whose hire status fits IsEmissionComercial, kept in the same
    ''' order. Positions here differ from positions in EngineeringReportDetailItemsList once items
    ''' are skipped.
    ''' </summary>
    Public MRVEventsList As clsMRVEventList
#End Region
#Region "Properties"
    Public Property DateInitial As Date
        Get
            Return _DateInitial
        End Get
        Set(nValue As Date)
            _DateInitial = nValue
        End Set
    End Property
    Public Property DateFinal As Date
        Get
            Return _DateFinal
        End Get
        Set(nValue As Date)
            _DateFinal = nValue
        End Set
    End Property
    Public Property IsEmissionComercial As Boolean
        Get
            Return _IsEmissionComercial
        End Get
        Set(nValue As Boolean)
            _IsEmissionComercial = nValue
        End Set
    End Property
    Public Property VesselType As String
        Get
            Return _VesselType
        End Get
        Set(nValue As String)
            _VesselType = nValue
        End Set
    End Property
    Public Property MassReportedType As String
        Get
            Return _MassReportedType
        End Get
        Set(nValue As String)
            _MassReportedType = nValue
        End Set
    End Property
    ''' <summary>
    ''' Filled from the begin time of the first numbered event, so it can lie before or after
    ''' DateInitial depending on how the period edges were resolved.
    ''' </summary>
    Public Property DateInitialReport As Date
        Get
            Return _DateInitialReport
        End Get
        Set(nValue As Date)
            _DateInitialReport = nValue
        End Set
    End Property
    ''' <summary>
    ''' Filled from the end time of the last numbered event, so it can differ from DateFinal.
    ''' </summary>
    Public Property DateFinalReport As Date
        Get
            Return _DateFinalReport
        End Get
        Set(nValue As Date)
            _DateFinalReport = nValue
        End Set
    End Property
    ''' <summary>
    ''' Holds a short time string produced by ToShortTimeString in the constructor, not a Date.
    ''' </summary>
    Public Property HourBeginReport As String
        Get
            Return _HourBeginReport
        End Get
        Set(nValue As String)
            _HourBeginReport = nValue
        End Set
    End Property
    Public Property HourEndReport As String
        Get
            Return _HourEndReport
        End Get
        Set(nValue As String)
            _HourEndReport = nValue
        End Set
    End Property
    Public Property Remarks As String
        Get
            Return _Remarks
        End Get
        Set(nValue As String)
            _Remarks = nValue
        End Set
    End Property
    ''' <summary>
    ''' The constructor builds this text by appending lines, including the report start and end and
    ''' the fixed factor tables.
    ''' </summary>
    Public Property CommentsInternal As String
        Get
            Return _CommentsInternal
        End Get
        Set(nValue As String)
            _CommentsInternal = nValue
        End Set
    End Property
    Public Property Header As String
        Get
            Return _Header
        End Get
        Set(nValue As String)
            _Header = nValue
        End Set
    End Property
    ''' <summary>
    ''' Copied from Vessel.VesselStatus when the report is built. Changing it afterwards does not
    ''' remove the exemption line already written to CommentsInternal.
    ''' </summary>
    Public Property IsTimetableVessel As Boolean
        Get
            Return _IsTimetableVessel
        End Get
        Set(nValue As Boolean)
            _IsTimetableVessel = nValue
        End Set
    End Property
    Public Property HFOConsumedInVoyages As Double
        Get
            Return _HFOConsumedInVoyages
        End Get
        Set(nValue As Double)
            _HFOConsumedInVoyages = nValue
        End Set
    End Property
    Public Property LFOConsumedInVoyages As Double
        Get
            Return _LFOConsumedInVoyages
        End Get
        Set(nValue As Double)
            _LFOConsumedInVoyages = nValue
        End Set
    End Property
    Public Property MGOConsumedInVoyages As Double
        Get
            Return _MGOConsumedInVoyages
        End Get
        Set(nValue As Double)
            _MGOConsumedInVoyages = nValue
        End Set
    End Property
    Public Property HFOConsumedTotal As Double
        Get
            Return _HFOConsumedTotal
        End Get
        Set(nValue As Double)
            _HFOConsumedTotal = nValue
        End Set
    End Property
    Public Property LFOConsumedTotal As Double
        Get
            Return _LFOConsumedTotal
        End Get
        Set(nValue As Double)
            _LFOConsumedTotal = nValue
        End Set
    End Property
    Public Property MGOConsumedTotal As Double
        Get
            Return _MGOConsumedTotal
        End Get
        Set(nValue As Double)
            _MGOConsumedTotal = nValue
        End Set
    End Property
    Public Property HFOCF As Single
        Get
            Return _HFOCF
        End Get
        Set(nValue As Single)
            _HFOCF = nValue
        End Set
    End Property
    Public Property LFOCF As Single
        Get
            Return _LFOCF
        End Get
        Set(nValue As Single)
            _LFOCF = nValue
        End Set
    End Property
    Public Property MGOCF As Single
        Get
            Return _MGOCF
        End Get
        Set(nValue As Single)
            _MGOCF = nValue
        End Set
    End Property
    Public Property HFOCO2Emited As Double
        Get
            Return _HFOCO2Emited
        End Get
        Set(nValue As Double)
            _HFOCO2Emited = nValue
        End Set
    End Property
    Public Property LFOCO2Emited As Double
        Get
            Return _LFOCO2Emited
        End Get
        Set(nValue As Double)
            _LFOCO2Emited = nValue
        End Set
    End Property
    Public Property MGOCO2Emited As Double
        Get
            Return _MGOCO2Emited
        End Get
        Set(nValue As Double)
            _MGOCO2Emited = nValue
        End Set
    End Property
    Public Property CO2Emited As Double
        Get
            Return _CO2Emited
        End Get
        Set(nValue As Double)
            _CO2Emited = nValue
        End Set
    End Property
    Public Property CO2Emited_EU_EU As Double
        Get
            Return _CO2Emited_EU_EU
        End Get
        Set(nValue As Double)
            _CO2Emited_EU_EU = nValue
        End Set
    End Property
    Public Property CO2Emited_EU_WO As Double
        Get
            Return _CO2Emited_EU_WO
        End Get
        Set(nValue As Double)
            _CO2Emited_EU_WO = nValue
        End Set
    End Property
    Public Property CO2Emited_WO_EU As Double
        Get
            Return _CO2Emited_WO_EU
        End Get
        Set(nValue As Double)
            _CO2Emited_WO_EU = nValue
        End Set
    End Property
    Public Property CO2Emited_WO_WO As Double
        Get
            Return _CO2Emited_WO_WO
        End Get
        Set(nValue As Double)
            _CO2Emited_WO_WO = nValue
        End Set
    End Property
    Public Property CO2Emited_EUPorts As Double
        Get
            Return _CO2Emited_EUPorts
        End Get
        Set(nValue As Double)
            _CO2Emited_EUPorts = nValue
        End Set
    End Property
    Public Property FOConsumedForPassengersCarry As Double
        Get
            Return _FOConsumedForPassengersCarry
        End Get
        Set(nValue As Double)
            _FOConsumedForPassengersCarry = nValue
        End Set
    End Property
    Public Property FOConsumedForCargoCarry As Double
        Get
            Return _FOConsumedForCargoCarry
        End Get
        Set(nValue As Double)
            _FOConsumedForCargoCarry = nValue
        End Set
    End Property
    Public Property CO2EmitedForPassengersCarry As Double
        Get
            Return _CO2EmitedForPassengersCarry
        End Get
        Set(nValue As Double)
            _CO2EmitedForPassengersCarry = nValue
        End Set
    End Property
    Public Property CO2EmitedForCargoCarry As Double
        Get
            Return _CO2EmitedForCargoCarry
        End Get
        Set(nValue As Double)
            _CO2EmitedForCargoCarry = nValue
        End Set
    End Property
    Public Property HoursAtSea As Single
        Get
            Return _HoursAtSea
        End Get
        Set(nValue As Single)
            _HoursAtSea = nValue
        End Set
    End Property
    Public Property DistanceGone As Double
        Get
            Return _DistanceGone
        End Get
        Set(nValue As Double)
            _DistanceGone = nValue
        End Set
    End Property
    Public Property TransportWorkCargo As Double
        Get
            Return _TransportWorkCargo
        End Get
        Set(nValue As Double)
            _TransportWorkCargo = nValue
        End Set
    End Property
    Public Property TransportWorkPassengers As Double
        Get
            Return _TransportWorkPassengers
        End Get
        Set(nValue As Double)
            _TransportWorkPassengers = nValue
        End Set
    End Property
    Public Property FOConsumedForNM As Double
        Get
            Return _FOConsumedForNM
        End Get
        Set(nValue As Double)
            _FOConsumedForNM = nValue
        End Set
    End Property
    Public Property FOConsumedForPassengersNM As Double
        Get
            Return _FOConsumedForPassengersNM
        End Get
        Set(nValue As Double)
            _FOConsumedForPassengersNM = nValue
        End Set
    End Property
    Public Property FOConsumedForKgNM As Double
        Get
            Return _FOConsumedForKgNM
        End Get
        Set(nValue As Double)
            _FOConsumedForKgNM = nValue
        End Set
    End Property
    Public Property CO2EmitedForNM As Double
        Get
            Return _CO2EmitedForNM
        End Get
        Set(nValue As Double)
            _CO2EmitedForNM = nValue
        End Set
    End Property
    Public Property CO2EmitedForPassengersNM As Double
        Get
            Return _CO2EmitedForPassengersNM
        End Get
        Set(nValue As Double)
            _CO2EmitedForPassengersNM = nValue
        End Set
    End Property
    Public Property CO2EmitedForKgNM As Double
        Get
            Return _CO2EmitedForKgNM
        End Get
        Set(nValue As Double)
            _CO2EmitedForKgNM = nValue
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Computes the whole report at construction. nStrictDates chooses whether a port call crossing
    ''' a period edge is cut off or kept, and nEmissionCommercial chooses which hire statuses count.
    ''' nVessel must be non-null, because its VesselStatus is read immediately.
    ''' </summary>
    Public Sub New(ByVal nDateInitial As Date, ByVal nDateFinal As Date, nVessel As clsVessel, ByVal nEmissionCommercial As Boolean, ByVal nVesselType As String,
                   ByVal nRemarks As String, ByVal nHeader As String, ByVal nStrictDates As Boolean, ByVal nMassReportedType As String)
        'Dates configuration

        Dim nCountEvents As Integer = 0
        ' Copies of the requested dates. They are used only to widen the window for loading items.
        Dim nDateInitialConfigured As Date = nDateInitial
        Dim nDateFinalConfigured As Date = nDateFinal
        ' Type of the previous typed event while runs are numbered. It is reset to empty at every
        ' untyped event.
        Dim nLastEventTyoe As String = ""
        Dim nEventType As String = ""
        ' nPositionDateIn and nPositionDateOut bound the index range of MRVEventsList that is
        ' classified, numbered and grouped. The non-strict pass can move both of them.
        Dim nPositionDateIn As Integer = 0
        Dim nDateInReached As Boolean = False
        Dim nPositionDateOut As Integer = 0
        Dim nDateOutReached As Boolean = False
        Dim nLastEventSeaPosition As String = ""
        ' Stays empty until the first Port classification. In the non-strict pass, while it is
        ' empty, the start position may still move forward.
        Dim nLastEventPort As String = ""

        'Class loading
        Me._DateInitial = nDateInitial
        Me._DateFinal = nDateFinal
        Me._IsEmissionComercial = nEmissionCommercial
        Me._MassReportedType = nMassReportedType
        Me._VesselType = nVesselType
        Me._Remarks = nRemarks
        Me._Header = nHeader
        Me.Vessel = nVessel
        ' Read here because the exemption line is appended to the internal comments at the end.
        Me._IsTimetableVessel = Me.Vessel.VesselStatus.IsTimetableVessel

        ' Items are loaded from 30 days before the start to 30 days after the end. This gives the
        ' neighbour-port searches and the non-strict expansion the events just outside the period.
        Me.EngineeringReportDetailItemsList = New cls_EngineeringReportDetailItemList(nDateInitialConfigured.AddDays(-30), nDateFinalConfigured.AddDays(30), Me.Vessel.DatabaseConnectionString)
        Me.MRVEventsList = New clsMRVEventList()
        For j = 0 To Me.EngineeringReportDetailItemsList.Count - 1
            ' The two hire-status branches are complementary. A commercial report keeps only "On
            ' hire" and "On hire T/C out" items, and a non-commercial report keeps every other
            ' status. For example, an item marked "Off hire" lands only in the non-commercial
            ' report.
            If Me._IsEmissionComercial = True Then
                If Me.EngineeringReportDetailItemsList.Item(j).HireStatus = "On hire" Or Me.EngineeringReportDetailItemsList.Item(j).HireStatus = "On hire T/C out" Then
                    ' The first argument j is the item's index in the engineering list, not its
                    ' index in MRVEventsList.
                    Dim nMRVEvent As New clsMRVEvent(j, Me.EngineeringReportDetailItemsList.Item(j).DRNumber, Me.EngineeringReportDetailItemsList.Item(j).ItemStamp, Me.EngineeringReportDetailItemsList.Item(j).DRItemType, Me.EngineeringReportDetailItemsList.Item(j).DRItemNumber, Me.EngineeringReportDetailItemsList.Item(j).DRItemDate, Vessel)
                    Me.MRVEventsList.Add(nMRVEvent)
                End If
            Else
                If Me.EngineeringReportDetailItemsList.Item(j).HireStatus <> "On hire" And Me.EngineeringReportDetailItemsList.Item(j).HireStatus <> "On hire T/C out" Then
                    Dim nMRVEvent As New clsMRVEvent(j, Me.EngineeringReportDetailItemsList.Item(j).DRNumber, Me.EngineeringReportDetailItemsList.Item(j).ItemStamp, Me.EngineeringReportDetailItemsList.Item(j).DRItemType, Me.EngineeringReportDetailItemsList.Item(j).DRItemNumber, Me.EngineeringReportDetailItemsList.Item(j).DRItemDate, Vessel)
                    Me.MRVEventsList.Add(nMRVEvent)
                End If
            End If
        Next

        ' Picks the first event dated on or after nDateInitial. With events on days 3, 7 and 9 and
        ' a start on day 5, index 1 is chosen. If no event qualifies, the start stays at 0 and the
        ' range begins with the first event.
        For i = 0 To Me.MRVEventsList.Count - 1
            If DateTime.Compare(Me.MRVEventsList.Item(i).DRItemDate, nDateInitial) >= 0 Then
                nPositionDateIn = i
                Exit For
            End If
        Next

        'Port_start is nStrictDates is in False. 
        'Sea from nPositionDateIn or the first event in the MRVEventsList to the first port (after nPositionDateIn) if EU/_EU/_Outof_EU or to the last no-EU port before the first EU port
        'Port from that last no_EU port before the first EU port to the last port if EU or to next EU port
        'Sea from the end of that last EU port to the NO_EU or the following EU port
        'Ports and Sea following the same criteria until nDateOut:
        'Port from the first port that is EU or has a next port EU to the final port event who verifies one of those previous conditions or nDateOut+1.
        'This is a expansion for the strict period, because if some port has departure after the strict period, it will be included here.

        'Port_start is nStrictDate is in True:
        'If Sea start before nPositionDateIn or the first event in the MRVEventsList, but ending in a port event verifying the rest of conditions (exposed in the non strict part) 
        'and starting after nPositionDateIn, that port event will be the first event of the MRV report.
        'This is a contraction for the strict period, because if some port had departure before the strict period but arrival in the strict period and departure in the strict period, the port will be included here.

        'Port_end is nStrictDates is in False:
        'Port and Sea following the same criteria until nDateOut:
        'Port from the first port that is EU or has a next port EU to the final port event after nDateOut or nDateOut+1.
        'This is a expansion for the strict period, because if some port has arrival and departure after the strict period will be included here.

        'Port_end is nStrictDates is in True:
        'If some Port Arrival in the strict period but Departure after it (not returning to be EU port before nDateFinal), that Port will not be included here and Sea from the end of the previous 
        'last EU port to NO-EU or EU port following that port will be the last event of the MRV report.
        'This is a contraction of the strict period, because if some port departure after the strict period would be excluded here.

        If nStrictDates = True Then
            ' nPositionDateOut becomes the last event not after nDateFinal. If no event lies past
            ' nDateFinal, the range runs to the last event.
            For i As Integer = 0 To Me.MRVEventsList.Count - 1
                ' Example: with events on days 1, 4 and 8 and a final date of day 6, index 2 is
                ' past the date, so the end becomes 1. If index 0 is already past the date, the
                ' end is -1 and the range loops below do nothing.
                If DateTime.Compare(Me.MRVEventsList.Item(i).DRItemDate, nDateFinal) > 0 Then
                    nPositionDateOut = i - 1
                    nDateOutReached = True
                    Exit For
                End If
            Next

            If Not nDateOutReached Then
                nPositionDateOut = Me.MRVEventsList.Count - 1
            End If

            ' The strict pass types only the events between the two fixed positions. Neither bound
            ' moves here, so a port call that runs past nDateFinal loses its later events.
            For i = nPositionDateIn To nPositionDateOut
                With Me.MRVEventsList.Item(i)
                    Select Case .DRItemType
                        ' Only EU port items are typed Port. Non-EU port items stay untyped, which
                        ' breaks runs during numbering.
                        Case "Port"
                            If .IsEUPort Then
                                If DateTime.Compare(.DRItemDate, nDateFinal) <= 0 Then
                                    nEventType = "Port"
                                    nLastEventPort = .PortCode
                                    .EventType = nEventType
                                End If
                            End If
                        Case Else
                            ' Equal port codes before and after mean the event sits inside one
                            ' port call. If there is no port on either side, both codes are empty
                            ' and therefore equal; the last-port-is-EU test then fails and the
                            ' event stays untyped.
                            If funGetLastPortCode(Me.MRVEventsList, i) = funGetNextPortCode(Me.MRVEventsList, i) Then
                                If funGetLastPortIsEU(Me.MRVEventsList, i) Then
                                    If DateTime.Compare(.DRItemDate, nDateFinal) <= 0 Then
                                        nEventType = "Port"
                                        nLastEventPort = .PortCode
                                        .EventType = nEventType
                                    End If
                                End If
                            Else
                                ' The event is typed Sea when the port left or the port approached
                                ' is EU. When no earlier port exists, the helper returns i itself,
                                ' so the position test passes for every i in the range.
                                If funGetLastPortIsEU(Me.MRVEventsList, i) Or funGetNextPortIsEU(Me.MRVEventsList, i) Then
                                    If funGetLastPortEventNo(Me.MRVEventsList, i) + 1 >= nPositionDateIn Then
                                        nEventType = "Sea"
                                        .EventType = nEventType

                                    End If
                                End If
                            End If
                    End Select
                End With
            Next
        Else
            ' The non-strict pass may run past nDateFinal until a stop condition fires. Once
            ' nDateOutReached is set, the remaining iterations skip their whole body.
            For i = nPositionDateIn To Me.MRVEventsList.Count - 1
                If nDateOutReached = False Then
                    With Me.MRVEventsList.Item(i)
                        Select Case .DRItemType
                            Case "Port"
                                ' EU port items are typed Port here with no date limit. This keeps
                                ' a port call that continues after nDateFinal in the report.
                                If .IsEUPort Then
                                    nEventType = "Port"
                                    ' While no port has been typed and no Sea event has been seen,
                                    ' the start moves forward to this event. Untyped events before
                                    ' it are dropped from the range.
                                    If nLastEventPort = "" And Not nDateInReached Then
                                        nPositionDateIn = i
                                    End If
                                    nLastEventPort = .PortCode
                                    .EventType = nEventType
                                End If
                            Case Else
                                ' The same port call rule as in the strict pass, but only events
                                ' up to nDateFinal are typed Port.
                                If funGetLastPortCode(Me.MRVEventsList, i) = funGetNextPortCode(Me.MRVEventsList, i) Then
                                    If funGetLastPortIsEU(Me.MRVEventsList, i) Then
                                        If DateTime.Compare(.DRItemDate, nDateFinal) <= 0 Then
                                            nEventType = "Port"
                                            If nLastEventPort = "" And Not nDateInReached Then
                                                nPositionDateIn = i
                                            End If
                                            nLastEventPort = .PortCode
                                            .EventType = nEventType
                                        End If
                                    End If
                                ElseIf DateTime.Compare(.DRItemDate, nDateFinal) >= 0 And nEventType = "Port" Then
                                    nDateOutReached = True
                                    nPositionDateOut = i - 1
                                Else
                                    If funGetLastPortIsEU(Me.MRVEventsList, i) Or funGetNextPortIsEU(Me.MRVEventsList, i) Then
                                        If funGetLastPortEventNo(Me.MRVEventsList, i) + 1 >= nPositionDateIn Then
                                            nEventType = "Sea"
                                            ' The first Sea event fixes the start for good. Later
                                            ' ports no longer move it, because nDateInReached
                                            ' stays True.
                                            If Not nDateInReached Then
                                                nPositionDateIn = i
                                                nDateInReached = True
                                            End If
                                            .EventType = nEventType
                                        End If
                                    End If
                                End If
                        End Select
                        ' Reaching the final event in the list closes the range at that event.
                        If i = Me.MRVEventsList.Count - 1 Then
                            nDateOutReached = True
                            nPositionDateOut = i
                        End If
                    End With
                End If
            Next
        End If

        ' Strict numbering starts a new count when the type changes, after an untyped gap, or when
        ' a Sea event has a new DRNumber. Example: Sea(DR10), Sea(DR10), Sea(DR11), Port(DR11),
        ' Port(DR12) are numbered 1, 1, 2, 3, 3.
        If nStrictDates Then
            For i = nPositionDateIn To nPositionDateOut
                With Me.MRVEventsList.Item(i)
                    If .EventType <> "" Then
                        If .EventType <> nLastEventTyoe Then
                            nCountEvents = nCountEvents + 1
                            nLastEventTyoe = .EventType
                            .EventCount = nCountEvents
                            ' The DRNumber is recorded at every run start, whatever the type, so
                            ' the first Sea event after a Port run is compared against the port's
                            ' DRNumber.
                            nLastEventSeaPosition = .DRNumber
                        Else
                            If .DRNumber = nLastEventSeaPosition Then
                                .EventCount = nCountEvents
                            Else
                                If .EventType = "Sea" Then
                                    nCountEvents = nCountEvents + 1
                                    .EventCount = nCountEvents
                                    nLastEventSeaPosition = .DRNumber
                                Else
                                    .EventCount = nCountEvents
                                End If
                            End If
                        End If
                    Else
                        ' An untyped event ends the current run, so the next typed event always
                        ' receives a new count, even if its type is the same.
                        nLastEventTyoe = ""
                    End If
                End With
            Next
        Else
            ' Non-strict numbering changes the count only on a type change or after an untyped
            ' gap. Example: Sea, Sea, Port, untyped, Port are numbered 1, 1, 2, none, 3.
            For i = nPositionDateIn To nPositionDateOut
                With Me.MRVEventsList.Item(i)
                    If .EventType <> "" Then
                        If .EventType <> nLastEventTyoe Then
                            nCountEvents = nCountEvents + 1
                            nLastEventTyoe = .EventType
                            .EventCount = nCountEvents
                        Else
                            .EventCount = nCountEvents
                        End If
                    Else
                        nLastEventTyoe = ""
                    End If
                End With
            Next
        End If

        ' Every count assigned above is 1 or more, so -1 never matches and the first typed event
        ' always opens a group.
        Dim nLastEventPositionMRV As Integer = -1
        Dim nLastEventTypeMRV As String = ""
        ' These are placeholders. Groups are added only after nLastEventTypeMRV has been set by a
        ' run start, which also replaces the object, so neither placeholder is ever added.
        Dim nVoyageLeg As New clsMRVVoyageLeg(Me.Vessel, _MassReportedType)
        Dim nPortStay As New clsMRVPortStay(Me.Vessel)
        For i = nPositionDateIn To nPositionDateOut
            'Se lo posesiona al primer event count de vessel inicio y busca los que tengan nmumero igual. 
            'Si event type es Sea hasta que vuelva a cambiar la posicion de nLastEventPositionMRV, va sumando horas, sumando distancia cargando items, cargar items;
            'si es port rellena los valores. 
            If Me.MRVEventsList.Item(i).EventCount <> nLastEventPositionMRV Then
                If Me.MRVEventsList.Item(i).EventType = "Sea" Then
                    If nLastEventTypeMRV = "Port" Then
                        Me.PortStays.Add(nPortStay)
                    End If
                    If nLastEventTypeMRV = "Sea" Then
                        Me.VoyageLegs.Add(nVoyageLeg)
                    End If
                    nLastEventPositionMRV = Me.MRVEventsList.Item(i).EventCount
                    nLastEventTypeMRV = Me.MRVEventsList.Item(i).EventType
                    ' The leg starts from the ItemStamp of the nearest earlier Port item, which
                    ' can be EU or not, and is "" when there is none. The next Port item's stamp
                    ' becomes its destination.
                    nVoyageLeg = New clsMRVVoyageLeg(Me.Vessel, funGetLastPortDRItemItemStampEndDRItem(Me.MRVEventsList, i), _VesselType, _MassReportedType)
                    nVoyageLeg.EventCount = nLastEventPositionMRV
                    nVoyageLeg.DRItemPortTo = New clsDRItem(funGetNextPortDRItemItemStamp(Me.MRVEventsList, i), Me.Vessel.DatabaseConnectionString, False, False)
                    ' Only the first engineering item with the same DRItemNumber is attached. Exit
                    ' For stops the search there.
                    For j = 0 To Me.EngineeringReportDetailItemsList.Count - 1
                        If Me.EngineeringReportDetailItemsList.Item(j).DRItemNumber = Me.MRVEventsList.Item(i).DRItemNumber Then
                            nVoyageLeg.EngineeringReportDetailItemsList.Add(Me.EngineeringReportDetailItemsList.Item(j))
                            Exit For
                        End If
                    Next
                End If
                If Me.MRVEventsList.Item(i).EventType = "Port" Then
                    If nLastEventTypeMRV = "Sea" Then
                        Me.VoyageLegs.Add(nVoyageLeg)
                    End If
                    If nLastEventTypeMRV = "Port" Then
                        Me.PortStays.Add(nPortStay)
                    End If
                    nLastEventPositionMRV = Me.MRVEventsList.Item(i).EventCount
                    nLastEventTypeMRV = Me.MRVEventsList.Item(i).EventType
                    nPortStay = New clsMRVPortStay(Me.Vessel)
                    nPortStay.EventCount = nLastEventPositionMRV
                    For j = 0 To Me.EngineeringReportDetailItemsList.Count - 1
                        If Me.EngineeringReportDetailItemsList.Item(j).DRItemNumber = Me.MRVEventsList.Item(i).DRItemNumber Then
                            nPortStay.EngineeringReportDetailItemsList.Add(Me.EngineeringReportDetailItemsList.Item(j))
                            Exit For
                        End If
                    Next
                End If
            Else
                ' The event continues the open group, so its matching item is appended to the leg
                ' or stay that is already open.
                If Me.MRVEventsList.Item(i).EventType = "Sea" Then
                    For j = 0 To Me.EngineeringReportDetailItemsList.Count - 1
                        If Me.EngineeringReportDetailItemsList.Item(j).DRItemNumber = Me.MRVEventsList.Item(i).DRItemNumber Then
                            nVoyageLeg.EngineeringReportDetailItemsList.Add(Me.EngineeringReportDetailItemsList.Item(j))
                            Exit For
                        End If
                    Next
                End If
                If Me.MRVEventsList.Item(i).EventType = "Port" Then
                    For j = 0 To Me.EngineeringReportDetailItemsList.Count - 1
                        If Me.EngineeringReportDetailItemsList.Item(j).DRItemNumber = Me.MRVEventsList.Item(i).DRItemNumber Then
                            nPortStay.EngineeringReportDetailItemsList.Add(Me.EngineeringReportDetailItemsList.Item(j))
                            Exit For
                        End If
                    Next
                End If
            End If
        Next
        ' The last open group is never closed inside the loop, so it is added here.
        If nLastEventTypeMRV = "Sea" Then
            Me.VoyageLegs.Add(nVoyageLeg)
        End If
        If nLastEventTypeMRV = "Port" Then
            Me.PortStays.Add(nPortStay)
        End If

        ' Each group's figures are filled before the aggregation below reads its properties. The
        ' strict flag is passed through unchanged.
        For legs As Integer = 0 To Me.VoyageLegs.Count - 1
            If nStrictDates Then
                Me.VoyageLegs.Item(legs).GetData(True)
            Else
                Me.VoyageLegs.Item(legs).GetData(False)
            End If
        Next

        For ports As Integer = 0 To Me.PortStays.Count - 1
            If nStrictDates Then
                Me.PortStays.Item(ports).GetData(True)
            Else
                Me.PortStays.Item(ports).GetData(False)
            End If
        Next

        ' Every total is reset to zero before summing, because each aggregation step below adds
        ' with +=.
        Me._HFOConsumedInVoyages = 0
        Me._LFOConsumedInVoyages = 0
        Me._MGOConsumedInVoyages = 0
        Me._HFOConsumedTotal = 0
        Me._LFOConsumedTotal = 0
        Me._MGOConsumedTotal = 0
        Me._HFOCF = 0
        Me._LFOCF = 0
        Me._MGOCF = 0
        Me._HFOCO2Emited = 0
        Me._LFOCO2Emited = 0
        Me._MGOCO2Emited = 0
        Me._CO2Emited = 0
        Me._CO2Emited_EU_EU = 0
        Me._CO2Emited_EU_WO = 0
        Me._CO2Emited_WO_EU = 0
        Me._CO2Emited_WO_WO = 0
        Me._CO2Emited_EUPorts = 0
        Me._FOConsumedForPassengersCarry = 0
        Me._FOConsumedForCargoCarry = 0
        Me._CO2EmitedForPassengersCarry = 0
        Me._CO2EmitedForCargoCarry = 0
        Me._HoursAtSea = 0
        Me._DistanceGone = 0
        Me._TransportWorkCargo = 0
        Me._TransportWorkPassengers = 0
        Me._FOConsumedForNM = 0
        Me._FOConsumedForPassengersNM = 0
        Me._FOConsumedForKgNM = 0
        Me._CO2EmitedForNM = 0
        Me._CO2EmitedForPassengersNM = 0
        Me._CO2EmitedForKgNM = 0

        ' Voyage legs add to both the InVoyages and the Total fuel fields. Only EU port stays,
        ' added further down, make the two differ.
        For i = 0 To Me.VoyageLegs.Count - 1
            With Me.VoyageLegs.Item(i)
                Me._HFOConsumedInVoyages += .HFOConsumed
                Me._LFOConsumedInVoyages += .LFOConsumed
                Me._MGOConsumedInVoyages += .MGOConsumed
                Me._HFOConsumedTotal += .HFOConsumed
                Me._LFOConsumedTotal += .LFOConsumed
                Me._MGOConsumedTotal += .MGOConsumed
                Me._HFOCF = .HFOCF
                Me._LFOCF = .LFOCF
                Me._MGOCF = .MGOCF
                Me._HFOCO2Emited += .HFOCO2Emited
                Me._LFOCO2Emited += .LFOCO2Emited
                Me._MGOCO2Emited += .MGOCO2Emited
                Me._CO2Emited += .CO2Emited

                ' CO2 is split by the leg's VoyageRelation text. A value outside these four
                ' strings still counts in _CO2Emited but in none of the split fields.
                Select Case .VoyageRelation
                    Case "In-between EU ports"
                        Me._CO2Emited_EU_EU += .CO2Emited
                    Case "Out of EU port"
                        Me._CO2Emited_EU_WO += .CO2Emited
                    Case "Into EU port"
                        Me._CO2Emited_WO_EU += .CO2Emited
                    Case "Between no EU ports"
                        Me._CO2Emited_WO_WO += .CO2Emited
                End Select

                ' Transport allocation depends on the vessel type. Multipurpose and general cargo
                ' ships assign the whole leg to cargo, Ro-pax ships use the leg's own cargo and
                ' passenger split, and any other type adds nothing to these fields.
                Select Case Me._VesselType
                    Case "Multipurpose ship"
                        ' Exit Select leaves only the vessel-type Select. A multipurpose leg with
                        ' zero cargo is skipped for allocation, but its hours and distance are
                        ' still added below.
                        If .CargoCarried = 0 Then Exit Select
                        Me._FOConsumedForCargoCarry += .HFOConsumed + .LFOConsumed + .MGOConsumed
                        Me._CO2EmitedForCargoCarry += .CO2Emited
                        Select Case _MassReportedType
                            Case "Cargo carried"
                                Me._TransportWorkCargo += .TransportWorkCargo
                            Case "DWT carried"
                                Me._TransportWorkCargo += .TransportWorkDWTCarried
                        End Select
                    Case "General cargo ship"
                        ' General cargo ships test DWTCarried instead of CargoCarried to decide
                        ' whether a leg counts toward cargo allocation.
                        If .DWTCarried = 0 Then Exit Select
                        Me._FOConsumedForCargoCarry += .HFOConsumed + .LFOConsumed + .MGOConsumed
                        Me._CO2EmitedForCargoCarry += .CO2Emited
                        Select Case _MassReportedType
                            Case "Cargo carried"
                                Me._TransportWorkCargo += .TransportWorkCargo
                            Case "DWT carried"
                                Me._TransportWorkCargo += .TransportWorkDWTCarried
                        End Select
                    Case "Ro-pax ship"
                        ' Ro-pax legs supply separate cargo and passenger fuel and CO2 figures for
                        ' each fuel grade, and both transport works are added with no zero check.
                        Me._FOConsumedForCargoCarry += .HFOConsumedCargo + .LFOConsumedCargo + .MGOConsumedCargo
                        Me._CO2EmitedForCargoCarry += .HFOCO2EmitedCargo + .LFOCO2EmitedCargo + .MGOCO2EmitedCargo
                        Me._FOConsumedForPassengersCarry += .HFOConsumedPassengers + .LFOConsumedPassengers + .MGOConsumedPassengers
                        Me._CO2EmitedForPassengersCarry += .HFOCO2EmitedPassengers + .LFOCO2EmitedPassengers + .MGOCO2EmitedPassengers
                        Me._TransportWorkCargo += .TransportWorkCargo
                        Me._TransportWorkPassengers += .TransportWorkPassengers
                End Select

                Me._HoursAtSea += .HoursAtSea
                Me._DistanceGone += .DistanceGone
            End With
        Next

        ' Only EU port stays contribute, and only to CO2 and total fuel. Stays in non-EU ports add
        ' nothing.
        For i = 0 To Me.PortStays.Count - 1
            With Me.PortStays.Item(i)
                If .PortIsEUPort Then
                    Me._CO2Emited_EUPorts += .CO2Emited
                    Me._CO2Emited += .CO2Emited
                    Me._HFOConsumedTotal += .HFOConsumed
                    Me._LFOConsumedTotal += .LFOConsumed
                    Me._MGOConsumedTotal += .MGOConsumed
                End If
            End With
        Next

        Dim nPercentCargo As Double = 0
        Dim nPercentPax As Double = 0
        ' Shares of transport work. For example, a cargo work of 300 and a passenger work of 100
        ' give 0.75 cargo and 0.25 passengers. Both shares are zero when the sum is zero.
        If Me._TransportWorkCargo + Me._TransportWorkPassengers <> 0 Then
            nPercentCargo = Me._TransportWorkCargo / (Me._TransportWorkCargo + Me._TransportWorkPassengers)
            nPercentPax = 1 - nPercentCargo
        Else
            nPercentCargo = 0
            nPercentPax = 0
        End If

        If Me._DistanceGone <> 0 Then
            ' Total fuel, voyages plus EU ports, divided by distance. For example, 40 t over 200
            ' nm gives 0.2.
            Me._FOConsumedForNM = (Me._HFOConsumedTotal + Me._LFOConsumedTotal + Me._MGOConsumedTotal) / Me._DistanceGone
        Else
            Me._FOConsumedForNM = 0
        End If
        If Me._TransportWorkPassengers <> 0 Then
            ' Passenger share of total fuel divided by passenger work. For example, 40 × 0.25 /
            ' 100 gives 0.1.
            Me._FOConsumedForPassengersNM = (Me._HFOConsumedTotal + Me._LFOConsumedTotal + Me._MGOConsumedTotal) * nPercentPax / Me._TransportWorkPassengers
        Else
            Me._FOConsumedForPassengersNM = 0
        End If
        If Me._TransportWorkCargo <> 0 Then
            ' Cargo share of total fuel divided by cargo work. For example, 40 × 0.75 / 300 gives
            ' 0.1.
            Me._FOConsumedForKgNM = (Me._HFOConsumedTotal + Me._LFOConsumedTotal + Me._MGOConsumedTotal) * nPercentCargo / Me._TransportWorkCargo
        Else
            Me._FOConsumedForKgNM = 0
        End If

        If Me._DistanceGone <> 0 Then
            ' The CO2 ratios follow the same pattern as the fuel ratios, using _CO2Emited, which
            ' includes EU port stays.
            Me._CO2EmitedForNM = Me._CO2Emited / Me._DistanceGone
        Else
            Me._CO2EmitedForNM = 0
        End If
        If Me._TransportWorkPassengers <> 0 Then
            Me._CO2EmitedForPassengersNM = Me._CO2Emited * nPercentPax / Me._TransportWorkPassengers
        Else
            Me._CO2EmitedForPassengersNM = 0
        End If
        If Me._TransportWorkCargo <> 0 Then
            Me._CO2EmitedForKgNM = Me._CO2Emited * nPercentCargo / Me._TransportWorkCargo
        Else
            Me._CO2EmitedForKgNM = 0
        End If

        ' The report start and end come from the first and last events with a nonzero EventCount
        ' anywhere in MRVEventsList. Counts assigned above start at 1. Any exception, such as a
        ' malformed time or a failed DR item read, is passed on to the caller.
        Try
            ' The search covers the whole list, not just the range. Only events inside the range
            ' received counts, so the first nonzero count marks where the report starts. If no
            ' event has a count, the report dates keep their default value.
            For i = 0 To Me.MRVEventsList.Count - 1
                If Me.MRVEventsList.Item(i).EventCount <> 0 Then
                    Dim nDRItem As New clsDRItem(False, Me.MRVEventsList.Item(i).DRItemItemStamp, Me.Vessel.DatabaseConnectionString)
                    ' The begin date, begin hour and time zone of that event's DR item are
                    ' combined, so the reported time is shifted by the time zone offset.
                    Me._DateInitialReport = funGetDateTime(nDRItem.DateBegin, nDRItem.HourBegin, nDRItem.TimeZone).Date
                    Me._HourBeginReport = funGetDateTime(nDRItem.DateBegin, nDRItem.HourBegin, nDRItem.TimeZone).ToShortTimeString
                    Exit For
                End If
            Next

            ' A backward scan finds the last counted event, and its end date and hour give the
            ' report end.
            For i = Me.MRVEventsList.Count - 1 To 0 Step -1
                If Me.MRVEventsList.Item(i).EventCount <> 0 Then
                    Dim nDRItem As New clsDRItem(False, Me.MRVEventsList.Item(i).DRItemItemStamp, Me.Vessel.DatabaseConnectionString)
                    Me._DateFinalReport = funGetDateTime(nDRItem.DateEnd, nDRItem.HourEnd, nDRItem.TimeZone).Date
                    Me._HourEndReport = funGetDateTime(nDRItem.DateEnd, nDRItem.HourEnd, nDRItem.TimeZone).ToShortTimeString
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw
        End Try

        ' The exemption line is written only for timetable vessels and comes before the date
        ' lines.
        If Me._IsTimetableVessel Then
            Me._CommentsInternal &= "Vessel exempted from detiled monitoring according to EU 2015/757 Ch. II, Sec. 3, Art. 9 pos. 2a, 2b" & vbLf
        End If

        ' The dates are written with the current culture's short date format, followed by the hour
        ' strings built above.
        Me._CommentsInternal &= "Report initial date:" & Me._DateInitialReport.ToShortDateString & "  " & Me._HourBeginReport & " UTC - according to EU 2015/757 Ch. I, Art. 3(m)" & vbLf
        Me._CommentsInternal &= "Report final date:" & Me._DateFinalReport.ToShortDateString & "  " & Me._HourEndReport & " UTC - according to EU 2015/757 Ch. I, Art. 3(m)" & vbLf
        Me._CommentsInternal &= vbLf
        ' These emission factors are fixed text. Nothing in this class multiplies by them; the CO2
        ' figures come from the legs and stays.
        Me._CommentsInternal &= "Emission factors according to EU 2016/1927 Annex I Part B Tab. B.4" & vbLf
        Me._CommentsInternal &= "01LS 080 (LFO) - " & vbTab & "EF 3,151 CO2-t/FO-t" & vbLf
        Me._CommentsInternal &= "05LS 080 (LFO) - " & vbTab & "EF 3,151 CO2-t/FO-t" & vbLf
        Me._CommentsInternal &= "HSFO 380 (HFO) - " & vbTab & "EF 3,114 CO2-t/FO-t" & vbLf
        Me._CommentsInternal &= "HSFO 180 (HFO) - " & vbTab & "EF 3,114 CO2-t/FO-t" & vbLf
        Me._CommentsInternal &= "LSFO 380 (HFO) - " & vbTab & "EF 3,114 CO2-t/FO-t" & vbLf
        Me._CommentsInternal &= "LSFO 180 (HFO) - " & vbTab & "EF 3,114 CO2-t/FO-t" & vbLf
        Me._CommentsInternal &= "01LS 700 (HFO) - " & vbTab & "EF 3,114 CO2-t/FO-t" & vbLf
        Me._CommentsInternal &= "05LS 700 (HFO) - " & vbTab & "EF 3,114 CO2-t/FO-t" & vbLf
        Me._CommentsInternal &= "MDO (MDO) - " & vbTab & "EF 3,206 CO2-t/FO-t" & vbLf
        Me._CommentsInternal &= "MDO c/b (MDO) - " & vbTab & "EF 3,206 CO2-t/FO-t" & vbLf
        Me._CommentsInternal &= "MGO (MGO) - " & vbTab & "EF 3,206 CO2-t/FO-t" & vbLf

        Me._CommentsInternal &= vbLf
        ' The vehicle masses are also fixed legend text and are not used in any calculation here.
        Me._CommentsInternal &= "Default values for vehicles mass for mass allocation method for Ro-pax ships according to EN 16258/2012 Annex B, B.4" & vbLf
        Me._CommentsInternal &= "Passenger and luggage - " & vbTab & "0,1 t" & vbLf
        Me._CommentsInternal &= "Passenger car - " & vbTab & "1,5 t" & vbLf
        Me._CommentsInternal &= "Bus - " & vbTab & vbTab & "15,0 t" & vbLf
        Me._CommentsInternal &= "Caravan (small) - " & vbTab & "1,0 t" & vbLf
        Me._CommentsInternal &= "Caravan (medium) - " & vbTab & "2,0 t" & vbLf
        Me._CommentsInternal &= "Caravan (large) - " & vbTab & "2,5 t" & vbLf
        Me._CommentsInternal &= "Mobile home - " & vbTab & "3,5 t" & vbLf
        Me._CommentsInternal &= "Motorcycle - " & vbTab & vbTab & "0,2 t" & vbLf
        Me._CommentsInternal &= "Trailer - " & vbTab & vbTab & "8,0 t" & vbLf
        Me._CommentsInternal &= "Truck with trailer - " & vbTab & "16,0 t" & vbLf
        Me._CommentsInternal &= "Road train continent - " & vbTab & "18,5 t" & vbLf
        Me._CommentsInternal &= "Road train scandinavia - " & vbTab & "20,0 t" & vbLf

        ' These notes explain the (*n) markers. The fuel and distance figures they describe are
        ' the voyage-only sums computed above.
        Me._CommentsInternal &= "(*1) - Fuel consumption assinged to transport in voyages according to EU 2015/757 Ch. I, Art. 9(c)" & vbLf
        Me._CommentsInternal &= "(*2) - CO2 emission assinged to transport in voyages according to EU 2015/757 Enc. II, Part A, Art. 1(e)" & vbLf
        Me._CommentsInternal &= "(*3) - Distance travelled in voyages only according to EU 2015/757 Ch. I, Art. 9(c)" & vbLf

    End Sub

#Region "Functions"
    ''' <summary>
    ''' Searches backward from the position before nPosition for the nearest Port item of any EU
    ''' status and returns its ItemStamp, or "" when there is none.
    ''' </summary>
    Private Function funGetLastPortDRItemItemStampEndDRItem(ByRef nMRVEvents As clsMRVEventList, ByVal nPosition As Integer) As String
        funGetLastPortDRItemItemStampEndDRItem = ""
        For i = nPosition - 1 To 0 Step -1
            If nMRVEvents.Item(i).DRItemType = "Port" Then
                Return nMRVEvents.Item(i).DRItemItemStamp
            End If
        Next
    End Function
    ''' <summary>
    ''' Searches forward from the position after nPosition for the nearest Port item and returns its
    ''' ItemStamp. It returns "" when nPosition is the last port or later.
    ''' </summary>
    Private Function funGetNextPortDRItemItemStamp(ByRef nMRVEvents As clsMRVEventList, ByVal nPosition As Integer) As String
        funGetNextPortDRItemItemStamp = ""
        For i = nPosition + 1 To nMRVEvents.Count - 1
            If nMRVEvents.Item(i).DRItemType = "Port" Then
                Return nMRVEvents.Item(i).DRItemItemStamp
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns the code of the nearest later Port item, or "". It is compared with
    ''' funGetLastPortCode to detect events inside one port call.
    ''' </summary>
    Private Function funGetNextPortCode(ByRef nMRVEvents As clsMRVEventList, ByVal nPosition As Integer) As String
        funGetNextPortCode = ""
        For i = nPosition + 1 To nMRVEvents.Count - 1
            If nMRVEvents.Item(i).DRItemType = "Port" Then
                Return nMRVEvents.Item(i).PortCode
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns the code of the nearest earlier Port item, or "" when none comes before nPosition.
    ''' </summary>
    Private Function funGetLastPortCode(ByRef nMRVEnents As clsMRVEventList, ByVal nPosition As Integer) As String
        funGetLastPortCode = ""
        For i = nPosition - 1 To 0 Step -1
            If nMRVEnents.Item(i).DRItemType = "Port" Then
                Return nMRVEnents.Item(i).PortCode
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns whether the nearest later Port item is EU. It returns False when there is none, so
    ''' an event after the last port depends only on the earlier port.
    ''' </summary>
    Private Function funGetNextPortIsEU(ByRef nMRVEvents As clsMRVEventList, ByVal nPosition As Integer) As Boolean
        funGetNextPortIsEU = False
        For i = nPosition + 1 To nMRVEvents.Count - 1
            If nMRVEvents.Item(i).DRItemType = "Port" Then
                Return nMRVEvents.Item(i).IsEUPort
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns whether the nearest earlier Port item is EU, and False when there is none.
    ''' </summary>
    Private Function funGetLastPortIsEU(ByRef nMRVEnents As clsMRVEventList, ByVal nPosition As Integer) As Boolean
        funGetLastPortIsEU = False
        For i = nPosition - 1 To 0 Step -1
            If nMRVEnents.Item(i).DRItemType = "Port" Then
                Return nMRVEnents.Item(i).IsEUPort
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns the Count member of the nearest earlier Port item. With no earlier port it returns
    ''' nPosition itself, which the callers' position test then always accepts.
    ''' </summary>
    Private Function funGetLastPortEventNo(ByRef nMRVEvents As clsMRVEventList, ByVal nPosition As Integer) As Integer
        funGetLastPortEventNo = nPosition
        For i = nPosition - 1 To 0 Step -1
            If nMRVEvents.Item(i).DRItemType = "Port" Then
                Return nMRVEvents.Item(i).Count
            End If
        Next

    End Function

    ''' <summary>
    ''' Converts a date plus an "HH:mm" string and a time zone in hours by adding the hours and
    ''' minutes and then subtracting the zone. For example, "14:30" with zone 2 gives 12:30 on
    ''' nDate.
    ''' </summary>
    Private Function funGetDateTime(ByVal nDate As Date, ByVal nTime As String, nTimeZone As Integer) As Date
        funGetDateTime = nDate
        Dim nHours As Integer = 0
        Dim nMinutes As Integer = 0
        Dim nTTimeZone As Integer = 0
        ' Any other length leaves nDate unchanged. A five-character text with non-digits makes
        ' CInt throw, and the constructor's Try passes that exception on.
        If nTime.Length = 5 Then
            nHours = CInt(nTime.Substring(0, 2))
            nMinutes = CInt(nTime.Substring(3, 2))
            nTTimeZone = -nTimeZone
            funGetDateTime = funGetDateTime.AddHours(nHours)
            funGetDateTime = funGetDateTime.AddMinutes(nMinutes)
            funGetDateTime = funGetDateTime.AddHours(nTTimeZone)
        End If
    End Function
#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Set once Dispose has run, so that repeated calls do nothing new.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' No resources are released here; the method only records that disposal happened.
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
        ' Tells the runtime not to run a finalizer for this instance.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
