Partial Class dlgVesselOptions
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New ComponentModel.Container()
        Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(dlgVesselOptions))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.cbtResetJobsDueWindows = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtResetJobs = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtConvertTo52 = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtImportAutomationFromFile = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtImportSparePartsFromFile = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSolve40Problems = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtConvertTo40 = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxEnginesDetails = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.dbgFuelMatrix = New System.Windows.Forms.DataGridView()
        Me.ItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FuelName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MERefers = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AERefers = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.BoilerRefers = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IncineratorRefers = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.OtherRefers = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CoalCoeficient = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gboxOils = New DevExpress.XtraEditors.GroupControl()
        Me.dbgOilsMatrix = New System.Windows.Forms.DataGridView()
        Me.Stamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OilName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Refers = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.OilDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gboxCargoes = New DevExpress.XtraEditors.GroupControl()
        Me.dbgCargoesMatrix = New System.Windows.Forms.DataGridView()
        Me.CargoStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CargoName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CargoUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CargoRefers = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CargoComments = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gboxMiscellaneous = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.dlgLoadFileAutomation = New System.Windows.Forms.OpenFileDialog()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.TabPane1 = New DevExpress.XtraBars.Navigation.TabPane()
        Me.TabNavigationPage1 = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.TabNavigationPage2 = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.TabNavigationPage3 = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.TabNavigationPage4 = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.TabNavigationPage5 = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.cbtResetJobsReportsArchive = New DevExpress.XtraEditors.SimpleButton()
        Me.TabNavigationPage6 = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.gboxSummary = New DevExpress.XtraEditors.GroupControl()
        Me.gboxSuperintendents = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.chkShaftGenerator = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIncinerator = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBoiler = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbAENumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbMENumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkIsTimetableVessel = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIsFreeVolumeRequired = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIsSlipRequired = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIsFuelIndexRequired = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIsRevolutionsRequired = New DevExpress.XtraEditors.CheckEdit()
        Me.spinRevolutions = New DevExpress.XtraEditors.SpinEdit()
        Me.spinSGPowerGeneration = New DevExpress.XtraEditors.SpinEdit()
        Me.spinAEPowerGeneration = New DevExpress.XtraEditors.SpinEdit()
        Me.spinBFOHConsumption = New DevExpress.XtraEditors.SpinEdit()
        Me.spinAEFOHConsumption = New DevExpress.XtraEditors.SpinEdit()
        Me.spinTimeDeviation = New DevExpress.XtraEditors.SpinEdit()
        Me.spinDistanceDeviation = New DevExpress.XtraEditors.SpinEdit()
        Me.spinStandardTime = New DevExpress.XtraEditors.SpinEdit()
        Me.spinStandardDistance = New DevExpress.XtraEditors.SpinEdit()
        Me.chkEncloseJobsReportsSummary = New DevExpress.XtraEditors.CheckEdit()
        Me.chkEncloseROSummary = New DevExpress.XtraEditors.CheckEdit()
        Me.chkEncloseWOSummary = New DevExpress.XtraEditors.CheckEdit()
        Me.chkNoticeVesselSummary = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbgridElectricSuperintendent = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtElectricSuperintendentEMail = New DevExpress.XtraEditors.TextEdit()
        Me.cmbgridSuperintendent = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtSuperintendentEMail = New DevExpress.XtraEditors.TextEdit()
        Me.dtpSummaryLastDate = New DevExpress.XtraEditors.DateEdit()
        Me.cmbSummaryWeekDay = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.spinSummaryValue = New DevExpress.XtraEditors.SpinEdit()
        Me.chkIsSummary = New DevExpress.XtraEditors.CheckEdit()
        Me.ClsMAAddressBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dtpSummaryNextDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.gboxEnginesDetails, ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxEnginesDetails.SuspendLayout()
        CType(Me.dbgFuelMatrix, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxOils, ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOils.SuspendLayout()
        CType(Me.dbgOilsMatrix, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxCargoes, ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxCargoes.SuspendLayout()
        CType(Me.dbgCargoesMatrix, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxMiscellaneous, ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxMiscellaneous.SuspendLayout()
        CType(Me.tabpanBase, ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.TabPane1, ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPane1.SuspendLayout()
        Me.TabNavigationPage1.SuspendLayout()
        Me.TabNavigationPage2.SuspendLayout()
        Me.TabNavigationPage3.SuspendLayout()
        Me.TabNavigationPage4.SuspendLayout()
        CType(Me.TablePanel1, ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        Me.TabNavigationPage5.SuspendLayout()
        Me.TabNavigationPage6.SuspendLayout()
        CType(Me.gboxSummary, ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSummary.SuspendLayout()
        CType(Me.gboxSuperintendents, ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSuperintendents.SuspendLayout()
        CType(Me.PanelControl1, ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.StackPanel1, ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.picHeader, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShaftGenerator.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIncinerator.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBoiler.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAENumber.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMENumber.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsTimetableVessel.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsFreeVolumeRequired.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsSlipRequired.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsFuelIndexRequired.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsRevolutionsRequired.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinRevolutions.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinSGPowerGeneration.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinAEPowerGeneration.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinBFOHConsumption.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinAEFOHConsumption.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinTimeDeviation.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinDistanceDeviation.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinStandardTime.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinStandardDistance.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEncloseJobsReportsSummary.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEncloseROSummary.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEncloseWOSummary.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoticeVesselSummary.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridElectricSuperintendent.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtElectricSuperintendentEMail.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridSuperintendent.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuperintendentEMail.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSummaryLastDate.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSummaryLastDate.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSummaryWeekDay.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinSummaryValue.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsSummary.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMAAddressBindingSource, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSummaryNextDate.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSummaryNextDate.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbtResetJobsDueWindows
        '
        Me.cbtResetJobsDueWindows.Location = New System.Drawing.Point(11, 205)
        Me.cbtResetJobsDueWindows.Margin = New Padding(8)
        Me.cbtResetJobsDueWindows.Name = "cbtResetJobsDueWindows"
        Me.cbtResetJobsDueWindows.Size = New System.Drawing.Size(261, 27)
        Me.cbtResetJobsDueWindows.TabIndex = 13
        Me.cbtResetJobsDueWindows.Text = "Reset jobs (due window date)"
        '
        'cbtResetJobs
        '
        Me.cbtResetJobs.Location = New System.Drawing.Point(11, 172)
        Me.cbtResetJobs.Margin = New Padding(8)
        Me.cbtResetJobs.Name = "cbtResetJobs"
        Me.cbtResetJobs.Size = New System.Drawing.Size(261, 27)
        Me.cbtResetJobs.TabIndex = 12
        Me.cbtResetJobs.Text = "Reset jobs (due date, hour set)"
        '
        'cbtConvertTo52
        '
        Me.cbtConvertTo52.Location = New System.Drawing.Point(11, 139)
        Me.cbtConvertTo52.Margin = New Padding(8)
        Me.cbtConvertTo52.Name = "cbtConvertTo52"
        Me.cbtConvertTo52.Size = New System.Drawing.Size(261, 27)
        Me.cbtConvertTo52.TabIndex = 11
        Me.cbtConvertTo52.Text = "Enforce convert databases to 5.2"
        Me.cbtConvertTo52.ToolTip = "Conversion TF, TA do all Daily Reports"
        '
        'cbtImportAutomationFromFile
        '
        Me.cbtImportAutomationFromFile.Location = New System.Drawing.Point(11, 107)
        Me.cbtImportAutomationFromFile.Margin = New Padding(8)
        Me.cbtImportAutomationFromFile.Name = "cbtImportAutomationFromFile"
        Me.cbtImportAutomationFromFile.Size = New System.Drawing.Size(261, 27)
        Me.cbtImportAutomationFromFile.TabIndex = 10
        Me.cbtImportAutomationFromFile.Text = "Import automation from excel file"
        '
        'cbtImportSparePartsFromFile
        '
        Me.cbtImportSparePartsFromFile.Location = New System.Drawing.Point(11, 74)
        Me.cbtImportSparePartsFromFile.Margin = New Padding(8)
        Me.cbtImportSparePartsFromFile.Name = "cbtImportSparePartsFromFile"
        Me.cbtImportSparePartsFromFile.Size = New System.Drawing.Size(261, 27)
        Me.cbtImportSparePartsFromFile.TabIndex = 9
        Me.cbtImportSparePartsFromFile.Text = "Import spare parts from excel file"
        '
        'cbtSolve40Problems
        '
        Me.cbtSolve40Problems.Location = New System.Drawing.Point(11, 41)
        Me.cbtSolve40Problems.Margin = New Padding(8)
        Me.cbtSolve40Problems.Name = "cbtSolve40Problems"
        Me.cbtSolve40Problems.Size = New System.Drawing.Size(261, 27)
        Me.cbtSolve40Problems.TabIndex = 8
        Me.cbtSolve40Problems.Text = "Solve version 4.0 problems"
        '
        'cbtConvertTo40
        '
        Me.cbtConvertTo40.Location = New System.Drawing.Point(11, 8)
        Me.cbtConvertTo40.Margin = New Padding(8)
        Me.cbtConvertTo40.Name = "cbtConvertTo40"
        Me.cbtConvertTo40.Size = New System.Drawing.Size(261, 27)
        Me.cbtConvertTo40.TabIndex = 7
        Me.cbtConvertTo40.Text = "Enforce convert databases to 4.0"
        '
        'gboxEnginesDetails
        '
        Me.gboxEnginesDetails.Controls.Add(Me.LabelControl8)
        Me.gboxEnginesDetails.Controls.Add(Me.LabelControl7)
        Me.gboxEnginesDetails.Controls.Add(Me.chkShaftGenerator)
        Me.gboxEnginesDetails.Controls.Add(Me.chkIncinerator)
        Me.gboxEnginesDetails.Controls.Add(Me.chkBoiler)
        Me.gboxEnginesDetails.Controls.Add(Me.dbgFuelMatrix)
        Me.gboxEnginesDetails.Controls.Add(Me.cmbAENumber)
        Me.gboxEnginesDetails.Controls.Add(Me.cmbMENumber)
        Me.gboxEnginesDetails.Dock = DockStyle.Fill
        Me.gboxEnginesDetails.Location = New System.Drawing.Point(0, 0)
        Me.gboxEnginesDetails.Margin = New Padding(8)
        Me.gboxEnginesDetails.Name = "gboxEnginesDetails"
        Me.gboxEnginesDetails.Size = New System.Drawing.Size(603, 459)
        Me.gboxEnginesDetails.TabIndex = 0
        Me.gboxEnginesDetails.Text = "Engines details"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(9, 65)
        Me.LabelControl8.Margin = New Padding(8)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl8.TabIndex = 58
        Me.LabelControl8.Text = "Number AE:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(10, 36)
        Me.LabelControl7.Margin = New Padding(8)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl7.TabIndex = 57
        Me.LabelControl7.Text = "Number ME:"
        '
        'dbgFuelMatrix
        '
        Me.dbgFuelMatrix.AllowUserToAddRows = False
        Me.dbgFuelMatrix.AllowUserToDeleteRows = False
        Me.dbgFuelMatrix.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgFuelMatrix.BorderStyle = BorderStyle.None
        DataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New Font("Tahoma", 7.8!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = DataGridViewTriState.[True]
        Me.dbgFuelMatrix.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dbgFuelMatrix.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbgFuelMatrix.Columns.AddRange(New DataGridViewColumn() {Me.ItemStamp, Me.FuelName, Me.MERefers, Me.AERefers, Me.BoilerRefers, Me.IncineratorRefers, Me.OtherRefers, Me.CoalCoeficient})
        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New Font("Tahoma", 7.8!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = DataGridViewTriState.[False]
        Me.dbgFuelMatrix.DefaultCellStyle = DataGridViewCellStyle2
        Me.dbgFuelMatrix.Location = New System.Drawing.Point(9, 97)
        Me.dbgFuelMatrix.Margin = New Padding(8)
        Me.dbgFuelMatrix.Name = "dbgFuelMatrix"
        Me.dbgFuelMatrix.RowHeadersVisible = False
        Me.dbgFuelMatrix.RowHeadersWidth = 51
        Me.dbgFuelMatrix.Size = New System.Drawing.Size(583, 334)
        Me.dbgFuelMatrix.TabIndex = 5
        '
        'ItemStamp
        '
        Me.ItemStamp.Frozen = True
        Me.ItemStamp.HeaderText = "ItemStamp"
        Me.ItemStamp.MinimumWidth = 6
        Me.ItemStamp.Name = "ItemStamp"
        Me.ItemStamp.Visible = False
        Me.ItemStamp.Width = 125
        '
        'FuelName
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FuelName.DefaultCellStyle = DataGridViewCellStyle3
        Me.FuelName.FillWeight = 70.0!
        Me.FuelName.Frozen = True
        Me.FuelName.HeaderText = "Fuel"
        Me.FuelName.MinimumWidth = 6
        Me.FuelName.Name = "FuelName"
        Me.FuelName.ReadOnly = True
        Me.FuelName.Width = 70
        '
        'MERefers
        '
        Me.MERefers.FillWeight = 80.0!
        Me.MERefers.HeaderText = "M Engines"
        Me.MERefers.MinimumWidth = 6
        Me.MERefers.Name = "MERefers"
        Me.MERefers.Width = 80
        '
        'AERefers
        '
        Me.AERefers.FillWeight = 80.0!
        Me.AERefers.HeaderText = "A Engines"
        Me.AERefers.MinimumWidth = 6
        Me.AERefers.Name = "AERefers"
        Me.AERefers.Width = 80
        '
        'BoilerRefers
        '
        Me.BoilerRefers.FillWeight = 50.0!
        Me.BoilerRefers.HeaderText = "Boiler"
        Me.BoilerRefers.MinimumWidth = 6
        Me.BoilerRefers.Name = "BoilerRefers"
        Me.BoilerRefers.Width = 50
        '
        'IncineratorRefers
        '
        Me.IncineratorRefers.FillWeight = 80.0!
        Me.IncineratorRefers.HeaderText = "Incinerator"
        Me.IncineratorRefers.MinimumWidth = 6
        Me.IncineratorRefers.Name = "IncineratorRefers"
        Me.IncineratorRefers.Width = 80
        '
        'OtherRefers
        '
        Me.OtherRefers.FillWeight = 50.0!
        Me.OtherRefers.HeaderText = "Other"
        Me.OtherRefers.MinimumWidth = 6
        Me.OtherRefers.Name = "OtherRefers"
        Me.OtherRefers.Width = 50
        '
        'CoalCoeficient
        '
        Me.CoalCoeficient.FillWeight = 70.0!
        Me.CoalCoeficient.HeaderText = "CF"
        Me.CoalCoeficient.MinimumWidth = 70
        Me.CoalCoeficient.Name = "CoalCoeficient"
        Me.CoalCoeficient.ReadOnly = True
        Me.CoalCoeficient.Width = 70
        '
        'gboxOils
        '
        Me.gboxOils.Controls.Add(Me.dbgOilsMatrix)
        Me.gboxOils.Dock = DockStyle.Fill
        Me.gboxOils.Location = New System.Drawing.Point(0, 0)
        Me.gboxOils.Margin = New Padding(8)
        Me.gboxOils.Name = "gboxOils"
        Me.gboxOils.Size = New System.Drawing.Size(603, 459)
        Me.gboxOils.TabIndex = 0
        Me.gboxOils.Text = "Oils used"
        '
        'dbgOilsMatrix
        '
        Me.dbgOilsMatrix.AllowUserToAddRows = False
        Me.dbgOilsMatrix.AllowUserToDeleteRows = False
        Me.dbgOilsMatrix.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgOilsMatrix.BorderStyle = BorderStyle.None
        DataGridViewCellStyle4.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New Font("Tahoma", 7.8!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = DataGridViewTriState.[True]
        Me.dbgOilsMatrix.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dbgOilsMatrix.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbgOilsMatrix.Columns.AddRange(New DataGridViewColumn() {Me.Stamp, Me.OilName, Me.Refers, Me.OilDescription})
        DataGridViewCellStyle5.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New Font("Tahoma", 7.8!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = DataGridViewTriState.[False]
        Me.dbgOilsMatrix.DefaultCellStyle = DataGridViewCellStyle5
        Me.dbgOilsMatrix.Dock = DockStyle.Fill
        Me.dbgOilsMatrix.Location = New System.Drawing.Point(2, 28)
        Me.dbgOilsMatrix.Margin = New Padding(8)
        Me.dbgOilsMatrix.Name = "dbgOilsMatrix"
        Me.dbgOilsMatrix.RowHeadersVisible = False
        Me.dbgOilsMatrix.RowHeadersWidth = 51
        Me.dbgOilsMatrix.Size = New System.Drawing.Size(599, 429)
        Me.dbgOilsMatrix.TabIndex = 0
        '
        'Stamp
        '
        Me.Stamp.HeaderText = "Item Stamp"
        Me.Stamp.MinimumWidth = 6
        Me.Stamp.Name = "Stamp"
        Me.Stamp.Visible = False
        Me.Stamp.Width = 125
        '
        'OilName
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OilName.DefaultCellStyle = DataGridViewCellStyle6
        Me.OilName.FillWeight = 110.0!
        Me.OilName.HeaderText = "Oil name"
        Me.OilName.MinimumWidth = 6
        Me.OilName.Name = "OilName"
        Me.OilName.ReadOnly = True
        Me.OilName.Width = 110
        '
        'Refers
        '
        Me.Refers.FillWeight = 50.0!
        Me.Refers.HeaderText = "Refers"
        Me.Refers.MinimumWidth = 6
        Me.Refers.Name = "Refers"
        Me.Refers.Width = 50
        '
        'OilDescription
        '
        DataGridViewCellStyle7.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.WrapMode = DataGridViewTriState.[True]
        Me.OilDescription.DefaultCellStyle = DataGridViewCellStyle7
        Me.OilDescription.FillWeight = 220.0!
        Me.OilDescription.HeaderText = "Oil description"
        Me.OilDescription.MaxInputLength = 200
        Me.OilDescription.MinimumWidth = 6
        Me.OilDescription.Name = "OilDescription"
        Me.OilDescription.ReadOnly = True
        Me.OilDescription.Width = 220
        '
        'gboxCargoes
        '
        Me.gboxCargoes.Controls.Add(Me.dbgCargoesMatrix)
        Me.gboxCargoes.Dock = DockStyle.Fill
        Me.gboxCargoes.Location = New System.Drawing.Point(0, 0)
        Me.gboxCargoes.Margin = New Padding(8)
        Me.gboxCargoes.Name = "gboxCargoes"
        Me.gboxCargoes.Size = New System.Drawing.Size(603, 459)
        Me.gboxCargoes.TabIndex = 0
        Me.gboxCargoes.Text = "Cargoes used"
        '
        'dbgCargoesMatrix
        '
        Me.dbgCargoesMatrix.AllowUserToAddRows = False
        Me.dbgCargoesMatrix.AllowUserToDeleteRows = False
        Me.dbgCargoesMatrix.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgCargoesMatrix.BorderStyle = BorderStyle.None
        DataGridViewCellStyle8.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New Font("Tahoma", 7.8!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = DataGridViewTriState.[True]
        Me.dbgCargoesMatrix.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dbgCargoesMatrix.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbgCargoesMatrix.Columns.AddRange(New DataGridViewColumn() {Me.CargoStamp, Me.CargoName, Me.CargoUnit, Me.CargoRefers, Me.CargoComments})
        DataGridViewCellStyle9.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New Font("Tahoma", 7.8!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = DataGridViewTriState.[False]
        Me.dbgCargoesMatrix.DefaultCellStyle = DataGridViewCellStyle9
        Me.dbgCargoesMatrix.Dock = DockStyle.Fill
        Me.dbgCargoesMatrix.Location = New System.Drawing.Point(2, 28)
        Me.dbgCargoesMatrix.Margin = New Padding(8)
        Me.dbgCargoesMatrix.Name = "dbgCargoesMatrix"
        Me.dbgCargoesMatrix.RowHeadersVisible = False
        Me.dbgCargoesMatrix.RowHeadersWidth = 51
        Me.dbgCargoesMatrix.Size = New System.Drawing.Size(599, 429)
        Me.dbgCargoesMatrix.TabIndex = 0
        '
        'CargoStamp
        '
        Me.CargoStamp.HeaderText = "Item Stamp"
        Me.CargoStamp.MinimumWidth = 6
        Me.CargoStamp.Name = "CargoStamp"
        Me.CargoStamp.Visible = False
        Me.CargoStamp.Width = 125
        '
        'CargoName
        '
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CargoName.DefaultCellStyle = DataGridViewCellStyle10
        Me.CargoName.FillWeight = 110.0!
        Me.CargoName.HeaderText = "Cargo name"
        Me.CargoName.MinimumWidth = 6
        Me.CargoName.Name = "CargoName"
        Me.CargoName.ReadOnly = True
        Me.CargoName.Width = 110
        '
        'CargoUnit
        '
        DataGridViewCellStyle11.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.WrapMode = DataGridViewTriState.[True]
        Me.CargoUnit.DefaultCellStyle = DataGridViewCellStyle11
        Me.CargoUnit.FillWeight = 70.0!
        Me.CargoUnit.HeaderText = "Unit"
        Me.CargoUnit.MaxInputLength = 200
        Me.CargoUnit.MinimumWidth = 6
        Me.CargoUnit.Name = "CargoUnit"
        Me.CargoUnit.ReadOnly = True
        Me.CargoUnit.Width = 70
        '
        'CargoRefers
        '
        Me.CargoRefers.FillWeight = 50.0!
        Me.CargoRefers.HeaderText = "Refers"
        Me.CargoRefers.MinimumWidth = 6
        Me.CargoRefers.Name = "CargoRefers"
        Me.CargoRefers.Width = 50
        '
        'CargoComments
        '
        Me.CargoComments.FillWeight = 150.0!
        Me.CargoComments.HeaderText = "Comments"
        Me.CargoComments.MinimumWidth = 6
        Me.CargoComments.Name = "CargoComments"
        Me.CargoComments.ReadOnly = True
        Me.CargoComments.Width = 150
        '
        'gboxMiscellaneous
        '
        Me.TablePanel1.SetColumn(Me.gboxMiscellaneous, 0)
        Me.gboxMiscellaneous.Controls.Add(Me.chkIsFreeVolumeRequired)
        Me.gboxMiscellaneous.Controls.Add(Me.chkIsSlipRequired)
        Me.gboxMiscellaneous.Controls.Add(Me.chkIsFuelIndexRequired)
        Me.gboxMiscellaneous.Controls.Add(Me.chkIsRevolutionsRequired)
        Me.gboxMiscellaneous.Controls.Add(Me.LabelControl11)
        Me.gboxMiscellaneous.Controls.Add(Me.LabelControl10)
        Me.gboxMiscellaneous.Controls.Add(Me.LabelControl9)
        Me.gboxMiscellaneous.Controls.Add(Me.LabelControl6)
        Me.gboxMiscellaneous.Controls.Add(Me.LabelControl5)
        Me.gboxMiscellaneous.Controls.Add(Me.LabelControl4)
        Me.gboxMiscellaneous.Controls.Add(Me.LabelControl3)
        Me.gboxMiscellaneous.Controls.Add(Me.LabelControl2)
        Me.gboxMiscellaneous.Controls.Add(Me.LabelControl1)
        Me.gboxMiscellaneous.Controls.Add(Me.spinRevolutions)
        Me.gboxMiscellaneous.Controls.Add(Me.spinSGPowerGeneration)
        Me.gboxMiscellaneous.Controls.Add(Me.spinAEPowerGeneration)
        Me.gboxMiscellaneous.Controls.Add(Me.spinBFOHConsumption)
        Me.gboxMiscellaneous.Controls.Add(Me.spinAEFOHConsumption)
        Me.gboxMiscellaneous.Controls.Add(Me.spinTimeDeviation)
        Me.gboxMiscellaneous.Controls.Add(Me.spinDistanceDeviation)
        Me.gboxMiscellaneous.Controls.Add(Me.spinStandardTime)
        Me.gboxMiscellaneous.Controls.Add(Me.spinStandardDistance)
        Me.gboxMiscellaneous.Dock = DockStyle.Fill
        Me.gboxMiscellaneous.Location = New System.Drawing.Point(8, 45)
        Me.gboxMiscellaneous.Margin = New Padding(8)
        Me.gboxMiscellaneous.Name = "gboxMiscellaneous"
        Me.TablePanel1.SetRow(Me.gboxMiscellaneous, 1)
        Me.gboxMiscellaneous.Size = New System.Drawing.Size(587, 406)
        Me.gboxMiscellaneous.TabIndex = 0
        Me.gboxMiscellaneous.Text = "Standard data"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Options.UseTextOptions = True
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.Location = New System.Drawing.Point(10, 98)
        Me.LabelControl11.Margin = New Padding(8)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(224, 16)
        Me.LabelControl11.TabIndex = 56
        Me.LabelControl11.Text = "Distance deviation [%]:"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(10, 68)
        Me.LabelControl10.Margin = New Padding(8)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(224, 16)
        Me.LabelControl10.TabIndex = 55
        Me.LabelControl10.Text = "Standard daily hours at sea [H]:"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(10, 36)
        Me.LabelControl9.Margin = New Padding(8)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(224, 16)
        Me.LabelControl9.TabIndex = 54
        Me.LabelControl9.Text = "Standard daily distance at sea [Nm]:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(10, 273)
        Me.LabelControl6.Margin = New Padding(8)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(224, 16)
        Me.LabelControl6.TabIndex = 53
        Me.LabelControl6.Text = "Revolutions [/min]:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(8, 244)
        Me.LabelControl5.Margin = New Padding(8)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(226, 16)
        Me.LabelControl5.TabIndex = 52
        Me.LabelControl5.Text = "SG hour power generation [kWh]:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(18, 215)
        Me.LabelControl4.Margin = New Padding(8)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(216, 16)
        Me.LabelControl4.TabIndex = 51
        Me.LabelControl4.Text = "AE hour power generation [kWh]:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(10, 186)
        Me.LabelControl3.Margin = New Padding(8)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(224, 16)
        Me.LabelControl3.TabIndex = 50
        Me.LabelControl3.Text = "Boiler FO hour consumption [kg]:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(10, 157)
        Me.LabelControl2.Margin = New Padding(8)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(224, 16)
        Me.LabelControl2.TabIndex = 49
        Me.LabelControl2.Text = "AE FO hour consumption [kg]:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(10, 128)
        Me.LabelControl1.Margin = New Padding(8)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(224, 16)
        Me.LabelControl1.TabIndex = 48
        Me.LabelControl1.Text = "Time deviation [%]:"
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(407, 11)
        Me.cbtOK.Margin = New Padding(8)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(509, 11)
        Me.cbtCancel.Margin = New Padding(8)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 2
        Me.cbtCancel.Text = "Cancel"
        '
        'dlgLoadFileAutomation
        '
        Me.dlgLoadFileAutomation.Filter = "Automation file (*.xls)|*.xls"
        Me.dlgLoadFileAutomation.Title = "Automation Excel file"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Controls.Add(Me.TabPane1)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Dock = DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Margin = New Padding(6)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(615, 622)
        Me.tabpanBase.TabIndex = 13
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.tabpanBase.SetColumn(Me.panHeader, 0)
        Me.panHeader.ColumnCount = 3
        Me.panHeader.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 52.0!))
        Me.panHeader.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.panHeader.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 41.0!))
        Me.panHeader.Controls.Add(Me.panCaptions, 1, 0)
        Me.panHeader.Controls.Add(Me.picHeader, 0, 0)
        Me.panHeader.Controls.Add(Me.btnHelp, 2, 0)
        Me.panHeader.Location = New System.Drawing.Point(3, 2)
        Me.panHeader.Margin = New Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.tabpanBase.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(609, 56)
        Me.panHeader.TabIndex = 14
        '
        'panCaptions
        '
        Me.panCaptions.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Bottom) Or AnchorStyles.Left) Or AnchorStyles.Right, AnchorStyles)
        Me.panCaptions.ColumnCount = 1
        Me.panCaptions.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0!))
        Me.panCaptions.Controls.Add(Me.lblSubheader, 0, 1)
        Me.panCaptions.Controls.Add(Me.lblHeader, 0, 0)
        Me.panCaptions.Location = New System.Drawing.Point(52, 0)
        Me.panCaptions.Margin = New Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New RowStyle(SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New RowStyle(SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(516, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(508, 28)
        Me.lblSubheader.TabIndex = 6
        '
        'lblHeader
        '
        Me.lblHeader.Dock = DockStyle.Fill
        Me.lblHeader.Font = New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(508, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Vessel options"
        '
        'TabPane1
        '
        Me.tabpanBase.SetColumn(Me.TabPane1, 0)
        Me.TabPane1.Controls.Add(Me.TabNavigationPage1)
        Me.TabPane1.Controls.Add(Me.TabNavigationPage2)
        Me.TabPane1.Controls.Add(Me.TabNavigationPage3)
        Me.TabPane1.Controls.Add(Me.TabNavigationPage4)
        Me.TabPane1.Controls.Add(Me.TabNavigationPage5)
        Me.TabPane1.Controls.Add(Me.TabNavigationPage6)
        Me.TabPane1.Dock = DockStyle.Fill
        Me.TabPane1.Location = New System.Drawing.Point(6, 66)
        Me.TabPane1.Margin = New Padding(6)
        Me.TabPane1.Name = "TabPane1"
        Me.TabPane1.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.TabNavigationPage1, Me.TabNavigationPage2, Me.TabNavigationPage3, Me.TabNavigationPage4, Me.TabNavigationPage6, Me.TabNavigationPage5})
        Me.TabPane1.RegularSize = New System.Drawing.Size(603, 500)
        Me.tabpanBase.SetRow(Me.TabPane1, 1)
        Me.TabPane1.SelectedPage = Me.TabNavigationPage1
        Me.TabPane1.Size = New System.Drawing.Size(603, 500)
        Me.TabPane1.TabIndex = 13
        Me.TabPane1.Text = "TabPane1"
        '
        'TabNavigationPage1
        '
        Me.TabNavigationPage1.Caption = "Engine"
        Me.TabNavigationPage1.Controls.Add(Me.gboxEnginesDetails)
        Me.TabNavigationPage1.Margin = New Padding(6)
        Me.TabNavigationPage1.Name = "TabNavigationPage1"
        Me.TabNavigationPage1.Size = New System.Drawing.Size(603, 459)
        '
        'TabNavigationPage2
        '
        Me.TabNavigationPage2.Caption = "Oils"
        Me.TabNavigationPage2.Controls.Add(Me.gboxOils)
        Me.TabNavigationPage2.Margin = New Padding(6)
        Me.TabNavigationPage2.Name = "TabNavigationPage2"
        Me.TabNavigationPage2.Size = New System.Drawing.Size(603, 459)
        '
        'TabNavigationPage3
        '
        Me.TabNavigationPage3.Caption = "Cargos"
        Me.TabNavigationPage3.Controls.Add(Me.gboxCargoes)
        Me.TabNavigationPage3.Margin = New Padding(6)
        Me.TabNavigationPage3.Name = "TabNavigationPage3"
        Me.TabNavigationPage3.Size = New System.Drawing.Size(603, 459)
        '
        'TabNavigationPage4
        '
        Me.TabNavigationPage4.Caption = "Miscellaneous"
        Me.TabNavigationPage4.Controls.Add(Me.TablePanel1)
        Me.TabNavigationPage4.Margin = New Padding(6)
        Me.TabNavigationPage4.Name = "TabNavigationPage4"
        Me.TabNavigationPage4.Size = New System.Drawing.Size(603, 459)
        '
        'TablePanel1
        '
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.chkIsTimetableVessel)
        Me.TablePanel1.Controls.Add(Me.gboxMiscellaneous)
        Me.TablePanel1.Dock = DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel1.Margin = New Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 37.19999!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(603, 459)
        Me.TablePanel1.TabIndex = 0
        '
        'TabNavigationPage5
        '
        Me.TabNavigationPage5.Caption = "Service"
        Me.TabNavigationPage5.Controls.Add(Me.cbtResetJobsReportsArchive)
        Me.TabNavigationPage5.Controls.Add(Me.cbtResetJobsDueWindows)
        Me.TabNavigationPage5.Controls.Add(Me.cbtConvertTo40)
        Me.TabNavigationPage5.Controls.Add(Me.cbtResetJobs)
        Me.TabNavigationPage5.Controls.Add(Me.cbtSolve40Problems)
        Me.TabNavigationPage5.Controls.Add(Me.cbtConvertTo52)
        Me.TabNavigationPage5.Controls.Add(Me.cbtImportSparePartsFromFile)
        Me.TabNavigationPage5.Controls.Add(Me.cbtImportAutomationFromFile)
        Me.TabNavigationPage5.Margin = New Padding(6)
        Me.TabNavigationPage5.Name = "TabNavigationPage5"
        Me.TabNavigationPage5.Size = New System.Drawing.Size(603, 459)
        '
        'cbtResetJobsReportsArchive
        '
        Me.cbtResetJobsReportsArchive.Location = New System.Drawing.Point(11, 239)
        Me.cbtResetJobsReportsArchive.Margin = New Padding(8)
        Me.cbtResetJobsReportsArchive.Name = "cbtResetJobsReportsArchive"
        Me.cbtResetJobsReportsArchive.Size = New System.Drawing.Size(261, 27)
        Me.cbtResetJobsReportsArchive.TabIndex = 14
        Me.cbtResetJobsReportsArchive.Text = "Reset jobs reports archive to not archive"
        '
        'TabNavigationPage6
        '
        Me.TabNavigationPage6.Caption = "Summary"
        Me.TabNavigationPage6.Controls.Add(Me.gboxSummary)
        Me.TabNavigationPage6.Margin = New Padding(6)
        Me.TabNavigationPage6.Name = "TabNavigationPage6"
        Me.TabNavigationPage6.Size = New System.Drawing.Size(603, 459)
        '
        'gboxSummary
        '
        Me.gboxSummary.Controls.Add(Me.chkEncloseJobsReportsSummary)
        Me.gboxSummary.Controls.Add(Me.chkEncloseROSummary)
        Me.gboxSummary.Controls.Add(Me.chkEncloseWOSummary)
        Me.gboxSummary.Controls.Add(Me.gboxSuperintendents)
        Me.gboxSummary.Controls.Add(Me.PanelControl1)
        Me.gboxSummary.Controls.Add(Me.chkIsSummary)
        Me.gboxSummary.Dock = DockStyle.Fill
        Me.gboxSummary.Location = New System.Drawing.Point(0, 0)
        Me.gboxSummary.Margin = New Padding(6)
        Me.gboxSummary.Name = "gboxSummary"
        Me.gboxSummary.Size = New System.Drawing.Size(603, 459)
        Me.gboxSummary.TabIndex = 0
        Me.gboxSummary.Text = "Summary options"
        '
        'gboxSuperintendents
        '
        Me.gboxSuperintendents.Controls.Add(Me.chkNoticeVesselSummary)
        Me.gboxSuperintendents.Controls.Add(Me.LabelControl17)
        Me.gboxSuperintendents.Controls.Add(Me.cmbgridElectricSuperintendent)
        Me.gboxSuperintendents.Controls.Add(Me.txtElectricSuperintendentEMail)
        Me.gboxSuperintendents.Controls.Add(Me.LabelControl18)
        Me.gboxSuperintendents.Controls.Add(Me.LabelControl16)
        Me.gboxSuperintendents.Controls.Add(Me.cmbgridSuperintendent)
        Me.gboxSuperintendents.Controls.Add(Me.txtSuperintendentEMail)
        Me.gboxSuperintendents.Controls.Add(Me.LabelControl12)
        Me.gboxSuperintendents.Location = New System.Drawing.Point(6, 185)
        Me.gboxSuperintendents.Margin = New Padding(6)
        Me.gboxSuperintendents.Name = "gboxSuperintendents"
        Me.gboxSuperintendents.Size = New System.Drawing.Size(588, 184)
        Me.gboxSuperintendents.TabIndex = 4
        Me.gboxSuperintendents.Text = "Superintendents"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Options.UseTextOptions = True
        Me.LabelControl17.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.Location = New System.Drawing.Point(13, 129)
        Me.LabelControl17.Margin = New Padding(8)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(247, 16)
        Me.LabelControl17.TabIndex = 90
        Me.LabelControl17.Text = "Vessel's electrical superintendent e-mail:"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Options.UseTextOptions = True
        Me.LabelControl18.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl18.Location = New System.Drawing.Point(13, 100)
        Me.LabelControl18.Margin = New Padding(8)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(247, 16)
        Me.LabelControl18.TabIndex = 87
        Me.LabelControl18.Text = "Vessel's electrical superintendent name:"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Options.UseTextOptions = True
        Me.LabelControl16.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.Location = New System.Drawing.Point(15, 68)
        Me.LabelControl16.Margin = New Padding(8)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(246, 16)
        Me.LabelControl16.TabIndex = 86
        Me.LabelControl16.Text = "Vessel's technical superintendent e-mail:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Options.UseTextOptions = True
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.Location = New System.Drawing.Point(15, 36)
        Me.LabelControl12.Margin = New Padding(8)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(246, 16)
        Me.LabelControl12.TabIndex = 83
        Me.LabelControl12.Text = "Vessel's technical superintendent name:"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.dtpSummaryNextDate)
        Me.PanelControl1.Controls.Add(Me.LabelControl19)
        Me.PanelControl1.Controls.Add(Me.dtpSummaryLastDate)
        Me.PanelControl1.Controls.Add(Me.LabelControl15)
        Me.PanelControl1.Controls.Add(Me.cmbSummaryWeekDay)
        Me.PanelControl1.Controls.Add(Me.LabelControl14)
        Me.PanelControl1.Controls.Add(Me.spinSummaryValue)
        Me.PanelControl1.Controls.Add(Me.LabelControl13)
        Me.PanelControl1.Location = New System.Drawing.Point(6, 62)
        Me.PanelControl1.Margin = New Padding(6)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(588, 118)
        Me.PanelControl1.TabIndex = 2
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Options.UseTextOptions = True
        Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.Location = New System.Drawing.Point(10, 65)
        Me.LabelControl15.Margin = New Padding(8)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(149, 16)
        Me.LabelControl15.TabIndex = 64
        Me.LabelControl15.Text = "Last summary:"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Options.UseTextOptions = True
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(18, 39)
        Me.LabelControl14.Margin = New Padding(8)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl14.TabIndex = 63
        Me.LabelControl14.Text = "Weekday for summary:"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Options.UseTextOptions = True
        Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.Location = New System.Drawing.Point(10, 12)
        Me.LabelControl13.Margin = New Padding(8)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(149, 16)
        Me.LabelControl13.TabIndex = 60
        Me.LabelControl13.Text = "Summary every weeks:"
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 572)
        Me.StackPanel1.Margin = New Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New Padding(0, 0, 12, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(615, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Propeller_32_2
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(4, 5)
        Me.picHeader.Margin = New Padding(4, 5, 4, 5)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(39, 42)
        Me.picHeader.SizeMode = PictureBoxSizeMode.Zoom
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatStyle = FlatStyle.Flat
        Me.btnHelp.Image = My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(572, 5)
        Me.btnHelp.Margin = New Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'chkShaftGenerator
        '
        Me.chkShaftGenerator.Location = New System.Drawing.Point(382, 32)
        Me.chkShaftGenerator.Margin = New Padding(8)
        Me.chkShaftGenerator.Name = "chkShaftGenerator"
        Me.chkShaftGenerator.Properties.Caption = "Shaft generator in use"
        Me.chkShaftGenerator.Size = New System.Drawing.Size(229, 24)
        Me.chkShaftGenerator.TabIndex = 4
        '
        'chkIncinerator
        '
        Me.chkIncinerator.Location = New System.Drawing.Point(222, 61)
        Me.chkIncinerator.Margin = New Padding(8)
        Me.chkIncinerator.Name = "chkIncinerator"
        Me.chkIncinerator.Properties.Caption = "Incinerator in use"
        Me.chkIncinerator.Size = New System.Drawing.Size(144, 24)
        Me.chkIncinerator.TabIndex = 3
        '
        'chkBoiler
        '
        Me.chkBoiler.Location = New System.Drawing.Point(222, 32)
        Me.chkBoiler.Margin = New Padding(8)
        Me.chkBoiler.Name = "chkBoiler"
        Me.chkBoiler.Properties.Caption = "Boiler in use"
        Me.chkBoiler.Size = New System.Drawing.Size(135, 24)
        Me.chkBoiler.TabIndex = 2
        '
        'cmbAENumber
        '
        Me.cmbAENumber.Location = New System.Drawing.Point(107, 62)
        Me.cmbAENumber.Margin = New Padding(8)
        Me.cmbAENumber.Name = "cmbAENumber"
        Me.cmbAENumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAENumber.Properties.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.cmbAENumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbAENumber.Size = New System.Drawing.Size(77, 22)
        Me.cmbAENumber.TabIndex = 1
        '
        'cmbMENumber
        '
        Me.cmbMENumber.Location = New System.Drawing.Point(107, 33)
        Me.cmbMENumber.Margin = New Padding(8)
        Me.cmbMENumber.Name = "cmbMENumber"
        Me.cmbMENumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMENumber.Properties.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.cmbMENumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbMENumber.Size = New System.Drawing.Size(77, 22)
        Me.cmbMENumber.TabIndex = 0
        '
        'chkIsTimetableVessel
        '
        Me.TablePanel1.SetColumn(Me.chkIsTimetableVessel, 0)
        Me.chkIsTimetableVessel.Location = New System.Drawing.Point(8, 8)
        Me.chkIsTimetableVessel.Margin = New Padding(8)
        Me.chkIsTimetableVessel.Name = "chkIsTimetableVessel"
        Me.chkIsTimetableVessel.Properties.Caption = "Is timetable vessel"
        Me.TablePanel1.SetRow(Me.chkIsTimetableVessel, 0)
        Me.chkIsTimetableVessel.Size = New System.Drawing.Size(587, 24)
        Me.chkIsTimetableVessel.TabIndex = 0
        '
        'chkIsFreeVolumeRequired
        '
        Me.chkIsFreeVolumeRequired.Location = New System.Drawing.Point(248, 359)
        Me.chkIsFreeVolumeRequired.Margin = New Padding(8)
        Me.chkIsFreeVolumeRequired.Name = "chkIsFreeVolumeRequired"
        Me.chkIsFreeVolumeRequired.Properties.Caption = "Free volume required"
        Me.chkIsFreeVolumeRequired.Size = New System.Drawing.Size(237, 24)
        Me.chkIsFreeVolumeRequired.TabIndex = 12
        '
        'chkIsSlipRequired
        '
        Me.chkIsSlipRequired.Location = New System.Drawing.Point(248, 332)
        Me.chkIsSlipRequired.Margin = New Padding(8)
        Me.chkIsSlipRequired.Name = "chkIsSlipRequired"
        Me.chkIsSlipRequired.Properties.Caption = "Slip required"
        Me.chkIsSlipRequired.Size = New System.Drawing.Size(237, 24)
        Me.chkIsSlipRequired.TabIndex = 11
        '
        'chkIsFuelIndexRequired
        '
        Me.chkIsFuelIndexRequired.Location = New System.Drawing.Point(248, 309)
        Me.chkIsFuelIndexRequired.Margin = New Padding(8)
        Me.chkIsFuelIndexRequired.Name = "chkIsFuelIndexRequired"
        Me.chkIsFuelIndexRequired.Properties.Caption = "Fuel index required"
        Me.chkIsFuelIndexRequired.Size = New System.Drawing.Size(237, 24)
        Me.chkIsFuelIndexRequired.TabIndex = 10
        '
        'chkIsRevolutionsRequired
        '
        Me.chkIsRevolutionsRequired.Location = New System.Drawing.Point(334, 269)
        Me.chkIsRevolutionsRequired.Margin = New Padding(8)
        Me.chkIsRevolutionsRequired.Name = "chkIsRevolutionsRequired"
        Me.chkIsRevolutionsRequired.Properties.Caption = "Required"
        Me.chkIsRevolutionsRequired.Size = New System.Drawing.Size(151, 24)
        Me.chkIsRevolutionsRequired.TabIndex = 9
        '
        'spinRevolutions
        '
        Me.spinRevolutions.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinRevolutions.Location = New System.Drawing.Point(248, 270)
        Me.spinRevolutions.Margin = New Padding(6, 2, 6, 2)
        Me.spinRevolutions.Name = "spinRevolutions"
        Me.spinRevolutions.Properties.Appearance.Options.UseTextOptions = True
        Me.spinRevolutions.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinRevolutions.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinRevolutions.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinRevolutions.Properties.MaskSettings.Set("mask", "# ##0.0")
        Me.spinRevolutions.Properties.MaxLength = 7
        Me.spinRevolutions.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spinRevolutions.Size = New System.Drawing.Size(72, 22)
        Me.spinRevolutions.TabIndex = 8
        '
        'spinSGPowerGeneration
        '
        Me.spinSGPowerGeneration.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinSGPowerGeneration.Location = New System.Drawing.Point(248, 241)
        Me.spinSGPowerGeneration.Margin = New Padding(6, 2, 6, 2)
        Me.spinSGPowerGeneration.Name = "spinSGPowerGeneration"
        Me.spinSGPowerGeneration.Properties.Appearance.Options.UseTextOptions = True
        Me.spinSGPowerGeneration.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinSGPowerGeneration.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinSGPowerGeneration.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinSGPowerGeneration.Properties.MaskSettings.Set("mask", "# ##0.0")
        Me.spinSGPowerGeneration.Properties.MaxLength = 7
        Me.spinSGPowerGeneration.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spinSGPowerGeneration.Size = New System.Drawing.Size(72, 22)
        Me.spinSGPowerGeneration.TabIndex = 7
        '
        'spinAEPowerGeneration
        '
        Me.spinAEPowerGeneration.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinAEPowerGeneration.Location = New System.Drawing.Point(248, 212)
        Me.spinAEPowerGeneration.Margin = New Padding(6, 2, 6, 2)
        Me.spinAEPowerGeneration.Name = "spinAEPowerGeneration"
        Me.spinAEPowerGeneration.Properties.Appearance.Options.UseTextOptions = True
        Me.spinAEPowerGeneration.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinAEPowerGeneration.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinAEPowerGeneration.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinAEPowerGeneration.Properties.MaskSettings.Set("mask", "# ##0.0")
        Me.spinAEPowerGeneration.Properties.MaxLength = 7
        Me.spinAEPowerGeneration.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spinAEPowerGeneration.Size = New System.Drawing.Size(72, 22)
        Me.spinAEPowerGeneration.TabIndex = 6
        '
        'spinBFOHConsumption
        '
        Me.spinBFOHConsumption.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinBFOHConsumption.Location = New System.Drawing.Point(248, 183)
        Me.spinBFOHConsumption.Margin = New Padding(6, 2, 6, 2)
        Me.spinBFOHConsumption.Name = "spinBFOHConsumption"
        Me.spinBFOHConsumption.Properties.Appearance.Options.UseTextOptions = True
        Me.spinBFOHConsumption.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinBFOHConsumption.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinBFOHConsumption.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinBFOHConsumption.Properties.MaskSettings.Set("mask", "# ##0.0")
        Me.spinBFOHConsumption.Properties.MaxLength = 7
        Me.spinBFOHConsumption.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spinBFOHConsumption.Size = New System.Drawing.Size(72, 22)
        Me.spinBFOHConsumption.TabIndex = 5
        '
        'spinAEFOHConsumption
        '
        Me.spinAEFOHConsumption.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinAEFOHConsumption.Location = New System.Drawing.Point(248, 154)
        Me.spinAEFOHConsumption.Margin = New Padding(6, 2, 6, 2)
        Me.spinAEFOHConsumption.Name = "spinAEFOHConsumption"
        Me.spinAEFOHConsumption.Properties.Appearance.Options.UseTextOptions = True
        Me.spinAEFOHConsumption.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinAEFOHConsumption.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinAEFOHConsumption.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinAEFOHConsumption.Properties.MaskSettings.Set("mask", "# ##0.0")
        Me.spinAEFOHConsumption.Properties.MaxLength = 7
        Me.spinAEFOHConsumption.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spinAEFOHConsumption.Size = New System.Drawing.Size(72, 22)
        Me.spinAEFOHConsumption.TabIndex = 4
        '
        'spinTimeDeviation
        '
        Me.spinTimeDeviation.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinTimeDeviation.Location = New System.Drawing.Point(248, 124)
        Me.spinTimeDeviation.Margin = New Padding(6, 2, 6, 2)
        Me.spinTimeDeviation.Name = "spinTimeDeviation"
        Me.spinTimeDeviation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinTimeDeviation.Properties.IsFloatValue = False
        Me.spinTimeDeviation.Properties.MaskSettings.Set("mask", "N00")
        Me.spinTimeDeviation.Properties.MaxLength = 3
        Me.spinTimeDeviation.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.spinTimeDeviation.Size = New System.Drawing.Size(72, 24)
        Me.spinTimeDeviation.TabIndex = 3
        '
        'spinDistanceDeviation
        '
        Me.spinDistanceDeviation.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinDistanceDeviation.Location = New System.Drawing.Point(248, 94)
        Me.spinDistanceDeviation.Margin = New Padding(6, 2, 6, 2)
        Me.spinDistanceDeviation.Name = "spinDistanceDeviation"
        Me.spinDistanceDeviation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinDistanceDeviation.Properties.IsFloatValue = False
        Me.spinDistanceDeviation.Properties.MaskSettings.Set("mask", "N00")
        Me.spinDistanceDeviation.Properties.MaxLength = 3
        Me.spinDistanceDeviation.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.spinDistanceDeviation.Size = New System.Drawing.Size(72, 24)
        Me.spinDistanceDeviation.TabIndex = 2
        '
        'spinStandardTime
        '
        Me.spinStandardTime.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinStandardTime.Location = New System.Drawing.Point(248, 65)
        Me.spinStandardTime.Margin = New Padding(6, 2, 6, 2)
        Me.spinStandardTime.Name = "spinStandardTime"
        Me.spinStandardTime.Properties.Appearance.Options.UseTextOptions = True
        Me.spinStandardTime.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinStandardTime.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinStandardTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinStandardTime.Properties.MaskSettings.Set("mask", "# ##0.00")
        Me.spinStandardTime.Properties.MaxLength = 7
        Me.spinStandardTime.Properties.MaxValue = New Decimal(New Integer() {24, 0, 0, 0})
        Me.spinStandardTime.Size = New System.Drawing.Size(72, 22)
        Me.spinStandardTime.TabIndex = 1
        '
        'spinStandardDistance
        '
        Me.spinStandardDistance.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinStandardDistance.Location = New System.Drawing.Point(248, 33)
        Me.spinStandardDistance.Margin = New Padding(6, 2, 6, 2)
        Me.spinStandardDistance.Name = "spinStandardDistance"
        Me.spinStandardDistance.Properties.Appearance.Options.UseTextOptions = True
        Me.spinStandardDistance.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinStandardDistance.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinStandardDistance.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinStandardDistance.Properties.MaskSettings.Set("mask", "# ##0.0")
        Me.spinStandardDistance.Properties.MaxLength = 7
        Me.spinStandardDistance.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spinStandardDistance.Size = New System.Drawing.Size(72, 22)
        Me.spinStandardDistance.TabIndex = 0
        '
        'chkEncloseJobsReportsSummary
        '
        Me.chkEncloseJobsReportsSummary.Location = New System.Drawing.Point(16, 374)
        Me.chkEncloseJobsReportsSummary.Margin = New Padding(8)
        Me.chkEncloseJobsReportsSummary.Name = "chkEncloseJobsReportsSummary"
        Me.chkEncloseJobsReportsSummary.Properties.Caption = "Enclose jobs reports to summary"
        Me.chkEncloseJobsReportsSummary.Size = New System.Drawing.Size(349, 24)
        Me.chkEncloseJobsReportsSummary.TabIndex = 5
        Me.chkEncloseJobsReportsSummary.ToolTip = "Summary will contain information about" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "not completed work orders"
        '
        'chkEncloseROSummary
        '
        Me.chkEncloseROSummary.Location = New System.Drawing.Point(16, 427)
        Me.chkEncloseROSummary.Margin = New Padding(8)
        Me.chkEncloseROSummary.Name = "chkEncloseROSummary"
        Me.chkEncloseROSummary.Properties.Caption = "Enclose requisition orders data to summary"
        Me.chkEncloseROSummary.Size = New System.Drawing.Size(342, 24)
        Me.chkEncloseROSummary.TabIndex = 7
        Me.chkEncloseROSummary.ToolTip = "Summary will contain information about " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "not completed requisition orders"
        '
        'chkEncloseWOSummary
        '
        Me.chkEncloseWOSummary.Location = New System.Drawing.Point(16, 400)
        Me.chkEncloseWOSummary.Margin = New Padding(8)
        Me.chkEncloseWOSummary.Name = "chkEncloseWOSummary"
        Me.chkEncloseWOSummary.Properties.Caption = "Enclose work orders data to summary"
        Me.chkEncloseWOSummary.Size = New System.Drawing.Size(349, 24)
        Me.chkEncloseWOSummary.TabIndex = 6
        Me.chkEncloseWOSummary.ToolTip = "Summary will contain information about" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "not completed work orders"
        '
        'chkNoticeVesselSummary
        '
        Me.chkNoticeVesselSummary.Location = New System.Drawing.Point(266, 152)
        Me.chkNoticeVesselSummary.Margin = New Padding(8)
        Me.chkNoticeVesselSummary.Name = "chkNoticeVesselSummary"
        Me.chkNoticeVesselSummary.Properties.Caption = "Notice vessel"
        Me.chkNoticeVesselSummary.Size = New System.Drawing.Size(311, 24)
        Me.chkNoticeVesselSummary.TabIndex = 91
        Me.chkNoticeVesselSummary.ToolTip = "Summary will be sent to the vessel e-mail"
        '
        'cmbgridElectricSuperintendent
        '
        Me.cmbgridElectricSuperintendent.Location = New System.Drawing.Point(266, 96)
        Me.cmbgridElectricSuperintendent.Margin = New Padding(8)
        Me.cmbgridElectricSuperintendent.Name = "cmbgridElectricSuperintendent"
        Me.cmbgridElectricSuperintendent.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(12, 12)
        Me.cmbgridElectricSuperintendent.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clear electric superintendent details selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbgridElectricSuperintendent.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 151, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 115, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 109, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 170, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 100, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 217, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 209, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 201, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 117, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 221, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 134, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 292, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 177, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 139, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 292, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 157, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 157, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 134, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 146, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 186, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbgridElectricSuperintendent.Properties.DataSource = Me.ClsMAAddressBindingSource
        Me.cmbgridElectricSuperintendent.Properties.DisplayMember = "ContactPerson"
        Me.cmbgridElectricSuperintendent.Properties.DropDownItemHeight = 96
        Me.cmbgridElectricSuperintendent.Properties.DropDownRows = 6
        Me.cmbgridElectricSuperintendent.Properties.NullText = ""
        Me.cmbgridElectricSuperintendent.Properties.NullValuePrompt = "Select electric superintendent"
        Me.cmbgridElectricSuperintendent.Properties.ShowFooter = False
        Me.cmbgridElectricSuperintendent.Properties.ShowLines = False
        Me.cmbgridElectricSuperintendent.Properties.ValueMember = "ItemStamp"
        Me.cmbgridElectricSuperintendent.Size = New System.Drawing.Size(311, 25)
        Me.cmbgridElectricSuperintendent.TabIndex = 88
        Me.cmbgridElectricSuperintendent.ToolTip = "Vessel's technical manager"
        Me.cmbgridElectricSuperintendent.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtElectricSuperintendentEMail
        '
        Me.txtElectricSuperintendentEMail.Location = New System.Drawing.Point(266, 126)
        Me.txtElectricSuperintendentEMail.Margin = New Padding(6)
        Me.txtElectricSuperintendentEMail.Name = "txtElectricSuperintendentEMail"
        Me.txtElectricSuperintendentEMail.Properties.ReadOnly = True
        Me.txtElectricSuperintendentEMail.Size = New System.Drawing.Size(311, 22)
        Me.txtElectricSuperintendentEMail.TabIndex = 89
        '
        'cmbgridSuperintendent
        '
        Me.cmbgridSuperintendent.Location = New System.Drawing.Point(266, 32)
        Me.cmbgridSuperintendent.Margin = New Padding(8)
        Me.cmbgridSuperintendent.Name = "cmbgridSuperintendent"
        Me.cmbgridSuperintendent.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions2.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(12, 12)
        Me.cmbgridSuperintendent.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Clear superintendent details selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbgridSuperintendent.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 151, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 115, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 109, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 170, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 100, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 217, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 209, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 201, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 117, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 221, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 134, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 292, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 177, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 139, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 292, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 157, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 157, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 134, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 146, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 186, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbgridSuperintendent.Properties.DataSource = Me.ClsMAAddressBindingSource
        Me.cmbgridSuperintendent.Properties.DisplayMember = "ContactPerson"
        Me.cmbgridSuperintendent.Properties.DropDownItemHeight = 96
        Me.cmbgridSuperintendent.Properties.DropDownRows = 6
        Me.cmbgridSuperintendent.Properties.NullText = ""
        Me.cmbgridSuperintendent.Properties.NullValuePrompt = "Select superintendent"
        Me.cmbgridSuperintendent.Properties.ShowFooter = False
        Me.cmbgridSuperintendent.Properties.ShowLines = False
        Me.cmbgridSuperintendent.Properties.ValueMember = "ItemStamp"
        Me.cmbgridSuperintendent.Size = New System.Drawing.Size(311, 25)
        Me.cmbgridSuperintendent.TabIndex = 84
        Me.cmbgridSuperintendent.ToolTip = "Vessel's technical manager"
        Me.cmbgridSuperintendent.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtSuperintendentEMail
        '
        Me.txtSuperintendentEMail.Location = New System.Drawing.Point(266, 65)
        Me.txtSuperintendentEMail.Margin = New Padding(6)
        Me.txtSuperintendentEMail.Name = "txtSuperintendentEMail"
        Me.txtSuperintendentEMail.Properties.ReadOnly = True
        Me.txtSuperintendentEMail.Size = New System.Drawing.Size(311, 22)
        Me.txtSuperintendentEMail.TabIndex = 85
        '
        'dtpSummaryLastDate
        '
        Me.dtpSummaryLastDate.EditValue = New Date(2023, 7, 13, 22, 58, 26, 0)
        Me.dtpSummaryLastDate.Location = New System.Drawing.Point(164, 62)
        Me.dtpSummaryLastDate.Margin = New Padding(6)
        Me.dtpSummaryLastDate.Name = "dtpSummaryLastDate"
        Me.dtpSummaryLastDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpSummaryLastDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpSummaryLastDate.Properties.MaskSettings.Set("mask", "d")
        Me.dtpSummaryLastDate.Properties.ReadOnly = True
        Me.dtpSummaryLastDate.Properties.UseMaskAsDisplayFormat = True
        Me.dtpSummaryLastDate.Size = New System.Drawing.Size(97, 22)
        Me.dtpSummaryLastDate.TabIndex = 6
        '
        'cmbSummaryWeekDay
        '
        Me.cmbSummaryWeekDay.EditValue = "Sunday"
        Me.cmbSummaryWeekDay.Location = New System.Drawing.Point(164, 36)
        Me.cmbSummaryWeekDay.Margin = New Padding(8)
        Me.cmbSummaryWeekDay.Name = "cmbSummaryWeekDay"
        Me.cmbSummaryWeekDay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSummaryWeekDay.Properties.Items.AddRange(New Object() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"})
        Me.cmbSummaryWeekDay.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSummaryWeekDay.Size = New System.Drawing.Size(97, 22)
        Me.cmbSummaryWeekDay.TabIndex = 5
        '
        'spinSummaryValue
        '
        Me.spinSummaryValue.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinSummaryValue.Location = New System.Drawing.Point(164, 8)
        Me.spinSummaryValue.Margin = New Padding(6, 2, 6, 2)
        Me.spinSummaryValue.Name = "spinSummaryValue"
        Me.spinSummaryValue.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinSummaryValue.Properties.IsFloatValue = False
        Me.spinSummaryValue.Properties.MaskSettings.Set("mask", "N00")
        Me.spinSummaryValue.Properties.MaxLength = 3
        Me.spinSummaryValue.Properties.MaxValue = New Decimal(New Integer() {12, 0, 0, 0})
        Me.spinSummaryValue.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinSummaryValue.Size = New System.Drawing.Size(71, 24)
        Me.spinSummaryValue.TabIndex = 4
        '
        'chkIsSummary
        '
        Me.chkIsSummary.Location = New System.Drawing.Point(19, 36)
        Me.chkIsSummary.Margin = New Padding(8)
        Me.chkIsSummary.Name = "chkIsSummary"
        Me.chkIsSummary.Properties.Caption = "Generate summary of vessel maintenance activities"
        Me.chkIsSummary.Size = New System.Drawing.Size(339, 24)
        Me.chkIsSummary.TabIndex = 1
        '
        'ClsMAAddressBindingSource
        '
        Me.ClsMAAddressBindingSource.DataSource = GetType(clsMAAddress)
        '
        'dtpSummaryNextDate
        '
        Me.dtpSummaryNextDate.EditValue = New Date(2023, 7, 13, 22, 58, 26, 0)
        Me.dtpSummaryNextDate.Location = New System.Drawing.Point(164, 89)
        Me.dtpSummaryNextDate.Margin = New Padding(6)
        Me.dtpSummaryNextDate.Name = "dtpSummaryNextDate"
        Me.dtpSummaryNextDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpSummaryNextDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpSummaryNextDate.Properties.MaskSettings.Set("mask", "d")
        Me.dtpSummaryNextDate.Properties.ReadOnly = True
        Me.dtpSummaryNextDate.Properties.UseMaskAsDisplayFormat = True
        Me.dtpSummaryNextDate.Size = New System.Drawing.Size(97, 22)
        Me.dtpSummaryNextDate.TabIndex = 65
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Options.UseTextOptions = True
        Me.LabelControl19.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl19.Location = New System.Drawing.Point(55, 92)
        Me.LabelControl19.Margin = New Padding(8)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl19.TabIndex = 66
        Me.LabelControl19.Text = "Next summary:"
        '
        'dlgVesselOptions
        '
        Me.AutoScaleDimensions = New SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 622)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgVesselOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Vessel options"
        CType(Me.gboxEnginesDetails, ComponentModel.ISupportInitialize).EndInit()
        Me.gboxEnginesDetails.ResumeLayout(False)
        CType(Me.dbgFuelMatrix, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxOils, ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOils.ResumeLayout(False)
        CType(Me.dbgOilsMatrix, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxCargoes, ComponentModel.ISupportInitialize).EndInit()
        Me.gboxCargoes.ResumeLayout(False)
        CType(Me.dbgCargoesMatrix, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxMiscellaneous, ComponentModel.ISupportInitialize).EndInit()
        Me.gboxMiscellaneous.ResumeLayout(False)
        CType(Me.tabpanBase, ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.TabPane1, ComponentModel.ISupportInitialize).EndInit()
        Me.TabPane1.ResumeLayout(False)
        Me.TabNavigationPage1.ResumeLayout(False)
        Me.TabNavigationPage2.ResumeLayout(False)
        Me.TabNavigationPage3.ResumeLayout(False)
        Me.TabNavigationPage4.ResumeLayout(False)
        CType(Me.TablePanel1, ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        Me.TabNavigationPage5.ResumeLayout(False)
        Me.TabNavigationPage6.ResumeLayout(False)
        CType(Me.gboxSummary, ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSummary.ResumeLayout(False)
        CType(Me.gboxSuperintendents, ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSuperintendents.ResumeLayout(False)
        CType(Me.PanelControl1, ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.StackPanel1, ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.picHeader, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShaftGenerator.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIncinerator.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBoiler.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAENumber.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMENumber.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsTimetableVessel.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsFreeVolumeRequired.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsSlipRequired.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsFuelIndexRequired.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsRevolutionsRequired.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinRevolutions.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinSGPowerGeneration.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinAEPowerGeneration.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinBFOHConsumption.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinAEFOHConsumption.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinTimeDeviation.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinDistanceDeviation.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinStandardTime.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinStandardDistance.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEncloseJobsReportsSummary.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEncloseROSummary.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEncloseWOSummary.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoticeVesselSummary.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridElectricSuperintendent.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtElectricSuperintendentEMail.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridSuperintendent.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuperintendentEMail.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSummaryLastDate.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSummaryLastDate.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSummaryWeekDay.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinSummaryValue.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsSummary.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMAAddressBindingSource, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSummaryNextDate.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSummaryNextDate.Properties, ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
