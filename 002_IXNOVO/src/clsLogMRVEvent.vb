' Builds one comma-separated log row for a single vessel event, filled from daily-report items
' read from a SQL Server database. A caller creates the object for a vessel, or copies an earlier
' event and shifts it by one minute for an off-hire boundary. The caller then fills LogDRIEvents,
' EngineeringReportDetailItemList and DRItemBeforeItemStamp and runs GenerateLogData with a mass
' type. GenerateLogData reads dates, voyage, position, wind, cargo, passengers, consumptions,
' remaining fuel and hire status into the properties, and appends each problem it meets to
' ErrorsList. GenerateLogEntry then joins the properties into LogRecord in the column order of
' LogRecordMatrix. Four query functions search the DRItems table for the nearest port report
' before or after a given item.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls


''' <summary>
''' Holds one log row as typed properties plus the inputs used to compute them; the object is
''' mutable, and every computed value lives in its public properties.
''' </summary>
Public Class clsLogMRVEvent
    Implements IDisposable

    ''' <summary>
    ''' Set to True by the first Dispose call; nothing else in the class reads it.
    ''' </summary>
    Private disposedValue As Boolean

    ''' <summary>
    ''' No resources are released here; the method only records that disposal happened, so calling
    ''' Dispose more than once has no further effect.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
        End If
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in 'Dispose(disposing As Boolean)' method
        Dispose(disposing:=True)
        ' Tells the runtime not to run a finalizer for this instance, since disposal has already
        ' been handled.
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Header row of 32 column names; GenerateLogEntry writes its 32 values in exactly this order,
    ''' so adding, removing or moving a column means changing both places together.
    ''' </summary>
    Public Property LogRecordMatrix As String = "IMO,Date_UTC,Time_UTC,Voyage_From,Voyage_To,Event,Time_Since_Previous_Report,Time_Elapsed_Anchoring,Distance,Latitude_Degree,Latitude_Minutes,Latitude_North_South,Longitude_Degree,Longitude_Minutes,Longitude_East_West,Wind_Force_Bft,Cargo_Mt,Passengers,ME_Consumption_HFO,ME_Consumption_LFO,ME_Consumption_MGO,AE_Consumption_HFO,AE_Consumption_LFO,AE_Consumption_MGO,Boiler_Consumption_HFO,Boiler_Consumption_LFO,Boiler_Consumption_MGO,HFO_ROB,LFO_ROB,MGO_ROB,Remarks,Offhire_Reasons"
    ''' <summary>
    ''' Stays empty until GenerateLogEntry builds the row; the copy constructor carries over the
    ''' source's row text unchanged.
    ''' </summary>
    Public Property LogRecord As String = ""
    ''' <summary>
    ''' GenerateLogData replaces this with the EventType of the last entry in LogDRIEvents.
    ''' </summary>
    Public Property LogType As String = ""
    Public Property IsCompleted As Boolean = False
    ''' <summary>
    ''' Both constructors set this to -1, and nothing in this class changes it afterwards.
    ''' </summary>
    Public Property EventsListCount As Integer = -1

    ''' <summary>
    ''' Left at 0 whenever the vessel's IMO value cannot be converted to Integer.
    ''' </summary>
    Public Property IMO As Integer
    Public Property DateEvent As Date
    ''' <summary>
    ''' Holds a time as text, either the "00:00" default or the output of ToShortTimeString, whose
    ''' form follows the current culture.
    ''' </summary>
    Public Property TimeEvent As String
    Public Property DateEventPrevious As Date
    Public Property TimeEventPrevious As String
    ''' <summary>
    ''' Only set to 0 or copied from another instance; GenerateLogData does not recompute it.
    ''' </summary>
    Public Property TimeZonePrevious As Integer
    Public Property VoyageFrom As String
    Public Property VoyageTo As String
    Public Property EventTitle As String
    ''' <summary>
    ''' Hours from the previous event's end to this event's end, computed by GenerateLogData.
    ''' </summary>
    Public Property TimeSincePreviousReport As Single
    ''' <summary>
    ''' Sum of TotalDuration over the detail items typed "Anchor".
    ''' </summary>
    Public Property TimeAnchoring As Single
    ''' <summary>
    ''' Sum of TotalDistance over all detail items.
    ''' </summary>
    Public Property Distance As Single
    ''' <summary>
    ''' Position parts are cut from the fixed-width FinalLat and FinalLon text of the latest daily
    ''' report that carries a LatLonPoint event.
    ''' </summary>
    Public Property LatitudeDegree As Integer
    Public Property LatitudeMinutes As Single
    Public Property LatitudeNorthSouth As String
    Public Property LongitudeDegree As Integer
    Public Property LongitudeMinutes As Single
    Public Property LongitudeEastWest As String
    ''' <summary>
    ''' Integer, so the duration-weighted mean wind force is converted to a whole number when it is
    ''' stored.
    ''' </summary>
    Public Property WindForceBft As Integer
    Public Property CargoMt As Double
    Public Property Passengers As Integer
    ''' <summary>
    ''' Consumption totals are summed per fuel group and then divided by 1000 at the end of
    ''' GenerateLogData.
    ''' </summary>
    Public Property MEConsumptionHFO As Double
    Public Property MEConsumptionLFO As Double
    Public Property MEConsumptionMGO As Double
    Public Property AEConsumptionHFO As Double
    Public Property AEConsumptionLFO As Double
    Public Property AEConsumptionMGO As Double
    Public Property BoilerConsumptionHFO As Double
    Public Property BoilerConsumptionLFO As Double
    Public Property BoilerConsumptionMGO As Double
    ''' <summary>
    ''' Fuel remaining on board per group; GenerateLogData resets these and rebuilds them from the
    ''' fuel totals.
    ''' </summary>
    Public Property HFOROB As Double
    Public Property LFOROB As Double
    Public Property MGOROB As Double
    ''' <summary>
    ''' Set to True once any fuel in the group has a survey in the totals period.
    ''' </summary>
    Public Property IsHFOSurveyed As Boolean
    Public Property IsLFOSurveyed As Boolean
    Public Property IsMGOSurveyed As Boolean
    ''' <summary>
    ''' Summed survey corrections per fuel group, divided by 1000 after summing.
    ''' </summary>
    Public Property HFOSurveyed As Double
    Public Property LFOSurveyed As Double
    Public Property MGOSurveyed As Double
    Public Property Remarks As String
    Public Property OffhireReason As String
    ''' <summary>
    ''' Text blocks appended per surveyed group; GenerateLogData adds to it and never clears it.
    ''' </summary>
    Public Property SurveysRemarks As String
    ''' <summary>
    ''' Accumulated problem messages, one per line separated by Chr(10); the constructors start it
    ''' empty, or copy it from the source event.
    ''' </summary>
    Public Property ErrorsList As String

    ''' <summary>
    ''' Supplies the IMO number, connection string, prefix and timetable status used by every
    ''' database call.
    ''' </summary>
    Public Vessel As clsVessel
    ''' <summary>
    ''' Ordered daily-report events for this row; the last entry sets type, voyage, title and end
    ''' item, and the first entry sets the begin item for the fuel totals.
    ''' </summary>
    Public LogDRIEvents As clsDRIEventList
    ''' <summary>
    ''' Item stamp of the daily report whose end time is taken as the previous event's time; it must
    ''' be set before GenerateLogData runs, otherwise an error line is logged.
    ''' </summary>
    Public DRItemBeforeItemStamp As String

    ''' <summary>
    ''' Detail items for the period; anchoring, distance, wind, consumptions and hire status are all
    ''' summed or read from this list.
    ''' </summary>
    Public EngineeringReportDetailItemList As cls_EngineeringReportDetailItemList

    ''' <summary>
    ''' Starts a blank record for a vessel, with all numbers at zero, the date set to today and the
    ''' times set to "00:00".
    ''' </summary>
    Public Sub New(ByVal nVessel As clsVessel)
        Vessel = nVessel
        Try
            ' Any failure in the conversion, including a missing vessel or a non-numeric IMO, is
            ' caught and leaves IMO at 0.
            IMO = CType(Vessel.VesselIMONo, Integer)
        Catch ex As Exception
            IMO = 0
        End Try
        DateEvent = Today
        TimeEvent = "00:00"
        DateEventPrevious = Today
        TimeEventPrevious = "00:00"
        TimeZonePrevious = 0
        VoyageFrom = ""
        VoyageTo = ""
        EventTitle = ""
        TimeSincePreviousReport = 0
        TimeAnchoring = 0
        Distance = 0
        LatitudeDegree = 0
        LatitudeMinutes = 0
        LatitudeNorthSouth = ""
        LongitudeDegree = 0
        LongitudeMinutes = 0
        LongitudeEastWest = ""
        WindForceBft = 0
        CargoMt = 0
        Passengers = 0
        MEConsumptionHFO = 0
        MEConsumptionLFO = 0
        MEConsumptionMGO = 0
        AEConsumptionHFO = 0
        AEConsumptionLFO = 0
        AEConsumptionMGO = 0
        BoilerConsumptionHFO = 0
        BoilerConsumptionLFO = 0
        BoilerConsumptionMGO = 0
        HFOROB = 0
        LFOROB = 0
        MGOROB = 0
        IsHFOSurveyed = False
        IsLFOSurveyed = False
        IsMGOSurveyed = False
        HFOSurveyed = 0
        LFOSurveyed = 0
        MGOSurveyed = 0
        Remarks = ""
        SurveysRemarks = ""
        OffhireReason = ""
        ErrorsList = ""
        ' Both lists start empty; LogDRIEvents must get at least one entry before GenerateLogData
        ' runs, because that method reads its last element right away.
        EngineeringReportDetailItemList = New cls_EngineeringReportDetailItemList
        LogDRIEvents = New clsDRIEventList
    End Sub
    ''' <summary>
    ''' Builds a new record from an existing one, for example to mark the start or end of an
    ''' off-hire period right after that event.
    ''' </summary>
    Public Sub New(ByVal nLogMRVEvent As clsLogMRVEvent,
                   ByVal nHireEvent As String)

        LogRecord = nLogMRVEvent.LogRecord
        LogType = nLogMRVEvent.LogType
        IsCompleted = nLogMRVEvent.IsCompleted
        ' The count is reset instead of copied, so the new record starts with the same -1 that the
        ' other constructor uses.
        EventsListCount = -1

        Vessel = nLogMRVEvent.Vessel
        ' The IMO is read again from the shared Vessel rather than copied, with the same fallback
        ' to 0.
        Try
            IMO = CType(Vessel.VesselIMONo, Integer)
        Catch ex As Exception
            IMO = 0
        End Try

        DateEvent = nLogMRVEvent.DateEvent
        TimeEvent = nLogMRVEvent.TimeEvent
        ' Both named hire events move the time one minute later; any other text keeps the source
        ' time. For example, 23:59 on the 5th becomes 00:00 on the 6th, because the date is taken
        ' again from the shifted value.
        Select Case nHireEvent
            Case "Beginofoffhire"
                ' GetDateTime joins the date and the "HH:mm"-style text into one Date so that
                ' AddMinutes can carry over into the next day.
                Dim ChartDateTime As Date = GetDateTime(DateEvent, TimeEvent)
                ChartDateTime = ChartDateTime.AddMinutes(1)
                DateEvent = ChartDateTime.Date
                ' ToShortTimeString follows the current culture, so the stored text may differ in
                ' form from the source's TimeEvent.
                TimeEvent = ChartDateTime.ToShortTimeString
            Case "Endofoffhire"
                Dim ChartDateTime As Date = GetDateTime(DateEvent, TimeEvent)
                ChartDateTime = ChartDateTime.AddMinutes(1)
                DateEvent = ChartDateTime.Date
                TimeEvent = ChartDateTime.ToShortTimeString
        End Select

        ' The previous-event time and time zone are kept as they were, so the new record measures
        ' from the same starting point as its source.
        DateEventPrevious = nLogMRVEvent.DateEventPrevious
        TimeEventPrevious = nLogMRVEvent.TimeEventPrevious
        TimeZonePrevious = nLogMRVEvent.TimeZonePrevious
        VoyageFrom = nLogMRVEvent.VoyageFrom
        VoyageTo = nLogMRVEvent.VoyageTo
        EventTitle = nLogMRVEvent.EventTitle
        ' Quantities tied to a leg (time, anchoring, distance, wind, consumptions, surveys) start
        ' at zero, while position, cargo, passengers, fuel on board and remarks carry over.
        TimeSincePreviousReport = 0
        TimeAnchoring = 0
        Distance = 0
        LatitudeDegree = nLogMRVEvent.LatitudeDegree
        LatitudeMinutes = nLogMRVEvent.LatitudeMinutes
        LatitudeNorthSouth = nLogMRVEvent.LatitudeNorthSouth
        LongitudeDegree = nLogMRVEvent.LongitudeDegree
        LongitudeMinutes = nLogMRVEvent.LongitudeMinutes
        LongitudeEastWest = nLogMRVEvent.LongitudeEastWest
        WindForceBft = 0
        CargoMt = nLogMRVEvent.CargoMt
        Passengers = nLogMRVEvent.Passengers
        MEConsumptionHFO = 0
        MEConsumptionLFO = 0
        MEConsumptionMGO = 0
        AEConsumptionHFO = 0
        AEConsumptionLFO = 0
        AEConsumptionMGO = 0
        BoilerConsumptionHFO = 0
        BoilerConsumptionLFO = 0
        BoilerConsumptionMGO = 0
        HFOROB = nLogMRVEvent.HFOROB
        LFOROB = nLogMRVEvent.LFOROB
        MGOROB = nLogMRVEvent.MGOROB
        IsHFOSurveyed = False
        IsLFOSurveyed = False
        IsMGOSurveyed = False
        HFOSurveyed = 0
        LFOSurveyed = 0
        MGOSurveyed = 0
        Remarks = nLogMRVEvent.Remarks
        SurveysRemarks = ""
        OffhireReason = ""
        ' Errors already found for the source event stay with the copy.
        ErrorsList = nLogMRVEvent.ErrorsList
        ' The detail list and event list fields point at whatever the source held, so
        ' GenerateLogData on the copy reads the same items.
        EngineeringReportDetailItemList = nLogMRVEvent.EngineeringReportDetailItemList
        LogDRIEvents = nLogMRVEvent.LogDRIEvents
    End Sub

    ''' <summary>
    ''' Fills every field of the record from LogDRIEvents, EngineeringReportDetailItemList and the
    ''' daily reports in the database. Each problem is appended to ErrorsList as one line ending in
    ''' Chr(10), and processing carries on. Anchoring, distance, consumptions and survey totals
    ''' are added onto the current field values, so running this twice on one instance counts them
    ''' twice. ROB is recomputed from the daily reports, replacing any value kept by the copy
    ''' constructor.
    ''' </summary>
    Public Sub GenerateLogData(ByVal MassReportedType As String)

        ' Needs LogDRIEvents to hold at least one entry; ElementAt(Count - 1) on an empty list
        ' throws before any error line can be logged.
        LogType = LogDRIEvents.ElementAt(LogDRIEvents.Count - 1).EventType
        ' The end item is loaded from the last event's stamp and the begin item from the first;
        ' with a single event both come from the same stamp.
        Dim DRItemEnd As New clsDRItem(True, LogDRIEvents.ElementAt(LogDRIEvents.Count - 1).DRIItemStamp, Vessel.DatabaseConnectionString)
        Dim DRItemBegin As New clsDRItem(False, LogDRIEvents.ElementAt(0).DRIItemStamp, Vessel.DatabaseConnectionString)

        'Date
        Dim nEventDateTime As Date
        ' The end time is only used when the end hour passes funValidateHour; otherwise
        ' nEventDateTime keeps the Date default and DateEvent and TimeEvent below take that value.
        If funValidateHour(DRItemEnd.HourEnd) = True Then
            nEventDateTime = GetDateTime(DRItemEnd.DateEnd, DRItemEnd.HourEnd, DRItemEnd.TimeZone)
        Else
            ' The message names the report as OwnerNumber-Count so the user can find it.
            ErrorsList = ErrorsList + "Daily Report " + DRItemEnd.OwnerNumber + "-" + DRItemEnd.Count.ToString + " - Hour end improper format" + Chr(10)
        End If

        ' GetDateTime received the time zone here, so the event date and time are whatever that
        ' call returns for the end item.
        DateEvent = nEventDateTime.Date
        TimeEvent = nEventDateTime.ToShortTimeString

        Dim DRItemBegin1 As clsDRItem
        Dim DRStart As Date
        ' The previous event's time comes from the end of the item named by DRItemBeforeItemStamp,
        ' not from the first entry of LogDRIEvents.
        If DRItemBeforeItemStamp <> "" Then
            DRItemBegin1 = New clsDRItem(DRItemBeforeItemStamp, Vessel.DatabaseConnectionString, False, False)
            If funValidateHour(DRItemBegin1.HourEnd) = True Then
                DRStart = GetDateTime(DRItemBegin1.DateEnd, DRItemBegin1.HourEnd, DRItemBegin1.TimeZone)
            Else
                ErrorsList = ErrorsList + "Daily Report " + DRItemBegin1.OwnerNumber + "-" + DRItemBegin1.Count.ToString + " - Hour begin improper format" + Chr(10)
            End If
        Else
            ' Without a stamp, DRStart keeps the Date default, and the previous date, the previous
            ' time and TimeSincePreviousReport are all derived from that default.
            ErrorsList = ErrorsList + "Event dated " + DateEvent.ToShortDateString + " - no DRItemItemStamp defined" + Chr(10)
        End If

        ' The previous date and time are set even when DRStart was never assigned.
        DateEventPrevious = DRStart.Date
        TimeEventPrevious = DRStart.ToShortTimeString

        'Voyage

        VoyageFrom = LogDRIEvents.ElementAt(LogDRIEvents.Count - 1).VoyageFrom
        ' A blank voyage field is logged but still stored, so the row is written with an empty
        ' column.
        If VoyageFrom = "" Then
            ErrorsList = ErrorsList + "Daily Report " + LogDRIEvents.ElementAt(LogDRIEvents.Count - 1).DRNumber + "-" + LogDRIEvents.ElementAt(LogDRIEvents.Count - 1).DRICount.ToString + " - voyage from - missing" + Chr(10)
        End If
        VoyageTo = LogDRIEvents.ElementAt(LogDRIEvents.Count - 1).VoyageTo
        If VoyageTo = "" Then
            ErrorsList = ErrorsList + "Daily Report " + LogDRIEvents.ElementAt(LogDRIEvents.Count - 1).DRNumber + "-" + LogDRIEvents.ElementAt(LogDRIEvents.Count - 1).DRICount.ToString + " - voyage to - missing" + Chr(10)
        End If
        ' EventDNV of the last event becomes the Event column, and "LatLonPoint" and "Departure"
        ' tested below are values of this field.
        EventTitle = LogDRIEvents.ElementAt(LogDRIEvents.Count - 1).EventDNV

        ' Difference of the two full date-times in hours; for example, a start at 18:00 on the 1st
        ' and an end at 12:00 on the 2nd give 18.
        Dim TimeDifference As TimeSpan = nEventDateTime - DRStart
        TimeSincePreviousReport = TimeDifference.TotalHours

        ' Equal start and end times, including both being left at the Date default, are logged as
        ' an error but the value 0 is still kept.
        If TimeSincePreviousReport = 0 Then
            ErrorsList = ErrorsList + "Event dated " + DateEvent.ToShortDateString + " - time between previous event can not be 0" + Chr(10)
        End If

        ' Only detail items whose DRItemType is "Anchor" add to TimeAnchoring.
        For i = 0 To EngineeringReportDetailItemList.Count - 1
            If EngineeringReportDetailItemList.Item(i).DRItemType = "Anchor" Then
                TimeAnchoring += EngineeringReportDetailItemList(i).TotalDuration
            End If
        Next i

        ' Distance adds every item's TotalDistance regardless of type.
        For i = 0 To EngineeringReportDetailItemList.Count - 1
            Distance += EngineeringReportDetailItemList(i).TotalDistance
        Next i

        ' Position is filled only when this event or one of the listed events is a LatLonPoint;
        ' otherwise the position fields keep their earlier values.
        Dim DRILog As Boolean = False
        If EventTitle = "LatLonPoint" Then
            DRILog = True
        Else
            For i = 0 To LogDRIEvents.Count - 1
                If LogDRIEvents.ElementAt(i).EventDNV = "LatLonPoint" Then
                    DRILog = True
                End If
            Next i
        End If

        If DRILog = True Then
            ' Walks backwards so that the latest LatLonPoint event supplies the position; Exit For
            ' stops after the first one found.
            For i = LogDRIEvents.Count - 1 To 0 Step -1
                If LogDRIEvents.ElementAt(i).EventDNV = "LatLonPoint" Then
                    ' Loads the whole daily report for that event to reach its header's FinalLat
                    ' and FinalLon text.
                    Dim DR1 = New clsDR(Vessel.VesselStatus.IsTimetableVessel, LogDRIEvents.ElementAt(i).DRNumber, Vessel.VesselPrefix, Vessel.DatabaseConnectionString)
                    ' funValidateTxtLatitude returns an empty string when the text passes, or a
                    ' message otherwise, which is appended after the report number.
                    If funValidateTxtLatitude(DR1.DRHeader.FinalLat) = "" Then
                        Try
                            ' Fixed positions: hemisphere letter at index 0, two degree digits at
                            ' index 2, four minute characters at index 6. For example, degrees
                            ' "45" and minutes "12.5" give LatitudeDegree 45 and LatitudeMinutes
                            ' 12.5, with the degree text converted implicitly to Integer.
                            LatitudeDegree = DR1.DRHeader.FinalLat.Substring(2, 2)
                            LatitudeMinutes = StrToSng(DR1.DRHeader.FinalLat.Substring(6, 4))
                            LatitudeNorthSouth = DR1.DRHeader.FinalLat.Substring(0, 1)
                        Catch ex As Exception
                            ErrorsList = ErrorsList + "Daily Report " +
                                LogDRIEvents.ElementAt(i).DRNumber + "-" +
                                CStr(LogDRIEvents.ElementAt(i).DRICount) + " - Latitude " +
                                DR1.DRHeader.FinalLat + " - not valid" + Chr(10)
                        End Try
                    Else
                        ' The validation message is called a second time to build the error text,
                        ' so it is computed twice for the same input.
                        ErrorsList = ErrorsList + "Daily Report " +
                            LogDRIEvents.ElementAt(i).DRNumber + "-" +
                            CStr(LogDRIEvents.ElementAt(i).DRICount) + " - Latitude " +
                            funValidateTxtLatitude(DR1.DRHeader.FinalLat) + Chr(10)
                    End If
                    ' Longitude uses the same pattern one column wider: three degree digits at
                    ' index 2 and four minute characters at index 7.
                    If funValidateTxtLongitude(DR1.DRHeader.FinalLon) = "" Then
                        Try
                            ' The degree text, for example "123", is converted implicitly to
                            ' Integer; if the conversion fails, the Catch logs the raw text as not
                            ' valid.
                            LongitudeDegree = DR1.DRHeader.FinalLon.Substring(2, 3)
                            LongitudeMinutes = StrToSng(DR1.DRHeader.FinalLon.Substring(7, 4))
                            LongitudeEastWest = DR1.DRHeader.FinalLon.Substring(0, 1)
                        Catch ex As Exception
                            ErrorsList = ErrorsList + "Daily Report " +
                                LogDRIEvents.ElementAt(i).DRNumber + "-" +
                                CStr(LogDRIEvents.ElementAt(i).DRICount) + " - Longitude " +
                                DR1.DRHeader.FinalLon + " - not valid" + Chr(10)
                        End Try
                    Else
                        ErrorsList = ErrorsList + "Daily Report " +
                            LogDRIEvents.ElementAt(i).DRNumber + "-" +
                            CStr(LogDRIEvents.ElementAt(i).DRICount) + " - Longitude " +
                            funValidateTxtLongitude(DR1.DRHeader.FinalLon) + Chr(10)
                    End If
                    ' Only the most recent LatLonPoint report is used, even if older ones also
                    ' carry a position.
                    Exit For
                End If
            Next i
        End If

        'Wind force
        Dim DistanceSum As Single = 0
        Dim TimeXDistanceSum As Single = 0
        ' Wind is only computed when the last event is of type "Sea"; otherwise WindForceBft keeps
        ' its current value.
        If LogDRIEvents.ElementAt(LogDRIEvents.Count - 1).EventType = "Sea" Then
            For i = 0 To EngineeringReportDetailItemList.Count - 1
                TimeXDistanceSum += EngineeringReportDetailItemList(i).WeatherWindForce * EngineeringReportDetailItemList(i).TotalDuration
                DistanceSum += EngineeringReportDetailItemList(i).TotalDuration
            Next i
            If DistanceSum <> 0 Then
                ' Example: force 4 for 10 hours and force 6 for 30 hours give (40 + 180) / 40 =
                ' 5.5, which becomes 6 when stored as Integer. A total duration of 0 skips the
                ' division and leaves the value unchanged.
                WindForceBft = TimeXDistanceSum / DistanceSum
            End If
        End If

        'Passengers, Cargo
        Select Case MassReportedType
            ' For a departure, the cargo figure comes from the end item itself; for any other
            ' event, it comes from the most recent earlier port report.
            Case "Cargo carried"
                If LogDRIEvents.ElementAt(LogDRIEvents.Count - 1).EventDNV = "Departure" Then
                    CargoMt = DRItemEnd.TotalCargoOnBoard
                Else
                    CargoMt = GetLastPortCargoOnBoard(DRItemEnd.ItemStamp, DRItemEnd.DateBegin, DRItemEnd.Count)
                End If
            Case "DWT carried"
                If LogDRIEvents.ElementAt(LogDRIEvents.Count - 1).EventDNV = "Departure" Then
                    CargoMt = DRItemEnd.DWTCarried
                Else
                    CargoMt = GetLastPortDWTCarried(DRItemEnd.ItemStamp, DRItemEnd.DateBegin, DRItemEnd.Count)
                End If
            Case Else
                ' An unknown mass type leaves CargoMt as it was and logs one error line.
                ErrorsList += "Mass Reported Type - not selected" + Chr(10)
        End Select


        ' For a departure, passengers are the sum of the "Passengers" and "Drivers" cargo
        ' operations on the end item; any other event takes the figure from the last port report.
        If LogDRIEvents.ElementAt(LogDRIEvents.Count - 1).EventDNV = "Departure" Then
            Passengers = 0
            Try
                ' Each lookup has its own Try, so a missing "Passengers" entry still lets
                ' "Drivers" be added, and both missing gives 0.
                Passengers += DRItemEnd.CargoLoadingOperation.CargosOperations("Passengers").Quantity
            Catch ex As Exception
            End Try
            Try
                Passengers += DRItemEnd.CargoLoadingOperation.CargosOperations("Drivers").Quantity
            Catch ex As Exception
            End Try
        Else
            Passengers = GetLastPortPassengersOnBoard(DRItemEnd.ItemStamp, DRItemEnd.DateBegin, DRItemEnd.Count)
        End If

        ' Consumption Fuels

        For i = 0 To EngineeringReportDetailItemList.Count - 1
            ' Fuels are grouped as follows: HSFO and LSFO in 180 and 380 grades plus the two 700
            ' grades count as HFO, the two 080 grades as LFO, and MDO, MDO c/b and MGO as MGO. The
            ' ME, AE and OT suffixes feed the main engine, auxiliary engine and boiler fields.
            MEConsumptionHFO += EngineeringReportDetailItemList(i).HSFO180_ME +
                EngineeringReportDetailItemList(i).HSFO380_ME +
                EngineeringReportDetailItemList(i).LSFO180_ME +
                EngineeringReportDetailItemList(i).LSFO380_ME +
                EngineeringReportDetailItemList(i).LS700_ME +
                EngineeringReportDetailItemList(i).LS05700_ME
            MEConsumptionLFO += EngineeringReportDetailItemList(i).LS080_ME +
                        EngineeringReportDetailItemList(i).LS05080_ME
            MEConsumptionMGO += EngineeringReportDetailItemList(i).MDO_ME +
                        EngineeringReportDetailItemList(i).MDOCB_ME +
                        EngineeringReportDetailItemList(i).MGO_ME
            AEConsumptionHFO += EngineeringReportDetailItemList(i).HSFO180_AE +
                EngineeringReportDetailItemList(i).HSFO380_AE +
                EngineeringReportDetailItemList(i).LSFO180_AE +
                EngineeringReportDetailItemList(i).LSFO380_AE +
                EngineeringReportDetailItemList(i).LS700_AE +
                EngineeringReportDetailItemList(i).LS05700_AE
            AEConsumptionLFO += EngineeringReportDetailItemList(i).LS080_AE +
                        EngineeringReportDetailItemList(i).LS05080_AE
            AEConsumptionMGO += EngineeringReportDetailItemList(i).MDO_AE +
                        EngineeringReportDetailItemList(i).MDOCB_AE +
                        EngineeringReportDetailItemList(i).MGO_AE
            BoilerConsumptionHFO += EngineeringReportDetailItemList(i).HSFO180_OT +
                EngineeringReportDetailItemList(i).HSFO380_OT +
                EngineeringReportDetailItemList(i).LSFO180_OT +
                EngineeringReportDetailItemList(i).LSFO380_OT +
                EngineeringReportDetailItemList(i).LS700_OT +
                EngineeringReportDetailItemList(i).LS05700_OT
            BoilerConsumptionLFO += EngineeringReportDetailItemList(i).LS080_OT +
                        EngineeringReportDetailItemList(i).LS05080_OT
            BoilerConsumptionMGO += EngineeringReportDetailItemList(i).MDO_OT +
                        EngineeringReportDetailItemList(i).MDOCB_OT +
                        EngineeringReportDetailItemList(i).MGO_OT
        Next
        ' Divides the whole field, including any value added on an earlier run, so 2500 plus 1500
        ' summed here becomes 4.000 in the row.
        MEConsumptionHFO = MEConsumptionHFO / 1000 'Tones
        MEConsumptionLFO = MEConsumptionLFO / 1000 'Tones
        MEConsumptionMGO = MEConsumptionMGO / 1000 'Tones
        AEConsumptionHFO = AEConsumptionHFO / 1000 'Tones
        AEConsumptionLFO = AEConsumptionLFO / 1000 'Tones
        AEConsumptionMGO = AEConsumptionMGO / 1000 'Tones
        BoilerConsumptionHFO = BoilerConsumptionHFO / 1000 'Tones
        BoilerConsumptionLFO = BoilerConsumptionLFO / 1000 'Tones
        BoilerConsumptionMGO = BoilerConsumptionMGO / 1000 'Tones


        ' The fuel totals span from the begin item's start to the end item's end; unlike the event
        ' times above, no time zone is applied here.
        Dim HourBeginLenght As Integer = DRItemBegin.HourBegin.Length
        Dim HourEndLenght As Integer = DRItemEnd.HourEnd.Length
        ' HourBegin must hold at least five characters in "HH:mm" form; for example "07:45" adds 7
        ' hours and 45 minutes to DateBegin, with both substrings converted implicitly to numbers.
        Dim nDateTimeBegin As Date = DRItemBegin.DateBegin.AddHours(DRItemBegin.HourBegin.Substring(0, 2)).AddMinutes(DRItemBegin.HourBegin.Substring(3, 2))
        Dim nDateTimeEnd As Date = DRItemEnd.DateEnd.AddHours(DRItemEnd.HourEnd.Substring(0, 2)).AddMinutes(DRItemEnd.HourEnd.Substring(3, 2))
        ' clsDRFuelsTotals receives that span and the connection string; its FuelsReports
        ' dictionary, keyed by fuel name, drives both loops below.
        Dim DRFuelsTotals As New clsDRFuelsTotals(nDateTimeBegin, nDateTimeEnd, Vessel.DatabaseConnectionString)

        ' Fuel on board is rebuilt from scratch, so the values copied by the second constructor
        ' are discarded.
        HFOROB = 0
        LFOROB = 0
        MGOROB = 0

        For i = 0 To DRFuelsTotals.FuelsReports.Count - 1
            Dim kvp As KeyValuePair(Of String, clsDRFuelTotal)
            kvp = DRFuelsTotals.FuelsReports.ElementAt(i)
            ' Each known fuel name adds its QuantityFinal to one group, using the same grouping as
            ' the consumptions; any other key is ignored.
            Select Case kvp.Key
                Case "HSFO 180"
                    HFOROB += DRFuelsTotals.FuelsReports("HSFO 180").QuantityFinal
                Case "HSFO 380"
                    HFOROB += DRFuelsTotals.FuelsReports("HSFO 380").QuantityFinal
                Case "LSFO 180"
                    HFOROB += DRFuelsTotals.FuelsReports("LSFO 180").QuantityFinal
                Case "LSFO 380"
                    HFOROB += DRFuelsTotals.FuelsReports("LSFO 380").QuantityFinal
                Case "01LS 700"
                    HFOROB += DRFuelsTotals.FuelsReports("01LS 700").QuantityFinal
                Case "05LS 700"
                    HFOROB += DRFuelsTotals.FuelsReports("05LS 700").QuantityFinal
                Case "01LS 080"
                    LFOROB += DRFuelsTotals.FuelsReports("01LS 080").QuantityFinal
                Case "05LS 080"
                    LFOROB += DRFuelsTotals.FuelsReports("05LS 080").QuantityFinal
                Case "MGO"
                    MGOROB += DRFuelsTotals.FuelsReports("MGO").QuantityFinal
                Case "MDO"
                    MGOROB += DRFuelsTotals.FuelsReports("MDO").QuantityFinal
                Case "MDO c/b"
                    MGOROB += DRFuelsTotals.FuelsReports("MDO c/b").QuantityFinal
            End Select
        Next

        ' Converted the same way as the consumptions, so remaining fuel and consumption share one
        ' unit in the row.
        HFOROB = HFOROB / 1000 'Tones
        LFOROB = LFOROB / 1000 'Tones
        MGOROB = MGOROB / 1000 'Tones

        ' A second pass over the same dictionary sums survey corrections for fuels flagged
        ' IsSurveyed and raises the group flag.
        For i = 0 To DRFuelsTotals.FuelsReports.Count - 1
            Dim kvp As KeyValuePair(Of String, clsDRFuelTotal)
            kvp = DRFuelsTotals.FuelsReports.ElementAt(i)
            Select Case kvp.Key
                Case "HSFO 180"
                    If DRFuelsTotals.FuelsReports("HSFO 180").IsSurveyed = True Then
                        IsHFOSurveyed = True
                        HFOSurveyed += DRFuelsTotals.FuelsReports("HSFO 180").QuantitySurveyCorrection
                    End If
                Case "HSFO 380"
                    If DRFuelsTotals.FuelsReports("HSFO 380").IsSurveyed = True Then
                        IsHFOSurveyed = True
                        HFOSurveyed += DRFuelsTotals.FuelsReports("HSFO 380").QuantitySurveyCorrection
                    End If
                Case "LSFO 180"
                    If DRFuelsTotals.FuelsReports("LSFO 180").IsSurveyed = True Then
                        IsHFOSurveyed = True
                        HFOSurveyed += DRFuelsTotals.FuelsReports("LSFO 180").QuantitySurveyCorrection
                    End If
                Case "LSFO 380"
                    If DRFuelsTotals.FuelsReports("LSFO 380").IsSurveyed = True Then
                        IsHFOSurveyed = True
                        HFOSurveyed += DRFuelsTotals.FuelsReports("LSFO 380").QuantitySurveyCorrection
                    End If
                Case "01LS 700"
                    If DRFuelsTotals.FuelsReports("01LS 700").IsSurveyed = True Then
                        IsHFOSurveyed = True
                        HFOSurveyed += DRFuelsTotals.FuelsReports("01LS 700").QuantitySurveyCorrection
                    End If
                Case "05LS 700"
                    If DRFuelsTotals.FuelsReports("05LS 700").IsSurveyed = True Then
                        IsHFOSurveyed = True
                        HFOSurveyed += DRFuelsTotals.FuelsReports("05LS 700").QuantitySurveyCorrection
                    End If
                Case "01LS 080"
                    If DRFuelsTotals.FuelsReports("01LS 080").IsSurveyed = True Then
                        IsLFOSurveyed = True
                        LFOSurveyed += DRFuelsTotals.FuelsReports("01LS 080").QuantitySurveyCorrection
                    End If
                Case "05LS 080"
                    If DRFuelsTotals.FuelsReports("05LS 080").IsSurveyed = True Then
                        IsLFOSurveyed = True
                        LFOSurveyed += DRFuelsTotals.FuelsReports("05LS 080").QuantitySurveyCorrection
                    End If
                Case "MGO"
                    If DRFuelsTotals.FuelsReports("MGO").IsSurveyed = True Then
                        IsMGOSurveyed = True
                        MGOSurveyed += DRFuelsTotals.FuelsReports("MGO").QuantitySurveyCorrection
                    End If
                Case "MDO"
                    If DRFuelsTotals.FuelsReports("MDO").IsSurveyed = True Then
                        IsMGOSurveyed = True
                        MGOSurveyed += DRFuelsTotals.FuelsReports("MDO").QuantitySurveyCorrection
                    End If
                Case "MDO c/b"
                    If DRFuelsTotals.FuelsReports("MDO c/b").IsSurveyed = True Then
                        IsMGOSurveyed = True
                        MGOSurveyed += DRFuelsTotals.FuelsReports("MDO c/b").QuantitySurveyCorrection
                    End If
            End Select
        Next

        ' Divided by 1000 once all corrections have been summed.
        HFOSurveyed = HFOSurveyed / 1000 'Tones
        LFOSurveyed = LFOSurveyed / 1000 'Tones
        MGOSurveyed = MGOSurveyed / 1000 'Tones

        ' One block is appended per surveyed group, dated with the totals period's DateFinal and
        ' showing the divided quantity.
        If IsHFOSurveyed = True Then
            SurveysRemarks += vbCrLf + "Surveyed HFO" + vbCrLf + "Date: " + DRFuelsTotals.DateFinal.ToShortDateString + vbCrLf + "Quantity[kg]: " + HFOSurveyed.ToString + vbCrLf
        End If

        If IsLFOSurveyed = True Then
            SurveysRemarks += vbCrLf + "Surveyed LFO" + vbCrLf + "Date: " + DRFuelsTotals.DateFinal.ToShortDateString + vbCrLf + "Quantity[kg]: " + LFOSurveyed.ToString + vbCrLf
        End If

        If IsMGOSurveyed = True Then
            SurveysRemarks += vbCrLf + "Surveyed MGO" + vbCrLf + "Date: " + DRFuelsTotals.DateFinal.ToShortDateString + vbCrLf + "Quantity[kg]: " + MGOSurveyed.ToString + vbCrLf
        End If

        'remarks
        Dim CommercialVoyage As Boolean = True
        For i = 0 To EngineeringReportDetailItemList.Count - 1
            ' Both comparisons must fail before the flag is cleared, so any other status,
            ' including an empty one, marks the voyage as noncommercial.
            If EngineeringReportDetailItemList.Item(i).HireStatus <> "On hire" And
                EngineeringReportDetailItemList.Item(i).HireStatus <> "On hire T/C out" Then
                CommercialVoyage = False
            End If
            ' OffhireReason is overwritten for each item, so the status of the last item decides
            ' it, and an on-hire last item clears it to "".
            Select Case EngineeringReportDetailItemList.Item(i).HireStatus
                Case "Off hire"
                    OffhireReason = "Emergency"
                Case "Off hire T/C out"
                    OffhireReason = "Emergency"
                Case "Off hire Shipyard"
                    OffhireReason = "DryDocking"
                Case Else
                    OffhireReason = ""
            End Select
        Next
        ' Remarks is replaced here rather than appended, so text copied from a source event does
        ' not survive GenerateLogData.
        Select Case CommercialVoyage
            Case True
                Remarks = "Commercial voyage"
            Case False
                Remarks = "Noncommercial voyage"
        End Select
    End Sub

    ''' <summary>
    ''' Returns passengers plus drivers from the most recent earlier port report within 60 days, or
    ''' 0 when none is found or the connection string is empty.
    ''' </summary>
    Public Function GetLastPortPassengersOnBoard(ByVal nDRItemStamp As String,
                                                 ByVal nDRItemDateBegin As Date,
                                                 ByVal nDRICount As Integer) As Integer

        Dim _PortDRItemStamp As String = ""
        Dim _Passengers As Integer = 0

        If Vessel.DatabaseConnectionString <> "" Then
            Dim strSQLconnection As String = Vessel.DatabaseConnectionString
            Dim sqlConn As New SqlConnection(strSQLconnection)
            ' Lists port items that are not deleted, excluding the current item, newest owner
            ' number first and then highest Count, so the first acceptable row is the latest
            ' earlier port report.
            Dim sqlSELECT As String = "SELECT ItemStamp, DateBegin, Count FROM DRItems WHERE DateBegin BETWEEN @DateFrom AND @DateTo AND Type='Port' AND ItemStamp<>@DRItemStamp AND IsDeleted<>'True' ORDER BY OwnerNumber DESC, Count DESC"
            Dim sqlCommand As New SqlCommand(sqlSELECT, sqlConn)
            ' The search window runs from 60 days before the item's DateBegin up to that date
            ' itself.
            Dim DateFrom As Date = nDRItemDateBegin.AddDays(-60)
            Dim DateTo As Date = nDRItemDateBegin
            sqlCommand.Parameters.AddWithValue("@DateFrom", DateFrom)
            sqlCommand.Parameters.AddWithValue("@DateTo", DateTo)
            ' The value to get the last record. After that the value is selected, search ended 
            sqlCommand.Parameters.AddWithValue("@DRItemStamp", nDRItemStamp)
            Try
                sqlConn.Open()
                Dim sqlDataReaderItemStamp As SqlDataReader
                sqlDataReaderItemStamp = sqlCommand.ExecuteReader()
                ' At most 21 rows are read, and skipped rows count toward that limit; when Read
                ' returns False the result is set to "" and the loop runs on harmlessly.
                For i = 0 To 20
                    If sqlDataReaderItemStamp.Read = True Then
                        ' Rows without a stamp are skipped.
                        If sqlDataReaderItemStamp("ItemStamp") Is DBNull.Value Then Continue For
                        ' On the same DateBegin, only rows with a lower Count are taken, which
                        ' keeps later or equal reports from that day out of the result. A row from
                        ' a different date is taken as soon as it is reached.
                        If CDate(sqlDataReaderItemStamp("DateBegin")) = nDRItemDateBegin Then
                            If CInt(sqlDataReaderItemStamp("Count")) >= nDRICount Then
                                Continue For
                            Else
                                _PortDRItemStamp = sqlDataReaderItemStamp("ItemStamp").ToString
                                Exit For
                            End If
                        Else
                            _PortDRItemStamp = sqlDataReaderItemStamp("ItemStamp").ToString
                            Exit For
                        End If
                    Else
                        _PortDRItemStamp = ""
                    End If
                Next
                sqlDataReaderItemStamp.Close()
                sqlConn.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "clsLogMRVEvent GetLastPortPassengersOnBoard",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Close runs in Finally so the connection is released even after an error; closing
                ' an already closed SqlConnection does nothing.
                sqlConn.Close()
            End Try
            ' The port item is loaded even when the stamp is "", and the two Try blocks below
            ' leave 0 if its cargo operations lack the entries.
            Dim LastPortVoyage As New clsDRItem(_PortDRItemStamp, Vessel.DatabaseConnectionString, False, False)
            Try
                _Passengers += LastPortVoyage.CargoLoadingOperation.CargosOperations("Passengers").Quantity
            Catch ex As Exception
            End Try
            Try
                _Passengers += LastPortVoyage.CargoLoadingOperation.CargosOperations("Drivers").Quantity
            Catch ex As Exception
            End Try
        End If

        Return _Passengers
    End Function
    ''' <summary>
    ''' Same search as the passenger lookup, but returns the port report's DRI_TotalCargoOnBoard, or
    ''' 0.
    ''' </summary>
    Public Function GetLastPortCargoOnBoard(ByVal nDRItemStamp As String,
                                            ByVal nDRItemDateBegin As Date,
                                            ByVal nDRICount As Integer) As Double

        Dim _CargoMt As Double = 0

        If Vessel.DatabaseConnectionString <> "" Then
            Dim strSQLconnection As String = Vessel.DatabaseConnectionString
            Dim sqlConn As New SqlConnection(strSQLconnection)
            ' Selects the cargo column directly, so no second item load is needed.
            Dim sqlSELECT As String = "SELECT DRI_TotalCargoOnBoard, DateBegin, Count FROM DRItems WHERE DateBegin BETWEEN @DateFrom AND @DateTo AND Type='Port' AND ItemStamp<>@DRItemStamp AND IsDeleted<>'True' ORDER BY OwnerNumber DESC, Count DESC"
            Dim sqlCommand As New SqlCommand(sqlSELECT, sqlConn)
            Dim DateFrom As Date = nDRItemDateBegin.AddDays(-60)
            Dim DateTo As Date = nDRItemDateBegin
            sqlCommand.Parameters.AddWithValue("@DateFrom", DateFrom)
            sqlCommand.Parameters.AddWithValue("@DateTo", DateTo)
            ' The value to get the last record. After that the value is selected, search ended 
            sqlCommand.Parameters.AddWithValue("@DRItemStamp", nDRItemStamp)
            Try
                sqlConn.Open()
                Dim sqlDataReaderItemStamp As SqlDataReader
                sqlDataReaderItemStamp = sqlCommand.ExecuteReader()
                For i = 0 To 20
                    If sqlDataReaderItemStamp.Read = True Then
                        ' Rows with a null cargo value are skipped, so the result comes from the
                        ' latest earlier port report that has one.
                        If sqlDataReaderItemStamp("DRI_TotalCargoOnBoard") Is DBNull.Value Then Continue For
                        If CDate(sqlDataReaderItemStamp("DateBegin")) = nDRItemDateBegin Then
                            If CInt(sqlDataReaderItemStamp("Count")) >= nDRICount Then
                                Continue For
                            Else
                                _CargoMt = CDbl(sqlDataReaderItemStamp("DRI_TotalCargoOnBoard"))
                                Exit For
                            End If
                        Else
                            _CargoMt = CDbl(sqlDataReaderItemStamp("DRI_TotalCargoOnBoard"))
                            Exit For
                        End If
                    Else
                        _CargoMt = 0
                    End If
                Next
                sqlDataReaderItemStamp.Close()
                sqlConn.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "clsLogMRVEvent GetLastPortCargoOnBoard",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                sqlConn.Close()
            End Try
        End If
        Return _CargoMt
    End Function

    ''' <summary>
    ''' Same search again, returning DRI_DWTCarried from the latest earlier port report, or 0.
    ''' </summary>
    Public Function GetLastPortDWTCarried(ByVal nDRItemStamp As String,
                                            ByVal nDRItemDateBegin As Date,
                                            ByVal nDRICount As Integer) As Double

        Dim _DWT As Double = 0

        If Vessel.DatabaseConnectionString <> "" Then
            Dim strSQLconnection As String = Vessel.DatabaseConnectionString
            Dim sqlConn As New SqlConnection(strSQLconnection)
            Dim sqlSELECT As String = "SELECT DRI_DWTCarried, DateBegin, Count FROM DRItems WHERE DateBegin BETWEEN @DateFrom AND @DateTo AND Type='Port' AND ItemStamp<>@DRItemStamp AND IsDeleted<>'True' ORDER BY OwnerNumber DESC, Count DESC"
            Dim sqlCommand As New SqlCommand(sqlSELECT, sqlConn)
            Dim DateFrom As Date = nDRItemDateBegin.AddDays(-60)
            Dim DateTo As Date = nDRItemDateBegin
            sqlCommand.Parameters.AddWithValue("@DateFrom", DateFrom)
            sqlCommand.Parameters.AddWithValue("@DateTo", DateTo)
            ' The value to get the last record. After that the value is selected, search ended 
            sqlCommand.Parameters.AddWithValue("@DRItemStamp", nDRItemStamp)
            Try
                sqlConn.Open()
                Dim sqlDataReaderItemStamp As SqlDataReader
                sqlDataReaderItemStamp = sqlCommand.ExecuteReader()
                For i = 0 To 20
                    If sqlDataReaderItemStamp.Read = True Then
                        ' Rows with a null DWT value are skipped, and each skip uses one of the 21
                        ' reads.
                        If sqlDataReaderItemStamp("DRI_DWTCarried") Is DBNull.Value Then Continue For
                        If CDate(sqlDataReaderItemStamp("DateBegin")) = nDRItemDateBegin Then
                            If CInt(sqlDataReaderItemStamp("Count")) >= nDRICount Then
                                Continue For
                            Else
                                _DWT = CDbl(sqlDataReaderItemStamp("DRI_DWTCarried"))
                                Exit For
                            End If
                        Else
                            _DWT = CDbl(sqlDataReaderItemStamp("DRI_DWTCarried"))
                            Exit For
                        End If
                    Else
                        _DWT = 0
                    End If
                Next
                sqlDataReaderItemStamp.Close()
                sqlConn.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "clsLogMRVEvent GetLastPortDWTCarried",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                sqlConn.Close()
            End Try
        End If
        Return _DWT
    End Function

    ''' <summary>
    ''' Returns the DRI_PortPrefix of the latest port report within 60 days before the given item,
    ''' or "" if none; the local variable holds the prefix, not a stamp.
    ''' </summary>
    Public Function GetLastPortCode(ByVal nDRItemStamp As String,
                                    ByVal nDRItemDateBegin As Date,
                                    ByVal nDRIHourFrom As String) As String

        Dim _PortDRItemStamp As String = ""

        If Vessel.DatabaseConnectionString <> "" Then
            Dim strSQLconnection As String = Vessel.DatabaseConnectionString
            Dim sqlConn As New SqlConnection(strSQLconnection)
            ' Sorted by HourBegin instead of Count, and the same-day filter below compares hours
            ' instead of counts.
            Dim sqlSELECT As String = "SELECT DRI_PortPrefix, DateBegin, HourBegin, Count FROM DRItems WHERE DateBegin BETWEEN @DateFrom AND @DateTo AND Type='Port' AND ItemStamp<>@DRItemStamp AND IsDeleted<>'True' ORDER BY OwnerNumber DESC, HourBegin DESC"
            Dim sqlCommand As New SqlCommand(sqlSELECT, sqlConn)
            Dim DateFrom As Date = nDRItemDateBegin.AddDays(-60)
            Dim DateTo As Date = nDRItemDateBegin
            sqlCommand.Parameters.AddWithValue("@DateFrom", DateFrom)
            sqlCommand.Parameters.AddWithValue("@DateTo", DateTo)
            ' The value to get the last record. After that the value is selected, search ended 
            sqlCommand.Parameters.AddWithValue("@DRItemStamp", nDRItemStamp)
            Try
                sqlConn.Open()
                Dim sqlDataReaderItemStamp As SqlDataReader
                sqlDataReaderItemStamp = sqlCommand.ExecuteReader()
                For i = 0 To 20
                    If sqlDataReaderItemStamp.Read = True Then
                        If sqlDataReaderItemStamp("DRI_PortPrefix") Is DBNull.Value Then Continue For
                        If CDate(sqlDataReaderItemStamp("DateBegin")) = nDRItemDateBegin Then
                            ' Compares hours as text, which orders correctly only for zero-padded
                            ' "HH:mm" values: "09:30" sorts before "10:00", but "9:30" would not.
                            If sqlDataReaderItemStamp("HourBegin").ToString >= nDRIHourFrom Then
                                Continue For
                            Else
                                _PortDRItemStamp = sqlDataReaderItemStamp("DRI_PortPrefix").ToString
                                Exit For
                            End If
                        Else
                            _PortDRItemStamp = sqlDataReaderItemStamp("DRI_PortPrefix").ToString
                            Exit For
                        End If
                    Else
                        _PortDRItemStamp = ""
                    End If
                Next
                sqlDataReaderItemStamp.Close()
                sqlConn.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "clsLogMRVEvent GetLastPortCode",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                sqlConn.Close()
            End Try
        End If
        Return _PortDRItemStamp

    End Function
    ''' <summary>
    ''' Mirror of GetLastPortCode looking forward: returns the prefix of the first port report
    ''' within 60 days after the given date, or "".
    ''' </summary>
    Public Function GetNextPortCode(ByVal nDRItemStamp As String,
                                    ByVal nDRItemDateBegin As Date,
                                    ByVal nDRIHourFrom As String) As String

        Dim _PortDRItemStamp As String = ""

        If Vessel.DatabaseConnectionString <> "" Then
            Dim strSQLconnection As String = Vessel.DatabaseConnectionString
            Dim sqlConn As New SqlConnection(strSQLconnection)
            ' Ascending order makes the first acceptable row the earliest port report after the
            ' item.
            Dim sqlSELECT As String = "SELECT DRI_PortPrefix, DateBegin, HourBegin, Count FROM DRItems WHERE DateBegin BETWEEN @DateFrom AND @DateTo  AND Type='Port' AND ItemStamp<>@DRItemStamp AND IsDeleted<>'True' ORDER BY OwnerNumber ASC, HourBegin ASC"
            Dim sqlCommand As New SqlCommand(sqlSELECT, sqlConn)
            ' The window starts on the item's own date and ends 60 days later.
            Dim DateFrom As Date = nDRItemDateBegin
            Dim DateTo As Date = nDRItemDateBegin.AddDays(60)
            sqlCommand.Parameters.AddWithValue("@DateFrom", DateFrom)
            sqlCommand.Parameters.AddWithValue("@DateTo", DateTo)
            ' The value to get the last record. After that the value is selected, search ended 
            sqlCommand.Parameters.AddWithValue("@DRItemStamp", nDRItemStamp)
            Try
                sqlConn.Open()
                Dim sqlDataReaderItemStamp As SqlDataReader
                sqlDataReaderItemStamp = sqlCommand.ExecuteReader()
                For i = 0 To 20
                    If sqlDataReaderItemStamp.Read = True Then
                        If sqlDataReaderItemStamp("DRI_PortPrefix") Is DBNull.Value Then Continue For
                        If CDate(sqlDataReaderItemStamp("DateBegin")) = nDRItemDateBegin Then
                            ' On the same date, rows at or before the given hour are skipped, so
                            ' only a later port call that day qualifies.
                            If sqlDataReaderItemStamp("HourBegin").ToString <= nDRIHourFrom Then
                                Continue For
                            Else
                                _PortDRItemStamp = sqlDataReaderItemStamp("DRI_PortPrefix").ToString
                                Exit For
                            End If
                        Else
                            _PortDRItemStamp = sqlDataReaderItemStamp("DRI_PortPrefix").ToString
                            Exit For
                        End If
                    Else
                        _PortDRItemStamp = ""
                    End If
                Next
                sqlDataReaderItemStamp.Close()
                sqlConn.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "clsLogMRVEvent GetNextPortCode",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                sqlConn.Close()
            End Try
        End If
        Return _PortDRItemStamp
    End Function

    ''' <summary>
    ''' Returns True only for a five-character time that CDate can parse, for example "08:30";
    ''' "8:30" fails on length, and "25:00" fails in CDate.
    ''' </summary>
    Private Function funValidateHour(ByVal nHour As String) As Boolean
        ' The literal of two blanks and a colon is rejected before any parsing.
        If nHour = "  :" Then
            Return False
        End If

        If nHour.Length = 5 Then
            Try
                Dim TestHour As Date = CDate(nHour)
                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Checks an 11-character latitude laid out as hemisphere letter, blank, two degree digits, one
    ''' character, blank, then minutes. It returns "" when valid, otherwise the message of the last
    ''' check that failed.
    ''' </summary>
    Private Function funValidateTxtLatitude(ByVal nLatitude As String) As String
        Dim TxtLatitudeValue As String = ""

        ' Blanks are allowed only at index 1 and index 5; the input must be at least 11
        ' characters, since Substring here sits outside the Try.
        For i = 0 To 10
            Select Case nLatitude.Substring(i, 1).ToString
                Case " "
                    If i <> 1 And i <> 5 Then
                        TxtLatitudeValue = "Empty position not alowed !"
                    End If
            End Select
        Next i

        ' Only "N" or "S" is accepted as the first character.
        If nLatitude.Substring(0, 1).ToString <> "N" And nLatitude.Substring(0, 1).ToString <> "S" Then
            TxtLatitudeValue = "N or S required !"
        End If

        ' Any conversion failure replaces an earlier message with the general format error that
        ' includes the raw text.
        Try
            If CInt(nLatitude.Substring(2, 2)) > 89 Then
                TxtLatitudeValue = "Latitude above 89 deg !"
            End If
            ' Only the two whole-minute digits are range-checked; the decimal part after them is
            ' not.
            If CInt(nLatitude.Substring(6, 2)) > 59 Then
                TxtLatitudeValue = "Latitude above 59 minutes !"
            End If
        Catch ex As Exception
            TxtLatitudeValue = "Latitude format error: " + nLatitude
        End Try

        Return TxtLatitudeValue
    End Function

    ''' <summary>
    ''' Same checks for a 12-character longitude: blanks allowed only at index 1 and index 6, "E" or
    ''' "W" first, and three degree digits.
    ''' </summary>
    Private Function funValidateTxtLongitude(ByVal nLongitude As String) As String
        Dim TxtLongitudeValue As String = ""

        For i = 0 To 11
            Select Case nLongitude.Substring(i, 1).ToString
                Case " "
                    If i <> 1 And i <> 6 Then
                        TxtLongitudeValue = "Empty position not alowed !"
                    End If
            End Select
        Next i
        If nLongitude.Substring(0, 1).ToString <> "E" And nLongitude.Substring(0, 1).ToString <> "W" Then
            TxtLongitudeValue = "E or W required !"
        End If
        Try
            ' Degrees above 180 are refused, and exactly 180 is allowed only when the minutes
            ' convert to 0, so "180" with "00.0" passes while "180" with "00.5" fails.
            If CInt(nLongitude.Substring(2, 3)) > 180 Then
                TxtLongitudeValue = "Longitude above 180 deg !"
            End If
            If CInt(nLongitude.Substring(2, 3)) = 180 Then
                If CSng(nLongitude.Substring(7, 4)) <> 0 Then
                    TxtLongitudeValue = "Longitude above 180 deg !"
                End If
            End If
            ' Whole minutes above 59 are refused; as in the latitude check, a later failing check
            ' overwrites an earlier message.
            If CInt(nLongitude.Substring(7, 2)) > 59 Then
                TxtLongitudeValue = "Longitude above 59 minutes !"
            End If
        Catch ex As Exception
            TxtLongitudeValue = "Longitude format error: " + nLongitude
        End Try
        Return TxtLongitudeValue
    End Function

    ''' <summary>
    ''' Joins the current property values into LogRecord; it computes nothing itself, so
    ''' GenerateLogData should run first for the row to reflect the daily reports.
    ''' </summary>
    Public Sub GenerateLogEntry()

        ' Writes 32 values in LogRecordMatrix order. Number text has commas replaced by dots, so
        ' 12,5 under a comma-decimal culture becomes 12.5; "F3" gives 4 as "4.000", and "00.00"
        ' gives 5.3 as "05.30". Text fields and the date are written unquoted, so they must
        ' contain no comma to keep the columns aligned.
        LogRecord = IMO.ToString + "," +
            DateEvent.ToShortDateString + "," +
            TimeEvent + "," +
            VoyageFrom + "," +
            VoyageTo + "," +
            EventTitle + "," +
            TimeSincePreviousReport.ToString.Replace(",", ".") + "," +
            TimeAnchoring.ToString.Replace(",", ".") + "," +
            Distance.ToString.Replace(",", ".") + "," +
            LatitudeDegree.ToString + "," +
            LatitudeMinutes.ToString("00.00").Replace(",", ".") + "," +
            LatitudeNorthSouth + "," +
            LongitudeDegree.ToString + "," +
            LongitudeMinutes.ToString("00.00").Replace(",", ".") + "," +
            LongitudeEastWest + "," +
            WindForceBft.ToString + "," +
            CargoMt.ToString("F3").Replace(",", ".") + "," +
            Passengers.ToString + "," +
            MEConsumptionHFO.ToString("F3").Replace(",", ".") + "," +
            MEConsumptionLFO.ToString("F3").Replace(",", ".") + "," +
            MEConsumptionMGO.ToString("F3").Replace(",", ".") + "," +
            AEConsumptionHFO.ToString("F3").Replace(",", ".") + "," +
            AEConsumptionLFO.ToString("F3").Replace(",", ".") + "," +
            AEConsumptionMGO.ToString("F3").Replace(",", ".") + "," +
            BoilerConsumptionHFO.ToString("F3").Replace(",", ".") + "," +
            BoilerConsumptionLFO.ToString("F3").Replace(",", ".") + "," +
            BoilerConsumptionMGO.ToString("F3").Replace(",", ".") + "," +
            HFOROB.ToString("F3").Replace(",", ".") + "," +
            LFOROB.ToString("F3").Replace(",", ".") + "," +
            MGOROB.ToString("F3").Replace(",", ".") + "," +
            Remarks + "," +
            OffhireReason

    End Sub

End Class
