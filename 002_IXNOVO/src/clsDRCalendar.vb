' Builds a list of calendar periods from DR entries stored in SQL Server and lets callers search
' it. The constructor reads the entries in OwnerNumber and Count order and folds consecutive rows
' with the same status, voyage, entry type and port into one clsDRCalendarItem. It then runs
' date-range queries that attach fuel, oil and cargo operations to the last 200 periods.
' GetRemainingData runs the same queries for the earlier periods, so it must follow the
' constructor, whose list and FilterType it reads. Each fuel, oil or cargo field is filled from
' one source only: the joined grouping query when FilterType selects that kind, and the date-range
' lookup otherwise. ResetFind and Find share the IsFind flag on each period, and Find only ever
' sets it, so a search calls them in that order.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Holds a vessel's DR entries grouped into calendar periods, enriched with fuel, oil and cargo
''' operations, and supports a text search over them.
''' </summary>
Public Class clsDRCalendar
    Implements IDisposable
    ''' <summary>
    ''' Read by both the constructor and GetRemainingData. An empty value makes each of them return
    ''' before any connection is created, so the list is left exactly as it was.
    ''' </summary>
    Private _ConnectionString As String
    ''' <summary>
    ''' Stored by the constructor before the connection check, so it holds the requested filter even
    ''' when nothing was loaded. GetRemainingData reads it through the FilterType property to decide
    ''' which lookups to skip.
    ''' </summary>
    Private _FilterType As String
    ''' <summary>
    ''' Number of leading periods the constructor left without fuel, oil and cargo lookups. It is 0
    ''' when the list holds fewer than 200 periods.
    ''' </summary>
    Private _RemainingCount As Integer

    ''' <summary>
    ''' Writing this property reloads nothing. The periods keep what was read with the constructor's
    ''' connection string, and only a later GetRemainingData call would query the new one.
    ''' </summary>
    Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property
    ''' <summary>
    ''' Changing this after construction does not regroup the periods. It only changes which lookups
    ''' GetRemainingData runs, so the earlier periods could then be filled from different sources
    ''' than the last 200.
    ''' </summary>
    Property FilterType() As String
        Get
            Return _FilterType
        End Get
        Set(ByVal value As String)
            _FilterType = value
        End Set
    End Property
    ''' <summary>
    ''' GetRemainingData does not read this value. It works out its own range from the list count,
    ''' so setting the property does not change which periods that method fills.
    ''' </summary>
    Property RemainingCount() As Integer
        Get
            Return _RemainingCount
        End Get
        Set(ByVal value As Integer)
            _RemainingCount = value
        End Set
    End Property

    ''' <summary>
    ''' Reads all DR entries and groups them into calendar periods. FilterType "F", "O" or "C"
    ''' limits the entries to those with fuel, oil or cargo operations. Any other value reads every
    ''' undeleted entry. IsTimetableVessel drops voyage number from the grouping key.
    ''' </summary>
    Sub New(ByVal DatabaseConnectionString As String, ByVal FilterType As String, ByVal IsTimetableVessel As Boolean)
        ' Holds the grouping query first, and is then reused for each date-range lookup later in
        ' the constructor.
        Dim sSQLCmd As String = ""
        ' Status, VoyageNumber, DRType, PortName and ItemStamp describe the previous row handled.
        ' They start empty and are first set by the first-row block, before the grouping block
        ' ever compares against them.
        Dim Status As String = ""
        Dim VoyageNumber As String = ""
        ' The voyage number worked out for the current row. It is only assigned when the row's
        ' status is not empty, so otherwise it keeps the value an earlier row gave it.
        Dim VoyageNumberNew As String = ""
        Dim DRType As String = ""
        Dim PortName As String = ""
        Dim ItemStamp As String = ""
        Dim Count As Integer = 1
        ' Shared index for the cargo flush loops, the backward draft scan and the lookup loops.
        ' None of these runs inside another loop that also uses it, and the lookup loops use their
        ' own i1 for inner work.
        Dim i As Integer = 0

        ' These two sets gather the cargo names of the period being built, and during grouping
        ' only the "C" branches add to them. They are flushed into CargoLoaded and CargoDischarged
        ' when a period closes, and the cargo lookup after grouping reuses them.
        Dim SortedListCargoLoaded As SortedList(Of String, String) = New SortedList(Of String, String)()
        Dim SortedListCargoDischarged As SortedList(Of String, String) = New SortedList(Of String, String)()
        ' Any value other than "F", "O" and "C" behaves like "N" in every later test, both in the
        ' grouping switches and in the lookup conditions, so all three lookups run for it.
        _FilterType = FilterType
        _RemainingCount = 0

        ' "N" and any unknown value run the same query.
        Select Case FilterType
            Case "N"
                ' One row per undeleted DR item, joined to its header by owner number. For an
                ' inner join, the IsDeleted test in the ON clause removes rows just as a WHERE
                ' test would.
                sSQLCmd = "SELECT DRItems.ItemStamp, DRItems.OwnerNumber, DRItems.Count, DRItems.Type, DRItems.DateBegin, DRItems.DateEnd, DRItems.HourBegin, DRItems.HourEnd, DRItems.HourEOSP, DRItems.HourCOSP, DRItems.HourBerthed, DRItems.HourUnberthed, DRItems.PortName, DRItems.DateDiscBegin, DRItems.DateDiscEnd, DRItems.DateLoadBegin, DRItems.DateLoadEnd, DRItems.HourDiscBegin, DRItems.HourDiscEnd, DRItems.HourLoadBegin, DRItems.HourLoadEnd, DRItems.AnchorOperation, DRItems.HourAnchor, DRItems.CommentsMA, DRItems.CommentsCE, DRItems.CommentsCO, DRItems.DraftFWD, DRItems.DraftAFT, DRItems.GarbageDischarged, DRItems.FWSupplied, DRItems.FWOnBoard, DRItems.FreeDWT, DRItems.FreeVolume, DRItems.PilotsNo, DRItems.TugsNo, DRItems.DRI_TimeType, DRItems.Distance, DRHeaders.Comments, DRHeaders.Status, DRHeaders.OwnerVoyageNumber, DRHeaders.ChartererVoyageNumber, DRHeaders.MasterName, DRHeaders.CEName, DRHeaders.COName FROM DRItems INNER JOIN DRHeaders ON DRItems.OwnerNumber=DRHeaders.Number AND DRItems.IsDeleted='False' ORDER BY DRItems.OwnerNumber, DRItems.Count ASC"
            Case "F"
                ' The join gives one row per fuel operation that is not kind 'C'. An item repeats
                ' once per operation, and items with no such operation are left out of the
                ' grouping entirely. Periods are therefore built only from items that had one.
                sSQLCmd = "SELECT DRItems.ItemStamp, DRItems.OwnerNumber, DRItems.Count, DRItems.Type, DRItems.DateBegin, DRItems.DateEnd, DRItems.HourBegin, DRItems.HourEnd, DRItems.HourEOSP, DRItems.HourCOSP, DRItems.HourBerthed, DRItems.HourUnberthed, DRItems.PortName, DRItems.DateDiscBegin, DRItems.DateDiscEnd, DRItems.DateLoadBegin, DRItems.DateLoadEnd, DRItems.HourDiscBegin, DRItems.HourDiscEnd, DRItems.HourLoadBegin, DRItems.HourLoadEnd, DRItems.AnchorOperation, DRItems.HourAnchor, DRItems.CommentsMA, DRItems.CommentsCE, DRItems.CommentsCO, DRItems.DraftFWD, DRItems.DraftAFT, DRItems.GarbageDischarged, DRItems.FWSupplied, DRItems.FWOnBoard, DRItems.FreeDWT, DRItems.FreeVolume, DRItems.PilotsNo, DRItems.TugsNo, DRItems.DRI_TimeType, DRItems.Distance, DRHeaders.Comments, DRHeaders.Status, DRHeaders.OwnerVoyageNumber, DRHeaders.ChartererVoyageNumber, DRHeaders.MasterName, DRHeaders.CEName, DRHeaders.COName, DRFuelOperation.FuelName, DRFuelOperation.OperationKind, DRFuelOperation.Quantity FROM DRItems, DRHeaders, DRFuelOperation WHERE DRItems.OwnerNumber=DRHeaders.Number AND DRFuelOperation.DRItemItemStamp=DRItems.ItemStamp AND DRFuelOperation.OperationKind<>'C' AND DRFuelOperation.IsDeleted='False' AND DRItems.IsDeleted='False' ORDER BY DRItems.OwnerNumber, DRItems.Count ASC"
            Case "O"
                ' Like the fuel join but over oil operations. Only the oil name and kind are
                ' selected, and that is all the "O" branches of the grouping read.
                sSQLCmd = "SELECT DRItems.ItemStamp, DRItems.OwnerNumber, DRItems.Count, DRItems.Type, DRItems.DateBegin, DRItems.DateEnd, DRItems.HourBegin, DRItems.HourEnd, DRItems.HourEOSP, DRItems.HourCOSP, DRItems.HourBerthed, DRItems.HourUnberthed, DRItems.PortName, DRItems.DateDiscBegin, DRItems.DateDiscEnd, DRItems.DateLoadBegin, DRItems.DateLoadEnd, DRItems.HourDiscBegin, DRItems.HourDiscEnd, DRItems.HourLoadBegin, DRItems.HourLoadEnd, DRItems.AnchorOperation, DRItems.HourAnchor, DRItems.CommentsMA, DRItems.CommentsCE, DRItems.CommentsCO, DRItems.DraftFWD, DRItems.DraftAFT, DRItems.GarbageDischarged, DRItems.FWSupplied, DRItems.FWOnBoard, DRItems.FreeDWT, DRItems.FreeVolume, DRItems.PilotsNo, DRItems.TugsNo, DRItems.DRI_TimeType, DRItems.Distance, DRHeaders.Comments, DRHeaders.Status, DRHeaders.OwnerVoyageNumber, DRHeaders.ChartererVoyageNumber, DRHeaders.MasterName, DRHeaders.CEName, DRHeaders.COName, DROilOperation.OilName, DROilOperation.OperationKind FROM DRItems, DRHeaders, DROilOperation WHERE DRItems.OwnerNumber=DRHeaders.Number AND DROilOperation.DRItemItemStamp=DRItems.ItemStamp AND DROilOperation.OperationKind<>'C' AND DROilOperation.IsDeleted='False' AND DRItems.IsDeleted='False' ORDER BY DRItems.OwnerNumber, DRItems.Count ASC"
            Case "C"
                ' Only Port entries with at least one cargo operation take part. Two such entries
                ' with the same status, voyage and port join into one period even if other entries
                ' lay between them.
                sSQLCmd = "SELECT DRItems.ItemStamp, DRItems.OwnerNumber, DRItems.Count, DRItems.Type, DRItems.DateBegin, DRItems.DateEnd, DRItems.HourBegin, DRItems.HourEnd, DRItems.HourEOSP, DRItems.HourCOSP, DRItems.HourBerthed, DRItems.HourUnberthed, DRItems.PortName, DRItems.DateDiscBegin, DRItems.DateDiscEnd, DRItems.DateLoadBegin, DRItems.DateLoadEnd, DRItems.HourDiscBegin, DRItems.HourDiscEnd, DRItems.HourLoadBegin, DRItems.HourLoadEnd, DRItems.AnchorOperation, DRItems.HourAnchor, DRItems.CommentsMA, DRItems.CommentsCE, DRItems.CommentsCO, DRItems.DraftFWD, DRItems.DraftAFT, DRItems.GarbageDischarged, DRItems.FWSupplied, DRItems.FWOnBoard, DRItems.FreeDWT, DRItems.FreeVolume, DRItems.PilotsNo, DRItems.TugsNo, DRItems.DRI_TimeType, DRItems.Distance, DRHeaders.Comments, DRHeaders.Status, DRHeaders.OwnerVoyageNumber, DRHeaders.ChartererVoyageNumber, DRHeaders.MasterName, DRHeaders.CEName, DRHeaders.COName, DRCargoOperation.CargoName, DRCargoOperation.OperationKind, DRCargoOperation.Quantity FROM DRItems, DRHeaders, DRCargoOperation WHERE DRItems.OwnerNumber=DRHeaders.Number AND DRCargoOperation.DRItemItemStamp=DRItems.ItemStamp AND DRCargoOperation.IsDeleted='False' AND DRItems.IsDeleted='False' AND DRItems.Type='Port' ORDER BY DRItems.OwnerNumber, DRItems.Count ASC"
            Case Else
                sSQLCmd = "SELECT DRItems.ItemStamp, DRItems.OwnerNumber, DRItems.Count, DRItems.Type, DRItems.DateBegin, DRItems.DateEnd, DRItems.HourBegin, DRItems.HourEnd, DRItems.HourEOSP, DRItems.HourCOSP, DRItems.HourBerthed, DRItems.HourUnberthed, DRItems.PortName, DRItems.DateDiscBegin, DRItems.DateDiscEnd, DRItems.DateLoadBegin, DRItems.DateLoadEnd, DRItems.HourDiscBegin, DRItems.HourDiscEnd, DRItems.HourLoadBegin, DRItems.HourLoadEnd, DRItems.AnchorOperation, DRItems.HourAnchor, DRItems.CommentsMA, DRItems.CommentsCE, DRItems.CommentsCO, DRItems.DraftFWD, DRItems.DraftAFT, DRItems.GarbageDischarged, DRItems.FWSupplied, DRItems.FWOnBoard, DRItems.FreeDWT, DRItems.FreeVolume, DRItems.PilotsNo, DRItems.TugsNo, DRItems.DRI_TimeType, DRItems.Distance, DRHeaders.Comments, DRHeaders.Status, DRHeaders.OwnerVoyageNumber, DRHeaders.ChartererVoyageNumber, DRHeaders.MasterName, DRHeaders.CEName, DRHeaders.COName FROM DRItems INNER JOIN DRHeaders ON DRItems.OwnerNumber=DRHeaders.Number AND DRItems.IsDeleted='False' ORDER BY DRItems.OwnerNumber, DRItems.Count ASC"
        End Select

        _ConnectionString = DatabaseConnectionString
        ' An empty connection string ends construction with FilterType stored and the list empty.
        If _ConnectionString = "" Then Exit Sub

        Dim oDRCalendarItem As clsDRCalendarItem
        ' The list field is created by its initializer before the constructor body runs, so Clear
        ' acts on an existing, empty list.
        DRCalendarItemList.Clear()

        ' Created outside the Try. A malformed connection string makes the SqlConnection
        ' constructor throw ArgumentException, which then reaches the caller instead of the
        ' message box below.
        Dim CN As New SqlConnection(_ConnectionString)
        Dim CMD As New SqlCommand(sSQLCmd, CN)

        ' Any exception in grouping or the lookups shows one message. The list then keeps the
        ' periods added before the failure.
        Try
            ' A failed Open goes to the outer Catch, which shows the error and leaves the list
            ' empty.
            CN.Open()
            Dim RD As SqlDataReader = CMD.ExecuteReader
            ' True only until the first row has been handled. Nothing sets it back, so the
            ' first-row block runs at most once per construction.
            Dim NewItem As Boolean = True
            ' Each row either opens a new period or merges into the current one. The joined "F",
            ' "O" and "C" queries repeat a DR item once per operation. That is why many totals
            ' below are guarded by comparing the row's ItemStamp with the stamp stored from the
            ' previous row.
            While RD.Read
                ' An empty status leaves VoyageNumberNew as the previous row set it. The empty
                ' status still differs from the tracked Status, so the row starts its own period.
                If RD("Status").ToString <> "" Then
                    Select Case RD("Status").ToString
                        Case "On hire"
                            ' On-hire periods take the owner's voyage number, T/C-out periods take
                            ' the charterer's, and every other status gets "-none-".
                            VoyageNumberNew = RD("OwnerVoyageNumber").ToString
                        Case "On hire noncommercial"
                            VoyageNumberNew = RD("OwnerVoyageNumber").ToString
                        Case "On hire T/C out"
                            VoyageNumberNew = RD("ChartererVoyageNumber").ToString
                        Case "On hire T/C out noncommercial"
                            VoyageNumberNew = RD("ChartererVoyageNumber").ToString
                        Case "Off hire"
                            VoyageNumberNew = "-none-"
                        Case "Off hire T/C out"
                            VoyageNumberNew = "-none-"
                        Case "Off hire Shipyard"
                            VoyageNumberNew = "-none-"
                        Case Else : VoyageNumberNew = "-none-"
                    End Select
                End If

                ' Only the very first row of the result takes this branch. That row then also
                ' falls into the grouping block below, matches the values it just stored, and goes
                ' through the merge branch. The stamp and full-text checks there keep it from
                ' being counted twice.
                If NewItem = True Then
                    oDRCalendarItem = New clsDRCalendarItem(_ConnectionString)
                    ' Clearing here covers the first period. Every later period clears the sets at
                    ' the point where it opens.
                    SortedListCargoLoaded.Clear()
                    SortedListCargoDischarged.Clear()
                    Count = 1
                    With oDRCalendarItem
                        ' NumberFrom and NumberTo start equal. With owner number 12 the range text
                        ' is "12 to 12". Merging entries 13 and 14 later moves only NumberTo,
                        ' giving "12 to 14".
                        .NumberFrom = RD("OwnerNumber").ToString
                        .NumberTo = RD("OwnerNumber").ToString
                        .NumberFromTo = .NumberFrom & " to " & .NumberTo
                        .Status = RD("Status").ToString
                        .Type = RD("Type").ToString
                        .DateBegin = RD("DateBegin")
                        .HourBegin = RD("HourBegin").ToString
                        ' Each row has a single DRI_TimeType, so the time type stored beside any
                        ' hour is the type of the row that supplied that hour.
                        .HourBeginTimeType = RD("DRI_TimeType").ToString
                        .DateEnd = RD("DateEnd")
                        .HourEnd = RD("HourEnd").ToString
                        .HourEndTimeType = RD("DRI_TimeType").ToString
                        ' Built from DateEnd, so a period is filed under the month in which it
                        ' ends. A period ending in March 2023 gives text that starts with "2023 -
                        ' " and ends with " (March)" under an English culture.
                        .YearMonth = Year(.DateEnd).ToString & " - " & NumExtender(Month(.DateEnd).ToString, 2) & " (" & MonthName(.DateEnd.Month, False) & ")"
                        .VoyageNumber = VoyageNumberNew
                        .MasterName = RD("MasterName").ToString
                        .CEName = RD("CEName").ToString
                        .COName = RD("COName").ToString
                        ' Type decides which group of hour and port fields is filled. Sea, Port
                        ' and Anchor each have a block, and entries of any other type fill none of
                        ' them.
                        If .Type = "Sea" Then
                            ' Only five-character hour values are taken. Anything empty or of
                            ' another length leaves the hour and its time type unset.
                            If RD("HourCOSP").ToString.Length = 5 Then
                                .HourCOSP = RD("HourCOSP").ToString
                                .HourCOSPTimeType = RD("DRI_TimeType").ToString
                            End If
                            If RD("HourEOSP").ToString.Length = 5 Then
                                .HourEOSP = RD("HourEOSP").ToString
                                .HourEOSPTimeType = RD("DRI_TimeType").ToString
                            End If
                        End If
                        If .Type = "Port" Then
                            If RD("HourBerthed").ToString.Length = 5 Then
                                .HourBerthed = RD("HourBerthed").ToString
                                .HourBerthedTimeType = RD("DRI_TimeType").ToString
                            End If
                            If RD("HourUnberthed").ToString.Length = 5 Then
                                .HourUnberthed = RD("HourUnberthed").ToString
                                .HourUnberthedTimeType = RD("DRI_TimeType").ToString
                            End If
                            ' The port name is stored only on Port periods. Grouping still
                            ' compares PortName on every row, so a change of that column on other
                            ' entry types also starts a new period.
                            .PortName = RD("PortName").ToString
                            If RD("HourDiscBegin").ToString.Length = 5 Then
                                ' Keeps the first 10 characters of the date as the current culture
                                ' writes it. A shorter string throws, and the outer Catch then
                                ' ends the whole load.
                                .DischCommDate = RD("DateDiscBegin").ToString.Substring(0, 10)
                                .DischCommHour = RD("HourDiscBegin").ToString
                                .DischCommHourTimeType = RD("DRI_TimeType").ToString
                            End If
                            If RD("HourDiscEnd").ToString.Length = 5 Then
                                .DischCompDate = RD("DateDiscEnd").ToString.Substring(0, 10)
                                .DischCompHour = RD("HourDiscEnd").ToString
                                .DischCompHourTimeType = RD("DRI_TimeType").ToString
                            End If
                            If RD("HourLoadBegin").ToString.Length = 5 Then
                                .LoadCommDate = RD("DateLoadBegin").ToString.Substring(0, 10)
                                .LoadCommHour = RD("HourLoadBegin").ToString
                                .LoadCommHourTimeType = RD("DRI_TimeType").ToString
                            End If
                            If RD("HourLoadEnd").ToString.Length = 5 Then
                                .LoadCompDate = RD("DateLoadEnd").ToString.Substring(0, 10)
                                .LoadCompHour = RD("HourLoadEnd").ToString
                                .LoadCompHourTimeType = RD("DRI_TimeType").ToString
                            End If
                            ' Arrival drafts come from the departure drafts of the latest earlier
                            ' Port period, found by scanning the list backwards. If the list has
                            ' periods but none of them is Port, arrival drafts stay unset. Only
                            ' with an empty list does this row's own draft serve as arrival.
                            If DRCalendarItemList.Count > 0 Then
                                For i = DRCalendarItemList.Count - 1 To 0 Step -1
                                    If DRCalendarItemList.Item(i).Type = "Port" Then
                                        .DraftFWDArr = DRCalendarItemList.Item(i).DraftFWDDep
                                        .DraftAFTArr = DRCalendarItemList.Item(i).DraftAFTDep
                                        Exit For
                                    End If
                                Next
                            Else
                                ' In the first-row block the list is always empty, so a Port first
                                ' row always takes this branch. Its arrival drafts therefore equal
                                ' the departure drafts set just below.
                                .DraftFWDArr = RD("DraftFWD")
                                .DraftAFTArr = RD("DraftAFT")
                            End If
                            ' FWOnBoardArr gets the raw value here and is not recomputed in this
                            ' block. The same row then passes through the merge branch, which sets
                            ' it to departure minus supplied. With 120 on board and 30 supplied it
                            ' becomes 90.
                            .FWOnBoardArr = RD("FWOnboard")
                            .DraftFWDDep = RD("DraftFWD")
                            .DraftAFTDep = RD("DraftAFT")
                            .FWOnBoardDep = RD("FWOnboard")
                            .FreeDWT = RD("FreeDWT")
                            .FreeVolume = RD("FreeVolume")
                            ' Added without a stamp check because the item is new. When this row
                            ' then reaches the merge branch, ItemStamp already equals its stamp,
                            ' so fresh water and garbage are not added a second time.
                            .FWSupplied += CSng(RD("FWSupplied"))
                            .GarbageDischarged += CSng(RD("GarbageDischarged"))

                        End If

                        If .Type = "Anchor" Then
                            If RD("HourAnchor").ToString.Length = 5 Then
                                ' Only the two operation texts below are recognised. Any other
                                ' value leaves both anchor records unset for this entry, even
                                ' though the hour has five characters.
                                Select Case RD("AnchorOperation").ToString
                                    Case "Anchor dropped"
                                        ' Both anchor dates are taken from the entry's DateBegin.
                                        ' HourAnchor holds the hour.
                                        .AnchorOperationDrop = RD("DateBegin").ToString.Substring(0, 10)
                                        .HourAnchorDrop = RD("HourAnchor").ToString
                                        .HourAnchorDropTimeType = RD("DRI_TimeType").ToString
                                    Case "Anchor up"
                                        .AnchorOperationUp = RD("DateBegin").ToString.Substring(0, 10)
                                        .HourAnchorUp = RD("HourAnchor").ToString
                                        .HourAnchorUpTimeType = RD("DRI_TimeType").ToString
                                End Select
                            End If
                        End If
                        ' Each entry's comment is stored as "<short date of DateEnd> > text; " in
                        ' the current culture's date format. Empty comments add nothing.
                        If RD("Comments").ToString <> "" Then .CommentsGEN &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("Comments").ToString & "; "
                        If RD("CommentsMA").ToString <> "" Then .CommentsMA &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsMA").ToString & "; "
                        If RD("CommentsCE").ToString <> "" Then .CommentsCE &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsCE").ToString & "; "
                        If RD("CommentsCO").ToString <> "" Then .CommentsCO &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsCO").ToString & "; "
                        ' This is the first row, so it needs no stamp check. Later rows for the
                        ' same item are filtered in the merge branch.
                        .DistanceGone += CSng(RD("Distance"))

                        ' Fuel and oil names are appended here with no duplicate check, because
                        ' each joined row is a separate operation. The merge pass of this same row
                        ' skips the name because the field then equals it exactly.
                        Select Case FilterType
                            Case "F"
                                Select Case RD("OperationKind").ToString
                                    Case "D" : .FuelsDeliveries &= RD("FuelName").ToString + ", "
                                    Case "S" : .FuelsSurveys &= RD("FuelName").ToString + ", "
                                End Select
                            Case "O"
                                Select Case RD("OperationKind").ToString
                                    Case "D" : .OilsDeliveries &= RD("OilName").ToString + ", "
                                    Case "S" : .OilsSurveys &= RD("OilName").ToString + ", "
                                End Select
                            Case "C"
                                ' VB's And evaluates both sides, so CSng(Quantity) runs for every
                                ' row and not only for kind "L". A null Quantity gives DBNull,
                                ' which CSng cannot convert, and the resulting exception goes to
                                ' the outer Catch.
                                If RD("OperationKind").ToString = "L" And CSng(RD("Quantity")) <> 0 Then
                                    Try
                                        ' SortedList.Add throws on a key already present, and the
                                        ' empty Catch swallows that. Each cargo name is kept once
                                        ' per period, in key order.
                                        SortedListCargoLoaded.Add(RD("CargoName").ToString, RD("CargoName").ToString)
                                    Catch ex As Exception
                                    End Try
                                End If
                                If RD("OperationKind").ToString = "D" And CSng(RD("Quantity")) <> 0 Then
                                    Try
                                        SortedListCargoDischarged.Add(RD("CargoName").ToString, RD("CargoName").ToString)
                                    Catch ex As Exception
                                    End Try
                                End If
                        End Select
                    End With
                    ' These values describe the row just handled. The grouping block compares the
                    ' next row against them to decide whether a new period starts.
                    Status = RD("Status").ToString
                    VoyageNumber = VoyageNumberNew
                    DRType = RD("Type").ToString
                    PortName = RD("PortName").ToString
                    ItemStamp = RD("ItemStamp").ToString
                    ' From here on every row, this one included, goes through the grouping block
                    ' below.
                    NewItem = False
                End If

                ' The two cases contain the same code apart from the test that decides when a new
                ' period starts. A change to one case's field handling has its twin in the other
                ' case.
                Select Case IsTimetableVessel
                    Case False

                        ' A new period starts when status, voyage, entry type or port differs from
                        ' the previous row. Rows arrive in OwnerNumber and Count order, so a
                        ' period is always a run of consecutive entries.
                        If RD("Status").ToString <> Status Or VoyageNumberNew <> VoyageNumber Or RD("Type").ToString <> DRType Or RD("PortName").ToString <> PortName Then
                            Count += 1
                            For i = 0 To SortedListCargoLoaded.Count - 1
                                ' The finished period gets its cargo names as "A, B, " in sorted
                                ' order before it is added. The sets are then cleared for the next
                                ' period.
                                oDRCalendarItem.CargoLoaded &= SortedListCargoLoaded.ElementAt(i).Value.ToString & ", "
                            Next
                            For i = 0 To SortedListCargoDischarged.Count - 1
                                oDRCalendarItem.CargoDischarged &= SortedListCargoDischarged.ElementAt(i).Value.ToString & ", "
                            Next
                            ' The finished period is added only after its cargo names are flushed.
                            ' List order therefore follows the order in which periods closed,
                            ' which is the OwnerNumber and Count order of the rows.
                            DRCalendarItemList.Add(oDRCalendarItem)
                            ' The new period starts from a fresh object. Apart from the arrival
                            ' drafts found by the backward scan, nothing carries over from earlier
                            ' periods.
                            oDRCalendarItem = New clsDRCalendarItem(_ConnectionString)
                            SortedListCargoLoaded.Clear()
                            SortedListCargoDischarged.Clear()
                            Count = 1
                            With oDRCalendarItem
                                ' The row that triggers the split becomes the first entry of the
                                ' new period and fills the same begin and end fields as the
                                ' first-row block.
                                .NumberFrom = RD("OwnerNumber").ToString
                                .NumberTo = RD("OwnerNumber").ToString
                                .NumberFromTo = .NumberFrom & " to " & .NumberTo
                                .Status = RD("Status").ToString
                                .Type = RD("Type").ToString
                                .DateBegin = RD("DateBegin")
                                .HourBegin = RD("HourBegin").ToString
                                .HourBeginTimeType = RD("DRI_TimeType").ToString
                                .DateEnd = RD("DateEnd")
                                .HourEnd = RD("HourEnd").ToString
                                .HourEndTimeType = RD("DRI_TimeType").ToString
                                ' Recomputed whenever DateEnd moves, so a period that runs into a
                                ' new month is filed under that month.
                                .YearMonth = Year(.DateEnd).ToString & " - " & NumExtender(Month(.DateEnd).ToString, 2) & " (" & MonthName(.DateEnd.Month, False) & ")"
                                .VoyageNumber = VoyageNumberNew
                                .MasterName = RD("MasterName").ToString
                                .CEName = RD("CEName").ToString
                                .COName = RD("COName").ToString
                                ' The Sea and Port blocks here match the first-row block. Only the
                                ' arrival water calculation and the stamp checks on the supplied
                                ' totals differ.
                                If .Type = "Sea" Then
                                    If RD("HourCOSP").ToString.Length = 5 Then
                                        .HourCOSP = RD("HourCOSP").ToString
                                        .HourCOSPTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourEOSP").ToString.Length = 5 Then
                                        .HourEOSP = RD("HourEOSP").ToString
                                        .HourEOSPTimeType = RD("DRI_TimeType").ToString
                                    End If
                                End If
                                If .Type = "Port" Then
                                    If RD("HourBerthed").ToString.Length = 5 Then
                                        .HourBerthed = RD("HourBerthed").ToString
                                        .HourBerthedTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourUnberthed").ToString.Length = 5 Then
                                        .HourUnberthed = RD("HourUnberthed").ToString
                                        .HourUnberthedTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    .PortName = RD("PortName").ToString
                                    If RD("HourDiscBegin").ToString.Length = 5 Then
                                        .DischCommDate = RD("DateDiscBegin").ToString.Substring(0, 10)
                                        .DischCommHour = RD("HourDiscBegin").ToString
                                        .DischCommHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourDiscEnd").ToString.Length = 5 Then
                                        .DischCompDate = RD("DateDiscEnd").ToString.Substring(0, 10)
                                        .DischCompHour = RD("HourDiscEnd").ToString
                                        .DischCompHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourLoadBegin").ToString.Length = 5 Then
                                        .LoadCommDate = RD("DateLoadBegin").ToString.Substring(0, 10)
                                        .LoadCommHour = RD("HourLoadBegin").ToString
                                        .LoadCommHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourLoadEnd").ToString.Length = 5 Then
                                        .LoadCompDate = RD("DateLoadEnd").ToString.Substring(0, 10)
                                        .LoadCompHour = RD("HourLoadEnd").ToString
                                        .LoadCompHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    ' The period just closed is already in the list at this point.
                                    ' If it was a Port period, its departure drafts become this
                                    ' period's arrival drafts.
                                    If DRCalendarItemList.Count > 0 Then
                                        For i = DRCalendarItemList.Count - 1 To 0 Step -1
                                            If DRCalendarItemList.Item(i).Type = "Port" Then
                                                .DraftFWDArr = DRCalendarItemList.Item(i).DraftFWDDep
                                                .DraftAFTArr = DRCalendarItemList.Item(i).DraftAFTDep
                                                Exit For
                                            End If
                                        Next
                                    Else
                                        .DraftFWDArr = RD("DraftFWD")
                                        .DraftAFTArr = RD("DraftAFT")
                                    End If
                                    .FWOnBoardArr = RD("FWOnboard")
                                    .DraftFWDDep = RD("DraftFWD")
                                    .DraftAFTDep = RD("DraftAFT")
                                    .FWOnBoardDep = RD("FWOnboard")
                                    .FreeDWT = RD("FreeDWT")
                                    .FreeVolume = RD("FreeVolume")
                                    ' VB gives all comparison operators one precedence level and
                                    ' evaluates them left to right, so this reads as (ItemStamp <>
                                    ' stamp) = True. Only the first row of each DR item adds its
                                    ' fresh water and garbage, even when the joined operation
                                    ' table repeats that item once per operation.
                                    If ItemStamp <> RD("ItemStamp").ToString = True Then
                                        .FWSupplied += CSng(RD("FWSupplied"))
                                        .GarbageDischarged += CSng(RD("GarbageDischarged"))
                                    End If
                                    ' Arrival fresh water is worked back from departure. With 120
                                    ' on board at departure and 30 supplied during the period,
                                    ' arrival is 90. This replaces the raw value set a few lines
                                    ' above.
                                    .FWOnBoardArr = .FWOnBoardDep - .FWSupplied
                                End If

                                If .Type = "Anchor" Then
                                    If RD("HourAnchor").ToString.Length = 5 Then
                                        Select Case RD("AnchorOperation").ToString
                                            Case "Anchor dropped"
                                                .AnchorOperationDrop = RD("DateBegin").ToString.Substring(0, 10)
                                                .HourAnchorDrop = RD("HourAnchor").ToString
                                                .HourAnchorDropTimeType = RD("DRI_TimeType").ToString
                                            Case "Anchor up"
                                                .AnchorOperationUp = RD("DateBegin").ToString.Substring(0, 10)
                                                .HourAnchorUp = RD("HourAnchor").ToString
                                                .HourAnchorUpTimeType = RD("DRI_TimeType").ToString
                                        End Select
                                    End If
                                End If

                                ' This branch guards comments only by the stamp. There is no
                                ' full-text test, because the period object has just been created.
                                If RD("Comments").ToString <> "" And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsGEN &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("Comments").ToString & "; "
                                If RD("CommentsMA").ToString <> "" And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsMA &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsMA").ToString & "; "
                                If RD("CommentsCE").ToString <> "" And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsCE &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsCE").ToString & "; "
                                If RD("CommentsCO").ToString <> "" And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsCO &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsCO").ToString & "; "
                                ' Distance is added once per DR item. The first joined row of an
                                ' item counts, and the repeats that follow it do not.
                                If ItemStamp <> (RD("ItemStamp").ToString) = True Then .DistanceGone += CSng(RD("Distance"))

                                Select Case FilterType
                                    Case "F"
                                        Select Case RD("OperationKind").ToString
                                            Case "D" : .FuelsDeliveries &= RD("FuelName").ToString + ", "
                                            Case "S" : .FuelsSurveys &= RD("FuelName").ToString + ", "
                                        End Select
                                    Case "O"
                                        Select Case RD("OperationKind").ToString
                                            Case "D" : .OilsDeliveries &= RD("OilName").ToString + ", "
                                            Case "S" : .OilsSurveys &= RD("OilName").ToString + ", "
                                        End Select
                                    Case "C"
                                        If RD("OperationKind").ToString = "L" And CSng(RD("Quantity")) <> 0 Then
                                            Try
                                                SortedListCargoLoaded.Add(RD("CargoName").ToString, RD("CargoName").ToString)
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        If RD("OperationKind").ToString = "D" And CSng(RD("Quantity")) <> 0 Then
                                            Try
                                                SortedListCargoDischarged.Add(RD("CargoName").ToString, RD("CargoName").ToString)
                                            Catch ex As Exception
                                            End Try
                                        End If
                                End Select
                            End With
                            Status = RD("Status").ToString
                            VoyageNumber = VoyageNumberNew
                            DRType = RD("Type").ToString
                            PortName = RD("PortName").ToString
                            ' The new-period branch also ends by storing the stamp, so a repeat of
                            ' this item on the next row fails the stamp checks in the merge
                            ' branch.
                            ItemStamp = RD("ItemStamp").ToString
                        Else
                            ' Merging keeps the period's begin values and moves its end values to
                            ' this row. Status, type, port and voyage are not rewritten, because
                            ' the test above found them equal.
                            With oDRCalendarItem
                                Count += 1
                                .NumberTo = RD("OwnerNumber").ToString
                                .NumberFromTo = .NumberFrom & " to " & .NumberTo
                                ' DateEnd and HourEnd move forward with every merged row, while
                                ' DateBegin and HourBegin stay from the period's first entry.
                                .DateEnd = RD("DateEnd")
                                .HourEnd = RD("HourEnd").ToString
                                .HourEndTimeType = RD("DRI_TimeType").ToString
                                ' DateEnd has just moved to this entry, so the month label follows
                                ' it.
                                .YearMonth = Year(.DateEnd).ToString & " - " & NumExtender(Month(.DateEnd).ToString, 2) & " (" & MonthName(.DateEnd.Month, False) & ")"
                                ' Names follow the latest entry, so a crew change within a period
                                ' shows the last names reported.
                                .MasterName = RD("MasterName").ToString
                                .CEName = RD("CEName").ToString
                                .COName = RD("COName").ToString
                                ' Only end-of-passage is refreshed on merge. Commencement of sea
                                ' passage stays as the first entry of the period had it.
                                If .Type = "Sea" Then
                                    If RD("HourEOSP").ToString.Length = 5 Then
                                        .HourEOSP = RD("HourEOSP").ToString
                                        .HourEOSPTimeType = RD("DRI_TimeType").ToString
                                    End If
                                End If
                                ' Unberthing, cargo times and departure figures follow the latest
                                ' entry. Berthing time and port name stay from the first entry.
                                If .Type = "Port" Then
                                    If RD("HourUnberthed").ToString.Length = 5 Then
                                        .HourUnberthed = RD("HourUnberthed").ToString
                                        .HourUnberthedTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourDiscBegin").ToString.Length = 5 Then
                                        .DischCommDate = RD("DateDiscBegin").ToString.Substring(0, 10)
                                        .DischCommHour = RD("HourDiscBegin").ToString
                                        .DischCommHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourDiscEnd").ToString.Length = 5 Then
                                        .DischCompDate = RD("DateDiscEnd").ToString.Substring(0, 10)
                                        .DischCompHour = RD("HourDiscEnd").ToString
                                        .DischCompHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourLoadBegin").ToString.Length = 5 Then
                                        .LoadCommDate = RD("DateLoadBegin").ToString.Substring(0, 10)
                                        .LoadCommHour = RD("HourLoadBegin").ToString
                                        .LoadCommHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourLoadEnd").ToString.Length = 5 Then
                                        .LoadCompDate = RD("DateLoadEnd").ToString.Substring(0, 10)
                                        .LoadCompHour = RD("HourLoadEnd").ToString
                                        .LoadCompHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    ' Departure values follow the latest entry of the period,
                                    ' while arrival drafts keep the values set when the period
                                    ' began.
                                    .DraftFWDDep = RD("DraftFWD")
                                    .DraftAFTDep = RD("DraftAFT")
                                    .FWOnBoardDep = RD("FWOnboard")
                                    .FreeDWT = RD("FreeDWT")
                                    .FreeVolume = RD("FreeVolume")
                                    ' Example: an item with three fuel operations arrives as three
                                    ' rows. Its first row adds, say, 10 to FWSupplied. The next
                                    ' two rows carry the same stamp and add nothing, so the total
                                    ' rises by 10 and not by 30.
                                    If ItemStamp <> RD("ItemStamp").ToString = True Then
                                        .FWSupplied += CSng(RD("FWSupplied"))
                                        .GarbageDischarged += CSng(RD("GarbageDischarged"))
                                    End If
                                    ' Recomputed on every merged row, because both the departure
                                    ' figure and the supplied total can change. For example,
                                    ' departure 80 with 50 supplied gives arrival 30.
                                    .FWOnBoardArr = .FWOnBoardDep - .FWSupplied
                                End If

                                ' A merged Anchor period can gather both records. A drop entry
                                ' fills the drop fields and a later up entry fills the up fields.
                                ' A second drop entry in the same period overwrites the first.
                                If .Type = "Anchor" Then
                                    If RD("HourAnchor").ToString.Length = 5 Then
                                        Select Case RD("AnchorOperation").ToString
                                            Case "Anchor dropped"
                                                .AnchorOperationDrop = RD("DateBegin").ToString.Substring(0, 10)
                                                .HourAnchorDrop = RD("HourAnchor").ToString
                                                .HourAnchorDropTimeType = RD("DRI_TimeType").ToString
                                            Case "Anchor up"
                                                .AnchorOperationUp = RD("DateBegin").ToString.Substring(0, 10)
                                                .HourAnchorUp = RD("HourAnchor").ToString
                                                .HourAnchorUpTimeType = RD("DRI_TimeType").ToString
                                        End Select
                                    End If
                                End If

                                ' Added once per DR item. The stamp check skips the extra rows a
                                ' joined operation table gives for the same item. The full-text
                                ' check also skips an entry identical to everything gathered so
                                ' far.
                                If RD("Comments").ToString <> "" And .CommentsGEN <> (CDate(RD("DateEnd")).ToShortDateString & " > " & RD("Comments").ToString & "; ") = True And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsGEN &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("Comments").ToString & "; "
                                If RD("CommentsMA").ToString <> "" And .CommentsMA <> (CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsMA").ToString & "; ") = True And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsMA &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsMA").ToString & "; "
                                If RD("CommentsCE").ToString <> "" And .CommentsCE <> (CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsCE").ToString & "; ") = True And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsCE &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsCE").ToString & "; "
                                If RD("CommentsCO").ToString <> "" And .CommentsCO <> (CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsCO").ToString & "; ") = True And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsCO &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsCO").ToString & "; "
                                ' Example: Sea entries with distances 120 and 80 merged into one
                                ' period give DistanceGone 200, however many joined rows each of
                                ' them produced.
                                If ItemStamp <> (RD("ItemStamp").ToString) = True Then .DistanceGone += CSng(RD("Distance"))

                                Select Case FilterType
                                    Case "F"
                                        Select Case RD("OperationKind").ToString
                                            ' Each joined row is a separate operation, so there is
                                            ' no stamp check here. The full-text check only stops
                                            ' a name from being added again when it is all the
                                            ' field holds so far. That is the case for the first
                                            ' row, which the new-item block already recorded.
                                            Case "D" : If RD("FuelName").ToString <> "" And .FuelsDeliveries <> RD("FuelName").ToString + ", " = True Then .FuelsDeliveries &= RD("FuelName").ToString + ", "
                                            Case "S" : If RD("FuelName").ToString <> "" And .FuelsSurveys <> RD("FuelName").ToString + ", " = True Then .FuelsSurveys &= RD("FuelName").ToString + ", "
                                        End Select
                                    Case "O"
                                        Select Case RD("OperationKind").ToString
                                            ' Trace: the first row's name A is stored as "A, " by
                                            ' the first-row block. On that row's pass through here
                                            ' the field equals "A, ", so it is skipped. A later B
                                            ' gives "A, B, ", and a further A is appended again,
                                            ' because the field no longer equals "A, ".
                                            Case "D" : If RD("OilName").ToString <> "" And .OilsDeliveries <> (RD("OilName").ToString & ", ") = True Then .OilsDeliveries &= RD("OilName").ToString + ", "
                                            Case "S" : If RD("OilName").ToString <> "" And .OilsSurveys <> (RD("OilName").ToString & ", ") = True Then .OilsSurveys &= RD("OilName").ToString + ", "
                                        End Select
                                    Case "C"
                                        ' Merged rows add to the same sets, which drop repeated
                                        ' names. A cargo handled by several entries of one period
                                        ' is therefore listed once when the period is flushed.
                                        If RD("OperationKind").ToString = "L" And CSng(RD("Quantity")) <> 0 Then
                                            Try
                                                SortedListCargoLoaded.Add(RD("CargoName").ToString, RD("CargoName").ToString)
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        If RD("OperationKind").ToString = "D" And CSng(RD("Quantity")) <> 0 Then
                                            Try
                                                SortedListCargoDischarged.Add(RD("CargoName").ToString, RD("CargoName").ToString)
                                            Catch ex As Exception
                                            End Try
                                        End If
                                End Select
                                ' Updated last, so every stamp check above compares against the
                                ' previous row rather than this one.
                                ItemStamp = RD("ItemStamp").ToString
                            End With
                        End If

                    Case True

                        ' For timetable vessels a change of voyage number does not start a new
                        ' period. The period keeps the voyage number of its first row.
                        If RD("Status").ToString <> Status Or RD("Type").ToString <> DRType Or RD("PortName").ToString <> PortName Then
                            Count += 1
                            For i = 0 To SortedListCargoLoaded.Count - 1
                                oDRCalendarItem.CargoLoaded &= SortedListCargoLoaded.ElementAt(i).Value.ToString & ", "
                            Next
                            For i = 0 To SortedListCargoDischarged.Count - 1
                                oDRCalendarItem.CargoDischarged &= SortedListCargoDischarged.ElementAt(i).Value.ToString & ", "
                            Next
                            DRCalendarItemList.Add(oDRCalendarItem)
                            oDRCalendarItem = New clsDRCalendarItem(_ConnectionString)
                            SortedListCargoLoaded.Clear()
                            SortedListCargoDischarged.Clear()
                            Count = 1
                            With oDRCalendarItem
                                .NumberFrom = RD("OwnerNumber").ToString
                                .NumberTo = RD("OwnerNumber").ToString
                                .NumberFromTo = .NumberFrom & " to " & .NumberTo
                                .Status = RD("Status").ToString
                                .Type = RD("Type").ToString
                                .DateBegin = RD("DateBegin")
                                .HourBegin = RD("HourBegin").ToString
                                .HourBeginTimeType = RD("DRI_TimeType").ToString
                                .DateEnd = RD("DateEnd")
                                .HourEnd = RD("HourEnd").ToString
                                .HourEndTimeType = RD("DRI_TimeType").ToString
                                .YearMonth = Year(.DateEnd).ToString & " - " & NumExtender(Month(.DateEnd).ToString, 2) & " (" & MonthName(.DateEnd.Month, False) & ")"
                                ' The voyage number comes from the row that opens the period, and
                                ' no merge updates it, so a voyage change inside a timetable
                                ' period does not show on the period.
                                .VoyageNumber = VoyageNumberNew
                                .MasterName = RD("MasterName").ToString
                                .CEName = RD("CEName").ToString
                                .COName = RD("COName").ToString
                                If .Type = "Sea" Then
                                    If RD("HourCOSP").ToString.Length = 5 Then
                                        .HourCOSP = RD("HourCOSP").ToString
                                        .HourCOSPTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourEOSP").ToString.Length = 5 Then
                                        .HourEOSP = RD("HourEOSP").ToString
                                        .HourEOSPTimeType = RD("DRI_TimeType").ToString
                                    End If
                                End If
                                If .Type = "Port" Then
                                    If RD("HourBerthed").ToString.Length = 5 Then
                                        .HourBerthed = RD("HourBerthed").ToString
                                        .HourBerthedTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourUnberthed").ToString.Length = 5 Then
                                        .HourUnberthed = RD("HourUnberthed").ToString
                                        .HourUnberthedTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    .PortName = RD("PortName").ToString
                                    If RD("HourDiscBegin").ToString.Length = 5 Then
                                        .DischCommDate = RD("DateDiscBegin").ToString.Substring(0, 10)
                                        .DischCommHour = RD("HourDiscBegin").ToString
                                        .DischCommHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourDiscEnd").ToString.Length = 5 Then
                                        .DischCompDate = RD("DateDiscEnd").ToString.Substring(0, 10)
                                        .DischCompHour = RD("HourDiscEnd").ToString
                                        .DischCompHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourLoadBegin").ToString.Length = 5 Then
                                        .LoadCommDate = RD("DateLoadBegin").ToString.Substring(0, 10)
                                        .LoadCommHour = RD("HourLoadBegin").ToString
                                        .LoadCommHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourLoadEnd").ToString.Length = 5 Then
                                        .LoadCompDate = RD("DateLoadEnd").ToString.Substring(0, 10)
                                        .LoadCompHour = RD("HourLoadEnd").ToString
                                        .LoadCompHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    ' Arrival drafts come from the latest Port period already in
                                    ' the list, as in the non-timetable case.
                                    If DRCalendarItemList.Count > 0 Then
                                        For i = DRCalendarItemList.Count - 1 To 0 Step -1
                                            If DRCalendarItemList.Item(i).Type = "Port" Then
                                                .DraftFWDArr = DRCalendarItemList.Item(i).DraftFWDDep
                                                .DraftAFTArr = DRCalendarItemList.Item(i).DraftAFTDep
                                                Exit For
                                            End If
                                        Next
                                    Else
                                        .DraftFWDArr = RD("DraftFWD")
                                        .DraftAFTArr = RD("DraftAFT")
                                    End If
                                    .FWOnBoardArr = RD("FWOnboard")
                                    .DraftFWDDep = RD("DraftFWD")
                                    .DraftAFTDep = RD("DraftAFT")
                                    .FWOnBoardDep = RD("FWOnboard")
                                    .FreeDWT = RD("FreeDWT")
                                    .FreeVolume = RD("FreeVolume")
                                    If ItemStamp <> RD("ItemStamp").ToString = True Then
                                        .FWSupplied += CSng(RD("FWSupplied"))
                                        .GarbageDischarged += CSng(RD("GarbageDischarged"))
                                    End If
                                    ' Same arrival rule as the other case: departure water minus
                                    ' the water supplied so far in the period.
                                    .FWOnBoardArr = .FWOnBoardDep - .FWSupplied
                                End If

                                If .Type = "Anchor" Then
                                    If RD("HourAnchor").ToString.Length = 5 Then
                                        Select Case RD("AnchorOperation").ToString
                                            Case "Anchor dropped"
                                                .AnchorOperationDrop = RD("DateBegin").ToString.Substring(0, 10)
                                                .HourAnchorDrop = RD("HourAnchor").ToString
                                                .HourAnchorDropTimeType = RD("DRI_TimeType").ToString
                                            Case "Anchor up"
                                                .AnchorOperationUp = RD("DateBegin").ToString.Substring(0, 10)
                                                .HourAnchorUp = RD("HourAnchor").ToString
                                                .HourAnchorUpTimeType = RD("DRI_TimeType").ToString
                                        End Select
                                    End If
                                End If

                                If RD("Comments").ToString <> "" And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsGEN &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("Comments").ToString & "; "
                                If RD("CommentsMA").ToString <> "" And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsMA &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsMA").ToString & "; "
                                If RD("CommentsCE").ToString <> "" And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsCE &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsCE").ToString & "; "
                                If RD("CommentsCO").ToString <> "" And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsCO &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsCO").ToString & "; "
                                If ItemStamp <> RD("ItemStamp").ToString = True Then .DistanceGone += CSng(RD("Distance"))

                                Select Case FilterType
                                    Case "F"
                                        Select Case RD("OperationKind").ToString
                                            Case "D" : .FuelsDeliveries &= RD("FuelName").ToString + ", "
                                            Case "S" : .FuelsSurveys &= RD("FuelName").ToString + ", "
                                        End Select
                                    Case "O"
                                        Select Case RD("OperationKind").ToString
                                            Case "D" : .OilsDeliveries &= RD("OilName").ToString + ", "
                                            Case "S" : .OilsSurveys &= RD("OilName").ToString + ", "
                                        End Select
                                    Case "C"
                                        If RD("OperationKind").ToString = "L" And CSng(RD("Quantity")) <> 0 Then
                                            Try
                                                SortedListCargoLoaded.Add(RD("CargoName").ToString, RD("CargoName").ToString)
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        If RD("OperationKind").ToString = "D" And CSng(RD("Quantity")) <> 0 Then
                                            Try
                                                SortedListCargoDischarged.Add(RD("CargoName").ToString, RD("CargoName").ToString)
                                            Catch ex As Exception
                                            End Try
                                        End If
                                End Select
                            End With
                            Status = RD("Status").ToString
                            ' VoyageNumber is still tracked here, but the test in this case never
                            ' compares it.
                            VoyageNumber = VoyageNumberNew
                            DRType = RD("Type").ToString
                            PortName = RD("PortName").ToString
                            ItemStamp = RD("ItemStamp").ToString
                        Else
                            ' Merging works as in the non-timetable case. Voyage number and begin
                            ' values stay from the period's first row, and end values follow this
                            ' row.
                            With oDRCalendarItem
                                Count += 1
                                .NumberTo = RD("OwnerNumber").ToString
                                .NumberFromTo = .NumberFrom & " to " & .NumberTo
                                .DateEnd = RD("DateEnd")
                                .HourEnd = RD("HourEnd").ToString
                                .HourEndTimeType = RD("DRI_TimeType").ToString
                                .YearMonth = Year(.DateEnd).ToString & " - " & NumExtender(Month(.DateEnd).ToString, 2) & " (" & MonthName(.DateEnd.Month, False) & ")"
                                .MasterName = RD("MasterName").ToString
                                .CEName = RD("CEName").ToString
                                .COName = RD("COName").ToString
                                If .Type = "Sea" Then
                                    If RD("HourEOSP").ToString.Length = 5 Then
                                        .HourEOSP = RD("HourEOSP").ToString
                                        .HourEOSPTimeType = RD("DRI_TimeType").ToString
                                    End If
                                End If
                                If .Type = "Port" Then
                                    If RD("HourUnberthed").ToString.Length = 5 Then
                                        .HourUnberthed = RD("HourUnberthed").ToString
                                        .HourUnberthedTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourDiscBegin").ToString.Length = 5 Then
                                        .DischCommDate = RD("DateDiscBegin").ToString.Substring(0, 10)
                                        .DischCommHour = RD("HourDiscBegin").ToString
                                        .DischCommHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourDiscEnd").ToString.Length = 5 Then
                                        .DischCompDate = RD("DateDiscEnd").ToString.Substring(0, 10)
                                        .DischCompHour = RD("HourDiscEnd").ToString
                                        .DischCompHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourLoadBegin").ToString.Length = 5 Then
                                        .LoadCommDate = RD("DateLoadBegin").ToString.Substring(0, 10)
                                        .LoadCommHour = RD("HourLoadBegin").ToString
                                        .LoadCommHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    If RD("HourLoadEnd").ToString.Length = 5 Then
                                        .LoadCompDate = RD("DateLoadEnd").ToString.Substring(0, 10)
                                        .LoadCompHour = RD("HourLoadEnd").ToString
                                        .LoadCompHourTimeType = RD("DRI_TimeType").ToString
                                    End If
                                    .DraftFWDDep = RD("DraftFWD")
                                    .DraftAFTDep = RD("DraftAFT")
                                    .FWOnBoardDep = RD("FWOnboard")
                                    .FreeDWT = RD("FreeDWT")
                                    .FreeVolume = RD("FreeVolume")
                                    ' The stamp check keeps repeated joined rows of one item from
                                    ' adding its fresh water and garbage more than once.
                                    If ItemStamp <> RD("ItemStamp").ToString = True Then
                                        .FWSupplied += CSng(RD("FWSupplied"))
                                        .GarbageDischarged += CSng(RD("GarbageDischarged"))
                                    End If
                                    .FWOnBoardArr = .FWOnBoardDep - .FWSupplied
                                End If

                                If .Type = "Anchor" Then
                                    If RD("HourAnchor").ToString.Length = 5 Then
                                        Select Case RD("AnchorOperation").ToString
                                            Case "Anchor dropped"
                                                .AnchorOperationDrop = RD("DateBegin").ToString.Substring(0, 10)
                                                .HourAnchorDrop = RD("HourAnchor").ToString
                                                .HourAnchorDropTimeType = RD("DRI_TimeType").ToString
                                            Case "Anchor up"
                                                .AnchorOperationUp = RD("DateBegin").ToString.Substring(0, 10)
                                                .HourAnchorUp = RD("HourAnchor").ToString
                                                .HourAnchorUpTimeType = RD("DRI_TimeType").ToString
                                        End Select
                                    End If
                                End If

                                If RD("Comments").ToString <> "" And .CommentsGEN <> (CDate(RD("DateEnd")).ToShortDateString & " > " & RD("Comments").ToString & "; ") = True And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsGEN &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("Comments").ToString & "; "
                                If RD("CommentsMA").ToString <> "" And .CommentsMA <> (CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsMA").ToString & "; ") = True And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsMA &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsMA").ToString & "; "
                                If RD("CommentsCE").ToString <> "" And .CommentsCE <> (CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsCE").ToString & "; ") = True And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsCE &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsCE").ToString & "; "
                                If RD("CommentsCO").ToString <> "" And .CommentsCO <> (CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsCO").ToString & "; ") = True And ItemStamp <> RD("ItemStamp").ToString = True Then .CommentsCO &= CDate(RD("DateEnd")).ToShortDateString & " > " & RD("CommentsCO").ToString & "; "
                                If ItemStamp <> RD("ItemStamp").ToString = True Then .DistanceGone += CSng(RD("Distance"))

                                Select Case FilterType
                                    Case "F"
                                        Select Case RD("OperationKind").ToString
                                            ' Same exact-match check as in the non-timetable
                                            ' merge. It only blocks a name when the field holds
                                            ' nothing but that name.
                                            Case "D" : If RD("FuelName").ToString <> "" And .FuelsDeliveries <> RD("FuelName").ToString + ", " = True Then .FuelsDeliveries &= RD("FuelName").ToString + ", "
                                            Case "S" : If RD("FuelName").ToString <> "" And .FuelsSurveys <> RD("FuelName").ToString + ", " = True Then .FuelsSurveys &= RD("FuelName").ToString + ", "
                                        End Select
                                    Case "O"
                                        Select Case RD("OperationKind").ToString
                                            Case "D" : If RD("OilName").ToString <> "" And .OilsDeliveries <> (RD("OilName").ToString & ", ") = True Then .OilsDeliveries &= RD("OilName").ToString + ", "
                                            Case "S" : If RD("OilName").ToString <> "" And .OilsSurveys <> (RD("OilName").ToString & ", ") = True Then .OilsSurveys &= RD("OilName").ToString + ", "
                                        End Select
                                    Case "C"
                                        If RD("OperationKind").ToString = "L" And CSng(RD("Quantity")) <> 0 Then
                                            Try
                                                SortedListCargoLoaded.Add(RD("CargoName").ToString, RD("CargoName").ToString)
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        If RD("OperationKind").ToString = "D" And CSng(RD("Quantity")) <> 0 Then
                                            Try
                                                SortedListCargoDischarged.Add(RD("CargoName").ToString, RD("CargoName").ToString)
                                            Catch ex As Exception
                                            End Try
                                        End If
                                End Select
                                ' Stored last, as in the other merge branch, so the next row's
                                ' stamp checks compare against this row.
                                ItemStamp = RD("ItemStamp").ToString
                            End With
                        End If
                End Select
            End While
            ' The loop only flushes cargo when a period closes, so the last period is flushed
            ' here. With an empty result both sets are empty, these loops do not run, and a
            ' Nothing item is never touched.
            For i = 0 To SortedListCargoLoaded.Count - 1
                oDRCalendarItem.CargoLoaded &= SortedListCargoLoaded.ElementAt(i).Value.ToString & ", "
            Next
            For i = 0 To SortedListCargoDischarged.Count - 1
                oDRCalendarItem.CargoDischarged &= SortedListCargoDischarged.ElementAt(i).Value.ToString & ", "
            Next
            ' No rows means no item was ever created, and then nothing is added.
            If oDRCalendarItem IsNot Nothing Then DRCalendarItemList.Add(oDRCalendarItem)
            ' Reader and connection are closed before the lookups. Each lookup kind opens a new
            ' connection of its own.
            RD.Close()
            CN.Close()

            ' First index that receives lookups in the constructor. Periods before it are left for
            ' GetRemainingData.
            Dim iCounter As Integer = 0

            ' Only the last 200 periods get the date-range lookups here. The number of earlier
            ' periods is kept in RemainingCount for GetRemainingData. With 350 periods iCounter is
            ' 150, indexes 150 to 349 are filled, and RemainingCount is 150.
            If DRCalendarItemList.Count < 200 Then
                iCounter = 0
                _RemainingCount = 0
            Else
                ' With exactly 200 periods this gives 0, so all of them are filled here and
                ' RemainingCount stays 0.
                iCounter = DRCalendarItemList.Count - 200
                _RemainingCount = iCounter
            End If

            ' With filter "F" the fuel names already came from the join, so this lookup is
            ' skipped. Oil and cargo work the same way with "O" and "C".
            If FilterType <> "F" Then
                ' One connection is opened per lookup kind and shared by the commands of every
                ' period in the loop.
                CN = New SqlConnection(_ConnectionString)
                CN.Open()
                ' Each period issues its own query, bounded by the DateHourBegin and DateHourEnd
                ' values its clsDRCalendarItem exposes.
                For i = iCounter To DRCalendarItemList.Count - 1
                    ' The range excludes the begin time and includes the end time. An operation
                    ' stamped exactly at a boundary goes to the period that ends there, and never
                    ' to both neighbours.
                    sSQLCmd = "SELECT FuelName, OperationKind, Quantity, OperationDate FROM DRFuelOperation WHERE OperationDate>@DateTimeFrom AND OperationDate<=@DateTimeTo AND OperationKind<>'C' AND IsDeleted='False'"
                    CMD = New SqlCommand(sSQLCmd, CN)
                    ' AddWithValue sets the parameter type from the value's .NET type, so the
                    ' bounds are sent as the item holds them.
                    CMD.Parameters.AddWithValue("@DateTimeFrom", DRCalendarItemList.Item(i).DateHourBegin)
                    CMD.Parameters.AddWithValue("@DateTimeTo", DRCalendarItemList.Item(i).DateHourEnd)
                    ' If one period fails, the connection is closed, one message is shown and the
                    ' loop stops, so later periods get no fuel data. The Close after the loop then
                    ' runs on a closed connection, which SqlConnection allows.
                    Try
                        RD = CMD.ExecuteReader
                        While RD.Read
                            Select Case RD("OperationKind").ToString
                                Case "D"
                                    ' Deliveries are not deduplicated, so two deliveries of the
                                    ' same fuel inside a period give "X, X, ". Names come in the
                                    ' order the server returns them, since the query has no ORDER
                                    ' BY.
                                    DRCalendarItemList.Item(i).FuelsDeliveries &= RD("FuelName").ToString & ", "
                                Case "S"
                                    ' A survey is stored as "<OperationDate> - <FuelName>:
                                    ' <Quantity> kg, ".
                                    DRCalendarItemList.Item(i).FuelsSurveys &= RD("OperationDate").ToString & " - " & RD("FuelName").ToString & ": " & RD("Quantity").ToString & " kg, "

                            End Select
                        End While
                        ' The reader is closed before the next period's command runs, because the
                        ' same connection serves every command in this loop.
                        RD.Close()
                    Catch ex As Exception
                        CN.Close()
                        XtraMessageBox.Show(ex.Message.ToString, "clsDRCalendar_New_Fuels_DS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit For
                    End Try
                Next
                CN.Close()
            End If


            ' Oil lookups run unless the filter is "O", whose join already supplied the oil names.
            If FilterType <> "O" Then
                CN = New SqlConnection(_ConnectionString)
                CN.Open()
                For i = iCounter To DRCalendarItemList.Count - 1
                    ' Only name and kind are selected, so oil surveys are listed by name alone.
                    ' Fuel surveys, by contrast, carry date and quantity.
                    sSQLCmd = "SELECT OilName, OperationKind FROM DROilOperation WHERE OperationDate>@DateTimeFrom AND OperationDate<=@DateTimeTo AND OperationKind<>'C' AND IsDeleted='False'"
                    CMD = New SqlCommand(sSQLCmd, CN)
                    CMD.Parameters.AddWithValue("@DateTimeFrom", DRCalendarItemList.Item(i).DateHourBegin)
                    CMD.Parameters.AddWithValue("@DateTimeTo", DRCalendarItemList.Item(i).DateHourEnd)
                    Try
                        RD = CMD.ExecuteReader
                        While RD.Read
                            Select Case RD("OperationKind").ToString
                                Case "D"
                                    DRCalendarItemList.Item(i).OilsDeliveries &= RD("OilName").ToString & ", "
                                Case "S"
                                    DRCalendarItemList.Item(i).OilsSurveys &= RD("OilName").ToString & ", "
                            End Select
                        End While
                        RD.Close()
                    Catch ex As Exception
                        CN.Close()
                        XtraMessageBox.Show(ex.Message.ToString, "clsDRCalendar_New_Oils_DS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit For
                    End Try
                Next
                CN.Close()
            End If

            ' Cargo lookups run unless the filter is "C". For every other filter the grouping
            ' never added to the cargo sets, so CargoLoaded and CargoDischarged hold only what
            ' this lookup appends.
            If FilterType <> "C" Then
                CN = New SqlConnection(_ConnectionString)
                CN.Open()
                For i = iCounter To DRCalendarItemList.Count - 1
                    ' Cargo is looked up only for Port periods, matching the Type filter of the
                    ' "C" join.
                    If DRCalendarItemList.Item(i).Type = "Port" Then

                        ' The sets are reused from the grouping pass and cleared per period, so
                        ' names do not carry over between periods.
                        SortedListCargoDischarged.Clear()
                        SortedListCargoLoaded.Clear()

                        ' Rows with zero quantity are excluded, as the join branch does by testing
                        ' Quantity <> 0.
                        sSQLCmd = "SELECT CargoName, OperationKind, Quantity FROM DRCargoOperation WHERE OperationDate>@DateTimeFrom AND OperationDate<=@DateTimeTo AND Quantity<>'0' AND IsDeleted='False'"
                        CMD = New SqlCommand(sSQLCmd, CN)
                        CMD.Parameters.AddWithValue("@DateTimeFrom", DRCalendarItemList.Item(i).DateHourBegin)
                        CMD.Parameters.AddWithValue("@DateTimeTo", DRCalendarItemList.Item(i).DateHourEnd)
                        Try
                            RD = CMD.ExecuteReader
                            While RD.Read
                                ' Kinds other than "D" and "L" are ignored. Each name is kept once
                                ' per period, in key order.
                                Select Case RD("OperationKind").ToString
                                    Case "D"
                                        Try
                                            SortedListCargoDischarged.Add(RD("CargoName").ToString, RD("CargoName").ToString)
                                        Catch ex As Exception
                                        End Try
                                    Case "L"
                                        Try
                                            SortedListCargoLoaded.Add(RD("CargoName").ToString, RD("CargoName").ToString)
                                        Catch ex As Exception
                                        End Try
                                End Select
                            End While
                            RD.Close()

                            ' Names are appended in key order, after anything the period already
                            ' holds.
                            For i1 = 0 To SortedListCargoDischarged.Count - 1
                                DRCalendarItemList.Item(i).CargoDischarged &= SortedListCargoDischarged.ElementAt(i1).Value & ", "
                            Next
                            For i1 = 0 To SortedListCargoLoaded.Count - 1
                                DRCalendarItemList.Item(i).CargoLoaded &= SortedListCargoLoaded.ElementAt(i1).Value & ", "
                            Next

                        Catch ex As Exception
                            CN.Close()
                            XtraMessageBox.Show(ex.Message.ToString, "clsDRCalendar_New_Cargos_DL", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit For
                        End Try
                    End If
                Next
                CN.Close()
            End If
            For i = 0 To DRCalendarItemList.Count - 1
                ' The stored spelling is normalised only after grouping and lookups have run, and
                ' only in the constructor. Grouping therefore still compares the stored value.
                If DRCalendarItemList.Item(i).Type = "Manouvering" Then DRCalendarItemList.Item(i).Type = "Maneuvering"
            Next
        Catch ex As Exception
            ' CN is whichever connection was created last, either the grouping connection or one
            ' of the lookup connections.
            CN.Close()
            XtraMessageBox.Show(ex.Message.ToString, "clsDRCalendar_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the fuel, oil and cargo date-range lookups of the constructor for the periods from
    ''' index 0 up to iCounter. It appends to what each period already holds, and FilterType decides
    ''' which lookups run, just as in the constructor.
    ''' </summary>
    Public Sub GetRemainingData()

        Dim sSQLCmd As String = ""
        Dim i As Integer = 0

        ' Local sets, separate from the constructor's. They are cleared for each Port period
        ' before its query runs.
        Dim SortedListCargoLoaded As SortedList(Of String, String) = New SortedList(Of String, String)()
        Dim SortedListCargoDischarged As SortedList(Of String, String) = New SortedList(Of String, String)()

        ' Without a connection string nothing is queried and the periods stay as they are.
        If _ConnectionString = "" Then Exit Sub

        Dim CN As New SqlConnection(_ConnectionString)
        ' Built with empty text. Each loop below replaces it with a command that carries the real
        ' query.
        Dim CMD As New SqlCommand(sSQLCmd, CN)

        Dim iCounter As Integer = 0

        ' With fewer than 200 periods iCounter is -1, and the loops below do not run.
        If DRCalendarItemList.Count < 200 Then
            iCounter = -1

        Else
            ' Example: with 350 periods iCounter is 149, so indexes 0 to 149 are filled. These are
            ' the 150 periods the constructor counted in RemainingCount and skipped.
            iCounter = DRCalendarItemList.Count - 200 - 1
        End If

        ' Uses the FilterType property, which returns the value the constructor stored unless a
        ' caller has changed it.
        If FilterType <> "F" Then
            CN = New SqlConnection(_ConnectionString)
            CN.Open()
            ' Every field is appended to, so calling this method twice adds the same names again
            ' to the earlier periods.
            For i = 0 To iCounter
                sSQLCmd = "SELECT FuelName, OperationKind, Quantity, OperationDate FROM DRFuelOperation WHERE OperationDate>@DateTimeFrom AND OperationDate<=@DateTimeTo AND OperationKind<>'C' AND IsDeleted='False'"
                CMD = New SqlCommand(sSQLCmd, CN)
                CMD.Parameters.AddWithValue("@ItemStamp", DRCalendarItemList.Item(i).DRCalendarItemStamp)
                CMD.Parameters.AddWithValue("@DateTimeFrom", DRCalendarItemList.Item(i).DateHourBegin)
                CMD.Parameters.AddWithValue("@DateTimeTo", DRCalendarItemList.Item(i).DateHourEnd)
                ' Unlike the constructor, a failure here neither closes the connection nor stops
                ' the loop. Each failing period shows its own message and the next period is
                ' tried.
                Try
                    Dim RD As SqlDataReader = CMD.ExecuteReader
                    While RD.Read
                        Select Case RD("OperationKind").ToString
                            Case "D"
                                DRCalendarItemList.Item(i).FuelsDeliveries &= RD("FuelName").ToString & ", "
                            Case "S"
                                DRCalendarItemList.Item(i).FuelsSurveys &= RD("OperationDate").ToString & " - " & RD("FuelName").ToString & ": " & RD("Quantity").ToString & " kg, "

                        End Select
                    End While
                    RD.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "clsDRCalendar_New_Fuels_DS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Next
            CN.Close()
        End If


        If FilterType <> "O" Then
            CN = New SqlConnection(_ConnectionString)
            CN.Open()
            ' The upper bound is inclusive, so the same iCounter covers the same periods for oil
            ' as for fuel.
            For i = 0 To iCounter
                sSQLCmd = "SELECT OilName, OperationKind FROM DROilOperation WHERE OperationDate>@DateTimeFrom AND OperationDate<=@DateTimeTo AND OperationKind<>'C' AND IsDeleted='False'"
                CMD = New SqlCommand(sSQLCmd, CN)
                CMD.Parameters.AddWithValue("@ItemStamp", DRCalendarItemList.Item(i).DRCalendarItemStamp)
                CMD.Parameters.AddWithValue("@DateTimeFrom", DRCalendarItemList.Item(i).DateHourBegin)
                CMD.Parameters.AddWithValue("@DateTimeTo", DRCalendarItemList.Item(i).DateHourEnd)
                Try
                    Dim RD As SqlDataReader = CMD.ExecuteReader
                    While RD.Read
                        Select Case RD("OperationKind").ToString
                            Case "D"
                                DRCalendarItemList.Item(i).OilsDeliveries &= RD("OilName").ToString & ", "
                            Case "S"
                                DRCalendarItemList.Item(i).OilsSurveys &= RD("OilName").ToString & ", "
                        End Select
                    End While
                    RD.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "clsDRCalendar_New_Oils_DS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Next
            CN.Close()
        End If

        ' Cargo names are added only to Port periods, and each period's sets are cleared before
        ' its query.
        If FilterType <> "C" Then
            CN = New SqlConnection(_ConnectionString)
            CN.Open()
            For i = 0 To iCounter
                If DRCalendarItemList.Item(i).Type = "Port" Then
                    SortedListCargoDischarged.Clear()
                    SortedListCargoLoaded.Clear()

                    sSQLCmd = "SELECT CargoName, OperationKind, Quantity FROM DRCargoOperation WHERE OperationDate>@DateTimeFrom AND OperationDate<=@DateTimeTo AND Quantity<>'0' AND IsDeleted='False'"
                    CMD = New SqlCommand(sSQLCmd, CN)
                    CMD.Parameters.AddWithValue("@DateTimeFrom", DRCalendarItemList.Item(i).DateHourBegin)
                    CMD.Parameters.AddWithValue("@DateTimeTo", DRCalendarItemList.Item(i).DateHourEnd)
                    Try
                        Dim RD As SqlDataReader = CMD.ExecuteReader
                        While RD.Read
                            Select Case RD("OperationKind").ToString
                                Case "D"
                                    Try
                                        SortedListCargoDischarged.Add(RD("CargoName").ToString, RD("CargoName").ToString)
                                    Catch ex As Exception
                                    End Try
                                Case "L"
                                    Try
                                        SortedListCargoLoaded.Add(RD("CargoName").ToString, RD("CargoName").ToString)
                                    Catch ex As Exception
                                    End Try
                            End Select
                        End While
                        RD.Close()

                        ' Discharged names are appended before loaded names, each in key order, as
                        ' in the constructor.
                        For i1 = 0 To SortedListCargoDischarged.Count - 1
                            DRCalendarItemList.Item(i).CargoDischarged &= SortedListCargoDischarged.ElementAt(i1).Value & ", "
                        Next
                        For i1 = 0 To SortedListCargoLoaded.Count - 1
                            DRCalendarItemList.Item(i).CargoLoaded &= SortedListCargoLoaded.ElementAt(i1).Value & ", "
                        Next

                    Catch ex As Exception
                        XtraMessageBox.Show(ex.Message.ToString, "clsDRCalendar_New_Cargos_DL", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            Next
            CN.Close()
        End If

    End Sub
    ''' <summary>
    ''' Clears every period's find mark before a new search.
    ''' </summary>
    Public Sub ResetFind()
        ' Runs over every period, including those GetRemainingData has not filled yet.
        For i = 0 To DRCalendarItemList.Count - 1
            DRCalendarItemList.Item(i).IsFind = False
        Next
    End Sub
    ''' <summary>
    ''' Marks matching periods with IsFind. It only ever sets the flag, so call ResetFind first to
    ''' clear the marks from an earlier search.
    ''' </summary>
    Public Sub Find(ByVal SearchText As String)

        ' An empty search marks every period as found.
        If SearchText.Length = 0 Then
            For i = 0 To DRCalendarItemList.Count - 1
                DRCalendarItemList.Item(i).IsFind = True
            Next
            Exit Sub
        End If

        ' A period stays marked once any field matches. Later tests in the same pass can only set
        ' the flag again.
        For i = 0 To DRCalendarItemList.Count - 1
            With DRCalendarItemList.Item(i)
                ' The match is a case-insensitive ordinal substring test over the text fields.
                ' Hours, drafts, quantities and distances are not searched.
                If .NumberFrom.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .NumberTo.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .Status.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .Type.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                ' YearMonth holds the month name in the current culture, so searching for a month
                ' name marks the periods that end in that month.
                If .YearMonth.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .VoyageNumber.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .MasterName.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .CEName.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .COName.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .PortName.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                ' The anchor fields hold date text, so a search for a date as the current culture
                ' writes it can match them.
                If .AnchorOperationDrop.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .AnchorOperationUp.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                ' Each comment entry starts with its short date, so date text found in a comment
                ' also marks the period.
                If .CommentsGEN.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .CommentsMA.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .CommentsCE.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .CommentsCO.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .FuelsDeliveries.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                ' Fuel surveys from the lookups include operation date and quantity as text, so
                ' numbers can be found there.
                If .FuelsSurveys.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .OilsDeliveries.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .OilsSurveys.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                ' Cargo fields are searched as the final comma-separated text, so a search for ",
                ' " matches any period with at least one cargo name.
                If .CargoLoaded.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
                If .CargoDischarged.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) <> -1 Then .IsFind = True
            End With
        Next
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Filled by the constructor in OwnerNumber and Count order, one clsDRCalendarItem per period.
    ''' </summary>
    Public DRCalendarItemList As New clsDRCalendarItemList
    ''' <summary>
    ''' Set by the first Dispose call and never reset.
    ''' </summary>
    Private disposedValue As Boolean

    ''' <summary>
    ''' Nothing is held here to release. Dispose only records that it has run.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Set outside the If, so repeated calls leave it True and do nothing more.
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Entry point for IDisposable, so a Using block around a clsDRCalendar ends here.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Tells the runtime not to run a finalizer for this instance.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
