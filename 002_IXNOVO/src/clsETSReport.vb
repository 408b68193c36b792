' Builds an emissions summary for one vessel over a date range, using the rows that
' cls_EngineeringReportDetailItemList yields for the range and the vessel's connection string. All
' the work happens in the constructor, which is a fixed pipeline. It splits rows into on-hire and
' off-hire event lists by hire status. It labels each event Port or Sea by comparing the port
' prefixes found just before and after it with two database queries. It numbers consecutive runs
' of one label within one calendar year, then folds each run into a single report item whose CO2
' figures are summed. Callers read the public fields afterwards, because nothing is recomputed
' when a property changes.
Imports System.Data.SqlClient

Public Class clsETSReport
    Implements IDisposable

    ''' <summary>
    ''' Must be set before anything else runs: the constructor assigns it first and then reads its
    ''' DatabaseConnectionString. Both port lookups also read it on every call.
    ''' </summary>
    Public Vessel As clsVessel

    'Private Property Definition
    Private _DateInitial As Date
    ''' <summary>
    ''' Holds the full date and time passed to the constructor. Assigning it later changes neither
    ''' HourBeginReport nor the already built lists and totals.
    ''' </summary>
    Public Property DateInitial() As Date
        Get
            Return _DateInitial
        End Get
        Set(value As Date)
            _DateInitial = value
        End Set
    End Property
    Private _DateFinal As Date
    ''' <summary>
    ''' The constructor also uses this bound to decide whether a Port label may be set, through its
    ''' nDateFinal argument. Later changes to the property have no such effect.
    ''' </summary>
    Public Property DateFinal() As Date
        Get
            Return _DateFinal
        End Get
        Set(value As Date)
            _DateFinal = value
        End Set
    End Property
    Private _HourBeginReport As String
    ''' <summary>
    ''' Derived once in the constructor as "HH:mm" text from DateInitial, for example 07:30.
    ''' </summary>
    Public Property HourBeginReport() As String
        Get
            Return _HourBeginReport
        End Get
        Set(value As String)
            _HourBeginReport = value
        End Set
    End Property
    Private _HourEndReport As String
    ''' <summary>
    ''' Derived once in the constructor as "HH:mm" text from DateFinal.
    ''' </summary>
    Public Property HourEndReport() As String
        Get
            Return _HourEndReport
        End Get
        Set(value As String)
            _HourEndReport = value
        End Set
    End Property
    Private _Remarks As String
    Public Property Remarks() As String
        Get
            Return _Remarks
        End Get
        Set(value As String)
            _Remarks = value
        End Set
    End Property
    Private _CommentsInternal As String
    Public Property CommentsInternal() As String
        Get
            Return _CommentsInternal
        End Get
        Set(value As String)
            _CommentsInternal = value
        End Set
    End Property
    Private _Header As String
    Public Property Header() As String
        Get
            Return _Header
        End Get
        Set(value As String)
            _Header = value
        End Set
    End Property
    Private _OVNumberFrom As String
    ''' <summary>
    ''' Stored as passed. No code in this class reads the OV and CV values again, so the event lists
    ''' depend only on the dates and the vessel.
    ''' </summary>
    Public Property OVNumberFrom() As String
        Get
            Return _OVNumberFrom
        End Get
        Set(value As String)
            _OVNumberFrom = value
        End Set
    End Property
    Private _OVNumberTo As String
    Public Property OVNumberTo() As String
        Get
            Return _OVNumberTo
        End Get
        Set(value As String)
            _OVNumberTo = value
        End Set
    End Property
    Private _CVNumberFrom As String
    Public Property CVNumberFrom() As String
        Get
            Return _CVNumberFrom
        End Get
        Set(value As String)
            _CVNumberFrom = value
        End Set
    End Property
    Private _CVNumberTo As String
    Public Property CVNumberTo() As String
        Get
            Return _CVNumberTo
        End Get
        Set(value As String)
            _CVNumberTo = value
        End Set
    End Property

    ' Errors control dispose
    Private disposedValue As Boolean

    ' Engineering Report Row Items
    Public EngineeringReportDetailItemsList As cls_EngineeringReportDetailItemList
    ''' <summary>
    ''' Holds on-hire events in the order of the detail rows. Each event gets its Port or Sea label
    ''' and its group number in place during construction.
    ''' </summary>
    Public ETSEventsList As clsETSEventList
    ''' <summary>
    ''' Holds every detail row whose hire status is not one of the two on-hire texts, including any
    ''' empty or differently cased status.
    ''' </summary>
    Public ETSEventsListOffHire As clsETSEventList

    ' ETS Events Items
    Public ETSReportItemsListOnHire As New clsETSReportItemList
    ''' <summary>
    ''' Holds one item per numbered group of on-hire events, in group order. The off-hire list is
    ''' filled the same way from its own events.
    ''' </summary>
    Public ETSReportItemsListOffHire As New clsETSReportItemList

    ' Summary of CO2 emited
    Public CO2EmitedSummaryOnHire As Double
    ''' <summary>
    ''' Starts at zero and is only added to by the constructor's summing loop, so it holds the total
    ''' over all on-hire items.
    ''' </summary>
    Public CO2EmitedUnderEUASummaryOnHire As Double

    Public CO2EmitedSummaryOffHire As Double
    Public CO2EmitedUnderEUASummaryOffHire As Double

    ''' <summary>
    ''' Grand totals, set last in the constructor as the on-hire figure plus the off-hire figure.
    ''' </summary>
    Public CO2EmitedSummary As Double
    Public CO2EmitedUnderEUASummary As Double


    ''' <summary>
    ''' Runs the whole report synchronously, with several database round trips per event. Any
    ''' exception from the row list or the per-row DR item loads propagates to the caller. Only the
    ''' two port lookups catch their own errors.
    ''' </summary>
    Sub New(ByVal nDateInitial As Date, ByVal nDateFinal As Date, ByVal nOVNumberFrom As String, ByVal nOVNumberTo As String, ByVal nCVNumberFrom As String, ByVal nCVNumberTo As String, ByVal nVessel As clsVessel, ByVal nRemarks As String, ByVal nHeader As String)
        Dim aPortCodeLast As String = ""
        Dim aPortCodeNext As String = ""

        Dim aEventType As String = ""
        Dim aLastEventType As String = ""
        ' aEventYear and aEventCount carry grouping state from one event to the next. They are
        ' reset before each list is grouped.
        Dim aEventYear As Integer = 0
        Dim aEventCount As Integer = 0

        _DateInitial = nDateInitial
        ' TimeOfDay is always under one day, so its text is at least eight characters. For
        ' example, 14:05:00 becomes 14:05 and the seconds are dropped.
        _HourBeginReport = nDateInitial.TimeOfDay.ToString.Substring(0, 5)

        _DateFinal = nDateFinal
        _HourEndReport = nDateFinal.TimeOfDay.ToString.Substring(0, 5)

        _OVNumberFrom = nOVNumberFrom
        _OVNumberTo = nOVNumberTo
        _CVNumberFrom = nCVNumberFrom
        _CVNumberTo = nCVNumberTo

        _Remarks = nRemarks
        _Header = nHeader

        Vessel = nVessel

        ' Engineering Report Row Data
        EngineeringReportDetailItemsList = New cls_EngineeringReportDetailItemList(_DateInitial, _DateFinal, Vessel.DatabaseConnectionString)
        ETSEventsList = New clsETSEventList
        ETSEventsListOffHire = New clsETSEventList

        Dim aNewReportItem As clsETSReportItem
        Dim aDRItem As clsDRItem

        ' Iterate thru row data and generate ETS Events Row data list
        For aIndex As Integer = 0 To EngineeringReportDetailItemsList.Count - 1
            If EngineeringReportDetailItemsList.Item(aIndex).HireStatus = "On hire" Or EngineeringReportDetailItemsList.Item(aIndex).HireStatus = "On hire T/C out" Then
                aDRItem = New clsDRItem(False, EngineeringReportDetailItemsList.Item(aIndex).ItemStamp, Vessel.DatabaseConnectionString)
                Dim aETSEvent As New clsETSEvent(aIndex, EngineeringReportDetailItemsList.Item(aIndex).DRNumber, EngineeringReportDetailItemsList.Item(aIndex).ItemStamp, EngineeringReportDetailItemsList.Item(aIndex).DRItemType, EngineeringReportDetailItemsList.Item(aIndex).DRItemNumber, EngineeringReportDetailItemsList.Item(aIndex).DRItemDate, aDRItem.HourBegin, Vessel)
                ETSEventsList.Add(aETSEvent)
            End If
            If EngineeringReportDetailItemsList.Item(aIndex).HireStatus <> "On hire" And EngineeringReportDetailItemsList.Item(aIndex).HireStatus <> "On hire T/C out" Then
                aDRItem = New clsDRItem(False, EngineeringReportDetailItemsList.Item(aIndex).ItemStamp, Vessel.DatabaseConnectionString)
                Dim aETSEvent As New clsETSEvent(aIndex, EngineeringReportDetailItemsList.Item(aIndex).DRNumber, EngineeringReportDetailItemsList.Item(aIndex).ItemStamp, EngineeringReportDetailItemsList.Item(aIndex).DRItemType, EngineeringReportDetailItemsList.Item(aIndex).DRItemNumber, EngineeringReportDetailItemsList.Item(aIndex).DRItemDate, aDRItem.HourBegin, Vessel)
                ETSEventsListOffHire.Add(aETSEvent)
            End If
        Next

        ' Iterate thru ETS Event data and find and set durations on ld/sea/port
        For aIndex As Integer = 0 To ETSEventsList.Count - 1
            With ETSEventsList.Item(aIndex)
                Select Case .DRItemType
                    Case "Port"
                        If .DRItemDate <= nDateFinal Then
                            aEventType = "Port"
                            .EventType = aEventType
                        End If
                    Case Else
                        ' Each of these calls opens its own connection and runs a query, so cost
                        ' grows with the number of non-port events. The lookups use the list only
                        ' to read this event's report number, item stamp and time.
                        aPortCodeLast = funGetLastPortCode(ETSEventsList, aIndex)
                        aPortCodeNext = funGetNextPortCode(ETSEventsList, aIndex)
                        ' If both lookups return "", because there is no connection string, no
                        ' match or an error, they compare equal. The event is then labelled Port
                        ' with an empty port code. Sea events skip the nDateFinal check that Port
                        ' events get.
                        If aPortCodeLast = aPortCodeNext Then
                            If .DRItemDate <= nDateFinal Then
                                aEventType = "Port"
                                .EventType = aEventType
                                .PortCode = aPortCodeLast
                                .GetPortData()
                            End If
                        Else
                            aEventType = "Sea"
                            .EventType = aEventType
                            .PortCodeLast = aPortCodeLast
                            .PortCodeNext = aPortCodeNext
                            .GetPortsLastNextData()
                        End If
                End Select
            End With

        Next

        ' Iterate thru ETS Event data and find and set durations on ld/sea/port
        For aIndex As Integer = 0 To ETSEventsListOffHire.Count - 1
            With ETSEventsListOffHire.Item(aIndex)
                Select Case .DRItemType
                    Case "Port"
                        If .DRItemDate <= nDateFinal Then
                            aEventType = "Port"
                            .EventType = aEventType
                        End If
                    Case Else
                        aPortCodeLast = funGetLastPortCode(ETSEventsListOffHire, aIndex)
                        aPortCodeNext = funGetNextPortCode(ETSEventsListOffHire, aIndex)
                        If aPortCodeLast = aPortCodeNext Then
                            If .DRItemDate <= nDateFinal Then
                                aEventType = "Port"
                                .EventType = aEventType
                                .PortCode = aPortCodeLast
                                .GetPortData()
                            End If
                        Else
                            aEventType = "Sea"
                            .EventType = aEventType
                            .PortCodeLast = aPortCodeLast
                            .PortCodeNext = aPortCodeNext
                            .GetPortsLastNextData()
                        End If
                End Select
            End With

        Next

        ' Iterate thru EventData for ETS grouping
        aLastEventType = ""
        aEventYear = 0
        aEventCount = 0
        For aIndex As Integer = 0 To ETSEventsList.Count - 1
            With ETSEventsList.Item(aIndex)
                If .EventType <> "" Then
                    If .EventType <> aLastEventType Then
                        aEventCount += 1
                        aLastEventType = .EventType
                        aEventYear = .DRItemDate.Year
                        .EventCount = aEventCount
                    Else
                        .EventCount = aEventCount
                        ' A year change inside a run of one label opens a new group. For example,
                        ' Sea on 31 December and Sea on 1 January become separate items.
                        If aEventYear = .DRItemDate.Year Then
                            .EventCount = aEventCount
                        Else
                            aEventCount += 1
                            aLastEventType = .EventType
                            aEventYear = .DRItemDate.Year
                            .EventCount = aEventCount
                        End If
                    End If
                Else
                    aLastEventType = ""
                    aEventYear = 0
                End If
            End With
        Next

        ' Iterate thru EventData for ETS grouping
        aLastEventType = ""
        aEventYear = 0
        aEventCount = 0
        For aIndex As Integer = 0 To ETSEventsListOffHire.Count - 1
            With ETSEventsListOffHire.Item(aIndex)
                If .EventType <> "" Then
                    If .EventType <> aLastEventType Then
                        aEventCount += 1
                        aLastEventType = .EventType
                        aEventYear = .DRItemDate.Year
                        .EventCount = aEventCount
                    Else
                        .EventCount = aEventCount
                        If aEventYear = .DRItemDate.Year Then
                            .EventCount = aEventCount
                        Else
                            aEventCount += 1
                            aLastEventType = .EventType
                            aEventYear = .DRItemDate.Year
                            .EventCount = aEventCount
                        End If
                    End If
                Else
                    aLastEventType = ""
                    aEventYear = 0
                End If
            End With
        Next


        ' Iterate thru EventData for add items to report
        If ETSEventsList.Count <> 0 Then
            ' -1 differs from every count the grouping pass assigns. Since groups are contiguous,
            ' comparing with the previous event is enough to detect the start of a new group.
            Dim aLastEventCount As Integer = -1
            For aIndex As Integer = 0 To ETSEventsList.Count - 1
                If ETSEventsList.Item(aIndex).EventCount <> aLastEventCount Then
                    ' Create new ETSItemReport
                    aNewReportItem = New clsETSReportItem(Vessel, ETSEventsList.Item(aIndex).EventCount, ETSEventsList.Item(aIndex).EventType)
                    ' The DR item is loaded again by item stamp to obtain its begin and end dates
                    ' and times.
                    aDRItem = New clsDRItem(False, ETSEventsList.Item(aIndex).DRItemItemStamp, Vessel.DatabaseConnectionString)

                    Dim aRow As New cls_EngineeringReportDetailItem(ETSEventsList.Item(aIndex).DRItemItemStamp, Vessel.DatabaseConnectionString)
                    ' Each event in a group adds one detail row to the item, in event order.
                    aNewReportItem.EngineerinReportItemsList.Add(aRow)
                    ETSReportItemsListOnHire.Add(aNewReportItem)
                    aLastEventCount = ETSEventsList.Item(aIndex).EventCount
                    ' Last is the item just added, so these assignments fill aNewReportItem. Port
                    ' and direction data come only from the group's first event. A Port item uses
                    ' the same port for departure and arrival.
                    With ETSReportItemsListOnHire.Last
                        .DateInitial = aDRItem.DateBegin
                        .TimeInitial = aDRItem.HourBegin
                        .DateFinal = aDRItem.DateEnd
                        .TimeFinal = aDRItem.HourEnd
                        If ETSEventsList.Item(aIndex).EventType = "Port" Then
                            .PortOfArrivalName = ETSEventsList.Item(aIndex).PortName
                            .PortOfArrivalCode = ETSEventsList.Item(aIndex).PortCode
                            .PortOfArrivalIsEUPort = ETSEventsList.Item(aIndex).IsEUPort
                            .PortOfDepartureName = ETSEventsList.Item(aIndex).PortName
                            .PortOfDepartureCode = ETSEventsList.Item(aIndex).PortCode
                            .PortOfDepartureIsEUPort = ETSEventsList.Item(aIndex).IsEUPort
                        Else
                            .PortOfArrivalName = ETSEventsList.Item(aIndex).PortNameNext
                            .PortOfArrivalCode = ETSEventsList.Item(aIndex).PortCodeNext
                            .PortOfArrivalIsEUPort = ETSEventsList.Item(aIndex).IsEUPortNext
                            .PortOfDepartureName = ETSEventsList.Item(aIndex).PortNameLast
                            .PortOfDepartureCode = ETSEventsList.Item(aIndex).PortCodeLast
                            .PortOfDepartureIsEUPort = ETSEventsList.Item(aIndex).IsEUPortLast
                        End If
                    End With
                Else
                    ' update last row
                    aDRItem = New clsDRItem(False, ETSEventsList.Item(aIndex).DRItemItemStamp, Vessel.DatabaseConnectionString)
                    ' Later events of the same group only append their row and push the end date
                    ' and time forward. The start stays at the first event's DR item.
                    With ETSReportItemsListOnHire.Last
                        Dim aRow As New cls_EngineeringReportDetailItem(ETSEventsList.Item(aIndex).DRItemItemStamp, Vessel.DatabaseConnectionString)
                        .EngineerinReportItemsList.Add(aRow)
                        .DateFinal = aDRItem.DateEnd
                        .TimeFinal = aDRItem.HourEnd

                    End With
                End If
            Next
        End If

        ' Loop on events to sum CO2 values
        For aIndex As Integer = 0 To ETSReportItemsListOnHire.Count - 1
            ' Called once per item, only after every item's rows and date range are final. The
            ' item's two CO2 figures are then added to the on-hire totals.
            ETSReportItemsListOnHire.Item(aIndex).GetData()
            CO2EmitedSummaryOnHire += ETSReportItemsListOnHire.Item(aIndex).CO2Emited
            CO2EmitedUnderEUASummaryOnHire += ETSReportItemsListOnHire.Item(aIndex).CO2EmitedUnderEUA
        Next

        ' Same construction for off-hire events. Its items go to a separate list and its own
        ' totals.
        If ETSEventsListOffHire.Count <> 0 Then
            Dim aLastEventCount As Integer = -1
            For aIndex As Integer = 0 To ETSEventsListOffHire.Count - 1
                If ETSEventsListOffHire.Item(aIndex).EventCount <> aLastEventCount Then
                    ' Create new ETSItemReport
                    aNewReportItem = New clsETSReportItem(Vessel, ETSEventsListOffHire.Item(aIndex).EventCount, ETSEventsListOffHire.Item(aIndex).EventType)
                    aDRItem = New clsDRItem(False, ETSEventsListOffHire.Item(aIndex).DRItemItemStamp, Vessel.DatabaseConnectionString)

                    Dim aRow As New cls_EngineeringReportDetailItem(ETSEventsListOffHire.Item(aIndex).DRItemItemStamp, Vessel.DatabaseConnectionString)
                    aNewReportItem.EngineerinReportItemsList.Add(aRow)
                    ETSReportItemsListOffHire.Add(aNewReportItem)
                    aLastEventCount = ETSEventsListOffHire.Item(aIndex).EventCount
                    With ETSReportItemsListOffHire.Last
                        .DateInitial = aDRItem.DateBegin
                        .TimeInitial = aDRItem.HourBegin
                        .DateFinal = aDRItem.DateEnd
                        .TimeFinal = aDRItem.HourEnd
                        If ETSEventsListOffHire.Item(aIndex).EventType = "Port" Then
                            .PortOfArrivalName = ETSEventsListOffHire.Item(aIndex).PortName
                            .PortOfArrivalCode = ETSEventsListOffHire.Item(aIndex).PortCode
                            .PortOfArrivalIsEUPort = ETSEventsListOffHire.Item(aIndex).IsEUPort
                            .PortOfDepartureName = ETSEventsListOffHire.Item(aIndex).PortName
                            .PortOfDepartureCode = ETSEventsListOffHire.Item(aIndex).PortCode
                            .PortOfDepartureIsEUPort = ETSEventsListOffHire.Item(aIndex).IsEUPort
                        Else
                            .PortOfArrivalName = ETSEventsListOffHire.Item(aIndex).PortNameNext
                            .PortOfArrivalCode = ETSEventsListOffHire.Item(aIndex).PortCodeNext
                            .PortOfArrivalIsEUPort = ETSEventsListOffHire.Item(aIndex).IsEUPortNext
                            .PortOfDepartureName = ETSEventsListOffHire.Item(aIndex).PortNameLast
                            .PortOfDepartureCode = ETSEventsListOffHire.Item(aIndex).PortCodeLast
                            .PortOfDepartureIsEUPort = ETSEventsListOffHire.Item(aIndex).IsEUPortLast
                        End If
                    End With
                Else
                    ' update last row
                    aDRItem = New clsDRItem(False, ETSEventsListOffHire.Item(aIndex).DRItemItemStamp, Vessel.DatabaseConnectionString)
                    With ETSReportItemsListOffHire.Last
                        Dim aRow As New cls_EngineeringReportDetailItem(ETSEventsListOffHire.Item(aIndex).DRItemItemStamp, Vessel.DatabaseConnectionString)
                        .EngineerinReportItemsList.Add(aRow)
                        .DateFinal = aDRItem.DateEnd
                        .TimeFinal = aDRItem.HourEnd

                    End With
                End If
            Next
        End If

        ' Loop on events to sum CO2 values
        For aIndex As Integer = 0 To ETSReportItemsListOffHire.Count - 1
            ' Same summing as the on-hire loop, into the off-hire totals, once all off-hire items
            ' are complete.
            ETSReportItemsListOffHire.Item(aIndex).GetData()
            CO2EmitedSummaryOffHire += ETSReportItemsListOffHire.Item(aIndex).CO2Emited
            CO2EmitedUnderEUASummaryOffHire += ETSReportItemsListOffHire.Item(aIndex).CO2EmitedUnderEUA
        Next

        ' Computed only after both summing loops have finished, so each figure covers every item
        ' in both lists.
        CO2EmitedSummary = CO2EmitedSummaryOnHire + CO2EmitedSummaryOffHire
        CO2EmitedUnderEUASummary = CO2EmitedUnderEUASummaryOnHire + CO2EmitedUnderEUASummaryOffHire

    End Sub
    ''' <summary>
    ''' This finds the prefix of the first port entry after the given event, searching its own
    ''' report and later ones in ascending date order. It returns "" when there is no connection
    ''' string, no match, or a failed query, which shows a dialog.
    ''' </summary>
    Private Function funGetNextPortCode(ByRef nETSEvents As clsETSEventList, ByVal nPosition As Integer) As String
        Dim aReturnValue As String = ""
        ' An empty connection string skips the query and the dialog, giving "".
        If Vessel.DatabaseConnectionString <> "" Then
            Dim aConnectionString As String = Vessel.DatabaseConnectionString
            Dim aSQLConnectionDB As New SqlConnection(aConnectionString)
            ' Candidates are port entries from this report or later ones, excluding this event's
            ' own entry, earliest first. The first row that passes the test below wins.
            Dim aSQLQuery As String = "SELECT DRI_PortPrefix, OwnerNumber, HourBegin FROM DRItems WHERE OwnerNumber>=@OwnerNumber AND ItemStamp<>@ItemStamp AND Type='Port' ORDER BY DateBegin ASC, Count ASC"
            Dim aSQLQueryCmd As New SqlCommand(aSQLQuery, aSQLConnectionDB)
            aSQLQueryCmd.Parameters.AddWithValue("@OwnerNumber", nETSEvents.Item(nPosition).DRNumber)
            aSQLQueryCmd.Parameters.AddWithValue("@ItemStamp", nETSEvents.Item(nPosition).DRItemItemStamp)

            Try
                aSQLConnectionDB.Open()
                Dim aSQLData As SqlDataReader = aSQLQueryCmd.ExecuteReader()
                While aSQLData.Read()
                    ' A row from a later report is taken at once. A row from the same report
                    ' qualifies only if its HourBegin text is at or after the event's time. For
                    ' example, for an event at 08:00 a port entry at 06:00 is skipped and one at
                    ' 12:00 is taken.
                    If aSQLData.Item("OwnerNumber").ToString > nETSEvents.Item(nPosition).DRNumber Then
                        aReturnValue = aSQLData.Item("DRI_PortPrefix").ToString
                        Exit While
                    ElseIf aSQLData.Item("HourBegin").ToString >= nETSEvents.Item(nPosition).DRItemTime Then
                        aReturnValue = aSQLData.Item("DRI_PortPrefix").ToString
                        Exit While
                    End If
                End While
                ' On the success path the reader is closed before the connection. The Catch path
                ' closes only the connection.
                aSQLData.Close()
                aSQLConnectionDB.Close()
            Catch ex As Exception
                aSQLConnectionDB.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsETSReport_funGetNextPortCode", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Return aReturnValue
    End Function
    ''' <summary>
    ''' This finds the prefix of the nearest port entry before the given event, searching newest
    ''' first. It returns "" when there is no connection string, no match, or a failed query,
    ''' which shows a dialog.
    ''' </summary>
    Private Function funGetLastPortCode(ByRef nETSEvents As clsETSEventList, ByVal nPosition As Integer) As String
        Dim aReturnValue As String = ""
        ' An empty connection string skips the query and the dialog, giving "".
        If Vessel.DatabaseConnectionString <> "" Then
            Dim aConnectionString As String = Vessel.DatabaseConnectionString
            Dim aSQLConnectionDB As New SqlConnection(aConnectionString)
            ' Mirrors the next-port query: report numbers at or below this one, newest first, so
            ' the first qualifying row is the closest earlier port entry.
            Dim aSQLQuery As String = "SELECT DRI_PortPrefix, OwnerNumber, HourBegin FROM DRItems WHERE OwnerNumber<=@OwnerNumber AND ItemStamp<>@ItemStamp AND Type='Port' ORDER BY DateBegin DESC, Count DESC"
            Dim aSQLQueryCmd As New SqlCommand(aSQLQuery, aSQLConnectionDB)
            aSQLQueryCmd.Parameters.AddWithValue("@OwnerNumber", nETSEvents.Item(nPosition).DRNumber)
            aSQLQueryCmd.Parameters.AddWithValue("@ItemStamp", nETSEvents.Item(nPosition).DRItemItemStamp)

            Try
                aSQLConnectionDB.Open()
                Dim aSQLData As SqlDataReader = aSQLQueryCmd.ExecuteReader()
                While aSQLData.Read()
                    ' A row from an earlier report is taken at once. A same-report row needs
                    ' HourBegin at or before the event time. For example, for an event at 08:00 a
                    ' port entry at 06:00 is taken and one at 12:00 is skipped.
                    If aSQLData.Item("OwnerNumber").ToString < nETSEvents.Item(nPosition).DRNumber Then
                        aReturnValue = aSQLData.Item("DRI_PortPrefix").ToString
                        Exit While
                    ElseIf aSQLData.Item("HourBegin").ToString <= nETSEvents.Item(nPosition).DRItemTime Then
                        aReturnValue = aSQLData.Item("DRI_PortPrefix").ToString
                        Exit While
                    End If
                End While
                aSQLData.Close()
                aSQLConnectionDB.Close()
            Catch ex As Exception
                aSQLConnectionDB.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsETSReport_funGetLastPortCode", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Return aReturnValue
    End Function

    ''' <summary>
    ''' Adds an "HH:mm" time to the date, then subtracts the zone offset in hours. For example, 1
    ''' March, "14:30" and zone 2 give 1 March 12:30. Text of any other length returns the date
    ''' unchanged with no zone shift.
    ''' </summary>
    Private Function funGetDateTime(ByVal nDate As Date, ByVal nTime As String, ByVal nTimeZone As Integer) As Date
        Dim aReturnValue As Date = nDate
        Dim aHours As Integer = 0
        Dim aMinutes As Integer = 0
        Dim aTimeZoneDiff As Integer = 0

        If nTime.Length = 5 Then
            aHours = CInt(nTime.Substring(0, 2))
            ' Reads the two characters after the separator at index 2, whatever that separator is.
            ' Non-numeric parts make CInt throw.
            aMinutes = CInt(nTime.Substring(3, 2))
            aTimeZoneDiff = nTimeZone * -1
            aReturnValue = aReturnValue.AddHours(aHours)
            aReturnValue = aReturnValue.AddMinutes(aMinutes)
            aReturnValue = aReturnValue.AddHours(aTimeZoneDiff)
        End If
        Return aReturnValue
    End Function


#Region "Dispose"

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only records that disposal happened. The disposing flag is not used, and no connection
        ' or list is released here.
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Follows the standard dispose pattern: the virtual overload does the work and
        ' finalization is then suppressed.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
