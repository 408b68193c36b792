' Builds one voyage leg from a departure port item, an arrival port item and an ordered list of
' engineering report detail items, and sums the list into hours, distance, fuel, cargo and
' passenger totals. The caller creates the leg with its vessel, fills
' EngineeringReportDetailItemsList, sets DRItemPortTo and, unless the second constructor loaded
' it, DRItemPortFromEndDRItem, and then calls GetData or GetDataLog. GetData also looks up the EU
' status of both ports, reads emission factors and derives CO2 and transport work. It then splits
' fuel between cargo and passengers through GetDataAllocationFuels and, if asked, fills
' MRVLogEvent. GetDataLog only recomputes the base totals and always fills the log event. Every
' port and item time goes through funGetDateTime, which turns an "HH:mm" local time into a UTC
' date by subtracting the time zone hours.
Imports DevExpress.XtraEditors

Public Class clsMRVVoyageLeg
    Implements IDisposable

    ''' <summary>
    ''' Supplies the connection strings, IMO number, prefix, status and MRV unit weights used below,
    ''' so it must not be Nothing before the second constructor, GetData or GetDataLog runs.
    ''' </summary>
    Private Vessel As clsVessel

    ''' <summary>
    ''' Only the exact value "Ro-pax ship" makes GetDataAllocationFuels split fuel between cargo and
    ''' passengers. The first constructor sets it to an empty string, so legs built that way put all
    ''' fuel on cargo.
    ''' </summary>
    Public Property VesselType As String
    ''' <summary>
    ''' Read in the log blocks: "Cargo carried" sends CargoCarried to the log event's CargoMt, and
    ''' "DWT carried" sends DWTCarried. Any other value leaves CargoMt as it was.
    ''' </summary>
    Public Property MassReportedType As String

    Public Property DateInitial As Date
    Public Property DateFinal As Date
    Public Property EventCount As Integer

    Public Property PortOfDepartureName As String
    Public Property PortOfDepartureCode As String
    Public Property PortOfDepartureIsEUPort As Boolean
    Public Property DepartureDate As Date
    ''' <summary>
    ''' Filled by ToShortTimeString on the UTC-adjusted departure time, so its text follows the
    ''' current culture's short time pattern rather than a fixed "HH:mm".
    ''' </summary>
    Public Property DepartureTimeUTC As String

    Public Property PortOfArrivalName As String
    Public Property PortOfArrivalCode As String
    Public Property PortOfArrivalIsEUPort As Boolean
    Public Property ArrivalDate As Date
    Public Property ArrivalTimeUTC As String

    ''' <summary>
    ''' Only GetData sets this, from the EU flags of the two ports. GetDataLog leaves it and the EU
    ''' flags unchanged.
    ''' </summary>
    Public Property VoyageRelation As String

    ''' <summary>
    ''' Sum of TotalDuration over items typed "Sea" or "Manouvering"; items typed "Anchor" go to
    ''' HoursAtAnchor instead, and other types count in neither.
    ''' </summary>
    Public Property HoursAtSea As Single

    ''' <summary>
    ''' Backing field for HoursAtAnchor with a singular name. The constructors, GetData and
    ''' GetDataLog write it directly rather than through the property.
    ''' </summary>
    Private _HourAtAnchor As Single
    Public Property HoursAtAnchor As Single
        Get
            Return _HourAtAnchor
        End Get
        Set(value As Single)
            _HourAtAnchor = value
        End Set
    End Property

    ''' <summary>
    ''' Sum of TotalDistance over every item of the leg, whatever its type, so anchor and port items
    ''' add distance too.
    ''' </summary>
    Public Property DistanceGone As Double
    Public Property CargoCarried As Double
    Public Property DWTCarried As Double
    Public Property PassengersCarried As Integer

    ''' <summary>
    ''' After GetData or GetDataLog this holds the duration-weighted mean of the item weather
    ''' factors over sea and manoeuvring time only.
    ''' </summary>
    Public Property WeatherFactor As Double

    Public Property HFOConsumed As Double
    Public Property LFOConsumed As Double
    Public Property MGOConsumed As Double

    ''' <summary>
    ''' Fraction of fuel put on cargo. GetDataAllocationFuels always sets AllocationFactorPassengers
    ''' to 1 minus this value, so the two add up to 1.
    ''' </summary>
    Public Property AllocationFactorCargo As Double
    Public Property AllocationFactorPassengers As Double

    ''' <summary>
    ''' Cargo share of each fuel group, rounded to whole units. The matching passenger share is the
    ''' rounded total minus this value, so each pair adds back to the group total.
    ''' </summary>
    Public Property HFOConsumedCargo As Double
    Public Property LFOConsumedCargo As Double
    Public Property MGOConsumedCargo As Double

    Public Property HFOConsumedPassengers As Double
    Public Property LFOConsumedPassengers As Double
    Public Property MGOConsumedPassengers As Double

    ''' <summary>
    ''' Emission factors, one per fuel group. GetData reads each from a single representative fuel
    ''' of the departure item's fuel matrix.
    ''' </summary>
    Public Property HFOCF As Single
    Public Property LFOCF As Single
    Public Property MGOCF As Single

    ''' <summary>
    ''' Per-group CO2 equal to the group's consumption times its CF. Only GetData computes these.
    ''' GetDataLog leaves them at zero.
    ''' </summary>
    Public Property HFOCO2Emited As Double
    Public Property LFOCO2Emited As Double
    Public Property MGOCO2Emited As Double

    Public Property HFOCO2EmitedCargo As Double
    Public Property LFOCO2EmitedCargo As Double
    Public Property MGOCO2EmitedCargo As Double

    Public Property HFOCO2EmitedPassengers As Double
    Public Property LFOCO2EmitedPassengers As Double
    Public Property MGOCO2EmitedPassengers As Double

    ''' <summary>
    ''' Sum of the three per-group CO2 values, before the cargo and passenger split.
    ''' </summary>
    Public Property CO2Emited As Double

    ''' <summary>
    ''' Mass or passenger count multiplied by DistanceGone, set only by GetData.
    ''' </summary>
    Public Property TransportWorkCargo As Double
    Public Property TransportWorkDWTCarried As Double
    Public Property TransportWorkPassengers As Double


    ''' <summary>
    ''' Must hold at least one item, in time order, before GetData or GetDataLog runs. The first
    ''' item gives DateInitial and the start of the fuel period, and the last gives DateFinal, the
    ''' log event time and the position lookup.
    ''' </summary>
    Public EngineeringReportDetailItemsList As New cls_EngineeringReportDetailItemList

    ''' <summary>
    ''' Departure port item. Its DateEnd and HourUnberthed give the departure time. Its cargo on
    ''' board, DWT carried, cargo loading operations and fuel matrix give the leg's masses,
    ''' passenger counts and emission factors.
    ''' </summary>
    Public DRItemPortFromEndDRItem As New clsDRItem
    ''' <summary>
    ''' Arrival port item, read through DateBegin, HourBerthed and TimeZone. Until the caller
    ''' replaces it, this is an empty default item.
    ''' </summary>
    Public DRItemPortTo As New clsDRItem
    ''' <summary>
    ''' Filled by the log blocks of GetData and GetDataLog and then told to GenerateLogEntry. Its +=
    ''' totals start from whatever values it already holds, and this class never zeroes them.
    ''' </summary>
    Public MRVLogEvent As New clsMRVLogEvent

    Private disposedValue As Boolean

    ''' <summary>
    ''' Releases nothing. It only records that disposal happened, so calling Dispose more than once
    ''' has no further effect.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in 'Dispose(disposing As Boolean)' method
        Me.Dispose(disposing:=True)
        ' Stops the runtime from queuing this object for finalization, since disposal has already
        ' run.
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Sets every total to zero and every date to today, and leaves VesselType empty so that fuel
    ''' allocation never splits off passengers. DRItemPortFromEndDRItem stays the default empty item
    ''' until the caller sets it.
    ''' </summary>
    Public Sub New(ByVal nVessel As clsVessel, ByVal nMassReportedType As String)
        Vessel = nVessel

        _VesselType = ""
        _MassReportedType = nMassReportedType

        _DateInitial = Date.Today
        Me._DateFinal = Date.Today
        Me._EventCount = 0

        Me._PortOfDepartureName = ""
        Me._PortOfDepartureCode = ""
        Me._PortOfDepartureIsEUPort = False
        Me._DepartureDate = Date.Today
        Me._DepartureTimeUTC = "00:00"

        Me._PortOfArrivalName = ""
        Me._PortOfArrivalCode = ""
        Me._PortOfArrivalIsEUPort = False
        Me._ArrivalDate = Date.Today
        Me._ArrivalTimeUTC = "00:00"

        Me._VoyageRelation = ""

        Me._HoursAtSea = 0
        Me._HourAtAnchor = 0

        Me._DistanceGone = 0
        Me._CargoCarried = 0
        Me._DWTCarried = 0
        Me._PassengersCarried = 0

        Me._WeatherFactor = 0

        Me._HFOConsumed = 0
        Me._LFOConsumed = 0
        Me._MGOConsumed = 0

        Me._AllocationFactorCargo = 0
        Me._AllocationFactorPassengers = 0

        Me._HFOConsumedCargo = 0
        Me._LFOConsumedCargo = 0
        Me._MGOConsumedCargo = 0

        Me._HFOConsumedPassengers = 0
        Me._LFOConsumedPassengers = 0
        Me._MGOConsumedPassengers = 0

        Me._HFOCF = 0
        Me._LFOCF = 0
        Me._MGOCF = 0

        Me._HFOCO2Emited = 0
        Me._LFOCO2Emited = 0
        Me._MGOCO2Emited = 0

        Me._HFOCO2EmitedCargo = 0
        Me._LFOCO2EmitedCargo = 0
        Me._MGOCO2EmitedCargo = 0

        Me._HFOCO2EmitedPassengers = 0
        Me._LFOCO2EmitedPassengers = 0
        Me._MGOCO2EmitedPassengers = 0


        Me._CO2Emited = 0


        Me._TransportWorkCargo = 0
        Me._TransportWorkDWTCarried = 0
        Me._TransportWorkPassengers = 0

    End Sub

    ''' <summary>
    ''' Same defaults as the other constructor, but it also takes the vessel type. It loads the
    ''' departure port item from the database by its stamp, so Vessel must already be usable here.
    ''' </summary>
    Public Sub New(ByVal nVessel As clsVessel, ByVal EngineeringReportDetailItemItemStampPortFromEndDRItem As String, ByVal nVesselType As String, ByVal nMassReportedType As String)
        Vessel = nVessel

        _VesselType = nVesselType
        _MassReportedType = nMassReportedType

        _DateInitial = Date.Today
        Me._DateFinal = Date.Today
        Me._EventCount = 0

        Me._PortOfDepartureName = ""
        Me._PortOfDepartureCode = ""
        Me._PortOfDepartureIsEUPort = False
        Me._DepartureDate = Date.Today
        Me._DepartureTimeUTC = "00:00"

        Me._PortOfArrivalName = ""
        Me._PortOfArrivalCode = ""
        Me._PortOfArrivalIsEUPort = False
        Me._ArrivalDate = Date.Today
        Me._ArrivalTimeUTC = "00:00"

        Me._VoyageRelation = ""

        Me._HoursAtSea = 0
        Me._HourAtAnchor = 0

        Me._DistanceGone = 0
        Me._CargoCarried = 0
        Me._DWTCarried = 0
        Me._PassengersCarried = 0

        Me._WeatherFactor = 0

        Me._HFOConsumed = 0
        Me._LFOConsumed = 0
        Me._MGOConsumed = 0

        Me._AllocationFactorCargo = 0
        Me._AllocationFactorPassengers = 0

        Me._HFOConsumedCargo = 0
        Me._LFOConsumedCargo = 0
        Me._MGOConsumedCargo = 0

        Me._HFOConsumedPassengers = 0
        Me._LFOConsumedPassengers = 0
        Me._MGOConsumedPassengers = 0

        Me._HFOCF = 0
        Me._LFOCF = 0
        Me._MGOCF = 0

        Me._HFOCO2Emited = 0
        Me._LFOCO2Emited = 0
        Me._MGOCO2Emited = 0

        Me._HFOCO2EmitedCargo = 0
        Me._LFOCO2EmitedCargo = 0
        Me._MGOCO2EmitedCargo = 0

        Me._HFOCO2EmitedPassengers = 0
        Me._LFOCO2EmitedPassengers = 0
        Me._MGOCO2EmitedPassengers = 0

        Me._CO2Emited = 0

        Me._TransportWorkCargo = 0
        Me._TransportWorkDWTCarried = 0
        Me._TransportWorkPassengers = 0

        ' Replaces the default departure item with the one stored under the given stamp, read
        ' through the vessel's database connection string.
        Me.DRItemPortFromEndDRItem = New clsDRItem(EngineeringReportDetailItemItemStampPortFromEndDRItem, Vessel.DatabaseConnectionString, False, False)

    End Sub

    ''' <summary>
    ''' Recomputes the base totals and always fills the log event. Unlike GetData, it sets no EU
    ''' flags, voyage relation, emission factors, CO2, transport work or allocation. Those keep
    ''' whatever earlier values they had, and the factor and CO2 fields are zeroed below.
    ''' </summary>
    Public Sub GetDataLog()
        'Reimposto le variabili del viaggio
        Dim PortOfDepartureClass As New clsPort(Vessel.VesselsConnectionString)
        Dim PortOfArrivalClass As New clsPort(Vessel.VesselsConnectionString)

        ' Runs outside any Try, so an empty item list makes this indexing throw straight to the
        ' caller.
        Me._DateInitial = Me.EngineeringReportDetailItemsList.Item(0).DRItemDate
        Me._DateFinal = Me.EngineeringReportDetailItemsList.Item(Me.EngineeringReportDetailItemsList.Count - 1).DRItemDate

        Me._PortOfDepartureName = Me.DRItemPortFromEndDRItem.PortName
        Me._PortOfDepartureCode = Me.DRItemPortFromEndDRItem.PortCode
        ' Departure moment as UTC, made from the departure day, the unberthing time and the item's
        ' time zone. For example, "14:30" with time zone 2 gives that day at 12:30.
        Dim DateDepartureComposed As Date = funGetDateTime(Me.DRItemPortFromEndDRItem.DateEnd, Me.DRItemPortFromEndDRItem.HourUnberthed, Me.DRItemPortFromEndDRItem.TimeZone)
        Me._DepartureDate = DateDepartureComposed.Date
        Me._DepartureTimeUTC = DateDepartureComposed.ToShortTimeString()

        Me._PortOfArrivalName = Me.DRItemPortTo.PortName
        Me._PortOfArrivalCode = Me.DRItemPortTo.PortCode
        ' Arrival uses the arrival item's DateBegin and HourBerthed, so the leg runs from leaving
        ' the departure berth to reaching the arrival berth.
        Dim DateArrivalComposed As Date = funGetDateTime(Me.DRItemPortTo.DateBegin, Me.DRItemPortTo.HourBerthed, Me.DRItemPortTo.TimeZone)
        Me._ArrivalDate = DateArrivalComposed.Date
        Me._ArrivalTimeUTC = DateArrivalComposed.ToShortTimeString()

        ' Zeroes every accumulator first, so calling this method again on the same leg does not
        ' add to the previous totals.
        Me._HoursAtSea = 0
        Me._HourAtAnchor = 0

        Me._DistanceGone = 0
        Me._CargoCarried = 0
        Me._DWTCarried = 0
        Me._PassengersCarried = 0

        Me._WeatherFactor = 0

        Me._HFOConsumed = 0
        Me._LFOConsumed = 0
        Me._MGOConsumed = 0

        Me._AllocationFactorCargo = 0
        Me._AllocationFactorPassengers = 0

        Me._HFOConsumedCargo = 0
        Me._LFOConsumedCargo = 0
        Me._MGOConsumedCargo = 0

        Me._HFOConsumedPassengers = 0
        Me._LFOConsumedPassengers = 0
        Me._MGOConsumedPassengers = 0

        Me._HFOCF = 0
        Me._LFOCF = 0
        Me._MGOCF = 0

        Me._HFOCO2Emited = 0
        Me._LFOCO2Emited = 0
        Me._MGOCO2Emited = 0

        Me._HFOCO2EmitedCargo = 0
        Me._LFOCO2EmitedCargo = 0
        Me._MGOCO2EmitedCargo = 0

        Me._HFOCO2EmitedPassengers = 0
        Me._LFOCO2EmitedPassengers = 0
        Me._MGOCO2EmitedPassengers = 0

        Me._CO2Emited = 0

        Me._TransportWorkCargo = 0
        Me._TransportWorkDWTCarried = 0
        Me._TransportWorkPassengers = 0

        'Calcolo i totali delle ore a mare
        For i As Integer = 0 To EngineeringReportDetailItemsList.Count - 1
            Dim EngineeringReportDetailItem As cls_EngineeringReportDetailItem = CType(EngineeringReportDetailItemsList.Item(i), cls_EngineeringReportDetailItem)
            ' Sea and manoeuvring items add their hours and their weather factor times hours. The
            ' division after the loop turns that sum into a weighted mean.
            If EngineeringReportDetailItem.DRItemType = "Sea" Or EngineeringReportDetailItem.DRItemType = "Manouvering" Then
                Me._HoursAtSea += EngineeringReportDetailItem.TotalDuration
                Me._WeatherFactor += EngineeringReportDetailItem.WeatherFactor * EngineeringReportDetailItem.TotalDuration
            End If
            If EngineeringReportDetailItem.DRItemType = "Anchor" Then
                Me._HourAtAnchor += EngineeringReportDetailItem.TotalDuration
            End If
            Me._DistanceGone += EngineeringReportDetailItem.TotalDistance

            ' Cargo and DWT come from the departure item rather than from the loop item, so each
            ' pass writes the same value.
            Me._CargoCarried = Me.DRItemPortFromEndDRItem.TotalCargoOnBoard
            Me._DWTCarried = Me.DRItemPortFromEndDRItem.DWTCarried

            ' Groups fuel columns into three totals: six heavy fuel columns into HFO, the two
            ' "080" columns into LFO, and MDO, MDO c/b and MGO into MGO. The ROB mapping further
            ' down follows the same grouping.
            Me._HFOConsumed += EngineeringReportDetailItem.HSFO180 + EngineeringReportDetailItem.HSFO380 + EngineeringReportDetailItem.LSFO180 + EngineeringReportDetailItem.LSFO380 + EngineeringReportDetailItem.LS700 + EngineeringReportDetailItem.LS05700
            Me._LFOConsumed += EngineeringReportDetailItem.LS080 + EngineeringReportDetailItem.LS05080
            Me._MGOConsumed += EngineeringReportDetailItem.MDO + EngineeringReportDetailItem.MDOCB + EngineeringReportDetailItem.MGO
        Next

        Try
            ' Adds the "Passengers" count from the departure item's loading operations. A missing
            ' category or a value that cannot convert to Integer is skipped silently and leaves
            ' the count unchanged.
            Me._PassengersCarried += CType(Me.DRItemPortFromEndDRItem.CargoLoadingOperation.CargosOperations("Passengers").Quantity, Integer)
        Catch ex As Exception
        End Try

        Try
            ' Drivers count as passengers too, and they are skipped the same way when missing.
            Me._PassengersCarried += CType(Me.DRItemPortFromEndDRItem.CargoLoadingOperation.CargosOperations("Drivers").Quantity, Integer)
        Catch ex As Exception
        End Try

        ' Guards the division. With no sea or manoeuvring hours the weighted sum is also 0, so
        ' WeatherFactor stays 0. For example, 10 h at 3 plus 14 h at 5 gives (30 + 70) / 24 ≈
        ' 4.17.
        If Me._HoursAtSea <> 0 Then
            Me._WeatherFactor = (Me._WeatherFactor / Me._HoursAtSea)
        End If

        ' Any exception from here on shows a message box and is not rethrown. GenerateLogEntry
        ' then does not run, and any log fields already set or accumulated stay as they are.
        Try
            With Me.MRVLogEvent
                .IMO = StrToInt(Me.Vessel.VesselIMONo)

                ' Reloads the first and last items of the list from the database by their stamps.
                ' This gives access to DateBegin, DateEnd, HourBegin, HourEnd, time zone, type,
                ' owner number and wind force.
                Dim DRItemFirst As New clsDRItem(EngineeringReportDetailItemsList(0).ItemStamp, Vessel.DatabaseConnectionString, False, False)
                Dim DRItemLast As New clsDRItem(EngineeringReportDetailItemsList(EngineeringReportDetailItemsList.Count - 1).ItemStamp, Vessel.DatabaseConnectionString, False, False)


                .DateEvent = funGetDateTime(DRItemLast.DateEnd, DRItemLast.HourEnd, DRItemLast.TimeZone)
                .TimeEvent = funGetDateTime(DRItemLast.DateEnd, DRItemLast.HourEnd, DRItemLast.TimeZone).ToShortTimeString
                .VoyageFrom = Me._PortOfDepartureCode
                .VoyageTo = Me._PortOfArrivalCode
                ' An end time of exactly "23:59" always gives "Midnight", whatever the item type.
                ' Otherwise "Sea" and "Manouvering" both give "At sea", and any type not listed
                ' leaves EventTitle unchanged.
                Select Case DRItemLast.HourEnd
                    Case "23:59"
                        .EventTitle = "Midnight"
                    Case Else
                        Select Case DRItemLast.Type
                            Case "Sea"
                                .EventTitle = "At sea"
                            Case "Anchor"
                                .EventTitle = "At anchor"
                            Case "Manouvering"
                                .EventTitle = "At sea"
                            Case "Port"
                                .EventTitle = "Port stay"
                        End Select
                End Select

                ' Here the elapsed time runs from the end of the first item to the end of the
                ' last, both in UTC, so the first item's own duration is not counted. Duration()
                ' keeps it positive. For example, ends at 06:00 and 18:00 on the same day in the
                ' same zone give 12.
                .TimeSincePreviousReport = (funGetDateTime(DRItemLast.DateEnd, DRItemLast.HourEnd, DRItemLast.TimeZone) - funGetDateTime(DRItemFirst.DateEnd, DRItemFirst.HourEnd, DRItemFirst.TimeZone)).Duration().TotalHours

                ' Anchor hours are added to the log event's own TimeAnchoring, so they start from
                ' whatever value it already holds.
                For ix As Integer = 0 To EngineeringReportDetailItemsList.Count - 1
                    If Me.EngineeringReportDetailItemsList.Item(ix).DRItemType = "Anchor" Then
                        .TimeAnchoring += Me.EngineeringReportDetailItemsList.Item(ix).TotalDuration
                    End If
                Next

                .Distance = Me._DistanceGone

                ' Loads the whole report that owns the last item. Its final position is copied
                ' only when that item is the report's last item, since the header holds the
                ' position at the report's end.
                Dim NewDR As New clsDR(Me.Vessel.VesselStatus.IsTimetableVessel, DRItemLast.OwnerNumber, Me.Vessel.VesselPrefix, Me.Vessel.DatabaseConnectionString)

                Dim DRItem As KeyValuePair(Of String, clsDRItem) = NewDR.DRItems.DRItemsCollection.ElementAt(NewDR.DRItems.DRItemsCollection.Count - 1)
                If DRItem.Value.ItemStamp = DRItemLast.ItemStamp Then
                    ' Reads the header position by fixed character offsets. Latitude takes the
                    ' hemisphere from character 0, degrees from characters 2–3 and minutes from
                    ' characters 6–9. Longitude takes degrees from characters 2–4 and minutes from
                    ' characters 7–10. A shorter string throws and ends up in the Catch below.
                    .LatitudeDegree = NewDR.DRHeader.FinalLat.Substring(2, 2)
                    .LatitudeMinutes = StrToSng(NewDR.DRHeader.FinalLat.Substring(6, 4))
                    .LatitudeNorthSouth = NewDR.DRHeader.FinalLat.Substring(0, 1)

                    .LongitudeDegree = NewDR.DRHeader.FinalLon.Substring(2, 3)
                    .LongitudeMinutes = StrToSng(NewDR.DRHeader.FinalLon.Substring(7, 4))
                    .LongitudeEastWest = NewDR.DRHeader.FinalLon.Substring(0, 1)
                End If

                .WindForceBft = DRItemLast.WeatherWindForce

                ' The log reports one mass chosen by MassReportedType. Passengers are logged as a
                ' separate count below.
                Select Case Me._MassReportedType
                    Case "Cargo carried"
                        .CargoMt = Me._CargoCarried
                    Case "DWT carried"
                        .CargoMt = Me._DWTCarried
                End Select

                .Passengers = Me._PassengersCarried

                ' Splits consumption by consumer through the column suffixes: _ME to main engine,
                ' _AE to auxiliary engines and _OT to the boiler fields. Each uses the same three
                ' fuel groups as the leg totals.
                For i As Integer = 0 To EngineeringReportDetailItemsList.Count - 1
                    .MEConsumptionHFO += Me.EngineeringReportDetailItemsList.Item(i).HSFO180_ME + Me.EngineeringReportDetailItemsList.Item(i).HSFO380_ME + Me.EngineeringReportDetailItemsList.Item(i).LSFO180_ME + Me.EngineeringReportDetailItemsList.Item(i).LSFO380_ME + Me.EngineeringReportDetailItemsList.Item(i).LS700_ME + Me.EngineeringReportDetailItemsList.Item(i).LS05700_ME
                    .MEConsumptionLFO += Me.EngineeringReportDetailItemsList.Item(i).LS080_ME + Me.EngineeringReportDetailItemsList.Item(i).LS05080_ME
                    .MEConsumptionMGO += Me.EngineeringReportDetailItemsList.Item(i).MDO_ME + Me.EngineeringReportDetailItemsList.Item(i).MDOCB_ME + Me.EngineeringReportDetailItemsList.Item(i).MGO_ME

                    .AEConsumptionHFO += Me.EngineeringReportDetailItemsList.Item(i).HSFO180_AE + Me.EngineeringReportDetailItemsList.Item(i).HSFO380_AE + Me.EngineeringReportDetailItemsList.Item(i).LSFO180_AE + Me.EngineeringReportDetailItemsList.Item(i).LSFO380_AE + Me.EngineeringReportDetailItemsList.Item(i).LS700_AE + Me.EngineeringReportDetailItemsList.Item(i).LS05700_AE
                    .AEConsumptionLFO += Me.EngineeringReportDetailItemsList.Item(i).LS080_AE + Me.EngineeringReportDetailItemsList.Item(i).LS05080_AE
                    .AEConsumptionMGO += Me.EngineeringReportDetailItemsList.Item(i).MDO_AE + Me.EngineeringReportDetailItemsList.Item(i).MDOCB_AE + Me.EngineeringReportDetailItemsList.Item(i).MGO_AE

                    .BoilerConsumptionHFO += Me.EngineeringReportDetailItemsList.Item(i).HSFO180_OT + Me.EngineeringReportDetailItemsList.Item(i).HSFO380_OT + Me.EngineeringReportDetailItemsList.Item(i).LSFO180_OT + Me.EngineeringReportDetailItemsList.Item(i).LSFO380_OT + Me.EngineeringReportDetailItemsList.Item(i).LS700_OT + Me.EngineeringReportDetailItemsList.Item(i).LS05700_OT
                    .BoilerConsumptionLFO += Me.EngineeringReportDetailItemsList.Item(i).LS080_OT + Me.EngineeringReportDetailItemsList.Item(i).LS05080_OT
                    .BoilerConsumptionMGO += Me.EngineeringReportDetailItemsList.Item(i).MDO_OT + Me.EngineeringReportDetailItemsList.Item(i).MDOCB_OT + Me.EngineeringReportDetailItemsList.Item(i).MGO_OT
                Next

                ' Divides the logged consumptions by 1000, the same factor used for ROB below. The
                ' leg's own HFOConsumed, LFOConsumed and MGOConsumed are never scaled.
                .MEConsumptionHFO = .MEConsumptionHFO / 1000
                .MEConsumptionLFO = .MEConsumptionLFO / 1000
                .MEConsumptionMGO = .MEConsumptionMGO / 1000

                .AEConsumptionHFO = .AEConsumptionHFO / 1000
                .AEConsumptionLFO = .AEConsumptionLFO / 1000
                .AEConsumptionMGO = .AEConsumptionMGO / 1000

                .BoilerConsumptionHFO = .BoilerConsumptionHFO / 1000
                .BoilerConsumptionLFO = .BoilerConsumptionLFO / 1000
                .BoilerConsumptionMGO = .BoilerConsumptionMGO / 1000
                ' The fuel period starts at the first item's DateBegin plus HourBegin, with no
                ' time zone shift, unlike funGetDateTime. HourBegin must be at least five
                ' characters with digits at positions 0–1 and 3–4. For example, "08:45" adds 8
                ' hours and 45 minutes.
                Dim DFromT As Date = DRItemFirst.DateBegin
                DFromT = DFromT.AddHours(DRItemFirst.HourBegin.Substring(0, 2))
                Dim DateTimeFrom As Date = DFromT.AddMinutes(DRItemFirst.HourBegin.Substring(3, 2))
                ' The fuel period ends at the last item's DateEnd plus HourEnd, again in the
                ' item's local time.
                Dim DToT As Date = DRItemLast.DateEnd
                DToT = DToT.AddHours(DRItemLast.HourEnd.Substring(0, 2))
                Dim DateTimeTo As Date = DToT.AddMinutes(DRItemLast.HourEnd.Substring(3, 2))
                ' Asks for fuel totals over that period. Each fuel's QuantityFinal, which is its
                ' remaining on board, is added to one of three ROB groups by key, and keys not
                ' listed in the Select are ignored.
                Dim ConsumeOfDayNew As clsDRFuelsTotals = New clsDRFuelsTotals(DateTimeFrom, DateTimeTo, Vessel.DatabaseConnectionString)
                For Fuelindex As Integer = 0 To ConsumeOfDayNew.FuelsReports.Count - 1
                    Dim Fuel As KeyValuePair(Of String, clsDRFuelTotal) = ConsumeOfDayNew.FuelsReports.ElementAt(Fuelindex)

                    Select Case Fuel.Key
                        Case "HSFO 180"
                            .HFOROB += ConsumeOfDayNew.FuelsReports.Item("HSFO 180").QuantityFinal
                        Case "HSFO 380"
                            .HFOROB += ConsumeOfDayNew.FuelsReports.Item("HSFO 380").QuantityFinal
                        Case "LSFO 180"
                            .HFOROB += ConsumeOfDayNew.FuelsReports.Item("LSFO 180").QuantityFinal
                        Case "LSFO 380"
                            .HFOROB += ConsumeOfDayNew.FuelsReports.Item("LSFO 380").QuantityFinal
                        Case "01LS 700"
                            .HFOROB += ConsumeOfDayNew.FuelsReports.Item("01LS 700").QuantityFinal
                        Case "05LS 700"
                            .HFOROB += ConsumeOfDayNew.FuelsReports.Item("05LS 700").QuantityFinal
                        Case "01LS 080"
                            .LFOROB += ConsumeOfDayNew.FuelsReports.Item("01LS 080").QuantityFinal
                        Case "05LS 080"
                            .LFOROB += ConsumeOfDayNew.FuelsReports.Item("05LS 080").QuantityFinal
                        Case "MGO"
                            .MGOROB += ConsumeOfDayNew.FuelsReports.Item("MGO").QuantityFinal
                        Case "MDO"
                            .MGOROB += ConsumeOfDayNew.FuelsReports.Item("MDO").QuantityFinal
                        Case "MDO c/b"
                            .MGOROB += ConsumeOfDayNew.FuelsReports.Item("MDO c/b").QuantityFinal
                    End Select

                Next
                .HFOROB = .HFOROB / 1000
                .LFOROB = .LFOROB / 1000
                .MGOROB = .MGOROB / 1000
                ' Runs only after every field above is set. Any earlier exception skips it.
                .GenerateLogEntry()

            End With
        Catch ex As Exception
            ' The message box title uses the first item's report number when there is one, and
            ' "Undefined" when the list is empty.
            If Me.EngineeringReportDetailItemsList.Count <> 0 Then
                XtraMessageBox.Show(ex.Message.ToString(), Me.EngineeringReportDetailItemsList(0).DRNumber & " - " & "at sea", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                XtraMessageBox.Show(ex.Message.ToString(), "Undefined", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Full computation for the leg. It sets the EU flags and relation, the emission factors, CO2,
    ''' transport work and the cargo/passenger split. When GenerateLogEntry is True it also fills
    ''' and writes MRVLogEvent, using the same steps as GetDataLog except for elapsed time.
    ''' </summary>
    Public Sub GetData(ByVal GenerateLogEntry As Boolean)
        Dim PortOfDepartureClass As New clsPort(Vessel.VesselsConnectionString)
        Dim PortOfArrivalClass As New clsPort(Vessel.VesselsConnectionString)

        Me._DateInitial = Me.EngineeringReportDetailItemsList.Item(0).DRItemDate
        Me._DateFinal = Me.EngineeringReportDetailItemsList.Item(Me.EngineeringReportDetailItemsList.Count - 1).DRItemDate

        Me._PortOfDepartureName = Me.DRItemPortFromEndDRItem.PortName
        Me._PortOfDepartureCode = Me.DRItemPortFromEndDRItem.PortCode
        ' EU membership is checked as of a date: the departure day for the departure port and,
        ' below, the arrival day for the arrival port. The same port can therefore give a
        ' different result for a different voyage.
        PortOfDepartureClass.LoadByCode(Me._PortOfDepartureCode)
        Me._PortOfDepartureIsEUPort = PortOfDepartureClass.GetIsEUPort(Me.DRItemPortFromEndDRItem.DateEnd)
        Dim DateDepartureComposed As Date = funGetDateTime(Me.DRItemPortFromEndDRItem.DateEnd, Me.DRItemPortFromEndDRItem.HourUnberthed, Me.DRItemPortFromEndDRItem.TimeZone)
        Me._DepartureDate = DateDepartureComposed.Date
        Me._DepartureTimeUTC = DateDepartureComposed.ToShortTimeString()

        Me._PortOfArrivalName = Me.DRItemPortTo.PortName
        Me._PortOfArrivalCode = Me.DRItemPortTo.PortCode
        PortOfArrivalClass.LoadByCode(Me._PortOfArrivalCode)
        Me._PortOfArrivalIsEUPort = PortOfArrivalClass.GetIsEUPort(Me.DRItemPortTo.DateBegin)
        Dim DateArrivalComposed As Date = funGetDateTime(Me.DRItemPortTo.DateBegin, Me.DRItemPortTo.HourBerthed, Me.DRItemPortTo.TimeZone)
        Me._ArrivalDate = DateArrivalComposed.Date
        Me._ArrivalTimeUTC = DateArrivalComposed.ToShortTimeString()


        ' The four checks together cover every combination of the two flags, so exactly one
        ' relation is set on each call.
        If Me._PortOfDepartureIsEUPort = False And Me._PortOfArrivalIsEUPort = False Then
            Me._VoyageRelation = "Between no EU ports"
        End If
        If Me._PortOfDepartureIsEUPort = False And Me._PortOfArrivalIsEUPort = True Then
            Me._VoyageRelation = "Into EU port"
        End If
        If Me._PortOfDepartureIsEUPort = True And Me._PortOfArrivalIsEUPort = False Then
            Me._VoyageRelation = "Out of EU port"
        End If
        If Me._PortOfDepartureIsEUPort = True And Me._PortOfArrivalIsEUPort = True Then
            Me._VoyageRelation = "In-between EU ports"
        End If

        Me._HoursAtSea = 0
        Me._HourAtAnchor = 0

        Me._DistanceGone = 0
        Me._CargoCarried = 0
        Me._DWTCarried = 0
        Me._PassengersCarried = 0

        Me._WeatherFactor = 0

        Me._HFOConsumed = 0
        Me._LFOConsumed = 0
        Me._MGOConsumed = 0

        Me._AllocationFactorCargo = 0
        Me._AllocationFactorPassengers = 0

        Me._HFOConsumedCargo = 0
        Me._LFOConsumedCargo = 0
        Me._MGOConsumedCargo = 0

        Me._HFOConsumedPassengers = 0
        Me._LFOConsumedPassengers = 0
        Me._MGOConsumedPassengers = 0

        Me._HFOCF = 0
        Me._LFOCF = 0
        Me._MGOCF = 0

        Me._HFOCO2Emited = 0
        Me._LFOCO2Emited = 0
        Me._MGOCO2Emited = 0

        Me._HFOCO2EmitedCargo = 0
        Me._LFOCO2EmitedCargo = 0
        Me._MGOCO2EmitedCargo = 0

        Me._HFOCO2EmitedPassengers = 0
        Me._LFOCO2EmitedPassengers = 0
        Me._MGOCO2EmitedPassengers = 0

        Me._CO2Emited = 0

        Me._TransportWorkCargo = 0
        Me._TransportWorkDWTCarried = 0
        Me._TransportWorkPassengers = 0

        'Calcolo i totali delle ore a mare
        For i As Integer = 0 To EngineeringReportDetailItemsList.Count - 1
            Dim EngineeringReportDetailItem As cls_EngineeringReportDetailItem = CType(EngineeringReportDetailItemsList.Item(i), cls_EngineeringReportDetailItem)
            If EngineeringReportDetailItem.DRItemType = "Sea" Or EngineeringReportDetailItem.DRItemType = "Manouvering" Then
                Me._HoursAtSea += EngineeringReportDetailItem.TotalDuration
                Me._WeatherFactor += EngineeringReportDetailItem.WeatherFactor * EngineeringReportDetailItem.TotalDuration
            End If
            If EngineeringReportDetailItem.DRItemType = "Anchor" Then
                Me._HourAtAnchor += EngineeringReportDetailItem.TotalDuration
            End If
            Me._DistanceGone += EngineeringReportDetailItem.TotalDistance

            Me._CargoCarried = Me.DRItemPortFromEndDRItem.TotalCargoOnBoard
            Me._DWTCarried = Me.DRItemPortFromEndDRItem.DWTCarried

            Me._HFOConsumed += EngineeringReportDetailItem.HSFO180 + EngineeringReportDetailItem.HSFO380 + EngineeringReportDetailItem.LSFO180 + EngineeringReportDetailItem.LSFO380 + EngineeringReportDetailItem.LS700 + EngineeringReportDetailItem.LS05700
            Me._LFOConsumed += EngineeringReportDetailItem.LS080 + EngineeringReportDetailItem.LS05080
            Me._MGOConsumed += EngineeringReportDetailItem.MDO + EngineeringReportDetailItem.MDOCB + EngineeringReportDetailItem.MGO
        Next

        Try
            Me._PassengersCarried += CType(Me.DRItemPortFromEndDRItem.CargoLoadingOperation.CargosOperations("Passengers").Quantity, Integer)
        Catch ex As Exception
        End Try

        Try
            Me._PassengersCarried += CType(Me.DRItemPortFromEndDRItem.CargoLoadingOperation.CargosOperations("Drivers").Quantity, Integer)
        Catch ex As Exception
        End Try

        If Me._HoursAtSea <> 0 Then
            Me._WeatherFactor = (Me._WeatherFactor / Me._HoursAtSea)
        End If
        ' One factor per group is read from a single fuel of the departure item's fuel matrix:
        ' "HSFO 380" for HFO, "01LS 080" for LFO and "MGO" for MGO. Every fuel in a group is
        ' charged at that factor. A missing key throws outside any Try, straight to the caller.
        Me._HFOCF = Me.DRItemPortFromEndDRItem.FuelsMatrix.FuelsCollection("HSFO 380").CF
        Me._LFOCF = Me.DRItemPortFromEndDRItem.FuelsMatrix.FuelsCollection("01LS 080").CF
        Me._MGOCF = Me.DRItemPortFromEndDRItem.FuelsMatrix.FuelsCollection("MGO").CF

        ' CO2 for each group is consumption times factor. For example, 2000 consumed at a factor
        ' of 3 gives 6000.
        Me._HFOCO2Emited = Me._HFOConsumed * Me._HFOCF
        Me._LFOCO2Emited = Me._LFOConsumed * Me._LFOCF
        Me._MGOCO2Emited = Me._MGOConsumed * Me._MGOCF

        Me._CO2Emited = Me._HFOCO2Emited + Me._LFOCO2Emited + Me._MGOCO2Emited


        ' Transport work is the carried quantity times the leg distance. For example, 5000 cargo
        ' over 120 distance gives 600000. Passengers use their head count rather than a mass.
        Me._TransportWorkCargo = Me._CargoCarried * Me._DistanceGone
        Me._TransportWorkDWTCarried = Me._DWTCarried * Me._DistanceGone
        Me._TransportWorkPassengers = Me._PassengersCarried * Me._DistanceGone

        ' Must come after consumption and the emission factors are set, because the allocation
        ' multiplies by both.
        Me.GetDataAllocationFuels()

        If GenerateLogEntry = True Then
            Try
                With Me.MRVLogEvent
                    .IMO = StrToInt(Me.Vessel.VesselIMONo)

                    Dim DRItemFirst As New clsDRItem(EngineeringReportDetailItemsList(0).ItemStamp, Vessel.DatabaseConnectionString, False, False)
                    Dim DRItemLast As New clsDRItem(EngineeringReportDetailItemsList(EngineeringReportDetailItemsList.Count - 1).ItemStamp, Vessel.DatabaseConnectionString, False, False)


                    .DateEvent = funGetDateTime(DRItemLast.DateEnd, DRItemLast.HourEnd, DRItemLast.TimeZone)
                    .TimeEvent = funGetDateTime(DRItemLast.DateEnd, DRItemLast.HourEnd, DRItemLast.TimeZone).ToShortTimeString
                    .VoyageFrom = Me._PortOfDepartureCode
                    .VoyageTo = Me._PortOfArrivalCode
                    Select Case DRItemLast.HourEnd
                        Case "23:59"
                            .EventTitle = "Midnight"
                        Case Else
                            Select Case DRItemLast.Type
                                Case "Sea"
                                    .EventTitle = "At sea"
                                Case "Anchor"
                                    .EventTitle = "At anchor"
                                Case "Manouvering"
                                    .EventTitle = "At sea"
                                Case "Port"
                                    .EventTitle = "Port stay"
                            End Select
                    End Select

                    ' Here the elapsed time is the sum of the items' TotalDuration, unlike
                    ' GetDataLog, which measures from the end of the first item to the end of the
                    ' last.
                    For ix As Integer = 0 To EngineeringReportDetailItemsList.Count - 1
                        .TimeSincePreviousReport += Me.EngineeringReportDetailItemsList.Item(ix).TotalDuration
                    Next

                    For ix As Integer = 0 To EngineeringReportDetailItemsList.Count - 1
                        If Me.EngineeringReportDetailItemsList.Item(ix).DRItemType = "Anchor" Then
                            .TimeAnchoring += Me.EngineeringReportDetailItemsList.Item(ix).TotalDuration
                        End If
                    Next

                    .Distance = Me._DistanceGone

                    Dim NewDR As New clsDR(Me.Vessel.VesselStatus.IsTimetableVessel, DRItemLast.OwnerNumber, Me.Vessel.VesselPrefix, Me.Vessel.DatabaseConnectionString)

                    Dim DRItem As KeyValuePair(Of String, clsDRItem) = NewDR.DRItems.DRItemsCollection.ElementAt(NewDR.DRItems.DRItemsCollection.Count - 1)
                    If DRItem.Value.ItemStamp = DRItemLast.ItemStamp Then
                        .LatitudeDegree = NewDR.DRHeader.FinalLat.Substring(2, 2)
                        .LatitudeMinutes = StrToSng(NewDR.DRHeader.FinalLat.Substring(6, 4))
                        .LatitudeNorthSouth = NewDR.DRHeader.FinalLat.Substring(0, 1)

                        .LongitudeDegree = NewDR.DRHeader.FinalLon.Substring(2, 3)
                        .LongitudeMinutes = StrToSng(NewDR.DRHeader.FinalLon.Substring(7, 4))
                        .LongitudeEastWest = NewDR.DRHeader.FinalLon.Substring(0, 1)
                    End If

                    .WindForceBft = DRItemLast.WeatherWindForce

                    Select Case Me._MassReportedType
                        Case "Cargo carried"
                            .CargoMt = Me._CargoCarried
                        Case "DWT carried"
                            .CargoMt = Me._DWTCarried
                    End Select

                    .Passengers = Me._PassengersCarried

                    For i As Integer = 0 To EngineeringReportDetailItemsList.Count - 1
                        .MEConsumptionHFO += Me.EngineeringReportDetailItemsList.Item(i).HSFO180_ME + Me.EngineeringReportDetailItemsList.Item(i).HSFO380_ME + Me.EngineeringReportDetailItemsList.Item(i).LSFO180_ME + Me.EngineeringReportDetailItemsList.Item(i).LSFO380_ME + Me.EngineeringReportDetailItemsList.Item(i).LS700_ME + Me.EngineeringReportDetailItemsList.Item(i).LS05700_ME
                        .MEConsumptionLFO += Me.EngineeringReportDetailItemsList.Item(i).LS080_ME + Me.EngineeringReportDetailItemsList.Item(i).LS05080_ME
                        .MEConsumptionMGO += Me.EngineeringReportDetailItemsList.Item(i).MDO_ME + Me.EngineeringReportDetailItemsList.Item(i).MDOCB_ME + Me.EngineeringReportDetailItemsList.Item(i).MGO_ME

                        .AEConsumptionHFO += Me.EngineeringReportDetailItemsList.Item(i).HSFO180_AE + Me.EngineeringReportDetailItemsList.Item(i).HSFO380_AE + Me.EngineeringReportDetailItemsList.Item(i).LSFO180_AE + Me.EngineeringReportDetailItemsList.Item(i).LSFO380_AE + Me.EngineeringReportDetailItemsList.Item(i).LS700_AE + Me.EngineeringReportDetailItemsList.Item(i).LS05700_AE
                        .AEConsumptionLFO += Me.EngineeringReportDetailItemsList.Item(i).LS080_AE + Me.EngineeringReportDetailItemsList.Item(i).LS05080_AE
                        .AEConsumptionMGO += Me.EngineeringReportDetailItemsList.Item(i).MDO_AE + Me.EngineeringReportDetailItemsList.Item(i).MDOCB_AE + Me.EngineeringReportDetailItemsList.Item(i).MGO_AE

                        .BoilerConsumptionHFO += Me.EngineeringReportDetailItemsList.Item(i).HSFO180_OT + Me.EngineeringReportDetailItemsList.Item(i).HSFO380_OT + Me.EngineeringReportDetailItemsList.Item(i).LSFO180_OT + Me.EngineeringReportDetailItemsList.Item(i).LSFO380_OT + Me.EngineeringReportDetailItemsList.Item(i).LS700_OT + Me.EngineeringReportDetailItemsList.Item(i).LS05700_OT
                        .BoilerConsumptionLFO += Me.EngineeringReportDetailItemsList.Item(i).LS080_OT + Me.EngineeringReportDetailItemsList.Item(i).LS05080_OT
                        .BoilerConsumptionMGO += Me.EngineeringReportDetailItemsList.Item(i).MDO_OT + Me.EngineeringReportDetailItemsList.Item(i).MDOCB_OT + Me.EngineeringReportDetailItemsList.Item(i).MGO_OT
                    Next

                    .MEConsumptionHFO = .MEConsumptionHFO / 1000
                    .MEConsumptionLFO = .MEConsumptionLFO / 1000
                    .MEConsumptionMGO = .MEConsumptionMGO / 1000

                    .AEConsumptionHFO = .AEConsumptionHFO / 1000
                    .AEConsumptionLFO = .AEConsumptionLFO / 1000
                    .AEConsumptionMGO = .AEConsumptionMGO / 1000

                    .BoilerConsumptionHFO = .BoilerConsumptionHFO / 1000
                    .BoilerConsumptionLFO = .BoilerConsumptionLFO / 1000
                    .BoilerConsumptionMGO = .BoilerConsumptionMGO / 1000
                    Dim DFromT As Date = DRItemFirst.DateBegin
                    DFromT = DFromT.AddHours(DRItemFirst.HourBegin.Substring(0, 2))
                    Dim DateTimeFrom As Date = DFromT.AddMinutes(DRItemFirst.HourBegin.Substring(3, 2))
                    Dim DToT As Date = DRItemLast.DateEnd
                    DToT = DToT.AddHours(DRItemLast.HourEnd.Substring(0, 2))
                    Dim DateTimeTo As Date = DToT.AddMinutes(DRItemLast.HourEnd.Substring(3, 2))
                    Dim ConsumeOfDayNew As clsDRFuelsTotals = New clsDRFuelsTotals(DateTimeFrom, DateTimeTo, Vessel.DatabaseConnectionString)
                    For Fuelindex As Integer = 0 To ConsumeOfDayNew.FuelsReports.Count - 1
                        Dim Fuel As KeyValuePair(Of String, clsDRFuelTotal) = ConsumeOfDayNew.FuelsReports.ElementAt(Fuelindex)

                        Select Case Fuel.Key
                            Case "HSFO 180"
                                .HFOROB += ConsumeOfDayNew.FuelsReports.Item("HSFO 180").QuantityFinal
                            Case "HSFO 380"
                                .HFOROB += ConsumeOfDayNew.FuelsReports.Item("HSFO 380").QuantityFinal
                            Case "LSFO 180"
                                .HFOROB += ConsumeOfDayNew.FuelsReports.Item("LSFO 180").QuantityFinal
                            Case "LSFO 380"
                                .HFOROB += ConsumeOfDayNew.FuelsReports.Item("LSFO 380").QuantityFinal
                            Case "01LS 700"
                                .HFOROB += ConsumeOfDayNew.FuelsReports.Item("01LS 700").QuantityFinal
                            Case "05LS 700"
                                .HFOROB += ConsumeOfDayNew.FuelsReports.Item("05LS 700").QuantityFinal
                            Case "01LS 080"
                                .LFOROB += ConsumeOfDayNew.FuelsReports.Item("01LS 080").QuantityFinal
                            Case "05LS 080"
                                .LFOROB += ConsumeOfDayNew.FuelsReports.Item("05LS 080").QuantityFinal
                            Case "MGO"
                                .MGOROB += ConsumeOfDayNew.FuelsReports.Item("MGO").QuantityFinal
                            Case "MDO"
                                .MGOROB += ConsumeOfDayNew.FuelsReports.Item("MDO").QuantityFinal
                            Case "MDO c/b"
                                .MGOROB += ConsumeOfDayNew.FuelsReports.Item("MDO c/b").QuantityFinal
                        End Select

                    Next
                    .HFOROB = .HFOROB / 1000
                    .LFOROB = .LFOROB / 1000
                    .MGOROB = .MGOROB / 1000
                    .GenerateLogEntry()

                End With
            Catch ex As Exception
                If Me.EngineeringReportDetailItemsList.Count <> 0 Then
                    XtraMessageBox.Show(ex.Message.ToString(), Me.EngineeringReportDetailItemsList(0).DRNumber & " - " & "at sea", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    XtraMessageBox.Show(ex.Message.ToString(), "Undefined", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Splits each fuel group between cargo and passengers. For "Ro-pax ship", it weighs passengers
    ''' and vehicles by the vessel's MRV unit weights and takes the share of cargo on board left
    ''' after removing that weight as the cargo factor. Every other vessel type puts all fuel on
    ''' cargo.
    ''' </summary>
    Private Sub GetDataAllocationFuels()

        ' Holds the full cargo on board. The next variable ends up holding that cargo minus the
        ' passenger and vehicle weight.
        Dim CarriedCargoQuantityLessPassengersCars As Double = Me._CargoCarried
        Dim PassengersCarsQuantity As Double = 0

        Dim PassengersAndCarsQuantity As Double = 0
        If Me._VesselType = "Ro-pax ship" Then
            Try
                ' Each category count is converted to Integer and multiplied by its unit weight. A
                ' missing category or a failed conversion is skipped silently, so it adds no
                ' weight.
                PassengersAndCarsQuantity += CType(Me.DRItemPortFromEndDRItem.CargoLoadingOperation.CargosOperations("Passengers").Quantity, Integer) * Me.Vessel.MRVPassengerWeight
            Catch ex As Exception
            End Try

            Try
                PassengersAndCarsQuantity += CType(Me.DRItemPortFromEndDRItem.CargoLoadingOperation.CargosOperations("Drivers").Quantity, Integer) * Me.Vessel.MRVPassengerWeight
            Catch ex As Exception
            End Try

            Try
                PassengersAndCarsQuantity += CType(Me.DRItemPortFromEndDRItem.CargoLoadingOperation.CargosOperations("Cars").Quantity, Integer) * Me.Vessel.MRVCarWeight
            Catch ex As Exception
            End Try

            Try
                PassengersAndCarsQuantity += CType(Me.DRItemPortFromEndDRItem.CargoLoadingOperation.CargosOperations("Buses").Quantity, Integer) * Me.Vessel.MRVBusWeight
            Catch ex As Exception
            End Try

            Try
                PassengersAndCarsQuantity += CType(Me.DRItemPortFromEndDRItem.CargoLoadingOperation.CargosOperations("Caravans (small)").Quantity, Integer) * Me.Vessel.MRVCaravanSWeight
            Catch ex As Exception
            End Try

            Try
                PassengersAndCarsQuantity += CType(Me.DRItemPortFromEndDRItem.CargoLoadingOperation.CargosOperations("Caravans (medium)").Quantity, Integer) * Me.Vessel.MRVCaravanMWeight
            Catch ex As Exception
            End Try

            Try
                PassengersAndCarsQuantity += CType(Me.DRItemPortFromEndDRItem.CargoLoadingOperation.CargosOperations("Caravans (large)").Quantity, Integer) * Me.Vessel.MRVCaravanLWeight
            Catch ex As Exception
            End Try

            Try
                PassengersAndCarsQuantity += CType(Me.DRItemPortFromEndDRItem.CargoLoadingOperation.CargosOperations("Mobile homes").Quantity, Integer) * Me.Vessel.MRVMobileHomeWeight
            Catch ex As Exception
            End Try

            Try
                PassengersAndCarsQuantity += CType(Me.DRItemPortFromEndDRItem.CargoLoadingOperation.CargosOperations("Motorcycles").Quantity, Integer) * Me.Vessel.MRVMotorcycleWeight
            Catch ex As Exception
            End Try

            ' Cargo left after removing passenger and vehicle weight. For example, 10000 on board
            ' minus 2500 leaves 7500.
            PassengersCarsQuantity = CarriedCargoQuantityLessPassengersCars - PassengersAndCarsQuantity

            ' With cargo above zero, the factor is the remaining share: 7500 / 10000 = 0.75 for
            ' cargo and 0.25 for passengers. Zero or negative cargo puts everything on cargo,
            ' which also avoids dividing by zero.
            If CarriedCargoQuantityLessPassengersCars > 0 Then
                Me._AllocationFactorCargo = PassengersCarsQuantity / CarriedCargoQuantityLessPassengersCars
                Me._AllocationFactorPassengers = 1 - Me._AllocationFactorCargo
            Else
                Me._AllocationFactorCargo = 1
                Me._AllocationFactorPassengers = 0
            End If

            ' Math.Round with no mode rounds halves to even. For example, 1001 × 0.75 = 750.75
            ' gives 751 for cargo, and the passenger line then gives 1001 − 751 = 250.
            Me._HFOConsumedCargo = System.Math.Round(Me._HFOConsumed * Me._AllocationFactorCargo, 0)
            Me._HFOConsumedPassengers = System.Math.Round(Me._HFOConsumed - Me._HFOConsumedCargo, 0)

            Me._LFOConsumedCargo = System.Math.Round(Me._LFOConsumed * Me._AllocationFactorCargo, 0)
            Me._LFOConsumedPassengers = System.Math.Round(Me._LFOConsumed - Me._LFOConsumedCargo, 0)

            Me._MGOConsumedCargo = System.Math.Round(Me._MGOConsumed * Me._AllocationFactorCargo, 0)
            Me._MGOConsumedPassengers = System.Math.Round(Me._MGOConsumed - Me._MGOConsumedCargo, 0)


            'Calcolo delle emissioni
            Me._HFOCO2EmitedCargo = Me._HFOConsumedCargo * Me._HFOCF
            ' Emissions for each share use the group's single factor set in GetData, so cargo plus
            ' passenger CO2 for a group equals its rounded consumption times that factor.
            Me._HFOCO2EmitedPassengers = Me._HFOConsumedPassengers * Me._HFOCF

            Me._LFOCO2EmitedCargo = Me._LFOConsumedCargo * Me._LFOCF
            Me._LFOCO2EmitedPassengers = Me._LFOConsumedPassengers * Me._LFOCF

            Me._MGOCO2EmitedCargo = Me._MGOConsumedCargo * Me._MGOCF
            Me._MGOCO2EmitedPassengers = Me._MGOConsumedPassengers * Me._MGOCF


        Else
            ' All fuel goes to cargo. The passenger portions are only the difference between each
            ' total and its rounded value, which rounds to zero.
            Me._AllocationFactorCargo = 1
            Me._AllocationFactorPassengers = 0

            Me._HFOConsumedCargo = System.Math.Round(Me._HFOConsumed * Me._AllocationFactorCargo, 0)
            Me._HFOConsumedPassengers = System.Math.Round(Me._HFOConsumed - Me._HFOConsumedCargo, 0)

            Me._LFOConsumedCargo = System.Math.Round(Me._LFOConsumed * Me._AllocationFactorCargo, 0)
            Me._LFOConsumedPassengers = System.Math.Round(Me._LFOConsumed - Me._LFOConsumedCargo, 0)

            Me._MGOConsumedCargo = System.Math.Round(Me._MGOConsumed * Me._AllocationFactorCargo, 0)
            Me._MGOConsumedPassengers = System.Math.Round(Me._MGOConsumed - Me._MGOConsumedCargo, 0)

            'Calcolo delle emissioni
            Me._HFOCO2EmitedCargo = Me._HFOConsumedCargo * Me._HFOCF
            Me._HFOCO2EmitedPassengers = Me._HFOConsumedPassengers * Me._HFOCF

            Me._LFOCO2EmitedCargo = Me._LFOConsumedCargo * Me._LFOCF
            Me._LFOCO2EmitedPassengers = Me._LFOConsumedPassengers * Me._LFOCF

            Me._MGOCO2EmitedCargo = Me._MGOConsumedCargo * Me._MGOCF
            Me._MGOCO2EmitedPassengers = Me._MGOConsumedPassengers * Me._MGOCF
        End If

    End Sub

    ''' <summary>
    ''' Builds a UTC moment from a day, an "HH:mm" local time and a time zone in hours. Any time
    ''' string not exactly five characters long returns the day unchanged, at midnight with no zone
    ''' shift.
    ''' </summary>
    Private Function funGetDateTime(ByVal nDate As Date, ByVal nTime As String, ByVal nTimeZone As Integer) As Date
        Dim _returnDate As Date = nDate

        Dim _Ore As Integer = 0
        Dim _Minuti As Integer = 0
        Dim _TimeZone As Integer = 0
        ' Hours and minutes are taken from positions 0–1 and 3–4, and the separator is not
        ' checked. The zone is subtracted, so "14:30" in zone 2 gives 12:30 and zone −5 gives
        ' 19:30. Non-digit characters make the Integer conversion throw.
        If nTime.Length = 5 Then
            _Ore = nTime.Substring(0, 2)
            _Minuti = nTime.Substring(3, 2)
            _TimeZone = -nTimeZone
            _returnDate = _returnDate.AddHours(_Ore)
            _returnDate = _returnDate.AddMinutes(_Minuti)
            _returnDate = _returnDate.AddHours(_TimeZone)
        End If

        Return _returnDate
    End Function

End Class
