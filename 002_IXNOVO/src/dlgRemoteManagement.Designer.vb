Partial Class dlgRemoteManagement
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgRemoteManagement))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.cmbRemoteCommand = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbgridVessels = New DevExpress.XtraEditors.LookUpEdit()
        Me.ClsVesselListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gboxDetails = New DevExpress.XtraEditors.GroupControl()
        Me.richtxtCommandDescription = New DevExpress.XtraRichEdit.RichEditControl()
        Me.tabCommandDetails = New DevExpress.XtraTab.XtraTabControl()
        Me.tab1 = New DevExpress.XtraTab.XtraTabPage()
        Me.chkSynchronizeArchiveExportData = New DevExpress.XtraEditors.CheckEdit()
        Me.chklstArchiveFiles = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.tab2 = New DevExpress.XtraTab.XtraTabPage()
        Me.chkClearExportData = New DevExpress.XtraEditors.CheckEdit()
        Me.tab3 = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.spinExportCounter = New DevExpress.XtraEditors.SpinEdit()
        Me.tab4 = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.spinImportCounter = New DevExpress.XtraEditors.SpinEdit()
        Me.tab5 = New DevExpress.XtraTab.XtraTabPage()
        Me.chkExportDatabase = New DevExpress.XtraEditors.CheckEdit()
        Me.tab6 = New DevExpress.XtraTab.XtraTabPage()
        Me.chkBackupDatabase = New DevExpress.XtraEditors.CheckEdit()
        Me.tab7 = New DevExpress.XtraTab.XtraTabPage()
        Me.chkEnforceConversionto52 = New DevExpress.XtraEditors.CheckEdit()
        Me.tab8 = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbDailyReport = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.tab9 = New DevExpress.XtraTab.XtraTabPage()
        Me.chkConfigureSystemCommon = New DevExpress.XtraEditors.CheckEdit()
        Me.cbtOptionsSystemCommon = New DevExpress.XtraEditors.SimpleButton()
        Me.tab10 = New DevExpress.XtraTab.XtraTabPage()
        Me.chkConfigureSystemServers = New DevExpress.XtraEditors.CheckEdit()
        Me.cbtOptionsSystemServers = New DevExpress.XtraEditors.SimpleButton()
        Me.tab11 = New DevExpress.XtraTab.XtraTabPage()
        Me.chkConfigureSystemSynchronization = New DevExpress.XtraEditors.CheckEdit()
        Me.cbtOptionsSystemSynchronization = New DevExpress.XtraEditors.SimpleButton()
        Me.tab12 = New DevExpress.XtraTab.XtraTabPage()
        Me.chkConfigureVesselEngines = New DevExpress.XtraEditors.CheckEdit()
        Me.cbtOptionsVesselEngines = New DevExpress.XtraEditors.SimpleButton()
        Me.tab13 = New DevExpress.XtraTab.XtraTabPage()
        Me.chkConfigureVesselMiscellaneous = New DevExpress.XtraEditors.CheckEdit()
        Me.cbtOptionsVesselMiscellaneous = New DevExpress.XtraEditors.SimpleButton()
        Me.tab14 = New DevExpress.XtraTab.XtraTabPage()
        Me.chkUpdateConfigurationOnAllStation = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSynchronizationAllUsers = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCommonAllUsers = New DevExpress.XtraEditors.CheckEdit()
        Me.chkServersAllUsers = New DevExpress.XtraEditors.CheckEdit()
        Me.cbtUpdateConfigurationOnAllStations = New DevExpress.XtraEditors.SimpleButton()
        Me.tab15 = New DevExpress.XtraTab.XtraTabPage()
        Me.cbtUpdateHelp = New DevExpress.XtraEditors.ButtonEdit()
        Me.cbtLoadRemoteCommand = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSaveRemoteCommand = New DevExpress.XtraEditors.SimpleButton()
        Me.dlgLoadRemoteCommand = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSaveRemoteCommand = New System.Windows.Forms.SaveFileDialog()
        Me.dlgLoadHelpFile = New System.Windows.Forms.OpenFileDialog()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.cmbRemoteCommand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridVessels.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsVesselListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDetails.SuspendLayout()
        CType(Me.tabCommandDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCommandDetails.SuspendLayout()
        Me.tab1.SuspendLayout()
        CType(Me.chkSynchronizeArchiveExportData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chklstArchiveFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab2.SuspendLayout()
        CType(Me.chkClearExportData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab3.SuspendLayout()
        CType(Me.spinExportCounter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab4.SuspendLayout()
        CType(Me.spinImportCounter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab5.SuspendLayout()
        CType(Me.chkExportDatabase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab6.SuspendLayout()
        CType(Me.chkBackupDatabase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab7.SuspendLayout()
        CType(Me.chkEnforceConversionto52.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab8.SuspendLayout()
        CType(Me.cmbDailyReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab9.SuspendLayout()
        CType(Me.chkConfigureSystemCommon.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab10.SuspendLayout()
        CType(Me.chkConfigureSystemServers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab11.SuspendLayout()
        CType(Me.chkConfigureSystemSynchronization.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab12.SuspendLayout()
        CType(Me.chkConfigureVesselEngines.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab13.SuspendLayout()
        CType(Me.chkConfigureVesselMiscellaneous.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab14.SuspendLayout()
        CType(Me.chkUpdateConfigurationOnAllStation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSynchronizationAllUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCommonAllUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkServersAllUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab15.SuspendLayout()
        CType(Me.cbtUpdateHelp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.tabpanBase.SetColumn(Me.panHeader, 0)
        Me.panHeader.ColumnCount = 3
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.panHeader.Controls.Add(Me.panCaptions, 1, 0)
        Me.panHeader.Controls.Add(Me.picHeader, 0, 0)
        Me.panHeader.Controls.Add(Me.btnHelp, 2, 0)
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHeader.Location = New System.Drawing.Point(3, 2)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.tabpanBase.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(726, 56)
        Me.panHeader.TabIndex = 1
        '
        'panCaptions
        '
        Me.panCaptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panCaptions.ColumnCount = 1
        Me.panCaptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Controls.Add(Me.lblSubheader, 0, 1)
        Me.panCaptions.Controls.Add(Me.lblHeader, 0, 0)
        Me.panCaptions.Location = New System.Drawing.Point(50, 0)
        Me.panCaptions.Margin = New System.Windows.Forms.Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(640, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(634, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Select vessel and command to execute"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(632, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Define new remote command for selected vessel"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.RemoteManagement_32
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(4, 4)
        Me.picHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(39, 42)
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Image = My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(694, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(632, 7)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Close"
        '
        'gboxGeneral
        '
        Me.TablePanel1.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.cmbRemoteCommand)
        Me.gboxGeneral.Controls.Add(Me.cmbgridVessels)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.TablePanel1.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(724, 76)
        Me.gboxGeneral.TabIndex = 7
        Me.gboxGeneral.Text = "Vessel, command"
        '
        'cmbRemoteCommand
        '
        Me.cmbRemoteCommand.EditValue = ""
        Me.cmbRemoteCommand.Location = New System.Drawing.Point(223, 30)
        Me.cmbRemoteCommand.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbRemoteCommand.Name = "cmbRemoteCommand"
        Me.cmbRemoteCommand.Properties.AdvancedModeOptions.Label = "Remote command"
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmbRemoteCommand.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Cancel remote command selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbRemoteCommand.Properties.DropDownRows = 20
        Me.cmbRemoteCommand.Properties.ImmediatePopup = True
        Me.cmbRemoteCommand.Properties.Items.AddRange(New Object() {"Synchronize archive export data", "Clear export data", "Change export counter to value", "Change import counter to value", "Export complete database", "Backup database", "Enforce database conversion to 5.2", "Convert Daily Report", "Configure system - common", "Configure system - servers", "Configure system - synchronization", "Configure vessel - engine", "Configure vessel - miscellaneous", "Update configuration on all stations", "Update help"})
        Me.cmbRemoteCommand.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRemoteCommand.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbRemoteCommand.Size = New System.Drawing.Size(496, 40)
        Me.cmbRemoteCommand.TabIndex = 2
        '
        'cmbgridVessels
        '
        Me.cmbgridVessels.Location = New System.Drawing.Point(6, 30)
        Me.cmbgridVessels.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbgridVessels.Name = "cmbgridVessels"
        Me.cmbgridVessels.Properties.AdvancedModeOptions.Label = "Vessel"
        Me.cmbgridVessels.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbgridVessels.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions2.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmbgridVessels.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Cancel vessel selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbgridVessels.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselNo", "Vessel No", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselName", "Vessel Name", 70, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselPrefix", "Vessel Prefix", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselIMONo", "Vessel IMONo", 76, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselFlag", "Vessel Flag", 63, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselOwner", "Vessel Owner", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATExemptionNo", "VAT Exemption No", 98, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ValidVessel", "Valid Vessel", 65, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselsConnectionString", "Vessels Connection String", 133, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DatabaseConnectionString", "Database Connection String", 144, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DBSystem", "DB System", 61, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("FTPServer", "FTP Server", 63, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselDatabase", "Vessel Database", 89, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselMailAddress", "Vessel Mail Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VoyagerMailAddress", "Voyager Mail Address", 113, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VoyagerMailLogin", "Voyager Mail Login", 99, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VoyagerMailPassword", "Voyager Mail Password", 120, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VoyagerPOP3Server", "Voyager POP3Server", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VoyagerSMTPServer", "Voyager SMTP Server", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("SynchronizationType", "Synchronization Type", 113, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ValidityEditDate", "Validity Edit Date", 91, DevExpress.Utils.FormatType.DateTime, "yyyy-MM-dd", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MinEditDate", "Min Edit Date", 73, DevExpress.Utils.FormatType.DateTime, "yyyy-MM-dd", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbgridVessels.Properties.DataSource = Me.ClsVesselListBindingSource
        Me.cmbgridVessels.Properties.DisplayMember = "VesselName"
        Me.cmbgridVessels.Properties.DropDownRows = 8
        Me.cmbgridVessels.Properties.ImmediatePopup = True
        Me.cmbgridVessels.Properties.MaxLength = 255
        Me.cmbgridVessels.Properties.NullText = ""
        Me.cmbgridVessels.Properties.PopupSizeable = False
        Me.cmbgridVessels.Properties.ShowFooter = False
        Me.cmbgridVessels.Properties.ShowLines = False
        Me.cmbgridVessels.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbgridVessels.Properties.ValueMember = "ItemStamp"
        Me.cmbgridVessels.Size = New System.Drawing.Size(214, 40)
        Me.cmbgridVessels.TabIndex = 1
        Me.cmbgridVessels.ToolTip = "Vessel selected to define new remote command"
        Me.cmbgridVessels.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'ClsVesselListBindingSource
        '
        Me.ClsVesselListBindingSource.DataSource = GetType(IXNOVO.clsVesselList)
        '
        'gboxDetails
        '
        Me.TablePanel1.SetColumn(Me.gboxDetails, 0)
        Me.gboxDetails.Controls.Add(Me.richtxtCommandDescription)
        Me.gboxDetails.Controls.Add(Me.tabCommandDetails)
        Me.gboxDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDetails.Location = New System.Drawing.Point(4, 88)
        Me.gboxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDetails.Name = "gboxDetails"
        Me.TablePanel1.SetRow(Me.gboxDetails, 1)
        Me.gboxDetails.Size = New System.Drawing.Size(724, 424)
        Me.gboxDetails.TabIndex = 8
        Me.gboxDetails.Text = "Command details"
        '
        'richtxtCommandDescription
        '
        Me.richtxtCommandDescription.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.richtxtCommandDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.richtxtCommandDescription.Appearance.Text.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richtxtCommandDescription.Appearance.Text.Options.UseFont = True
        Me.richtxtCommandDescription.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.richtxtCommandDescription.Location = New System.Drawing.Point(6, 33)
        Me.richtxtCommandDescription.Margin = New System.Windows.Forms.Padding(4)
        Me.richtxtCommandDescription.Name = "richtxtCommandDescription"
        Me.richtxtCommandDescription.Options.DocumentCapabilities.InlinePictures = DevExpress.XtraRichEdit.DocumentCapability.Disabled
        Me.richtxtCommandDescription.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.richtxtCommandDescription.ReadOnly = True
        Me.richtxtCommandDescription.ShowCaretInReadOnly = False
        Me.richtxtCommandDescription.Size = New System.Drawing.Size(707, 101)
        Me.richtxtCommandDescription.TabIndex = 10
        Me.richtxtCommandDescription.Unit = DevExpress.Office.DocumentUnit.Centimeter
        Me.richtxtCommandDescription.Views.DraftView.Padding = New DevExpress.Portable.PortablePadding(2, 4, 2, 0)
        Me.richtxtCommandDescription.Views.SimpleView.Padding = New DevExpress.Portable.PortablePadding(2, 4, 2, 0)
        '
        'tabCommandDetails
        '
        Me.tabCommandDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabCommandDetails.Location = New System.Drawing.Point(6, 142)
        Me.tabCommandDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.tabCommandDetails.Name = "tabCommandDetails"
        Me.tabCommandDetails.SelectedTabPage = Me.tab1
        Me.tabCommandDetails.Size = New System.Drawing.Size(713, 278)
        Me.tabCommandDetails.TabIndex = 0
        Me.tabCommandDetails.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tab1, Me.tab2, Me.tab3, Me.tab4, Me.tab5, Me.tab6, Me.tab7, Me.tab8, Me.tab9, Me.tab10, Me.tab11, Me.tab12, Me.tab13, Me.tab14, Me.tab15})
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.chkSynchronizeArchiveExportData)
        Me.tab1.Controls.Add(Me.chklstArchiveFiles)
        Me.tab1.Margin = New System.Windows.Forms.Padding(4)
        Me.tab1.Name = "tab1"
        Me.tab1.Size = New System.Drawing.Size(711, 248)
        Me.tab1.Text = "Synchronize archive export data"
        '
        'chkSynchronizeArchiveExportData
        '
        Me.chkSynchronizeArchiveExportData.Location = New System.Drawing.Point(354, 16)
        Me.chkSynchronizeArchiveExportData.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSynchronizeArchiveExportData.Name = "chkSynchronizeArchiveExportData"
        Me.chkSynchronizeArchiveExportData.Properties.Caption = "Synchronize archive export data"
        Me.chkSynchronizeArchiveExportData.Properties.ReadOnly = True
        Me.chkSynchronizeArchiveExportData.Size = New System.Drawing.Size(225, 24)
        Me.chkSynchronizeArchiveExportData.TabIndex = 2
        '
        'chklstArchiveFiles
        '
        Me.chklstArchiveFiles.Location = New System.Drawing.Point(7, 4)
        Me.chklstArchiveFiles.Margin = New System.Windows.Forms.Padding(4)
        Me.chklstArchiveFiles.Name = "chklstArchiveFiles"
        Me.chklstArchiveFiles.Size = New System.Drawing.Size(329, 240)
        Me.chklstArchiveFiles.TabIndex = 1
        '
        'tab2
        '
        Me.tab2.Controls.Add(Me.chkClearExportData)
        Me.tab2.Margin = New System.Windows.Forms.Padding(4)
        Me.tab2.Name = "tab2"
        Me.tab2.Size = New System.Drawing.Size(711, 248)
        Me.tab2.Text = "Clear export data"
        '
        'chkClearExportData
        '
        Me.chkClearExportData.Location = New System.Drawing.Point(24, 16)
        Me.chkClearExportData.Margin = New System.Windows.Forms.Padding(4)
        Me.chkClearExportData.Name = "chkClearExportData"
        Me.chkClearExportData.Properties.Caption = "Clear export data"
        Me.chkClearExportData.Size = New System.Drawing.Size(144, 24)
        Me.chkClearExportData.TabIndex = 0
        '
        'tab3
        '
        Me.tab3.Controls.Add(Me.LabelControl3)
        Me.tab3.Controls.Add(Me.spinExportCounter)
        Me.tab3.Margin = New System.Windows.Forms.Padding(4)
        Me.tab3.Name = "tab3"
        Me.tab3.Size = New System.Drawing.Size(711, 248)
        Me.tab3.Text = "Change export counter to value"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(4, 24)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(134, 16)
        Me.LabelControl3.TabIndex = 38
        Me.LabelControl3.Text = "New export counter:"
        '
        'spinExportCounter
        '
        Me.spinExportCounter.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinExportCounter.Location = New System.Drawing.Point(143, 20)
        Me.spinExportCounter.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinExportCounter.Name = "spinExportCounter"
        Me.spinExportCounter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinExportCounter.Properties.IsFloatValue = False
        Me.spinExportCounter.Properties.Mask.EditMask = "N00"
        Me.spinExportCounter.Properties.MaxLength = 5
        Me.spinExportCounter.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.spinExportCounter.Size = New System.Drawing.Size(78, 24)
        Me.spinExportCounter.TabIndex = 36
        '
        'tab4
        '
        Me.tab4.Controls.Add(Me.LabelControl4)
        Me.tab4.Controls.Add(Me.spinImportCounter)
        Me.tab4.Margin = New System.Windows.Forms.Padding(4)
        Me.tab4.Name = "tab4"
        Me.tab4.Size = New System.Drawing.Size(711, 248)
        Me.tab4.Text = "Change import counter to value"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(3, 24)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(134, 16)
        Me.LabelControl4.TabIndex = 40
        Me.LabelControl4.Text = "New import counter:"
        '
        'spinImportCounter
        '
        Me.spinImportCounter.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinImportCounter.Location = New System.Drawing.Point(143, 20)
        Me.spinImportCounter.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinImportCounter.Name = "spinImportCounter"
        Me.spinImportCounter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinImportCounter.Properties.IsFloatValue = False
        Me.spinImportCounter.Properties.Mask.EditMask = "N00"
        Me.spinImportCounter.Properties.MaxLength = 5
        Me.spinImportCounter.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.spinImportCounter.Size = New System.Drawing.Size(78, 24)
        Me.spinImportCounter.TabIndex = 38
        '
        'tab5
        '
        Me.tab5.Controls.Add(Me.chkExportDatabase)
        Me.tab5.Margin = New System.Windows.Forms.Padding(4)
        Me.tab5.Name = "tab5"
        Me.tab5.Size = New System.Drawing.Size(711, 248)
        Me.tab5.Text = "Export complete database"
        '
        'chkExportDatabase
        '
        Me.chkExportDatabase.Location = New System.Drawing.Point(24, 16)
        Me.chkExportDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.chkExportDatabase.Name = "chkExportDatabase"
        Me.chkExportDatabase.Properties.Caption = "Export database"
        Me.chkExportDatabase.Size = New System.Drawing.Size(132, 24)
        Me.chkExportDatabase.TabIndex = 1
        '
        'tab6
        '
        Me.tab6.Controls.Add(Me.chkBackupDatabase)
        Me.tab6.Margin = New System.Windows.Forms.Padding(4)
        Me.tab6.Name = "tab6"
        Me.tab6.Size = New System.Drawing.Size(711, 248)
        Me.tab6.Text = "Backup database"
        '
        'chkBackupDatabase
        '
        Me.chkBackupDatabase.Location = New System.Drawing.Point(24, 16)
        Me.chkBackupDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.chkBackupDatabase.Name = "chkBackupDatabase"
        Me.chkBackupDatabase.Properties.Caption = "Backup database"
        Me.chkBackupDatabase.Size = New System.Drawing.Size(132, 24)
        Me.chkBackupDatabase.TabIndex = 2
        '
        'tab7
        '
        Me.tab7.Controls.Add(Me.chkEnforceConversionto52)
        Me.tab7.Margin = New System.Windows.Forms.Padding(4)
        Me.tab7.Name = "tab7"
        Me.tab7.Size = New System.Drawing.Size(711, 248)
        Me.tab7.Text = "Enforce database conversion to 5.2"
        '
        'chkEnforceConversionto52
        '
        Me.chkEnforceConversionto52.Location = New System.Drawing.Point(24, 16)
        Me.chkEnforceConversionto52.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEnforceConversionto52.Name = "chkEnforceConversionto52"
        Me.chkEnforceConversionto52.Properties.Caption = "Fill in all Daily Report elements with last port departure drafts"
        Me.chkEnforceConversionto52.Size = New System.Drawing.Size(463, 24)
        Me.chkEnforceConversionto52.TabIndex = 2
        '
        'tab8
        '
        Me.tab8.Controls.Add(Me.LabelControl5)
        Me.tab8.Controls.Add(Me.cmbDailyReport)
        Me.tab8.Margin = New System.Windows.Forms.Padding(4)
        Me.tab8.Name = "tab8"
        Me.tab8.Size = New System.Drawing.Size(711, 248)
        Me.tab8.Text = "Convert Daily Report"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(4, 21)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(93, 16)
        Me.LabelControl5.TabIndex = 40
        Me.LabelControl5.Text = "Daily Report:"
        '
        'cmbDailyReport
        '
        Me.cmbDailyReport.EditValue = ""
        Me.cmbDailyReport.Location = New System.Drawing.Point(101, 16)
        Me.cmbDailyReport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbDailyReport.Name = "cmbDailyReport"
        EditorButtonImageOptions3.Image = My.Resources.Resources.Cross_16
        Me.cmbDailyReport.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "Deselect Daily Report", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbDailyReport.Properties.DropDownRows = 20
        Me.cmbDailyReport.Properties.ImmediatePopup = True
        Me.cmbDailyReport.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDailyReport.Size = New System.Drawing.Size(223, 26)
        Me.cmbDailyReport.TabIndex = 39
        Me.cmbDailyReport.ToolTip = "Select Daily Report to convert"
        Me.cmbDailyReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'tab9
        '
        Me.tab9.Controls.Add(Me.chkConfigureSystemCommon)
        Me.tab9.Controls.Add(Me.cbtOptionsSystemCommon)
        Me.tab9.Margin = New System.Windows.Forms.Padding(4)
        Me.tab9.Name = "tab9"
        Me.tab9.Size = New System.Drawing.Size(711, 248)
        Me.tab9.Text = "Configure system - common"
        '
        'chkConfigureSystemCommon
        '
        Me.chkConfigureSystemCommon.Location = New System.Drawing.Point(256, 18)
        Me.chkConfigureSystemCommon.Margin = New System.Windows.Forms.Padding(4)
        Me.chkConfigureSystemCommon.Name = "chkConfigureSystemCommon"
        Me.chkConfigureSystemCommon.Properties.Caption = "Configure system - common"
        Me.chkConfigureSystemCommon.Properties.ReadOnly = True
        Me.chkConfigureSystemCommon.Size = New System.Drawing.Size(216, 24)
        Me.chkConfigureSystemCommon.TabIndex = 3
        '
        'cbtOptionsSystemCommon
        '
        Me.cbtOptionsSystemCommon.Location = New System.Drawing.Point(24, 16)
        Me.cbtOptionsSystemCommon.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOptionsSystemCommon.Name = "cbtOptionsSystemCommon"
        Me.cbtOptionsSystemCommon.Size = New System.Drawing.Size(211, 28)
        Me.cbtOptionsSystemCommon.TabIndex = 0
        Me.cbtOptionsSystemCommon.Text = "System options - common"
        '
        'tab10
        '
        Me.tab10.Controls.Add(Me.chkConfigureSystemServers)
        Me.tab10.Controls.Add(Me.cbtOptionsSystemServers)
        Me.tab10.Margin = New System.Windows.Forms.Padding(4)
        Me.tab10.Name = "tab10"
        Me.tab10.Size = New System.Drawing.Size(711, 248)
        Me.tab10.Text = "Configure system - servers"
        '
        'chkConfigureSystemServers
        '
        Me.chkConfigureSystemServers.Location = New System.Drawing.Point(256, 18)
        Me.chkConfigureSystemServers.Margin = New System.Windows.Forms.Padding(4)
        Me.chkConfigureSystemServers.Name = "chkConfigureSystemServers"
        Me.chkConfigureSystemServers.Properties.Caption = "Configure system - servers"
        Me.chkConfigureSystemServers.Properties.ReadOnly = True
        Me.chkConfigureSystemServers.Size = New System.Drawing.Size(234, 24)
        Me.chkConfigureSystemServers.TabIndex = 4
        '
        'cbtOptionsSystemServers
        '
        Me.cbtOptionsSystemServers.Location = New System.Drawing.Point(24, 16)
        Me.cbtOptionsSystemServers.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOptionsSystemServers.Name = "cbtOptionsSystemServers"
        Me.cbtOptionsSystemServers.Size = New System.Drawing.Size(211, 28)
        Me.cbtOptionsSystemServers.TabIndex = 1
        Me.cbtOptionsSystemServers.Text = "System options - servers"
        '
        'tab11
        '
        Me.tab11.Controls.Add(Me.chkConfigureSystemSynchronization)
        Me.tab11.Controls.Add(Me.cbtOptionsSystemSynchronization)
        Me.tab11.Margin = New System.Windows.Forms.Padding(4)
        Me.tab11.Name = "tab11"
        Me.tab11.Size = New System.Drawing.Size(711, 248)
        Me.tab11.Text = "Configure system - synchronization"
        '
        'chkConfigureSystemSynchronization
        '
        Me.chkConfigureSystemSynchronization.Location = New System.Drawing.Point(256, 18)
        Me.chkConfigureSystemSynchronization.Margin = New System.Windows.Forms.Padding(4)
        Me.chkConfigureSystemSynchronization.Name = "chkConfigureSystemSynchronization"
        Me.chkConfigureSystemSynchronization.Properties.Caption = "Configure system - synchronization"
        Me.chkConfigureSystemSynchronization.Properties.ReadOnly = True
        Me.chkConfigureSystemSynchronization.Size = New System.Drawing.Size(234, 24)
        Me.chkConfigureSystemSynchronization.TabIndex = 5
        '
        'cbtOptionsSystemSynchronization
        '
        Me.cbtOptionsSystemSynchronization.Location = New System.Drawing.Point(24, 16)
        Me.cbtOptionsSystemSynchronization.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOptionsSystemSynchronization.Name = "cbtOptionsSystemSynchronization"
        Me.cbtOptionsSystemSynchronization.Size = New System.Drawing.Size(211, 28)
        Me.cbtOptionsSystemSynchronization.TabIndex = 2
        Me.cbtOptionsSystemSynchronization.Text = "System options - synchronization"
        '
        'tab12
        '
        Me.tab12.Controls.Add(Me.chkConfigureVesselEngines)
        Me.tab12.Controls.Add(Me.cbtOptionsVesselEngines)
        Me.tab12.Margin = New System.Windows.Forms.Padding(4)
        Me.tab12.Name = "tab12"
        Me.tab12.Size = New System.Drawing.Size(711, 248)
        Me.tab12.Text = "Configure vessel - devices/fuels"
        '
        'chkConfigureVesselEngines
        '
        Me.chkConfigureVesselEngines.Location = New System.Drawing.Point(256, 18)
        Me.chkConfigureVesselEngines.Margin = New System.Windows.Forms.Padding(4)
        Me.chkConfigureVesselEngines.Name = "chkConfigureVesselEngines"
        Me.chkConfigureVesselEngines.Properties.Caption = "Configure vessel - devices/fuels"
        Me.chkConfigureVesselEngines.Properties.ReadOnly = True
        Me.chkConfigureVesselEngines.Size = New System.Drawing.Size(234, 24)
        Me.chkConfigureVesselEngines.TabIndex = 6
        '
        'cbtOptionsVesselEngines
        '
        Me.cbtOptionsVesselEngines.Location = New System.Drawing.Point(24, 16)
        Me.cbtOptionsVesselEngines.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOptionsVesselEngines.Name = "cbtOptionsVesselEngines"
        Me.cbtOptionsVesselEngines.Size = New System.Drawing.Size(211, 28)
        Me.cbtOptionsVesselEngines.TabIndex = 3
        Me.cbtOptionsVesselEngines.Text = "Vessel options - devices/fuels"
        '
        'tab13
        '
        Me.tab13.Controls.Add(Me.chkConfigureVesselMiscellaneous)
        Me.tab13.Controls.Add(Me.cbtOptionsVesselMiscellaneous)
        Me.tab13.Margin = New System.Windows.Forms.Padding(4)
        Me.tab13.Name = "tab13"
        Me.tab13.Size = New System.Drawing.Size(711, 248)
        Me.tab13.Text = "Configure vessel - miscellaneous"
        '
        'chkConfigureVesselMiscellaneous
        '
        Me.chkConfigureVesselMiscellaneous.Location = New System.Drawing.Point(256, 18)
        Me.chkConfigureVesselMiscellaneous.Margin = New System.Windows.Forms.Padding(4)
        Me.chkConfigureVesselMiscellaneous.Name = "chkConfigureVesselMiscellaneous"
        Me.chkConfigureVesselMiscellaneous.Properties.Caption = "Configure vessel - miscellaneous"
        Me.chkConfigureVesselMiscellaneous.Properties.ReadOnly = True
        Me.chkConfigureVesselMiscellaneous.Size = New System.Drawing.Size(234, 24)
        Me.chkConfigureVesselMiscellaneous.TabIndex = 7
        '
        'cbtOptionsVesselMiscellaneous
        '
        Me.cbtOptionsVesselMiscellaneous.Location = New System.Drawing.Point(24, 16)
        Me.cbtOptionsVesselMiscellaneous.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOptionsVesselMiscellaneous.Name = "cbtOptionsVesselMiscellaneous"
        Me.cbtOptionsVesselMiscellaneous.Size = New System.Drawing.Size(211, 28)
        Me.cbtOptionsVesselMiscellaneous.TabIndex = 4
        Me.cbtOptionsVesselMiscellaneous.Text = "Vessel options - miscelaneous"
        '
        'tab14
        '
        Me.tab14.Controls.Add(Me.chkUpdateConfigurationOnAllStation)
        Me.tab14.Controls.Add(Me.chkSynchronizationAllUsers)
        Me.tab14.Controls.Add(Me.chkCommonAllUsers)
        Me.tab14.Controls.Add(Me.chkServersAllUsers)
        Me.tab14.Controls.Add(Me.cbtUpdateConfigurationOnAllStations)
        Me.tab14.Margin = New System.Windows.Forms.Padding(4)
        Me.tab14.Name = "tab14"
        Me.tab14.Size = New System.Drawing.Size(711, 248)
        Me.tab14.Text = "Update configuration on all stations"
        '
        'chkUpdateConfigurationOnAllStation
        '
        Me.chkUpdateConfigurationOnAllStation.Location = New System.Drawing.Point(256, 18)
        Me.chkUpdateConfigurationOnAllStation.Margin = New System.Windows.Forms.Padding(4)
        Me.chkUpdateConfigurationOnAllStation.Name = "chkUpdateConfigurationOnAllStation"
        Me.chkUpdateConfigurationOnAllStation.Properties.Caption = "Update configuration on all stations"
        Me.chkUpdateConfigurationOnAllStation.Properties.ReadOnly = True
        Me.chkUpdateConfigurationOnAllStation.Size = New System.Drawing.Size(234, 24)
        Me.chkUpdateConfigurationOnAllStation.TabIndex = 9
        '
        'chkSynchronizationAllUsers
        '
        Me.chkSynchronizationAllUsers.Location = New System.Drawing.Point(24, 124)
        Me.chkSynchronizationAllUsers.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSynchronizationAllUsers.Name = "chkSynchronizationAllUsers"
        Me.chkSynchronizationAllUsers.Properties.Caption = "Common synchronization (autosynchronization, elements for synchronization, enclos" &
    "ures size, events notifications)"
        Me.chkSynchronizationAllUsers.Size = New System.Drawing.Size(679, 24)
        Me.chkSynchronizationAllUsers.TabIndex = 8
        '
        'chkCommonAllUsers
        '
        Me.chkCommonAllUsers.Location = New System.Drawing.Point(24, 94)
        Me.chkCommonAllUsers.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCommonAllUsers.Name = "chkCommonAllUsers"
        Me.chkCommonAllUsers.Properties.Caption = "Common configuration (view options, document expiry range, Daily Report edit range" &
    ", Help settings)"
        Me.chkCommonAllUsers.Size = New System.Drawing.Size(679, 24)
        Me.chkCommonAllUsers.TabIndex = 7
        '
        'chkServersAllUsers
        '
        Me.chkServersAllUsers.Location = New System.Drawing.Point(24, 63)
        Me.chkServersAllUsers.Margin = New System.Windows.Forms.Padding(4)
        Me.chkServersAllUsers.Name = "chkServersAllUsers"
        Me.chkServersAllUsers.Properties.Caption = "Servers configuration (SQL, MySQL, FTP, Help file location)"
        Me.chkServersAllUsers.Size = New System.Drawing.Size(679, 24)
        Me.chkServersAllUsers.TabIndex = 6
        '
        'cbtUpdateConfigurationOnAllStations
        '
        Me.cbtUpdateConfigurationOnAllStations.Location = New System.Drawing.Point(24, 16)
        Me.cbtUpdateConfigurationOnAllStations.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtUpdateConfigurationOnAllStations.Name = "cbtUpdateConfigurationOnAllStations"
        Me.cbtUpdateConfigurationOnAllStations.Size = New System.Drawing.Size(211, 28)
        Me.cbtUpdateConfigurationOnAllStations.TabIndex = 5
        Me.cbtUpdateConfigurationOnAllStations.Text = "Update configuration on all stations"
        '
        'tab15
        '
        Me.tab15.Controls.Add(Me.cbtUpdateHelp)
        Me.tab15.Margin = New System.Windows.Forms.Padding(4)
        Me.tab15.Name = "tab15"
        Me.tab15.Size = New System.Drawing.Size(711, 248)
        Me.tab15.Text = "Update help"
        '
        'cbtUpdateHelp
        '
        Me.cbtUpdateHelp.Location = New System.Drawing.Point(24, 16)
        Me.cbtUpdateHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtUpdateHelp.Name = "cbtUpdateHelp"
        EditorButtonImageOptions4.Image = My.Resources.Resources.Wheel_16
        EditorButtonImageOptions5.Image = My.Resources.Resources.Cross_16
        Me.cbtUpdateHelp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "Enclose compressed help files", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "Deselect compressed help files", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cbtUpdateHelp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbtUpdateHelp.Size = New System.Drawing.Size(661, 26)
        Me.cbtUpdateHelp.TabIndex = 0
        '
        'cbtLoadRemoteCommand
        '
        Me.cbtLoadRemoteCommand.Location = New System.Drawing.Point(387, 7)
        Me.cbtLoadRemoteCommand.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLoadRemoteCommand.Name = "cbtLoadRemoteCommand"
        Me.cbtLoadRemoteCommand.Size = New System.Drawing.Size(157, 28)
        Me.cbtLoadRemoteCommand.TabIndex = 9
        Me.cbtLoadRemoteCommand.Text = "Load remote command"
        '
        'cbtSaveRemoteCommand
        '
        Me.cbtSaveRemoteCommand.Location = New System.Drawing.Point(222, 7)
        Me.cbtSaveRemoteCommand.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSaveRemoteCommand.Name = "cbtSaveRemoteCommand"
        Me.cbtSaveRemoteCommand.Size = New System.Drawing.Size(157, 28)
        Me.cbtSaveRemoteCommand.TabIndex = 10
        Me.cbtSaveRemoteCommand.Text = "Save remote command"
        '
        'dlgLoadRemoteCommand
        '
        Me.dlgLoadRemoteCommand.Filter = "Voyager remote command file (*.vrcz)|*.vrcz"
        Me.dlgLoadRemoteCommand.Title = "Load  remote command"
        '
        'dlgSaveRemoteCommand
        '
        Me.dlgSaveRemoteCommand.Filter = "Voyager remote command file | *.vrcz"
        Me.dlgSaveRemoteCommand.Title = "Save remote command"
        '
        'dlgLoadHelpFile
        '
        Me.dlgLoadHelpFile.Filter = "Voyager help compressed file (*.zip)|*.zip"
        Me.dlgLoadHelpFile.Title = "Select compressed help file"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(732, 626)
        Me.tabpanBase.TabIndex = 11
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxGeneral)
        Me.TablePanel1.Controls.Add(Me.gboxDetails)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 84.40005!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(732, 516)
        Me.TablePanel1.TabIndex = 2
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.StackPanel2)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 576)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(732, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'StackPanel2
        '
        Me.StackPanel2.Controls.Add(Me.cbtCancel)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtLoadRemoteCommand)
        Me.StackPanel2.Controls.Add(Me.cbtSaveRemoteCommand)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(5, 4)
        Me.StackPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.StackPanel2.Size = New System.Drawing.Size(727, 42)
        Me.StackPanel2.TabIndex = 2
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(551, 9)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 11
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Nothing
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(159, 81)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.cbtCancel
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(135, 31)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'dlgRemoteManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 626)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("dlgRemoteManagement.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgRemoteManagement"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Remote management"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.cmbRemoteCommand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridVessels.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsVesselListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDetails.ResumeLayout(False)
        CType(Me.tabCommandDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCommandDetails.ResumeLayout(False)
        Me.tab1.ResumeLayout(False)
        CType(Me.chkSynchronizeArchiveExportData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chklstArchiveFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab2.ResumeLayout(False)
        CType(Me.chkClearExportData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab3.ResumeLayout(False)
        CType(Me.spinExportCounter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab4.ResumeLayout(False)
        CType(Me.spinImportCounter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab5.ResumeLayout(False)
        CType(Me.chkExportDatabase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab6.ResumeLayout(False)
        CType(Me.chkBackupDatabase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab7.ResumeLayout(False)
        CType(Me.chkEnforceConversionto52.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab8.ResumeLayout(False)
        CType(Me.cmbDailyReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab9.ResumeLayout(False)
        CType(Me.chkConfigureSystemCommon.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab10.ResumeLayout(False)
        CType(Me.chkConfigureSystemServers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab11.ResumeLayout(False)
        CType(Me.chkConfigureSystemSynchronization.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab12.ResumeLayout(False)
        CType(Me.chkConfigureVesselEngines.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab13.ResumeLayout(False)
        CType(Me.chkConfigureVesselMiscellaneous.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab14.ResumeLayout(False)
        CType(Me.chkUpdateConfigurationOnAllStation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSynchronizationAllUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCommonAllUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkServersAllUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab15.ResumeLayout(False)
        CType(Me.cbtUpdateHelp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
