<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgDRSplit
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.txtSplitTime = New DevExpress.XtraEditors.TextEdit()
        Me.dtpSplitDate = New DevExpress.XtraEditors.DateEdit()
        Me.lblDailyReport = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxOilConsumption = New DevExpress.XtraEditors.GroupControl()
        Me.radgroupOilC = New DevExpress.XtraEditors.RadioGroup()
        Me.lblNewDRDateTimeRange1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOldDRDateTimeRange1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxCargoDischarging = New DevExpress.XtraEditors.GroupControl()
        Me.radgroupCargoD = New DevExpress.XtraEditors.RadioGroup()
        Me.lblNewDRDateTimeRange2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOldDRDateTimeRange2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxCargoLoading = New DevExpress.XtraEditors.GroupControl()
        Me.radgroupCargoL = New DevExpress.XtraEditors.RadioGroup()
        Me.lblNewDRDateTimeRange3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOldDRDateTimeRange3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.gboxOilSurvey = New DevExpress.XtraEditors.GroupControl()
        Me.radgroupOilS = New DevExpress.XtraEditors.RadioGroup()
        Me.lblNewDRDateTimeRange7 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOldDRDateTimeRange7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxOilDelivery = New DevExpress.XtraEditors.GroupControl()
        Me.radgroupOilD = New DevExpress.XtraEditors.RadioGroup()
        Me.lblNewDRDateTimeRange6 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOldDRDateTimeRange6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxFuelSurvey = New DevExpress.XtraEditors.GroupControl()
        Me.radgroupFuelS = New DevExpress.XtraEditors.RadioGroup()
        Me.lblNewDRDateTimeRange5 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOldDRDateTimeRange5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxFuelDelivery = New DevExpress.XtraEditors.GroupControl()
        Me.radgroupFuelD = New DevExpress.XtraEditors.RadioGroup()
        Me.lblNewDRDateTimeRange4 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOldDRDateTimeRange4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.txtSplitTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSplitDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSplitDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxOilConsumption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOilConsumption.SuspendLayout()
        CType(Me.radgroupOilC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxCargoDischarging, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxCargoDischarging.SuspendLayout()
        CType(Me.radgroupCargoD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxCargoLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxCargoLoading.SuspendLayout()
        CType(Me.radgroupCargoL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.gboxOilSurvey, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOilSurvey.SuspendLayout()
        CType(Me.radgroupOilS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxOilDelivery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOilDelivery.SuspendLayout()
        CType(Me.radgroupOilD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxFuelSurvey, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxFuelSurvey.SuspendLayout()
        CType(Me.radgroupFuelS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxFuelDelivery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxFuelDelivery.SuspendLayout()
        CType(Me.radgroupFuelD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.tabpanBase.SetColumn(Me.panHeader, 0)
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
        Me.tabpanBase.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(565, 55)
        Me.panHeader.TabIndex = 8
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
        Me.panCaptions.Size = New System.Drawing.Size(472, 55)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 27)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(464, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Select date and time of split and oil consumption and cargo operations."
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(464, 17)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Split daily report"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.DRSplit_32
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(4, 5)
        Me.picHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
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
        Me.btnHelp.Location = New System.Drawing.Point(528, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'gboxGeneral
        '
        Me.TablePanel1.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.txtSplitTime)
        Me.gboxGeneral.Controls.Add(Me.dtpSplitDate)
        Me.gboxGeneral.Controls.Add(Me.lblDailyReport)
        Me.gboxGeneral.Controls.Add(Me.LabelControl8)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.TablePanel1.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(563, 77)
        Me.gboxGeneral.TabIndex = 0
        Me.gboxGeneral.Text = "Split date, time"
        '
        'txtSplitTime
        '
        Me.txtSplitTime.EditValue = ""
        Me.txtSplitTime.Location = New System.Drawing.Point(407, 31)
        Me.txtSplitTime.Name = "txtSplitTime"
        Me.txtSplitTime.Properties.AdvancedModeOptions.Label = "Split time (LT)"
        Me.txtSplitTime.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSplitTime.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSplitTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSplitTime.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtSplitTime.Properties.MaskSettings.Set("mask", "90:00")
        Me.txtSplitTime.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtSplitTime.Size = New System.Drawing.Size(103, 40)
        Me.txtSplitTime.TabIndex = 1
        '
        'dtpSplitDate
        '
        Me.dtpSplitDate.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpSplitDate.Location = New System.Drawing.Point(288, 31)
        Me.dtpSplitDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpSplitDate.Name = "dtpSplitDate"
        Me.dtpSplitDate.Properties.AdvancedModeOptions.Label = "Split date"
        Me.dtpSplitDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpSplitDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpSplitDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpSplitDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpSplitDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpSplitDate.Size = New System.Drawing.Size(113, 40)
        Me.dtpSplitDate.TabIndex = 0
        '
        'lblDailyReport
        '
        Me.lblDailyReport.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.lblDailyReport.Appearance.Options.UseBackColor = True
        Me.lblDailyReport.Appearance.Options.UseTextOptions = True
        Me.lblDailyReport.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblDailyReport.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDailyReport.Location = New System.Drawing.Point(143, 52)
        Me.lblDailyReport.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDailyReport.Name = "lblDailyReport"
        Me.lblDailyReport.Size = New System.Drawing.Size(138, 16)
        Me.lblDailyReport.TabIndex = 34
        Me.lblDailyReport.Text = "08COPE-0000a"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl8.Location = New System.Drawing.Point(8, 52)
        Me.LabelControl8.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(129, 16)
        Me.LabelControl8.TabIndex = 11
        Me.LabelControl8.Text = "Daily report to split:"
        '
        'gboxOilConsumption
        '
        Me.gboxOilConsumption.Controls.Add(Me.radgroupOilC)
        Me.gboxOilConsumption.Controls.Add(Me.lblNewDRDateTimeRange1)
        Me.gboxOilConsumption.Controls.Add(Me.lblOldDRDateTimeRange1)
        Me.gboxOilConsumption.Controls.Add(Me.LabelControl1)
        Me.gboxOilConsumption.Location = New System.Drawing.Point(4, 4)
        Me.gboxOilConsumption.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxOilConsumption.Name = "gboxOilConsumption"
        Me.gboxOilConsumption.Size = New System.Drawing.Size(534, 133)
        Me.gboxOilConsumption.TabIndex = 1
        Me.gboxOilConsumption.Text = "Oil consumption split"
        '
        'radgroupOilC
        '
        Me.radgroupOilC.AutoSizeInLayoutControl = True
        Me.radgroupOilC.Location = New System.Drawing.Point(8, 53)
        Me.radgroupOilC.Name = "radgroupOilC"
        Me.radgroupOilC.Properties.Appearance.Options.UseTextOptions = True
        Me.radgroupOilC.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.radgroupOilC.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(False, Object), "08COPE-0000a", True, Nothing, "radOldDRNunber"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(False, Object), "08COPE-0000b", True, Nothing, "radNewDRNumber")})
        Me.radgroupOilC.Properties.ItemVertAlignment = DevExpress.XtraEditors.RadioItemVertAlignment.Top
        Me.radgroupOilC.Size = New System.Drawing.Size(148, 74)
        Me.radgroupOilC.TabIndex = 0
        '
        'lblNewDRDateTimeRange1
        '
        Me.lblNewDRDateTimeRange1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNewDRDateTimeRange1.Appearance.Options.UseFont = True
        Me.lblNewDRDateTimeRange1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNewDRDateTimeRange1.Location = New System.Drawing.Point(167, 95)
        Me.lblNewDRDateTimeRange1.Margin = New System.Windows.Forms.Padding(4)
        Me.lblNewDRDateTimeRange1.Name = "lblNewDRDateTimeRange1"
        Me.lblNewDRDateTimeRange1.Size = New System.Drawing.Size(318, 18)
        Me.lblNewDRDateTimeRange1.TabIndex = 5
        '
        'lblOldDRDateTimeRange1
        '
        Me.lblOldDRDateTimeRange1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOldDRDateTimeRange1.Appearance.Options.UseFont = True
        Me.lblOldDRDateTimeRange1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOldDRDateTimeRange1.Location = New System.Drawing.Point(167, 64)
        Me.lblOldDRDateTimeRange1.Margin = New System.Windows.Forms.Padding(4)
        Me.lblOldDRDateTimeRange1.Name = "lblOldDRDateTimeRange1"
        Me.lblOldDRDateTimeRange1.Size = New System.Drawing.Size(318, 18)
        Me.lblOldDRDateTimeRange1.TabIndex = 4
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(8, 30)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(498, 16)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Oils consumptions found in splited daily report. Select daily report for oils co" &
    "nsumption."
        '
        'gboxCargoDischarging
        '
        Me.gboxCargoDischarging.Controls.Add(Me.radgroupCargoD)
        Me.gboxCargoDischarging.Controls.Add(Me.lblNewDRDateTimeRange2)
        Me.gboxCargoDischarging.Controls.Add(Me.lblOldDRDateTimeRange2)
        Me.gboxCargoDischarging.Controls.Add(Me.LabelControl2)
        Me.gboxCargoDischarging.Location = New System.Drawing.Point(4, 145)
        Me.gboxCargoDischarging.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxCargoDischarging.Name = "gboxCargoDischarging"
        Me.gboxCargoDischarging.Size = New System.Drawing.Size(534, 134)
        Me.gboxCargoDischarging.TabIndex = 2
        Me.gboxCargoDischarging.Text = "Cargo discharged split"
        '
        'radgroupCargoD
        '
        Me.radgroupCargoD.AutoSizeInLayoutControl = True
        Me.radgroupCargoD.Location = New System.Drawing.Point(8, 53)
        Me.radgroupCargoD.Name = "radgroupCargoD"
        Me.radgroupCargoD.Properties.Appearance.Options.UseTextOptions = True
        Me.radgroupCargoD.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.radgroupCargoD.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(False, Object), "08COPE-0000a", True, Nothing, "radOldDRNunber"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(False, Object), "08COPE-0000b", True, Nothing, "radNewDRNumber")})
        Me.radgroupCargoD.Properties.ItemVertAlignment = DevExpress.XtraEditors.RadioItemVertAlignment.Top
        Me.radgroupCargoD.Size = New System.Drawing.Size(148, 74)
        Me.radgroupCargoD.TabIndex = 0
        '
        'lblNewDRDateTimeRange2
        '
        Me.lblNewDRDateTimeRange2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNewDRDateTimeRange2.Appearance.Options.UseFont = True
        Me.lblNewDRDateTimeRange2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNewDRDateTimeRange2.Location = New System.Drawing.Point(164, 95)
        Me.lblNewDRDateTimeRange2.Margin = New System.Windows.Forms.Padding(4)
        Me.lblNewDRDateTimeRange2.Name = "lblNewDRDateTimeRange2"
        Me.lblNewDRDateTimeRange2.Size = New System.Drawing.Size(318, 18)
        Me.lblNewDRDateTimeRange2.TabIndex = 8
        '
        'lblOldDRDateTimeRange2
        '
        Me.lblOldDRDateTimeRange2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOldDRDateTimeRange2.Appearance.Options.UseFont = True
        Me.lblOldDRDateTimeRange2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOldDRDateTimeRange2.Location = New System.Drawing.Point(167, 64)
        Me.lblOldDRDateTimeRange2.Margin = New System.Windows.Forms.Padding(4)
        Me.lblOldDRDateTimeRange2.Name = "lblOldDRDateTimeRange2"
        Me.lblOldDRDateTimeRange2.Size = New System.Drawing.Size(318, 18)
        Me.lblOldDRDateTimeRange2.TabIndex = 7
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(8, 30)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(504, 16)
        Me.LabelControl2.TabIndex = 6
        Me.LabelControl2.Text = "Cargo discharging found in splited daily report. Select daily report for cargo d" &
    "ischarging."
        '
        'gboxCargoLoading
        '
        Me.gboxCargoLoading.Controls.Add(Me.radgroupCargoL)
        Me.gboxCargoLoading.Controls.Add(Me.lblNewDRDateTimeRange3)
        Me.gboxCargoLoading.Controls.Add(Me.lblOldDRDateTimeRange3)
        Me.gboxCargoLoading.Controls.Add(Me.LabelControl3)
        Me.gboxCargoLoading.Location = New System.Drawing.Point(4, 287)
        Me.gboxCargoLoading.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxCargoLoading.Name = "gboxCargoLoading"
        Me.gboxCargoLoading.Size = New System.Drawing.Size(534, 134)
        Me.gboxCargoLoading.TabIndex = 3
        Me.gboxCargoLoading.Text = "Cargo loaded split"
        '
        'radgroupCargoL
        '
        Me.radgroupCargoL.AutoSizeInLayoutControl = True
        Me.radgroupCargoL.Location = New System.Drawing.Point(10, 53)
        Me.radgroupCargoL.Name = "radgroupCargoL"
        Me.radgroupCargoL.Properties.Appearance.Options.UseTextOptions = True
        Me.radgroupCargoL.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.radgroupCargoL.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(False, Object), "08COPE-0000a", True, Nothing, "radOldDRNunber"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(False, Object), "08COPE-0000b", True, Nothing, "radNewDRNumber")})
        Me.radgroupCargoL.Properties.ItemVertAlignment = DevExpress.XtraEditors.RadioItemVertAlignment.Top
        Me.radgroupCargoL.Size = New System.Drawing.Size(148, 74)
        Me.radgroupCargoL.TabIndex = 0
        '
        'lblNewDRDateTimeRange3
        '
        Me.lblNewDRDateTimeRange3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNewDRDateTimeRange3.Location = New System.Drawing.Point(167, 96)
        Me.lblNewDRDateTimeRange3.Margin = New System.Windows.Forms.Padding(4)
        Me.lblNewDRDateTimeRange3.Name = "lblNewDRDateTimeRange3"
        Me.lblNewDRDateTimeRange3.Size = New System.Drawing.Size(318, 18)
        Me.lblNewDRDateTimeRange3.TabIndex = 11
        '
        'lblOldDRDateTimeRange3
        '
        Me.lblOldDRDateTimeRange3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOldDRDateTimeRange3.Location = New System.Drawing.Point(168, 64)
        Me.lblOldDRDateTimeRange3.Margin = New System.Windows.Forms.Padding(4)
        Me.lblOldDRDateTimeRange3.Name = "lblOldDRDateTimeRange3"
        Me.lblOldDRDateTimeRange3.Size = New System.Drawing.Size(318, 18)
        Me.lblOldDRDateTimeRange3.TabIndex = 10
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(10, 30)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(456, 16)
        Me.LabelControl3.TabIndex = 9
        Me.LabelControl3.Text = "Cargo loading found in splited daily report. Select daily report for cargo loadi" &
    "ng."
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(381, 8)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "OK"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(475, 8)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'XtraScrollableControl1
        '
        Me.TablePanel1.SetColumn(Me.XtraScrollableControl1, 0)
        Me.XtraScrollableControl1.Controls.Add(Me.gboxOilSurvey)
        Me.XtraScrollableControl1.Controls.Add(Me.gboxOilDelivery)
        Me.XtraScrollableControl1.Controls.Add(Me.gboxFuelSurvey)
        Me.XtraScrollableControl1.Controls.Add(Me.gboxFuelDelivery)
        Me.XtraScrollableControl1.Controls.Add(Me.gboxOilConsumption)
        Me.XtraScrollableControl1.Controls.Add(Me.gboxCargoDischarging)
        Me.XtraScrollableControl1.Controls.Add(Me.gboxCargoLoading)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(4, 89)
        Me.XtraScrollableControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.TablePanel1.SetRow(Me.XtraScrollableControl1, 1)
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(563, 361)
        Me.XtraScrollableControl1.TabIndex = 9
        '
        'gboxOilSurvey
        '
        Me.gboxOilSurvey.Controls.Add(Me.radgroupOilS)
        Me.gboxOilSurvey.Controls.Add(Me.lblNewDRDateTimeRange7)
        Me.gboxOilSurvey.Controls.Add(Me.lblOldDRDateTimeRange7)
        Me.gboxOilSurvey.Controls.Add(Me.LabelControl7)
        Me.gboxOilSurvey.Location = New System.Drawing.Point(4, 855)
        Me.gboxOilSurvey.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxOilSurvey.Name = "gboxOilSurvey"
        Me.gboxOilSurvey.Size = New System.Drawing.Size(534, 134)
        Me.gboxOilSurvey.TabIndex = 7
        Me.gboxOilSurvey.Text = "Oil survey split"
        '
        'radgroupOilS
        '
        Me.radgroupOilS.AutoSizeInLayoutControl = True
        Me.radgroupOilS.Location = New System.Drawing.Point(10, 53)
        Me.radgroupOilS.Name = "radgroupOilS"
        Me.radgroupOilS.Properties.Appearance.Options.UseTextOptions = True
        Me.radgroupOilS.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.radgroupOilS.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(False, Object), "08COPE-0000a", True, Nothing, "radOldDRNunber"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(False, Object), "08COPE-0000b", True, Nothing, "radNewDRNumber")})
        Me.radgroupOilS.Properties.ItemVertAlignment = DevExpress.XtraEditors.RadioItemVertAlignment.Top
        Me.radgroupOilS.Size = New System.Drawing.Size(148, 74)
        Me.radgroupOilS.TabIndex = 0
        '
        'lblNewDRDateTimeRange7
        '
        Me.lblNewDRDateTimeRange7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNewDRDateTimeRange7.Location = New System.Drawing.Point(168, 95)
        Me.lblNewDRDateTimeRange7.Margin = New System.Windows.Forms.Padding(4)
        Me.lblNewDRDateTimeRange7.Name = "lblNewDRDateTimeRange7"
        Me.lblNewDRDateTimeRange7.Size = New System.Drawing.Size(318, 18)
        Me.lblNewDRDateTimeRange7.TabIndex = 11
        '
        'lblOldDRDateTimeRange7
        '
        Me.lblOldDRDateTimeRange7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOldDRDateTimeRange7.Location = New System.Drawing.Point(168, 64)
        Me.lblOldDRDateTimeRange7.Margin = New System.Windows.Forms.Padding(4)
        Me.lblOldDRDateTimeRange7.Name = "lblOldDRDateTimeRange7"
        Me.lblOldDRDateTimeRange7.Size = New System.Drawing.Size(318, 18)
        Me.lblOldDRDateTimeRange7.TabIndex = 10
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(10, 30)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(410, 16)
        Me.LabelControl7.TabIndex = 9
        Me.LabelControl7.Text = "Oil survey found in splited daily report. Select daily report for oil survey."
        '
        'gboxOilDelivery
        '
        Me.gboxOilDelivery.Controls.Add(Me.radgroupOilD)
        Me.gboxOilDelivery.Controls.Add(Me.lblNewDRDateTimeRange6)
        Me.gboxOilDelivery.Controls.Add(Me.lblOldDRDateTimeRange6)
        Me.gboxOilDelivery.Controls.Add(Me.LabelControl6)
        Me.gboxOilDelivery.Location = New System.Drawing.Point(4, 713)
        Me.gboxOilDelivery.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxOilDelivery.Name = "gboxOilDelivery"
        Me.gboxOilDelivery.Size = New System.Drawing.Size(534, 134)
        Me.gboxOilDelivery.TabIndex = 6
        Me.gboxOilDelivery.Text = "Oil delivery split"
        '
        'radgroupOilD
        '
        Me.radgroupOilD.AutoSizeInLayoutControl = True
        Me.radgroupOilD.Location = New System.Drawing.Point(10, 53)
        Me.radgroupOilD.Name = "radgroupOilD"
        Me.radgroupOilD.Properties.Appearance.Options.UseTextOptions = True
        Me.radgroupOilD.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.radgroupOilD.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(False, Object), "08COPE-0000a", True, Nothing, "radOldDRNunber"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(False, Object), "08COPE-0000b", True, Nothing, "radNewDRNumber")})
        Me.radgroupOilD.Properties.ItemVertAlignment = DevExpress.XtraEditors.RadioItemVertAlignment.Top
        Me.radgroupOilD.Size = New System.Drawing.Size(148, 74)
        Me.radgroupOilD.TabIndex = 0
        '
        'lblNewDRDateTimeRange6
        '
        Me.lblNewDRDateTimeRange6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNewDRDateTimeRange6.Location = New System.Drawing.Point(168, 96)
        Me.lblNewDRDateTimeRange6.Margin = New System.Windows.Forms.Padding(4)
        Me.lblNewDRDateTimeRange6.Name = "lblNewDRDateTimeRange6"
        Me.lblNewDRDateTimeRange6.Size = New System.Drawing.Size(318, 18)
        Me.lblNewDRDateTimeRange6.TabIndex = 11
        '
        'lblOldDRDateTimeRange6
        '
        Me.lblOldDRDateTimeRange6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOldDRDateTimeRange6.Location = New System.Drawing.Point(168, 64)
        Me.lblOldDRDateTimeRange6.Margin = New System.Windows.Forms.Padding(4)
        Me.lblOldDRDateTimeRange6.Name = "lblOldDRDateTimeRange6"
        Me.lblOldDRDateTimeRange6.Size = New System.Drawing.Size(318, 18)
        Me.lblOldDRDateTimeRange6.TabIndex = 10
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(10, 30)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(424, 16)
        Me.LabelControl6.TabIndex = 9
        Me.LabelControl6.Text = "Oil delivery found in splited daily report. Select daily report for oil delivery" &
    "."
        '
        'gboxFuelSurvey
        '
        Me.gboxFuelSurvey.Controls.Add(Me.radgroupFuelS)
        Me.gboxFuelSurvey.Controls.Add(Me.lblNewDRDateTimeRange5)
        Me.gboxFuelSurvey.Controls.Add(Me.lblOldDRDateTimeRange5)
        Me.gboxFuelSurvey.Controls.Add(Me.LabelControl5)
        Me.gboxFuelSurvey.Location = New System.Drawing.Point(4, 571)
        Me.gboxFuelSurvey.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxFuelSurvey.Name = "gboxFuelSurvey"
        Me.gboxFuelSurvey.Size = New System.Drawing.Size(534, 134)
        Me.gboxFuelSurvey.TabIndex = 5
        Me.gboxFuelSurvey.Text = "Fuel survey split"
        '
        'radgroupFuelS
        '
        Me.radgroupFuelS.AutoSizeInLayoutControl = True
        Me.radgroupFuelS.Location = New System.Drawing.Point(10, 53)
        Me.radgroupFuelS.Name = "radgroupFuelS"
        Me.radgroupFuelS.Properties.Appearance.Options.UseTextOptions = True
        Me.radgroupFuelS.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.radgroupFuelS.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(False, Object), "08COPE-0000a", True, Nothing, "radOldDRNunber"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(False, Object), "08COPE-0000b", True, Nothing, "radNewDRNumber")})
        Me.radgroupFuelS.Properties.ItemVertAlignment = DevExpress.XtraEditors.RadioItemVertAlignment.Top
        Me.radgroupFuelS.Size = New System.Drawing.Size(148, 74)
        Me.radgroupFuelS.TabIndex = 0
        '
        'lblNewDRDateTimeRange5
        '
        Me.lblNewDRDateTimeRange5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNewDRDateTimeRange5.Location = New System.Drawing.Point(168, 95)
        Me.lblNewDRDateTimeRange5.Margin = New System.Windows.Forms.Padding(4)
        Me.lblNewDRDateTimeRange5.Name = "lblNewDRDateTimeRange5"
        Me.lblNewDRDateTimeRange5.Size = New System.Drawing.Size(318, 18)
        Me.lblNewDRDateTimeRange5.TabIndex = 11
        '
        'lblOldDRDateTimeRange5
        '
        Me.lblOldDRDateTimeRange5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOldDRDateTimeRange5.Location = New System.Drawing.Point(168, 64)
        Me.lblOldDRDateTimeRange5.Margin = New System.Windows.Forms.Padding(4)
        Me.lblOldDRDateTimeRange5.Name = "lblOldDRDateTimeRange5"
        Me.lblOldDRDateTimeRange5.Size = New System.Drawing.Size(318, 18)
        Me.lblOldDRDateTimeRange5.TabIndex = 10
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(10, 30)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(427, 16)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "Fuel survey found in splited daily report. Select daily report for fuel survey."
        '
        'gboxFuelDelivery
        '
        Me.gboxFuelDelivery.Controls.Add(Me.radgroupFuelD)
        Me.gboxFuelDelivery.Controls.Add(Me.lblNewDRDateTimeRange4)
        Me.gboxFuelDelivery.Controls.Add(Me.lblOldDRDateTimeRange4)
        Me.gboxFuelDelivery.Controls.Add(Me.LabelControl4)
        Me.gboxFuelDelivery.Location = New System.Drawing.Point(4, 429)
        Me.gboxFuelDelivery.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxFuelDelivery.Name = "gboxFuelDelivery"
        Me.gboxFuelDelivery.Size = New System.Drawing.Size(534, 134)
        Me.gboxFuelDelivery.TabIndex = 4
        Me.gboxFuelDelivery.Text = "Fuel delivery split"
        '
        'radgroupFuelD
        '
        Me.radgroupFuelD.AutoSizeInLayoutControl = True
        Me.radgroupFuelD.Location = New System.Drawing.Point(10, 53)
        Me.radgroupFuelD.Name = "radgroupFuelD"
        Me.radgroupFuelD.Properties.Appearance.Options.UseTextOptions = True
        Me.radgroupFuelD.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.radgroupFuelD.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(False, Object), "08COPE-0000a", True, Nothing, "radOldDRNunber"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(False, Object), "08COPE-0000b", True, Nothing, "radNewDRNumber")})
        Me.radgroupFuelD.Properties.ItemVertAlignment = DevExpress.XtraEditors.RadioItemVertAlignment.Top
        Me.radgroupFuelD.Size = New System.Drawing.Size(148, 74)
        Me.radgroupFuelD.TabIndex = 0
        '
        'lblNewDRDateTimeRange4
        '
        Me.lblNewDRDateTimeRange4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNewDRDateTimeRange4.Location = New System.Drawing.Point(167, 95)
        Me.lblNewDRDateTimeRange4.Margin = New System.Windows.Forms.Padding(4)
        Me.lblNewDRDateTimeRange4.Name = "lblNewDRDateTimeRange4"
        Me.lblNewDRDateTimeRange4.Size = New System.Drawing.Size(318, 18)
        Me.lblNewDRDateTimeRange4.TabIndex = 11
        '
        'lblOldDRDateTimeRange4
        '
        Me.lblOldDRDateTimeRange4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOldDRDateTimeRange4.Location = New System.Drawing.Point(168, 64)
        Me.lblOldDRDateTimeRange4.Margin = New System.Windows.Forms.Padding(4)
        Me.lblOldDRDateTimeRange4.Name = "lblOldDRDateTimeRange4"
        Me.lblOldDRDateTimeRange4.Size = New System.Drawing.Size(318, 18)
        Me.lblOldDRDateTimeRange4.TabIndex = 10
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(10, 30)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(441, 16)
        Me.LabelControl4.TabIndex = 9
        Me.LabelControl4.Text = "Fuel delivery found in splited daily report. Select daily report for fuel deliver" &
    "y."
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(571, 564)
        Me.tabpanBase.TabIndex = 10
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 517)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(571, 44)
        Me.StackPanel1.TabIndex = 10
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 5.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxGeneral)
        Me.TablePanel1.Controls.Add(Me.XtraScrollableControl1)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 84.79994!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(571, 454)
        Me.TablePanel1.TabIndex = 9
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgDRSplit
        '
        Me.AcceptButton = Me.cbtOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(571, 564)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDRSplit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Split daily report"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.txtSplitTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSplitDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSplitDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxOilConsumption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOilConsumption.ResumeLayout(False)
        Me.gboxOilConsumption.PerformLayout()
        CType(Me.radgroupOilC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxCargoDischarging, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxCargoDischarging.ResumeLayout(False)
        Me.gboxCargoDischarging.PerformLayout()
        CType(Me.radgroupCargoD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxCargoLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxCargoLoading.ResumeLayout(False)
        Me.gboxCargoLoading.PerformLayout()
        CType(Me.radgroupCargoL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.gboxOilSurvey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOilSurvey.ResumeLayout(False)
        Me.gboxOilSurvey.PerformLayout()
        CType(Me.radgroupOilS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxOilDelivery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOilDelivery.ResumeLayout(False)
        Me.gboxOilDelivery.PerformLayout()
        CType(Me.radgroupOilD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxFuelSurvey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxFuelSurvey.ResumeLayout(False)
        Me.gboxFuelSurvey.PerformLayout()
        CType(Me.radgroupFuelS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxFuelDelivery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxFuelDelivery.ResumeLayout(False)
        Me.gboxFuelDelivery.PerformLayout()
        CType(Me.radgroupFuelD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxOilConsumption As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNewDRDateTimeRange1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOldDRDateTimeRange1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gboxCargoDischarging As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblNewDRDateTimeRange2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOldDRDateTimeRange2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gboxCargoLoading As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblNewDRDateTimeRange3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOldDRDateTimeRange3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents gboxFuelDelivery As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblNewDRDateTimeRange4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOldDRDateTimeRange4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gboxFuelSurvey As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblNewDRDateTimeRange5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOldDRDateTimeRange5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gboxOilSurvey As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblNewDRDateTimeRange7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOldDRDateTimeRange7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gboxOilDelivery As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblNewDRDateTimeRange6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOldDRDateTimeRange6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDailyReport As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtpSplitDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtSplitTime As DevExpress.XtraEditors.TextEdit
    Friend WithEvents radgroupOilC As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents radgroupCargoD As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents radgroupCargoL As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents radgroupFuelD As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents radgroupFuelS As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents radgroupOilD As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents radgroupOilS As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
