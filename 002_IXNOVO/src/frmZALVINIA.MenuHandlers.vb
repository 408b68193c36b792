' Handles the main window's menu commands and the background checks that feed its status bar and
' events side panel. Each window-opening handler asks ZALVINIA.ManageFrame for a slot under a
' frame key. On a frame's first instance it seeds ItemSelectedKeys with one empty entry per grid,
' then creates the form as an MDI child or an owned window, or shows "Can't open more windows."
' Vessel menu items carry a Tag whose leading characters are stripped to give the vessel's item
' stamp. Three BackgroundWorkers run the internet ping, the SQL server test and GetEvents, and the
' events worker's completion calls ShowEvents to sync stpanEvents with EventsSideList. Logout and
' manual synchronization both require ZALVINIA.Frames to be empty first.
Imports System.Data.SqlClient
Imports System.Threading
Imports IXNOVO.modCls
Imports System.Net.WebRequestMethods
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports IXNOVO.modCls.clsClass

Partial Public Class frmZALVINIA
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declarations"

#End Region

#Region "Form events"

    ''' <summary>
    ''' Opens the events manager as an MDI child, passing the first two characters of the login, the
    ''' user signature and "Voyager"; a login shorter than two characters makes Substring throw
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub mnuNewEvents_Click(sender As Object, e As EventArgs) Handles mnuNewEvents.Click

        Dim CanOpen As Boolean

        'open events manager
        CanOpen = ZALVINIA.ManageFrame("Open", "EventsManager", 1, "View")
        ' The Frames lookup runs before CanOpen is tested, so it relies on an "EventsManager"
        ' entry existing after the ManageFrame call. The key is seeded only when exactly one
        ' instance is open and no keys exist yet, so later instances reuse it.
        If ZALVINIA.Frames("EventsManager").OpenedInstances = 1 AndAlso ZALVINIA.Frames("EventsManager").ItemSelectedKeys.Count = 0 Then ZALVINIA.Frames("EventsManager").ItemSelectedKeys.Add("dbgEvents", New clsItemSelectedKey("dbgEvents", "", False))
        If CanOpen Then
            Dim frmEventsManagerChild = New frmEventsManager(ZALVINIA.User.Login.Substring(0, 2), ZALVINIA.User.UserSignature, "Voyager")
            frmEventsManagerChild.MdiParent = Me
            frmEventsManagerChild.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuItemVesselSynchronization_Click(sender As Object, e As EventArgs) Handles mnuItemVesselSynchronization.Click

        Dim CurrentItem = New ToolStripMenuItem
        ' The New item created above is replaced at once by the sender; the cast throws
        ' InvalidCastException if the handler is raised by anything other than a
        ' ToolStripMenuItem.
        CurrentItem = CType(sender, ToolStripMenuItem)

        ' if System is in TEST mode - Autosynchronization is deactivated
        '  ###################### Start
        If Not ZALVINIA.IsTestMode Then
            ' if any FORM is open in system - Autosynchronization not possible
            If ZALVINIA.Frames.Count > 0 Then
                ' Any frame tracked in ZALVINIA.Frames blocks synchronization, not only vessel windows.
                XtraMessageBox.Show("Close all windows before synchronization or restart VOYAGER.", "VOYAGER", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Return
            End If
            '  ################################## End

            If System.Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern <> "yyyy-MM-dd" Then
                XtraMessageBox.Show("Improper system date format. Required format: yyyy-MM-dd." & vbLf & "Check system settings in control panel", "VOYAGER", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' The frame key is the whole Tag, while the vessel is loaded from the Tag without its
            ' first four characters.
            Dim CanOpen As Boolean = ZALVINIA.ManageFrame("Open", CurrentItem.Tag.ToString(), 1, "View")
            If CanOpen Then
                ' The previous cursor is restored before ShowDialog, so the wait cursor covers
                ' only dialog setup and vessel loading, not the modal dialog itself.
                Dim Cursore As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor

                Dim dlgSynchronizerChild = New dlgSynchronizer

                dlgSynchronizerChild.Text = CurrentItem.Text + " - database synchronization"
                ' All settings are assigned before ShowDialog; this menu path always runs with the
                ' autosynchronization flag off.
                dlgSynchronizerChild.flagAutosynchronization = False

                dlgSynchronizerChild.VesselsConnectionString = ZALVINIA.VesselsConnectionString
                ' Example: a 10-character Tag gives Substring(4, 6), its last six characters; a
                ' Tag shorter than four characters throws.
                dlgSynchronizerChild.Vessel.LoadByItemStamp(CurrentItem.Tag.ToString().Substring(4, CurrentItem.Tag.ToString.Length - 4))

                Cursor.Current = Cursore
                dlgSynchronizerChild.ShowDialog()
            Else
                XtraMessageBox.Show("Can't open more windows.", "VOYAGER", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("System in test mode. Synchronization not alowed.", "VOYAGER", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuItemVesselComponents_Click(sender As Object, e As EventArgs) Handles mnuItemVesselComponents.Click

        Dim CurrentItem = New ToolStripMenuItem
        CurrentItem = CType(sender, ToolStripMenuItem)
        ' The vessel is built before any frame is requested, so a failed version check returns
        ' without occupying a slot in ZALVINIA.Frames. Its key is the Tag minus four leading
        ' characters, as in the synchronization handler.
        Dim CurrentVessel = New clsVessel(CurrentItem.Tag.ToString().Substring(4, CurrentItem.Tag.ToString.Length - 4), New clsVesselPathCollection)

        ' Only the major version is compared. Example: with application version 5.x, a
        ' DBMainVersion of 4 shows "Database version 5 or higher required" and returns, while 5 or
        ' more continues.
        If CurrentVessel.VesselStatus.DBMainVersion < My.Application.Info.Version.Major Then
            XtraMessageBox.Show("Can't open window. Database version " + My.Application.Info.Version.Major.ToString + " or higher required.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Dim CanOpen As Boolean = ZALVINIA.ManageFrame("Open", CurrentItem.Tag.ToString(), 1, "View")
        ' The first instance gets one empty selection key for each of the five grids of the
        ' components manager; later instances find keys already present and add none.
        If ZALVINIA.Frames(CurrentItem.Tag.ToString).OpenedInstances = 1 AndAlso ZALVINIA.Frames(CurrentItem.Tag.ToString).ItemSelectedKeys.Count = 0 Then
            ZALVINIA.Frames(CurrentItem.Tag.ToString).ItemSelectedKeys.Add("treelistComponents", New clsItemSelectedKey("treelistComponents", "", False))
            ZALVINIA.Frames(CurrentItem.Tag.ToString).ItemSelectedKeys.Add("gridJobs", New clsItemSelectedKey("gridJobs", "", False))
            ZALVINIA.Frames(CurrentItem.Tag.ToString).ItemSelectedKeys.Add("gridWorkOrders", New clsItemSelectedKey("gridWorkOrders", "", False))
            ZALVINIA.Frames(CurrentItem.Tag.ToString).ItemSelectedKeys.Add("gridRequisitionOrders", New clsItemSelectedKey("gridRequisitionOrders", "", False))
            ZALVINIA.Frames(CurrentItem.Tag.ToString).ItemSelectedKeys.Add("gridParts", New clsItemSelectedKey("gridParts", "", False))
        End If
        If CanOpen Then
            Dim Cursore As Cursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor

            ' The vessel loaded above is handed to the form's constructor, unlike the daily report
            ' and documents handlers, which load it through the form's own Vessel.
            Dim frmComponentsManagerChild = New frmComponentsManager(CurrentVessel)
            frmComponentsManagerChild.MdiParent = Me
            frmComponentsManagerChild.Text = CurrentItem.Text + " - components manager"
            frmComponentsManagerChild.Show()

            Cursor.Current = Cursore
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuItemVesselDR_Click(sender As Object, e As EventArgs) Handles mnuItemVesselDR.Click

        Dim CurrentItem = New ToolStripMenuItem
        CurrentItem = CType(sender, ToolStripMenuItem)

        ' Like the other per-vessel handlers, the Frames lookup below relies on an entry for this
        ' Tag existing after ManageFrame.
        Dim CanOpen As Boolean = ZALVINIA.ManageFrame("Open", CurrentItem.Tag.ToString(), 1, "View")
        If ZALVINIA.Frames(CurrentItem.Tag.ToString).OpenedInstances = 1 AndAlso ZALVINIA.Frames(CurrentItem.Tag.ToString).ItemSelectedKeys.Count = 0 Then
            ZALVINIA.Frames(CurrentItem.Tag.ToString).ItemSelectedKeys.Add("dbgDocuments", New clsItemSelectedKey("dbgDocuments", "", False))
            ZALVINIA.Frames(CurrentItem.Tag.ToString).ItemSelectedKeys.Add("dbgDeliveries", New clsItemSelectedKey("dbgDeliveries", "", False))
            ZALVINIA.Frames(CurrentItem.Tag.ToString).ItemSelectedKeys.Add("dbgStoppages", New clsItemSelectedKey("dbgStoppages", "", False))
        End If

        If CanOpen Then

            Dim Cursore As Cursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor

            ' The daily report window opens only if the vessel's ValidityEditDate is today or
            ' earlier. A later date means the system date is before the last report, and then the
            ' form is disposed and its frame closed again so it keeps no slot in ZALVINIA.Frames.
            Dim frmVesselChild = New frmVessel
            frmVesselChild.MdiParent = Me
            frmVesselChild.Text = CurrentItem.Text + " - daily report"
            ' Here only the first two characters of the Tag are dropped; the components and
            ' synchronization handlers drop four and the documents handler five.
            frmVesselChild.Vessel.LoadByItemStamp(CurrentItem.Tag.ToString.Substring(2, CurrentItem.Tag.ToString.Length - 2))

            'If Last daily report date is older than or equal to today it's possible to open DR form
            '..............................
            If frmVesselChild.Vessel.ValidityEditDate <= Today Then
                ' Builds the status text as "Database ver. <DBVersion> <DBSystem> (<DBLanguage>)"
                ' from the vessel's status before the form is shown.
                frmVesselChild.sbaritemDBVersion.Text = "Database ver. " + frmVesselChild.Vessel.VesselStatus.DBVersion + " " + frmVesselChild.Vessel.VesselStatus.DBSystem + " (" + frmVesselChild.Vessel.VesselStatus.DBLanguage + ")"
                frmVesselChild.Show()

                'elseif last daily report is newer than today Daily report form can not be open because "improper system date"
                '..............................
            Else
                ' dispose child form not loaded
                frmVesselChild.Dispose()

                ' close frame in MainWindows Frame's Collection
                ZALVINIA.ManageFrame("Close", CurrentItem.Tag.ToString(), 1, "View")

                ' The date is formatted with the current culture's short date pattern.
                XtraMessageBox.Show("Improper system date. Last Daily Report dated: " + frmVesselChild.Vessel.ValidityEditDate.ToShortDateString, "mnuItemVesselDR_Click", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If
            ' Runs in both branches, so the cursor is restored whether the form was shown or
            ' disposed.
            Cursor.Current = Cursore
        Else
            XtraMessageBox.Show("Can't open more windows.", "mnuItemVesselDR_Click", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuTasksAllVessels_Click(sender As Object, e As EventArgs) Handles mnuTasksAllVessels.Click

        ' Tasks use one fixed frame key, "TasksManager", so a single slot limit covers all vessels
        ' rather than one per vessel.
        Dim CanOpen As Boolean = ZALVINIA.ManageFrame("Open", "TasksManager", 1, "View")
        ' open tasks manager
        If ZALVINIA.Frames("TasksManager").OpenedInstances = 1 AndAlso ZALVINIA.Frames("TasksManager").ItemSelectedKeys.Count = 0 Then ZALVINIA.Frames("TasksManager").ItemSelectedKeys.Add("dbgTasks", New clsItemSelectedKey("dbgTasks", "", False))
        If CanOpen Then
            Dim Cursore As Cursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor

            Dim frmTasksManagerChild = New frmTasksManager
            frmTasksManagerChild.MdiParent = Me

            ' flagOpenFrom is set before Show, so it is in place when the form loads.
            frmTasksManagerChild.flagOpenFrom = "Voyager"
            frmTasksManagerChild.Show()

            Cursor.Current = Cursore
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuItemVesselDocuments_Click(sender As Object, e As EventArgs) Handles mnuItemVesselDocuments.Click

        Dim CurrentItem = New ToolStripMenuItem
        CurrentItem = CType(sender, ToolStripMenuItem)

        Dim CanOpen As Boolean = ZALVINIA.ManageFrame("Open", CurrentItem.Tag.ToString(), 1, "View")
        If ZALVINIA.Frames(CurrentItem.Tag.ToString).OpenedInstances = 1 AndAlso ZALVINIA.Frames(CurrentItem.Tag.ToString).ItemSelectedKeys.Count = 0 Then
            ZALVINIA.Frames(CurrentItem.Tag.ToString).ItemSelectedKeys.Add("dbgDocuments", New clsItemSelectedKey("dbgDocuments", "", False))
        End If

        If CanOpen Then
            Dim Cursore As Cursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor

            Dim frmDocumentsManagerChild = New frmDocumentsManager
            frmDocumentsManagerChild.MdiParent = Me

            frmDocumentsManagerChild.Text = CurrentItem.Text + " - document's manager"
            ' Five leading characters are stripped here. Example: a 12-character Tag gives
            ' Substring(5, 7), its last seven characters.
            frmDocumentsManagerChild.Vessel.LoadByItemStamp(CurrentItem.Tag.ToString.Substring(5, CurrentItem.Tag.ToString.Length - 5))
            frmDocumentsManagerChild.Show()
            Cursor.Current = Cursore
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuVessels_Click(sender As Object, e As EventArgs) Handles mnuVessels.Click

        ' Unlike the MDI children above, this and the following managers are shown with Show(Me)
        ' as owned top-level windows, which the main window's closing also closes.
        Dim CanOpen As Boolean = ZALVINIA.ManageFrame("Open", "VesselsManager", 1, "View")

        If ZALVINIA.Frames.Item("VesselsManager").OpenedInstances = 1 AndAlso ZALVINIA.Frames("VesselsManager").ItemSelectedKeys.Count = 0 Then ZALVINIA.Frames.Item("VesselsManager").ItemSelectedKeys.Add("lstVessels", New clsItemSelectedKey("lstVessels", "", False))

        If CanOpen Then
            Dim frmVesselsManagerChild = New frmVesselsManager
            frmVesselsManagerChild.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuOptions_Click(sender As Object, e As EventArgs) Handles mnuOptions.Click

        ' Options seeds no ItemSelectedKeys and passes "MainWindow" through flagOpenFrom in the
        ' object initializer.
        Dim CanOpen As Boolean = ZALVINIA.ManageFrame("Open", "Options", 1, "View")

        If CanOpen Then
            Dim dlgOptionsChild = New dlgOptions With {.flagOpenFrom = "MainWindow"}
            dlgOptionsChild.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuLogout_Click(sender As Object, e As EventArgs) Handles mnuLogout.Click

        ' if any FORM is open in system - Logout not possible for avoiding users ambiguity
        If ZALVINIA.Frames.Count > 0 Then
            XtraMessageBox.Show("Close all windows before logout.", "VOYAGER", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return
        End If

        ' After confirmation the current user is logged out and the login dialog runs modally.
        ' Only after it returns is the side panel hidden and an event reload started for whichever
        ' user is now logged in.
        If XtraMessageBox.Show("Log out user: " + ZALVINIA.User.UserSignature.ToString + " ? ", "VOYAGER", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
            ZALVINIA.User.Logout()
            dlgLogin.ShowDialog(Me)
            sidepanEvents.Visible = False
            ' CancelAsync only requests a stop of a running pass. RunWorkerAsync is called just
            ' when the worker is idle, because calling it on a busy BackgroundWorker throws
            ' InvalidOperationException. The True argument makes DoWork call GetEvents(True).
            backwGetEvents.CancelAsync()
            If Not backwGetEvents.IsBusy Then backwGetEvents.RunWorkerAsync(True)
        End If

    End Sub
    Private Sub mnuUsers_Click(sender As Object, e As EventArgs) Handles mnuUsers.Click

        ' Users, positions and ports pass 2 as the third ManageFrame argument where the other
        ' managers pass 1. Otherwise the same open-then-seed pattern applies, with lstUsers as the
        ' single key.
        Dim CanOpen As Boolean = ZALVINIA.ManageFrame("Open", "UsersManager", 2, "View")

        If ZALVINIA.Frames.Item("UsersManager").OpenedInstances = 1 AndAlso ZALVINIA.Frames("UsersManager").ItemSelectedKeys.Count = 0 Then ZALVINIA.Frames.Item("UsersManager").ItemSelectedKeys.Add("lstUsers", New clsItemSelectedKey("lstUsers", "", False))

        If CanOpen Then
            Dim frmUsersManagerChild = New frmUsersManager()
            frmUsersManagerChild.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuPositions_Click(sender As Object, e As EventArgs) Handles mnuPositions.Click

        Dim CanOpen As Boolean = ZALVINIA.ManageFrame("Open", "PositionsManager", 2, "View")

        If ZALVINIA.Frames.Item("PositionsManager").OpenedInstances = 1 AndAlso ZALVINIA.Frames("PositionsManager").ItemSelectedKeys.Count = 0 Then ZALVINIA.Frames.Item("PositionsManager").ItemSelectedKeys.Add("lstPositions", New clsItemSelectedKey("lstPositions", "", False))

        If CanOpen Then
            Dim frmPositionsManagerChild = New frmPositionsManager()
            frmPositionsManagerChild.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuAccessDetails_Click(sender As Object, e As EventArgs) Handles mnuAccessDetails.Click

        Dim CanOpen As Boolean = ZALVINIA.ManageFrame("Open", "AccessDetails", 1, "View")

        If ZALVINIA.Frames.Item("AccessDetails").OpenedInstances = 1 AndAlso ZALVINIA.Frames("AccessDetails").ItemSelectedKeys.Count = 0 Then ZALVINIA.Frames.Item("AccessDetails").ItemSelectedKeys.Add("dbgAccessDetails", New clsItemSelectedKey("dbgAccessDetails", "", False))

        If CanOpen Then
            Dim frmAccessDetailsChild = New frmAccessDetails
            frmAccessDetailsChild.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuTasksGroupsManager_Click(sender As Object, e As EventArgs) Handles mnuTasksGroupsManager.Click

        Dim CanOpen As Boolean = ZALVINIA.ManageFrame("Open", "TasksGroupsManager", 1, "View")

        If ZALVINIA.Frames.Item("TasksGroupsManager").OpenedInstances = 1 AndAlso ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys.Count = 0 Then ZALVINIA.Frames.Item("TasksGroupsManager").ItemSelectedKeys.Add("lstTasksGroups", New clsItemSelectedKey("lstTasksGroups", "", False))

        If CanOpen Then
            Dim frmTasksGroupsManagerChild = New frmTasksGroupsManager
            frmTasksGroupsManagerChild.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuPorts_Click(sender As Object, e As EventArgs) Handles mnuPorts.Click

        Dim CanOpen As Boolean = ZALVINIA.ManageFrame("Open", "PortsManager", 2, "View")

        If ZALVINIA.Frames.Item("PortsManager").OpenedInstances = 1 AndAlso ZALVINIA.Frames("PortsManager").ItemSelectedKeys.Count = 0 Then ZALVINIA.Frames.Item("PortsManager").ItemSelectedKeys.Add("lstPorts", New clsItemSelectedKey("lstPorts", "", False))

        If CanOpen Then
            ' The ports manager receives the vessels connection string through its constructor
            ' instead of reading it after creation.
            Dim frmPortsManagerChild = New frmPortsManager(ZALVINIA.VesselsConnectionString)
            frmPortsManagerChild.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuAbout_Click(sender As Object, e As EventArgs) Handles mnuAbout.Click

        ' The splash form doubles as the About box and is shown modally.
        Splash.ShowDialog()

    End Sub

#End Region

#Region "BACKGROUND WORKER events"

    ''' <summary>
    ''' Runs on a thread-pool thread; procCheckInternetConnection marshals its status-bar changes
    ''' back with Invoke.
    ''' </summary>
    Private Sub backwInternetConnection_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles backwInternetConnection.DoWork

        procCheckInternetConnection()

    End Sub
    Private Sub backwServerConnection_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles backwServerConnection.DoWork

        procCheckServerConnection()

    End Sub
    Private Sub backwGetEvents_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles backwGetEvents.DoWork

        ' Any non-Nothing argument selects GetEvents(True), including a boxed False; a
        ' RunWorkerAsync call without an argument selects GetEvents(False).
        If IsNothing(e.Argument) Then
            GetEvents(False)
        Else
            GetEvents(True)
        End If

    End Sub
    Private Sub backwGetEvents_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles backwGetEvents.RunWorkerCompleted

        ' BackgroundWorker raises RunWorkerCompleted through the synchronization context it was
        ' started from, so when started from the window this runs on the window's thread and may
        ' touch controls. ShowEvents is called with its default False, so existing side controls
        ' are diffed, not cleared.
        ShowEvents()

    End Sub

#End Region

#Region "Functions and procedures"

    ''' <summary>
    ''' pingResult starts True but is overwritten on every path, by the Ping result or by the Catch.
    ''' </summary>
    Private Sub procCheckInternetConnection()
        ' check internet connection available
        ' ######################## Start
        Dim pingResult As Boolean = True

        Try
            ' A False reply and any exception, such as a name resolution failure, both mark the
            ' connection unavailable; ZALVINIA.IsInternetConnection is updated together with the status
            ' icon.
            pingResult = My.Computer.Network.Ping("www.microsoft.com")
        Catch ex As Exception
            pingResult = False
        End Try

        ' The check runs on its worker's thread, the status item is set on the window's: Mono lays the status strip out
        ' on the thread that sets an item's image, while the window's thread paints it.
        Invoke(Sub()
                   ' Image, tooltip and the global flag are set together in one branch, so the
                   ' icon and ZALVINIA.IsInternetConnection always agree after a check.
                   If pingResult = True Then
                       itmInternetConnection.Image = My.Resources.InterBlueEna_16
                       itmInternetConnection.ToolTipText = "Network connection - available"
                       ZALVINIA.IsInternetConnection = True
                   Else
                       itmInternetConnection.Image = My.Resources.InterBlueDis_16
                       itmInternetConnection.ToolTipText = "Network connection - not available"
                       ZALVINIA.IsInternetConnection = False
                   End If
               End Sub)

        ' ################################# End

    End Sub
    ''' <summary>
    ''' A non-empty return from funTestInternalConnectionMSSQL counts as reachable; an empty string
    ''' or any exception counts as unreachable.
    ''' </summary>
    Private Sub procCheckServerConnection()
        ' check server connection available
        ' ######################## Start
        Dim pingResult As Boolean = True

        Try
            ' Unlike the internet check, this one updates only the status label and sets no flag
            ' in ZALVINIA.
            pingResult = funTestInternalConnectionMSSQL(ZALVINIA.MsSQLServer, ZALVINIA.MsSQLLogin, ZALVINIA.MsSQLPassword, "", True) <> ""
        Catch ex As Exception
            pingResult = False
        End Try

        ' Set on the window's thread, as the internet check sets its item.
        Invoke(Sub()
                   ' Only the icon and tooltip change; no connection flag is stored, so other code
                   ' cannot read this result.
                   If pingResult = True Then
                       itmServerConnection.Image = My.Resources.NetBlueEna_16
                       itmServerConnection.ToolTipText = "Server connection - available"
                   Else
                       itmServerConnection.Image = My.Resources.NetBlueDis_16
                       itmServerConnection.ToolTipText = "Server connection - not available"
                   End If
               End Sub)

        ' ################################# End
    End Sub
    ''' <summary>
    ''' Syncs the stpanEvents controls with EventsSideList, toggles the side panel on
    ''' intEventsCounter and shows row 0 of tabpanBase when an approval event is overdue. The empty
    ''' Catch ends the update silently, so an exception midway leaves the panel partly updated.
    ''' </summary>
    Public Sub ShowEvents(Optional ClearSideEvents As Boolean = False)

        Dim flagOverdue As Boolean = False
        Try
            'Clear side events stack panel
            If ClearSideEvents Then stpanEvents.Controls.Clear()

            ' show sidepanel if at least one event pendent
            If intEventsCounter > 0 Then
                sidepanEvents.Visible = True
            Else
                sidepanEvents.Visible = False
            End If

            'Manage side events stack panel if events list changed
            If Not EventsSideList.HashCode = stpanEvents.Tag.ToString Then

                'Add new events to events stack panel
                For i As Integer = 0 To EventsSideList.Count - 1 Step 1

                    ' A control is created for every list item before the duplicate check, and one
                    ' that turns out to be present already is disposed below.
                    Dim EventControl = New ctrlEventControl(EventsSideList.Item(i))
                    Dim EventExists = False

                    'Check if event exist in events stack panel
                    For n = 0 To stpanEvents.Controls.Count - 1

                        ' An event counts as shown only when both EventName and EventItemStamp
                        ' match; And evaluates both comparisons every time.
                        If CType(stpanEvents.Controls.Item(n), ctrlEventControl).InfoPanelEvent.EventName = EventsSideList.Item(i).EventName And CType(stpanEvents.Controls.Item(n), ctrlEventControl).InfoPanelEvent.EventItemStamp = EventsSideList.Item(i).EventItemStamp Then
                            EventExists = True
                        End If
                    Next

                    'Event is nor present in events stack panel - add it to
                    If Not EventExists Then

                        'Add Tasks to report first
                        If EventControl.InfoPanelEvent.EventName = "Task to report" Then
                            stpanEvents.Controls.Add(EventControl)
                            stpanEvents.Controls.SetChildIndex(EventControl, 0)
                        Else

                            ' Add Requisition orders ready to be approved
                            If EventControl.InfoPanelEvent.EventName = "Requisition order to approve" Then
                                stpanEvents.Controls.Add(EventControl)
                                stpanEvents.Controls.SetChildIndex(EventControl, 0)
                            Else

                                'Add Work orders ready to be approved
                                If EventControl.InfoPanelEvent.EventName = "Work order to approve" Then
                                    stpanEvents.Controls.Add(EventControl)
                                    stpanEvents.Controls.SetChildIndex(EventControl, 0)
                                Else

                                    ' End - no more control to add
                                    stpanEvents.Controls.Add(EventControl)

                                End If
                            End If
                        End If
                    Else
                        EventControl.Dispose()
                    End If

                Next

                'Remove not existing events from events stack panel
                For ii As Integer = 0 To stpanEvents.Controls.Count - 1

                    For n = 0 To stpanEvents.Controls.Count - 1

                        Dim EventExists = False

                        'Check if event exist in events stack panel
                        For nn = 0 To EventsSideList.Count - 1
                            If CType(stpanEvents.Controls.Item(n), ctrlEventControl).InfoPanelEvent.EventName = EventsSideList.Item(nn).EventName And CType(stpanEvents.Controls.Item(n), ctrlEventControl).InfoPanelEvent.EventItemStamp = EventsSideList.Item(nn).EventItemStamp Then EventExists = True
                        Next

                        'remove event if not present when built EvenctList
                        If Not EventExists Then
                            stpanEvents.Controls.RemoveAt(n)
                            Exit For
                        End If
                    Next
                Next

                ' Stored only after both passes, so the next call with an unchanged list skips the
                ' diff.
                stpanEvents.Tag = EventsSideList.HashCode
            End If

            ' This pass runs on every call, even when the list is unchanged. Only the two approval
            ' kinds are checked, each through SetIsOverdue with the same argument, and any one
            ' reporting IsWaitingOverdue makes the row visible.
            For i As Integer = 0 To stpanEvents.Controls.Count - 1
                Select Case CType(stpanEvents.Controls.Item(i), ctrlEventControl).InfoPanelEvent.EventName
                    Case "Requisition order to approve"
                        CType(stpanEvents.Controls.Item(i), ctrlEventControl).SetIsOverdue(10)
                        If CType(stpanEvents.Controls.Item(i), ctrlEventControl).IsWaitingOverdue Then flagOverdue = True
                    Case "Work order to approve"
                        CType(stpanEvents.Controls.Item(i), ctrlEventControl).SetIsOverdue(10)
                        If CType(stpanEvents.Controls.Item(i), ctrlEventControl).IsWaitingOverdue Then flagOverdue = True
                End Select

            Next

            If flagOverdue Then
                tabpanBase.Rows.Item(0).Visible = True
            Else
                tabpanBase.Rows.Item(0).Visible = False
            End If

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Rebuilds EventsSideList from three sources in order: unapproved orders when access to
    ''' "SidePanelApproval" is granted, new database events for each vessel on ZALVINIA's DBSystem,
    ''' and virtual events for those vessels whose status DBSystem is "Ship". It runs on the worker
    ''' thread and touches no controls. The empty Catch stops loading on the first failure and keeps
    ''' whatever was already loaded.
    ''' </summary>
    Public Sub GetEvents(Optional ClearSideEvents As Boolean = False)

        Try

            'Clear events list in sidepanel
            EventsSideList.Clear()

            'reset events counter
            intEventsCounter = 0

            If GetAccessGranted("MainWindow", "SidePanelApproval", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString) Then
                EventsSideList.LoadNotApprovedOrders()
            End If

            ' Load new database-events
            For v As Integer = 0 To ZALVINIA.Vessels.Count - 1 Step 1
                ' Only vessels on the same DBSystem as ZALVINIA are scanned; the next loop also
                ' requires the vessel status DBSystem to be "Ship".
                If ZALVINIA.Vessels.ElementAt(v).Value.DBSystem = ZALVINIA.DBSystem Then
                    ' Each matching vessel is queried by its VesselName, with the login's first
                    ' two characters and the user signature as in the events manager handler.
                    EventsSideList.LoadNewDatabaseEvents(ZALVINIA.VesselsConnectionString, "", ZALVINIA.User.UserSignature, ZALVINIA.User.Login.Substring(0, 2), ZALVINIA.Vessels.ElementAt(v).Value.VesselName, True, ZALVINIA.Notifications)

                End If
            Next

            ' Load Vessel specific events (Sprocket) for VESSELS
            ' ##################################################
            For v As Integer = 0 To ZALVINIA.Vessels.Count - 1 Step 1
                ' database type = SERVER - scan VESSELS instances
                ' #######################################
                If ZALVINIA.Vessels.ElementAt(v).Value.DBSystem = ZALVINIA.DBSystem And ZALVINIA.Vessels.ElementAt(v).Value.VesselStatus.DBSystem = "Ship" Then

                    ' function LoadVirtualEvents discovers all EventManager events missing and
                    ' adds these events to the EventManager and to the EventsList.
                    EventsSideList.LoadVirtualEvents(ZALVINIA.Vessels.ElementAt(v).Value, ZALVINIA.Notifications, False, ZALVINIA.User)

                    ' get number of events found
                    intEventsCounter = EventsSideList.Count

                End If
            Next
            ' #################################################
            ' ########################################### End

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Removes the event with this item stamp from the list and redraws. The panel's controls
    ''' change only if the list's HashCode now differs from the one stored in stpanEvents.Tag.
    ''' </summary>
    Public Sub SetDeleteEvent(ByVal EventItemStamp As String)
        EventsSideList.DeleteEvent(EventItemStamp)
        ShowEvents()

    End Sub

#End Region


End Class
