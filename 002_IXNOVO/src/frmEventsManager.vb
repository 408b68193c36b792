' Lists the events gathered from the vessels held by frmZALVINIA.ZALVINIA in a DevExpress grid and
' opens the item behind an event when its description is clicked. The constructor, ReloadData and
' the Show all and Show my buttons rebuild the same clsInfoPanelEventList in one order:
' not-approved orders when access is granted, then database events per vessel, then virtual events
' for vessels whose status is "Ship", and finally procGetData binds the list to the grid. The
' focused event's ItemStamp is kept in SelectedEventItemStamp and copied into the "dbgEvents" key
' of the EventsManager frame, which RemoteSelectEvent and RefreshData use to put focus back on a
' row. A click on the description cell marks the event as read and, by event name, opens or reuses
' a documents manager, the tasks manager or an edit dialog, each gated by ManageFrame.
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting
Imports IXNOVO.modCls
Imports IXNOVO.modCom
Imports IXNOVO.modConstants

Public Partial Class frmEventsManager
    ''' <summary>
    ''' Set to True while the event list is being rebuilt and back to False once each rebuild has
    ''' finished.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' Holds the result of GetAccessGranted for "MainWindow"/"SidePanelApproval". It is worked out
    ''' again on every rebuild, so a change in the user's access level shows at the next reload.
    ''' When True, not-approved orders are loaded ahead of the vessel events.
    ''' </summary>
    Private flagCanShowApprovalData As Boolean = False
    ''' <summary>
    ''' Mirrors frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys("dbgEvents").ItemKey. Every
    ''' write below updates both.
    ''' </summary>
    Public SelectedEventItemStamp As String = ""
    ''' <summary>
    ''' Kept from the constructor. The loads below take user data from frmZALVINIA.ZALVINIA.User instead.
    ''' </summary>
    Public strUserName As String
    ''' <summary>
    ''' Stored from the constructor's PositionPrefix argument.
    ''' </summary>
    Public strUserPositionPrefix As String
    ''' <summary>
    ''' Chooses the branch in the constructor and in ReloadData. Only "AlertControl" and "Voyager"
    ''' are handled. With any other value the constructor loads nothing and never binds the grid,
    ''' and ReloadData does nothing.
    ''' </summary>
    Public flagOpenFrom As String = "Voyager"

    ''' <summary>
    ''' The one list the grid is bound to. It is created once and then cleared and refilled in
    ''' place, so row indices from GetFocusedDataSourceRowIndex always index into this same object.
    ''' </summary>
    Private EventsList As clsInfoPanelEventList
#Region " Initialize "

    ''' <summary>
    ''' Builds the event list before the form is shown. Both branches leave the grid bound and
    ''' flagLoadingData False. Only the "AlertControl" branch moves the focus to a chosen event.
    ''' </summary>
    Public Sub New(ByVal PositionPrefix As String, ByVal UserName As String, ByVal OpenFrom As String)

        ' This call is required by the Windows Form Designer.
        flagLoadingData = True
        InitializeComponent()

        ' Restores the saved form size. FormClosed writes it back with SaveFormSize.
        GetFormSize(Me, False)

        flagOpenFrom = OpenFrom
        strUserName = UserName
        strUserPositionPrefix = PositionPrefix

        ' Add any initialization after the InitializeComponent() call.
        EventsList = New clsInfoPanelEventList

        ' Both branches follow the shared load order. They differ in the vessel filter for
        ' database events and in whether a previously chosen event is refocused.
        Select Case flagOpenFrom
            Case "AlertControl"
                ' The key is read before procGetData runs, because procGetData overwrites it with
                ' whatever row the grid focuses after binding. Without this copy the event that
                ' raised the alert would be lost.
                Dim EventItemstamp As String = frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys("dbgEvents").ItemKey
                ' Approval access is checked before any events load, so not-approved orders always
                ' come first in the list.
                flagCanShowApprovalData = GetAccessGranted("MainWindow", "SidePanelApproval", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If flagCanShowApprovalData Then
                    EventsList.LoadNotApprovedOrders()
                End If

                ' Database events load once for each vessel whose DBSystem equals the
                ' application's DBSystem. Login.Substring(0, 2) needs a login of at least two
                ' characters and throws ArgumentOutOfRangeException otherwise. For example, a
                ' login "ab12" passes "ab".
                For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then
                        EventsList.LoadNewDatabaseEvents(frmZALVINIA.ZALVINIA.VesselsConnectionString, "", frmZALVINIA.ZALVINIA.User.UserSignature, frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2), frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselName, True, frmZALVINIA.ZALVINIA.Notifications)
                    End If

                Next

                ' Virtual events need both conditions: the vessel's DBSystem matches the
                ' application's, and its VesselStatus.DBSystem is "Ship". A matching vessel with
                ' any other status gets database events from the loop above but no virtual events.
                For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DBSystem = frmZALVINIA.ZALVINIA.DBSystem And frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBSystem = "Ship" Then
                        EventsList.LoadVirtualEvents(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value, frmZALVINIA.ZALVINIA.Notifications, False, frmZALVINIA.ZALVINIA.User)
                    End If
                Next

                ' Binds the filled list. This also sets SelectedEventItemStamp and the frame key
                ' from the row the grid focuses by default.
                procGetData()

                ' Moves the focus to the event captured above. The FocusedRowChanged handler then
                ' writes that event's stamp back into the frame key.
                RemoteSelectEvent(EventItemstamp)
                flagLoadingData = False
            ' Unlike the "AlertControl" branch and ReloadData's "Voyager" branch, this loads
            ' database events for every vessel, with no DBSystem check. The focus is left wherever
            ' the grid places it.
            Case "Voyager"
                flagCanShowApprovalData = GetAccessGranted("MainWindow", "SidePanelApproval", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If flagCanShowApprovalData Then
                    EventsList.LoadNotApprovedOrders()
                End If
                ' Runs once per vessel in the collection, whatever its DBSystem.
                For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    EventsList.LoadNewDatabaseEvents(frmZALVINIA.ZALVINIA.VesselsConnectionString, "", frmZALVINIA.ZALVINIA.User.UserSignature, frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2), frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselName, True, frmZALVINIA.ZALVINIA.Notifications)
                Next
                For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DBSystem = frmZALVINIA.ZALVINIA.DBSystem And frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBSystem = "Ship" Then
                        EventsList.LoadVirtualEvents(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value, frmZALVINIA.ZALVINIA.Notifications, False, frmZALVINIA.ZALVINIA.User)
                    End If
                Next

                procGetData()

                flagLoadingData = False
        End Select


    End Sub
#End Region


    ''' <summary>
    ''' Repaints frmZALVINIA every time this form loses activation.
    ''' </summary>
    Private Sub frmEventsManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' The size is saved on close, and the EventsManager frame is handed back to frmZALVINIA through
    ''' ManageFrame.
    ''' </summary>
    Private Sub frmEventsManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "EventsManager", 1, "View")
    End Sub

    Private Sub frmEventsManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused while this form owns other forms. The job dialog is shown with Me as
        ' owner, so it blocks closing. The report and transfer dialogs are owned by frmZALVINIA and do
        ' not.
        If OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Fixes the layout for displays that are not at 96 DPI, then sets the button state from
    ''' DBSystem.
    ''' </summary>
    Private Sub frmEventsManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Gives access to DpiX. The Graphics object is disposed once the adjustments are done.
        Dim gfx As Graphics = Me.CreateGraphics
        ' Only runs off 96 DPI. The buttons move right by 24 and down by 4 units, scaled by DpiX
        ' (DpiX is used for the vertical offset too). At 144 DPI that is 24*144/96 = 36 pixels
        ' right and 4*144/96 = 6 down.
        If gfx.DpiX <> 96 Then
            cbtHelp.Left = cbtHelp.Left + CInt(24 * gfx.DpiX / 96)

            cbtHelp.Top = cbtHelp.Top + CInt(4 * gfx.DpiX / 96)

            cbtPrint.Left = cbtPrint.Left + CInt(24 * gfx.DpiX / 96)

            cbtPrint.Top = cbtPrint.Top + CInt(4 * gfx.DpiX / 96)

            cbtShowAll.Left = cbtShowAll.Left + CInt(24 * gfx.DpiX / 96)

            cbtShowAll.Top = cbtShowAll.Top + CInt(4 * gfx.DpiX / 96)

            ' Fonts are multiplied by 100/DpiX, not 96/DpiX. At 144 DPI a 9-point font becomes
            ' 9*100/144 = 6.25 points. At 120 DPI it becomes 7.5.
            cbtShowAll.Font = New Font(cbtShowAll.Font.FontFamily, cbtShowAll.Font.Size * 100 / gfx.DpiX)

            cbtShowMy.Left = cbtShowMy.Left + CInt(24 * gfx.DpiX / 96)

            cbtShowMy.Top = cbtShowMy.Top + CInt(4 * gfx.DpiX / 96)

            cbtShowMy.Font = New Font(cbtShowMy.Font.FontFamily, cbtShowMy.Font.Size * 100 / gfx.DpiX)

            gridEvents.Font = New Font(gridEvents.Font.FontFamily, gridEvents.Font.Size * 100 / gfx.DpiX)

            ' The group row font is rebuilt with FontStyle.Bold, so it is bold after scaling
            ' whatever its style was before.
            Me.advgridvMainView.Appearance.GroupRow.Font = New Font(Me.advgridvMainView.Appearance.GroupRow.Font.FontFamily, Me.advgridvMainView.Appearance.GroupRow.Font.Size * 100 / gfx.DpiX, FontStyle.Bold)

            ' Each column's header and cell fonts are scaled one by one, with the same 100/DpiX
            ' factor as the grid font.
            colMyTimeGroup.AppearanceHeader.Font = New Font(colMyTimeGroup.AppearanceHeader.Font.FontFamily, colMyTimeGroup.AppearanceHeader.Font.Size * 100 / gfx.DpiX)
            colMyTimeGroup.AppearanceCell.Font = New Font(colMyTimeGroup.AppearanceCell.Font.FontFamily, colMyTimeGroup.AppearanceCell.Font.Size * 100 / gfx.DpiX)

            colTimeStamp.AppearanceHeader.Font = New Font(colTimeStamp.AppearanceHeader.Font.FontFamily, colTimeStamp.AppearanceHeader.Font.Size * 100 / gfx.DpiX)
            colTimeStamp.AppearanceCell.Font = New Font(colTimeStamp.AppearanceCell.Font.FontFamily, colTimeStamp.AppearanceCell.Font.Size * 100 / gfx.DpiX)

            colVesselName.AppearanceHeader.Font = New Font(colVesselName.AppearanceHeader.Font.FontFamily, colVesselName.AppearanceHeader.Font.Size * 100 / gfx.DpiX)
            colVesselName.AppearanceCell.Font = New Font(colVesselName.AppearanceCell.Font.FontFamily, colVesselName.AppearanceCell.Font.Size * 100 / gfx.DpiX)

            colEventType.AppearanceHeader.Font = New Font(colEventType.AppearanceHeader.Font.FontFamily, colEventType.AppearanceHeader.Font.Size * 100 / gfx.DpiX)
            colEventType.AppearanceCell.Font = New Font(colEventType.AppearanceCell.Font.FontFamily, colEventType.AppearanceCell.Font.Size * 100 / gfx.DpiX)

            colEventDescription.AppearanceHeader.Font = New Font(colEventDescription.AppearanceHeader.Font.FontFamily, colEventDescription.AppearanceHeader.Font.Size * 100 / gfx.DpiX)
            colEventDescription.AppearanceCell.Font = New Font(colEventDescription.AppearanceCell.Font.FontFamily, colEventDescription.AppearanceCell.Font.Size * 100 / gfx.DpiX)

        End If

        gfx.Dispose()
        ' Sets the Show all button from DBSystem before the form is first displayed.
        SetUpButtons()
        flagLoadingData = False


    End Sub


    ''' <summary>
    ''' Binds EventsList to the grid and refreshes the view. When a row is focused, it copies that
    ''' row's ItemStamp into SelectedEventItemStamp and the frame key.
    ''' </summary>
    Private Sub procGetData()
        ' Assigning the same list object again, followed by RefreshData, makes the view show the
        ' contents refilled in place.
        gridEvents.DataSource = EventsList
        gridEvents.MainView.RefreshData()

        ' Integer.MinValue is the grid's invalid row handle. With no focused row, both stored
        ' values keep their earlier contents.
        If advgridvMainView.FocusedRowHandle <> Integer.MinValue Then
            ' Any exception from the lookup or the frame key is swallowed. SelectedEventItemStamp
            ' is written first, so a failure while setting the frame key can leave the two values
            ' different.
            Try
                SelectedEventItemStamp = EventsList.Item(advgridvMainView.GetFocusedDataSourceRowIndex).ItemStamp
                frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys("dbgEvents").ItemKey = SelectedEventItemStamp
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Clears and rebuilds the list in place, using the same branch that flagOpenFrom chose at
    ''' construction. The "AlertControl" branch also restores the focus to the event held in the
    ''' frame key.
    ''' </summary>
    Public Sub ReloadData()
        Select Case flagOpenFrom
            Case "AlertControl"
                EventsList.Clear()
                ' Read after Clear but before procGetData, which would overwrite it with the
                ' default focused row.
                Dim EventItemstamp As String = frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys("dbgEvents").ItemKey
                flagCanShowApprovalData = GetAccessGranted("MainWindow", "SidePanelApproval", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If flagCanShowApprovalData Then
                    EventsList.LoadNotApprovedOrders()
                End If
                For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then
                        EventsList.LoadNewDatabaseEvents(frmZALVINIA.ZALVINIA.VesselsConnectionString, "", frmZALVINIA.ZALVINIA.User.UserSignature, frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2), frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselName, True, frmZALVINIA.ZALVINIA.Notifications)
                    End If

                Next

                For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DBSystem = frmZALVINIA.ZALVINIA.DBSystem And frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBSystem = "Ship" Then
                        EventsList.LoadVirtualEvents(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value, frmZALVINIA.ZALVINIA.Notifications, False, frmZALVINIA.ZALVINIA.User)
                    End If
                Next

                procGetData()

                RemoteSelectEvent(EventItemstamp)
                flagLoadingData = False
            ' Unlike the constructor's "Voyager" branch, this branch filters database events by
            ' DBSystem.
            Case "Voyager"
                EventsList.Clear()
                flagCanShowApprovalData = GetAccessGranted("MainWindow", "SidePanelApproval", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                If flagCanShowApprovalData Then
                    EventsList.LoadNotApprovedOrders()
                End If
                For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then
                        EventsList.LoadNewDatabaseEvents(frmZALVINIA.ZALVINIA.VesselsConnectionString, "", frmZALVINIA.ZALVINIA.User.UserSignature, frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2), frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselName, True, frmZALVINIA.ZALVINIA.Notifications)
                    End If
                Next

                For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DBSystem = frmZALVINIA.ZALVINIA.DBSystem And frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBSystem = "Ship" Then
                        EventsList.LoadVirtualEvents(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value, frmZALVINIA.ZALVINIA.Notifications, False, frmZALVINIA.ZALVINIA.User)
                    End If
                Next

                procGetData()

                flagLoadingData = False
        End Select

    End Sub

    ''' <summary>
    ''' Show all is enabled only when DBSystem is "Ship" and disabled for "Office". Any other value
    ''' leaves the button as it was. It is called after every focus change and refresh, but only
    ''' DBSystem decides the state, not the selected row.
    ''' </summary>
    Public Sub SetUpButtons()
        Select Case frmZALVINIA.ZALVINIA.DBSystem
            Case "Ship"
                cbtShowAll.Enabled = True
            Case "Office"
                cbtShowAll.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Searches the EventItemStamp column from row 0 for the first row whose display text equals
    ''' the given stamp, focuses it and expands all groups so it can be seen. The parameter has the
    ''' same name as the public field, so this method never changes SelectedEventItemStamp itself.
    ''' The FocusedRowChanged handler does that when the focus moves.
    ''' </summary>
    Public Sub RemoteSelectEvent(ByVal SelectedEventItemStamp As String)
        ' Starts at 0. If LocateByDisplayText throws, the value stays 0 and row handle 0, the
        ' first row, is focused instead of nothing.
        Dim locationfound As Integer = 0
        Dim clnNumber As DevExpress.XtraGrid.Columns.GridColumn
        clnNumber = advgridvMainView.Columns("EventItemStamp")
        Try
            locationfound = advgridvMainView.LocateByDisplayText(0, clnNumber, SelectedEventItemStamp)
        Catch ex As Exception

        End Try

        ' LocateByDisplayText returns Integer.MinValue when no row matches. In that case the focus
        ' and group expansion are left as they were.
        If locationfound <> Integer.MinValue Then
            advgridvMainView.FocusedRowHandle = locationfound
            advgridvMainView.ExpandAllGroups()
        End If
    End Sub

    ''' <summary>
    ''' Reloads from the database only the first list entry whose EventItemStamp matches, rebinds
    ''' the grid, stores the stamp in the field and the frame key, and refocuses it. If no entry
    ''' matches, the list is unchanged, but the stamp is still stored and searched for.
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedEventItemStamp As String)
        For i As Integer = 0 To EventsList.Count - 1
            ' This compares EventItemStamp, while procGetData and the focus handler store
            ' ItemStamp. A stamp is found here only when the entry's EventItemStamp carries that
            ' value.
            If EventsList(i).EventItemStamp = SelectedEventItemStamp Then
                EventsList(i).LoadByItemStamp(EventsList(i).EventItemStamp)
                Exit For
            End If
        Next
        gridEvents.DataSource = EventsList
        gridEvents.MainView.RefreshData()
        ' Me is needed because the parameter hides the field of the same name.
        Me.SelectedEventItemStamp = SelectedEventItemStamp
        frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys("dbgEvents").ItemKey = Me.SelectedEventItemStamp
        RemoteSelectEvent(Me.SelectedEventItemStamp)
        SetUpButtons()
    End Sub

    ''' <summary>
    ''' Keeps SelectedEventItemStamp and the frame key equal to the focused row's ItemStamp. Both
    ''' become an empty string when the grid reports no data-source row. Every focus change,
    ''' including those made by RemoteSelectEvent, passes through here.
    ''' </summary>
    Private Sub advgridvMainView_FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs) Handles advgridvMainView.FocusedRowChanged
        If advgridvMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedEventItemStamp = EventsList.Item(advgridvMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedEventItemStamp = ""
        End If

        frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys("dbgEvents").ItemKey = SelectedEventItemStamp
        SetUpButtons()
    End Sub

    ''' <summary>
    ''' Only clicks in the EventDescription column act. The click first marks the matching event as
    ''' read, then branches on the event name to open the related manager or dialog.
    ''' </summary>
    Private Sub advgridvMainView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles advgridvMainView.RowCellClick
        If e.Column.FieldName = "EventDescription" Then
            ' Stays a fresh, empty instance when no list entry matches the frame key, and the
            ' vessel lookup below then uses its VesselIMONo.
            Dim EventLogInstance As New clsInfoPanelEvent
            Dim Vessel As New clsVessel(New clsVesselPathCollection)
            Dim strEventType As String = ""
            If advgridvMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
                SelectedEventItemStamp = EventsList.Item(advgridvMainView.GetFocusedDataSourceRowIndex).ItemStamp
            Else
                SelectedEventItemStamp = ""
            End If

            frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys("dbgEvents").ItemKey = SelectedEventItemStamp
            ' Each entry whose ItemStamp equals the key is marked as read with the current user's
            ' name and signature. If several match, the last one becomes EventLogInstance.
            For i As Integer = 0 To EventsList.Count - 1
                If EventsList.Item(i).ItemStamp = frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys("dbgEvents").ItemKey Then
                    EventsList(i).MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)
                    strEventType = EventsList(i).EventName
                    EventLogInstance = EventsList(i)
                End If
            Next
            ' The vessel's ItemStamp is needed for the per-vessel frame names such as "DOMAN" &
            ' ItemStamp.
            Vessel.LoadByIMONumber(EventLogInstance.VesselIMONo)
            SetUpButtons()
            ' Names not listed here, and "New requisition order" and "New work order", do nothing
            ' beyond the read mark set above.
            Select Case strEventType
                Case "New document"
                    ' Marks the event as read again, passes it to SetDeleteEvent, then reloads and
                    ' refocuses its row through RefreshData before any other form opens.
                    EventLogInstance.MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)
                    frmZALVINIA.SetDeleteEvent(EventLogInstance.EventItemStamp)
                    RefreshData(EventLogInstance.EventItemStamp)

                    ' A True result leads to a new documents manager. False leads to a search for
                    ' one already open with the matching caption.
                    Dim flag As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DOMAN" & Vessel.ItemStamp, 1, "View")

                    ' With exactly one instance open and no keys yet, a "dbgDocuments" key is
                    ' created. The statements below index that key directly.
                    If frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).OpenedInstances = 1 Then
                        If frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                            frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocuments", New clsItemSelectedKey("dbgDocuments", EventLogInstance.EventItemStamp, False))

                        End If


                    End If

                    If flag = True Then
                        Dim CurCursor As Cursor = Cursor.Current
                        Cursor.Current = Cursors.WaitCursor
                        ' The caption is built from the vessel name. The search at the else branch
                        ' matches on this exact text, so the two must change together.
                        Dim frmDomanNew As New frmDocumentsManager With {.MdiParent = frmZALVINIA, .Text = EventLogInstance.VesselName & " - document's manager"}
                        frmDomanNew.Vessel.LoadByIMONumber(EventLogInstance.VesselIMONo)
                        frmDomanNew.flagOpenFrom = "EventsManager"
                        frmDomanNew.flagIsRemoteSelect = True
                        frmDomanNew.Show()
                        frmDomanNew.Select()

                        ' flagLoadingData is set after Show and cleared only after the document
                        ' has been selected and the buttons set up. These steps run with the flag
                        ' raised.
                        frmDomanNew.flagLoadingData = True

                        frmDomanNew.flagIsRemoteSelect = True
                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = EventLogInstance.EventItemStamp

                        frmDomanNew.SelectDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
                        frmDomanNew.SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
                        frmDomanNew.advgridvMainView.Focus()
                        frmDomanNew.flagLoadingData = False
                        Cursor.Current = CurCursor
                    Else
                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = EventLogInstance.EventItemStamp
                        ' Every open form whose caption matches is cast to frmDocumentsManager. A
                        ' form of another type with the same caption would cause an
                        ' InvalidCastException.
                        For i As Integer = 0 To Application.OpenForms.Count - 1
                            If Application.OpenForms.Item(i).Text = EventLogInstance.VesselName & " - document's manager" Then
                                CType(Application.OpenForms.Item(i), frmDocumentsManager).Select()
                                CType(Application.OpenForms.Item(i), frmDocumentsManager).SelectDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
                                CType(Application.OpenForms.Item(i), frmDocumentsManager).SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
                                CType(Application.OpenForms.Item(i), frmDocumentsManager).advgridvMainView.Focus()
                            End If
                        Next

                    End If
                ' Follows the same steps as "New document": mark as read, SetDeleteEvent, refresh
                ' the row, then open or reuse the vessel's documents manager and select the
                ' event's document.
                Case "New document version"
                    EventLogInstance.MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)
                    frmZALVINIA.SetDeleteEvent(EventLogInstance.EventItemStamp)
                    RefreshData(EventLogInstance.EventItemStamp)
                    Dim flag As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DOMAN" & Vessel.ItemStamp, 1, "View")
                    If frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).OpenedInstances = 1 Then
                        If frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                            frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocuments", New clsItemSelectedKey("dbgDocuments", EventLogInstance.EventItemStamp, False))

                        End If


                    End If

                    If flag = True Then
                        Dim CurCursor As Cursor = Cursor.Current
                        Cursor.Current = Cursors.WaitCursor
                        Dim frmDomanNew As New frmDocumentsManager With {.MdiParent = frmZALVINIA, .Text = EventLogInstance.VesselName & " - document's manager"}
                        frmDomanNew.Vessel.LoadByIMONumber(EventLogInstance.VesselIMONo)
                        frmDomanNew.flagOpenFrom = "EventsManager"
                        frmDomanNew.flagIsRemoteSelect = True
                        frmDomanNew.Show()
                        frmDomanNew.Select()


                        frmDomanNew.flagLoadingData = True

                        frmDomanNew.flagIsRemoteSelect = True
                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = EventLogInstance.EventItemStamp
                        frmDomanNew.SelectDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
                        frmDomanNew.SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
                        frmDomanNew.advgridvMainView.Focus()
                        frmDomanNew.flagLoadingData = False
                        Cursor.Current = CurCursor
                    Else
                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = EventLogInstance.EventItemStamp
                        For i As Integer = 0 To Application.OpenForms.Count - 1
                            If Application.OpenForms.Item(i).Text = EventLogInstance.VesselName & " - document's manager" Then
                                CType(Application.OpenForms.Item(i), frmDocumentsManager).Select()
                                CType(Application.OpenForms.Item(i), frmDocumentsManager).SelectDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
                                CType(Application.OpenForms.Item(i), frmDocumentsManager).SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
                                CType(Application.OpenForms.Item(i), frmDocumentsManager).advgridvMainView.Focus()
                            End If
                        Next

                    End If
                ' Goes to the single tasks manager for all vessels, using the "TasksManager" frame
                ' and its "dbgTasks" key instead of a per-vessel frame.
                Case "Task to report"
                    EventLogInstance.MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)
                    frmZALVINIA.SetDeleteEvent(EventLogInstance.EventItemStamp)
                    RefreshData(EventLogInstance.EventItemStamp)
                    Dim flag As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "TasksManager", 1, "View")
                    If frmZALVINIA.ZALVINIA.Frames("TasksManager").OpenedInstances = 1 Then
                        If frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys.Count = 0 Then
                            frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys.Add("dbgTasks", New clsItemSelectedKey("dbgTasks", EventLogInstance.EventItemStamp, False))

                        End If


                    End If

                    If flag = True Then
                        Dim CurCursor As Cursor = Cursor.Current
                        Cursor.Current = Cursors.WaitCursor
                        ' Its caption must match the text that the reuse branch below searches
                        ' for.
                        Dim frmTasks As New frmTasksManager With {.MdiParent = frmZALVINIA, .Text = "All vessels - tasks manager", .flagOpenFrom = "EventsManager"}
                        frmTasks.Show()
                        frmTasks.flagLoadingData = True

                        frmTasks.Select()

                        frmTasks.flagIsRemoteSelect = True
                        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = EventLogInstance.EventItemStamp
                        frmTasks.RemoteSelectItemGrid(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
                        frmTasks.flagLoadingData = False
                        Cursor.Current = CurCursor
                    Else

                        For i As Integer = 0 To Application.OpenForms.Count - 1
                            If Application.OpenForms.Item(i).Text = "All vessels - tasks manager" Then
                                CType(Application.OpenForms.Item(i), frmTasksManager).Select()
                                CType(Application.OpenForms.Item(i), frmTasksManager).flagLoadingData = True
                                CType(Application.OpenForms.Item(i), frmTasksManager).flagIsRemoteSelect = True
                                frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey = EventLogInstance.EventItemStamp
                                ' An open tasks manager is switched to the "My" filter and
                                ' refiltered before the task is selected.
                                CType(Application.OpenForms.Item(i), frmTasksManager).flagLastFilter = "My"
                                CType(Application.OpenForms.Item(i), frmTasksManager).ReFilter()
                                CType(Application.OpenForms.Item(i), frmTasksManager).RemoteSelectItemGrid(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").ItemKey)
                                CType(Application.OpenForms.Item(i), frmTasksManager).flagLoadingData = False
                                CType(Application.OpenForms.Item(i), frmTasksManager).advgridvMainView.Focus()
                            End If
                        Next
                    End If


                ' Unlike the other document branches, this one does not mark the event as read
                ' again, call SetDeleteEvent or refresh the row. The read mark set before the
                ' Select Case still applies.
                Case "Document to renew"
                    For i As Integer = 0 To EventsList.Count - 1
                        If EventsList.Item(i).ItemStamp = frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys("dbgEvents").ItemKey Then
                            EventLogInstance = EventsList(i)
                        End If
                    Next
                    Dim flag As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DOMAN" & Vessel.ItemStamp, 1, "View")
                    If frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).OpenedInstances = 1 Then
                        If frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                            frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocuments", New clsItemSelectedKey("dbgDocuments", EventLogInstance.EventItemStamp, False))

                        End If


                    End If

                    ' The new documents manager is only created, loaded with the vessel and shown.
                    ' No document is selected in it here, unlike the reuse branch below.
                    If flag = True Then
                        Dim CurCursor As Cursor = Cursor.Current
                        Cursor.Current = Cursors.WaitCursor
                        Dim frmDomanNew As New frmDocumentsManager With {.MdiParent = frmZALVINIA, .Text = EventLogInstance.VesselName & " - document's manager"}
                        frmDomanNew.Vessel.LoadByIMONumber(EventLogInstance.VesselIMONo)
                        frmDomanNew.flagOpenFrom = "EventsManager"
                        frmDomanNew.flagIsRemoteSelect = True
                        frmDomanNew.Show()

                        Cursor.Current = CurCursor
                    Else
                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = EventLogInstance.EventItemStamp
                        For i As Integer = 0 To Application.OpenForms.Count - 1
                            If Application.OpenForms.Item(i).Text = EventLogInstance.VesselName & " - document's manager" Then
                                CType(Application.OpenForms.Item(i), frmDocumentsManager).Select()
                                CType(Application.OpenForms.Item(i), frmDocumentsManager).SelectDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
                                CType(Application.OpenForms.Item(i), frmDocumentsManager).SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
                                CType(Application.OpenForms.Item(i), frmDocumentsManager).advgridvMainView.Focus()

                            End If
                        Next

                    End If
                Case "New requisition order"

                Case "New work order"

                ' Marks the event as read and refreshes its row, without SetDeleteEvent. The job
                ' dialog is gated per vessel by the "JOBDLG" frame in "Edit" mode.
                Case "Job to report"
                    EventLogInstance.MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)
                    RefreshData(EventLogInstance.EventItemStamp)
                    Dim flag As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBDLG" & Vessel.ItemStamp, 1, "Edit")
                    If flag = True Then
                        ' The job is built from the event's EventItemStamp and both of the
                        ' vessel's connection strings.
                        Dim Job As New clsMAJob(EventLogInstance.EventItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
                        Dim dlg As New dlgJobNewEdit(Job, Vessel, "Edit", "EventsManager")
                        dlg.Show(Me)
                    Else
                        XtraMessageBox.Show("Can't open more windows.", "Events manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                ' Marks the event as read but does not refresh its grid row. The report dialog is
                ' gated per vessel by the "JREPDLG" frame.
                Case "Report to confirm"
                    EventLogInstance.MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)

                    Dim flag As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "JREPDLG" & Vessel.ItemStamp, 1, "Edit")
                    If flag = True Then
                        Dim LogItem As New clsMALogReportItem(Vessel)
                        ' The log item is bound to the vessel first and then loaded from the
                        ' event's EventItemStamp.
                        LogItem.LoadByItemStamp(EventLogInstance.EventItemStamp)
                        Dim dlg As New dlgJobReportNewEdit(LogItem, Vessel, "Edit", "EventsManager")
                        dlg.Show(frmZALVINIA)
                    Else
                        XtraMessageBox.Show("Can't open more windows.", "Events manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                ' "TRANDLG" has no vessel suffix, so ManageFrame's limit on transfer dialogs
                ' applies across all vessels together.
                Case "Transfer to complete"
                    EventLogInstance.MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)

                    Dim flag As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "TRANDLG", 1, "Edit")
                    If flag = True Then
                        ' Open the Transfer dialog in new instance
                        Dim Transfer As New clsMATransfer(EventLogInstance.EventItemStamp, Vessel.VesselsConnectionString, Vessel.DatabaseConnectionString)
                        Dim dlg As New dlgTransferPARTNewEdit(Transfer, Vessel, "Edit", "EventsManager")
                        dlg.Show(frmZALVINIA)
                    Else
                        XtraMessageBox.Show("Can't open more windows.", "Events manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds a print document from the grid and opens it in a ribbon preview styled with the main
    ''' form's look and feel.
    ''' </summary>
    Private Sub cbtPrint_Click(sender As Object, e As EventArgs) Handles cbtPrint.Click
        Dim CurCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        PrintableComponentLinkEvents.CreateDocument()

        ' Set after CreateDocument so the built document is scaled to fit one page wide.
        PrintableComponentLinkEvents.PrintingSystem.Document.AutoFitToPagesWidth = 1
        PrintableComponentLinkEvents.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
        Cursor.Current = CurCursor

    End Sub


    ''' <summary>
    ''' Rebuilds the list with the shared load order, but loads database events differently from
    ''' Show my.
    ''' </summary>
    Private Sub cbtShowAll_Click(sender As Object, e As EventArgs) Handles cbtShowAll.Click
        flagLoadingData = True
        EventsList.Clear()
        flagCanShowApprovalData = GetAccessGranted("MainWindow", "SidePanelApproval", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If flagCanShowApprovalData Then
            EventsList.LoadNotApprovedOrders()
        End If
        ' LoadNewDatabaseEvents is called at most once, for the first vessel whose DBSystem
        ' matches, with empty strings in place of the user signature, login prefix and vessel
        ' name. If no vessel matches, no database events are loaded.
        For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
            If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then
                EventsList.LoadNewDatabaseEvents(frmZALVINIA.ZALVINIA.VesselsConnectionString, "", "", "", "", True, frmZALVINIA.ZALVINIA.Notifications)
                Exit For
            End If

        Next

        For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
            If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DBSystem = frmZALVINIA.ZALVINIA.DBSystem And frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBSystem = "Ship" Then
                EventsList.LoadVirtualEvents(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value, frmZALVINIA.ZALVINIA.Notifications, False, frmZALVINIA.ZALVINIA.User)
            End If
        Next

        procGetData()

        flagLoadingData = False


    End Sub


    ''' <summary>
    ''' Rebuilds the list with one database-event load per vessel matching DBSystem, each with the
    ''' user's signature, the first two characters of the login and the vessel name. The same
    ''' two-character login rule applies as in the constructor.
    ''' </summary>
    Private Sub cbtShowMy_Click(sender As Object, e As EventArgs) Handles cbtShowMy.Click
        flagLoadingData = True
        EventsList.Clear()
        flagCanShowApprovalData = GetAccessGranted("MainWindow", "SidePanelApproval", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If flagCanShowApprovalData Then
            EventsList.LoadNotApprovedOrders()
        End If
        For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
            If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then
                EventsList.LoadNewDatabaseEvents(frmZALVINIA.ZALVINIA.VesselsConnectionString, "", frmZALVINIA.ZALVINIA.User.UserSignature, frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2), frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselName, True, frmZALVINIA.ZALVINIA.Notifications)
            End If

        Next

        For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
            If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DBSystem = frmZALVINIA.ZALVINIA.DBSystem And frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBSystem = "Ship" Then
                EventsList.LoadVirtualEvents(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value, frmZALVINIA.ZALVINIA.Notifications, False, frmZALVINIA.ZALVINIA.User)
            End If
        Next

        procGetData()

        flagLoadingData = False

    End Sub

    ''' <summary>
    ''' Opens the events help page in the built-in help form or in the default browser, in English
    ''' or Polish. A HelpFilesViewer value other than the two handled does nothing.
    ''' </summary>
    Private Sub cbtHelp_Click(sender As Object, e As EventArgs) Handles cbtHelp.Click
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    Dim helpform As New frmHelp
                    ' The online base is built from HelpDirectoryOnLine with a fixed prefix and a
                    ' trailing slash. The local directory is passed on unchanged.
                    helpform.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    helpform.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' When the online location is chosen but TestInternetConnection fails,
                            ' the form falls back to the local server.
                            If Not frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                helpform.HelpFilesLocation = "Local server"
                            Else
                                helpform.HelpFilesLocation = "On-line"
                            End If

                            ' Any language other than English or Polish leaves HelpFile unset, and
                            ' the form is shown anyway.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    helpform.HelpFile = "6200_Events.html"
                                Case "Polish"
                                    helpform.HelpFile = "6200_EventsPOL.html"
                            End Select
                        Case "Local server"
                            helpform.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    helpform.HelpFile = "6200_Events.html"
                                Case "Polish"
                                    helpform.HelpFile = "6200_EventsPOL.html"
                            End Select

                    End Select
                    helpform.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' In browser mode no connection test is made, and nothing is opened for a language
            ' other than the two handled.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/6200_Events.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/6200_EventsPOL.html")
                        End Select

                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The file name is appended to HelpDirectoryLocal directly, so
                                ' that value needs its own trailing path separator.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "6200_Events.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "6200_EventsPOL.html")
                        End Select

                End Select
        End Select
    End Sub
End Class
