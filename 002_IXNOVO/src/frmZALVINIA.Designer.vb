Partial Class frmZALVINIA
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim AlertButton1 As DevExpress.XtraBars.Alerter.AlertButton = New DevExpress.XtraBars.Alerter.AlertButton()
        Dim AlertButton2 As DevExpress.XtraBars.Alerter.AlertButton = New DevExpress.XtraBars.Alerter.AlertButton()
        Dim AlertButton3 As DevExpress.XtraBars.Alerter.AlertButton = New DevExpress.XtraBars.Alerter.AlertButton()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmZALVINIA))
        Dim SpellCheckerOpenOfficeDictionary1 As DevExpress.XtraSpellChecker.SpellCheckerOpenOfficeDictionary = New DevExpress.XtraSpellChecker.SpellCheckerOpenOfficeDictionary()
        Dim SpellCheckerOpenOfficeDictionary2 As DevExpress.XtraSpellChecker.SpellCheckerOpenOfficeDictionary = New DevExpress.XtraSpellChecker.SpellCheckerOpenOfficeDictionary()
        Dim SpellCheckerCustomDictionary1 As DevExpress.XtraSpellChecker.SpellCheckerCustomDictionary = New DevExpress.XtraSpellChecker.SpellCheckerCustomDictionary()
        Dim SpellCheckerCustomDictionary2 As DevExpress.XtraSpellChecker.SpellCheckerCustomDictionary = New DevExpress.XtraSpellChecker.SpellCheckerCustomDictionary()
        Me.TSSmenu = New System.Windows.Forms.MenuStrip()
        Me.mnuSynchronization = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGeneral = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCommonManagers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVessels = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPorts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUsers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPositions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAccessDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMaintenanceInventoryManagers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConsumablesManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConsumablesGroupsManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGeneralDepartmentsManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDevicesManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuComponentsTypesManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCurrencyRatesManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutomationCodesManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTransferLocations = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentsManagersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocumentsGroupsManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocumentsLocations = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTasksManagers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTasksScenariosManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTasksLayoutsManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTasksGroupsManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfigurationManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptimizer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewEvents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemoteManagement = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLogout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuComponents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDailyReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocuments = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTasks = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuForum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpIndex = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCheckForUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLatestVersionOverview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.sbarStatus = New System.Windows.Forms.StatusStrip()
        Me.itmUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.itmTestMode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.itmServerName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.itmDBSystem = New System.Windows.Forms.ToolStripStatusLabel()
        Me.itmServerConnection = New System.Windows.Forms.ToolStripStatusLabel()
        Me.itmInternetConnection = New System.Windows.Forms.ToolStripStatusLabel()
        Me.itmNewEvents = New System.Windows.Forms.ToolStripStatusLabel()
        Me.timInternetConnection = New System.Windows.Forms.Timer(Me.components)
        Me.ftpFTP = New Evvotra.EvvotraFTP()
        Me.DefaultLookAndFeelZALVINIA = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.EventControl = New DevExpress.XtraBars.Alerter.AlertControl(Me.components)
        Me.imlButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.SharedDictionaryStorageZALVINIA = New DevExpress.XtraSpellChecker.SharedDictionaryStorage(Me.components)
        Me.StyleControllerZALVINIA = New DevExpress.XtraEditors.StyleController(Me.components)
        Me.ZALVINIATabbedMdiManager = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        Me.DefaultToolTipControllerZALVINIA = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.sidepanEvents = New DevExpress.XtraEditors.SidePanel()
        Me.gboxEventsHeader = New DevExpress.XtraEditors.GroupControl()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.memoMonit = New DevExpress.XtraEditors.MemoEdit()
        Me.stpanEvents = New DevExpress.Utils.Layout.StackPanel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.timNewVersion = New System.Windows.Forms.Timer(Me.components)
        Me.timRemoteCommands = New System.Windows.Forms.Timer(Me.components)
        Me.FormAssistantZALVINIA = New DevExpress.XtraBars.FormAssistant()
        Me.backwInternetConnection = New System.ComponentModel.BackgroundWorker()
        Me.timServerConnection = New System.Windows.Forms.Timer(Me.components)
        Me.backwServerConnection = New System.ComponentModel.BackgroundWorker()
        Me.timShowEvents = New System.Windows.Forms.Timer(Me.components)
        Me.backwGetEvents = New System.ComponentModel.BackgroundWorker()
        Me.timGetEvents = New System.Windows.Forms.Timer(Me.components)
        Me.TSSmenu.SuspendLayout()
        Me.sbarStatus.SuspendLayout()
        CType(Me.StyleControllerZALVINIA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZALVINIATabbedMdiManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sidepanEvents.SuspendLayout()
        CType(Me.gboxEventsHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxEventsHeader.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.memoMonit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stpanEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TSSmenu
        '
        Me.DefaultToolTipControllerZALVINIA.SetAllowHtmlText(Me.TSSmenu, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TSSmenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TSSmenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSynchronization, Me.mnuGeneral, Me.mnuComponents, Me.mnuDailyReports, Me.mnuDocuments, Me.mnuTasks, Me.mnuForum, Me.mnuHelp})
        Me.TSSmenu.Location = New System.Drawing.Point(0, 0)
        Me.TSSmenu.Name = "TSSmenu"
        Me.TSSmenu.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.TSSmenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TSSmenu.Size = New System.Drawing.Size(1325, 28)
        Me.TSSmenu.TabIndex = 1
        Me.TSSmenu.Text = "New events"
        '
        'mnuSynchronization
        '
        Me.mnuSynchronization.Image = My.Resources.Resources.Synchronize_32
        Me.mnuSynchronization.Name = "mnuSynchronization"
        Me.mnuSynchronization.Size = New System.Drawing.Size(148, 24)
        Me.mnuSynchronization.Text = "Synchronization"
        '
        'mnuGeneral
        '
        Me.mnuGeneral.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCommonManagers, Me.mnuMaintenanceInventoryManagers, Me.DocumentsManagersToolStripMenuItem, Me.mnuTasksManagers, Me.mnuConfigurationManager, Me.mnuOptimizer, Me.mnuNewEvents, Me.mnuRemoteManagement, Me.mnuOptions, Me.ToolStripSeparator3, Me.mnuLogout, Me.ToolStripSeparator5, Me.mnuExit})
        Me.mnuGeneral.Image = My.Resources.Resources.Tasks_48
        Me.mnuGeneral.Name = "mnuGeneral"
        Me.mnuGeneral.Size = New System.Drawing.Size(94, 24)
        Me.mnuGeneral.Text = "General"
        '
        'mnuCommonManagers
        '
        Me.mnuCommonManagers.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVessels, Me.mnuPorts, Me.mnuUsers, Me.mnuPositions, Me.mnuAccessDetails})
        Me.mnuCommonManagers.Name = "mnuCommonManagers"
        Me.mnuCommonManagers.Size = New System.Drawing.Size(314, 26)
        Me.mnuCommonManagers.Text = "Common managers"
        '
        'mnuVessels
        '
        Me.mnuVessels.Image = My.Resources.Resources.Form_32
        Me.mnuVessels.Name = "mnuVessels"
        Me.mnuVessels.Size = New System.Drawing.Size(150, 26)
        Me.mnuVessels.Text = "Vessels"
        '
        'mnuPorts
        '
        Me.mnuPorts.Image = My.Resources.Resources.Forklift_16
        Me.mnuPorts.Name = "mnuPorts"
        Me.mnuPorts.Size = New System.Drawing.Size(150, 26)
        Me.mnuPorts.Text = "Ports"
        '
        'mnuUsers
        '
        Me.mnuUsers.Image = My.Resources.Resources.Visit_32
        Me.mnuUsers.Name = "mnuUsers"
        Me.mnuUsers.Size = New System.Drawing.Size(150, 26)
        Me.mnuUsers.Text = "Users"
        '
        'mnuPositions
        '
        Me.mnuPositions.Image = My.Resources.Resources.Users_32
        Me.mnuPositions.Name = "mnuPositions"
        Me.mnuPositions.Size = New System.Drawing.Size(150, 26)
        Me.mnuPositions.Text = "Positions"
        '
        'mnuAccessDetails
        '
        Me.mnuAccessDetails.Image = My.Resources.Resources.AccessSetUp_32
        Me.mnuAccessDetails.Name = "mnuAccessDetails"
        Me.mnuAccessDetails.Size = New System.Drawing.Size(150, 26)
        Me.mnuAccessDetails.Text = "Access"
        '
        'mnuMaintenanceInventoryManagers
        '
        Me.mnuMaintenanceInventoryManagers.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConsumablesManager, Me.mnuConsumablesGroupsManager, Me.mnuGeneralDepartmentsManager, Me.mnuDevicesManager, Me.mnuComponentsTypesManager, Me.mnuCurrencyRatesManager, Me.mnuAutomationCodesManager, Me.mnuTransferLocations})
        Me.mnuMaintenanceInventoryManagers.Name = "mnuMaintenanceInventoryManagers"
        Me.mnuMaintenanceInventoryManagers.Size = New System.Drawing.Size(314, 26)
        Me.mnuMaintenanceInventoryManagers.Text = "Maintenance, inventory managers"
        '
        'mnuConsumablesManager
        '
        Me.mnuConsumablesManager.Image = My.Resources.Resources.Consumables_32
        Me.mnuConsumablesManager.Name = "mnuConsumablesManager"
        Me.mnuConsumablesManager.Size = New System.Drawing.Size(231, 26)
        Me.mnuConsumablesManager.Text = "Consumables"
        '
        'mnuConsumablesGroupsManager
        '
        Me.mnuConsumablesGroupsManager.Image = My.Resources.Resources.ConsumGroups_32
        Me.mnuConsumablesGroupsManager.Name = "mnuConsumablesGroupsManager"
        Me.mnuConsumablesGroupsManager.Size = New System.Drawing.Size(231, 26)
        Me.mnuConsumablesGroupsManager.Text = "Consumables groups"
        '
        'mnuGeneralDepartmentsManager
        '
        Me.mnuGeneralDepartmentsManager.Image = My.Resources.Resources.OfficeSetUp_32
        Me.mnuGeneralDepartmentsManager.Name = "mnuGeneralDepartmentsManager"
        Me.mnuGeneralDepartmentsManager.Size = New System.Drawing.Size(231, 26)
        Me.mnuGeneralDepartmentsManager.Text = "General departments"
        '
        'mnuDevicesManager
        '
        Me.mnuDevicesManager.Image = My.Resources.Resources.Devices_16
        Me.mnuDevicesManager.Name = "mnuDevicesManager"
        Me.mnuDevicesManager.Size = New System.Drawing.Size(231, 26)
        Me.mnuDevicesManager.Text = "Devices"
        '
        'mnuComponentsTypesManager
        '
        Me.mnuComponentsTypesManager.Image = My.Resources.Resources.ComponentTypes_16
        Me.mnuComponentsTypesManager.Name = "mnuComponentsTypesManager"
        Me.mnuComponentsTypesManager.Size = New System.Drawing.Size(231, 26)
        Me.mnuComponentsTypesManager.Text = "Components types"
        '
        'mnuCurrencyRatesManager
        '
        Me.mnuCurrencyRatesManager.Image = My.Resources.Resources.Calc_16
        Me.mnuCurrencyRatesManager.Name = "mnuCurrencyRatesManager"
        Me.mnuCurrencyRatesManager.Size = New System.Drawing.Size(231, 26)
        Me.mnuCurrencyRatesManager.Text = "Currency rates"
        Me.mnuCurrencyRatesManager.Visible = False
        '
        'mnuAutomationCodesManager
        '
        Me.mnuAutomationCodesManager.Image = My.Resources.Resources.ISO_16
        Me.mnuAutomationCodesManager.Name = "mnuAutomationCodesManager"
        Me.mnuAutomationCodesManager.Size = New System.Drawing.Size(231, 26)
        Me.mnuAutomationCodesManager.Text = "Automation codes"
        '
        'mnuTransferLocations
        '
        Me.mnuTransferLocations.Image = My.Resources.Resources.TransLoc_16
        Me.mnuTransferLocations.Name = "mnuTransferLocations"
        Me.mnuTransferLocations.Size = New System.Drawing.Size(231, 26)
        Me.mnuTransferLocations.Text = "Transfer locations"
        '
        'DocumentsManagersToolStripMenuItem
        '
        Me.DocumentsManagersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumentsGroupsManager, Me.mnuDocumentsLocations})
        Me.DocumentsManagersToolStripMenuItem.Name = "DocumentsManagersToolStripMenuItem"
        Me.DocumentsManagersToolStripMenuItem.Size = New System.Drawing.Size(314, 26)
        Me.DocumentsManagersToolStripMenuItem.Text = "Documents managers"
        '
        'mnuDocumentsGroupsManager
        '
        Me.mnuDocumentsGroupsManager.Image = My.Resources.Resources.DocGroup_32
        Me.mnuDocumentsGroupsManager.Name = "mnuDocumentsGroupsManager"
        Me.mnuDocumentsGroupsManager.Size = New System.Drawing.Size(231, 26)
        Me.mnuDocumentsGroupsManager.Text = "Documents groups"
        '
        'mnuDocumentsLocations
        '
        Me.mnuDocumentsLocations.Image = My.Resources.Resources.DocLocation_32
        Me.mnuDocumentsLocations.Name = "mnuDocumentsLocations"
        Me.mnuDocumentsLocations.Size = New System.Drawing.Size(231, 26)
        Me.mnuDocumentsLocations.Text = "Documents locations"
        '
        'mnuTasksManagers
        '
        Me.mnuTasksManagers.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTasksScenariosManager, Me.mnuTasksLayoutsManager, Me.mnuTasksGroupsManager})
        Me.mnuTasksManagers.Name = "mnuTasksManagers"
        Me.mnuTasksManagers.Size = New System.Drawing.Size(314, 26)
        Me.mnuTasksManagers.Text = "Tasks managers"
        '
        'mnuTasksScenariosManager
        '
        Me.mnuTasksScenariosManager.Image = My.Resources.Resources.Workflow_16
        Me.mnuTasksScenariosManager.Name = "mnuTasksScenariosManager"
        Me.mnuTasksScenariosManager.Size = New System.Drawing.Size(190, 26)
        Me.mnuTasksScenariosManager.Text = "Tasks scenarios"
        '
        'mnuTasksLayoutsManager
        '
        Me.mnuTasksLayoutsManager.Image = My.Resources.Resources.WorkflowSetup_16
        Me.mnuTasksLayoutsManager.Name = "mnuTasksLayoutsManager"
        Me.mnuTasksLayoutsManager.Size = New System.Drawing.Size(190, 26)
        Me.mnuTasksLayoutsManager.Text = "Tasks layouts"
        '
        'mnuTasksGroupsManager
        '
        Me.mnuTasksGroupsManager.Image = My.Resources.Resources.WorkflowSetup_32
        Me.mnuTasksGroupsManager.Name = "mnuTasksGroupsManager"
        Me.mnuTasksGroupsManager.Size = New System.Drawing.Size(190, 26)
        Me.mnuTasksGroupsManager.Text = "Tasks groups"
        '
        'mnuConfigurationManager
        '
        Me.mnuConfigurationManager.Image = My.Resources.Resources.Tasks_48
        Me.mnuConfigurationManager.Name = "mnuConfigurationManager"
        Me.mnuConfigurationManager.Size = New System.Drawing.Size(314, 26)
        Me.mnuConfigurationManager.Text = "Configuration manager"
        '
        'mnuOptimizer
        '
        Me.mnuOptimizer.Image = My.Resources.Resources.Opimalizator_32
        Me.mnuOptimizer.Name = "mnuOptimizer"
        Me.mnuOptimizer.Size = New System.Drawing.Size(314, 26)
        Me.mnuOptimizer.Text = "Optimizer"
        '
        'mnuNewEvents
        '
        Me.mnuNewEvents.Image = My.Resources.Resources.Info_16
        Me.mnuNewEvents.Name = "mnuNewEvents"
        Me.mnuNewEvents.Size = New System.Drawing.Size(314, 26)
        Me.mnuNewEvents.Text = "New events"
        '
        'mnuRemoteManagement
        '
        Me.mnuRemoteManagement.Image = My.Resources.Resources.RemoteManagement_16
        Me.mnuRemoteManagement.Name = "mnuRemoteManagement"
        Me.mnuRemoteManagement.Size = New System.Drawing.Size(314, 26)
        Me.mnuRemoteManagement.Text = "Remote management"
        '
        'mnuOptions
        '
        Me.mnuOptions.Image = My.Resources.Resources.Wheel_24
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(314, 26)
        Me.mnuOptions.Text = "Options"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(311, 6)
        '
        'mnuLogout
        '
        Me.mnuLogout.Image = My.Resources.Resources.AccessKey_32_2
        Me.mnuLogout.Name = "mnuLogout"
        Me.mnuLogout.Size = New System.Drawing.Size(314, 26)
        Me.mnuLogout.Text = "Log out"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(311, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(314, 26)
        Me.mnuExit.Text = "Exit"
        '
        'mnuComponents
        '
        Me.mnuComponents.Image = My.Resources.Resources.FolderClosed_4_32
        Me.mnuComponents.Name = "mnuComponents"
        Me.mnuComponents.Size = New System.Drawing.Size(127, 24)
        Me.mnuComponents.Text = "Components"
        '
        'mnuDailyReports
        '
        Me.mnuDailyReports.Image = My.Resources.Resources.Form_32
        Me.mnuDailyReports.Name = "mnuDailyReports"
        Me.mnuDailyReports.Size = New System.Drawing.Size(128, 24)
        Me.mnuDailyReports.Text = "Daily reports"
        '
        'mnuDocuments
        '
        Me.mnuDocuments.Image = My.Resources.Resources.Doc_32_New
        Me.mnuDocuments.Name = "mnuDocuments"
        Me.mnuDocuments.Size = New System.Drawing.Size(118, 24)
        Me.mnuDocuments.Text = "Documents"
        '
        'mnuTasks
        '
        Me.mnuTasks.Image = My.Resources.Resources.Tasks_32
        Me.mnuTasks.Name = "mnuTasks"
        Me.mnuTasks.Size = New System.Drawing.Size(76, 24)
        Me.mnuTasks.Text = "Tasks"
        '
        'mnuForum
        '
        Me.mnuForum.Image = My.Resources.Resources.Forum_32
        Me.mnuForum.Name = "mnuForum"
        Me.mnuForum.Size = New System.Drawing.Size(85, 24)
        Me.mnuForum.Text = "Forum"
        Me.mnuForum.Visible = False
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpIndex, Me.mnuCheckForUpdates, Me.mnuLatestVersionOverview, Me.mnuAbout})
        Me.mnuHelp.Image = My.Resources.Resources.Help_16_1
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(75, 24)
        Me.mnuHelp.Text = "Help"
        '
        'mnuHelpIndex
        '
        Me.mnuHelpIndex.Name = "mnuHelpIndex"
        Me.mnuHelpIndex.Size = New System.Drawing.Size(211, 26)
        Me.mnuHelpIndex.Text = "Help index"
        '
        'mnuCheckForUpdates
        '
        Me.mnuCheckForUpdates.Name = "mnuCheckForUpdates"
        Me.mnuCheckForUpdates.Size = New System.Drawing.Size(211, 26)
        Me.mnuCheckForUpdates.Text = "Check for updates"
        '
        'mnuLatestVersionOverview
        '
        Me.mnuLatestVersionOverview.Name = "mnuLatestVersionOverview"
        Me.mnuLatestVersionOverview.Size = New System.Drawing.Size(211, 26)
        Me.mnuLatestVersionOverview.Text = "Versions overview"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(211, 26)
        Me.mnuAbout.Text = "About"
        '
        'sbarStatus
        '
        Me.DefaultToolTipControllerZALVINIA.SetAllowHtmlText(Me.sbarStatus, DevExpress.Utils.DefaultBoolean.[Default])
        Me.sbarStatus.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.sbarStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.itmUser, Me.itmTestMode, Me.itmServerName, Me.itmDBSystem, Me.itmServerConnection, Me.itmInternetConnection, Me.itmNewEvents})
        Me.sbarStatus.Location = New System.Drawing.Point(0, 852)
        Me.sbarStatus.Name = "sbarStatus"
        Me.sbarStatus.Padding = New System.Windows.Forms.Padding(1, 0, 11, 0)
        Me.sbarStatus.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.sbarStatus.Size = New System.Drawing.Size(1325, 26)
        Me.sbarStatus.TabIndex = 2
        Me.sbarStatus.Text = "StatusStrip1"
        '
        'itmUser
        '
        Me.itmUser.AutoToolTip = True
        Me.itmUser.Name = "itmUser"
        Me.itmUser.Size = New System.Drawing.Size(38, 20)
        Me.itmUser.Text = "User"
        Me.itmUser.ToolTipText = "User actually logged to the system"
        '
        'itmTestMode
        '
        Me.itmTestMode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.itmTestMode.Name = "itmTestMode"
        Me.itmTestMode.Size = New System.Drawing.Size(1040, 20)
        Me.itmTestMode.Spring = True
        '
        'itmServerName
        '
        Me.itmServerName.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.itmServerName.Name = "itmServerName"
        Me.itmServerName.Size = New System.Drawing.Size(57, 20)
        Me.itmServerName.Text = "Server: "
        '
        'itmDBSystem
        '
        Me.itmDBSystem.AutoToolTip = True
        Me.itmDBSystem.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.itmDBSystem.Name = "itmDBSystem"
        Me.itmDBSystem.Size = New System.Drawing.Size(92, 20)
        Me.itmDBSystem.Text = "- installation"
        Me.itmDBSystem.ToolTipText = "Vessel or Office intance"
        '
        'itmServerConnection
        '
        Me.itmServerConnection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.itmServerConnection.Image = My.Resources.Resources.NetBlueDis_16
        Me.itmServerConnection.Name = "itmServerConnection"
        Me.itmServerConnection.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.itmServerConnection.Size = New System.Drawing.Size(26, 20)
        '
        'itmInternetConnection
        '
        Me.itmInternetConnection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.itmInternetConnection.Image = My.Resources.Resources.InterBlueDis_16
        Me.itmInternetConnection.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.itmInternetConnection.Name = "itmInternetConnection"
        Me.itmInternetConnection.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.itmInternetConnection.Size = New System.Drawing.Size(26, 20)
        Me.itmInternetConnection.ToolTipText = "Is the internet connection available"
        '
        'itmNewEvents
        '
        Me.itmNewEvents.Image = My.Resources.Resources.Info_16
        Me.itmNewEvents.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.itmNewEvents.Name = "itmNewEvents"
        Me.itmNewEvents.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.itmNewEvents.Size = New System.Drawing.Size(26, 20)
        Me.itmNewEvents.ToolTipText = "New events notifications"
        '
        'timInternetConnection
        '
        Me.timInternetConnection.Interval = 30000
        '
        'ftpFTP
        '
        Me.ftpFTP.CurrentWorkingDirectory = Nothing
        Me.ftpFTP.Timeout = 30000
        '
        'EventControl
        '
        Me.EventControl.AutoFormDelay = 30000
        Me.EventControl.AutoHeight = True
        AlertButton1.Hint = "Open events list"
        AlertButton1.ImageOptions.ImageIndex = 0
        AlertButton1.Name = "btnalertOpen"
        AlertButton2.Hint = "Print new events"
        AlertButton2.ImageOptions.ImageIndex = 1
        AlertButton2.Name = "btnalertPrint"
        AlertButton3.Hint = "Close all notifications"
        AlertButton3.ImageOptions.ImageIndex = 2
        AlertButton3.Name = "btnalertClose"
        Me.EventControl.Buttons.Add(AlertButton1)
        Me.EventControl.Buttons.Add(AlertButton2)
        Me.EventControl.Buttons.Add(AlertButton3)
        Me.EventControl.FormDisplaySpeed = DevExpress.XtraBars.Alerter.AlertFormDisplaySpeed.Fast
        Me.EventControl.FormMaxCount = 6
        Me.EventControl.Images = Me.imlButtons
        '
        'imlButtons
        '
        Me.imlButtons.ImageStream = CType(resources.GetObject("imlButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlButtons.TransparentColor = System.Drawing.Color.Transparent
        Me.imlButtons.Images.SetKeyName(0, "Application-info_16.png")
        Me.imlButtons.Images.SetKeyName(1, "Printer_16_1.png")
        Me.imlButtons.Images.SetKeyName(2, "Cross_32.png")
        Me.imlButtons.Images.SetKeyName(3, "eye_16.png")
        Me.imlButtons.Images.SetKeyName(4, "ServerConn_16.png")
        Me.imlButtons.Images.SetKeyName(5, "ServerConnDis_16.png")
        Me.imlButtons.Images.SetKeyName(6, "Transmit_16.png")
        Me.imlButtons.Images.SetKeyName(7, "TransmitDis_16.png")
        '
        'SharedDictionaryStorageZALVINIA
        '
        SpellCheckerOpenOfficeDictionary1.AlphabetPath = ""
        SpellCheckerOpenOfficeDictionary1.CacheKey = Nothing
        SpellCheckerOpenOfficeDictionary1.Culture = New System.Globalization.CultureInfo("pl-PL")
        SpellCheckerOpenOfficeDictionary1.DictionaryPath = "Dictionaries\pl_PL.dic"
        SpellCheckerOpenOfficeDictionary1.Encoding = CType(CType(System.Text.Encoding.GetEncoding(65001), System.Text.UTF8Encoding), System.Text.Encoding)
        SpellCheckerOpenOfficeDictionary1.GrammarPath = "Dictionaries\pl_PL.aff"
        SpellCheckerOpenOfficeDictionary2.AlphabetPath = ""
        SpellCheckerOpenOfficeDictionary2.CacheKey = Nothing
        SpellCheckerOpenOfficeDictionary2.Culture = New System.Globalization.CultureInfo("en")
        SpellCheckerOpenOfficeDictionary2.DictionaryPath = "Dictionaries\en_US.dic"
        SpellCheckerOpenOfficeDictionary2.Encoding = CType(CType(System.Text.Encoding.GetEncoding(65001), System.Text.UTF8Encoding), System.Text.Encoding)
        SpellCheckerOpenOfficeDictionary2.GrammarPath = "Dictionaries\en_US.aff"
        SpellCheckerCustomDictionary1.AlphabetPath = ""
        SpellCheckerCustomDictionary1.CacheKey = Nothing
        SpellCheckerCustomDictionary1.Culture = New System.Globalization.CultureInfo("pl-PL")
        SpellCheckerCustomDictionary1.DictionaryPath = "Dictionaries\custom_pl-PL.dic"
        SpellCheckerCustomDictionary1.Encoding = CType(CType(System.Text.Encoding.GetEncoding(65001), System.Text.UTF8Encoding), System.Text.Encoding)
        SpellCheckerCustomDictionary2.AlphabetPath = ""
        SpellCheckerCustomDictionary2.CacheKey = Nothing
        SpellCheckerCustomDictionary2.Culture = New System.Globalization.CultureInfo("en")
        SpellCheckerCustomDictionary2.DictionaryPath = "Dictionaries\custom_en-US.dic"
        SpellCheckerCustomDictionary2.Encoding = CType(CType(System.Text.Encoding.GetEncoding(65001), System.Text.UTF8Encoding), System.Text.Encoding)
        Me.SharedDictionaryStorageZALVINIA.Dictionaries.Add(SpellCheckerOpenOfficeDictionary1)
        Me.SharedDictionaryStorageZALVINIA.Dictionaries.Add(SpellCheckerOpenOfficeDictionary2)
        Me.SharedDictionaryStorageZALVINIA.Dictionaries.Add(SpellCheckerCustomDictionary1)
        Me.SharedDictionaryStorageZALVINIA.Dictionaries.Add(SpellCheckerCustomDictionary2)
        '
        'StyleControllerZALVINIA
        '
        Me.StyleControllerZALVINIA.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StyleControllerZALVINIA.AppearanceFocused.Options.UseBackColor = True
        '
        'ZALVINIATabbedMdiManager
        '
        Me.ZALVINIATabbedMdiManager.ClosePageButtonShowMode = DevExpress.XtraTab.ClosePageButtonShowMode.InAllTabPageHeaders
        Me.ZALVINIATabbedMdiManager.HeaderButtons = CType((((DevExpress.XtraTab.TabButtons.Prev Or DevExpress.XtraTab.TabButtons.Next) _
            Or DevExpress.XtraTab.TabButtons.Close) _
            Or DevExpress.XtraTab.TabButtons.CloseAll), DevExpress.XtraTab.TabButtons)
        Me.ZALVINIATabbedMdiManager.MdiParent = Me
        Me.ZALVINIATabbedMdiManager.ToolTipController = Me.DefaultToolTipControllerZALVINIA.DefaultController
        '
        'DefaultToolTipControllerZALVINIA
        '
        Me.DefaultToolTipControllerZALVINIA.DefaultController.AppearanceTitle.Options.UseImage = True
        Me.DefaultToolTipControllerZALVINIA.DefaultController.KeepWhileHovered = True
        Me.DefaultToolTipControllerZALVINIA.DefaultController.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'sidepanEvents
        '
        Me.DefaultToolTipControllerZALVINIA.SetAllowHtmlText(Me.sidepanEvents, DevExpress.Utils.DefaultBoolean.[Default])
        Me.sidepanEvents.AllowResize = False
        Me.sidepanEvents.Controls.Add(Me.gboxEventsHeader)
        Me.sidepanEvents.Dock = System.Windows.Forms.DockStyle.Right
        Me.sidepanEvents.Location = New System.Drawing.Point(1060, 28)
        Me.sidepanEvents.MaximumSize = New System.Drawing.Size(265, 0)
        Me.sidepanEvents.Name = "sidepanEvents"
        Me.sidepanEvents.Size = New System.Drawing.Size(265, 824)
        Me.sidepanEvents.TabIndex = 3
        Me.sidepanEvents.Visible = False
        '
        'gboxEventsHeader
        '
        Me.gboxEventsHeader.ButtonInterval = 2
        Me.gboxEventsHeader.Controls.Add(Me.tabpanBase)
        Me.gboxEventsHeader.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxEventsHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxEventsHeader.Location = New System.Drawing.Point(1, 0)
        Me.gboxEventsHeader.Name = "gboxEventsHeader"
        Me.gboxEventsHeader.Size = New System.Drawing.Size(264, 824)
        Me.gboxEventsHeader.TabIndex = 0
        Me.gboxEventsHeader.Text = "Events"
        Me.gboxEventsHeader.ToolTipController = Me.DefaultToolTipControllerZALVINIA.DefaultController
        '
        'tabpanBase
        '
        Me.DefaultToolTipControllerZALVINIA.SetAllowHtmlText(Me.tabpanBase, DevExpress.Utils.DefaultBoolean.[Default])
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.memoMonit)
        Me.tabpanBase.Controls.Add(Me.stpanEvents)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(2, 28)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!, False), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(260, 794)
        Me.tabpanBase.TabIndex = 2
        '
        'memoMonit
        '
        Me.tabpanBase.SetColumn(Me.memoMonit, 0)
        Me.memoMonit.EditValue = "There are Orders waiting for review and approval."
        Me.memoMonit.Location = New System.Drawing.Point(3, 3)
        Me.memoMonit.Name = "memoMonit"
        Me.memoMonit.Properties.Appearance.BackColor = System.Drawing.Color.Red
        Me.memoMonit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.memoMonit.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.memoMonit.Properties.Appearance.Options.UseBackColor = True
        Me.memoMonit.Properties.Appearance.Options.UseFont = True
        Me.memoMonit.Properties.Appearance.Options.UseForeColor = True
        Me.memoMonit.Properties.ReadOnly = True
        Me.memoMonit.Properties.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.tabpanBase.SetRow(Me.memoMonit, 0)
        Me.memoMonit.Size = New System.Drawing.Size(254, 44)
        Me.memoMonit.TabIndex = 1
        '
        'stpanEvents
        '
        Me.DefaultToolTipControllerZALVINIA.SetAllowHtmlText(Me.stpanEvents, DevExpress.Utils.DefaultBoolean.[Default])
        Me.stpanEvents.AutoScroll = True
        Me.tabpanBase.SetColumn(Me.stpanEvents, 0)
        Me.stpanEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stpanEvents.FireScrollEventOnMouseWheel = True
        Me.stpanEvents.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.TopDown
        Me.stpanEvents.Location = New System.Drawing.Point(0, 50)
        Me.stpanEvents.Margin = New System.Windows.Forms.Padding(0)
        Me.stpanEvents.Name = "stpanEvents"
        Me.tabpanBase.SetRow(Me.stpanEvents, 1)
        Me.stpanEvents.Size = New System.Drawing.Size(260, 744)
        Me.stpanEvents.TabIndex = 0
        Me.stpanEvents.Tag = "T"
        '
        'timNewVersion
        '
        Me.timNewVersion.Interval = 300000
        '
        'timRemoteCommands
        '
        Me.timRemoteCommands.Interval = 60000
        '
        'backwInternetConnection
        '
        Me.backwInternetConnection.WorkerSupportsCancellation = True
        '
        'timServerConnection
        '
        Me.timServerConnection.Interval = 30000
        '
        'backwServerConnection
        '
        Me.backwServerConnection.WorkerSupportsCancellation = True
        '
        'timShowEvents
        '
        Me.timShowEvents.Interval = 75000
        '
        'backwGetEvents
        '
        Me.backwGetEvents.WorkerSupportsCancellation = True
        '
        'timGetEvents
        '
        Me.timGetEvents.Interval = 120000
        '
        'frmZALVINIA
        '
        Me.DefaultToolTipControllerZALVINIA.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1325, 878)
        Me.Controls.Add(Me.sidepanEvents)
        Me.Controls.Add(Me.sbarStatus)
        Me.Controls.Add(Me.TSSmenu)
        Me.DoubleBuffered = True
        Me.IconOptions.Icon = CType(resources.GetObject("frmZALVINIA.IconOptions.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MinimumSize = New System.Drawing.Size(1313, 910)
        Me.Name = "frmZALVINIA"
        Me.Text = "VOYAGER - Explorer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TSSmenu.ResumeLayout(False)
        Me.TSSmenu.PerformLayout()
        Me.sbarStatus.ResumeLayout(False)
        Me.sbarStatus.PerformLayout()
        CType(Me.StyleControllerZALVINIA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZALVINIATabbedMdiManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sidepanEvents.ResumeLayout(False)
        CType(Me.gboxEventsHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxEventsHeader.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.memoMonit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stpanEvents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
