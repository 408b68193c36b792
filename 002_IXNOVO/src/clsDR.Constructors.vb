' Builds a daily report object from SQL Server: it loads the report header, the previous report's
' header and items, its own items, and the engine, fuel and oil reference sets. The blank-report
' constructor carries the previous report's final position over as the new report's starting
' position. The two loading constructors compare voyage numbers with the previous header to set
' the same-voyage flags and day counters, and then recompute run hours. The ghost header and items
' are second instances loaded from the same records. They are filled by the item-stamp constructor
' or later by UploadGhosts. The two private helpers rewrite LogChanges rows so they carry the
' report number.
Imports System.Data.SqlClient

Partial Public Class clsDR
    Implements IDisposable

    'DRItems

    Public DRItemsQueue As New SortedList(Of Integer, String)

    Private DRItemsQueueLast As New SortedList(Of Integer, String)

    'DRRunHourTotals

    Public DRRunHourTotals As New clsDRRunHourTotals

    ''' <summary>
    ''' Selects every LogChanges row whose ElementItemStamp is this item's stamp and reopens each
    ''' one as a clsLogChangesItem by its own ItemStamp. It sets ElementNumber to "number - count"
    ''' and saves it through UpdateEdit. For example, DRNumber "123" with DRCount 4 gives "123 - 4".
    ''' Nothing happens when ConnectionString is empty.
    ''' </summary>
    Private Sub procSplitLogItem(DRItemItemStamp As String, DRNumber As String, DRCount As Integer)
        If ConnectionString <> "" Then
            Dim OpenConnection As New SqlConnection(ConnectionString)
            Dim sql As String = "SELECT * FROM LogChanges WHERE ElementItemStamp=@ElementItemStamp"
            Dim command As New SqlCommand(sql, OpenConnection)
            command.Parameters.AddWithValue("@ElementItemStamp", DRItemItemStamp)
            Try
                OpenConnection.Open()
                Dim Reader As SqlDataReader = command.ExecuteReader()
                ' Each row is saved through a separate clsLogChangesItem while this reader still
                ' holds the connection, so the saves go through their own use of ConnectionString.
                While Reader.Read()
                    Dim LogChangesItem As New clsLogChangesItem(Reader("ItemStamp").ToString, ConnectionString, False)
                    LogChangesItem.ElementNumber = DRNumber & " - " & DRCount.ToString
                    LogChangesItem.UpdateEdit(False, "")
                End While
                Reader.Close()
                OpenConnection.Close()
            Catch ex As Exception
                ' On any failure the connection is closed and the message is shown in a dialog,
                ' and the sub just returns. The caller is not told, and rows already updated stay
                ' updated.
                OpenConnection.Close()
                Call DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Works like procSplitLogItem, but writes the bare report number with no count suffix. Rows
    ''' are read newest first by LogDateTime, which only sets the order in which they are saved.
    ''' </summary>
    Private Sub procSplitLogHeader(DRHeaderItemStamp As String, DRNumber As String)
        If ConnectionString <> "" Then
            Dim OpenConnection As New SqlConnection(ConnectionString)
            Dim sql As String = "SELECT * FROM LogChanges WHERE ElementItemStamp=@ElementItemStamp ORDER BY LogDateTime DESC"
            Dim command As New SqlCommand(sql, OpenConnection)
            command.Parameters.AddWithValue("@ElementItemStamp", DRHeaderItemStamp)
            Try
                OpenConnection.Open()
                Dim Reader As SqlDataReader = command.ExecuteReader()
                While Reader.Read()
                    Dim LogChangesItem As New clsLogChangesItem(Reader("ItemStamp").ToString, ConnectionString, False)
                    LogChangesItem.ElementNumber = DRNumber
                    LogChangesItem.UpdateEdit(False, "")
                End While
                Reader.Close()
                OpenConnection.Close()
            Catch ex As Exception
                OpenConnection.Close()
                Call DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Creates a new, unsaved report. DRHeader is constructed without loading, and its
    ''' ItemStampLast links it to the previous report. That previous header, and its items found by
    ''' number, are then loaded so the new report can continue from them.
    ''' </summary>
    Public Sub New(VesselPrefix As String, IsTimetableVessel As Boolean, DatabaseConnectionString As String)

        Me.DRHeader = New clsDRHeader(VesselPrefix, DatabaseConnectionString, False)
        Me.DRHeaderGhost = New clsDRHeader(VesselPrefix, DatabaseConnectionString, False)
        Me.DRHeaderLast = New clsDRHeader(VesselPrefix, DatabaseConnectionString, False)
        Me.DRHeaderLast.LoadByItemStamp(Me.DRHeader.ItemStampLast, DatabaseConnectionString, False, False)
        Me.DRItemsLast = New clsDRItems(Me.DRHeaderLast.Number, DatabaseConnectionString, False)
        Me._Number = Me.DRHeader.Number
        Me._VesselPrefix = VesselPrefix
        Me._IsTimetableVessel = IsTimetableVessel
        ' A non-empty previous number means a previous report exists. Its final latitude and
        ' longitude then become the starting position of both the main and the ghost header, so
        ' the two start identical.
        If Me.DRHeaderLast.Number <> "" Then
            Me.DRHeader.InitialLat = Me.DRHeaderLast.FinalLat
            Me.DRHeader.InitialLon = Me.DRHeaderLast.FinalLon
            Me.DRHeaderGhost.InitialLat = Me.DRHeaderLast.FinalLat
            Me.DRHeaderGhost.InitialLon = Me.DRHeaderLast.FinalLon
        End If
        Me._ConnectionString = DatabaseConnectionString
        Me._IsEdited = False
        ' _ConnectionString is assigned before FixCompleted is evaluated, and IsDeleted is copied
        ' from the header rather than loaded separately.
        Me._IsCompleted = Me.FixCompleted()
        Me._IsDeleted = Me.DRHeader.IsDeleted

        ' Unlike the loading constructors, the items and ghost items are empty collections built
        ' from the connection string alone, with no report number to load by.
        Me.DRItems = New clsDRItems(Me._ConnectionString)
        Me.DRItemsGhosts = New clsDRItems(Me._ConnectionString)

        Me.EnginesMatrix = New clsEngineDevices(Me._ConnectionString)
        Me.FuelsMatrix = New clsFuels(Me._ConnectionString)
        Me.OilsMatrix = New clsOils(Me._ConnectionString)

        ' Replaces the field initializer's instance with one built on EnginesMatrix, so
        ' EnginesMatrix must be assigned first.
        Me.DRRunHourTotals = New clsDRRunHourTotals(Me.EnginesMatrix)

    End Sub

    ''' <summary>
    ''' Opens an existing report by item stamp. LoadDeleted is passed to the header, previous-header
    ''' and item loads, so deleted records can be opened. With LoadGhosts False, DRHeaderGhost and
    ''' DRItemsGhosts stay unassigned until UploadGhosts is called.
    ''' </summary>
    Public Sub New(DRItemStamp As String, VesselPrefix As String, IsTimetableVessel As Boolean, DatabaseConnectionString As String, Optional LoadDeleted As Boolean = False, Optional LoadGhosts As Boolean = True)

        Me.DRHeader = New clsDRHeader(VesselPrefix, DatabaseConnectionString, False)
        Me.DRHeader.LoadByItemStamp(DRItemStamp, DatabaseConnectionString, False, LoadDeleted)
        Me._Number = Me.DRHeader.Number
        Me._VesselPrefix = VesselPrefix
        Me._IsTimetableVessel = IsTimetableVessel

        Me.DRHeaderLast = New clsDRHeader(VesselPrefix, DatabaseConnectionString, False)
        Me.DRHeaderLast.LoadByItemStamp(Me.DRHeader.ItemStampLast, DatabaseConnectionString, False, LoadDeleted)
        Me.DRItemsLast = New clsDRItems(Me.DRHeaderLast.Number, DatabaseConnectionString, False)

        ' Owner voyage rules, traced: previous "V12" and current "V12" gives IsTheSameOVN True
        ' with the day number untouched. Current "V13" instead gives False with day 1. Previous
        ' "-none-" and current "V13" gives day 1, and current "-none-" gives day 0. Previous ""
        ' and current "V13" matches no branch, so the values are left as loaded.
        If Me.DRHeaderLast.Number <> "" Then

            If Me.DRHeaderLast.OwnerVoyageNumber <> "" And Me.DRHeaderLast.OwnerVoyageNumber <> "-none-" And Me.DRHeader.OwnerVoyageNumber <> "" And Me.DRHeader.OwnerVoyageNumber <> "-none-" Then
                If Me.DRHeaderLast.OwnerVoyageNumber = Me.DRHeader.OwnerVoyageNumber Then
                    Me.DRHeader.IsTheSameOVN = True
                Else
                    Me.DRHeader.IsTheSameOVN = False
                    Me.DRHeader.OwnerVoyageDayNo = 1
                End If
            Else
                If Me.DRHeaderLast.OwnerVoyageNumber = "-none-" And Me.DRHeader.OwnerVoyageNumber = "-none-" Then
                    Me.DRHeader.IsTheSameOVN = False
                    Me.DRHeader.OwnerVoyageDayNo = 0
                End If
                If Me.DRHeaderLast.OwnerVoyageNumber <> "-none-" And Me.DRHeader.OwnerVoyageNumber = "-none-" Then
                    Me.DRHeader.IsTheSameOVN = False
                    Me.DRHeader.OwnerVoyageDayNo = 0
                End If
                If Me.DRHeaderLast.OwnerVoyageNumber = "-none-" And Me.DRHeader.OwnerVoyageNumber <> "-none-" Then
                    Me.DRHeader.IsTheSameOVN = False
                    Me.DRHeader.OwnerVoyageDayNo = 1
                End If

            End If

            ' Applies the same rules to the charterer voyage number, independently of the owner
            ' result, so one can continue while the other restarts.
            If Me.DRHeaderLast.ChartererVoyageNumber <> "" And Me.DRHeaderLast.ChartererVoyageNumber <> "-none-" And Me.DRHeader.ChartererVoyageNumber <> "" And Me.DRHeader.ChartererVoyageNumber <> "-none-" Then
                If Me.DRHeaderLast.ChartererVoyageNumber = Me.DRHeader.ChartererVoyageNumber Then
                    Me.DRHeader.IsTheSameCVN = True
                Else
                    Me.DRHeader.IsTheSameCVN = False
                    Me.DRHeader.ChartererVoyageDayNo = 1
                End If
            Else
                If Me.DRHeaderLast.ChartererVoyageNumber = "-none-" And Me.DRHeader.ChartererVoyageNumber = "-none-" Then
                    Me.DRHeader.IsTheSameCVN = False
                    Me.DRHeader.ChartererVoyageDayNo = 0
                End If
                If Me.DRHeaderLast.ChartererVoyageNumber <> "-none-" And Me.DRHeader.ChartererVoyageNumber = "-none-" Then
                    Me.DRHeader.IsTheSameCVN = False
                    Me.DRHeader.ChartererVoyageDayNo = 0
                End If
                If Me.DRHeaderLast.ChartererVoyageNumber = "-none-" And Me.DRHeader.ChartererVoyageNumber <> "-none-" Then
                    Me.DRHeader.IsTheSameCVN = False
                    Me.DRHeader.ChartererVoyageDayNo = 1
                End If

            End If

        Else
            ' With no previous report, both flags are cleared and both day counters start at 0.
            Me.DRHeader.IsTheSameOVN = False
            Me.DRHeader.IsTheSameCVN = False
            Me.DRHeader.OwnerVoyageDayNo = 0
            Me.DRHeader.ChartererVoyageDayNo = 0
        End If

        Me._ConnectionString = DatabaseConnectionString
        Me._IsEdited = False
        Me._IsCompleted = Me.FixCompleted()
        Me._IsDeleted = Me.DRHeader.IsDeleted

        Me.DRItems = New clsDRItems(Me._Number, Me._ConnectionString, LoadDeleted)

        ' Rebuilds the queue from the loaded items, keyed by each non-deleted item's Count with
        ' its collection key as the value, so the queue iterates in Count order. SortedList.Add
        ' throws on a repeated key, so two live items with Count 3 would abort construction.
        Me.DRItemsQueue.Clear()
        For DRItemCount As Integer = 0 To Me.DRItems.DRItemsCollection.Count - 1
            If Not Me.DRItems.DRItemsCollection.ElementAt(DRItemCount).Value.IsDeleted Then
                Me.DRItemsQueue.Add(Me.DRItems.DRItemsCollection.ElementAt(DRItemCount).Value.Count, Me.DRItems.DRItemsCollection.ElementAt(DRItemCount).Key)
            End If
        Next

        'ghosts

        If LoadGhosts Then
            ' The ghost header and items are fresh instances reloaded from the same stamp and
            ' number, so edits made to DRHeader and DRItems do not reach them.
            Me.DRHeaderGhost = New clsDRHeader(VesselPrefix, DatabaseConnectionString, False)
            Me.DRHeaderGhost.LoadByItemStamp(DRItemStamp, DatabaseConnectionString, False, LoadDeleted)
            Me.DRItemsGhosts = New clsDRItems(Me._Number, Me._ConnectionString, LoadDeleted)
        End If

        ' The reference sets and run-hour totals are built only after the items exist.
        ' UpdateRunHoursValues runs last, once everything it could read is in place.
        Me.EnginesMatrix = New clsEngineDevices(Me._ConnectionString)
        Me.FuelsMatrix = New clsFuels(Me._ConnectionString)
        Me.OilsMatrix = New clsOils(Me._ConnectionString)

        Me.DRRunHourTotals = New clsDRRunHourTotals(Me.EnginesMatrix)

        UpdateRunHoursValues()

    End Sub

    ''' <summary>
    ''' Opens an existing report by its number instead of its stamp. Because the Boolean comes
    ''' first, this signature differs from the other constructors. The previous header and all items
    ''' are loaded without deleted rows, and no ghosts are loaded.
    ''' </summary>
    Public Sub New(IsTimetableVessel As Boolean, DRNumber As String, VesselPrefix As String, DatabaseConnectionString As String)

        Me.DRHeader = New clsDRHeader(VesselPrefix, DatabaseConnectionString, False)
        Me.DRHeader.LoadByNumber(DRNumber, DatabaseConnectionString, False)
        Me._Number = Me.DRHeader.Number
        Me._VesselPrefix = VesselPrefix
        Me._IsTimetableVessel = IsTimetableVessel

        Me.DRHeaderLast = New clsDRHeader(VesselPrefix, DatabaseConnectionString, False)
        Me.DRHeaderLast.LoadByItemStamp(Me.DRHeader.ItemStampLast, DatabaseConnectionString, False, False)
        Me.DRItemsLast = New clsDRItems(Me.DRHeaderLast.Number, DatabaseConnectionString, False)

        ' Follows the same owner and charterer voyage rules as the item-stamp constructor, worked
        ' through there.
        If Me.DRHeaderLast.Number <> "" Then

            If Me.DRHeaderLast.OwnerVoyageNumber <> "" And Me.DRHeaderLast.OwnerVoyageNumber <> "-none-" And Me.DRHeader.OwnerVoyageNumber <> "" And Me.DRHeader.OwnerVoyageNumber <> "-none-" Then
                If Me.DRHeaderLast.OwnerVoyageNumber = Me.DRHeader.OwnerVoyageNumber Then
                    Me.DRHeader.IsTheSameOVN = True
                Else
                    Me.DRHeader.IsTheSameOVN = False
                    Me.DRHeader.OwnerVoyageDayNo = 1
                End If
            Else
                If Me.DRHeaderLast.OwnerVoyageNumber = "-none-" And Me.DRHeader.OwnerVoyageNumber = "-none-" Then
                    Me.DRHeader.IsTheSameOVN = False
                    Me.DRHeader.OwnerVoyageDayNo = 0
                End If
                If Me.DRHeaderLast.OwnerVoyageNumber <> "-none-" And Me.DRHeader.OwnerVoyageNumber = "-none-" Then
                    Me.DRHeader.IsTheSameOVN = False
                    Me.DRHeader.OwnerVoyageDayNo = 0
                End If
                If Me.DRHeaderLast.OwnerVoyageNumber = "-none-" And Me.DRHeader.OwnerVoyageNumber <> "-none-" Then
                    Me.DRHeader.IsTheSameOVN = False
                    Me.DRHeader.OwnerVoyageDayNo = 1
                End If

            End If

            If Me.DRHeaderLast.ChartererVoyageNumber <> "" And Me.DRHeaderLast.ChartererVoyageNumber <> "-none-" And Me.DRHeader.ChartererVoyageNumber <> "" And Me.DRHeader.ChartererVoyageNumber <> "-none-" Then
                If Me.DRHeaderLast.ChartererVoyageNumber = Me.DRHeader.ChartererVoyageNumber Then
                    Me.DRHeader.IsTheSameCVN = True
                Else
                    Me.DRHeader.IsTheSameCVN = False
                    Me.DRHeader.ChartererVoyageDayNo = 1
                End If
            Else
                If Me.DRHeaderLast.ChartererVoyageNumber = "-none-" And Me.DRHeader.ChartererVoyageNumber = "-none-" Then
                    Me.DRHeader.IsTheSameCVN = False
                    Me.DRHeader.ChartererVoyageDayNo = 0
                End If
                If Me.DRHeaderLast.ChartererVoyageNumber <> "-none-" And Me.DRHeader.ChartererVoyageNumber = "-none-" Then
                    Me.DRHeader.IsTheSameCVN = False
                    Me.DRHeader.ChartererVoyageDayNo = 0
                End If
                If Me.DRHeaderLast.ChartererVoyageNumber = "-none-" And Me.DRHeader.ChartererVoyageNumber <> "-none-" Then
                    Me.DRHeader.IsTheSameCVN = False
                    Me.DRHeader.ChartererVoyageDayNo = 1
                End If

            End If

        Else
            Me.DRHeader.IsTheSameOVN = False
            Me.DRHeader.IsTheSameCVN = False
            Me.DRHeader.OwnerVoyageDayNo = 0
            Me.DRHeader.ChartererVoyageDayNo = 0
        End If

        Me._ConnectionString = DatabaseConnectionString
        Me._IsEdited = False
        Me._IsCompleted = Me.FixCompleted()
        Me._IsDeleted = Me.DRHeader.IsDeleted
        ' DRItemsQueue is not rebuilt here, so it keeps whatever its field initializer gave it.
        Me.DRItems = New clsDRItems(Me._Number, Me._ConnectionString, False)

        Me.EnginesMatrix = New clsEngineDevices(Me._ConnectionString)
        Me.FuelsMatrix = New clsFuels(Me._ConnectionString)
        Me.OilsMatrix = New clsOils(Me._ConnectionString)

        Me.DRRunHourTotals = New clsDRRunHourTotals(Me.EnginesMatrix)

        UpdateRunHoursValues()

    End Sub

    ''' <summary>
    ''' Reloads the ghost header and items from the database, replacing any earlier ghost instances.
    ''' It uses the current header's stamp and the _Number captured at construction.
    ''' </summary>
    Public Sub UploadGhosts(Optional LoadDeleted As Boolean = False)
        Me.DRHeaderGhost = New clsDRHeader(Me.VesselPrefix, Me._ConnectionString, False)
        Me.DRHeaderGhost.LoadByItemStamp(Me.DRHeader.ItemStamp, Me._ConnectionString, False, LoadDeleted)
        Me.DRItemsGhosts = New clsDRItems(Me._Number, Me._ConnectionString, LoadDeleted)
    End Sub

    ''' <summary>
    ''' Starts False. In the standard IDisposable pattern this flag records whether disposal has
    ''' already run.
    ''' </summary>
    Private disposedValue As Boolean = False ' To detect redundant calls

End Class
