Partial Class dlgOptions
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgOptions))
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.cbtConvertFrom20To25 = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtConvertFrom25To27 = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtConvertFrom28To29 = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtConvertFrom27To28 = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtTestMySQLConnectionUsersDatabase = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtTestMySQLConnection = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtTestFTPUpgradeRoot = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtTestFTPConnection = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtTestFTPUsersRoot = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtTestVesselsDBConnection = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtLoadConfigurationFromFile = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSaveConfigurationToFile = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtTestServerConnection = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtShowVoyagerStations = New DevExpress.XtraEditors.SimpleButton()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.dlgSaveConfiguration = New System.Windows.Forms.SaveFileDialog()
        Me.dlgLoadConfiguration = New System.Windows.Forms.OpenFileDialog()
        Me.ftpSynchronizer = New Evvotra.EvvotraFTP()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.tabOptions = New DevExpress.XtraBars.Navigation.TabPane()
        Me.TabNavigationPage1 = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxDirectories = New DevExpress.XtraEditors.GroupControl()
        Me.txtHelpOnLine = New DevExpress.XtraEditors.TextEdit()
        Me.txtHelpDirectory = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxHelpOptions = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbHelpViewer = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHelpLanguage = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbHelpFilesLocation = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gboxDailyReportEditRange = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbDailyReportEditRange = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gboxDocumentExpiryRange = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbExpiryRangeTo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbExpiryRangeFrom = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxViewOptions = New DevExpress.XtraEditors.GroupControl()
        Me.chkViewPeriodColumn = New DevExpress.XtraEditors.CheckEdit()
        Me.chkViewLastReportColumn = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSaveFramesPositions = New DevExpress.XtraEditors.CheckEdit()
        Me.gboxDisplay = New DevExpress.XtraEditors.GroupControl()
        Me.chkDisplayDeletedTA = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDisplayDeletedDR = New DevExpress.XtraEditors.CheckEdit()
        Me.gboxUpdatesProgram = New DevExpress.XtraEditors.GroupControl()
        Me.chkCheckForUpdates = New DevExpress.XtraEditors.CheckEdit()
        Me.gboxSystemVersion = New DevExpress.XtraEditors.GroupControl()
        Me.txtVesselsDBVersionNumber = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbSystemLanguage = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtDongleNumber = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbSystemVersion = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TabNavigationPage2 = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.TablePanel3 = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxTests = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel6 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel7 = New DevExpress.Utils.Layout.StackPanel()
        Me.chkTestMode = New DevExpress.XtraEditors.CheckEdit()
        Me.cbtConfigurationTest = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxConfigurationManagement = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel3 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel4 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtLoadConfigurationFromDatabase = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSaveConfigurationToDatabase = New DevExpress.XtraEditors.SimpleButton()
        Me.StackPanel5 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtViewSavedConfiguration = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxMySQLServer = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMySQLDatabase = New DevExpress.XtraEditors.TextEdit()
        Me.txtMySQLPort = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMySQLTimeout = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMySQLServerPassword = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMySQLServerLogin = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMySQLServerName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxUpdatesServer = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFTPUpgradeRoot = New DevExpress.XtraEditors.TextEdit()
        Me.txtFTPUsersRoot = New DevExpress.XtraEditors.TextEdit()
        Me.txtFTPServerName = New DevExpress.XtraEditors.TextEdit()
        Me.txtFTPServerPassword = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFTPServerLogin = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxLocalServer = New DevExpress.XtraEditors.GroupControl()
        Me.txtMsSQLVesselsDatabase = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMsSQLServerPassword = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMsSQLServerLogin = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMsSQLServerName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.TabNavigationPage3 = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.TablePanel4 = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxEnclosures = New DevExpress.XtraEditors.GroupControl()
        Me.cmbDrawingMaxSize = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbEnclosureMaxSize = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxNotifications = New DevExpress.XtraEditors.GroupControl()
        Me.chkNOTTransfers = New DevExpress.XtraEditors.CheckEdit()
        Me.chkNOTJobs = New DevExpress.XtraEditors.CheckEdit()
        Me.chkNOTWO = New DevExpress.XtraEditors.CheckEdit()
        Me.chkNOTRO = New DevExpress.XtraEditors.CheckEdit()
        Me.chkNOTReports = New DevExpress.XtraEditors.CheckEdit()
        Me.chkNOTTasks = New DevExpress.XtraEditors.CheckEdit()
        Me.chkNOTDocuments = New DevExpress.XtraEditors.CheckEdit()
        Me.gboxSynchronizationElements = New DevExpress.XtraEditors.GroupControl()
        Me.chkSYNComponents = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSYNForum = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSYNTasks = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSYNDocuments = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSYNDailyReports = New DevExpress.XtraEditors.CheckEdit()
        Me.gboxSynchronizationType = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.spinAutosynchronizationPeriod = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAutosynchronizationStartTime = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.txtAutosynchronizationTime = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbAutosynchronizationMode = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkAutosynchronization = New DevExpress.XtraEditors.CheckEdit()
        Me.TabNavigationPage4 = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.TablePanel5 = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxOwnerLogo = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.cbtClearOwnerLogo = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl()
        Me.picOwnerLogo = New DevExpress.XtraEditors.PictureEdit()
        Me.cbtLoadOwnerLogo = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.txtOwnerName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxOrdersRequisition = New DevExpress.XtraEditors.GroupControl()
        Me.txtDefaultDeliveryNote = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDefaultDeliveryConditions = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxOrdersCommon = New DevExpress.XtraEditors.GroupControl()
        Me.cmbDefaultCurrency = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.TabNavigationPage5 = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.TablePanel6 = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxConversionEnforce = New DevExpress.XtraEditors.GroupControl()
        Me.TabNavigationPage6 = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.TablePanel7 = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxCII = New DevExpress.XtraEditors.GroupControl()
        Me.chkCIIApplyIceClassCFactor = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCIIExclureOffHire = New DevExpress.XtraEditors.CheckEdit()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.dlgLoadLogoFile = New System.Windows.Forms.OpenFileDialog()
        Me.chkDisplayInactiveJobs = New DevExpress.XtraEditors.CheckEdit()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.tabOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOptions.SuspendLayout()
        Me.TabNavigationPage1.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.gboxDirectories, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDirectories.SuspendLayout()
        CType(Me.txtHelpOnLine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHelpDirectory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxHelpOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxHelpOptions.SuspendLayout()
        CType(Me.cmbHelpViewer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHelpLanguage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHelpFilesLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDailyReportEditRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDailyReportEditRange.SuspendLayout()
        CType(Me.cmbDailyReportEditRange.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDocumentExpiryRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDocumentExpiryRange.SuspendLayout()
        CType(Me.cmbExpiryRangeTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbExpiryRangeFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.gboxViewOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxViewOptions.SuspendLayout()
        CType(Me.chkViewPeriodColumn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkViewLastReportColumn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSaveFramesPositions.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDisplay.SuspendLayout()
        CType(Me.chkDisplayDeletedTA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDisplayDeletedDR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxUpdatesProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxUpdatesProgram.SuspendLayout()
        CType(Me.chkCheckForUpdates.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxSystemVersion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSystemVersion.SuspendLayout()
        CType(Me.txtVesselsDBVersionNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSystemLanguage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDongleNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSystemVersion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabNavigationPage2.SuspendLayout()
        CType(Me.TablePanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel3.SuspendLayout()
        CType(Me.gboxTests, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxTests.SuspendLayout()
        CType(Me.StackPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel6.SuspendLayout()
        CType(Me.StackPanel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel7.SuspendLayout()
        CType(Me.chkTestMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxConfigurationManagement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxConfigurationManagement.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel3.SuspendLayout()
        CType(Me.StackPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel4.SuspendLayout()
        CType(Me.StackPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel5.SuspendLayout()
        CType(Me.gboxMySQLServer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxMySQLServer.SuspendLayout()
        CType(Me.txtMySQLDatabase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMySQLPort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMySQLTimeout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMySQLServerPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMySQLServerLogin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMySQLServerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxUpdatesServer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxUpdatesServer.SuspendLayout()
        CType(Me.txtFTPUpgradeRoot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPUsersRoot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPServerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPServerPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPServerLogin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxLocalServer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxLocalServer.SuspendLayout()
        CType(Me.txtMsSQLVesselsDatabase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMsSQLServerPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMsSQLServerLogin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMsSQLServerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabNavigationPage3.SuspendLayout()
        CType(Me.TablePanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel4.SuspendLayout()
        CType(Me.gboxEnclosures, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxEnclosures.SuspendLayout()
        CType(Me.cmbDrawingMaxSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEnclosureMaxSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxNotifications, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxNotifications.SuspendLayout()
        CType(Me.chkNOTTransfers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNOTJobs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNOTWO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNOTRO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNOTReports.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNOTTasks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNOTDocuments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxSynchronizationElements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSynchronizationElements.SuspendLayout()
        CType(Me.chkSYNComponents.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSYNForum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSYNTasks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSYNDocuments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSYNDailyReports.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxSynchronizationType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSynchronizationType.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.spinAutosynchronizationPeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAutosynchronizationStartTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtAutosynchronizationTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAutosynchronizationMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAutosynchronization.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabNavigationPage4.SuspendLayout()
        CType(Me.TablePanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel5.SuspendLayout()
        CType(Me.gboxOwnerLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOwnerLogo.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.picOwnerLogo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.txtOwnerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxOrdersRequisition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOrdersRequisition.SuspendLayout()
        CType(Me.txtDefaultDeliveryNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefaultDeliveryConditions.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxOrdersCommon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOrdersCommon.SuspendLayout()
        CType(Me.cmbDefaultCurrency.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabNavigationPage5.SuspendLayout()
        CType(Me.TablePanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel6.SuspendLayout()
        CType(Me.gboxConversionEnforce, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxConversionEnforce.SuspendLayout()
        Me.TabNavigationPage6.SuspendLayout()
        CType(Me.TablePanel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel7.SuspendLayout()
        CType(Me.gboxCII, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxCII.SuspendLayout()
        CType(Me.chkCIIApplyIceClassCFactor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCIIExclureOffHire.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDisplayInactiveJobs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.panHeader.ColumnCount = 3
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.panHeader.Controls.Add(Me.panCaptions, 1, 0)
        Me.panHeader.Controls.Add(Me.picHeader, 0, 0)
        Me.panHeader.Controls.Add(Me.btnHelp, 2, 0)
        Me.panHeader.Location = New System.Drawing.Point(3, 2)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(644, 56)
        Me.panHeader.TabIndex = 11
        '
        'panCaptions
        '
        Me.panCaptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCaptions.ColumnCount = 1
        Me.panCaptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Controls.Add(Me.lblSubheader, 0, 1)
        Me.panCaptions.Controls.Add(Me.lblHeader, 0, 0)
        Me.panCaptions.Location = New System.Drawing.Point(52, 0)
        Me.panCaptions.Margin = New System.Windows.Forms.Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(551, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(543, 28)
        Me.lblSubheader.TabIndex = 6
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(543, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "System options"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.WebNet_48
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(4, 5)
        Me.picHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(39, 42)
        Me.picHeader.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Image = My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(607, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'cbtConvertFrom20To25
        '
        Me.cbtConvertFrom20To25.Location = New System.Drawing.Point(19, 32)
        Me.cbtConvertFrom20To25.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtConvertFrom20To25.Name = "cbtConvertFrom20To25"
        Me.cbtConvertFrom20To25.Size = New System.Drawing.Size(256, 28)
        Me.cbtConvertFrom20To25.TabIndex = 0
        Me.cbtConvertFrom20To25.Text = "Enforce convert databases from 2.0 to 2.5"
        '
        'cbtConvertFrom25To27
        '
        Me.cbtConvertFrom25To27.Location = New System.Drawing.Point(19, 68)
        Me.cbtConvertFrom25To27.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtConvertFrom25To27.Name = "cbtConvertFrom25To27"
        Me.cbtConvertFrom25To27.Size = New System.Drawing.Size(256, 28)
        Me.cbtConvertFrom25To27.TabIndex = 1
        Me.cbtConvertFrom25To27.Text = "Enforce convert databases from 2.5 to 2.7"
        '
        'cbtConvertFrom28To29
        '
        Me.cbtConvertFrom28To29.Location = New System.Drawing.Point(19, 139)
        Me.cbtConvertFrom28To29.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtConvertFrom28To29.Name = "cbtConvertFrom28To29"
        Me.cbtConvertFrom28To29.Size = New System.Drawing.Size(256, 28)
        Me.cbtConvertFrom28To29.TabIndex = 5
        Me.cbtConvertFrom28To29.Text = "Enforce convert databases from 2.8 to 2.9"
        '
        'cbtConvertFrom27To28
        '
        Me.cbtConvertFrom27To28.Location = New System.Drawing.Point(19, 104)
        Me.cbtConvertFrom27To28.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtConvertFrom27To28.Name = "cbtConvertFrom27To28"
        Me.cbtConvertFrom27To28.Size = New System.Drawing.Size(256, 28)
        Me.cbtConvertFrom27To28.TabIndex = 4
        Me.cbtConvertFrom27To28.Text = "Enforce convert databases from 2.7 to 2.8"
        '
        'cbtTestMySQLConnectionUsersDatabase
        '
        Me.cbtTestMySQLConnectionUsersDatabase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtTestMySQLConnectionUsersDatabase.Location = New System.Drawing.Point(519, 95)
        Me.cbtTestMySQLConnectionUsersDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtTestMySQLConnectionUsersDatabase.Name = "cbtTestMySQLConnectionUsersDatabase"
        Me.cbtTestMySQLConnectionUsersDatabase.Size = New System.Drawing.Size(111, 28)
        Me.cbtTestMySQLConnectionUsersDatabase.TabIndex = 7
        Me.cbtTestMySQLConnectionUsersDatabase.Text = "Test connection"
        '
        'cbtTestMySQLConnection
        '
        Me.cbtTestMySQLConnection.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtTestMySQLConnection.Location = New System.Drawing.Point(519, 35)
        Me.cbtTestMySQLConnection.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtTestMySQLConnection.Name = "cbtTestMySQLConnection"
        Me.cbtTestMySQLConnection.Size = New System.Drawing.Size(111, 28)
        Me.cbtTestMySQLConnection.TabIndex = 6
        Me.cbtTestMySQLConnection.Text = "Test connection"
        '
        'cbtTestFTPUpgradeRoot
        '
        Me.cbtTestFTPUpgradeRoot.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtTestFTPUpgradeRoot.Location = New System.Drawing.Point(519, 122)
        Me.cbtTestFTPUpgradeRoot.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtTestFTPUpgradeRoot.Name = "cbtTestFTPUpgradeRoot"
        Me.cbtTestFTPUpgradeRoot.Size = New System.Drawing.Size(111, 28)
        Me.cbtTestFTPUpgradeRoot.TabIndex = 7
        Me.cbtTestFTPUpgradeRoot.Text = "Test connection"
        '
        'cbtTestFTPConnection
        '
        Me.cbtTestFTPConnection.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtTestFTPConnection.Location = New System.Drawing.Point(519, 32)
        Me.cbtTestFTPConnection.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtTestFTPConnection.Name = "cbtTestFTPConnection"
        Me.cbtTestFTPConnection.Size = New System.Drawing.Size(111, 28)
        Me.cbtTestFTPConnection.TabIndex = 5
        Me.cbtTestFTPConnection.Text = "Test connection"
        '
        'cbtTestFTPUsersRoot
        '
        Me.cbtTestFTPUsersRoot.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtTestFTPUsersRoot.Location = New System.Drawing.Point(519, 91)
        Me.cbtTestFTPUsersRoot.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtTestFTPUsersRoot.Name = "cbtTestFTPUsersRoot"
        Me.cbtTestFTPUsersRoot.Size = New System.Drawing.Size(111, 28)
        Me.cbtTestFTPUsersRoot.TabIndex = 6
        Me.cbtTestFTPUsersRoot.Text = "Test connection"
        '
        'cbtTestVesselsDBConnection
        '
        Me.cbtTestVesselsDBConnection.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtTestVesselsDBConnection.Location = New System.Drawing.Point(519, 92)
        Me.cbtTestVesselsDBConnection.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtTestVesselsDBConnection.Name = "cbtTestVesselsDBConnection"
        Me.cbtTestVesselsDBConnection.Size = New System.Drawing.Size(111, 28)
        Me.cbtTestVesselsDBConnection.TabIndex = 5
        Me.cbtTestVesselsDBConnection.Text = "Test connection"
        '
        'cbtLoadConfigurationFromFile
        '
        Me.cbtLoadConfigurationFromFile.Appearance.Options.UseTextOptions = True
        Me.cbtLoadConfigurationFromFile.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cbtLoadConfigurationFromFile.Location = New System.Drawing.Point(4, 4)
        Me.cbtLoadConfigurationFromFile.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLoadConfigurationFromFile.Name = "cbtLoadConfigurationFromFile"
        Me.cbtLoadConfigurationFromFile.Size = New System.Drawing.Size(210, 27)
        Me.cbtLoadConfigurationFromFile.TabIndex = 0
        Me.cbtLoadConfigurationFromFile.Text = "Load configuration from file"
        '
        'cbtSaveConfigurationToFile
        '
        Me.cbtSaveConfigurationToFile.Appearance.Options.UseTextOptions = True
        Me.cbtSaveConfigurationToFile.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cbtSaveConfigurationToFile.Location = New System.Drawing.Point(4, 39)
        Me.cbtSaveConfigurationToFile.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSaveConfigurationToFile.Name = "cbtSaveConfigurationToFile"
        Me.cbtSaveConfigurationToFile.Size = New System.Drawing.Size(210, 27)
        Me.cbtSaveConfigurationToFile.TabIndex = 1
        Me.cbtSaveConfigurationToFile.Text = "Save configuration to file"
        '
        'cbtTestServerConnection
        '
        Me.cbtTestServerConnection.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtTestServerConnection.Location = New System.Drawing.Point(519, 32)
        Me.cbtTestServerConnection.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtTestServerConnection.Name = "cbtTestServerConnection"
        Me.cbtTestServerConnection.Size = New System.Drawing.Size(111, 28)
        Me.cbtTestServerConnection.TabIndex = 4
        Me.cbtTestServerConnection.Text = "Test connection"
        '
        'cbtShowVoyagerStations
        '
        Me.cbtShowVoyagerStations.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtShowVoyagerStations.Location = New System.Drawing.Point(473, 32)
        Me.cbtShowVoyagerStations.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowVoyagerStations.Name = "cbtShowVoyagerStations"
        Me.cbtShowVoyagerStations.Size = New System.Drawing.Size(158, 28)
        Me.cbtShowVoyagerStations.TabIndex = 1
        Me.cbtShowVoyagerStations.Text = "Show voyager stations"
        '
        'ttInfo
        '
        Me.ttInfo.StripAmpersands = True
        Me.ttInfo.ToolTipTitle = "Servers parameters"
        '
        'dlgSaveConfiguration
        '
        Me.dlgSaveConfiguration.Filter = "Voyager configuration file | *.vcfg"
        Me.dlgSaveConfiguration.Title = "Save server's configuration"
        '
        'dlgLoadConfiguration
        '
        Me.dlgLoadConfiguration.Filter = "Voyager configuration file (*.vcfg)|*.vcfg"
        Me.dlgLoadConfiguration.Title = "Load  server's configuration"
        '
        'ftpSynchronizer
        '
        Me.ftpSynchronizer.CurrentWorkingDirectory = Nothing
        Me.ftpSynchronizer.Timeout = 10000
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(460, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(554, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.tabOptions)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(650, 830)
        Me.tabpanBase.TabIndex = 12
        '
        'tabOptions
        '
        Me.tabpanBase.SetColumn(Me.tabOptions, 0)
        Me.tabOptions.Controls.Add(Me.TabNavigationPage1)
        Me.tabOptions.Controls.Add(Me.TabNavigationPage2)
        Me.tabOptions.Controls.Add(Me.TabNavigationPage3)
        Me.tabOptions.Controls.Add(Me.TabNavigationPage4)
        Me.tabOptions.Controls.Add(Me.TabNavigationPage5)
        Me.tabOptions.Controls.Add(Me.TabNavigationPage6)
        Me.tabOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabOptions.Location = New System.Drawing.Point(3, 63)
        Me.tabOptions.Name = "tabOptions"
        Me.tabOptions.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.TabNavigationPage1, Me.TabNavigationPage2, Me.TabNavigationPage3, Me.TabNavigationPage4, Me.TabNavigationPage6, Me.TabNavigationPage5})
        Me.tabOptions.RegularSize = New System.Drawing.Size(644, 714)
        Me.tabpanBase.SetRow(Me.tabOptions, 1)
        Me.tabOptions.SelectedPage = Me.TabNavigationPage1
        Me.tabOptions.Size = New System.Drawing.Size(644, 714)
        Me.tabOptions.TabIndex = 0
        Me.tabOptions.Text = "TabPane1"
        '
        'TabNavigationPage1
        '
        Me.TabNavigationPage1.Caption = "Common"
        Me.TabNavigationPage1.Controls.Add(Me.TablePanel1)
        Me.TabNavigationPage1.Name = "TabNavigationPage1"
        Me.TabNavigationPage1.Size = New System.Drawing.Size(644, 673)
        '
        'TablePanel1
        '
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxDirectories)
        Me.TablePanel1.Controls.Add(Me.gboxHelpOptions)
        Me.TablePanel1.Controls.Add(Me.gboxDailyReportEditRange)
        Me.TablePanel1.Controls.Add(Me.gboxDocumentExpiryRange)
        Me.TablePanel1.Controls.Add(Me.TablePanel2)
        Me.TablePanel1.Controls.Add(Me.gboxUpdatesProgram)
        Me.TablePanel1.Controls.Add(Me.gboxSystemVersion)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 98.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 72.39922!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 126.7997!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 66.79954!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 70.79922!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 95.59968!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 99.80002!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 20.88!)})
        Me.TablePanel1.Size = New System.Drawing.Size(644, 673)
        Me.TablePanel1.TabIndex = 0
        '
        'gboxDirectories
        '
        Me.TablePanel1.SetColumn(Me.gboxDirectories, 0)
        Me.gboxDirectories.Controls.Add(Me.txtHelpOnLine)
        Me.gboxDirectories.Controls.Add(Me.txtHelpDirectory)
        Me.gboxDirectories.Controls.Add(Me.LabelControl11)
        Me.gboxDirectories.Controls.Add(Me.LabelControl10)
        Me.gboxDirectories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDirectories.Location = New System.Drawing.Point(3, 534)
        Me.gboxDirectories.Name = "gboxDirectories"
        Me.TablePanel1.SetRow(Me.gboxDirectories, 6)
        Me.gboxDirectories.Size = New System.Drawing.Size(638, 94)
        Me.gboxDirectories.TabIndex = 19
        Me.gboxDirectories.Text = "Help files location:"
        '
        'txtHelpOnLine
        '
        Me.txtHelpOnLine.Location = New System.Drawing.Point(127, 64)
        Me.txtHelpOnLine.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHelpOnLine.Name = "txtHelpOnLine"
        Me.txtHelpOnLine.Properties.MaxLength = 255
        Me.txtHelpOnLine.Size = New System.Drawing.Size(507, 22)
        Me.txtHelpOnLine.TabIndex = 1
        '
        'txtHelpDirectory
        '
        Me.txtHelpDirectory.Location = New System.Drawing.Point(127, 34)
        Me.txtHelpDirectory.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHelpDirectory.Name = "txtHelpDirectory"
        Me.txtHelpDirectory.Properties.MaxLength = 255
        Me.txtHelpDirectory.Size = New System.Drawing.Size(507, 22)
        Me.txtHelpDirectory.TabIndex = 0
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Options.UseTextOptions = True
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.Location = New System.Drawing.Point(14, 67)
        Me.LabelControl11.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(105, 16)
        Me.LabelControl11.TabIndex = 18
        Me.LabelControl11.Text = "On-line address:"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(14, 37)
        Me.LabelControl10.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(105, 16)
        Me.LabelControl10.TabIndex = 17
        Me.LabelControl10.Text = "Local folder:"
        '
        'gboxHelpOptions
        '
        Me.TablePanel1.SetColumn(Me.gboxHelpOptions, 0)
        Me.gboxHelpOptions.Controls.Add(Me.LabelControl9)
        Me.gboxHelpOptions.Controls.Add(Me.cmbHelpViewer)
        Me.gboxHelpOptions.Controls.Add(Me.cmbHelpLanguage)
        Me.gboxHelpOptions.Controls.Add(Me.LabelControl8)
        Me.gboxHelpOptions.Controls.Add(Me.LabelControl7)
        Me.gboxHelpOptions.Controls.Add(Me.cmbHelpFilesLocation)
        Me.gboxHelpOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxHelpOptions.Location = New System.Drawing.Point(3, 438)
        Me.gboxHelpOptions.Name = "gboxHelpOptions"
        Me.TablePanel1.SetRow(Me.gboxHelpOptions, 5)
        Me.gboxHelpOptions.Size = New System.Drawing.Size(638, 90)
        Me.gboxHelpOptions.TabIndex = 18
        Me.gboxHelpOptions.Text = "Help"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(14, 64)
        Me.LabelControl9.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(105, 16)
        Me.LabelControl9.TabIndex = 17
        Me.LabelControl9.Text = "Help files viewer:"
        '
        'cmbHelpViewer
        '
        Me.cmbHelpViewer.Location = New System.Drawing.Point(127, 61)
        Me.cmbHelpViewer.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbHelpViewer.Name = "cmbHelpViewer"
        Me.cmbHelpViewer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHelpViewer.Properties.Items.AddRange(New Object() {"Help viewer", "Web browser"})
        Me.cmbHelpViewer.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHelpViewer.Size = New System.Drawing.Size(134, 22)
        Me.cmbHelpViewer.TabIndex = 2
        '
        'cmbHelpLanguage
        '
        Me.cmbHelpLanguage.Location = New System.Drawing.Point(373, 32)
        Me.cmbHelpLanguage.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbHelpLanguage.Name = "cmbHelpLanguage"
        Me.cmbHelpLanguage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHelpLanguage.Properties.Items.AddRange(New Object() {"English", "Polish"})
        Me.cmbHelpLanguage.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHelpLanguage.Size = New System.Drawing.Size(134, 22)
        Me.cmbHelpLanguage.TabIndex = 1
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(261, 35)
        Me.LabelControl8.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(105, 16)
        Me.LabelControl8.TabIndex = 16
        Me.LabelControl8.Text = "Help language:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(14, 35)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(105, 16)
        Me.LabelControl7.TabIndex = 15
        Me.LabelControl7.Text = "Help files location:"
        '
        'cmbHelpFilesLocation
        '
        Me.cmbHelpFilesLocation.Location = New System.Drawing.Point(127, 32)
        Me.cmbHelpFilesLocation.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbHelpFilesLocation.Name = "cmbHelpFilesLocation"
        Me.cmbHelpFilesLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHelpFilesLocation.Properties.Items.AddRange(New Object() {"Local server", "On-line"})
        Me.cmbHelpFilesLocation.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHelpFilesLocation.Size = New System.Drawing.Size(134, 22)
        Me.cmbHelpFilesLocation.TabIndex = 0
        '
        'gboxDailyReportEditRange
        '
        Me.TablePanel1.SetColumn(Me.gboxDailyReportEditRange, 0)
        Me.gboxDailyReportEditRange.Controls.Add(Me.LabelControl6)
        Me.gboxDailyReportEditRange.Controls.Add(Me.cmbDailyReportEditRange)
        Me.gboxDailyReportEditRange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDailyReportEditRange.Location = New System.Drawing.Point(3, 367)
        Me.gboxDailyReportEditRange.Name = "gboxDailyReportEditRange"
        Me.TablePanel1.SetRow(Me.gboxDailyReportEditRange, 4)
        Me.gboxDailyReportEditRange.Size = New System.Drawing.Size(638, 65)
        Me.gboxDailyReportEditRange.TabIndex = 17
        Me.gboxDailyReportEditRange.Text = "Daily report edit range"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(5, 38)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(114, 16)
        Me.LabelControl6.TabIndex = 14
        Me.LabelControl6.Text = "Edition allowed for:"
        '
        'cmbDailyReportEditRange
        '
        Me.cmbDailyReportEditRange.Location = New System.Drawing.Point(127, 35)
        Me.cmbDailyReportEditRange.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDailyReportEditRange.Name = "cmbDailyReportEditRange"
        Me.cmbDailyReportEditRange.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDailyReportEditRange.Properties.Items.AddRange(New Object() {"Last month", "Last 2 months", "Last 3 months"})
        Me.cmbDailyReportEditRange.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDailyReportEditRange.Size = New System.Drawing.Size(134, 22)
        Me.cmbDailyReportEditRange.TabIndex = 0
        '
        'gboxDocumentExpiryRange
        '
        Me.TablePanel1.SetColumn(Me.gboxDocumentExpiryRange, 0)
        Me.gboxDocumentExpiryRange.Controls.Add(Me.LabelControl5)
        Me.gboxDocumentExpiryRange.Controls.Add(Me.cmbExpiryRangeTo)
        Me.gboxDocumentExpiryRange.Controls.Add(Me.LabelControl4)
        Me.gboxDocumentExpiryRange.Controls.Add(Me.cmbExpiryRangeFrom)
        Me.gboxDocumentExpiryRange.Controls.Add(Me.LabelControl3)
        Me.gboxDocumentExpiryRange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDocumentExpiryRange.Location = New System.Drawing.Point(3, 300)
        Me.gboxDocumentExpiryRange.Name = "gboxDocumentExpiryRange"
        Me.TablePanel1.SetRow(Me.gboxDocumentExpiryRange, 3)
        Me.gboxDocumentExpiryRange.Size = New System.Drawing.Size(638, 61)
        Me.gboxDocumentExpiryRange.TabIndex = 16
        Me.gboxDocumentExpiryRange.Text = "Documents expiry range settings"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(338, 35)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(60, 16)
        Me.LabelControl5.TabIndex = 16
        Me.LabelControl5.Text = "months"
        '
        'cmbExpiryRangeTo
        '
        Me.cmbExpiryRangeTo.Location = New System.Drawing.Point(268, 32)
        Me.cmbExpiryRangeTo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbExpiryRangeTo.Name = "cmbExpiryRangeTo"
        Me.cmbExpiryRangeTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbExpiryRangeTo.Properties.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmbExpiryRangeTo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbExpiryRangeTo.Size = New System.Drawing.Size(63, 22)
        Me.cmbExpiryRangeTo.TabIndex = 1
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(201, 35)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(60, 16)
        Me.LabelControl4.TabIndex = 15
        Me.LabelControl4.Text = "range to:"
        '
        'cmbExpiryRangeFrom
        '
        Me.cmbExpiryRangeFrom.Location = New System.Drawing.Point(127, 32)
        Me.cmbExpiryRangeFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbExpiryRangeFrom.Name = "cmbExpiryRangeFrom"
        Me.cmbExpiryRangeFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbExpiryRangeFrom.Properties.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmbExpiryRangeFrom.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbExpiryRangeFrom.Size = New System.Drawing.Size(66, 22)
        Me.cmbExpiryRangeFrom.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(59, 35)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(60, 16)
        Me.LabelControl3.TabIndex = 14
        Me.LabelControl3.Text = "From:"
        '
        'TablePanel2
        '
        Me.TablePanel1.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 25.52!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 34.48!)})
        Me.TablePanel2.Controls.Add(Me.gboxViewOptions)
        Me.TablePanel2.Controls.Add(Me.gboxDisplay)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(0, 170)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel1.SetRow(Me.TablePanel2, 2)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(644, 127)
        Me.TablePanel2.TabIndex = 15
        '
        'gboxViewOptions
        '
        Me.TablePanel2.SetColumn(Me.gboxViewOptions, 1)
        Me.gboxViewOptions.Controls.Add(Me.chkViewPeriodColumn)
        Me.gboxViewOptions.Controls.Add(Me.chkViewLastReportColumn)
        Me.gboxViewOptions.Controls.Add(Me.chkSaveFramesPositions)
        Me.gboxViewOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxViewOptions.Location = New System.Drawing.Point(277, 3)
        Me.gboxViewOptions.Name = "gboxViewOptions"
        Me.TablePanel2.SetRow(Me.gboxViewOptions, 0)
        Me.gboxViewOptions.Size = New System.Drawing.Size(364, 121)
        Me.gboxViewOptions.TabIndex = 13
        Me.gboxViewOptions.Text = "View options"
        '
        'chkViewPeriodColumn
        '
        Me.chkViewPeriodColumn.EditValue = True
        Me.chkViewPeriodColumn.Location = New System.Drawing.Point(21, 96)
        Me.chkViewPeriodColumn.Margin = New System.Windows.Forms.Padding(4)
        Me.chkViewPeriodColumn.Name = "chkViewPeriodColumn"
        Me.chkViewPeriodColumn.Properties.Appearance.Options.UseTextOptions = True
        Me.chkViewPeriodColumn.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkViewPeriodColumn.Properties.Caption = "View job period column in components manager"
        Me.chkViewPeriodColumn.Size = New System.Drawing.Size(322, 24)
        Me.chkViewPeriodColumn.TabIndex = 2
        '
        'chkViewLastReportColumn
        '
        Me.chkViewLastReportColumn.EditValue = True
        Me.chkViewLastReportColumn.Location = New System.Drawing.Point(21, 64)
        Me.chkViewLastReportColumn.Margin = New System.Windows.Forms.Padding(4)
        Me.chkViewLastReportColumn.Name = "chkViewLastReportColumn"
        Me.chkViewLastReportColumn.Properties.Appearance.Options.UseTextOptions = True
        Me.chkViewLastReportColumn.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkViewLastReportColumn.Properties.Caption = "View job last report column in components manager"
        Me.chkViewLastReportColumn.Size = New System.Drawing.Size(322, 24)
        Me.chkViewLastReportColumn.TabIndex = 1
        '
        'chkSaveFramesPositions
        '
        Me.chkSaveFramesPositions.EditValue = True
        Me.chkSaveFramesPositions.Location = New System.Drawing.Point(21, 32)
        Me.chkSaveFramesPositions.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSaveFramesPositions.Name = "chkSaveFramesPositions"
        Me.chkSaveFramesPositions.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSaveFramesPositions.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkSaveFramesPositions.Properties.Caption = "Save windows positions"
        Me.chkSaveFramesPositions.Size = New System.Drawing.Size(322, 24)
        Me.chkSaveFramesPositions.TabIndex = 0
        '
        'gboxDisplay
        '
        Me.TablePanel2.SetColumn(Me.gboxDisplay, 0)
        Me.gboxDisplay.Controls.Add(Me.chkDisplayInactiveJobs)
        Me.gboxDisplay.Controls.Add(Me.chkDisplayDeletedTA)
        Me.gboxDisplay.Controls.Add(Me.chkDisplayDeletedDR)
        Me.gboxDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDisplay.Location = New System.Drawing.Point(3, 3)
        Me.gboxDisplay.Name = "gboxDisplay"
        Me.TablePanel2.SetRow(Me.gboxDisplay, 0)
        Me.gboxDisplay.Size = New System.Drawing.Size(268, 121)
        Me.gboxDisplay.TabIndex = 0
        Me.gboxDisplay.Text = "Display"
        '
        'chkDisplayDeletedTA
        '
        Me.chkDisplayDeletedTA.EditValue = True
        Me.chkDisplayDeletedTA.Location = New System.Drawing.Point(18, 64)
        Me.chkDisplayDeletedTA.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDisplayDeletedTA.Name = "chkDisplayDeletedTA"
        Me.chkDisplayDeletedTA.Properties.Appearance.Options.UseTextOptions = True
        Me.chkDisplayDeletedTA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkDisplayDeletedTA.Properties.Caption = "Display deleted Tasks"
        Me.chkDisplayDeletedTA.Size = New System.Drawing.Size(224, 24)
        Me.chkDisplayDeletedTA.TabIndex = 1
        '
        'chkDisplayDeletedDR
        '
        Me.chkDisplayDeletedDR.EditValue = True
        Me.chkDisplayDeletedDR.Location = New System.Drawing.Point(18, 32)
        Me.chkDisplayDeletedDR.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDisplayDeletedDR.Name = "chkDisplayDeletedDR"
        Me.chkDisplayDeletedDR.Properties.Appearance.Options.UseTextOptions = True
        Me.chkDisplayDeletedDR.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkDisplayDeletedDR.Properties.Caption = "Display deleted Daily Reports"
        Me.chkDisplayDeletedDR.Size = New System.Drawing.Size(224, 24)
        Me.chkDisplayDeletedDR.TabIndex = 0
        '
        'gboxUpdatesProgram
        '
        Me.TablePanel1.SetColumn(Me.gboxUpdatesProgram, 0)
        Me.gboxUpdatesProgram.Controls.Add(Me.cbtShowVoyagerStations)
        Me.gboxUpdatesProgram.Controls.Add(Me.chkCheckForUpdates)
        Me.gboxUpdatesProgram.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxUpdatesProgram.Location = New System.Drawing.Point(3, 101)
        Me.gboxUpdatesProgram.Name = "gboxUpdatesProgram"
        Me.TablePanel1.SetRow(Me.gboxUpdatesProgram, 1)
        Me.gboxUpdatesProgram.Size = New System.Drawing.Size(638, 66)
        Me.gboxUpdatesProgram.TabIndex = 14
        Me.gboxUpdatesProgram.Text = "Updates"
        '
        'chkCheckForUpdates
        '
        Me.chkCheckForUpdates.EditValue = True
        Me.chkCheckForUpdates.Location = New System.Drawing.Point(18, 36)
        Me.chkCheckForUpdates.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCheckForUpdates.Name = "chkCheckForUpdates"
        Me.chkCheckForUpdates.Properties.Appearance.Options.UseTextOptions = True
        Me.chkCheckForUpdates.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkCheckForUpdates.Properties.Caption = "Check for updates"
        Me.chkCheckForUpdates.Size = New System.Drawing.Size(236, 24)
        Me.chkCheckForUpdates.TabIndex = 0
        '
        'gboxSystemVersion
        '
        Me.TablePanel1.SetColumn(Me.gboxSystemVersion, 0)
        Me.gboxSystemVersion.Controls.Add(Me.txtVesselsDBVersionNumber)
        Me.gboxSystemVersion.Controls.Add(Me.LabelControl37)
        Me.gboxSystemVersion.Controls.Add(Me.LabelControl36)
        Me.gboxSystemVersion.Controls.Add(Me.cmbSystemLanguage)
        Me.gboxSystemVersion.Controls.Add(Me.txtDongleNumber)
        Me.gboxSystemVersion.Controls.Add(Me.LabelControl2)
        Me.gboxSystemVersion.Controls.Add(Me.LabelControl1)
        Me.gboxSystemVersion.Controls.Add(Me.cmbSystemVersion)
        Me.gboxSystemVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxSystemVersion.Location = New System.Drawing.Point(3, 3)
        Me.gboxSystemVersion.Name = "gboxSystemVersion"
        Me.TablePanel1.SetRow(Me.gboxSystemVersion, 0)
        Me.gboxSystemVersion.Size = New System.Drawing.Size(638, 92)
        Me.gboxSystemVersion.TabIndex = 13
        Me.gboxSystemVersion.Text = "System version"
        '
        'txtVesselsDBVersionNumber
        '
        Me.txtVesselsDBVersionNumber.Location = New System.Drawing.Point(421, 62)
        Me.txtVesselsDBVersionNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVesselsDBVersionNumber.Name = "txtVesselsDBVersionNumber"
        Me.txtVesselsDBVersionNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVesselsDBVersionNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVesselsDBVersionNumber.Properties.MaxLength = 100
        Me.txtVesselsDBVersionNumber.Properties.ReadOnly = True
        Me.txtVesselsDBVersionNumber.Size = New System.Drawing.Size(64, 22)
        Me.txtVesselsDBVersionNumber.TabIndex = 18
        '
        'LabelControl37
        '
        Me.LabelControl37.Appearance.Options.UseTextOptions = True
        Me.LabelControl37.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl37.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl37.Location = New System.Drawing.Point(308, 65)
        Me.LabelControl37.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(105, 16)
        Me.LabelControl37.TabIndex = 17
        Me.LabelControl37.Text = "Version number:"
        Me.LabelControl37.ToolTip = "Version number of VESSELS database"
        Me.LabelControl37.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.Options.UseTextOptions = True
        Me.LabelControl36.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl36.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl36.Location = New System.Drawing.Point(14, 65)
        Me.LabelControl36.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(105, 16)
        Me.LabelControl36.TabIndex = 16
        Me.LabelControl36.Text = "Language version:"
        '
        'cmbSystemLanguage
        '
        Me.cmbSystemLanguage.Location = New System.Drawing.Point(127, 62)
        Me.cmbSystemLanguage.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbSystemLanguage.Name = "cmbSystemLanguage"
        Me.cmbSystemLanguage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "EN ", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Convert database to English language", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "PL ", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Convert database to Polish language", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbSystemLanguage.Properties.Items.AddRange(New Object() {"Polish", "English"})
        Me.cmbSystemLanguage.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSystemLanguage.Size = New System.Drawing.Size(176, 27)
        Me.cmbSystemLanguage.TabIndex = 15
        '
        'txtDongleNumber
        '
        Me.txtDongleNumber.Location = New System.Drawing.Point(421, 32)
        Me.txtDongleNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDongleNumber.Name = "txtDongleNumber"
        Me.txtDongleNumber.Properties.MaxLength = 100
        Me.txtDongleNumber.Properties.ReadOnly = True
        Me.txtDongleNumber.Size = New System.Drawing.Size(210, 22)
        Me.txtDongleNumber.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(308, 35)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(105, 16)
        Me.LabelControl2.TabIndex = 14
        Me.LabelControl2.Text = "Station number:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(14, 35)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(105, 16)
        Me.LabelControl1.TabIndex = 13
        Me.LabelControl1.Text = "System version:"
        '
        'cmbSystemVersion
        '
        Me.cmbSystemVersion.Location = New System.Drawing.Point(127, 32)
        Me.cmbSystemVersion.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbSystemVersion.Name = "cmbSystemVersion"
        Me.cmbSystemVersion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSystemVersion.Properties.Items.AddRange(New Object() {"Office", "Ship"})
        Me.cmbSystemVersion.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSystemVersion.Size = New System.Drawing.Size(126, 22)
        Me.cmbSystemVersion.TabIndex = 0
        '
        'TabNavigationPage2
        '
        Me.TabNavigationPage2.Caption = "Servers"
        Me.TabNavigationPage2.Controls.Add(Me.TablePanel3)
        Me.TabNavigationPage2.Name = "TabNavigationPage2"
        Me.TabNavigationPage2.Size = New System.Drawing.Size(644, 673)
        '
        'TablePanel3
        '
        Me.TablePanel3.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel3.Controls.Add(Me.gboxTests)
        Me.TablePanel3.Controls.Add(Me.gboxConfigurationManagement)
        Me.TablePanel3.Controls.Add(Me.gboxMySQLServer)
        Me.TablePanel3.Controls.Add(Me.gboxUpdatesServer)
        Me.TablePanel3.Controls.Add(Me.gboxLocalServer)
        Me.TablePanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel3.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel3.Name = "TablePanel3"
        Me.TablePanel3.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 133.9999!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 165.9997!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 138.7991!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 112.3991!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 113.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel3.Size = New System.Drawing.Size(644, 673)
        Me.TablePanel3.TabIndex = 0
        '
        'gboxTests
        '
        Me.TablePanel3.SetColumn(Me.gboxTests, 0)
        Me.gboxTests.Controls.Add(Me.StackPanel6)
        Me.gboxTests.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxTests.Location = New System.Drawing.Point(3, 554)
        Me.gboxTests.Name = "gboxTests"
        Me.TablePanel3.SetRow(Me.gboxTests, 4)
        Me.gboxTests.Size = New System.Drawing.Size(638, 107)
        Me.gboxTests.TabIndex = 5
        Me.gboxTests.Text = "Configuration tests"
        '
        'StackPanel6
        '
        Me.StackPanel6.Controls.Add(Me.StackPanel7)
        Me.StackPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel6.Location = New System.Drawing.Point(2, 28)
        Me.StackPanel6.Name = "StackPanel6"
        Me.StackPanel6.Size = New System.Drawing.Size(634, 77)
        Me.StackPanel6.TabIndex = 0
        '
        'StackPanel7
        '
        Me.StackPanel7.AutoSize = True
        Me.StackPanel7.Controls.Add(Me.chkTestMode)
        Me.StackPanel7.Controls.Add(Me.cbtConfigurationTest)
        Me.StackPanel7.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.TopDown
        Me.StackPanel7.Location = New System.Drawing.Point(3, 6)
        Me.StackPanel7.Name = "StackPanel7"
        Me.StackPanel7.Size = New System.Drawing.Size(218, 65)
        Me.StackPanel7.TabIndex = 0
        '
        'chkTestMode
        '
        Me.chkTestMode.Location = New System.Drawing.Point(3, 3)
        Me.chkTestMode.Name = "chkTestMode"
        Me.chkTestMode.Properties.Caption = "Test mode"
        Me.chkTestMode.Size = New System.Drawing.Size(211, 24)
        Me.chkTestMode.TabIndex = 0
        '
        'cbtConfigurationTest
        '
        Me.cbtConfigurationTest.Appearance.Options.UseTextOptions = True
        Me.cbtConfigurationTest.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cbtConfigurationTest.Location = New System.Drawing.Point(4, 34)
        Me.cbtConfigurationTest.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtConfigurationTest.Name = "cbtConfigurationTest"
        Me.cbtConfigurationTest.Size = New System.Drawing.Size(210, 27)
        Me.cbtConfigurationTest.TabIndex = 1
        Me.cbtConfigurationTest.Text = "Configuration entire test"
        '
        'gboxConfigurationManagement
        '
        Me.TablePanel3.SetColumn(Me.gboxConfigurationManagement, 0)
        Me.gboxConfigurationManagement.Controls.Add(Me.StackPanel2)
        Me.gboxConfigurationManagement.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxConfigurationManagement.Location = New System.Drawing.Point(3, 442)
        Me.gboxConfigurationManagement.Name = "gboxConfigurationManagement"
        Me.TablePanel3.SetRow(Me.gboxConfigurationManagement, 3)
        Me.gboxConfigurationManagement.Size = New System.Drawing.Size(638, 106)
        Me.gboxConfigurationManagement.TabIndex = 4
        Me.gboxConfigurationManagement.Text = "Configuration management"
        '
        'StackPanel2
        '
        Me.StackPanel2.Controls.Add(Me.StackPanel3)
        Me.StackPanel2.Controls.Add(Me.StackPanel4)
        Me.StackPanel2.Controls.Add(Me.StackPanel5)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.Location = New System.Drawing.Point(2, 28)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Size = New System.Drawing.Size(634, 76)
        Me.StackPanel2.TabIndex = 3
        '
        'StackPanel3
        '
        Me.StackPanel3.AutoSize = True
        Me.StackPanel3.Controls.Add(Me.cbtLoadConfigurationFromFile)
        Me.StackPanel3.Controls.Add(Me.cbtSaveConfigurationToFile)
        Me.StackPanel3.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.TopDown
        Me.StackPanel3.Location = New System.Drawing.Point(3, 3)
        Me.StackPanel3.Name = "StackPanel3"
        Me.StackPanel3.Size = New System.Drawing.Size(218, 70)
        Me.StackPanel3.TabIndex = 0
        '
        'StackPanel4
        '
        Me.StackPanel4.AutoSize = True
        Me.StackPanel4.Controls.Add(Me.cbtLoadConfigurationFromDatabase)
        Me.StackPanel4.Controls.Add(Me.cbtSaveConfigurationToDatabase)
        Me.StackPanel4.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.TopDown
        Me.StackPanel4.Location = New System.Drawing.Point(227, 3)
        Me.StackPanel4.Name = "StackPanel4"
        Me.StackPanel4.Size = New System.Drawing.Size(218, 70)
        Me.StackPanel4.TabIndex = 1
        '
        'cbtLoadConfigurationFromDatabase
        '
        Me.cbtLoadConfigurationFromDatabase.Appearance.Options.UseTextOptions = True
        Me.cbtLoadConfigurationFromDatabase.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cbtLoadConfigurationFromDatabase.Location = New System.Drawing.Point(4, 4)
        Me.cbtLoadConfigurationFromDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLoadConfigurationFromDatabase.Name = "cbtLoadConfigurationFromDatabase"
        Me.cbtLoadConfigurationFromDatabase.Size = New System.Drawing.Size(210, 27)
        Me.cbtLoadConfigurationFromDatabase.TabIndex = 0
        Me.cbtLoadConfigurationFromDatabase.Text = "Load configuration from database"
        '
        'cbtSaveConfigurationToDatabase
        '
        Me.cbtSaveConfigurationToDatabase.Appearance.Options.UseTextOptions = True
        Me.cbtSaveConfigurationToDatabase.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cbtSaveConfigurationToDatabase.Location = New System.Drawing.Point(4, 39)
        Me.cbtSaveConfigurationToDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSaveConfigurationToDatabase.Name = "cbtSaveConfigurationToDatabase"
        Me.cbtSaveConfigurationToDatabase.Size = New System.Drawing.Size(210, 27)
        Me.cbtSaveConfigurationToDatabase.TabIndex = 1
        Me.cbtSaveConfigurationToDatabase.Text = "Save configuration to database"
        '
        'StackPanel5
        '
        Me.StackPanel5.Controls.Add(Me.cbtViewSavedConfiguration)
        Me.StackPanel5.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.TopDown
        Me.StackPanel5.Location = New System.Drawing.Point(451, 3)
        Me.StackPanel5.Name = "StackPanel5"
        Me.StackPanel5.Size = New System.Drawing.Size(185, 70)
        Me.StackPanel5.TabIndex = 2
        '
        'cbtViewSavedConfiguration
        '
        Me.cbtViewSavedConfiguration.Appearance.Options.UseTextOptions = True
        Me.cbtViewSavedConfiguration.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cbtViewSavedConfiguration.Location = New System.Drawing.Point(6, 4)
        Me.cbtViewSavedConfiguration.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtViewSavedConfiguration.Name = "cbtViewSavedConfiguration"
        Me.cbtViewSavedConfiguration.Size = New System.Drawing.Size(172, 27)
        Me.cbtViewSavedConfiguration.TabIndex = 0
        Me.cbtViewSavedConfiguration.Text = "View saved configuration"
        '
        'gboxMySQLServer
        '
        Me.TablePanel3.SetColumn(Me.gboxMySQLServer, 0)
        Me.gboxMySQLServer.Controls.Add(Me.LabelControl26)
        Me.gboxMySQLServer.Controls.Add(Me.txtMySQLDatabase)
        Me.gboxMySQLServer.Controls.Add(Me.txtMySQLPort)
        Me.gboxMySQLServer.Controls.Add(Me.LabelControl25)
        Me.gboxMySQLServer.Controls.Add(Me.cbtTestMySQLConnectionUsersDatabase)
        Me.gboxMySQLServer.Controls.Add(Me.txtMySQLTimeout)
        Me.gboxMySQLServer.Controls.Add(Me.LabelControl24)
        Me.gboxMySQLServer.Controls.Add(Me.txtMySQLServerPassword)
        Me.gboxMySQLServer.Controls.Add(Me.LabelControl23)
        Me.gboxMySQLServer.Controls.Add(Me.txtMySQLServerLogin)
        Me.gboxMySQLServer.Controls.Add(Me.LabelControl22)
        Me.gboxMySQLServer.Controls.Add(Me.cbtTestMySQLConnection)
        Me.gboxMySQLServer.Controls.Add(Me.txtMySQLServerName)
        Me.gboxMySQLServer.Controls.Add(Me.LabelControl21)
        Me.gboxMySQLServer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxMySQLServer.Location = New System.Drawing.Point(3, 303)
        Me.gboxMySQLServer.Name = "gboxMySQLServer"
        Me.TablePanel3.SetRow(Me.gboxMySQLServer, 2)
        Me.gboxMySQLServer.Size = New System.Drawing.Size(638, 133)
        Me.gboxMySQLServer.TabIndex = 2
        Me.gboxMySQLServer.Text = "MySQL server (users activation, other data)"
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.Options.UseTextOptions = True
        Me.LabelControl26.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl26.Location = New System.Drawing.Point(164, 101)
        Me.LabelControl26.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl26.TabIndex = 35
        Me.LabelControl26.Text = "MySQL database:"
        '
        'txtMySQLDatabase
        '
        Me.txtMySQLDatabase.Location = New System.Drawing.Point(285, 98)
        Me.txtMySQLDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMySQLDatabase.Name = "txtMySQLDatabase"
        Me.txtMySQLDatabase.Properties.MaxLength = 250
        Me.txtMySQLDatabase.Size = New System.Drawing.Size(218, 22)
        Me.txtMySQLDatabase.TabIndex = 5
        Me.txtMySQLDatabase.ToolTip = "Database to users activation"
        '
        'txtMySQLPort
        '
        Me.txtMySQLPort.Location = New System.Drawing.Point(285, 68)
        Me.txtMySQLPort.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMySQLPort.Name = "txtMySQLPort"
        Me.txtMySQLPort.Properties.MaxLength = 5
        Me.txtMySQLPort.Size = New System.Drawing.Size(57, 22)
        Me.txtMySQLPort.TabIndex = 3
        Me.txtMySQLPort.ToolTip = "Default MySQL port 3306"
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Options.UseTextOptions = True
        Me.LabelControl25.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl25.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl25.Location = New System.Drawing.Point(225, 70)
        Me.LabelControl25.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(53, 16)
        Me.LabelControl25.TabIndex = 32
        Me.LabelControl25.Text = "Port no:"
        '
        'txtMySQLTimeout
        '
        Me.txtMySQLTimeout.Location = New System.Drawing.Point(162, 68)
        Me.txtMySQLTimeout.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMySQLTimeout.Name = "txtMySQLTimeout"
        Me.txtMySQLTimeout.Properties.MaxLength = 3
        Me.txtMySQLTimeout.Size = New System.Drawing.Size(62, 22)
        Me.txtMySQLTimeout.TabIndex = 2
        Me.txtMySQLTimeout.ToolTip = "Timeout for MySQL server connection"
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Options.UseTextOptions = True
        Me.LabelControl24.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl24.Location = New System.Drawing.Point(40, 70)
        Me.LabelControl24.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl24.TabIndex = 30
        Me.LabelControl24.Text = "Timeout [s]:"
        '
        'txtMySQLServerPassword
        '
        Me.txtMySQLServerPassword.EditValue = ""
        Me.txtMySQLServerPassword.Location = New System.Drawing.Point(427, 67)
        Me.txtMySQLServerPassword.Name = "txtMySQLServerPassword"
        Me.txtMySQLServerPassword.Properties.Appearance.Options.UseTextOptions = True
        Me.txtMySQLServerPassword.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtMySQLServerPassword.Properties.MaxLength = 10
        Me.txtMySQLServerPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtMySQLServerPassword.Size = New System.Drawing.Size(76, 22)
        Me.txtMySQLServerPassword.TabIndex = 4
        Me.txtMySQLServerPassword.ToolTip = "Password to MySQL server"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Options.UseTextOptions = True
        Me.LabelControl23.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl23.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl23.Location = New System.Drawing.Point(350, 71)
        Me.LabelControl23.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(69, 16)
        Me.LabelControl23.TabIndex = 28
        Me.LabelControl23.Text = "Password:"
        '
        'txtMySQLServerLogin
        '
        Me.txtMySQLServerLogin.Location = New System.Drawing.Point(427, 38)
        Me.txtMySQLServerLogin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMySQLServerLogin.Name = "txtMySQLServerLogin"
        Me.txtMySQLServerLogin.Properties.MaxLength = 30
        Me.txtMySQLServerLogin.Size = New System.Drawing.Size(76, 22)
        Me.txtMySQLServerLogin.TabIndex = 1
        Me.txtMySQLServerLogin.ToolTip = "Login to MySQL server"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Options.UseTextOptions = True
        Me.LabelControl22.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl22.Location = New System.Drawing.Point(366, 41)
        Me.LabelControl22.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(53, 16)
        Me.LabelControl22.TabIndex = 26
        Me.LabelControl22.Text = "Login:"
        '
        'txtMySQLServerName
        '
        Me.txtMySQLServerName.Location = New System.Drawing.Point(162, 38)
        Me.txtMySQLServerName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMySQLServerName.Name = "txtMySQLServerName"
        Me.txtMySQLServerName.Properties.MaxLength = 70
        Me.txtMySQLServerName.Size = New System.Drawing.Size(196, 22)
        Me.txtMySQLServerName.TabIndex = 0
        Me.txtMySQLServerName.ToolTip = "MySQL server address"
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Options.UseTextOptions = True
        Me.LabelControl21.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl21.Location = New System.Drawing.Point(40, 41)
        Me.LabelControl21.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl21.TabIndex = 16
        Me.LabelControl21.Text = "MySQL server:"
        '
        'gboxUpdatesServer
        '
        Me.TablePanel3.SetColumn(Me.gboxUpdatesServer, 0)
        Me.gboxUpdatesServer.Controls.Add(Me.cbtTestFTPUpgradeRoot)
        Me.gboxUpdatesServer.Controls.Add(Me.LabelControl20)
        Me.gboxUpdatesServer.Controls.Add(Me.LabelControl19)
        Me.gboxUpdatesServer.Controls.Add(Me.txtFTPUpgradeRoot)
        Me.gboxUpdatesServer.Controls.Add(Me.cbtTestFTPUsersRoot)
        Me.gboxUpdatesServer.Controls.Add(Me.txtFTPUsersRoot)
        Me.gboxUpdatesServer.Controls.Add(Me.txtFTPServerName)
        Me.gboxUpdatesServer.Controls.Add(Me.txtFTPServerPassword)
        Me.gboxUpdatesServer.Controls.Add(Me.LabelControl17)
        Me.gboxUpdatesServer.Controls.Add(Me.cbtTestFTPConnection)
        Me.gboxUpdatesServer.Controls.Add(Me.txtFTPServerLogin)
        Me.gboxUpdatesServer.Controls.Add(Me.LabelControl18)
        Me.gboxUpdatesServer.Controls.Add(Me.LabelControl16)
        Me.gboxUpdatesServer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxUpdatesServer.Location = New System.Drawing.Point(3, 137)
        Me.gboxUpdatesServer.Name = "gboxUpdatesServer"
        Me.TablePanel3.SetRow(Me.gboxUpdatesServer, 1)
        Me.gboxUpdatesServer.Size = New System.Drawing.Size(638, 160)
        Me.gboxUpdatesServer.TabIndex = 1
        Me.gboxUpdatesServer.Text = "FTP server (updates - for FTP connection)"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Options.UseTextOptions = True
        Me.LabelControl20.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl20.Location = New System.Drawing.Point(40, 128)
        Me.LabelControl20.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl20.TabIndex = 28
        Me.LabelControl20.Text = "Upgrade root:"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Options.UseTextOptions = True
        Me.LabelControl19.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl19.Location = New System.Drawing.Point(40, 97)
        Me.LabelControl19.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl19.TabIndex = 27
        Me.LabelControl19.Text = "Users root:"
        '
        'txtFTPUpgradeRoot
        '
        Me.txtFTPUpgradeRoot.Location = New System.Drawing.Point(162, 125)
        Me.txtFTPUpgradeRoot.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFTPUpgradeRoot.Name = "txtFTPUpgradeRoot"
        Me.txtFTPUpgradeRoot.Properties.MaxLength = 250
        Me.txtFTPUpgradeRoot.Size = New System.Drawing.Size(341, 22)
        Me.txtFTPUpgradeRoot.TabIndex = 4
        '
        'txtFTPUsersRoot
        '
        Me.txtFTPUsersRoot.Location = New System.Drawing.Point(162, 94)
        Me.txtFTPUsersRoot.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFTPUsersRoot.Name = "txtFTPUsersRoot"
        Me.txtFTPUsersRoot.Properties.MaxLength = 250
        Me.txtFTPUsersRoot.Size = New System.Drawing.Size(341, 22)
        Me.txtFTPUsersRoot.TabIndex = 3
        '
        'txtFTPServerName
        '
        Me.txtFTPServerName.Location = New System.Drawing.Point(162, 35)
        Me.txtFTPServerName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFTPServerName.Name = "txtFTPServerName"
        Me.txtFTPServerName.Properties.MaxLength = 70
        Me.txtFTPServerName.Size = New System.Drawing.Size(341, 22)
        Me.txtFTPServerName.TabIndex = 0
        Me.txtFTPServerName.ToolTip = "FTP server address"
        '
        'txtFTPServerPassword
        '
        Me.txtFTPServerPassword.EditValue = ""
        Me.txtFTPServerPassword.Location = New System.Drawing.Point(401, 64)
        Me.txtFTPServerPassword.Name = "txtFTPServerPassword"
        Me.txtFTPServerPassword.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFTPServerPassword.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFTPServerPassword.Properties.MaxLength = 10
        Me.txtFTPServerPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtFTPServerPassword.Size = New System.Drawing.Size(102, 22)
        Me.txtFTPServerPassword.TabIndex = 2
        Me.txtFTPServerPassword.ToolTip = "Password to FTP server"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Options.UseTextOptions = True
        Me.LabelControl17.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.Location = New System.Drawing.Point(329, 67)
        Me.LabelControl17.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(65, 16)
        Me.LabelControl17.TabIndex = 22
        Me.LabelControl17.Text = "Password:"
        '
        'txtFTPServerLogin
        '
        Me.txtFTPServerLogin.Location = New System.Drawing.Point(162, 64)
        Me.txtFTPServerLogin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFTPServerLogin.Name = "txtFTPServerLogin"
        Me.txtFTPServerLogin.Properties.MaxLength = 30
        Me.txtFTPServerLogin.Size = New System.Drawing.Size(163, 22)
        Me.txtFTPServerLogin.TabIndex = 1
        Me.txtFTPServerLogin.ToolTip = "Login to FTP server"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Options.UseTextOptions = True
        Me.LabelControl18.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl18.Location = New System.Drawing.Point(40, 67)
        Me.LabelControl18.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl18.TabIndex = 20
        Me.LabelControl18.Text = "Login:"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Options.UseTextOptions = True
        Me.LabelControl16.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.Location = New System.Drawing.Point(40, 38)
        Me.LabelControl16.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl16.TabIndex = 15
        Me.LabelControl16.Text = "FTP server:"
        '
        'gboxLocalServer
        '
        Me.TablePanel3.SetColumn(Me.gboxLocalServer, 0)
        Me.gboxLocalServer.Controls.Add(Me.cbtTestVesselsDBConnection)
        Me.gboxLocalServer.Controls.Add(Me.txtMsSQLVesselsDatabase)
        Me.gboxLocalServer.Controls.Add(Me.LabelControl15)
        Me.gboxLocalServer.Controls.Add(Me.txtMsSQLServerPassword)
        Me.gboxLocalServer.Controls.Add(Me.LabelControl14)
        Me.gboxLocalServer.Controls.Add(Me.txtMsSQLServerLogin)
        Me.gboxLocalServer.Controls.Add(Me.LabelControl13)
        Me.gboxLocalServer.Controls.Add(Me.txtMsSQLServerName)
        Me.gboxLocalServer.Controls.Add(Me.cbtTestServerConnection)
        Me.gboxLocalServer.Controls.Add(Me.LabelControl12)
        Me.gboxLocalServer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxLocalServer.Location = New System.Drawing.Point(3, 3)
        Me.gboxLocalServer.Name = "gboxLocalServer"
        Me.TablePanel3.SetRow(Me.gboxLocalServer, 0)
        Me.gboxLocalServer.Size = New System.Drawing.Size(638, 128)
        Me.gboxLocalServer.TabIndex = 0
        Me.gboxLocalServer.Text = "SQL server (databases)"
        '
        'txtMsSQLVesselsDatabase
        '
        Me.txtMsSQLVesselsDatabase.Location = New System.Drawing.Point(162, 95)
        Me.txtMsSQLVesselsDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMsSQLVesselsDatabase.Name = "txtMsSQLVesselsDatabase"
        Me.txtMsSQLVesselsDatabase.Properties.MaxLength = 250
        Me.txtMsSQLVesselsDatabase.Size = New System.Drawing.Size(341, 22)
        Me.txtMsSQLVesselsDatabase.TabIndex = 3
        Me.txtMsSQLVesselsDatabase.ToolTip = "Vessels database name"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Options.UseTextOptions = True
        Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.Location = New System.Drawing.Point(40, 98)
        Me.LabelControl15.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl15.TabIndex = 20
        Me.LabelControl15.Text = "Vessels database:"
        '
        'txtMsSQLServerPassword
        '
        Me.txtMsSQLServerPassword.EditValue = ""
        Me.txtMsSQLServerPassword.Location = New System.Drawing.Point(401, 64)
        Me.txtMsSQLServerPassword.Name = "txtMsSQLServerPassword"
        Me.txtMsSQLServerPassword.Properties.Appearance.Options.UseTextOptions = True
        Me.txtMsSQLServerPassword.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtMsSQLServerPassword.Properties.MaxLength = 10
        Me.txtMsSQLServerPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtMsSQLServerPassword.Size = New System.Drawing.Size(102, 22)
        Me.txtMsSQLServerPassword.TabIndex = 2
        Me.txtMsSQLServerPassword.ToolTip = "Password to SQL server"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Options.UseTextOptions = True
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(329, 67)
        Me.LabelControl14.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(65, 16)
        Me.LabelControl14.TabIndex = 18
        Me.LabelControl14.Text = "Password:"
        '
        'txtMsSQLServerLogin
        '
        Me.txtMsSQLServerLogin.Location = New System.Drawing.Point(162, 65)
        Me.txtMsSQLServerLogin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMsSQLServerLogin.Name = "txtMsSQLServerLogin"
        Me.txtMsSQLServerLogin.Properties.MaxLength = 30
        Me.txtMsSQLServerLogin.Size = New System.Drawing.Size(163, 22)
        Me.txtMsSQLServerLogin.TabIndex = 1
        Me.txtMsSQLServerLogin.ToolTip = "Login to SQL server"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Options.UseTextOptions = True
        Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.Location = New System.Drawing.Point(40, 68)
        Me.LabelControl13.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl13.TabIndex = 16
        Me.LabelControl13.Text = "Login:"
        '
        'txtMsSQLServerName
        '
        Me.txtMsSQLServerName.Location = New System.Drawing.Point(162, 35)
        Me.txtMsSQLServerName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMsSQLServerName.Name = "txtMsSQLServerName"
        Me.txtMsSQLServerName.Properties.MaxLength = 70
        Me.txtMsSQLServerName.Size = New System.Drawing.Size(341, 22)
        Me.txtMsSQLServerName.TabIndex = 0
        Me.txtMsSQLServerName.ToolTip = "SQL server name with computer name"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Options.UseTextOptions = True
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.Location = New System.Drawing.Point(40, 38)
        Me.LabelControl12.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl12.TabIndex = 14
        Me.LabelControl12.Text = "SQL server:"
        '
        'TabNavigationPage3
        '
        Me.TabNavigationPage3.Caption = "Synchronization"
        Me.TabNavigationPage3.Controls.Add(Me.TablePanel4)
        Me.TabNavigationPage3.Name = "TabNavigationPage3"
        Me.TabNavigationPage3.Size = New System.Drawing.Size(644, 673)
        '
        'TablePanel4
        '
        Me.TablePanel4.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel4.Controls.Add(Me.gboxEnclosures)
        Me.TablePanel4.Controls.Add(Me.gboxNotifications)
        Me.TablePanel4.Controls.Add(Me.gboxSynchronizationElements)
        Me.TablePanel4.Controls.Add(Me.gboxSynchronizationType)
        Me.TablePanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel4.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel4.Name = "TablePanel4"
        Me.TablePanel4.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 170.0004!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 189.2003!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 131.5994!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 95.2!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel4.Size = New System.Drawing.Size(644, 673)
        Me.TablePanel4.TabIndex = 0
        '
        'gboxEnclosures
        '
        Me.TablePanel4.SetColumn(Me.gboxEnclosures, 0)
        Me.gboxEnclosures.Controls.Add(Me.cmbDrawingMaxSize)
        Me.gboxEnclosures.Controls.Add(Me.cmbEnclosureMaxSize)
        Me.gboxEnclosures.Controls.Add(Me.LabelControl29)
        Me.gboxEnclosures.Controls.Add(Me.LabelControl28)
        Me.gboxEnclosures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxEnclosures.Location = New System.Drawing.Point(3, 494)
        Me.gboxEnclosures.Name = "gboxEnclosures"
        Me.TablePanel4.SetRow(Me.gboxEnclosures, 3)
        Me.gboxEnclosures.Size = New System.Drawing.Size(638, 89)
        Me.gboxEnclosures.TabIndex = 3
        Me.gboxEnclosures.Text = "Enclosures"
        '
        'cmbDrawingMaxSize
        '
        Me.cmbDrawingMaxSize.Location = New System.Drawing.Point(242, 61)
        Me.cmbDrawingMaxSize.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDrawingMaxSize.Name = "cmbDrawingMaxSize"
        Me.cmbDrawingMaxSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDrawingMaxSize.Properties.Items.AddRange(New Object() {"150", "256", "512", "1024"})
        Me.cmbDrawingMaxSize.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDrawingMaxSize.Size = New System.Drawing.Size(101, 22)
        Me.cmbDrawingMaxSize.TabIndex = 6
        '
        'cmbEnclosureMaxSize
        '
        Me.cmbEnclosureMaxSize.Location = New System.Drawing.Point(242, 32)
        Me.cmbEnclosureMaxSize.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbEnclosureMaxSize.Name = "cmbEnclosureMaxSize"
        Me.cmbEnclosureMaxSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbEnclosureMaxSize.Properties.Items.AddRange(New Object() {"150", "256", "512", "1024", "2048", "4096", "8192", "12288"})
        Me.cmbEnclosureMaxSize.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbEnclosureMaxSize.Size = New System.Drawing.Size(101, 22)
        Me.cmbEnclosureMaxSize.TabIndex = 5
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Options.UseTextOptions = True
        Me.LabelControl29.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl29.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl29.Location = New System.Drawing.Point(16, 64)
        Me.LabelControl29.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(218, 16)
        Me.LabelControl29.TabIndex = 23
        Me.LabelControl29.Text = "Drawing, picture max size (kB):"
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.Options.UseTextOptions = True
        Me.LabelControl28.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.Location = New System.Drawing.Point(16, 35)
        Me.LabelControl28.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(218, 16)
        Me.LabelControl28.TabIndex = 22
        Me.LabelControl28.Text = "Document enclosure max size (kB):"
        '
        'gboxNotifications
        '
        Me.TablePanel4.SetColumn(Me.gboxNotifications, 0)
        Me.gboxNotifications.Controls.Add(Me.chkNOTTransfers)
        Me.gboxNotifications.Controls.Add(Me.chkNOTJobs)
        Me.gboxNotifications.Controls.Add(Me.chkNOTWO)
        Me.gboxNotifications.Controls.Add(Me.chkNOTRO)
        Me.gboxNotifications.Controls.Add(Me.chkNOTReports)
        Me.gboxNotifications.Controls.Add(Me.chkNOTTasks)
        Me.gboxNotifications.Controls.Add(Me.chkNOTDocuments)
        Me.gboxNotifications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxNotifications.Location = New System.Drawing.Point(3, 362)
        Me.gboxNotifications.Name = "gboxNotifications"
        Me.TablePanel4.SetRow(Me.gboxNotifications, 2)
        Me.gboxNotifications.Size = New System.Drawing.Size(638, 126)
        Me.gboxNotifications.TabIndex = 2
        Me.gboxNotifications.Text = "Events notifications"
        '
        'chkNOTTransfers
        '
        Me.chkNOTTransfers.Location = New System.Drawing.Point(418, 32)
        Me.chkNOTTransfers.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNOTTransfers.Name = "chkNOTTransfers"
        Me.chkNOTTransfers.Properties.Appearance.Options.UseTextOptions = True
        Me.chkNOTTransfers.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkNOTTransfers.Properties.Caption = "Transfers to report"
        Me.chkNOTTransfers.Size = New System.Drawing.Size(182, 24)
        Me.chkNOTTransfers.TabIndex = 6
        '
        'chkNOTJobs
        '
        Me.chkNOTJobs.Location = New System.Drawing.Point(218, 96)
        Me.chkNOTJobs.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNOTJobs.Name = "chkNOTJobs"
        Me.chkNOTJobs.Properties.Appearance.Options.UseTextOptions = True
        Me.chkNOTJobs.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkNOTJobs.Properties.Caption = "Jobs to report"
        Me.chkNOTJobs.Size = New System.Drawing.Size(182, 24)
        Me.chkNOTJobs.TabIndex = 5
        '
        'chkNOTWO
        '
        Me.chkNOTWO.Location = New System.Drawing.Point(218, 64)
        Me.chkNOTWO.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNOTWO.Name = "chkNOTWO"
        Me.chkNOTWO.Properties.Appearance.Options.UseTextOptions = True
        Me.chkNOTWO.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkNOTWO.Properties.Caption = "Work orders"
        Me.chkNOTWO.Size = New System.Drawing.Size(182, 24)
        Me.chkNOTWO.TabIndex = 4
        '
        'chkNOTRO
        '
        Me.chkNOTRO.Location = New System.Drawing.Point(218, 32)
        Me.chkNOTRO.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNOTRO.Name = "chkNOTRO"
        Me.chkNOTRO.Properties.Appearance.Options.UseTextOptions = True
        Me.chkNOTRO.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkNOTRO.Properties.Caption = "Requisition orders"
        Me.chkNOTRO.Size = New System.Drawing.Size(182, 24)
        Me.chkNOTRO.TabIndex = 3
        '
        'chkNOTReports
        '
        Me.chkNOTReports.Location = New System.Drawing.Point(21, 96)
        Me.chkNOTReports.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNOTReports.Name = "chkNOTReports"
        Me.chkNOTReports.Properties.Appearance.Options.UseTextOptions = True
        Me.chkNOTReports.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkNOTReports.Properties.Caption = "Reports to confirm"
        Me.chkNOTReports.Size = New System.Drawing.Size(182, 24)
        Me.chkNOTReports.TabIndex = 2
        '
        'chkNOTTasks
        '
        Me.chkNOTTasks.Location = New System.Drawing.Point(21, 64)
        Me.chkNOTTasks.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNOTTasks.Name = "chkNOTTasks"
        Me.chkNOTTasks.Properties.Appearance.Options.UseTextOptions = True
        Me.chkNOTTasks.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkNOTTasks.Properties.Caption = "Tasks to report"
        Me.chkNOTTasks.Size = New System.Drawing.Size(182, 24)
        Me.chkNOTTasks.TabIndex = 1
        '
        'chkNOTDocuments
        '
        Me.chkNOTDocuments.Location = New System.Drawing.Point(21, 32)
        Me.chkNOTDocuments.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNOTDocuments.Name = "chkNOTDocuments"
        Me.chkNOTDocuments.Properties.Appearance.Options.UseTextOptions = True
        Me.chkNOTDocuments.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkNOTDocuments.Properties.Caption = "Documents"
        Me.chkNOTDocuments.Size = New System.Drawing.Size(182, 24)
        Me.chkNOTDocuments.TabIndex = 0
        '
        'gboxSynchronizationElements
        '
        Me.TablePanel4.SetColumn(Me.gboxSynchronizationElements, 0)
        Me.gboxSynchronizationElements.Controls.Add(Me.chkSYNComponents)
        Me.gboxSynchronizationElements.Controls.Add(Me.chkSYNForum)
        Me.gboxSynchronizationElements.Controls.Add(Me.chkSYNTasks)
        Me.gboxSynchronizationElements.Controls.Add(Me.chkSYNDocuments)
        Me.gboxSynchronizationElements.Controls.Add(Me.chkSYNDailyReports)
        Me.gboxSynchronizationElements.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxSynchronizationElements.Location = New System.Drawing.Point(3, 173)
        Me.gboxSynchronizationElements.Name = "gboxSynchronizationElements"
        Me.TablePanel4.SetRow(Me.gboxSynchronizationElements, 1)
        Me.gboxSynchronizationElements.Size = New System.Drawing.Size(638, 183)
        Me.gboxSynchronizationElements.TabIndex = 1
        Me.gboxSynchronizationElements.Text = "Elements to synchronize"
        '
        'chkSYNComponents
        '
        Me.chkSYNComponents.Location = New System.Drawing.Point(21, 153)
        Me.chkSYNComponents.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSYNComponents.Name = "chkSYNComponents"
        Me.chkSYNComponents.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSYNComponents.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkSYNComponents.Properties.Caption = "Components"
        Me.chkSYNComponents.Size = New System.Drawing.Size(182, 24)
        Me.chkSYNComponents.TabIndex = 4
        '
        'chkSYNForum
        '
        Me.chkSYNForum.Location = New System.Drawing.Point(21, 122)
        Me.chkSYNForum.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSYNForum.Name = "chkSYNForum"
        Me.chkSYNForum.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSYNForum.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkSYNForum.Properties.Caption = "Forum"
        Me.chkSYNForum.Size = New System.Drawing.Size(182, 24)
        Me.chkSYNForum.TabIndex = 3
        '
        'chkSYNTasks
        '
        Me.chkSYNTasks.Location = New System.Drawing.Point(21, 93)
        Me.chkSYNTasks.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSYNTasks.Name = "chkSYNTasks"
        Me.chkSYNTasks.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSYNTasks.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkSYNTasks.Properties.Caption = "Tasks"
        Me.chkSYNTasks.Size = New System.Drawing.Size(182, 24)
        Me.chkSYNTasks.TabIndex = 2
        '
        'chkSYNDocuments
        '
        Me.chkSYNDocuments.Location = New System.Drawing.Point(21, 64)
        Me.chkSYNDocuments.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSYNDocuments.Name = "chkSYNDocuments"
        Me.chkSYNDocuments.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSYNDocuments.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkSYNDocuments.Properties.Caption = "Documents enclosers"
        Me.chkSYNDocuments.Size = New System.Drawing.Size(182, 24)
        Me.chkSYNDocuments.TabIndex = 1
        '
        'chkSYNDailyReports
        '
        Me.chkSYNDailyReports.Location = New System.Drawing.Point(21, 32)
        Me.chkSYNDailyReports.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSYNDailyReports.Name = "chkSYNDailyReports"
        Me.chkSYNDailyReports.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSYNDailyReports.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkSYNDailyReports.Properties.Caption = "Daily reports"
        Me.chkSYNDailyReports.Size = New System.Drawing.Size(182, 24)
        Me.chkSYNDailyReports.TabIndex = 0
        '
        'gboxSynchronizationType
        '
        Me.TablePanel4.SetColumn(Me.gboxSynchronizationType, 0)
        Me.gboxSynchronizationType.Controls.Add(Me.PanelControl2)
        Me.gboxSynchronizationType.Controls.Add(Me.PanelControl1)
        Me.gboxSynchronizationType.Controls.Add(Me.LabelControl33)
        Me.gboxSynchronizationType.Controls.Add(Me.cmbAutosynchronizationMode)
        Me.gboxSynchronizationType.Controls.Add(Me.chkAutosynchronization)
        Me.gboxSynchronizationType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxSynchronizationType.Location = New System.Drawing.Point(3, 3)
        Me.gboxSynchronizationType.Name = "gboxSynchronizationType"
        Me.TablePanel4.SetRow(Me.gboxSynchronizationType, 0)
        Me.gboxSynchronizationType.Size = New System.Drawing.Size(638, 164)
        Me.gboxSynchronizationType.TabIndex = 0
        Me.gboxSynchronizationType.Text = "Synchronization mode"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.spinAutosynchronizationPeriod)
        Me.PanelControl2.Controls.Add(Me.LabelControl35)
        Me.PanelControl2.Controls.Add(Me.txtAutosynchronizationStartTime)
        Me.PanelControl2.Controls.Add(Me.LabelControl34)
        Me.PanelControl2.Location = New System.Drawing.Point(293, 89)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(336, 70)
        Me.PanelControl2.TabIndex = 3
        '
        'spinAutosynchronizationPeriod
        '
        Me.spinAutosynchronizationPeriod.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinAutosynchronizationPeriod.Location = New System.Drawing.Point(265, 33)
        Me.spinAutosynchronizationPeriod.Name = "spinAutosynchronizationPeriod"
        Me.spinAutosynchronizationPeriod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinAutosynchronizationPeriod.Properties.IsFloatValue = False
        Me.spinAutosynchronizationPeriod.Properties.MaskSettings.Set("mask", "N00")
        Me.spinAutosynchronizationPeriod.Properties.MaxValue = New Decimal(New Integer() {24, 0, 0, 0})
        Me.spinAutosynchronizationPeriod.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinAutosynchronizationPeriod.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.spinAutosynchronizationPeriod.Size = New System.Drawing.Size(65, 24)
        Me.spinAutosynchronizationPeriod.TabIndex = 1
        '
        'LabelControl35
        '
        Me.LabelControl35.Appearance.Options.UseTextOptions = True
        Me.LabelControl35.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl35.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl35.Location = New System.Drawing.Point(6, 37)
        Me.LabelControl35.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(252, 16)
        Me.LabelControl35.TabIndex = 24
        Me.LabelControl35.Text = "Periodic autosynchronization hours period:"
        '
        'txtAutosynchronizationStartTime
        '
        Me.txtAutosynchronizationStartTime.EditValue = ""
        Me.txtAutosynchronizationStartTime.Location = New System.Drawing.Point(265, 5)
        Me.txtAutosynchronizationStartTime.Name = "txtAutosynchronizationStartTime"
        Me.txtAutosynchronizationStartTime.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAutosynchronizationStartTime.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAutosynchronizationStartTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtAutosynchronizationStartTime.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtAutosynchronizationStartTime.Properties.MaskSettings.Set("mask", "90:00")
        Me.txtAutosynchronizationStartTime.Size = New System.Drawing.Size(65, 22)
        Me.txtAutosynchronizationStartTime.TabIndex = 0
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.Options.UseTextOptions = True
        Me.LabelControl34.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl34.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl34.Location = New System.Drawing.Point(22, 8)
        Me.LabelControl34.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(236, 16)
        Me.LabelControl34.TabIndex = 23
        Me.LabelControl34.Text = "Periodic autosynchronization start time:"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.txtAutosynchronizationTime)
        Me.PanelControl1.Controls.Add(Me.LabelControl27)
        Me.PanelControl1.Location = New System.Drawing.Point(7, 89)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(280, 70)
        Me.PanelControl1.TabIndex = 2
        '
        'txtAutosynchronizationTime
        '
        Me.txtAutosynchronizationTime.EditValue = ""
        Me.txtAutosynchronizationTime.Location = New System.Drawing.Point(203, 5)
        Me.txtAutosynchronizationTime.Name = "txtAutosynchronizationTime"
        Me.txtAutosynchronizationTime.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAutosynchronizationTime.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAutosynchronizationTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtAutosynchronizationTime.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtAutosynchronizationTime.Properties.MaskSettings.Set("mask", "90:00")
        Me.txtAutosynchronizationTime.Size = New System.Drawing.Size(65, 22)
        Me.txtAutosynchronizationTime.TabIndex = 0
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Options.UseTextOptions = True
        Me.LabelControl27.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl27.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl27.Location = New System.Drawing.Point(7, 8)
        Me.LabelControl27.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(189, 16)
        Me.LabelControl27.TabIndex = 21
        Me.LabelControl27.Text = "Daily autosynchronization time:"
        '
        'LabelControl33
        '
        Me.LabelControl33.Appearance.Options.UseTextOptions = True
        Me.LabelControl33.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl33.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl33.Location = New System.Drawing.Point(29, 66)
        Me.LabelControl33.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(174, 16)
        Me.LabelControl33.TabIndex = 23
        Me.LabelControl33.Text = "Autosynchronization mode:"
        '
        'cmbAutosynchronizationMode
        '
        Me.cmbAutosynchronizationMode.EditValue = ""
        Me.cmbAutosynchronizationMode.Location = New System.Drawing.Point(210, 63)
        Me.cmbAutosynchronizationMode.Name = "cmbAutosynchronizationMode"
        Me.cmbAutosynchronizationMode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAutosynchronizationMode.Properties.Items.AddRange(New Object() {"Daily autosynchronization", "Periodic autosynchronization"})
        Me.cmbAutosynchronizationMode.Size = New System.Drawing.Size(413, 22)
        Me.cmbAutosynchronizationMode.TabIndex = 1
        Me.cmbAutosynchronizationMode.ToolTip = "Autosychronization mode (daily or periodic)"
        Me.cmbAutosynchronizationMode.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'chkAutosynchronization
        '
        Me.chkAutosynchronization.Location = New System.Drawing.Point(29, 32)
        Me.chkAutosynchronization.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAutosynchronization.Name = "chkAutosynchronization"
        Me.chkAutosynchronization.Properties.Appearance.Options.UseTextOptions = True
        Me.chkAutosynchronization.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkAutosynchronization.Properties.Caption = "Autosynchronization"
        Me.chkAutosynchronization.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkAutosynchronization.Size = New System.Drawing.Size(203, 24)
        Me.chkAutosynchronization.TabIndex = 0
        '
        'TabNavigationPage4
        '
        Me.TabNavigationPage4.Caption = "Orders"
        Me.TabNavigationPage4.Controls.Add(Me.TablePanel5)
        Me.TabNavigationPage4.Name = "TabNavigationPage4"
        Me.TabNavigationPage4.Size = New System.Drawing.Size(644, 673)
        '
        'TablePanel5
        '
        Me.TablePanel5.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel5.Controls.Add(Me.gboxOwnerLogo)
        Me.TablePanel5.Controls.Add(Me.gboxOrdersRequisition)
        Me.TablePanel5.Controls.Add(Me.gboxOrdersCommon)
        Me.TablePanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel5.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel5.Name = "TablePanel5"
        Me.TablePanel5.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 69.99984!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 118.7998!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 168.7999!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 290.0001!)})
        Me.TablePanel5.Size = New System.Drawing.Size(644, 673)
        Me.TablePanel5.TabIndex = 0
        '
        'gboxOwnerLogo
        '
        Me.TablePanel5.SetColumn(Me.gboxOwnerLogo, 0)
        Me.gboxOwnerLogo.Controls.Add(Me.PanelControl4)
        Me.gboxOwnerLogo.Controls.Add(Me.PanelControl3)
        Me.gboxOwnerLogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxOwnerLogo.Location = New System.Drawing.Point(3, 192)
        Me.gboxOwnerLogo.Name = "gboxOwnerLogo"
        Me.TablePanel5.SetRow(Me.gboxOwnerLogo, 2)
        Me.gboxOwnerLogo.Size = New System.Drawing.Size(638, 163)
        Me.gboxOwnerLogo.TabIndex = 2
        Me.gboxOwnerLogo.Text = "Owner data"
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.cbtClearOwnerLogo)
        Me.PanelControl4.Controls.Add(Me.LabelControl38)
        Me.PanelControl4.Controls.Add(Me.picOwnerLogo)
        Me.PanelControl4.Controls.Add(Me.cbtLoadOwnerLogo)
        Me.PanelControl4.Location = New System.Drawing.Point(7, 77)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(625, 80)
        Me.PanelControl4.TabIndex = 26
        '
        'cbtClearOwnerLogo
        '
        Me.cbtClearOwnerLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtClearOwnerLogo.ImageOptions.SvgImage = CType(resources.GetObject("cbtClearOwnerLogo.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtClearOwnerLogo.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtClearOwnerLogo.Location = New System.Drawing.Point(425, 42)
        Me.cbtClearOwnerLogo.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClearOwnerLogo.Name = "cbtClearOwnerLogo"
        Me.cbtClearOwnerLogo.Size = New System.Drawing.Size(189, 28)
        Me.cbtClearOwnerLogo.TabIndex = 25
        Me.cbtClearOwnerLogo.Text = "Clear logo"
        '
        'LabelControl38
        '
        Me.LabelControl38.Appearance.Options.UseTextOptions = True
        Me.LabelControl38.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl38.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl38.Location = New System.Drawing.Point(0, 6)
        Me.LabelControl38.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(172, 64)
        Me.LabelControl38.TabIndex = 24
        Me.LabelControl38.Text = "Accepted file formats: jpg, png, gif, bmp" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Recommended logo width: 200 pix"
        '
        'picOwnerLogo
        '
        Me.picOwnerLogo.Location = New System.Drawing.Point(179, 6)
        Me.picOwnerLogo.Name = "picOwnerLogo"
        Me.picOwnerLogo.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.picOwnerLogo.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.picOwnerLogo.Size = New System.Drawing.Size(239, 64)
        Me.picOwnerLogo.TabIndex = 6
        '
        'cbtLoadOwnerLogo
        '
        Me.cbtLoadOwnerLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtLoadOwnerLogo.ImageOptions.SvgImage = CType(resources.GetObject("cbtLoadOwnerLogo.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtLoadOwnerLogo.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtLoadOwnerLogo.Location = New System.Drawing.Point(425, 6)
        Me.cbtLoadOwnerLogo.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLoadOwnerLogo.Name = "cbtLoadOwnerLogo"
        Me.cbtLoadOwnerLogo.Size = New System.Drawing.Size(189, 28)
        Me.cbtLoadOwnerLogo.TabIndex = 5
        Me.cbtLoadOwnerLogo.Text = "Load logo from file"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.txtOwnerName)
        Me.PanelControl3.Controls.Add(Me.LabelControl39)
        Me.PanelControl3.Location = New System.Drawing.Point(7, 31)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(625, 40)
        Me.PanelControl3.TabIndex = 25
        '
        'txtOwnerName
        '
        Me.txtOwnerName.Location = New System.Drawing.Point(179, 6)
        Me.txtOwnerName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOwnerName.Name = "txtOwnerName"
        Me.txtOwnerName.Properties.MaxLength = 250
        Me.txtOwnerName.Size = New System.Drawing.Size(435, 22)
        Me.txtOwnerName.TabIndex = 25
        '
        'LabelControl39
        '
        Me.LabelControl39.Appearance.Options.UseTextOptions = True
        Me.LabelControl39.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl39.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl39.Location = New System.Drawing.Point(6, 9)
        Me.LabelControl39.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(165, 16)
        Me.LabelControl39.TabIndex = 24
        Me.LabelControl39.Text = "Owner name:"
        '
        'gboxOrdersRequisition
        '
        Me.TablePanel5.SetColumn(Me.gboxOrdersRequisition, 0)
        Me.gboxOrdersRequisition.Controls.Add(Me.txtDefaultDeliveryNote)
        Me.gboxOrdersRequisition.Controls.Add(Me.LabelControl32)
        Me.gboxOrdersRequisition.Controls.Add(Me.txtDefaultDeliveryConditions)
        Me.gboxOrdersRequisition.Controls.Add(Me.LabelControl31)
        Me.gboxOrdersRequisition.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxOrdersRequisition.Location = New System.Drawing.Point(3, 73)
        Me.gboxOrdersRequisition.Name = "gboxOrdersRequisition"
        Me.TablePanel5.SetRow(Me.gboxOrdersRequisition, 1)
        Me.gboxOrdersRequisition.Size = New System.Drawing.Size(638, 113)
        Me.gboxOrdersRequisition.TabIndex = 1
        Me.gboxOrdersRequisition.Text = "Requisition orders"
        '
        'txtDefaultDeliveryNote
        '
        Me.txtDefaultDeliveryNote.Location = New System.Drawing.Point(187, 71)
        Me.txtDefaultDeliveryNote.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDefaultDeliveryNote.Name = "txtDefaultDeliveryNote"
        Me.txtDefaultDeliveryNote.Properties.MaxLength = 255
        Me.txtDefaultDeliveryNote.Size = New System.Drawing.Size(435, 22)
        Me.txtDefaultDeliveryNote.TabIndex = 1
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Options.UseTextOptions = True
        Me.LabelControl32.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl32.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl32.Location = New System.Drawing.Point(77, 74)
        Me.LabelControl32.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(102, 16)
        Me.LabelControl32.TabIndex = 25
        Me.LabelControl32.Text = "Delivery note:"
        '
        'txtDefaultDeliveryConditions
        '
        Me.txtDefaultDeliveryConditions.Location = New System.Drawing.Point(187, 41)
        Me.txtDefaultDeliveryConditions.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDefaultDeliveryConditions.Name = "txtDefaultDeliveryConditions"
        Me.txtDefaultDeliveryConditions.Properties.MaxLength = 255
        Me.txtDefaultDeliveryConditions.Size = New System.Drawing.Size(435, 22)
        Me.txtDefaultDeliveryConditions.TabIndex = 0
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.Options.UseTextOptions = True
        Me.LabelControl31.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl31.Location = New System.Drawing.Point(7, 44)
        Me.LabelControl31.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(172, 16)
        Me.LabelControl31.TabIndex = 23
        Me.LabelControl31.Text = "Default delivery conditions:"
        '
        'gboxOrdersCommon
        '
        Me.TablePanel5.SetColumn(Me.gboxOrdersCommon, 0)
        Me.gboxOrdersCommon.Controls.Add(Me.cmbDefaultCurrency)
        Me.gboxOrdersCommon.Controls.Add(Me.LabelControl30)
        Me.gboxOrdersCommon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxOrdersCommon.Location = New System.Drawing.Point(3, 3)
        Me.gboxOrdersCommon.Name = "gboxOrdersCommon"
        Me.TablePanel5.SetRow(Me.gboxOrdersCommon, 0)
        Me.gboxOrdersCommon.Size = New System.Drawing.Size(638, 64)
        Me.gboxOrdersCommon.TabIndex = 0
        Me.gboxOrdersCommon.Text = "Common"
        '
        'cmbDefaultCurrency
        '
        Me.cmbDefaultCurrency.Location = New System.Drawing.Point(187, 36)
        Me.cmbDefaultCurrency.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDefaultCurrency.Name = "cmbDefaultCurrency"
        Me.cmbDefaultCurrency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDefaultCurrency.Properties.Items.AddRange(New Object() {"USD", "PLN", "EUR", "GBP", "SEK", "DKK", "NOK", "CHF"})
        Me.cmbDefaultCurrency.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDefaultCurrency.Size = New System.Drawing.Size(78, 22)
        Me.cmbDefaultCurrency.TabIndex = 0
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Options.UseTextOptions = True
        Me.LabelControl30.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl30.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl30.Location = New System.Drawing.Point(62, 39)
        Me.LabelControl30.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(117, 16)
        Me.LabelControl30.TabIndex = 22
        Me.LabelControl30.Text = "Default currency:"
        '
        'TabNavigationPage5
        '
        Me.TabNavigationPage5.Caption = "Service"
        Me.TabNavigationPage5.Controls.Add(Me.TablePanel6)
        Me.TabNavigationPage5.Name = "TabNavigationPage5"
        Me.TabNavigationPage5.Size = New System.Drawing.Size(644, 673)
        '
        'TablePanel6
        '
        Me.TablePanel6.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel6.Controls.Add(Me.gboxConversionEnforce)
        Me.TablePanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel6.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel6.Name = "TablePanel6"
        Me.TablePanel6.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 218.0004!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel6.Size = New System.Drawing.Size(644, 673)
        Me.TablePanel6.TabIndex = 0
        '
        'gboxConversionEnforce
        '
        Me.TablePanel6.SetColumn(Me.gboxConversionEnforce, 0)
        Me.gboxConversionEnforce.Controls.Add(Me.cbtConvertFrom20To25)
        Me.gboxConversionEnforce.Controls.Add(Me.cbtConvertFrom25To27)
        Me.gboxConversionEnforce.Controls.Add(Me.cbtConvertFrom27To28)
        Me.gboxConversionEnforce.Controls.Add(Me.cbtConvertFrom28To29)
        Me.gboxConversionEnforce.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxConversionEnforce.Location = New System.Drawing.Point(3, 3)
        Me.gboxConversionEnforce.Name = "gboxConversionEnforce"
        Me.TablePanel6.SetRow(Me.gboxConversionEnforce, 0)
        Me.gboxConversionEnforce.Size = New System.Drawing.Size(638, 212)
        Me.gboxConversionEnforce.TabIndex = 0
        Me.gboxConversionEnforce.Text = "Database conversion enforcement"
        '
        'TabNavigationPage6
        '
        Me.TabNavigationPage6.Caption = "CII"
        Me.TabNavigationPage6.Controls.Add(Me.TablePanel7)
        Me.TabNavigationPage6.Name = "TabNavigationPage6"
        Me.TabNavigationPage6.Size = New System.Drawing.Size(644, 673)
        '
        'TablePanel7
        '
        Me.TablePanel7.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 5.0!)})
        Me.TablePanel7.Controls.Add(Me.gboxCII)
        Me.TablePanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel7.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel7.Name = "TablePanel7"
        Me.TablePanel7.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 97.20007!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel7.Size = New System.Drawing.Size(644, 673)
        Me.TablePanel7.TabIndex = 1
        '
        'gboxCII
        '
        Me.TablePanel7.SetColumn(Me.gboxCII, 0)
        Me.gboxCII.Controls.Add(Me.chkCIIApplyIceClassCFactor)
        Me.gboxCII.Controls.Add(Me.chkCIIExclureOffHire)
        Me.gboxCII.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxCII.Location = New System.Drawing.Point(3, 3)
        Me.gboxCII.Name = "gboxCII"
        Me.TablePanel7.SetRow(Me.gboxCII, 0)
        Me.gboxCII.Size = New System.Drawing.Size(638, 91)
        Me.gboxCII.TabIndex = 0
        Me.gboxCII.Text = "CII (Carbon Intensity Indicator)"
        '
        'chkCIIApplyIceClassCFactor
        '
        Me.chkCIIApplyIceClassCFactor.Location = New System.Drawing.Point(21, 62)
        Me.chkCIIApplyIceClassCFactor.Name = "chkCIIApplyIceClassCFactor"
        Me.chkCIIApplyIceClassCFactor.Properties.Caption = "Apply ice class correction factor"
        Me.chkCIIApplyIceClassCFactor.Size = New System.Drawing.Size(311, 24)
        Me.chkCIIApplyIceClassCFactor.TabIndex = 1
        '
        'chkCIIExclureOffHire
        '
        Me.chkCIIExclureOffHire.Location = New System.Drawing.Point(21, 32)
        Me.chkCIIExclureOffHire.Name = "chkCIIExclureOffHire"
        Me.chkCIIExclureOffHire.Properties.Caption = "Exclude off-hire periods from calculation"
        Me.chkCIIExclureOffHire.Size = New System.Drawing.Size(311, 24)
        Me.chkCIIExclureOffHire.TabIndex = 0
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 780)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(650, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgLoadLogoFile
        '
        Me.dlgLoadLogoFile.DefaultExt = "jpg"
        Me.dlgLoadLogoFile.FileName = "Load logo file"
        Me.dlgLoadLogoFile.Filter = "JPG logo file (*.jpg*)|*.jpg|PNG logo file (*.png*)|*.png|GIF logo file (*.gif*)|*." &
    "gif|BMP logo file (*.bmp*)|*.bmp"
        Me.dlgLoadLogoFile.RestoreDirectory = True
        '
        'chkDisplayInactiveJobs
        '
        Me.chkDisplayInactiveJobs.EditValue = True
        Me.chkDisplayInactiveJobs.Location = New System.Drawing.Point(18, 96)
        Me.chkDisplayInactiveJobs.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDisplayInactiveJobs.Name = "chkDisplayInactiveJobs"
        Me.chkDisplayInactiveJobs.Properties.Appearance.Options.UseTextOptions = True
        Me.chkDisplayInactiveJobs.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkDisplayInactiveJobs.Properties.Caption = "Display inactive jobs"
        Me.chkDisplayInactiveJobs.Size = New System.Drawing.Size(224, 24)
        Me.chkDisplayInactiveJobs.TabIndex = 2
        '
        'dlgOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cbtCancel
        Me.ClientSize = New System.Drawing.Size(650, 830)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.tabOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOptions.ResumeLayout(False)
        Me.TabNavigationPage1.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.gboxDirectories, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDirectories.ResumeLayout(False)
        CType(Me.txtHelpOnLine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHelpDirectory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxHelpOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxHelpOptions.ResumeLayout(False)
        CType(Me.cmbHelpViewer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHelpLanguage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHelpFilesLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDailyReportEditRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDailyReportEditRange.ResumeLayout(False)
        CType(Me.cmbDailyReportEditRange.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDocumentExpiryRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDocumentExpiryRange.ResumeLayout(False)
        CType(Me.cmbExpiryRangeTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbExpiryRangeFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.gboxViewOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxViewOptions.ResumeLayout(False)
        CType(Me.chkViewPeriodColumn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkViewLastReportColumn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSaveFramesPositions.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDisplay.ResumeLayout(False)
        CType(Me.chkDisplayDeletedTA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDisplayDeletedDR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxUpdatesProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxUpdatesProgram.ResumeLayout(False)
        CType(Me.chkCheckForUpdates.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxSystemVersion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSystemVersion.ResumeLayout(False)
        CType(Me.txtVesselsDBVersionNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSystemLanguage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDongleNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSystemVersion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabNavigationPage2.ResumeLayout(False)
        CType(Me.TablePanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel3.ResumeLayout(False)
        CType(Me.gboxTests, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxTests.ResumeLayout(False)
        CType(Me.StackPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel6.ResumeLayout(False)
        Me.StackPanel6.PerformLayout()
        CType(Me.StackPanel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel7.ResumeLayout(False)
        CType(Me.chkTestMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxConfigurationManagement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxConfigurationManagement.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        Me.StackPanel2.PerformLayout()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel3.ResumeLayout(False)
        CType(Me.StackPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel4.ResumeLayout(False)
        CType(Me.StackPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel5.ResumeLayout(False)
        CType(Me.gboxMySQLServer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxMySQLServer.ResumeLayout(False)
        CType(Me.txtMySQLDatabase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMySQLPort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMySQLTimeout.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMySQLServerPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMySQLServerLogin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMySQLServerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxUpdatesServer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxUpdatesServer.ResumeLayout(False)
        CType(Me.txtFTPUpgradeRoot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPUsersRoot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPServerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPServerPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPServerLogin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxLocalServer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxLocalServer.ResumeLayout(False)
        CType(Me.txtMsSQLVesselsDatabase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMsSQLServerPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMsSQLServerLogin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMsSQLServerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabNavigationPage3.ResumeLayout(False)
        CType(Me.TablePanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel4.ResumeLayout(False)
        CType(Me.gboxEnclosures, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxEnclosures.ResumeLayout(False)
        CType(Me.cmbDrawingMaxSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEnclosureMaxSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxNotifications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxNotifications.ResumeLayout(False)
        CType(Me.chkNOTTransfers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNOTJobs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNOTWO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNOTRO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNOTReports.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNOTTasks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNOTDocuments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxSynchronizationElements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSynchronizationElements.ResumeLayout(False)
        CType(Me.chkSYNComponents.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSYNForum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSYNTasks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSYNDocuments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSYNDailyReports.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxSynchronizationType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSynchronizationType.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.spinAutosynchronizationPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAutosynchronizationStartTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.txtAutosynchronizationTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAutosynchronizationMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAutosynchronization.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabNavigationPage4.ResumeLayout(False)
        CType(Me.TablePanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel5.ResumeLayout(False)
        CType(Me.gboxOwnerLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOwnerLogo.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.picOwnerLogo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.txtOwnerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxOrdersRequisition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOrdersRequisition.ResumeLayout(False)
        CType(Me.txtDefaultDeliveryNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefaultDeliveryConditions.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxOrdersCommon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOrdersCommon.ResumeLayout(False)
        CType(Me.cmbDefaultCurrency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabNavigationPage5.ResumeLayout(False)
        CType(Me.TablePanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel6.ResumeLayout(False)
        CType(Me.gboxConversionEnforce, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxConversionEnforce.ResumeLayout(False)
        Me.TabNavigationPage6.ResumeLayout(False)
        CType(Me.TablePanel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel7.ResumeLayout(False)
        CType(Me.gboxCII, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxCII.ResumeLayout(False)
        CType(Me.chkCIIApplyIceClassCFactor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCIIExclureOffHire.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDisplayInactiveJobs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
