<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFuelsOperations
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFuelsOperations))
        Me.gboxCommands = New DevExpress.XtraEditors.GroupControl()
        Me.cbtEditConsumption = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSelectedTotals = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDeleteDelivery = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditDelivery = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDeleteSC = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditSC = New DevExpress.XtraEditors.SimpleButton()
        Me.chkConsumptions = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDeliveries = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSurveys = New DevExpress.XtraEditors.CheckEdit()
        Me.gboxSearch = New DevExpress.XtraEditors.GroupControl()
        Me.cmbDRNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.dtpFromDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.dtpToDate = New DevExpress.XtraEditors.DateEdit()
        Me.cbtSearchByDate = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.cbtSearchByOperation = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbFuels = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbOwnerVoyageNo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbChartererVoyageNo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtSearchByAll = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtShowAllOperations = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClearAllOperations = New DevExpress.XtraEditors.SimpleButton()
        Me.dbgOperations = New System.Windows.Forms.DataGridView()
        Me.popmnuSurveys = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditSurvey = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteSurvey = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditDelivery = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteDelivery = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditConsumption = New System.Windows.Forms.ToolStripMenuItem()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.ItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DRNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Operation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FuelName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeviceName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OperationDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.User = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comments = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gboxCommands, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxCommands.SuspendLayout()
        CType(Me.chkConsumptions.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDeliveries.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSurveys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSearch.SuspendLayout()
        CType(Me.cmbDRNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.dtpFromDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFromDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpToDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpToDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.cmbFuels.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOwnerVoyageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbChartererVoyageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgOperations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuSurveys.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gboxCommands
        '
        Me.TablePanel1.SetColumn(Me.gboxCommands, 0)
        Me.gboxCommands.Controls.Add(Me.cbtEditConsumption)
        Me.gboxCommands.Controls.Add(Me.cbtSelectedTotals)
        Me.gboxCommands.Controls.Add(Me.cbtDeleteDelivery)
        Me.gboxCommands.Controls.Add(Me.cbtEditDelivery)
        Me.gboxCommands.Controls.Add(Me.cbtDeleteSC)
        Me.gboxCommands.Controls.Add(Me.cbtEditSC)
        Me.gboxCommands.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxCommands.Location = New System.Drawing.Point(4, 4)
        Me.gboxCommands.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxCommands.Name = "gboxCommands"
        Me.TablePanel1.SetRow(Me.gboxCommands, 0)
        Me.gboxCommands.Size = New System.Drawing.Size(265, 244)
        Me.gboxCommands.TabIndex = 0
        Me.gboxCommands.Text = "Commands"
        '
        'cbtEditConsumption
        '
        Me.cbtEditConsumption.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtEditConsumption.Location = New System.Drawing.Point(6, 173)
        Me.cbtEditConsumption.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditConsumption.Name = "cbtEditConsumption"
        Me.cbtEditConsumption.Size = New System.Drawing.Size(153, 28)
        Me.cbtEditConsumption.TabIndex = 5
        Me.cbtEditConsumption.Text = "Edit consumption"
        Me.cbtEditConsumption.ToolTip = "Edit selected consumption in allowed date range"
        Me.cbtEditConsumption.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSelectedTotals
        '
        Me.cbtSelectedTotals.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtSelectedTotals.Location = New System.Drawing.Point(6, 209)
        Me.cbtSelectedTotals.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSelectedTotals.Name = "cbtSelectedTotals"
        Me.cbtSelectedTotals.Size = New System.Drawing.Size(206, 28)
        Me.cbtSelectedTotals.TabIndex = 4
        Me.cbtSelectedTotals.Text = "Operations report - for selection"
        Me.ttInfo.SetToolTip(Me.cbtSelectedTotals, "Generates operations report for selected event")
        Me.cbtSelectedTotals.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtDeleteDelivery
        '
        Me.cbtDeleteDelivery.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtDeleteDelivery.Location = New System.Drawing.Point(6, 137)
        Me.cbtDeleteDelivery.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDeleteDelivery.Name = "cbtDeleteDelivery"
        Me.cbtDeleteDelivery.Size = New System.Drawing.Size(153, 28)
        Me.cbtDeleteDelivery.TabIndex = 3
        Me.cbtDeleteDelivery.Text = "Delete delivery"
        Me.cbtDeleteDelivery.ToolTip = "Delete selected delivery in allowed date range"
        Me.cbtDeleteDelivery.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEditDelivery
        '
        Me.cbtEditDelivery.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtEditDelivery.Location = New System.Drawing.Point(6, 101)
        Me.cbtEditDelivery.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditDelivery.Name = "cbtEditDelivery"
        Me.cbtEditDelivery.Size = New System.Drawing.Size(153, 28)
        Me.cbtEditDelivery.TabIndex = 2
        Me.cbtEditDelivery.Text = "Edit delivery"
        Me.cbtEditDelivery.ToolTip = "Edit selected delivery in allowed date range"
        Me.cbtEditDelivery.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtDeleteSC
        '
        Me.cbtDeleteSC.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtDeleteSC.Location = New System.Drawing.Point(6, 65)
        Me.cbtDeleteSC.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDeleteSC.Name = "cbtDeleteSC"
        Me.cbtDeleteSC.Size = New System.Drawing.Size(153, 28)
        Me.cbtDeleteSC.TabIndex = 1
        Me.cbtDeleteSC.Text = "Delete survey correction"
        Me.cbtDeleteSC.ToolTip = "Delete selected survey correction in allowed date range"
        Me.cbtDeleteSC.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEditSC
        '
        Me.cbtEditSC.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtEditSC.Location = New System.Drawing.Point(6, 30)
        Me.cbtEditSC.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditSC.Name = "cbtEditSC"
        Me.cbtEditSC.Size = New System.Drawing.Size(153, 28)
        Me.cbtEditSC.TabIndex = 0
        Me.cbtEditSC.Text = "Edit survey correction"
        Me.cbtEditSC.ToolTip = "Edit selected survey correction in allowed date range"
        Me.cbtEditSC.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'chkConsumptions
        '
        Me.chkConsumptions.EditValue = True
        Me.chkConsumptions.Location = New System.Drawing.Point(71, 6)
        Me.chkConsumptions.Name = "chkConsumptions"
        Me.chkConsumptions.Properties.Appearance.Options.UseTextOptions = True
        Me.chkConsumptions.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkConsumptions.Properties.Caption = "Fuel consumptions"
        Me.chkConsumptions.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkConsumptions.Size = New System.Drawing.Size(149, 24)
        Me.chkConsumptions.TabIndex = 0
        '
        'chkDeliveries
        '
        Me.chkDeliveries.EditValue = True
        Me.chkDeliveries.Location = New System.Drawing.Point(70, 36)
        Me.chkDeliveries.Name = "chkDeliveries"
        Me.chkDeliveries.Properties.Appearance.Options.UseTextOptions = True
        Me.chkDeliveries.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkDeliveries.Properties.Caption = "Fuel deliveries"
        Me.chkDeliveries.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkDeliveries.Size = New System.Drawing.Size(149, 24)
        Me.chkDeliveries.TabIndex = 1
        '
        'chkSurveys
        '
        Me.chkSurveys.EditValue = True
        Me.chkSurveys.Location = New System.Drawing.Point(72, 66)
        Me.chkSurveys.Name = "chkSurveys"
        Me.chkSurveys.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSurveys.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkSurveys.Properties.Caption = "Fuel surveys"
        Me.chkSurveys.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkSurveys.Size = New System.Drawing.Size(147, 24)
        Me.chkSurveys.TabIndex = 2
        '
        'gboxSearch
        '
        Me.TablePanel1.SetColumn(Me.gboxSearch, 0)
        Me.gboxSearch.Controls.Add(Me.cmbDRNumber)
        Me.gboxSearch.Controls.Add(Me.PanelControl2)
        Me.gboxSearch.Controls.Add(Me.PanelControl1)
        Me.gboxSearch.Controls.Add(Me.cmbFuels)
        Me.gboxSearch.Controls.Add(Me.cmbOwnerVoyageNo)
        Me.gboxSearch.Controls.Add(Me.cmbChartererVoyageNo)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByAll)
        Me.gboxSearch.Controls.Add(Me.cbtShowAllOperations)
        Me.gboxSearch.Controls.Add(Me.cbtClearAllOperations)
        Me.gboxSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxSearch.Location = New System.Drawing.Point(4, 256)
        Me.gboxSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxSearch.Name = "gboxSearch"
        Me.TablePanel1.SetRow(Me.gboxSearch, 1)
        Me.gboxSearch.Size = New System.Drawing.Size(265, 468)
        Me.gboxSearch.TabIndex = 1
        Me.gboxSearch.Text = "Filters"
        '
        'cmbDRNumber
        '
        Me.cmbDRNumber.Location = New System.Drawing.Point(6, 353)
        Me.cmbDRNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDRNumber.Name = "cmbDRNumber"
        Me.cmbDRNumber.Properties.AdvancedModeOptions.Label = "Daily report number"
        EditorButtonImageOptions1.Image = My.Resources.Resources.Loope_16
        Me.cmbDRNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbDRNumber.Properties.MaxLength = 20
        Me.cmbDRNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbDRNumber.Size = New System.Drawing.Size(253, 40)
        Me.cmbDRNumber.TabIndex = 5
        Me.cmbDRNumber.ToolTip = "Search for daily report number"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.dtpFromDate)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.dtpToDate)
        Me.PanelControl2.Controls.Add(Me.cbtSearchByDate)
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Location = New System.Drawing.Point(6, 181)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(253, 67)
        Me.PanelControl2.TabIndex = 2
        '
        'dtpFromDate
        '
        Me.dtpFromDate.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpFromDate.Location = New System.Drawing.Point(105, 6)
        Me.dtpFromDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpFromDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFromDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpFromDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpFromDate.Size = New System.Drawing.Size(108, 22)
        Me.dtpFromDate.TabIndex = 0
        Me.dtpFromDate.ToolTip = "Operations from date"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl2.Location = New System.Drawing.Point(21, 9)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl2.TabIndex = 6
        Me.LabelControl2.Text = "From date:"
        '
        'dtpToDate
        '
        Me.dtpToDate.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpToDate.Location = New System.Drawing.Point(105, 38)
        Me.dtpToDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpToDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpToDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpToDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpToDate.Size = New System.Drawing.Size(108, 22)
        Me.dtpToDate.TabIndex = 1
        Me.dtpToDate.ToolTip = "Operations to date"
        '
        'cbtSearchByDate
        '
        Me.cbtSearchByDate.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByDate.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtSearchByDate.Location = New System.Drawing.Point(220, 20)
        Me.cbtSearchByDate.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByDate.Name = "cbtSearchByDate"
        Me.cbtSearchByDate.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByDate.TabIndex = 2
        Me.cbtSearchByDate.ToolTip = "Search for specified date range only"
        Me.cbtSearchByDate.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl3.Location = New System.Drawing.Point(21, 41)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl3.TabIndex = 39
        Me.LabelControl3.Text = "To date:"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.chkConsumptions)
        Me.PanelControl1.Controls.Add(Me.chkDeliveries)
        Me.PanelControl1.Controls.Add(Me.cbtSearchByOperation)
        Me.PanelControl1.Controls.Add(Me.chkSurveys)
        Me.PanelControl1.Location = New System.Drawing.Point(6, 80)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(253, 94)
        Me.PanelControl1.TabIndex = 1
        '
        'cbtSearchByOperation
        '
        Me.cbtSearchByOperation.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByOperation.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtSearchByOperation.Location = New System.Drawing.Point(220, 34)
        Me.cbtSearchByOperation.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByOperation.Name = "cbtSearchByOperation"
        Me.cbtSearchByOperation.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByOperation.TabIndex = 3
        Me.cbtSearchByOperation.ToolTip = "Search for specified fuel operations only"
        Me.cbtSearchByOperation.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbFuels
        '
        Me.cmbFuels.Location = New System.Drawing.Point(6, 32)
        Me.cmbFuels.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFuels.Name = "cmbFuels"
        Me.cmbFuels.Properties.AdvancedModeOptions.Label = "Fuel"
        EditorButtonImageOptions2.Image = My.Resources.Resources.Loope_16
        Me.cmbFuels.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbFuels.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFuels.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbFuels.Size = New System.Drawing.Size(253, 40)
        Me.cmbFuels.TabIndex = 0
        Me.cmbFuels.ToolTip = "Search for specified fuel"
        '
        'cmbOwnerVoyageNo
        '
        Me.cmbOwnerVoyageNo.Location = New System.Drawing.Point(6, 255)
        Me.cmbOwnerVoyageNo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbOwnerVoyageNo.Name = "cmbOwnerVoyageNo"
        Me.cmbOwnerVoyageNo.Properties.AdvancedModeOptions.Label = "Owner voyage number"
        EditorButtonImageOptions3.Image = My.Resources.Resources.Loope_16
        Me.cmbOwnerVoyageNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbOwnerVoyageNo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbOwnerVoyageNo.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbOwnerVoyageNo.Size = New System.Drawing.Size(253, 40)
        Me.cmbOwnerVoyageNo.TabIndex = 3
        Me.cmbOwnerVoyageNo.ToolTip = "Search for owner voyage number"
        '
        'cmbChartererVoyageNo
        '
        Me.cmbChartererVoyageNo.Location = New System.Drawing.Point(6, 305)
        Me.cmbChartererVoyageNo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbChartererVoyageNo.Name = "cmbChartererVoyageNo"
        Me.cmbChartererVoyageNo.Properties.AdvancedModeOptions.Label = "Charterer voyage number"
        EditorButtonImageOptions4.Image = My.Resources.Resources.Loope_16
        Me.cmbChartererVoyageNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbChartererVoyageNo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbChartererVoyageNo.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbChartererVoyageNo.Size = New System.Drawing.Size(253, 40)
        Me.cmbChartererVoyageNo.TabIndex = 4
        Me.cmbChartererVoyageNo.ToolTip = "Search for charterer voyage number"
        '
        'cbtSearchByAll
        '
        Me.cbtSearchByAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtSearchByAll.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByAll.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtSearchByAll.Location = New System.Drawing.Point(107, 431)
        Me.cbtSearchByAll.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByAll.Name = "cbtSearchByAll"
        Me.cbtSearchByAll.Size = New System.Drawing.Size(152, 28)
        Me.cbtSearchByAll.TabIndex = 6
        Me.cbtSearchByAll.Text = "Search all filters"
        Me.cbtSearchByAll.ToolTip = "Search operations by all filters"
        Me.cbtSearchByAll.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtShowAllOperations
        '
        Me.cbtShowAllOperations.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtShowAllOperations.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtShowAllOperations.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtShowAllOperations.Location = New System.Drawing.Point(6, 431)
        Me.cbtShowAllOperations.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowAllOperations.Name = "cbtShowAllOperations"
        Me.cbtShowAllOperations.Size = New System.Drawing.Size(93, 28)
        Me.cbtShowAllOperations.TabIndex = 7
        Me.cbtShowAllOperations.Text = "Show all"
        Me.cbtShowAllOperations.ToolTip = "Show all operations"
        Me.cbtShowAllOperations.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtClearAllOperations
        '
        Me.cbtClearAllOperations.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtClearAllOperations.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtClearAllOperations.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtClearAllOperations.Location = New System.Drawing.Point(6, 398)
        Me.cbtClearAllOperations.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClearAllOperations.Name = "cbtClearAllOperations"
        Me.cbtClearAllOperations.Size = New System.Drawing.Size(93, 28)
        Me.cbtClearAllOperations.TabIndex = 8
        Me.cbtClearAllOperations.Text = "Clear all"
        Me.cbtClearAllOperations.ToolTip = "Clear all filters"
        Me.cbtClearAllOperations.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'dbgOperations
        '
        Me.dbgOperations.AllowUserToAddRows = False
        Me.dbgOperations.AllowUserToDeleteRows = False
        Me.dbgOperations.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgOperations.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgOperations.ColumnHeadersHeight = 29
        Me.dbgOperations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgOperations.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemStamp, Me.DRNumber, Me.Operation, Me.FuelName, Me.DeviceName, Me.OperationDate, Me.Quantity, Me.User, Me.Comments})
        Me.dbgOperations.ContextMenuStrip = Me.popmnuSurveys
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgOperations.DefaultCellStyle = DataGridViewCellStyle1
        Me.dbgOperations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgOperations.Location = New System.Drawing.Point(2, 28)
        Me.dbgOperations.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgOperations.MultiSelect = False
        Me.dbgOperations.Name = "dbgOperations"
        Me.dbgOperations.RowHeadersVisible = False
        Me.dbgOperations.RowHeadersWidth = 51
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgOperations.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dbgOperations.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgOperations.Size = New System.Drawing.Size(749, 692)
        Me.dbgOperations.TabIndex = 18
        '
        'popmnuSurveys
        '
        Me.popmnuSurveys.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuSurveys.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditSurvey, Me.DeleteSurvey, Me.ToolStripSeparator1, Me.EditDelivery, Me.DeleteDelivery, Me.ToolStripSeparator2, Me.EditConsumption})
        Me.popmnuSurveys.Name = "popmnuPositions"
        Me.popmnuSurveys.Size = New System.Drawing.Size(243, 146)
        '
        'EditSurvey
        '
        Me.EditSurvey.Image = My.Resources.Resources.FuelSu_32
        Me.EditSurvey.Name = "EditSurvey"
        Me.EditSurvey.Size = New System.Drawing.Size(242, 26)
        Me.EditSurvey.Text = "Edit survey correction"
        '
        'DeleteSurvey
        '
        Me.DeleteSurvey.Image = My.Resources.Resources.Cross_32
        Me.DeleteSurvey.Name = "DeleteSurvey"
        Me.DeleteSurvey.Size = New System.Drawing.Size(242, 26)
        Me.DeleteSurvey.Text = "Delete survey correction"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(239, 6)
        '
        'EditDelivery
        '
        Me.EditDelivery.Image = My.Resources.Resources.FuelOp_32
        Me.EditDelivery.Name = "EditDelivery"
        Me.EditDelivery.Size = New System.Drawing.Size(242, 26)
        Me.EditDelivery.Text = "Edit delivery"
        '
        'DeleteDelivery
        '
        Me.DeleteDelivery.Image = My.Resources.Resources.Cross_32
        Me.DeleteDelivery.Name = "DeleteDelivery"
        Me.DeleteDelivery.Size = New System.Drawing.Size(242, 26)
        Me.DeleteDelivery.Text = "Delete delivery"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(239, 6)
        '
        'EditConsumption
        '
        Me.EditConsumption.Image = My.Resources.Resources.FuelOp_16
        Me.EditConsumption.Name = "EditConsumption"
        Me.EditConsumption.Size = New System.Drawing.Size(242, 26)
        Me.EditConsumption.Text = "Edit consumption"
        '
        'ttInfo
        '
        Me.ttInfo.AutoPopDelay = 5000
        Me.ttInfo.InitialDelay = 2000
        Me.ttInfo.ReshowDelay = 100
        Me.ttInfo.ShowAlways = True
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 273.2598!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 45.94!)})
        Me.tabpanBase.Controls.Add(Me.gboxX)
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1032, 728)
        Me.tabpanBase.TabIndex = 15
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 1)
        Me.gboxX.Controls.Add(Me.dbgOperations)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(276, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(753, 722)
        Me.gboxX.TabIndex = 19
        Me.gboxX.Text = "Operations"
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxCommands)
        Me.TablePanel1.Controls.Add(Me.gboxSearch)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 0)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 62.79996!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 475.5987!)})
        Me.TablePanel1.Size = New System.Drawing.Size(273, 728)
        Me.TablePanel1.TabIndex = 0
        '
        'ItemStamp
        '
        Me.ItemStamp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
        Me.ItemStamp.Frozen = True
        Me.ItemStamp.HeaderText = "ItemStamp"
        Me.ItemStamp.MaxInputLength = 100
        Me.ItemStamp.MinimumWidth = 100
        Me.ItemStamp.Name = "ItemStamp"
        Me.ItemStamp.ReadOnly = True
        Me.ItemStamp.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ItemStamp.Visible = False
        '
        'DRNumber
        '
        Me.DRNumber.FillWeight = 90.0!
        Me.DRNumber.Frozen = True
        Me.DRNumber.HeaderText = "Daily Report"
        Me.DRNumber.MinimumWidth = 90
        Me.DRNumber.Name = "DRNumber"
        Me.DRNumber.ReadOnly = True
        Me.DRNumber.Width = 90
        '
        'Operation
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Operation.DefaultCellStyle = DataGridViewCellStyle3
        Me.Operation.FillWeight = 70.0!
        Me.Operation.Frozen = True
        Me.Operation.HeaderText = "Operation"
        Me.Operation.MaxInputLength = 20
        Me.Operation.MinimumWidth = 70
        Me.Operation.Name = "Operation"
        Me.Operation.ReadOnly = True
        Me.Operation.Width = 70
        '
        'FuelName
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FuelName.DefaultCellStyle = DataGridViewCellStyle4
        Me.FuelName.HeaderText = "Fuel"
        Me.FuelName.MinimumWidth = 80
        Me.FuelName.Name = "FuelName"
        Me.FuelName.ReadOnly = True
        Me.FuelName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FuelName.Width = 80
        '
        'DeviceName
        '
        Me.DeviceName.FillWeight = 80.0!
        Me.DeviceName.HeaderText = "Device"
        Me.DeviceName.MaxInputLength = 20
        Me.DeviceName.MinimumWidth = 80
        Me.DeviceName.Name = "DeviceName"
        Me.DeviceName.ReadOnly = True
        Me.DeviceName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DeviceName.Width = 80
        '
        'OperationDate
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OperationDate.DefaultCellStyle = DataGridViewCellStyle5
        Me.OperationDate.FillWeight = 120.0!
        Me.OperationDate.HeaderText = "Operation date"
        Me.OperationDate.MaxInputLength = 20
        Me.OperationDate.MinimumWidth = 120
        Me.OperationDate.Name = "OperationDate"
        Me.OperationDate.ReadOnly = True
        Me.OperationDate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OperationDate.Width = 120
        '
        'Quantity
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Quantity.DefaultCellStyle = DataGridViewCellStyle6
        Me.Quantity.HeaderText = "Quantity [kg]"
        Me.Quantity.MinimumWidth = 80
        Me.Quantity.Name = "Quantity"
        Me.Quantity.ReadOnly = True
        Me.Quantity.Width = 80
        '
        'User
        '
        Me.User.FillWeight = 200.0!
        Me.User.HeaderText = "User"
        Me.User.MinimumWidth = 100
        Me.User.Name = "User"
        Me.User.ReadOnly = True
        Me.User.Width = 200
        '
        'Comments
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Comments.DefaultCellStyle = DataGridViewCellStyle7
        Me.Comments.HeaderText = "Comments"
        Me.Comments.MaxInputLength = 8000
        Me.Comments.MinimumWidth = 170
        Me.Comments.Name = "Comments"
        Me.Comments.ReadOnly = True
        Me.Comments.Width = 170
        '
        'frmFuelsOperations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1032, 728)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmFuelsOperations.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1034, 768)
        Me.Name = "frmFuelsOperations"
        Me.Text = "Fuels operations"
        CType(Me.gboxCommands, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxCommands.ResumeLayout(False)
        CType(Me.chkConsumptions.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDeliveries.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSurveys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSearch.ResumeLayout(False)
        CType(Me.cmbDRNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.dtpFromDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFromDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpToDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpToDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.cmbFuels.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOwnerVoyageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbChartererVoyageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgOperations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuSurveys.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents popmnuSurveys As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditSurvey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteSurvey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dbgOperations As System.Windows.Forms.DataGridView
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditDelivery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteDelivery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gboxCommands As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtDeleteDelivery As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEditDelivery As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDeleteSC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEditSC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByOperation As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSelectedTotals As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByDate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClearAllOperations As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtShowAllOperations As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxSearch As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbFuels As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbOwnerVoyageNo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbChartererVoyageNo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkConsumptions As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDeliveries As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSurveys As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents dtpFromDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpToDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbDRNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cbtEditConsumption As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditConsumption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemStamp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DRNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Operation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FuelName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DeviceName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OperationDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents User As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comments As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
