<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPrintoutLabels
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgPrintoutLabels))
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.rbtgroupFilterComponent = New DevExpress.XtraEditors.RadioGroup()
        Me.panPartsListForComponents = New DevExpress.XtraEditors.PanelControl()
        Me.lookupComponentNumber = New DevExpress.XtraEditors.LookUpEdit()
        Me.ClsMAComponentBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.chkWithSubcomponents = New DevExpress.XtraEditors.CheckEdit()
        Me.panPartsListForNumbers = New DevExpress.XtraEditors.PanelControl()
        Me.cmbNumberTo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNumberFrom = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gboxPaperDetails = New DevExpress.XtraEditors.GroupControl()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel3 = New DevExpress.Utils.Layout.TablePanel()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblNumberOfLabels = New DevExpress.XtraEditors.LabelControl()
        Me.cmbLabelsPaperLayout = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.SvgImageCollection32 = New DevExpress.Utils.SvgImageCollection(Me.components)
        Me.svgboxPaperLayout = New DevExpress.XtraEditors.SvgImageBox()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.rbtgroupFilterComponent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panPartsListForComponents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPartsListForComponents.SuspendLayout()
        CType(Me.lookupComponentNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMAComponentBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWithSubcomponents.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panPartsListForNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPartsListForNumbers.SuspendLayout()
        CType(Me.cmbNumberTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumberFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxPaperDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxPaperDetails.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.TablePanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel3.SuspendLayout()
        CType(Me.cmbLabelsPaperLayout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SvgImageCollection32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.svgboxPaperLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Margin = New System.Windows.Forms.Padding(4)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(602, 764)
        Me.tabpanBase.TabIndex = 5
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxGeneral)
        Me.TablePanel1.Controls.Add(Me.gboxPaperDetails)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 246.0004!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(602, 654)
        Me.TablePanel1.TabIndex = 1
        '
        'gboxGeneral
        '
        Me.TablePanel1.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.rbtgroupFilterComponent)
        Me.gboxGeneral.Controls.Add(Me.panPartsListForComponents)
        Me.gboxGeneral.Controls.Add(Me.panPartsListForNumbers)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(5, 5)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(5)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.TablePanel1.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(592, 236)
        Me.gboxGeneral.TabIndex = 1
        Me.gboxGeneral.Text = "Labels for parts list/parts for component"
        '
        'rbtgroupFilterComponent
        '
        Me.rbtgroupFilterComponent.Location = New System.Drawing.Point(4, 38)
        Me.rbtgroupFilterComponent.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtgroupFilterComponent.Name = "rbtgroupFilterComponent"
        Me.rbtgroupFilterComponent.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Parts list for component", True, Nothing, "rbtListComponents"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Parts list (from/to)", True, Nothing, "rbtPartsFromTo")})
        Me.rbtgroupFilterComponent.Size = New System.Drawing.Size(580, 73)
        Me.rbtgroupFilterComponent.TabIndex = 0
        '
        'panPartsListForComponents
        '
        Me.panPartsListForComponents.Controls.Add(Me.lookupComponentNumber)
        Me.panPartsListForComponents.Controls.Add(Me.chkWithSubcomponents)
        Me.panPartsListForComponents.Location = New System.Drawing.Point(312, 120)
        Me.panPartsListForComponents.Margin = New System.Windows.Forms.Padding(5)
        Me.panPartsListForComponents.Name = "panPartsListForComponents"
        Me.panPartsListForComponents.Size = New System.Drawing.Size(271, 108)
        Me.panPartsListForComponents.TabIndex = 2
        '
        'lookupComponentNumber
        '
        Me.lookupComponentNumber.EditValue = ""
        Me.lookupComponentNumber.Location = New System.Drawing.Point(8, 8)
        Me.lookupComponentNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.lookupComponentNumber.Name = "lookupComponentNumber"
        Me.lookupComponentNumber.Properties.AdvancedModeOptions.Label = "Component number"
        Me.lookupComponentNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.lookupComponentNumber.Properties.CaseSensitiveSearch = True
        Me.lookupComponentNumber.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentNumber", "Component Number", 125, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[False]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentTitleEng", "Component Title Eng", 250, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[False])})
        Me.lookupComponentNumber.Properties.DataSource = Me.ClsMAComponentBindingSource
        Me.lookupComponentNumber.Properties.DisplayMember = "ComponentNumber"
        Me.lookupComponentNumber.Properties.EditValueChangedDelay = 1000
        Me.lookupComponentNumber.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.lookupComponentNumber.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.lookupComponentNumber.Properties.ShowFooter = False
        Me.lookupComponentNumber.Properties.ShowHeader = False
        Me.lookupComponentNumber.Properties.ShowLines = False
        Me.lookupComponentNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.lookupComponentNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.lookupComponentNumber.Properties.ValueMember = "ComponentNumber"
        Me.lookupComponentNumber.Size = New System.Drawing.Size(257, 40)
        Me.lookupComponentNumber.TabIndex = 0
        '
        'ClsMAComponentBindingSource
        '
        Me.ClsMAComponentBindingSource.DataSource = GetType(IXNOVO.clsMAComponent)
        '
        'chkWithSubcomponents
        '
        Me.chkWithSubcomponents.EditValue = True
        Me.chkWithSubcomponents.Location = New System.Drawing.Point(7, 57)
        Me.chkWithSubcomponents.Margin = New System.Windows.Forms.Padding(5)
        Me.chkWithSubcomponents.Name = "chkWithSubcomponents"
        Me.chkWithSubcomponents.Properties.Appearance.Options.UseTextOptions = True
        Me.chkWithSubcomponents.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkWithSubcomponents.Properties.Caption = "Enclose subcomponents"
        Me.chkWithSubcomponents.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkWithSubcomponents.Size = New System.Drawing.Size(255, 24)
        Me.chkWithSubcomponents.TabIndex = 1
        '
        'panPartsListForNumbers
        '
        Me.panPartsListForNumbers.Controls.Add(Me.cmbNumberTo)
        Me.panPartsListForNumbers.Controls.Add(Me.cmbNumberFrom)
        Me.panPartsListForNumbers.Location = New System.Drawing.Point(4, 120)
        Me.panPartsListForNumbers.Margin = New System.Windows.Forms.Padding(5)
        Me.panPartsListForNumbers.Name = "panPartsListForNumbers"
        Me.panPartsListForNumbers.Size = New System.Drawing.Size(298, 108)
        Me.panPartsListForNumbers.TabIndex = 1
        '
        'cmbNumberTo
        '
        Me.cmbNumberTo.EditValue = ""
        Me.cmbNumberTo.Location = New System.Drawing.Point(10, 58)
        Me.cmbNumberTo.Margin = New System.Windows.Forms.Padding(5)
        Me.cmbNumberTo.Name = "cmbNumberTo"
        Me.cmbNumberTo.Properties.AdvancedModeOptions.Label = "To part number"
        Me.cmbNumberTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cmbNumberTo.Properties.CaseSensitiveSearch = True
        Me.cmbNumberTo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbNumberTo.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbNumberTo.Size = New System.Drawing.Size(278, 40)
        Me.cmbNumberTo.TabIndex = 1
        '
        'cmbNumberFrom
        '
        Me.cmbNumberFrom.EditValue = ""
        Me.cmbNumberFrom.Location = New System.Drawing.Point(10, 8)
        Me.cmbNumberFrom.Margin = New System.Windows.Forms.Padding(5)
        Me.cmbNumberFrom.Name = "cmbNumberFrom"
        Me.cmbNumberFrom.Properties.AdvancedModeOptions.Label = "From part number"
        Me.cmbNumberFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cmbNumberFrom.Properties.CaseSensitiveSearch = True
        Me.cmbNumberFrom.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbNumberFrom.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbNumberFrom.Size = New System.Drawing.Size(278, 40)
        Me.cmbNumberFrom.TabIndex = 0
        '
        'gboxPaperDetails
        '
        Me.TablePanel1.SetColumn(Me.gboxPaperDetails, 0)
        Me.gboxPaperDetails.Controls.Add(Me.TablePanel2)
        Me.gboxPaperDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxPaperDetails.Location = New System.Drawing.Point(5, 251)
        Me.gboxPaperDetails.Margin = New System.Windows.Forms.Padding(5)
        Me.gboxPaperDetails.Name = "gboxPaperDetails"
        Me.TablePanel1.SetRow(Me.gboxPaperDetails, 1)
        Me.gboxPaperDetails.Size = New System.Drawing.Size(592, 398)
        Me.gboxPaperDetails.TabIndex = 2
        Me.gboxPaperDetails.Text = "Label paper layout details"
        '
        'TablePanel2
        '
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 24.68!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 35.32!)})
        Me.TablePanel2.Controls.Add(Me.TablePanel3)
        Me.TablePanel2.Controls.Add(Me.svgboxPaperLayout)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(2, 28)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(4)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(588, 368)
        Me.TablePanel2.TabIndex = 0
        '
        'TablePanel3
        '
        Me.TablePanel2.SetColumn(Me.TablePanel3, 0)
        Me.TablePanel3.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel3.Controls.Add(Me.LabelControl2)
        Me.TablePanel3.Controls.Add(Me.LabelControl1)
        Me.TablePanel3.Controls.Add(Me.lblNumberOfLabels)
        Me.TablePanel3.Controls.Add(Me.cmbLabelsPaperLayout)
        Me.TablePanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel3.Location = New System.Drawing.Point(4, 4)
        Me.TablePanel3.Margin = New System.Windows.Forms.Padding(4)
        Me.TablePanel3.Name = "TablePanel3"
        Me.TablePanel2.SetRow(Me.TablePanel3, 0)
        Me.TablePanel3.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 15.60001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 64.39998!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Separator, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel3.Size = New System.Drawing.Size(234, 360)
        Me.TablePanel3.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.TablePanel3.SetColumn(Me.LabelControl2, 0)
        Me.LabelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl2.Location = New System.Drawing.Point(3, 149)
        Me.LabelControl2.Name = "LabelControl2"
        Me.TablePanel3.SetRow(Me.LabelControl2, 5)
        Me.LabelControl2.Size = New System.Drawing.Size(228, 32)
        ToolTipTitleItem1.Icon = CType(resources.GetObject("ToolTipTitleItem1.Icon"), System.Drawing.Icon)
        ToolTipTitleItem1.Text = "Print labels"
        ToolTipItem1.ImageOptions.Image = My.Resources.Resources.ToolTip_LabelsLayout
        ToolTipItem1.Text = "Select first label location for printing" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Direction of printing - shown on the picture"
        ToolTipItem2.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem2.Text = "<href=www.docs.example/17000_Labels.html>More details</href>"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem2)
        Me.LabelControl2.SuperTip = SuperToolTip1
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Select first label location on labels paper layout"
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.TablePanel3.SetColumn(Me.LabelControl1, 0)
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl1.Location = New System.Drawing.Point(3, 111)
        Me.LabelControl1.Name = "LabelControl1"
        Me.TablePanel3.SetRow(Me.LabelControl1, 4)
        Me.LabelControl1.Size = New System.Drawing.Size(228, 32)
        ToolTipTitleItem2.Icon = CType(resources.GetObject("ToolTipTitleItem2.Icon"), System.Drawing.Icon)
        ToolTipTitleItem2.Text = "Print labels"
        ToolTipItem3.ImageOptions.Image = My.Resources.Resources.ToolTip_LabelsLayout
        ToolTipItem3.Text = "Select first label location for printing" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Direction of printing - shown on the picture"
        ToolTipItem4.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem4.Text = "<href=www.docs.example/17000_Labels.html>More details</href>"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem3)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem4)
        Me.LabelControl1.SuperTip = SuperToolTip2
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Select paper type (labels layout) for printing"
        '
        'lblNumberOfLabels
        '
        Me.lblNumberOfLabels.Appearance.Options.UseTextOptions = True
        Me.lblNumberOfLabels.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblNumberOfLabels.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.TablePanel3.SetColumn(Me.lblNumberOfLabels, 0)
        Me.lblNumberOfLabels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNumberOfLabels.Location = New System.Drawing.Point(3, 69)
        Me.lblNumberOfLabels.Name = "lblNumberOfLabels"
        Me.TablePanel3.SetRow(Me.lblNumberOfLabels, 2)
        Me.lblNumberOfLabels.Size = New System.Drawing.Size(228, 16)
        Me.lblNumberOfLabels.TabIndex = 1
        Me.lblNumberOfLabels.Text = "Number of labels selected to print"
        '
        'cmbLabelsPaperLayout
        '
        Me.TablePanel3.SetColumn(Me.cmbLabelsPaperLayout, 0)
        Me.cmbLabelsPaperLayout.Location = New System.Drawing.Point(4, 20)
        Me.cmbLabelsPaperLayout.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbLabelsPaperLayout.Name = "cmbLabelsPaperLayout"
        Me.cmbLabelsPaperLayout.Properties.AdvancedModeOptions.Label = "Lagels paper layout"
        Me.cmbLabelsPaperLayout.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cmbLabelsPaperLayout.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("A4 - 4 x 12 labels", 0, 7), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("A4 - 4 x 10 labels", 1, 8), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("A4 - 3 x 10 labels", 2, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("A4 - 3 x 8 labels", 3, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("A4 - 3 x 7 labels", 4, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("A4 - 3 x 4 labels", 5, 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("A4 - 2 x 8 labels", 6, 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("A4 - 2 x 6 labels", 7, 5), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("A4 - 2 x 4 labels", 8, 6)})
        Me.cmbLabelsPaperLayout.Properties.LargeImages = Me.SvgImageCollection32
        Me.cmbLabelsPaperLayout.Properties.SmallImages = Me.SvgImageCollection32
        Me.cmbLabelsPaperLayout.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.TablePanel3.SetRow(Me.cmbLabelsPaperLayout, 1)
        Me.cmbLabelsPaperLayout.Size = New System.Drawing.Size(226, 42)
        ToolTipTitleItem3.Icon = CType(resources.GetObject("ToolTipTitleItem3.Icon"), System.Drawing.Icon)
        ToolTipTitleItem3.Text = "Labels paper layout selection"
        ToolTipItem5.ImageOptions.Image = My.Resources.Resources.ToolTip_LabelsInformation
        ToolTipItem5.Text = "Number of labels selected to printout" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select paper layout and first label loca" &
    "tion"
        ToolTipItem6.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem6.Text = "<href=www.docs.example/17000_Labels.html>More details</href>"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem5)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipItem6)
        Me.cmbLabelsPaperLayout.SuperTip = SuperToolTip3
        Me.cmbLabelsPaperLayout.TabIndex = 0
        '
        'SvgImageCollection32
        '
        Me.SvgImageCollection32.ImageSize = New System.Drawing.Size(32, 32)
        Me.SvgImageCollection32.Add("Label_3x10", "Label_3x10", GetType(My.Resources.Resources))
        Me.SvgImageCollection32.Add("Label_3x8", "Label_3x8", GetType(My.Resources.Resources))
        Me.SvgImageCollection32.Add("Label_3x7", "Label_3x7", GetType(My.Resources.Resources))
        Me.SvgImageCollection32.Add("Label_3x4", "Label_3x4", GetType(My.Resources.Resources))
        Me.SvgImageCollection32.Add("Label_2x8", "Label_2x8", GetType(My.Resources.Resources))
        Me.SvgImageCollection32.Add("Label_2x6", "Label_2x6", GetType(My.Resources.Resources))
        Me.SvgImageCollection32.Add("Label_2x4", "Label_2x4", GetType(My.Resources.Resources))
        Me.SvgImageCollection32.Add("Label_4x12", "Label_4x12", GetType(My.Resources.Resources))
        Me.SvgImageCollection32.Add("Label_4x10", "Label_4x10", GetType(My.Resources.Resources))
        '
        'svgboxPaperLayout
        '
        Me.svgboxPaperLayout.AutoSizeInLayoutControl = True
        Me.TablePanel2.SetColumn(Me.svgboxPaperLayout, 1)
        Me.svgboxPaperLayout.ItemAppearance.Hovered.FillColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.svgboxPaperLayout.ItemAppearance.Selected.FillColor = System.Drawing.SystemColors.ActiveCaption
        Me.svgboxPaperLayout.Location = New System.Drawing.Point(246, 19)
        Me.svgboxPaperLayout.Margin = New System.Windows.Forms.Padding(4)
        Me.svgboxPaperLayout.Name = "svgboxPaperLayout"
        Me.TablePanel2.SetRow(Me.svgboxPaperLayout, 0)
        Me.svgboxPaperLayout.Size = New System.Drawing.Size(338, 329)
        Me.svgboxPaperLayout.SizeMode = DevExpress.XtraEditors.SvgImageSizeMode.Squeeze
        ToolTipTitleItem4.Icon = CType(resources.GetObject("ToolTipTitleItem4.Icon"), System.Drawing.Icon)
        ToolTipTitleItem4.Text = "Print labels"
        ToolTipItem7.ImageOptions.Image = My.Resources.Resources.ToolTip_LabelsLayout
        ToolTipItem7.Text = "Select first label location for printing" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Direction of printing - shown on the picture"
        ToolTipItem8.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem8.Text = "<href=www.docs.example/17000_Labels.html>More details</href>"
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem7)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipItem8)
        Me.svgboxPaperLayout.SuperTip = SuperToolTip4
        Me.svgboxPaperLayout.SvgImage = My.Resources.Resources.Label_0x0
        Me.svgboxPaperLayout.TabIndex = 1
        Me.svgboxPaperLayout.Text = "Paper layout"
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 714)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 8, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(602, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(482, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(108, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(366, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(108, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Print"
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.tabpanBase.SetColumn(Me.panHeader, 0)
        Me.panHeader.ColumnCount = 3
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 62.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.panHeader.Controls.Add(Me.panCaptions, 1, 0)
        Me.panHeader.Controls.Add(Me.picHeader, 0, 0)
        Me.panHeader.Controls.Add(Me.btnHelp, 2, 0)
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHeader.Location = New System.Drawing.Point(4, 2)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.panHeader.Name = "panHeader"
        Me.tabpanBase.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(594, 56)
        Me.panHeader.TabIndex = 0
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
        Me.panCaptions.Location = New System.Drawing.Point(62, 0)
        Me.panCaptions.Margin = New System.Windows.Forms.Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(487, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(479, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Choose parts, paper layout and first label location to printout"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(5, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(477, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Parts labels printout"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.PrintLabel_32
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(5, 5)
        Me.picHeader.Margin = New System.Windows.Forms.Padding(5)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(49, 46)
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Image = My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(554, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(35, 41)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Nothing
        '
        'dlgPrintoutLabels
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 764)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Image = My.Resources.Resources.PrintLabel_16
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgPrintoutLabels"
        Me.ShowInTaskbar = False
        Me.Text = "Printout labels"
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.rbtgroupFilterComponent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panPartsListForComponents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPartsListForComponents.ResumeLayout(False)
        CType(Me.lookupComponentNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMAComponentBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWithSubcomponents.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panPartsListForNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPartsListForNumbers.ResumeLayout(False)
        CType(Me.cmbNumberTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumberFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxPaperDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxPaperDetails.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.TablePanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel3.ResumeLayout(False)
        Me.TablePanel3.PerformLayout()
        CType(Me.cmbLabelsPaperLayout.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SvgImageCollection32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.svgboxPaperLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents rbtgroupFilterComponent As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents panPartsListForComponents As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkWithSubcomponents As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents panPartsListForNumbers As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbNumberTo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNumberFrom As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents gboxPaperDetails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents lookupComponentNumber As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ClsMAComponentBindingSource As BindingSource
    Friend WithEvents cmbLabelsPaperLayout As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents SvgImageCollection32 As DevExpress.Utils.SvgImageCollection
    Friend WithEvents svgboxPaperLayout As DevExpress.XtraEditors.SvgImageBox
    Friend WithEvents TablePanel3 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNumberOfLabels As DevExpress.XtraEditors.LabelControl
End Class
