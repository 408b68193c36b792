' Runs the main window's periodic background work and its menu commands. The five timers poll
' connections, events, upgrades and remote commands, and TestModeSwitch turns all of them on or
' off together and records the mode in the registry. Most menu handlers follow one pattern: ask
' ZALVINIA.ManageFrame whether another window of that name may open, seed ItemSelectedKeys when
' the frame has exactly one instance, then show the window or a "Can't open more windows" message.
' The ZALVINIA object is shared by every handler here, and procUpdateServersConfiguration and the
' startup code in Load read and overwrite its server settings.
Imports Evvotra.ZIP
Imports Evvotra.FTP
Imports EvvotraFTP
Imports System.IO

Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmZALVINIA
    Inherits DevExpress.XtraEditors.XtraForm

    Public zipCompressor As ZipArchive = New ZipArchive
    ''' <summary>
    ''' Created together with the form, so every handler and timer can read it before login. Its FTP
    ''' and MySQL fields are overwritten by procUpdateServersConfiguration whenever the
    ''' configuration read from the vessels database is valid.
    ''' </summary>
    Public ZALVINIA As clsZALVINIA = New clsZALVINIA(New clsUser("", ""))
    ''' <summary>
    ''' Keyed by string and kept sorted by that key, so enumerating it gives the results in key
    ''' order rather than insertion order.
    ''' </summary>
    Public lstAutosynchronizationResult As New SortedList(Of String, modCom.structAutosynchronizationResult)
    Private WithEvents mnuItemVesselComponents As New System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuItemVesselDR As New System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuItemVesselDocuments As New System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuItemVesselTA As New System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTasksAllVessels As New System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuItemVesselSynchronization As New System.Windows.Forms.ToolStripMenuItem
    Private flagVesselClicked As Boolean = False
    Private flagIsFirstActiveEventsRun As Boolean = True
    Public EventsSideList As New clsInfoPanelEventList
    Private ConnStringALIVE As String = ""

    Private intEventsCounter As Integer = 0
    ''' <summary>
    ''' Latches once the upgrade timer has reported anything, so that timer shows at most one
    ''' upgrade message per run of the program.
    ''' </summary>
    Private IsNewVersionFound As Boolean = False

    ''' <summary>
    ''' Frames_Shown calls this with the stored ZALVINIA.IsTestMode, so the registry value, the flag
    ''' and the timers always agree after startup. timShowEvents is not touched in either branch.
    ''' </summary>
    Public Sub TestModeSwitch(ByVal IsTestMode As Boolean)
        Select Case IsTestMode
            Case True
                ' CreateSubKey opens the key if it already exists, so repeated switches just
                ' overwrite the IsTestMode value.
                My.Computer.Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\System").SetValue("IsTestMode", True)
                ZALVINIA.IsTestMode = True
                itmTestMode.BackgroundImage = My.Resources.TestMode_100_24
                timInternetConnection.Enabled = False
                timServerConnection.Enabled = False
                timGetEvents.Enabled = False
                timNewVersion.Enabled = False
                timRemoteCommands.Enabled = False
                ' Stopping the timers only prevents new runs. These calls ask any worker already
                ' running to stop, but nothing waits for it to finish.
                backwInternetConnection.CancelAsync()
                backwServerConnection.CancelAsync()
                backwGetEvents.CancelAsync()
            Case False
                My.Computer.Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\System").SetValue("IsTestMode", False)
                ZALVINIA.IsTestMode = False
                itmTestMode.BackgroundImage = Nothing
                ' The event fetch is started at once with True, before the timers are enabled, so
                ' events appear without waiting for the first timGetEvents tick. The IsBusy check
                ' avoids the exception RunWorkerAsync throws on a worker that is still running.
                If Not backwGetEvents.IsBusy Then backwGetEvents.RunWorkerAsync(True)
                timInternetConnection.Enabled = True
                timServerConnection.Enabled = True
                timGetEvents.Enabled = True
                timNewVersion.Enabled = True
                timRemoteCommands.Enabled = True
        End Select
    End Sub
    Private Sub timInternetConnection_Tick(sender As Object, e As System.EventArgs) Handles timInternetConnection.Tick
        Try
            ' RunWorkerAsync throws InvalidOperationException when the previous check is still
            ' running. In that case the catch asks the running check to stop instead of starting a
            ' second one.
            backwInternetConnection.RunWorkerAsync()
        Catch ex As System.Exception
            backwInternetConnection.CancelAsync()
        End Try
    End Sub
    Private Sub timServerConnection_Tick(sender As Object, e As System.EventArgs) Handles timServerConnection.Tick
        Try
            ' Same overlap handling as the internet check: a tick that lands while the previous
            ' server check runs requests cancellation instead.
            backwServerConnection.RunWorkerAsync()
        Catch ex As System.Exception
            backwServerConnection.CancelAsync()
        End Try
    End Sub
    Private Sub timGetEvents_Tick(sender As Object, e As EventArgs) Handles timGetEvents.Tick
        ' Runs on the UI thread with False, unlike the startup and header-button paths, which
        ' start backwGetEvents with True. GetEvents is called before ShowEvents.
        GetEvents(False)
        ShowEvents(False)
    End Sub
    Private Sub timShowEvents_Tick(sender As Object, e As EventArgs) Handles timShowEvents.Tick
    End Sub
    Private Sub timNewVersion_Tick(sender As Object, e As EventArgs) Handles timNewVersion.Tick
        Dim VersionPath As String = ""
        Dim VersionMsiFileName As String = "VoyagerUpgrade.msi"

        ' Runs on every tick, before the version check, and keeps the FTP settings current for
        ' later calls with False, such as mnuCheckForUpdates. The call with True just below skips
        ' FTP and compares only the station's installed versions.
        procUpdateServersConfiguration()
        ' And evaluates both sides, so the station version check still runs on every tick after
        ' IsNewVersionFound has latched. Only the message and installer launch are suppressed.
        If IsInNewVersionAvailable(True) And Me.IsNewVersionFound = False Then
            ' Reads the sixth entry (index 5) of the first vessel's path collection. ElementAt(0)
            ' needs at least one vessel to be loaded.
            If ZALVINIA.Vessels.ElementAt(0).Value.VesselPaths.VesselPathCollection(5).Path <> "" Then
                VersionPath = ZALVINIA.Vessels.ElementAt(0).Value.VesselPaths.VesselPathCollection(5).Path

                If New DirectoryInfo(VersionPath).Exists Then
                    ' The file name is appended with no separator, so the stored path must end
                    ' with one. For example, "D:\Upg\" gives "D:\Upg\VoyagerUpgrade.msi", while
                    ' "D:\Upg" gives "D:\UpgVoyagerUpgrade.msi" and lands in the not-found branch.
                    If New FileInfo(VersionPath & VersionMsiFileName).Exists Then
                        Me.IsNewVersionFound = True
                        XtraMessageBox.Show("VOYAGER upgrade file found. VOYAGER will be closed and upgraded or restart VOYAGER.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Process.Start opens the .msi through its shell association, and the form
                        ' then closes. Closing raises FormClosing, which cancels the three
                        ' background workers.
                        Process.Start(VersionPath & VersionMsiFileName)
                        Me.Close()
                    Else
                        ' The flag is set in all four outcomes, so a missing file or path is
                        ' reported once and is not checked again until restart.
                        Me.IsNewVersionFound = True
                        XtraMessageBox.Show("VOYAGER upgrade file not found.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    Me.IsNewVersionFound = True
                    XtraMessageBox.Show("VOYAGER upgrade path not found.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                Me.IsNewVersionFound = True
                XtraMessageBox.Show("VOYAGER upgrade path not defined or empty.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
    Private Sub timRemoteCommands_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timRemoteCommands.Tick
        Dim coll As clsRCRemoteCommandList
        Dim strCommand As String

        For i As Integer = 0 To ZALVINIA.Vessels.Count - 1
            ' Only vessels whose status system equals both the program's own DBSystem and the
            ' literal "Ship" are polled. When the program's DBSystem is anything else, no vessel
            ' qualifies.
            If ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBSystem = ZALVINIA.DBSystem And ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBSystem = "Ship" Then
                ' A fresh command list is loaded from each qualifying vessel's own database on
                ' every tick.
                coll = New clsRCRemoteCommandList(ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString)

                For j As Integer = 0 To coll.Count - 1
                    strCommand = coll(j).CommandName
                    Select Case strCommand
                        ' An empty command name does nothing, and command names not listed here
                        ' are passed over without any change.
                        Case ""
                        Case "Update configuration on all stations"
                            ' The station's dongle number is appended to CommandStation in both
                            ' outcomes, with "#Err#" marking failure. For example, "A1#" becomes
                            ' "A1#B2#" on success or "A1#B2#Err#" on failure for dongle "B2".
                            ' UpdateEdit then saves the change.
                            If funConfigureAllStations(coll(j).CommandScriptFile) Then
                                coll(j).CommandStation = coll(j).CommandStation & ZALVINIA.DongleNumber & "#"
                                coll(j).UpdateEdit(False, "")
                            Else
                                coll(j).CommandStation = coll(j).CommandStation & ZALVINIA.DongleNumber & "#Err#"
                                coll(j).UpdateEdit(False, "")
                            End If

                    End Select
                Next j
            End If
        Next i
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
    Private Sub mnuDocumentsGroupsManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumentsGroupsManager.Click
        ' The third argument is 2 here and in the locations handler, and 1 in most other handlers.
        ' The returned flag is acted on only after the key seeding below.
        Dim IsFrameOpened As Boolean = ZALVINIA.ManageFrame("Open", "DocumentsGroupsManager", 2, "View")
        Dim objDocumentsGroupsManager As frmDocumentsGroupsManager

        ' Seeding runs whether or not the open was allowed, and it looks up Frames.Item by the
        ' same name passed to ManageFrame, so the two strings must match. Keys are added only for
        ' the first instance, and only when none exist yet.
        If ZALVINIA.Frames.Item("DocumentsGroupsManager").OpenedInstances = 1 Then
            If ZALVINIA.Frames.Item("DocumentsGroupsManager").ItemSelectedKeys.Count = 0 Then
                ZALVINIA.Frames.Item("DocumentsGroupsManager").ItemSelectedKeys.Add("lstDocumentsGroups", New clsItemSelectedKey("lstDocumentsGroups", "", False))
            End If
        End If

        If IsFrameOpened Then
            objDocumentsGroupsManager = New frmDocumentsGroupsManager
            objDocumentsGroupsManager.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuDocumentsLocations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumentsLocations.Click
        Dim IsFrameOpened As Boolean = ZALVINIA.ManageFrame("Open", "DocumentsLocationsManager", 2, "View")
        Dim objDocumentsLocationsManager As frmDocumentsLocationsManager

        ' Same first-instance seeding as the groups manager, this time for the locations list.
        If ZALVINIA.Frames.Item("DocumentsLocationsManager").OpenedInstances = 1 Then
            If ZALVINIA.Frames.Item("DocumentsLocationsManager").ItemSelectedKeys.Count = 0 Then
                ZALVINIA.Frames.Item("DocumentsLocationsManager").ItemSelectedKeys.Add("lstDocumentsLocations", New clsItemSelectedKey("lstDocumentsLocations", "", False))
            End If
        End If

        If IsFrameOpened Then
            objDocumentsLocationsManager = New frmDocumentsLocationsManager
            objDocumentsLocationsManager.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub mnuHelpIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpIndex.Click
        Dim frmHelp As frmHelp

        ' Values other than "Help viewer" or "Web browser" do nothing. Only the viewer mode checks
        ' the frame limit.
        Select Case ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                If ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    frmHelp = New frmHelp

                    frmHelp.HelpDirectoryOnLine = "http://www." & ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelp.HelpDirectoryLocal = ZALVINIA.HelpDirectoryLocal
                    Select Case ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' Online help falls back to the local server when the internet test
                            ' fails. The browser branch below makes no such test.
                            If ZALVINIA.TestInternetConnection = False Then
                                frmHelp.HelpFilesLocation = "Local server"
                            Else
                                frmHelp.HelpFilesLocation = "On-line"
                            End If
                            ' Only English and Polish select an index page. Any other language
                            ' leaves HelpFile unassigned before frmHelp.Show.
                            Select Case ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelp.HelpFile = "0000_Index.html"
                                Case "Polish"
                                    frmHelp.HelpFile = "0000_IndexPOL.html"
                            End Select
                        Case "Local server"
                            frmHelp.HelpFilesLocation = "Local server"
                            Select Case ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelp.HelpFile = "0000_Index.html"
                                Case "Polish"
                                    frmHelp.HelpFile = "0000_IndexPOL.html"
                            End Select
                    End Select

                    frmHelp.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                Select Case ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & ZALVINIA.HelpDirectoryOnLine & "/0000_Index.html")
                            Case "Polish"
                                Process.Start("http://www." & ZALVINIA.HelpDirectoryOnLine & "/0000_IndexPOL.html")
                        End Select
                    Case "Local server"
                        Select Case ZALVINIA.HelpLanguage
                            Case "English"
                                ' HelpDirectoryLocal is joined directly to the file name, so it
                                ' must already end with a path separator.
                                Process.Start(ZALVINIA.HelpDirectoryLocal & "0000_Index.html")
                            Case "Polish"
                                Process.Start(ZALVINIA.HelpDirectoryLocal & "0000_IndexPOL.html")
                        End Select
                End Select
        End Select
    End Sub
    Private Sub mnuTasksLayoutsManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTasksLayoutsManager.Click
        Dim IsFrameOpened As Boolean = ZALVINIA.ManageFrame("Open", "TasksLayoutsManager", 1, "View")
        Dim objTasksLayoutsManager As frmTaskLayoutManager

        ' Seeds the layouts grid key on first open, following the same pattern as the other
        ' manager windows.
        If ZALVINIA.Frames.Item("TasksLayoutsManager").OpenedInstances = 1 Then
            If ZALVINIA.Frames.Item("TasksLayoutsManager").ItemSelectedKeys.Count = 0 Then
                ZALVINIA.Frames.Item("TasksLayoutsManager").ItemSelectedKeys.Add("dbgTasksLayouts", New clsItemSelectedKey("dbgTasksLayouts", "", False))
            End If
        End If

        If IsFrameOpened Then
            objTasksLayoutsManager = New frmTaskLayoutManager
            objTasksLayoutsManager.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuTasksScenariosManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTasksScenariosManager.Click
        Dim IsFrameOpened As Boolean = ZALVINIA.ManageFrame("Open", "TasksScenariosManager", 1, "View")
        Dim objTasksScenariosManager As frmTasksScenariosManager

        If ZALVINIA.Frames.Item("TasksScenariosManager").OpenedInstances = 1 Then
            If ZALVINIA.Frames.Item("TasksScenariosManager").ItemSelectedKeys.Count = 0 Then
                ZALVINIA.Frames.Item("TasksScenariosManager").ItemSelectedKeys.Add("dbgTasksScenarios", New clsItemSelectedKey("dbgTasksScenarios", "", False))
            End If
        End If

        If IsFrameOpened Then
            objTasksScenariosManager = New frmTasksScenariosManager
            objTasksScenariosManager.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Refuses to open while any frame is registered in ZALVINIA.Frames, including frames opened
    ''' from other menus. It is shown modally once that check and ManageFrame both pass.
    ''' </summary>
    Private Sub mnuConfigurationManager_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuConfigurationManager.Click
        Dim objConfigurationManager As dlgConfigurationManager

        ' Frames.Count counts registered frames, not visible windows, so a frame that was never
        ' released through ManageFrame still blocks this dialog.
        If ZALVINIA.Frames.Count > 0 Then
            XtraMessageBox.Show("Close all windows before managing configurations.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If ZALVINIA.ManageFrame("Open", "ConfigurationManager", 1, "View") Then
                objConfigurationManager = New dlgConfigurationManager
                objConfigurationManager.VesselsConnectionString = ZALVINIA.VesselsConnectionString
                objConfigurationManager.ShowDialog()
            Else
                XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DevExpress.XtraEditors.WindowsFormsSettings.AllowRoundedWindowCorners = DevExpress.Utils.DefaultBoolean.True

    End Sub

    ''' <summary>
    ''' Opens the events manager as an MDI child of this form, whereas most other managers are shown
    ''' as owned windows.
    ''' </summary>
    Private Sub itmNewEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmNewEvents.Click
        Dim IsFrameOpened As Boolean = ZALVINIA.ManageFrame("Open", "EventsManager", 1, "View")
        Dim objEventsManager As frmEventsManager

        If ZALVINIA.Frames.Item("EventsManager").OpenedInstances = 1 Then
            If ZALVINIA.Frames.Item("EventsManager").ItemSelectedKeys.Count = 0 Then
                ZALVINIA.Frames.Item("EventsManager").ItemSelectedKeys.Add("dbgEvents", New clsItemSelectedKey("dbgEvents", "", False))
            End If
        End If

        If IsFrameOpened Then
            ' Substring(0, 2) takes the first two characters of the login and throws
            ' ArgumentOutOfRangeException when the login is shorter than two characters.
            objEventsManager = New frmEventsManager(ZALVINIA.User.Login.Substring(0, 2), ZALVINIA.User.UserSignature, "Voyager")
            objEventsManager.MdiParent = Me
            objEventsManager.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub mnuOptimizer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptimizer.Click
        Dim dlgOptimizer As dlgOptimizer

        If ZALVINIA.ManageFrame("Open", "Optimizer", 1, "View") Then
            ' Receives the whole vessels collection and is shown modally, so the main form is
            ' blocked until it closes.
            dlgOptimizer = New dlgOptimizer(ZALVINIA.Vessels)
            dlgOptimizer.ShowDialog()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub mnuConsumablesManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConsumablesManager.Click
        Dim IsFrameOpened As Boolean = ZALVINIA.ManageFrame("Open", "ConsumablesManager", 1, "View")
        Dim objConsumablesManager As frmConsumablesManager

        ' This manager seeds two keys, one for the group tree and one for the consumables grid,
        ' but only when the frame has none yet.
        If ZALVINIA.Frames.Item("ConsumablesManager").OpenedInstances = 1 Then
            If ZALVINIA.Frames.Item("ConsumablesManager").ItemSelectedKeys.Count = 0 Then
                ZALVINIA.Frames.Item("ConsumablesManager").ItemSelectedKeys.Add("treelistCG", New clsItemSelectedKey("treelistCG", "", False))
                ZALVINIA.Frames.Item("ConsumablesManager").ItemSelectedKeys.Add("gridC", New clsItemSelectedKey("gridC", "", False))
            End If
        End If

        If IsFrameOpened Then
            ' Like the other managers below, it is given the vessels connection string rather than
            ' the ZALVINIA object.
            objConsumablesManager = New frmConsumablesManager(ZALVINIA.VesselsConnectionString)
            objConsumablesManager.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub mnuConsumablesGroupsManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConsumablesGroupsManager.Click
        Dim IsFrameOpened As Boolean = ZALVINIA.ManageFrame("Open", "ConsumableGroupsManager", 1, "View")
        Dim objConsumableGroupsManager As frmConsumableGroupsManager

        ' Uses the same tree key name, "treelistCG", as the consumables manager, but it is stored
        ' under its own frame name.
        If ZALVINIA.Frames.Item("ConsumableGroupsManager").OpenedInstances = 1 Then
            If ZALVINIA.Frames.Item("ConsumableGroupsManager").ItemSelectedKeys.Count = 0 Then
                ZALVINIA.Frames.Item("ConsumableGroupsManager").ItemSelectedKeys.Add("treelistCG", New clsItemSelectedKey("treelistCG", "", False))
            End If
        End If

        If IsFrameOpened Then
            objConsumableGroupsManager = New frmConsumableGroupsManager(ZALVINIA.VesselsConnectionString)
            objConsumableGroupsManager.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub mnuGeneralDepartmentsManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGeneralDepartmentsManager.Click
        Dim IsFrameOpened As Boolean = ZALVINIA.ManageFrame("Open", "GeneralDepartmentsManager", 1, "View")
        Dim objGeneralDepartmentsManager As frmGeneralDepartmentsManager

        ' Seeds the departments grid key on first open.
        If ZALVINIA.Frames.Item("GeneralDepartmentsManager").OpenedInstances = 1 Then
            If ZALVINIA.Frames.Item("GeneralDepartmentsManager").ItemSelectedKeys.Count = 0 Then
                ZALVINIA.Frames.Item("GeneralDepartmentsManager").ItemSelectedKeys.Add("gridGD", New clsItemSelectedKey("gridGD", "", False))
            End If
        End If

        If IsFrameOpened Then
            objGeneralDepartmentsManager = New frmGeneralDepartmentsManager(ZALVINIA.VesselsConnectionString)
            objGeneralDepartmentsManager.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub mnuDevicesManager_Click(sender As Object, e As EventArgs) Handles mnuDevicesManager.Click
        Dim IsFrameOpened As Boolean = ZALVINIA.ManageFrame("Open", "DevicesManager", 1, "View")
        Dim objDevicesManager As frmDevicesManager

        ' Seeds the devices grid key on first open.
        If ZALVINIA.Frames.Item("DevicesManager").OpenedInstances = 1 Then
            If ZALVINIA.Frames.Item("DevicesManager").ItemSelectedKeys.Count = 0 Then
                ZALVINIA.Frames.Item("DevicesManager").ItemSelectedKeys.Add("gridDevice", New clsItemSelectedKey("gridDevice", "", False))
            End If
        End If

        If IsFrameOpened Then
            objDevicesManager = New frmDevicesManager(ZALVINIA.VesselsConnectionString)
            objDevicesManager.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub mnuComponentsTypesManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuComponentsTypesManager.Click
        Dim IsFrameOpened As Boolean = ZALVINIA.ManageFrame("Open", "ComponentTypesManager", 1, "View")
        Dim objComponentTypesManager As frmComponentTypesManager

        ' Seeds the component types grid key on first open.
        If ZALVINIA.Frames.Item("ComponentTypesManager").OpenedInstances = 1 Then
            If ZALVINIA.Frames.Item("ComponentTypesManager").ItemSelectedKeys.Count = 0 Then
                ZALVINIA.Frames.Item("ComponentTypesManager").ItemSelectedKeys.Add("gridCT", New clsItemSelectedKey("gridCT", "", False))
            End If
        End If

        If IsFrameOpened Then
            objComponentTypesManager = New frmComponentTypesManager(ZALVINIA.VesselsConnectionString)
            objComponentTypesManager.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub mnuAutomationCodesManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutomationCodesManager.Click
        Dim IsFrameOpened As Boolean = ZALVINIA.ManageFrame("Open", "AutomationCodesManager", 1, "View")
        Dim objAutomationCodesManager As frmAutomationCodesManager

        ' Seeds the automation codes grid key on first open.
        If ZALVINIA.Frames.Item("AutomationCodesManager").OpenedInstances = 1 Then
            If ZALVINIA.Frames.Item("AutomationCodesManager").ItemSelectedKeys.Count = 0 Then
                ZALVINIA.Frames.Item("AutomationCodesManager").ItemSelectedKeys.Add("gridAutomationCodes", New clsItemSelectedKey("gridAutomationCodes", "", False))
            End If
        End If

        If IsFrameOpened Then
            objAutomationCodesManager = New frmAutomationCodesManager(ZALVINIA.VesselsConnectionString)
            objAutomationCodesManager.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub mnuTransferLocations_Click(sender As Object, e As EventArgs) Handles mnuTransferLocations.Click
        Dim IsFrameOpened As Boolean = ZALVINIA.ManageFrame("Open", "TransferLocationsManager", 1, "View")
        Dim objTransferLocationsManager As frmTransferLocationsManager

        ' Seeds the transfer locations grid key on first open.
        If ZALVINIA.Frames.Item("TransferLocationsManager").OpenedInstances = 1 Then
            If ZALVINIA.Frames.Item("TransferLocationsManager").ItemSelectedKeys.Count = 0 Then
                ZALVINIA.Frames.Item("TransferLocationsManager").ItemSelectedKeys.Add("gridTransferLocations", New clsItemSelectedKey("gridTransferLocations", "", False))
            End If
        End If

        If IsFrameOpened Then
            objTransferLocationsManager = New frmTransferLocationsManager(ZALVINIA.VesselsConnectionString)
            objTransferLocationsManager.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Opens the splash dialog modally, with no ManageFrame check.
    ''' </summary>
    Private Sub mnuLatestVersionOverview_Click(sender As Object, e As EventArgs) Handles mnuLatestVersionOverview.Click
        Dim objSplashUpgrade As SplashUpgrade
        objSplashUpgrade = New SplashUpgrade
        objSplashUpgrade.ShowDialog(Me)
    End Sub

    Private Sub mnuRemoteManagement_Click(sender As Object, e As EventArgs) Handles mnuRemoteManagement.Click
        Dim dlgRemoteManagement As dlgRemoteManagement

        ' Passes the frame check like the others, but is shown modeless and owned by this form,
        ' unlike the modal optimizer and configuration dialogs.
        If ZALVINIA.ManageFrame("Open", "RemoteManagement", 1, "View") Then
            dlgRemoteManagement = New dlgRemoteManagement(ZALVINIA.VesselsConnectionString)
            dlgRemoteManagement.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub mnuCheckForUpdates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCheckForUpdates.Click
        Dim objfrmUpgrade As dlgUpgrade

        ' With False, the FTP copy of "_vversion.txt" is downloaded first, and the station
        ' comparison is used only when the connection fails. dlgUpgrade then reads the downloaded
        ' file from the same path.
        If IsInNewVersionAvailable(False) Then
            objfrmUpgrade = New dlgUpgrade("C:\_vversion.txt")
            objfrmUpgrade.ShowDialog(Me)
        Else
            ' Application.ProductVersion is shown in full, although the check compares only major
            ' and minor numbers.
            XtraMessageBox.Show("This version (" & Application.ProductVersion & ") is latest version", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub gboxEventsHeader_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxEventsHeader.CustomButtonClick
        ' Only the header button at visible index 0 acts. A click while the worker is still busy
        ' is ignored rather than queued.
        Select Case e.Button.Properties.VisibleIndex
            Case 0
                If Not backwGetEvents.IsBusy Then backwGetEvents.RunWorkerAsync(True)
        End Select
    End Sub
End Class
