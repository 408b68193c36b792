' Keeps the main window in step with the logged-in user and the loaded vessels, and applies a
' remote configuration script to the local station. RefreshData releases any synchronization locks
' the current user still holds. It then sets each menu's Enabled state from GetAccessGranted,
' fills the status bar and rebuilds the per-vessel submenus from ZALVINIA.Vessels.
' funConfigureAllStations reads name/value pairs from a command script into the shared ZALVINIA
' settings, writes the full settings set to subkeys under HKEY_CURRENT_USER\Software\ZALVINIA, and
' reports the outcome in a message box. Both methods read and change the shared ZALVINIA state, so
' other code sees the new values as soon as each returns.
Imports System.Security.Cryptography

Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraBars.Docking2010.Views
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32

Partial Public Class frmZALVINIA
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Safe to call repeatedly: every dynamic submenu is cleared before it is rebuilt, so a call
    ''' after the vessel list or the user changes replaces the old items instead of adding to them.
    ''' Menu access rules apply only when a vessels connection string is set.
    ''' </summary>
    Public Sub RefreshData()
        With Me
            ' An empty connection string means there is no vessels database to consult, so the
            ' lock release and the per-menu access checks are skipped and the Else branch runs
            ' instead.
            If ZALVINIA.VesselsConnectionString <> "" Then
                ' Releases synchronization locks left by this user. A vessel is unlocked only when
                ' SyncState is True and SyncUser equals the current UserSignature, so locks held
                ' by other users stay untouched. Both fields are cleared before UpdateEdit and
                ' Refresh are called on the status object.
                For i As Integer = 0 To ZALVINIA.Vessels.Count - 1
                    If ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.SyncState = True Then
                        If ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.SyncUser = ZALVINIA.User.UserSignature Then
                            ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.SyncState = False
                            ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.SyncUser = ""
                            ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.UpdateEdit()
                            ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.Refresh()
                        End If
                    End If
                Next
                ' The two group menus are enabled unconditionally here; the individual entries
                ' below are switched one by one.
                .mnuCommonManagers.Enabled = True
                .mnuTasksManagers.Enabled = True
                ' Each GetAccessGranted call gets this form's name, a menu key, the user's
                ' AccessLevel and the connection string, and its Boolean result becomes the menu's
                ' Enabled state. The key is not always the control name: vessels, positions,
                ' ports, users, document groups and locations, and the task scenario, layout and
                ' group managers are looked up under mnuManage... keys. Changing a key string
                ' therefore changes which access rule applies.
                .mnuSynchronization.Enabled = GetAccessGranted("frmZALVINIA", "mnuSynchronization", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                .mnuOptions.Enabled = GetAccessGranted("frmZALVINIA", "mnuOptions", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                .mnuRemoteManagement.Enabled = GetAccessGranted("frmZALVINIA", "mnuRemoteManagement", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                .mnuVessels.Enabled = GetAccessGranted("frmZALVINIA", "mnuManageVessels", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                '****************************************************************
                .mnuPositions.Enabled = GetAccessGranted("frmZALVINIA", "mnuManagePositions",
                                                         ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                '****************************************************************
                .mnuPorts.Enabled = GetAccessGranted("frmZALVINIA", "mnuManagePorts", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                .mnuUsers.Enabled = GetAccessGranted("frmZALVINIA", "mnuManageUsers", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                '****************************************************************
                .mnuAccessDetails.Enabled = GetAccessGranted("frmZALVINIA", "mnuAccessDetails", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                '****************************************************************
                .mnuDocumentsGroupsManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuManageDocumentsGroups", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                '**************************************************************************
                .mnuDocumentsLocations.Enabled = GetAccessGranted("frmZALVINIA", "mnuManageDocumentsLocations",
                                                         ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                '**************************************************************************
                .mnuTasksScenariosManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuManageTasksScenarios", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                .mnuTasksLayoutsManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuManageTasksLayouts", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                .mnuTasksGroupsManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuManageTasksGroups", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)

                .mnuOptimizer.Enabled = GetAccessGranted("frmZALVINIA", "mnuOptimizer", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                '****************************************************************
                .mnuNewEvents.Enabled = GetAccessGranted("frmZALVINIA", "mnuNewEvents", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                '****************************************************************
                .mnuConfigurationManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuConfigurationManager", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                ' These four per-vessel menus are enabled by access check, while their items are
                ' rebuilt further down whether or not the menu ends up enabled.
                .mnuComponents.Enabled = GetAccessGranted("frmZALVINIA", "mnuComponents", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                .mnuDailyReports.Enabled = GetAccessGranted("frmZALVINIA", "mnuDailyReports", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                .mnuDocuments.Enabled = GetAccessGranted("frmZALVINIA", "mnuDocuments", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                .mnuTasks.Enabled = GetAccessGranted("frmZALVINIA", "mnuTasks", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                '****************************************************************

                .mnuConsumablesManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuConsumablesManager", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                .mnuConsumablesGroupsManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuConsumablesGroupsManager",
                                                                        ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                .mnuGeneralDepartmentsManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuGeneralDepartmentsManager",
                                                                        ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)

                '****************************************************************

                .mnuDevicesManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuDevicesManager", ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                .mnuComponentsTypesManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuComponentsTypesManager",
                                                                        ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                .mnuAutomationCodesManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuAutomationCodesManager",
                                                                        ZALVINIA.User.AccessLevel, ZALVINIA.VesselsConnectionString)
                '****************************************************************
                If ZALVINIA.User.AccessLevel = "9" Or ZALVINIA.User.AccessLevel = "8" Then
                    ' Access levels "8" and "9", compared as strings, always get the configuration
                    ' manager, overriding the GetAccessGranted result set for it above. For
                    ' example, AccessLevel "8" with a denied rule still leaves the menu enabled.
                    .mnuConfigurationManager.Enabled = True
                End If
            Else
                ' Without a vessels connection the manager groups are switched off and Options is
                ' switched on, so settings stay reachable. Every other menu keeps whatever Enabled
                ' state it had before this call.
                .mnuCommonManagers.Enabled = False
                .mnuTasksManagers.Enabled = False
                .mnuOptions.Enabled = True
            End If
            ' The status bar is filled in both branches, looking items up by the names itmUser,
            ' itmServerName and itmDBSystem, so those items must exist in sbarStatus.
            .sbarStatus.Items.Item("itmUser").Text = ZALVINIA.User.UserSignature
            ' Shows MsSQLServer, which is a different field from the MySQLServer value that
            ' funConfigureAllStations sets.
            .sbarStatus.Items.Item("itmServerName").Text = "Server: " & ZALVINIA.MsSQLServer

            .sbarStatus.Items.Item("itmDBSystem").Text = ZALVINIA.DBSystem & " - installation"

            ' Each per-vessel submenu is cleared and refilled in the dictionary's enumeration
            ' order, one item per vessel. After Clear, the item added in pass i sits at index i,
            ' which is why DropDownItems(i) addresses the item just added.
            mnuSynchronization.DropDownItems.Clear()
            For i As Integer = 0 To ZALVINIA.Vessels.Count - 1
                Dim kvp As KeyValuePair(Of String, clsVessel) = ZALVINIA.Vessels.ElementAt(i)
                Dim vId As String = kvp.Key
                ' The vessel is read again by key after being reached by position; kvp.Value is
                ' the same object.
                mnuSynchronization.DropDownItems.Add(ZALVINIA.Vessels(vId).VesselName)
                ' Every item in a submenu gets the same Name, so only the Tag tells vessels apart.
                ' The Tag is the menu's prefix followed by the vessel's ItemStamp; for example,
                ' prefix SYNC and stamp S1 give SYNCS1.
                mnuSynchronization.DropDownItems(i).Name = "mnuItemVesselSynchronization"
                mnuSynchronization.DropDownItems(i).Tag = "SYNC" + ZALVINIA.Vessels(vId).ItemStamp
                ' The handler is attached to a freshly created item, so repeated refreshes do not
                ' stack handlers on one item.
                AddHandler mnuSynchronization.DropDownItems(i).Click, AddressOf Me.mnuItemVesselSynchronization_Click
            Next
            '****************************************************************
            mnuComponents.DropDownItems.Clear()
            For i As Integer = 0 To ZALVINIA.Vessels.Count - 1
                Dim kvp As KeyValuePair(Of String, clsVessel) = ZALVINIA.Vessels.ElementAt(i)
                Dim vId As String = kvp.Key
                '~~~~~~~~~~~~
                mnuComponents.DropDownItems.Add(ZALVINIA.Vessels(vId).VesselName)
                ' Same pattern as the synchronization submenu, with prefix COMP and handler
                ' mnuItemVesselComponents_Click.
                mnuComponents.DropDownItems(i).Name = "mnuItemVesselComponents"
                mnuComponents.DropDownItems(i).Tag = "COMP" + ZALVINIA.Vessels(vId).ItemStamp
                AddHandler mnuComponents.DropDownItems(i).Click, AddressOf Me.mnuItemVesselComponents_Click
            Next
            '****************************************************************
            mnuDailyReports.DropDownItems.Clear()
            For i As Integer = 0 To ZALVINIA.Vessels.Count - 1
                Dim kvp As KeyValuePair(Of String, clsVessel) = ZALVINIA.Vessels.ElementAt(i)
                Dim vId As String = kvp.Key
                '~~~~~~~~~~~~
                mnuDailyReports.DropDownItems.Add(ZALVINIA.Vessels(vId).VesselName)
                ' Same pattern again, with prefix DR and handler mnuItemVesselDR_Click.
                mnuDailyReports.DropDownItems(i).Name = "mnuItemVesselDR"
                mnuDailyReports.DropDownItems(i).Tag = "DR" + ZALVINIA.Vessels(vId).ItemStamp
                AddHandler mnuDailyReports.DropDownItems(i).Click, AddressOf Me.mnuItemVesselDR_Click
            Next
            '****************************************************************
            mnuDocuments.DropDownItems.Clear()
            For i As Integer = 0 To ZALVINIA.Vessels.Count - 1
                Dim kvp As KeyValuePair(Of String, clsVessel) = ZALVINIA.Vessels.ElementAt(i)
                Dim vId As String = kvp.Key
                '~~~~~~~~~~~~
                mnuDocuments.DropDownItems.Add(ZALVINIA.Vessels(vId).VesselName)
                ' Same pattern again, with prefix DOMAN and handler mnuItemVesselDocuments_Click.
                mnuDocuments.DropDownItems(i).Name = "mnuItemVesselDocuments"
                mnuDocuments.DropDownItems(i).Tag = "DOMAN" + ZALVINIA.Vessels(vId).ItemStamp
                AddHandler mnuDocuments.DropDownItems(i).Click, AddressOf Me.mnuItemVesselDocuments_Click
            Next
            '****************************************************************
            mnuTasks.DropDownItems.Clear()
            ' Ship and Office build the same single Tasks entry at index 0. Any other DBSystem
            ' value leaves the Tasks menu empty after the Clear above.
            Select Case ZALVINIA.DBSystem
                Case "Ship"
                    mnuTasks.DropDownItems.Add("Tasks")
                    mnuTasks.DropDownItems(0).Name = "mnuTasksAllVessels"
                    AddHandler mnuTasks.DropDownItems(0).Click, AddressOf Me.mnuTasksAllVessels_Click
                Case "Office"
                    mnuTasks.DropDownItems.Add("Tasks")
                    mnuTasks.DropDownItems(0).Name = "mnuTasksAllVessels"
                    AddHandler mnuTasks.DropDownItems(0).Click, AddressOf Me.mnuTasksAllVessels_Click
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Returns True only when CommandScriptFile is non-empty and ParseCommandToArray yields at
    ''' least one entry. In that case each recognised setting is applied and the whole configuration
    ''' set is written to the registry. Both outcomes are reported in a message box before
    ''' returning. A value that CBool or CInt cannot convert raises an exception that is not caught
    ''' here, so the method then exits before any registry write and shows no message.
    ''' </summary>
    Private Function funConfigureAllStations(CommandScriptFile As String) As Boolean
        Dim blConfigureAllStations As Boolean
        '**********************************************************
        Dim arrSctiptLines As New ArrayList
        Dim SystemParameterName As String

        ' The deleted-items display flags live only in these locals. They reach the registry but
        ' no ZALVINIA field, and they are saved as False when the script omits them.
        Dim blDisplayDeletedDailyReports As Boolean
        Dim blDisplayDeletedTasks As Boolean

        blDisplayDeletedDailyReports = False
        blDisplayDeletedTasks = False

        Dim SystemVersionKey As RegistryKey
        Dim GeneralSaveFramesPositionsKey As RegistryKey

        Dim CheckUpdatesKey As RegistryKey
        Dim ExpiryRangeKey As RegistryKey
        Dim EditionKey As RegistryKey
        Dim DirectoriesKey As RegistryKey
        Dim ServerFTPKey As RegistryKey
        Dim ServerMySQLKey As RegistryKey
        Dim SynchronizationKey As RegistryKey
        Dim EventsNotificationKey As RegistryKey
        '*************************************************
        '*************************************************
        If CommandScriptFile <> "" Then
            ' The parsed list is read as alternating entries: an even index holds a parameter name
            ' and the next index holds its value.
            arrSctiptLines = ParseCommandToArray(CommandScriptFile)
            If arrSctiptLines.Count <> 0 Then
                ' Stepping by 2 up to Count - 2 visits each name that has a value after it. With 6
                ' entries, x takes 0, 2 and 4; with 5 entries, x takes 0 and 2, and the lone fifth
                ' entry is ignored. Names not listed in the Select Case are skipped, and a
                ' repeated name keeps its last value.
                For x As Integer = 0 To arrSctiptLines.Count - 2 Step 2
                    '**********************************************************************
                    SystemParameterName = arrSctiptLines(x).ToString
                    '**********************************************************************
                    Select Case SystemParameterName
                        Case "CheckForUpdates"
                            ' CBool accepts True/False text and numeric strings, where 0 gives
                            ' False and any other number gives True.
                            ZALVINIA.CheckForUpdates = CBool(arrSctiptLines(x + 1).ToString)
                        Case "SaveWindowsPositions"
                            ZALVINIA.SaveWindowsPositions = CBool(arrSctiptLines(x + 1).ToString)
                        Case "ViewDeletedDailyReports"
                            blDisplayDeletedDailyReports = CBool(arrSctiptLines(x + 1).ToString)
                        Case "ViewDeletedTasks"
                            blDisplayDeletedTasks = CBool(arrSctiptLines(x + 1).ToString)
                            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                        Case "ViewJobLastReport"
                            ZALVINIA.ViewLastReportColumn = CBool(arrSctiptLines(x + 1).ToString)
                        Case "ViewJobPeriod"
                            ZALVINIA.ViewPeriodColumn = CBool(arrSctiptLines(x + 1).ToString)
                            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                        Case "DocumentExpiryRangeFrom"
                            ' CInt rounds numeric text to the nearest integer, with halves going
                            ' to the even number, so 2.5 becomes 2; non-numeric text throws.
                            ZALVINIA.ExpiryRangeFrom = CInt(arrSctiptLines(x + 1).ToString)
                        Case "DocumentExpiryRangeTo"
                            ZALVINIA.ExpiryRangeTo = CInt(arrSctiptLines(x + 1).ToString)
                        Case "DailyReportEditRange"
                            ' Kept as plain text in ZALVINIA; it goes through funCode only when
                            ' written to the registry.
                            ZALVINIA.ValidityEdit = arrSctiptLines(x + 1).ToString
                            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                        Case "HelpDirectoryLocal"
                            ZALVINIA.HelpDirectoryLocal = arrSctiptLines(x + 1).ToString
                        Case "HelpDirectoryOnLine"
                            ZALVINIA.HelpDirectoryOnLine = arrSctiptLines(x + 1).ToString
                        Case "HelpFileLocation"
                            ZALVINIA.HelpFilesLocation = arrSctiptLines(x + 1).ToString
                        Case "HelpFileLanguage"
                            ZALVINIA.HelpLanguage = arrSctiptLines(x + 1).ToString
                        Case "HelpFileViewer"
                            ZALVINIA.HelpFilesViewer = arrSctiptLines(x + 1).ToString
                            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                        Case "FTPServer"
                            ZALVINIA.FTPServer = arrSctiptLines(x + 1).ToString
                        Case "FTPLogin"
                            ZALVINIA.FTPLogin = arrSctiptLines(x + 1).ToString
                        Case "FTPPassword"
                            ' Stored in ZALVINIA as given; only the registry copy goes through
                            ' funCode.
                            ZALVINIA.FTPPassword = arrSctiptLines(x + 1).ToString
                        Case "UsersRoot"
                            ZALVINIA.UsersRoot = arrSctiptLines(x + 1).ToString
                        Case "UpgradeRoot"
                            ZALVINIA.UpgradeRoot = arrSctiptLines(x + 1).ToString
                            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                        Case "MySQLServer"
                            ZALVINIA.MySQLServer = arrSctiptLines(x + 1).ToString
                        Case "MySQLLogin"
                            ZALVINIA.MySQLLogin = arrSctiptLines(x + 1).ToString
                        Case "MySQLPassword"
                            ZALVINIA.MySQLPassword = arrSctiptLines(x + 1).ToString
                        Case "MySQLPort"
                            ' Port and timeout stay strings here and are written to the registry
                            ' as given.
                            ZALVINIA.MySQLPort = arrSctiptLines(x + 1).ToString
                        Case "MySQLTimeOut"
                            ZALVINIA.MySQLTimeOut = arrSctiptLines(x + 1).ToString
                        Case "MySQLDatabase"
                            ' The script's MySQLDatabase entry feeds MySQLUsersDatabase, which is
                            ' saved under the registry value named Users.
                            ZALVINIA.MySQLUsersDatabase = arrSctiptLines(x + 1).ToString
                            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                        Case "Autosynchronization"
                            ZALVINIA.Autosynchronization = CBool(arrSctiptLines(x + 1).ToString)
                        Case "AutosynchronizationTime"
                            ZALVINIA.AutosynchronizationTime = arrSctiptLines(x + 1).ToString
                        Case "DocumentEnclosureMaxSize"
                            ZALVINIA.DocumentEnclosureMaxSize = CInt(arrSctiptLines(x + 1).ToString)
                        Case "ComponentDrawingMaxSize"
                            ZALVINIA.DrawingMaxSize = CInt(arrSctiptLines(x + 1).ToString)
                            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                        Case "EventsNotsDocuments"
                            ZALVINIA.NotificationDocument = CBool(arrSctiptLines(x + 1).ToString)
                        Case "EventsNotsTasks"
                            ZALVINIA.NotificationTask = CBool(arrSctiptLines(x + 1).ToString)
                        Case "EventsNotsReports"
                            ZALVINIA.NotificationReportToConfirm = CBool(arrSctiptLines(x + 1).ToString)
                        Case "EventsNotsRO"
                            ZALVINIA.NotificationRequisitionOrder = CBool(arrSctiptLines(x + 1).ToString)
                        Case "EventsNotsWO"
                            ZALVINIA.NotificationWorkOrder = CBool(arrSctiptLines(x + 1).ToString)
                            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                    End Select
                Next
                '*************************************************************

                '*************************************************************
                SystemVersionKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\System")
                ' Writing starts only after all pairs are applied, and it writes every setting,
                ' not just those named in the script: an absent setting is saved with its current
                ' in-memory ZALVINIA value. CreateSubKey opens the subkey under HKEY_CURRENT_USER,
                ' creating it if missing. SystemVersion comes from DBSystem, which the script
                ' cannot change.
                SystemVersionKey.SetValue("SystemVersion", ZALVINIA.DBSystem)

                CheckUpdatesKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Updates")
                ' Boolean values are passed straight to SetValue, which stores them as their text
                ' form, True or False.
                CheckUpdatesKey.SetValue("CheckUpdatesOnStartup", ZALVINIA.CheckForUpdates)

                GeneralSaveFramesPositionsKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\View")
                GeneralSaveFramesPositionsKey.SetValue("GeneralSaveFramesPositions", ZALVINIA.SaveWindowsPositions)
                ' The deleted-reports and deleted-tasks flags share the View subkey with the
                ' window-position and column settings.
                GeneralSaveFramesPositionsKey.SetValue("DRDisplayDeletedDR", blDisplayDeletedDailyReports)
                GeneralSaveFramesPositionsKey.SetValue("TADisplayDeletedTA", blDisplayDeletedTasks)

                GeneralSaveFramesPositionsKey.SetValue("ViewLastReportColumnInComponentManager", ZALVINIA.ViewLastReportColumn)
                GeneralSaveFramesPositionsKey.SetValue("ViewPeriodColumnInComponentManager", ZALVINIA.ViewPeriodColumn)
                ExpiryRangeKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ExpiryRange")
                ' The expiry bounds are converted with ToString first, so they are stored as text
                ' rather than numbers.
                ExpiryRangeKey.SetValue("ExpiryRangeFrom", ZALVINIA.ExpiryRangeFrom.ToString)
                ExpiryRangeKey.SetValue("ExpiryRangeTo", ZALVINIA.ExpiryRangeTo.ToString)
                '***************************************************************************************
                EditionKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Edition")
                ' ValidityEdit and the two passwords are the only values passed through funCode
                ' before storage; everything else is written as held in ZALVINIA.
                EditionKey.SetValue("ValidityEdit", funCode(ZALVINIA.ValidityEdit))
                '***************************************************************************************
                DirectoriesKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Directories")
                DirectoriesKey.SetValue("HelpDirectory", ZALVINIA.HelpDirectoryLocal)
                DirectoriesKey.SetValue("HelpDirectoryOnLine", ZALVINIA.HelpDirectoryOnLine)
                DirectoriesKey.SetValue("HelpFilesLocation", ZALVINIA.HelpFilesLocation)
                DirectoriesKey.SetValue("HelpFilesViewer", ZALVINIA.HelpFilesViewer)
                DirectoriesKey.SetValue("HelpLanguage", ZALVINIA.HelpLanguage)
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                ServerFTPKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerFTP")
                ' The FTP and MySQL subkeys both use the names ServerName, Login and Password;
                ' only the subkey path keeps them apart.
                ServerFTPKey.SetValue("ServerName", ZALVINIA.FTPServer)
                ServerFTPKey.SetValue("Login", ZALVINIA.FTPLogin)
                ServerFTPKey.SetValue("Password", funCode(ZALVINIA.FTPPassword))
                ServerFTPKey.SetValue("UsersRoot", ZALVINIA.UsersRoot)
                ServerFTPKey.SetValue("UpgradeRoot", ZALVINIA.UpgradeRoot)

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                ServerMySQLKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerMySQL")

                ServerMySQLKey.SetValue("ServerName", ZALVINIA.MySQLServer)
                ServerMySQLKey.SetValue("Login", ZALVINIA.MySQLLogin)
                ServerMySQLKey.SetValue("Password", funCode(ZALVINIA.MySQLPassword))
                ServerMySQLKey.SetValue("Port", ZALVINIA.MySQLPort)
                ServerMySQLKey.SetValue("TimeOut", ZALVINIA.MySQLTimeOut)
                ServerMySQLKey.SetValue("Users", ZALVINIA.MySQLUsersDatabase)
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                SynchronizationKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Synchronization")
                SynchronizationKey.SetValue("Autosynchronization", ZALVINIA.Autosynchronization)
                SynchronizationKey.SetValue("AutosynchronizationTime", ZALVINIA.AutosynchronizationTime)
                ' The size limits are stored under the Synchronization subkey alongside the
                ' autosynchronization settings.
                SynchronizationKey.SetValue("DocumentEnclosureMaxSize", ZALVINIA.DocumentEnclosureMaxSize)
                SynchronizationKey.SetValue("DrawingMaxSize", ZALVINIA.DrawingMaxSize)

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                EventsNotificationKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\EventsNotification")
                ' Each notification flag is written under a shorter name than the script uses, for
                ' example EventsNotsRO becomes RequisitionOrder.
                EventsNotificationKey.SetValue("Document", ZALVINIA.NotificationDocument)
                EventsNotificationKey.SetValue("Task", ZALVINIA.NotificationTask)
                EventsNotificationKey.SetValue("ReportToConfirm", ZALVINIA.NotificationReportToConfirm)
                EventsNotificationKey.SetValue("RequisitionOrder", ZALVINIA.NotificationRequisitionOrder)
                EventsNotificationKey.SetValue("WorkOrder", ZALVINIA.NotificationWorkOrder)


                ' Reached only after every registry write has completed without an exception.
                blConfigureAllStations = True
            Else
                ' An empty parse result counts as failure and leaves the registry untouched.
                blConfigureAllStations = False
            End If
        Else
            ' An empty path skips parsing altogether and also counts as failure.
            blConfigureAllStations = False
        End If

        ' The success text asks the user to restart; nothing in this method reapplies the new
        ' values to windows that are already open.
        If blConfigureAllStations = True Then
            XtraMessageBox.Show(
                "Remote command:" & vbLf &
                "Update configuration on all stations - successfully executed. Restart VOYAGER.",
                "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            XtraMessageBox.Show(
                "Remote command:" & vbLf &
                "Update configuration on all stations - NOT successfully executed.",
                "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' Callers get the same flag that chose which message was shown.
        Return blConfigureAllStations
    End Function

End Class
