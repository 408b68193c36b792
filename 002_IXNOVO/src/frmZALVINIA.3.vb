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

    Public Sub RefreshData()
        With Me
            If VesselsConnectionString <> "" Then
                For i As Integer = 0 To Vessels.Count - 1
                    If Vessels.ElementAt(i).Value.VesselStatus.SyncState = True Then
                        If Vessels.ElementAt(i).Value.VesselStatus.SyncUser = User.UserSignature Then
                            Vessels.ElementAt(i).Value.VesselStatus.SyncState = False
                            Vessels.ElementAt(i).Value.VesselStatus.SyncUser = ""
                            Vessels.ElementAt(i).Value.VesselStatus.UpdateEdit()
                            Vessels.ElementAt(i).Value.VesselStatus.Refresh()
                        End If
                    End If
                Next
                .mnuCommonManagers.Enabled = True
                .mnuTasksManagers.Enabled = True
                .mnuSynchronization.Enabled = GetAccessGranted("frmZALVINIA", "mnuSynchronization", User.AccessLevel, VesselsConnectionString)
                .mnuOptions.Enabled = GetAccessGranted("frmZALVINIA", "mnuOptions", User.AccessLevel, VesselsConnectionString)
                .mnuRemoteManagement.Enabled = GetAccessGranted("frmZALVINIA", "mnuRemoteManagement", User.AccessLevel, VesselsConnectionString)
                .mnuVessels.Enabled = GetAccessGranted("frmZALVINIA", "mnuManageVessels", User.AccessLevel, VesselsConnectionString)
                '****************************************************************
                .mnuPositions.Enabled = GetAccessGranted("frmZALVINIA", "mnuManagePositions",
                                                         User.AccessLevel, VesselsConnectionString)
                '****************************************************************
                .mnuPorts.Enabled = GetAccessGranted("frmZALVINIA", "mnuManagePorts", User.AccessLevel, VesselsConnectionString)
                .mnuUsers.Enabled = GetAccessGranted("frmZALVINIA", "mnuManageUsers", User.AccessLevel, VesselsConnectionString)
                '****************************************************************
                .mnuAccessDetails.Enabled = GetAccessGranted("frmZALVINIA", "mnuAccessDetails", User.AccessLevel, VesselsConnectionString)
                '****************************************************************
                .mnuDocumentsGroupsManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuManageDocumentsGroups", User.AccessLevel, VesselsConnectionString)
                '**************************************************************************
                .mnuDocumentsLocations.Enabled = GetAccessGranted("frmZALVINIA", "mnuManageDocumentsLocations",
                                                         User.AccessLevel, VesselsConnectionString)
                '**************************************************************************
                .mnuTasksScenariosManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuManageTasksScenarios", User.AccessLevel, VesselsConnectionString)
                .mnuTasksLayoutsManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuManageTasksLayouts", User.AccessLevel, VesselsConnectionString)
                .mnuTasksGroupsManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuManageTasksGroups", User.AccessLevel, VesselsConnectionString)

                .mnuOptimizer.Enabled = GetAccessGranted("frmZALVINIA", "mnuOptimizer", User.AccessLevel, VesselsConnectionString)
                '****************************************************************
                .mnuNewEvents.Enabled = GetAccessGranted("frmZALVINIA", "mnuNewEvents", User.AccessLevel, VesselsConnectionString)
                '****************************************************************
                .mnuConfigurationManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuConfigurationManager", User.AccessLevel, VesselsConnectionString)
                .mnuComponents.Enabled = GetAccessGranted("frmZALVINIA", "mnuComponents", User.AccessLevel, VesselsConnectionString)
                .mnuDailyReports.Enabled = GetAccessGranted("frmZALVINIA", "mnuDailyReports", User.AccessLevel, VesselsConnectionString)
                .mnuDocuments.Enabled = GetAccessGranted("frmZALVINIA", "mnuDocuments", User.AccessLevel, VesselsConnectionString)
                .mnuTasks.Enabled = GetAccessGranted("frmZALVINIA", "mnuTasks", User.AccessLevel, VesselsConnectionString)
                '****************************************************************

                .mnuConsumablesManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuConsumablesManager", User.AccessLevel, VesselsConnectionString)
                .mnuConsumablesGroupsManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuConsumablesGroupsManager",
                                                                        User.AccessLevel, VesselsConnectionString)
                .mnuGeneralDepartmentsManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuGeneralDepartmentsManager",
                                                                        User.AccessLevel, VesselsConnectionString)

                '****************************************************************

                .mnuDevicesManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuDevicesManager", User.AccessLevel, VesselsConnectionString)
                .mnuComponentsTypesManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuComponentsTypesManager",
                                                                        User.AccessLevel, VesselsConnectionString)
                .mnuAutomationCodesManager.Enabled = GetAccessGranted("frmZALVINIA", "mnuAutomationCodesManager",
                                                                        User.AccessLevel, VesselsConnectionString)
                '****************************************************************
                If User.AccessLevel = "9" Or User.AccessLevel = "8" Then
                    .mnuConfigurationManager.Enabled = True
                End If
            Else
                .mnuCommonManagers.Enabled = False
                .mnuTasksManagers.Enabled = False
                .mnuOptions.Enabled = True
            End If
            .sbarStatus.Items.Item("itmUser").Text = User.UserSignature
            .sbarStatus.Items.Item("itmServerName").Text = "Server: " & MsSQLServer

            .sbarStatus.Items.Item("itmDBSystem").Text = DBSystem & " - installation"

            mnuSynchronization.DropDownItems.Clear()
            For i As Integer = 0 To Vessels.Count - 1
                Dim kvp As KeyValuePair(Of String, clsVessel) = Vessels.ElementAt(i)
                Dim vId As String = kvp.Key
                mnuSynchronization.DropDownItems.Add(Vessels(vId).VesselName)
                mnuSynchronization.DropDownItems(i).Name = "mnuItemVesselSynchronization"
                mnuSynchronization.DropDownItems(i).Tag = "SYNC" + Vessels(vId).ItemStamp
                AddHandler mnuSynchronization.DropDownItems(i).Click, AddressOf Me.mnuItemVesselSynchronization_Click
            Next
            '****************************************************************
            mnuComponents.DropDownItems.Clear()
            For i As Integer = 0 To Vessels.Count - 1
                Dim kvp As KeyValuePair(Of String, clsVessel) = Vessels.ElementAt(i)
                Dim vId As String = kvp.Key
                '~~~~~~~~~~~~
                mnuComponents.DropDownItems.Add(Vessels(vId).VesselName)
                mnuComponents.DropDownItems(i).Name = "mnuItemVesselComponents"
                mnuComponents.DropDownItems(i).Tag = "COMP" + Vessels(vId).ItemStamp
                AddHandler mnuComponents.DropDownItems(i).Click, AddressOf Me.mnuItemVesselComponents_Click
            Next
            '****************************************************************
            mnuDailyReports.DropDownItems.Clear()
            For i As Integer = 0 To Vessels.Count - 1
                Dim kvp As KeyValuePair(Of String, clsVessel) = Vessels.ElementAt(i)
                Dim vId As String = kvp.Key
                '~~~~~~~~~~~~
                mnuDailyReports.DropDownItems.Add(Vessels(vId).VesselName)
                mnuDailyReports.DropDownItems(i).Name = "mnuItemVesselDR"
                mnuDailyReports.DropDownItems(i).Tag = "DR" + Vessels(vId).ItemStamp
                AddHandler mnuDailyReports.DropDownItems(i).Click, AddressOf Me.mnuItemVesselDR_Click
            Next
            '****************************************************************
            mnuDocuments.DropDownItems.Clear()
            For i As Integer = 0 To Vessels.Count - 1
                Dim kvp As KeyValuePair(Of String, clsVessel) = Vessels.ElementAt(i)
                Dim vId As String = kvp.Key
                '~~~~~~~~~~~~
                mnuDocuments.DropDownItems.Add(Vessels(vId).VesselName)
                mnuDocuments.DropDownItems(i).Name = "mnuItemVesselDocuments"
                mnuDocuments.DropDownItems(i).Tag = "DOMAN" + Vessels(vId).ItemStamp
                AddHandler mnuDocuments.DropDownItems(i).Click, AddressOf Me.mnuItemVesselDocuments_Click
            Next
            '****************************************************************
            mnuTasks.DropDownItems.Clear()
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
    Private Function funConfigureAllStations(CommandScriptFile As String) As Boolean
        Dim blConfigureAllStations As Boolean
        '**********************************************************
        Dim arrSctiptLines As New ArrayList
        Dim SystemParameterName As String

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
            arrSctiptLines = ParseStringToArray(CommandScriptFile, "#")
            If arrSctiptLines.Count <> 0 Then
                For x As Integer = 0 To arrSctiptLines.Count - 1
                    '**********************************************************************
                    SystemParameterName = arrSctiptLines(x).ToString
                    '**********************************************************************
                    Select Case SystemParameterName
                        Case "CheckForUpdates"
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
                            ZALVINIA.ExpiryRangeFrom = CInt(arrSctiptLines(x + 1).ToString)
                        Case "DocumentExpiryRangeTo"
                            ZALVINIA.ExpiryRangeTo = CInt(arrSctiptLines(x + 1).ToString)
                        Case "DailyReportEditRange"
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
                            ZALVINIA.MySQLPort = arrSctiptLines(x + 1).ToString
                        Case "MySQLTimeOut"
                            ZALVINIA.MySQLTimeOut = arrSctiptLines(x + 1).ToString
                        Case "MySQLDatabase"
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
                SystemVersionKey.SetValue("SystemVersion", DBSystem)

                CheckUpdatesKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Updates")
                CheckUpdatesKey.SetValue("CheckUpdatesOnStartup", CheckForUpdates)

                GeneralSaveFramesPositionsKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\View")
                GeneralSaveFramesPositionsKey.SetValue("GeneralSaveFramesPositions", SaveWindowsPositions)
                GeneralSaveFramesPositionsKey.SetValue("DRDisplayDeletedDR", blDisplayDeletedDailyReports)
                GeneralSaveFramesPositionsKey.SetValue("TADisplayDeletedTA", blDisplayDeletedTasks)

                GeneralSaveFramesPositionsKey.SetValue("ViewLastReportColumnInComponentManager", ViewLastReportColumn)
                GeneralSaveFramesPositionsKey.SetValue("ViewPeriodColumnInComponentManager", ViewPeriodColumn)
                ExpiryRangeKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ExpiryRange")
                ExpiryRangeKey.SetValue("ExpiryRangeFrom", ExpiryRangeFrom.ToString)
                ExpiryRangeKey.SetValue("ExpiryRangeTo", ExpiryRangeTo.ToString)
                '***************************************************************************************
                EditionKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Edition")
                EditionKey.SetValue("ValidityEdit", funCode(ValidityEdit))
                '***************************************************************************************
                DirectoriesKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Directories")
                DirectoriesKey.SetValue("HelpDirectory", HelpDirectoryLocal)
                DirectoriesKey.SetValue("HelpDirectoryOnLine", HelpDirectoryOnLine)
                DirectoriesKey.SetValue("HelpFilesLocation", HelpFilesLocation)
                DirectoriesKey.SetValue("HelpFilesViewer", HelpFilesViewer)
                DirectoriesKey.SetValue("HelpLanguage", HelpLanguage)
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                ServerFTPKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerFTP")
                ServerFTPKey.SetValue("ServerName", FTPServer)
                ServerFTPKey.SetValue("Login", FTPLogin)
                ServerFTPKey.SetValue("Password", funCode(FTPPassword))
                ServerFTPKey.SetValue("UsersRoot", UsersRoot)
                ServerFTPKey.SetValue("UpgradeRoot", UpgradeRoot)

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                ServerMySQLKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerMySQL")

                ServerMySQLKey.SetValue("ServerName", MySQLServer)
                ServerMySQLKey.SetValue("Login", MySQLLogin)
                ServerMySQLKey.SetValue("Password", funCode(MySQLPassword))
                ServerMySQLKey.SetValue("Port", MySQLPort)
                ServerMySQLKey.SetValue("TimeOut", MySQLTimeOut)
                ServerMySQLKey.SetValue("Users", MySQLUsersDatabase)
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                SynchronizationKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Synchronization")
                SynchronizationKey.SetValue("Autosynchronization", Autosynchronization)
                SynchronizationKey.SetValue("AutosynchronizationTime", AutosynchronizationTime)
                SynchronizationKey.SetValue("DocumentEnclosureMaxSize", DocumentEnclosureMaxSize)
                SynchronizationKey.SetValue("DrawingMaxSize", DrawingMaxSize)

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                EventsNotificationKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\EventsNotification")
                EventsNotificationKey.SetValue("Document", NotificationDocument)
                EventsNotificationKey.SetValue("Task", NotificationTask)
                EventsNotificationKey.SetValue("ReportToConfirm", NotificationReportToConfirm)
                EventsNotificationKey.SetValue("RequisitionOrder", NotificationRequisitionOrder)
                EventsNotificationKey.SetValue("WorkOrder", NotificationWorkOrder)


                blConfigureAllStations = True
            Else
                blConfigureAllStations = False
            End If
        Else
            blConfigureAllStations = False
        End If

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
        Return blConfigureAllStations
    End Function

End Class
