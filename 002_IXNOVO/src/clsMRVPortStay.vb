' Builds an emissions summary for one port stay from an ordered list of engineering report detail
' items. The first item is treated as the arrival report and the last as the departure report.
' GetData loads both reports and resolves the port and next-port names. It then computes
' UTC-shifted arrival and departure times and the hours in port, sums fuel use in three fuel
' groups, and turns those sums into CO2 using conversion factors. When asked, it also fills
' MRVLogEventUnberthed and writes a departure log entry. The list and the constructor's vessel
' must be set before GetData runs; clsMRVPortStayList is a bindable collection of these stays.
Imports System.ComponentModel
Imports DevExpress.XtraEditors

Public Class clsMRVPortStay
    Implements IDisposable

    ''' <summary>
    ''' Set only by the constructor; GetData reads connection strings, IMO number and status from
    ''' it, so it must not be Nothing.
    ''' </summary>
    Private Vessel As clsVessel
    ''' <summary>
    ''' Overwritten by GetData with the DRItemDate of the first item; DateFinal gets the last item's
    ''' date.
    ''' </summary>
    Public Property DateInitial As Date = Today
    Public Property DateFinal As Date = Today
    Public Property EventCount As Integer = 0
    Public Property PortName As String = ""
    Public Property PortCode As String = ""
    Public Property PortNextName As String = ""
    Public Property PortNextCode As String = ""
    Public Property PortIsEUPort As Boolean = False

    Public Property ArrivalDate As Date = Today
    ''' <summary>
    ''' Holds the short time string of the arrival time after the timezone shift in funGetDateTime,
    ''' so its format follows the current culture.
    ''' </summary>
    Public Property ArrivalTimeUTC As String = "00:00"
    Public Property DepartureDate As Date = Today
    Public Property DepartureTimeUTC As String = "00:00"
    ''' <summary>
    ''' Departure minus arrival, both already shifted to UTC, in hours.
    ''' </summary>
    Public Property HoursAtPort As Single = 0

    Public Property HFOConsumed As Double = 0
    Public Property LFOConsumed As Double = 0
    Public Property MGOConsumed As Double = 0
    ''' <summary>
    ''' Each group's factor comes from a single grade in the arrival report's fuels matrix, and that
    ''' factor is applied to the whole group's consumption.
    ''' </summary>
    Public Property HFOCF As Single = 0
    Public Property LFOCF As Single = 0
    Public Property MGOCF As Single = 0
    Public Property HFOCO2Emited As Double = 0
    Public Property LFOCO2Emited As Double = 0
    Public Property MGOCO2Emited As Double = 0
    Public Property CO2Emited As Double = 0

    ''' <summary>
    ''' GetData reads index 0 and index Count - 1, so it needs at least one item; with a single
    ''' item, arrival and departure come from the same report.
    ''' </summary>
    Public EngineeringReportDetailItemsList As cls_EngineeringReportDetailItemList = New cls_EngineeringReportDetailItemList()

    Public DRItemPortArrivalData As clsDRItem = New clsDRItem()
    Public DRItemPortDepartureData As clsDRItem = New clsDRItem()
    ''' <summary>
    ''' Its totals are built with += and are not reset in this class, so they add onto whatever
    ''' values the event already holds when GetData runs.
    ''' </summary>
    Public MRVLogEventUnberthed As clsMRVLogEvent = New clsMRVLogEvent()

    Private disposedValue As Boolean

    ''' <summary>
    ''' Releases nothing; it only sets the flag.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Sub New(nVessel As clsVessel)
        Vessel = nVessel
    End Sub

    Public Sub GetDataLog()
    End Sub

    ''' <summary>
    ''' Fills the port summary properties from EngineeringReportDetailItemsList and, if
    ''' GenerateLogEntry is True, builds and writes the departure log event. Errors in the summary
    ''' part are not caught here; only the log part is wrapped.
    ''' </summary>
    Public Sub GetData(GenerateLogEntry As Boolean)
        ' One port object serves two lookups: by code for the arrival port, then by name for the
        ' next port, so each result is copied out before the next load replaces it.
        Dim objPort As New clsPort(Vessel.VesselsConnectionString)
        _DateInitial = EngineeringReportDetailItemsList(0).DRItemDate
        _DateFinal = EngineeringReportDetailItemsList(EngineeringReportDetailItemsList.Count - 1).DRItemDate

        DRItemPortArrivalData = New clsDRItem(EngineeringReportDetailItemsList(0).ItemStamp, Vessel.DatabaseConnectionString, False, False)
        DRItemPortDepartureData = New clsDRItem(EngineeringReportDetailItemsList(EngineeringReportDetailItemsList.Count - 1).ItemStamp, Vessel.DatabaseConnectionString, False, False)

        objPort.LoadByCode(DRItemPortArrivalData.PortCode)
        _PortName = objPort.PortNameCommon
        _PortCode = objPort.PrefixCommon
        ' EU status is evaluated for the arrival report's begin date, not the departure date.
        _PortIsEUPort = objPort.GetIsEUPort(DRItemPortArrivalData.DateBegin)
        objPort.LoadByName(DRItemPortDepartureData.NextPortName)
        _PortNextName = objPort.PortNameCommon
        _PortNextCode = objPort.PrefixCommon

        ' Arrival uses the arrival report's DateBegin plus its berthed hour; departure below uses
        ' the departure report's DateEnd plus its unberthed hour.
        Dim ArrivalDateTimeLocal As DateTime = funGetDateTime(DRItemPortArrivalData.DateBegin, DRItemPortArrivalData.HourBerthed, DRItemPortArrivalData.TimeZone)
        _ArrivalDate = ArrivalDateTimeLocal.Date
        _ArrivalTimeUTC = ArrivalDateTimeLocal.ToShortTimeString()

        Dim DepartureDateTimeLocal As DateTime = funGetDateTime(DRItemPortDepartureData.DateEnd, DRItemPortDepartureData.HourUnberthed, DRItemPortDepartureData.TimeZone)
        _DepartureDate = DepartureDateTimeLocal.Date
        _DepartureTimeUTC = DepartureDateTimeLocal.ToShortTimeString()

        ' Example: arrival 10:00 with timezone +2 becomes 08:00; departure the next day at 06:00
        ' with +2 becomes 04:00; HoursAtPort is 20.
        Dim TS As TimeSpan = DepartureDateTimeLocal - ArrivalDateTimeLocal
        _HoursAtPort = CSng(TS.TotalHours)

        '00) Initialize counters
        _HFOConsumed = 0
        ' Resetting the totals before the loop keeps a second GetData call from adding onto the
        ' first call's sums.
        _LFOConsumed = 0
        _MGOConsumed = 0
        _HFOCF = 0
        _LFOCF = 0
        _MGOCF = 0
        _HFOCO2Emited = 0
        _LFOCO2Emited = 0
        _MGOCO2Emited = 0
        _CO2Emited = 0

        ' HFO groups six high and low sulphur grades, LFO two grades and MGO three distillates,
        ' summed over every item in the stay.
        For CounterItem As Integer = 0 To EngineeringReportDetailItemsList.Count - 1
            With EngineeringReportDetailItemsList(CounterItem)
                _HFOConsumed += (.HSFO180 + .HSFO380 + .LSFO180 + .LSFO380 + .LS700 + .LS05700)
                _LFOConsumed += (.LS080 + .LS05080)
                _MGOConsumed += (.MDO + .MDOCB + .MGO)
            End With
        Next

        _HFOConsumed = _HFOConsumed
        _LFOConsumed = _LFOConsumed
        _MGOConsumed = _MGOConsumed

        ' The fuels collection is indexed by these exact name keys.
        _HFOCF = DRItemPortArrivalData.FuelsMatrix.FuelsCollection("HSFO 380").CF
        _LFOCF = DRItemPortArrivalData.FuelsMatrix.FuelsCollection("01LS 080").CF
        _MGOCF = DRItemPortArrivalData.FuelsMatrix.FuelsCollection("MGO").CF

        ' Example: 10 of HFO with a factor of 3.0 gives 30; CO2Emited is the sum of the three
        ' groups.
        _HFOCO2Emited = _HFOConsumed * _HFOCF
        _LFOCO2Emited = _LFOConsumed * _LFOCF
        _MGOCO2Emited = _MGOConsumed * _MGOCF
        _CO2Emited = (_HFOCO2Emited + _LFOCO2Emited + _MGOCO2Emited)


        ' Any failure from here to GenerateLogEntry is caught below and shown to the user; the
        ' summary properties set above keep their values.
        If GenerateLogEntry Then
            Try
                With MRVLogEventUnberthed
                    .IMO = StrToInt(Vessel.VesselIMONo)
                    .DateEvent = _DepartureDate
                    ' These reload the same first and last stamps as the arrival and departure
                    ' data, and they are used only for the fuel-totals window.
                    Dim objDRItemStart As New clsDRItem(EngineeringReportDetailItemsList(0).ItemStamp, Vessel.DatabaseConnectionString, False, False)
                    Dim objDRItemEnd As New clsDRItem(EngineeringReportDetailItemsList(EngineeringReportDetailItemsList.Count - 1).ItemStamp, Vessel.DatabaseConnectionString, False, False)

                    Dim DateStartLocal As DateTime
                    Dim DateEndLocal As DateTime

                    .TimeEvent = _DepartureTimeUTC
                    .VoyageFrom = _PortCode
                    .VoyageTo = _PortNextCode
                    .EventTitle = "Departure"

                    ' Elapsed time is the sum of every item's TotalDuration.
                    For CounterItem As Integer = 0 To EngineeringReportDetailItemsList.Count - 1
                        .TimeSincePreviousReport += EngineeringReportDetailItemsList(CounterItem).TotalDuration
                    Next

                    ' Timetable vessels report total cargo on board; other vessels report DWT
                    ' carried.
                    If Vessel.VesselStatus.IsTimetableVessel Then
                        .CargoMt = DRItemPortDepartureData.TotalCargoOnBoard
                    Else
                        .CargoMt = DRItemPortDepartureData.DWTCarried
                    End If

                    ' Passengers and drivers each have their own Try, so a missing or non-numeric
                    ' entry adds nothing and does not stop the other from being added.
                    Try
                        .Passengers += CInt(DRItemPortDepartureData.CargoLoadingOperation.CargosOperations("Passengers").Quantity)
                    Catch ex As Exception
                    End Try

                    Try
                        .Passengers += CInt(DRItemPortDepartureData.CargoLoadingOperation.CargosOperations("Drivers").Quantity)
                    Catch ex As Exception
                    End Try

                    ' Splits consumption by consumer (_ME main engine, _AE auxiliary, _OT boiler)
                    ' using the same grade grouping as the port totals above.
                    For CounterItem As Integer = 0 To EngineeringReportDetailItemsList.Count - 1
                        .MEConsumptionHFO += (EngineeringReportDetailItemsList(CounterItem).HSFO180_ME + EngineeringReportDetailItemsList(CounterItem).HSFO380_ME + EngineeringReportDetailItemsList(CounterItem).LSFO180_ME + EngineeringReportDetailItemsList(CounterItem).LSFO380_ME + EngineeringReportDetailItemsList(CounterItem).LS700_ME + EngineeringReportDetailItemsList(CounterItem).LS05700_ME)
                        .MEConsumptionLFO += (EngineeringReportDetailItemsList(CounterItem).LS080_ME + EngineeringReportDetailItemsList(CounterItem).LS05080_ME)
                        .MEConsumptionMGO += (EngineeringReportDetailItemsList(CounterItem).MDO_ME + EngineeringReportDetailItemsList(CounterItem).MDOCB_ME + EngineeringReportDetailItemsList(CounterItem).MGO_ME)
                        .AEConsumptionHFO += (EngineeringReportDetailItemsList(CounterItem).HSFO180_AE + EngineeringReportDetailItemsList(CounterItem).HSFO380_AE + EngineeringReportDetailItemsList(CounterItem).LSFO180_AE + EngineeringReportDetailItemsList(CounterItem).LSFO380_AE + EngineeringReportDetailItemsList(CounterItem).LS700_AE + EngineeringReportDetailItemsList(CounterItem).LS05700_AE)
                        .AEConsumptionLFO += (EngineeringReportDetailItemsList(CounterItem).LS080_AE + EngineeringReportDetailItemsList(CounterItem).LS05080_AE)
                        .AEConsumptionMGO += (EngineeringReportDetailItemsList(CounterItem).MDO_AE + EngineeringReportDetailItemsList(CounterItem).MDOCB_AE + EngineeringReportDetailItemsList(CounterItem).MGO_AE)
                        .BoilerConsumptionHFO += (EngineeringReportDetailItemsList(CounterItem).HSFO180_OT + EngineeringReportDetailItemsList(CounterItem).HSFO380_OT + EngineeringReportDetailItemsList(CounterItem).LSFO180_OT + EngineeringReportDetailItemsList(CounterItem).LSFO380_OT + EngineeringReportDetailItemsList(CounterItem).LS700_OT + EngineeringReportDetailItemsList(CounterItem).LS05700_OT)
                        .BoilerConsumptionLFO += (EngineeringReportDetailItemsList(CounterItem).LS080_OT + EngineeringReportDetailItemsList(CounterItem).LS05080_OT)
                        .BoilerConsumptionMGO += (EngineeringReportDetailItemsList(CounterItem).MDO_OT + EngineeringReportDetailItemsList(CounterItem).MDOCB_OT + EngineeringReportDetailItemsList(CounterItem).MGO_OT)
                    Next

                    ' The log figures are scaled down by 1000, e.g. 2500 becomes 2.5; the
                    ' port-level totals above are left unscaled.
                    .MEConsumptionHFO = .MEConsumptionHFO / 1000
                    .MEConsumptionLFO = .MEConsumptionLFO / 1000
                    .MEConsumptionMGO = .MEConsumptionMGO / 1000
                    .AEConsumptionHFO = .AEConsumptionHFO / 1000
                    .AEConsumptionLFO = .AEConsumptionLFO / 1000
                    .AEConsumptionMGO = .AEConsumptionMGO / 1000
                    .BoilerConsumptionHFO = .BoilerConsumptionHFO / 1000
                    .BoilerConsumptionLFO = .BoilerConsumptionLFO / 1000
                    .BoilerConsumptionMGO = .BoilerConsumptionMGO / 1000

                    ' Unlike funGetDateTime, these times get no timezone shift, and
                    ' HourBegin/HourEnd must be at least five characters in HH:MM form, or
                    ' Substring throws into the outer Catch.
                    DateStartLocal = objDRItemStart.DateBegin
                    DateStartLocal = DateStartLocal.AddHours(CDbl(objDRItemStart.HourBegin.Substring(0, 2)))
                    DateStartLocal = DateStartLocal.AddMinutes(CDbl(objDRItemStart.HourBegin.Substring(3, 2)))

                    DateEndLocal = objDRItemEnd.DateEnd
                    DateEndLocal = DateEndLocal.AddHours(CDbl(objDRItemEnd.HourEnd.Substring(0, 2)))
                    DateEndLocal = DateEndLocal.AddMinutes(CDbl(objDRItemEnd.HourEnd.Substring(3, 2)))

                    ' Fuel totals are loaded for the window from the first report's begin to the
                    ' last report's end; QuantityFinal is taken as the remaining quantity per
                    ' fuel.
                    Dim objFuelsTotals As New clsDRFuelsTotals(DateStartLocal, DateEndLocal, Vessel.DatabaseConnectionString)

                    ' Every fuel key is visited and added to its group by exact name; keys not
                    ' listed in the Select are ignored.
                    For Counter As Integer = 0 To objFuelsTotals.FuelsReports.Count - 1
                        Dim keyValue As KeyValuePair(Of String, clsDRFuelTotal) = objFuelsTotals.FuelsReports.ElementAt(Counter)
                        Select Case keyValue.Key
                            Case "HSFO 180"
                                .HFOROB += objFuelsTotals.FuelsReports("HSFO 180").QuantityFinal
                            Case "HSFO 380"
                                .HFOROB += objFuelsTotals.FuelsReports("HSFO 380").QuantityFinal
                            Case "LSFO 180"
                                .HFOROB += objFuelsTotals.FuelsReports("LSFO 180").QuantityFinal
                            Case "LSFO 380"
                                .HFOROB += objFuelsTotals.FuelsReports("LSFO 380").QuantityFinal
                            Case "01LS 700"
                                .HFOROB += objFuelsTotals.FuelsReports("01LS 700").QuantityFinal
                            Case "05LS 700"
                                .HFOROB += objFuelsTotals.FuelsReports("05LS 700").QuantityFinal
                            Case "01LS 080"
                                .LFOROB += objFuelsTotals.FuelsReports("01LS 080").QuantityFinal
                            Case "05LS 080"
                                .LFOROB += objFuelsTotals.FuelsReports("05LS 080").QuantityFinal
                            Case "MGO"
                                .MGOROB += objFuelsTotals.FuelsReports("MGO").QuantityFinal
                            Case "MDO"
                                .MGOROB += objFuelsTotals.FuelsReports("MDO").QuantityFinal
                            Case "MDO c/b"
                                .MGOROB += objFuelsTotals.FuelsReports("MDO c/b").QuantityFinal
                        End Select
                    Next

                    ' Remaining-on-board figures get the same 1000 scaling as the consumption
                    ' figures.
                    .HFOROB = .HFOROB / 1000
                    .LFOROB = .LFOROB / 1000
                    .MGOROB = .MGOROB / 1000

                    ' Called only after every field has been filled.
                    .GenerateLogEntry()
                End With
            Catch ex As Exception

                ' The caption names the first report's DR number when the list has items.
                If EngineeringReportDetailItemsList.Count <> 0 Then
                    XtraMessageBox.Show(ex.Message.ToString, EngineeringReportDetailItemsList(0).DRNumber + " - port stay", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    XtraMessageBox.Show(ex.Message.ToString, "Undefined", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Adds an "HH:MM" time to nDate, then subtracts nTimeZone hours. Example: "14:30" with
    ''' timezone 3 gives 11:30 on the same date. If the string is not exactly five characters, the
    ''' date is returned at midnight with no shift. Non-numeric digits make CInt throw.
    ''' </summary>
    Private Function funGetDateTime(nDate As Date, nTime As String, nTimeZone As Integer) As Date
        Dim ResultDate As Date = nDate
        Dim BeginHour As Integer = 0
        Dim BeginMinute As Integer = 0
        Dim TimeZone As Integer = 0
        If nTime.Length = 5 Then
            BeginHour = CInt(nTime.Substring(0, 2))
            BeginMinute = CInt(nTime.Substring(3, 2))
            TimeZone = -nTimeZone
            ResultDate = ResultDate.AddHours(BeginHour)
            ResultDate = ResultDate.AddMinutes(BeginMinute)
            ResultDate = ResultDate.AddHours(TimeZone)
        End If
        Return ResultDate
    End Function

End Class

''' <summary>
''' BindingList raises change notifications, so a bound grid follows stays as they are added or
''' removed; Dispose only sets its flag.
''' </summary>
Public Class clsMRVPortStayList
    Inherits BindingList(Of clsMRVPortStay)
    Implements IDisposable

    Private disposedValue As Boolean

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Sub New()
    End Sub

End Class
