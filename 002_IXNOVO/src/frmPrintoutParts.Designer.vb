Imports DevExpress.Utils
Imports DevExpress.XtraEditors.ButtonPanel
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTab

Partial Class frmPrintoutParts
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmPrintoutParts))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.gboxButtons = New DevExpress.XtraEditors.GroupControl()
        Me.cmbLanguage = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbGroupBy = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtPrintPartsList = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxSearch = New DevExpress.XtraEditors.GroupControl()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel3 = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxValues = New DevExpress.XtraEditors.GroupControl()
        Me.chkInStockEnclose = New DevExpress.XtraEditors.CheckEdit()
        Me.chkLocationsEnclose = New DevExpress.XtraEditors.CheckEdit()
        Me.chkExpiryDatesEnclose = New DevExpress.XtraEditors.CheckEdit()
        Me.gboxColumns = New DevExpress.XtraEditors.GroupControl()
        Me.chkDescriptionShow = New DevExpress.XtraEditors.CheckEdit()
        Me.chkComponentTypeShow = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDeviceShow = New DevExpress.XtraEditors.CheckEdit()
        Me.chkComponentShow = New DevExpress.XtraEditors.CheckEdit()
        Me.panExpiry = New DevExpress.XtraEditors.PanelControl()
        Me.chkNonZeroInStockOnly = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIsExpiryDate = New DevExpress.XtraEditors.CheckEdit()
        Me.dtpExpiryDate = New DevExpress.XtraEditors.DateEdit()
        Me.cmbchkDevices = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.cmbSearchByComponentType = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtSearchByDevice = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbchkComponentTypes = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.cbtSearchByExpiryDate = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxNumbers = New DevExpress.XtraEditors.GroupControl()
        Me.cmbNumberTo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNumberFrom = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtSearchByNumbers = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.panLocation = New DevExpress.XtraEditors.PanelControl()
        Me.TablePanel4 = New DevExpress.Utils.Layout.TablePanel()
        Me.cbtSearchByLocation = New DevExpress.XtraEditors.SimpleButton()
        Me.rbtgroupLocations = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbchkSelectedLocations = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.cbtDefaultSearch = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtShowAllParts = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchAllCriteria = New DevExpress.XtraEditors.SimpleButton()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.gridPartsList = New DevExpress.XtraGrid.GridControl()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colComponentNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentNumberOwner = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReferenceNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolComponentTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemRichTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemRichTextEdit()
        Me.mycolInStock = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolUnit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolLocation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolExpiryDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDeviceTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ClsMAComponentBindingSource = New BindingSource(Me.components)
        Me.printsysPrintoutParts = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkPrintoutParts = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.gboxButtons, ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxButtons.SuspendLayout()
        CType(Me.cmbLanguage.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGroupBy.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxSearch, ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSearch.SuspendLayout()
        CType(Me.TablePanel2, ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.TablePanel3, ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel3.SuspendLayout()
        CType(Me.gboxValues, ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxValues.SuspendLayout()
        CType(Me.chkInStockEnclose.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLocationsEnclose.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkExpiryDatesEnclose.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxColumns, ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxColumns.SuspendLayout()
        CType(Me.chkDescriptionShow.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkComponentTypeShow.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDeviceShow.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkComponentShow.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panExpiry, ComponentModel.ISupportInitialize).BeginInit()
        Me.panExpiry.SuspendLayout()
        CType(Me.chkNonZeroInStockOnly.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsExpiryDate.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpExpiryDate.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpExpiryDate.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbchkDevices.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbchkComponentTypes.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxNumbers, ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxNumbers.SuspendLayout()
        CType(Me.cmbNumberTo.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumberFrom.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panLocation, ComponentModel.ISupportInitialize).BeginInit()
        Me.panLocation.SuspendLayout()
        CType(Me.TablePanel4, ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel4.SuspendLayout()
        CType(Me.rbtgroupLocations.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbchkSelectedLocations.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.Root, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxX, ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.gridPartsList, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRichTextEdit1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMAComponentBindingSource, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysPrintoutParts, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkPrintoutParts.ImageCollection, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gboxButtons
        '
        Me.TablePanel1.SetColumn(Me.gboxButtons, 0)
        Me.gboxButtons.Controls.Add(Me.cmbLanguage)
        Me.gboxButtons.Controls.Add(Me.LabelControl6)
        Me.gboxButtons.Controls.Add(Me.cmbGroupBy)
        Me.gboxButtons.Controls.Add(Me.LabelControl3)
        Me.gboxButtons.Controls.Add(Me.cbtPrintPartsList)
        Me.gboxButtons.Dock = DockStyle.Fill
        Me.gboxButtons.Location = New Point(4, 4)
        Me.gboxButtons.Margin = New Padding(4)
        Me.gboxButtons.Name = "gboxButtons"
        Me.TablePanel1.SetRow(Me.gboxButtons, 0)
        Me.gboxButtons.Size = New Size(297, 130)
        Me.gboxButtons.TabIndex = 0
        Me.gboxButtons.Text = "Commands"
        '
        'cmbLanguage
        '
        Me.cmbLanguage.EditValue = "Polish"
        Me.cmbLanguage.Location = New Point(76, 62)
        Me.cmbLanguage.Margin = New Padding(4)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLanguage.Properties.Items.AddRange(New Object() {"Polish", "English"})
        Me.cmbLanguage.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLanguage.Size = New Size(174, 22)
        Me.cmbLanguage.TabIndex = 1
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New Point(6, 65)
        Me.LabelControl6.Margin = New Padding(4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New Size(66, 16)
        Me.LabelControl6.TabIndex = 22
        Me.LabelControl6.Text = "Language:"
        '
        'cmbGroupBy
        '
        Me.cmbGroupBy.EditValue = "(no groupping)"
        Me.cmbGroupBy.Location = New Point(76, 30)
        Me.cmbGroupBy.Margin = New Padding(4)
        Me.cmbGroupBy.Name = "cmbGroupBy"
        Me.cmbGroupBy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGroupBy.Properties.Items.AddRange(New Object() {"(no groupping)", "Locations", "Expiry date", "Component"})
        Me.cmbGroupBy.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGroupBy.Size = New Size(174, 22)
        Me.cmbGroupBy.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New Point(6, 33)
        Me.LabelControl3.Margin = New Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New Size(66, 16)
        Me.LabelControl3.TabIndex = 20
        Me.LabelControl3.Text = "Broup by:"
        '
        'cbtPrintPartsList
        '
        Me.cbtPrintPartsList.ImageOptions.Image = CType(resources.GetObject("cbtPrintPartsList.ImageOptions.Image"), Image)
        Me.cbtPrintPartsList.Location = New Point(76, 92)
        Me.cbtPrintPartsList.Margin = New Padding(4)
        Me.cbtPrintPartsList.Name = "cbtPrintPartsList"
        Me.cbtPrintPartsList.Size = New Size(174, 27)
        Me.cbtPrintPartsList.TabIndex = 2
        Me.cbtPrintPartsList.Text = "Print part's list"
        Me.cbtPrintPartsList.ToolTip = "Prints list of filtered and grouped parts"
        Me.cbtPrintPartsList.ToolTipIconType = ToolTipIconType.Information
        '
        'gboxSearch
        '
        Me.TablePanel1.SetColumn(Me.gboxSearch, 0)
        Me.gboxSearch.Controls.Add(Me.TablePanel2)
        Me.gboxSearch.Dock = DockStyle.Fill
        Me.gboxSearch.Location = New Point(4, 142)
        Me.gboxSearch.Margin = New Padding(4)
        Me.gboxSearch.Name = "gboxSearch"
        Me.TablePanel1.SetRow(Me.gboxSearch, 1)
        Me.gboxSearch.Size = New Size(297, 612)
        Me.gboxSearch.TabIndex = 0
        Me.gboxSearch.Text = "Filter parts"
        '
        'TablePanel2
        '
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel2.Controls.Add(Me.TablePanel3)
        Me.TablePanel2.Controls.Add(Me.panExpiry)
        Me.TablePanel2.Controls.Add(Me.gboxNumbers)
        Me.TablePanel2.Controls.Add(Me.panLocation)
        Me.TablePanel2.Controls.Add(Me.LayoutControl1)
        Me.TablePanel2.Dock = DockStyle.Fill
        Me.TablePanel2.Location = New Point(2, 28)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 110.8!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 140.3999!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 157.9993!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 101.1979!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel2.Size = New Size(293, 582)
        Me.TablePanel2.TabIndex = 0
        '
        'TablePanel3
        '
        Me.TablePanel2.SetColumn(Me.TablePanel3, 0)
        Me.TablePanel3.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!)})
        Me.TablePanel3.Controls.Add(Me.gboxValues)
        Me.TablePanel3.Controls.Add(Me.gboxColumns)
        Me.TablePanel3.Dock = DockStyle.Fill
        Me.TablePanel3.Location = New Point(3, 254)
        Me.TablePanel3.Name = "TablePanel3"
        Me.TablePanel2.SetRow(Me.TablePanel3, 2)
        Me.TablePanel3.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel3.Size = New Size(287, 152)
        Me.TablePanel3.TabIndex = 11
        '
        'gboxValues
        '
        Me.TablePanel3.SetColumn(Me.gboxValues, 0)
        Me.gboxValues.Controls.Add(Me.chkInStockEnclose)
        Me.gboxValues.Controls.Add(Me.chkLocationsEnclose)
        Me.gboxValues.Controls.Add(Me.chkExpiryDatesEnclose)
        Me.gboxValues.Dock = DockStyle.Fill
        Me.gboxValues.Location = New Point(4, 4)
        Me.gboxValues.Margin = New Padding(4)
        Me.gboxValues.Name = "gboxValues"
        Me.TablePanel3.SetRow(Me.gboxValues, 0)
        Me.gboxValues.Size = New Size(136, 144)
        Me.gboxValues.TabIndex = 8
        Me.gboxValues.Text = "Show values"
        '
        'chkInStockEnclose
        '
        Me.chkInStockEnclose.EditValue = True
        Me.chkInStockEnclose.Location = New Point(7, 32)
        Me.chkInStockEnclose.Margin = New Padding(4)
        Me.chkInStockEnclose.Name = "chkInStockEnclose"
        Me.chkInStockEnclose.Properties.Caption = "Stock quantity"
        Me.chkInStockEnclose.Size = New Size(114, 24)
        Me.chkInStockEnclose.TabIndex = 0
        '
        'chkLocationsEnclose
        '
        Me.chkLocationsEnclose.EditValue = True
        Me.chkLocationsEnclose.Location = New Point(7, 59)
        Me.chkLocationsEnclose.Margin = New Padding(4)
        Me.chkLocationsEnclose.Name = "chkLocationsEnclose"
        Me.chkLocationsEnclose.Properties.Caption = "Location"
        Me.chkLocationsEnclose.Size = New Size(114, 24)
        Me.chkLocationsEnclose.TabIndex = 1
        '
        'chkExpiryDatesEnclose
        '
        Me.chkExpiryDatesEnclose.EditValue = True
        Me.chkExpiryDatesEnclose.Location = New Point(7, 88)
        Me.chkExpiryDatesEnclose.Margin = New Padding(4)
        Me.chkExpiryDatesEnclose.Name = "chkExpiryDatesEnclose"
        Me.chkExpiryDatesEnclose.Properties.Caption = "Expiry date"
        Me.chkExpiryDatesEnclose.Size = New Size(114, 24)
        Me.chkExpiryDatesEnclose.TabIndex = 2
        '
        'gboxColumns
        '
        Me.TablePanel3.SetColumn(Me.gboxColumns, 1)
        Me.gboxColumns.Controls.Add(Me.chkDescriptionShow)
        Me.gboxColumns.Controls.Add(Me.chkComponentTypeShow)
        Me.gboxColumns.Controls.Add(Me.chkDeviceShow)
        Me.gboxColumns.Controls.Add(Me.chkComponentShow)
        Me.gboxColumns.Dock = DockStyle.Fill
        Me.gboxColumns.Location = New Point(148, 4)
        Me.gboxColumns.Margin = New Padding(4)
        Me.gboxColumns.Name = "gboxColumns"
        Me.TablePanel3.SetRow(Me.gboxColumns, 0)
        Me.gboxColumns.Size = New Size(136, 144)
        Me.gboxColumns.TabIndex = 9
        Me.gboxColumns.Text = "Show columns"
        '
        'chkDescriptionShow
        '
        Me.chkDescriptionShow.Location = New Point(5, 114)
        Me.chkDescriptionShow.Margin = New Padding(4)
        Me.chkDescriptionShow.Name = "chkDescriptionShow"
        Me.chkDescriptionShow.Properties.Caption = "Description"
        Me.chkDescriptionShow.Size = New Size(128, 24)
        Me.chkDescriptionShow.TabIndex = 3
        '
        'chkComponentTypeShow
        '
        Me.chkComponentTypeShow.Location = New Point(5, 88)
        Me.chkComponentTypeShow.Margin = New Padding(4)
        Me.chkComponentTypeShow.Name = "chkComponentTypeShow"
        Me.chkComponentTypeShow.Properties.Caption = "Component type"
        Me.chkComponentTypeShow.Size = New Size(128, 24)
        Me.chkComponentTypeShow.TabIndex = 2
        '
        'chkDeviceShow
        '
        Me.chkDeviceShow.Location = New Point(5, 59)
        Me.chkDeviceShow.Margin = New Padding(4)
        Me.chkDeviceShow.Name = "chkDeviceShow"
        Me.chkDeviceShow.Properties.Caption = "Device"
        Me.chkDeviceShow.Size = New Size(128, 24)
        Me.chkDeviceShow.TabIndex = 1
        '
        'chkComponentShow
        '
        Me.chkComponentShow.Location = New Point(5, 32)
        Me.chkComponentShow.Margin = New Padding(4)
        Me.chkComponentShow.Name = "chkComponentShow"
        Me.chkComponentShow.Properties.Caption = "Component"
        Me.chkComponentShow.Size = New Size(128, 24)
        Me.chkComponentShow.TabIndex = 0
        '
        'panExpiry
        '
        Me.TablePanel2.SetColumn(Me.panExpiry, 0)
        Me.panExpiry.Controls.Add(Me.chkNonZeroInStockOnly)
        Me.panExpiry.Controls.Add(Me.chkIsExpiryDate)
        Me.panExpiry.Controls.Add(Me.dtpExpiryDate)
        Me.panExpiry.Controls.Add(Me.cmbchkDevices)
        Me.panExpiry.Controls.Add(Me.cmbSearchByComponentType)
        Me.panExpiry.Controls.Add(Me.LabelControl1)
        Me.panExpiry.Controls.Add(Me.cbtSearchByDevice)
        Me.panExpiry.Controls.Add(Me.cmbchkComponentTypes)
        Me.panExpiry.Controls.Add(Me.cbtSearchByExpiryDate)
        Me.panExpiry.Controls.Add(Me.LabelControl2)
        Me.panExpiry.Dock = DockStyle.Fill
        Me.panExpiry.Location = New Point(4, 115)
        Me.panExpiry.Margin = New Padding(4)
        Me.panExpiry.Name = "panExpiry"
        Me.TablePanel2.SetRow(Me.panExpiry, 1)
        Me.panExpiry.Size = New Size(285, 132)
        Me.panExpiry.TabIndex = 14
        '
        'chkNonZeroInStockOnly
        '
        Me.chkNonZeroInStockOnly.Location = New Point(6, 102)
        Me.chkNonZeroInStockOnly.Margin = New Padding(4)
        Me.chkNonZeroInStockOnly.Name = "chkNonZeroInStockOnly"
        Me.chkNonZeroInStockOnly.Properties.Caption = "Non zero in stock only"
        Me.chkNonZeroInStockOnly.Size = New Size(180, 24)
        Me.chkNonZeroInStockOnly.TabIndex = 7
        '
        'chkIsExpiryDate
        '
        Me.chkIsExpiryDate.Location = New Point(10, 9)
        Me.chkIsExpiryDate.Margin = New Padding(4)
        Me.chkIsExpiryDate.Name = "chkIsExpiryDate"
        Me.chkIsExpiryDate.Properties.Caption = "Expiry date to:"
        Me.chkIsExpiryDate.Size = New Size(112, 24)
        Me.chkIsExpiryDate.TabIndex = 0
        '
        'dtpExpiryDate
        '
        Me.dtpExpiryDate.EditValue = New Date(2013, 12, 19, 8, 44, 51, 0)
        Me.dtpExpiryDate.Enabled = False
        Me.dtpExpiryDate.Location = New Point(130, 9)
        Me.dtpExpiryDate.Margin = New Padding(4)
        Me.dtpExpiryDate.Name = "dtpExpiryDate"
        Me.dtpExpiryDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpExpiryDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpExpiryDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpExpiryDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpExpiryDate.Size = New Size(114, 22)
        Me.dtpExpiryDate.TabIndex = 1
        '
        'cmbchkDevices
        '
        Me.cmbchkDevices.Location = New Point(59, 41)
        Me.cmbchkDevices.Margin = New Padding(4)
        Me.cmbchkDevices.Name = "cmbchkDevices"
        Me.cmbchkDevices.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbchkDevices.Size = New Size(185, 22)
        Me.cmbchkDevices.TabIndex = 2
        Me.cmbchkDevices.ToolTip = "Select device to filter parts"
        Me.cmbchkDevices.ToolTipIconType = ToolTipIconType.Information
        '
        'cmbSearchByComponentType
        '
        Me.cmbSearchByComponentType.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cmbSearchByComponentType.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmbSearchByComponentType.Location = New Point(253, 70)
        Me.cmbSearchByComponentType.Margin = New Padding(4)
        Me.cmbSearchByComponentType.Name = "cmbSearchByComponentType"
        Me.cmbSearchByComponentType.Size = New Size(27, 28)
        Me.cmbSearchByComponentType.TabIndex = 6
        Me.cmbSearchByComponentType.ToolTip = "Filter parts by component type only"
        Me.cmbSearchByComponentType.ToolTipIconType = ToolTipIconType.Information
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New Point(5, 44)
        Me.LabelControl1.Margin = New Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New Size(46, 16)
        Me.LabelControl1.TabIndex = 36
        Me.LabelControl1.Text = "Device:"
        '
        'cbtSearchByDevice
        '
        Me.cbtSearchByDevice.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByDevice.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtSearchByDevice.Location = New Point(253, 38)
        Me.cbtSearchByDevice.Margin = New Padding(4)
        Me.cbtSearchByDevice.Name = "cbtSearchByDevice"
        Me.cbtSearchByDevice.Size = New Size(27, 28)
        Me.cbtSearchByDevice.TabIndex = 5
        Me.cbtSearchByDevice.ToolTip = "Filter parts by device only"
        Me.cbtSearchByDevice.ToolTipIconType = ToolTipIconType.Information
        '
        'cmbchkComponentTypes
        '
        Me.cmbchkComponentTypes.Location = New Point(59, 73)
        Me.cmbchkComponentTypes.Margin = New Padding(4)
        Me.cmbchkComponentTypes.Name = "cmbchkComponentTypes"
        Me.cmbchkComponentTypes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbchkComponentTypes.Size = New Size(185, 22)
        Me.cmbchkComponentTypes.TabIndex = 3
        Me.cmbchkComponentTypes.ToolTip = "Select component type to filter parts"
        Me.cmbchkComponentTypes.ToolTipIconType = ToolTipIconType.Information
        '
        'cbtSearchByExpiryDate
        '
        Me.cbtSearchByExpiryDate.Enabled = False
        Me.cbtSearchByExpiryDate.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByExpiryDate.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtSearchByExpiryDate.Location = New Point(253, 6)
        Me.cbtSearchByExpiryDate.Margin = New Padding(4)
        Me.cbtSearchByExpiryDate.Name = "cbtSearchByExpiryDate"
        Me.cbtSearchByExpiryDate.Size = New Size(27, 28)
        Me.cbtSearchByExpiryDate.TabIndex = 4
        Me.cbtSearchByExpiryDate.ToolTip = "Filter parts by  expiry date only"
        Me.cbtSearchByExpiryDate.ToolTipIconType = ToolTipIconType.Information
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New Point(5, 76)
        Me.LabelControl2.Margin = New Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New Size(46, 16)
        Me.LabelControl2.TabIndex = 38
        Me.LabelControl2.Text = "Type:"
        '
        'gboxNumbers
        '
        Me.TablePanel2.SetColumn(Me.gboxNumbers, 0)
        Me.gboxNumbers.Controls.Add(Me.cmbNumberTo)
        Me.gboxNumbers.Controls.Add(Me.cmbNumberFrom)
        Me.gboxNumbers.Controls.Add(Me.cbtSearchByNumbers)
        Me.gboxNumbers.Controls.Add(Me.LabelControl5)
        Me.gboxNumbers.Controls.Add(Me.LabelControl4)
        Me.gboxNumbers.Dock = DockStyle.Fill
        Me.gboxNumbers.Location = New Point(4, 413)
        Me.gboxNumbers.Margin = New Padding(4)
        Me.gboxNumbers.Name = "gboxNumbers"
        Me.TablePanel2.SetRow(Me.gboxNumbers, 3)
        Me.gboxNumbers.Size = New Size(285, 93)
        Me.gboxNumbers.TabIndex = 10
        Me.gboxNumbers.Text = "Part numbers from/to"
        '
        'cmbNumberTo
        '
        Me.cmbNumberTo.Location = New Point(56, 63)
        Me.cmbNumberTo.Margin = New Padding(4)
        Me.cmbNumberTo.Name = "cmbNumberTo"
        Me.cmbNumberTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNumberTo.Properties.CaseSensitiveSearch = True
        Me.cmbNumberTo.Size = New Size(185, 22)
        Me.cmbNumberTo.TabIndex = 1
        '
        'cmbNumberFrom
        '
        Me.cmbNumberFrom.Location = New Point(56, 33)
        Me.cmbNumberFrom.Margin = New Padding(4)
        Me.cmbNumberFrom.Name = "cmbNumberFrom"
        Me.cmbNumberFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNumberFrom.Properties.CaseSensitiveSearch = True
        Me.cmbNumberFrom.Size = New Size(185, 22)
        Me.cmbNumberFrom.TabIndex = 0
        '
        'cbtSearchByNumbers
        '
        Me.cbtSearchByNumbers.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByNumbers.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtSearchByNumbers.Location = New Point(252, 45)
        Me.cbtSearchByNumbers.Margin = New Padding(4)
        Me.cbtSearchByNumbers.Name = "cbtSearchByNumbers"
        Me.cbtSearchByNumbers.Size = New Size(27, 28)
        Me.cbtSearchByNumbers.TabIndex = 2
        Me.cbtSearchByNumbers.ToolTip = "Filter parts by number range"
        Me.cbtSearchByNumbers.ToolTipIconType = ToolTipIconType.Information
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New Point(6, 66)
        Me.LabelControl5.Margin = New Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New Size(46, 16)
        Me.LabelControl5.TabIndex = 38
        Me.LabelControl5.Text = "To:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New Point(6, 36)
        Me.LabelControl4.Margin = New Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New Size(46, 16)
        Me.LabelControl4.TabIndex = 37
        Me.LabelControl4.Text = "From:"
        '
        'panLocation
        '
        Me.TablePanel2.SetColumn(Me.panLocation, 0)
        Me.panLocation.Controls.Add(Me.TablePanel4)
        Me.panLocation.Dock = DockStyle.Fill
        Me.panLocation.Location = New Point(4, 4)
        Me.panLocation.Margin = New Padding(4)
        Me.panLocation.Name = "panLocation"
        Me.TablePanel2.SetRow(Me.panLocation, 0)
        Me.panLocation.Size = New Size(285, 103)
        Me.panLocation.TabIndex = 3
        '
        'TablePanel4
        '
        Me.TablePanel4.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 52.88!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 7.12!)})
        Me.TablePanel4.Controls.Add(Me.cbtSearchByLocation)
        Me.TablePanel4.Controls.Add(Me.rbtgroupLocations)
        Me.TablePanel4.Controls.Add(Me.cmbchkSelectedLocations)
        Me.TablePanel4.Dock = DockStyle.Fill
        Me.TablePanel4.Location = New Point(2, 2)
        Me.TablePanel4.Name = "TablePanel4"
        Me.TablePanel4.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 68.39998!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel4.Size = New Size(281, 99)
        Me.TablePanel4.TabIndex = 0
        '
        'cbtSearchByLocation
        '
        Me.TablePanel4.SetColumn(Me.cbtSearchByLocation, 1)
        Me.cbtSearchByLocation.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByLocation.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtSearchByLocation.Location = New Point(252, 20)
        Me.cbtSearchByLocation.Margin = New Padding(4)
        Me.cbtSearchByLocation.Name = "cbtSearchByLocation"
        Me.TablePanel4.SetRow(Me.cbtSearchByLocation, 0)
        Me.cbtSearchByLocation.Size = New Size(25, 28)
        Me.cbtSearchByLocation.TabIndex = 3
        Me.cbtSearchByLocation.ToolTip = "Filter parts by location only"
        Me.cbtSearchByLocation.ToolTipIconType = ToolTipIconType.Information
        '
        'rbtgroupLocations
        '
        Me.TablePanel4.SetColumn(Me.rbtgroupLocations, 0)
        Me.rbtgroupLocations.Location = New Point(3, 3)
        Me.rbtgroupLocations.Name = "rbtgroupLocations"
        Me.rbtgroupLocations.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All locations"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Selected location")})
        Me.rbtgroupLocations.Properties.Padding = New Padding(0)
        Me.TablePanel4.SetRow(Me.rbtgroupLocations, 0)
        Me.rbtgroupLocations.Size = New Size(242, 62)
        Me.rbtgroupLocations.TabIndex = 1
        '
        'cmbchkSelectedLocations
        '
        Me.TablePanel4.SetColumn(Me.cmbchkSelectedLocations, 0)
        Me.cmbchkSelectedLocations.Location = New Point(4, 72)
        Me.cmbchkSelectedLocations.Margin = New Padding(4)
        Me.cmbchkSelectedLocations.Name = "cmbchkSelectedLocations"
        Me.cmbchkSelectedLocations.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbchkSelectedLocations.Properties.DropDownRows = 10
        Me.cmbchkSelectedLocations.Properties.SelectAllItemVisible = False
        Me.TablePanel4.SetRow(Me.cmbchkSelectedLocations, 1)
        Me.cmbchkSelectedLocations.Size = New Size(240, 22)
        Me.cmbchkSelectedLocations.TabIndex = 2
        '
        'LayoutControl1
        '
        Me.TablePanel2.SetColumn(Me.LayoutControl1, 0)
        Me.LayoutControl1.Controls.Add(Me.cbtDefaultSearch)
        Me.LayoutControl1.Controls.Add(Me.cbtShowAllParts)
        Me.LayoutControl1.Controls.Add(Me.cbtSearchAllCriteria)
        Me.LayoutControl1.Dock = DockStyle.Fill
        Me.LayoutControl1.Location = New Point(3, 513)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New Rectangle(694, 412, 812, 500)
        Me.LayoutControl1.Root = Me.Root
        Me.TablePanel2.SetRow(Me.LayoutControl1, 4)
        Me.LayoutControl1.Size = New Size(287, 66)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'cbtDefaultSearch
        '
        Me.cbtDefaultSearch.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Me.cbtDefaultSearch.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtDefaultSearch.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtDefaultSearch.Location = New Point(2, 2)
        Me.cbtDefaultSearch.Margin = New Padding(4)
        Me.cbtDefaultSearch.Name = "cbtDefaultSearch"
        Me.cbtDefaultSearch.Size = New Size(100, 27)
        Me.cbtDefaultSearch.StyleController = Me.LayoutControl1
        Me.cbtDefaultSearch.TabIndex = 10
        Me.cbtDefaultSearch.Text = "Default"
        Me.cbtDefaultSearch.ToolTip = "Reset to default search"
        Me.cbtDefaultSearch.ToolTipIconType = ToolTipIconType.Information
        '
        'cbtShowAllParts
        '
        Me.cbtShowAllParts.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Me.cbtShowAllParts.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtShowAllParts.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtShowAllParts.Location = New Point(2, 33)
        Me.cbtShowAllParts.Margin = New Padding(4)
        Me.cbtShowAllParts.Name = "cbtShowAllParts"
        Me.cbtShowAllParts.Size = New Size(100, 27)
        Me.cbtShowAllParts.StyleController = Me.LayoutControl1
        Me.cbtShowAllParts.TabIndex = 11
        Me.cbtShowAllParts.Text = "Show all"
        Me.cbtShowAllParts.ToolTipIconType = ToolTipIconType.Information
        '
        'cbtSearchAllCriteria
        '
        Me.cbtSearchAllCriteria.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Me.cbtSearchAllCriteria.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchAllCriteria.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtSearchAllCriteria.Location = New Point(106, 33)
        Me.cbtSearchAllCriteria.Margin = New Padding(4)
        Me.cbtSearchAllCriteria.Name = "cbtSearchAllCriteria"
        Me.cbtSearchAllCriteria.Size = New Size(179, 27)
        Me.cbtSearchAllCriteria.StyleController = Me.LayoutControl1
        Me.cbtSearchAllCriteria.TabIndex = 13
        Me.cbtSearchAllCriteria.Text = "Search all criteria"
        Me.cbtSearchAllCriteria.ToolTipIconType = ToolTipIconType.Information
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3})
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.Root.Size = New Size(287, 66)
        Me.Root.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.cbtDefaultSearch
        Me.LayoutControlItem1.Location = New Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New Size(104, 31)
        Me.LayoutControlItem1.TextSize = New Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.cbtShowAllParts
        Me.LayoutControlItem2.Location = New Point(0, 31)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New Size(104, 35)
        Me.LayoutControlItem2.TextSize = New Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.ContentVertAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LayoutControlItem3.Control = Me.cbtSearchAllCriteria
        Me.LayoutControlItem3.Location = New Point(104, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New Size(183, 66)
        Me.LayoutControlItem3.Spacing = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 4)
        Me.LayoutControlItem3.TextSize = New Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 1)
        Me.gboxX.Controls.Add(Me.gridPartsList)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Expand list", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "Expand or collapse pasts list", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = GroupElementLocation.AfterText
        Me.gboxX.Dock = DockStyle.Fill
        Me.gboxX.Location = New Point(309, 4)
        Me.gboxX.Margin = New Padding(4)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New Size(932, 750)
        Me.gboxX.TabIndex = 0
        Me.gboxX.Text = "Parts list"
        '
        'gridPartsList
        '
        Me.gridPartsList.BackgroundImageLayout = ImageLayout.None
        Me.gridPartsList.Dock = DockStyle.Fill
        Me.gridPartsList.EmbeddedNavigator.Margin = New Padding(4)
        Me.gridPartsList.Location = New Point(2, 28)
        Me.gridPartsList.MainView = Me.gviewMainView
        Me.gridPartsList.Margin = New Padding(4)
        Me.gridPartsList.Name = "gridPartsList"
        Me.gridPartsList.RepositoryItems.AddRange(New RepositoryItem() {Me.RepositoryItemMemoEdit1, Me.RepositoryItemRichTextEdit1})
        Me.gridPartsList.Size = New Size(928, 720)
        Me.gridPartsList.TabIndex = 0
        Me.gridPartsList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.AppearancePrint.FooterPanel.BackColor = Color.White
        Me.gviewMainView.AppearancePrint.FooterPanel.Options.UseBackColor = True
        Me.gviewMainView.AppearancePrint.GroupFooter.BackColor = Color.White
        Me.gviewMainView.AppearancePrint.GroupFooter.Options.UseBackColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colComponentNumber, Me.colComponentNumberOwner, Me.colReferenceNo, Me.mycolComponentTitle, Me.colDescription, Me.mycolInStock, Me.mycolUnit, Me.mycolLocation, Me.mycolExpiryDate, Me.colDeviceTitle, Me.colComponentType})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridPartsList
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainView.OptionsPrint.PrintDetails = True
        Me.gviewMainView.OptionsPrint.PrintPreview = True
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainView.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        Me.gviewMainView.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainView.OptionsView.RowAutoHeight = True
        Me.gviewMainView.OptionsView.ShowGroupPanel = False
        Me.gviewMainView.OptionsView.ShowIndicator = False
        '
        'colComponentNumber
        '
        Me.colComponentNumber.Caption = "Part number"
        Me.colComponentNumber.FieldName = "ComponentNumber"
        Me.colComponentNumber.MaxWidth = 140
        Me.colComponentNumber.MinWidth = 140
        Me.colComponentNumber.Name = "colComponentNumber"
        Me.colComponentNumber.OptionsColumn.AllowEdit = False
        Me.colComponentNumber.OptionsColumn.AllowFocus = False
        Me.colComponentNumber.OptionsColumn.AllowMove = False
        Me.colComponentNumber.OptionsColumn.ReadOnly = True
        Me.colComponentNumber.Visible = True
        Me.colComponentNumber.VisibleIndex = 0
        Me.colComponentNumber.Width = 140
        '
        'colComponentNumberOwner
        '
        Me.colComponentNumberOwner.Caption = "Component"
        Me.colComponentNumberOwner.FieldName = "ComponentNumberOwner"
        Me.colComponentNumberOwner.MaxWidth = 140
        Me.colComponentNumberOwner.MinWidth = 140
        Me.colComponentNumberOwner.Name = "colComponentNumberOwner"
        Me.colComponentNumberOwner.OptionsColumn.AllowEdit = False
        Me.colComponentNumberOwner.OptionsColumn.AllowFocus = False
        Me.colComponentNumberOwner.OptionsColumn.AllowSize = False
        Me.colComponentNumberOwner.OptionsColumn.ReadOnly = True
        Me.colComponentNumberOwner.OptionsColumn.TabStop = False
        Me.colComponentNumberOwner.Width = 140
        '
        'colReferenceNo
        '
        Me.colReferenceNo.Caption = "Reference No"
        Me.colReferenceNo.FieldName = "CodeNumber"
        Me.colReferenceNo.MaxWidth = 219
        Me.colReferenceNo.MinWidth = 94
        Me.colReferenceNo.Name = "colReferenceNo"
        Me.colReferenceNo.OptionsColumn.AllowEdit = False
        Me.colReferenceNo.OptionsColumn.AllowFocus = False
        Me.colReferenceNo.OptionsColumn.ReadOnly = True
        Me.colReferenceNo.Visible = True
        Me.colReferenceNo.VisibleIndex = 1
        Me.colReferenceNo.Width = 94
        '
        'mycolComponentTitle
        '
        Me.mycolComponentTitle.Caption = "Part title"
        Me.mycolComponentTitle.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.mycolComponentTitle.FieldName = "mycolComponentTitle"
        Me.mycolComponentTitle.MinWidth = 350
        Me.mycolComponentTitle.Name = "mycolComponentTitle"
        Me.mycolComponentTitle.OptionsColumn.AllowEdit = False
        Me.mycolComponentTitle.OptionsColumn.AllowFocus = False
        Me.mycolComponentTitle.OptionsColumn.ReadOnly = True
        Me.mycolComponentTitle.OptionsColumn.TabStop = False
        Me.mycolComponentTitle.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolComponentTitle.Visible = True
        Me.mycolComponentTitle.VisibleIndex = 2
        Me.mycolComponentTitle.Width = 1284
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'colDescription
        '
        Me.colDescription.Caption = "Technical description"
        Me.colDescription.ColumnEdit = Me.RepositoryItemRichTextEdit1
        Me.colDescription.FieldName = "Remarks"
        Me.colDescription.MinWidth = 350
        Me.colDescription.Name = "colDescription"
        Me.colDescription.OptionsColumn.AllowEdit = False
        Me.colDescription.OptionsColumn.AllowFocus = False
        Me.colDescription.OptionsColumn.ReadOnly = True
        Me.colDescription.OptionsColumn.TabStop = False
        Me.colDescription.Width = 350
        '
        'RepositoryItemRichTextEdit1
        '
        Me.RepositoryItemRichTextEdit1.Name = "RepositoryItemRichTextEdit1"
        Me.RepositoryItemRichTextEdit1.ShowCaretInReadOnly = False
        '
        'mycolInStock
        '
        Me.mycolInStock.AppearanceCell.Options.UseTextOptions = True
        Me.mycolInStock.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.mycolInStock.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolInStock.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
        Me.mycolInStock.Caption = "In stock"
        Me.mycolInStock.FieldName = "mycolInStock"
        Me.mycolInStock.MaxWidth = 81
        Me.mycolInStock.MinWidth = 81
        Me.mycolInStock.Name = "mycolInStock"
        Me.mycolInStock.OptionsColumn.AllowEdit = False
        Me.mycolInStock.OptionsColumn.AllowFocus = False
        Me.mycolInStock.OptionsColumn.AllowMove = False
        Me.mycolInStock.OptionsColumn.ReadOnly = True
        Me.mycolInStock.OptionsColumn.TabStop = False
        Me.mycolInStock.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.mycolInStock.Visible = True
        Me.mycolInStock.VisibleIndex = 3
        Me.mycolInStock.Width = 81
        '
        'mycolUnit
        '
        Me.mycolUnit.AppearanceCell.Options.UseTextOptions = True
        Me.mycolUnit.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.mycolUnit.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolUnit.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
        Me.mycolUnit.Caption = "Unit"
        Me.mycolUnit.FieldName = "mycolUnit"
        Me.mycolUnit.MaxWidth = 116
        Me.mycolUnit.MinWidth = 116
        Me.mycolUnit.Name = "mycolUnit"
        Me.mycolUnit.OptionsColumn.AllowEdit = False
        Me.mycolUnit.OptionsColumn.AllowFocus = False
        Me.mycolUnit.OptionsColumn.AllowSize = False
        Me.mycolUnit.OptionsColumn.FixedWidth = True
        Me.mycolUnit.OptionsColumn.ReadOnly = True
        Me.mycolUnit.OptionsColumn.TabStop = False
        Me.mycolUnit.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolUnit.Visible = True
        Me.mycolUnit.VisibleIndex = 4
        Me.mycolUnit.Width = 116
        '
        'mycolLocation
        '
        Me.mycolLocation.Caption = "Location"
        Me.mycolLocation.FieldName = "mycolLocation"
        Me.mycolLocation.MaxWidth = 164
        Me.mycolLocation.MinWidth = 140
        Me.mycolLocation.Name = "mycolLocation"
        Me.mycolLocation.OptionsColumn.AllowEdit = False
        Me.mycolLocation.OptionsColumn.AllowFocus = False
        Me.mycolLocation.OptionsColumn.AllowMove = False
        Me.mycolLocation.OptionsColumn.ReadOnly = True
        Me.mycolLocation.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolLocation.Visible = True
        Me.mycolLocation.VisibleIndex = 5
        Me.mycolLocation.Width = 164
        '
        'mycolExpiryDate
        '
        Me.mycolExpiryDate.Caption = "Expiry date"
        Me.mycolExpiryDate.FieldName = "mycolExpiryDate"
        Me.mycolExpiryDate.MaxWidth = 94
        Me.mycolExpiryDate.MinWidth = 94
        Me.mycolExpiryDate.Name = "mycolExpiryDate"
        Me.mycolExpiryDate.OptionsColumn.AllowEdit = False
        Me.mycolExpiryDate.OptionsColumn.AllowFocus = False
        Me.mycolExpiryDate.OptionsColumn.AllowMove = False
        Me.mycolExpiryDate.OptionsColumn.ReadOnly = True
        Me.mycolExpiryDate.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolExpiryDate.Visible = True
        Me.mycolExpiryDate.VisibleIndex = 6
        Me.mycolExpiryDate.Width = 94
        '
        'colDeviceTitle
        '
        Me.colDeviceTitle.Caption = "Device"
        Me.colDeviceTitle.FieldName = "DeviceTitle"
        Me.colDeviceTitle.MaxWidth = 140
        Me.colDeviceTitle.MinWidth = 140
        Me.colDeviceTitle.Name = "colDeviceTitle"
        Me.colDeviceTitle.OptionsColumn.AllowEdit = False
        Me.colDeviceTitle.OptionsColumn.AllowFocus = False
        Me.colDeviceTitle.OptionsColumn.AllowSize = False
        Me.colDeviceTitle.OptionsColumn.FixedWidth = True
        Me.colDeviceTitle.OptionsColumn.ReadOnly = True
        Me.colDeviceTitle.Width = 140
        '
        'colComponentType
        '
        Me.colComponentType.Caption = "Component type"
        Me.colComponentType.FieldName = "ComponentType"
        Me.colComponentType.MaxWidth = 140
        Me.colComponentType.MinWidth = 140
        Me.colComponentType.Name = "colComponentType"
        Me.colComponentType.OptionsColumn.AllowEdit = False
        Me.colComponentType.OptionsColumn.AllowFocus = False
        Me.colComponentType.OptionsColumn.AllowSize = False
        Me.colComponentType.OptionsColumn.FixedWidth = True
        Me.colComponentType.OptionsColumn.ReadOnly = True
        Me.colComponentType.Width = 140
        '
        'ClsMAComponentBindingSource
        '
        Me.ClsMAComponentBindingSource.DataSource = GetType(clsMAComponent)
        '
        'printsysPrintoutParts
        '
        Me.printsysPrintoutParts.Links.AddRange(New Object() {Me.PrintableComponentLinkPrintoutParts})
        '
        'PrintableComponentLinkPrintoutParts
        '
        Me.PrintableComponentLinkPrintoutParts.Component = Me.gridPartsList
        Me.PrintableComponentLinkPrintoutParts.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkPrintoutParts.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkPrintoutParts.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkPrintoutParts.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkPrintoutParts.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkPrintoutParts.PrintingSystemBase = Me.printsysPrintoutParts
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 305.0!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 44.85!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.gboxX)
        Me.tabpanBase.Dock = DockStyle.Fill
        Me.tabpanBase.Location = New Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.tabpanBase.Size = New Size(1245, 758)
        Me.tabpanBase.TabIndex = 1
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxButtons)
        Me.TablePanel1.Controls.Add(Me.gboxSearch)
        Me.TablePanel1.Dock = DockStyle.Fill
        Me.TablePanel1.Location = New Point(0, 0)
        Me.TablePanel1.Margin = New Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 0)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 130.0001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 620.3984!)})
        Me.TablePanel1.Size = New Size(305, 758)
        Me.TablePanel1.TabIndex = 1
        '
        'frmPrintoutParts
        '
        Me.AutoScaleDimensions = New SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.ClientSize = New Size(1245, 758)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmPrintoutParts.IconOptions.Icon"), Icon)
        Me.Margin = New Padding(4)
        Me.MinimumSize = New Size(1247, 793)
        Me.Name = "frmPrintoutParts"
        Me.Text = " - parts list printout"
        CType(Me.gboxButtons, ComponentModel.ISupportInitialize).EndInit()
        Me.gboxButtons.ResumeLayout(False)
        CType(Me.cmbLanguage.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGroupBy.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxSearch, ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSearch.ResumeLayout(False)
        CType(Me.TablePanel2, ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.TablePanel3, ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel3.ResumeLayout(False)
        CType(Me.gboxValues, ComponentModel.ISupportInitialize).EndInit()
        Me.gboxValues.ResumeLayout(False)
        CType(Me.chkInStockEnclose.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLocationsEnclose.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkExpiryDatesEnclose.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxColumns, ComponentModel.ISupportInitialize).EndInit()
        Me.gboxColumns.ResumeLayout(False)
        CType(Me.chkDescriptionShow.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkComponentTypeShow.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDeviceShow.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkComponentShow.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panExpiry, ComponentModel.ISupportInitialize).EndInit()
        Me.panExpiry.ResumeLayout(False)
        CType(Me.chkNonZeroInStockOnly.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsExpiryDate.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpExpiryDate.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpExpiryDate.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbchkDevices.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbchkComponentTypes.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxNumbers, ComponentModel.ISupportInitialize).EndInit()
        Me.gboxNumbers.ResumeLayout(False)
        CType(Me.cmbNumberTo.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumberFrom.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panLocation, ComponentModel.ISupportInitialize).EndInit()
        Me.panLocation.ResumeLayout(False)
        CType(Me.TablePanel4, ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel4.ResumeLayout(False)
        CType(Me.rbtgroupLocations.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbchkSelectedLocations.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.Root, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxX, ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.gridPartsList, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRichTextEdit1, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMAComponentBindingSource, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysPrintoutParts, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkPrintoutParts.ImageCollection, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
