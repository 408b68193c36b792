<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgLogChangesView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgLogChangesView))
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
        Dim dgvcsDataRows As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvccsElementNumber As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvccsLogDateTime As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvccsLogUserName As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvccsFromValue As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvccsToValue As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.cbtHelp = New System.Windows.Forms.Button()
        Me.gboxSearch = New DevExpress.XtraEditors.GroupControl()
        Me.cmbPositions = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dtpToDate = New DevExpress.XtraEditors.DateEdit()
        Me.dtpFromDate = New DevExpress.XtraEditors.DateEdit()
        Me.cmbUsers = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtSearchAllCriteria = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClearAllEntries = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtShowAll = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByDate = New DevExpress.XtraEditors.SimpleButton()
        Me.txtDescription = New DevExpress.XtraEditors.ButtonEdit()
        Me.dbgLogChanges = New System.Windows.Forms.DataGridView()
        Me.LogPicture = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ElementNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ElementDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LogDateTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LogUserName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FromValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.imlLogPictures = New System.Windows.Forms.ImageList(Me.components)
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSearch.SuspendLayout()
        CType(Me.cmbPositions.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpToDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpToDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFromDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFromDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgLogChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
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
        Me.panHeader.Controls.Add(Me.cbtHelp, 2, 0)
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHeader.Location = New System.Drawing.Point(3, 2)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.tabpanBase.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(1187, 56)
        Me.panHeader.TabIndex = 7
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
        Me.panCaptions.Size = New System.Drawing.Size(1094, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(1086, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Changes are read-only, can not be modified."
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(1086, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "View log changes performed by users"
        '
        'picHeader
        '
        Me.picHeader.Image = Global.IXNOVO.My.Resources.Resources.LogChanges_32
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(4, 5)
        Me.picHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(39, 42)
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        '
        'cbtHelp
        '
        Me.cbtHelp.FlatAppearance.BorderSize = 0
        Me.cbtHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbtHelp.Image = Global.IXNOVO.My.Resources.Resources.Help_24
        Me.cbtHelp.Location = New System.Drawing.Point(1150, 5)
        Me.cbtHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbtHelp.Name = "cbtHelp"
        Me.cbtHelp.Size = New System.Drawing.Size(32, 33)
        Me.cbtHelp.TabIndex = 10
        Me.cbtHelp.TabStop = False
        Me.cbtHelp.UseVisualStyleBackColor = True
        '
        'gboxSearch
        '
        Me.TablePanel1.SetColumn(Me.gboxSearch, 0)
        Me.gboxSearch.Controls.Add(Me.cmbPositions)
        Me.gboxSearch.Controls.Add(Me.dtpToDate)
        Me.gboxSearch.Controls.Add(Me.dtpFromDate)
        Me.gboxSearch.Controls.Add(Me.cmbUsers)
        Me.gboxSearch.Controls.Add(Me.cbtSearchAllCriteria)
        Me.gboxSearch.Controls.Add(Me.cbtClearAllEntries)
        Me.gboxSearch.Controls.Add(Me.cbtShowAll)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByDate)
        Me.gboxSearch.Controls.Add(Me.txtDescription)
        Me.gboxSearch.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gboxSearch.Location = New System.Drawing.Point(4, 166)
        Me.gboxSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxSearch.Name = "gboxSearch"
        Me.TablePanel1.SetRow(Me.gboxSearch, 0)
        Me.gboxSearch.Size = New System.Drawing.Size(245, 331)
        Me.gboxSearch.TabIndex = 0
        Me.gboxSearch.Text = "Filter"
        '
        'cmbPositions
        '
        Me.cmbPositions.Location = New System.Drawing.Point(10, 120)
        Me.cmbPositions.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbPositions.Name = "cmbPositions"
        Me.cmbPositions.Properties.AdvancedModeOptions.Label = "Positions"
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmbPositions.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbPositions.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPositions.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbPositions.Size = New System.Drawing.Size(226, 40)
        Me.cmbPositions.TabIndex = 3
        '
        'dtpToDate
        '
        Me.dtpToDate.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpToDate.Location = New System.Drawing.Point(10, 74)
        Me.dtpToDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Properties.AdvancedModeOptions.Label = "To date"
        Me.dtpToDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpToDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpToDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpToDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpToDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpToDate.Size = New System.Drawing.Size(192, 40)
        Me.dtpToDate.TabIndex = 1
        '
        'dtpFromDate
        '
        Me.dtpFromDate.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpFromDate.Location = New System.Drawing.Point(10, 30)
        Me.dtpFromDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Properties.AdvancedModeOptions.Label = "From date"
        Me.dtpFromDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpFromDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFromDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpFromDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpFromDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpFromDate.Size = New System.Drawing.Size(192, 40)
        Me.dtpFromDate.TabIndex = 0
        '
        'cmbUsers
        '
        Me.cmbUsers.Location = New System.Drawing.Point(10, 168)
        Me.cmbUsers.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbUsers.Name = "cmbUsers"
        Me.cmbUsers.Properties.AdvancedModeOptions.Label = "Users"
        EditorButtonImageOptions2.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmbUsers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbUsers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbUsers.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbUsers.Size = New System.Drawing.Size(226, 40)
        Me.cmbUsers.TabIndex = 5
        '
        'cbtSearchAllCriteria
        '
        Me.cbtSearchAllCriteria.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtSearchAllCriteria.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopRight
        Me.cbtSearchAllCriteria.ImageOptions.SvgImage = CType(resources.GetObject("cbtSearchAllCriteria.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtSearchAllCriteria.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtSearchAllCriteria.Location = New System.Drawing.Point(99, 295)
        Me.cbtSearchAllCriteria.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchAllCriteria.Name = "cbtSearchAllCriteria"
        Me.cbtSearchAllCriteria.Size = New System.Drawing.Size(137, 28)
        Me.cbtSearchAllCriteria.TabIndex = 11
        Me.cbtSearchAllCriteria.Text = "Search all criteria"
        Me.ttInfo.SetToolTip(Me.cbtSearchAllCriteria, "Search log entries by selected criteria")
        Me.cbtSearchAllCriteria.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtClearAllEntries
        '
        Me.cbtClearAllEntries.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtClearAllEntries.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopRight
        Me.cbtClearAllEntries.ImageOptions.SvgImage = CType(resources.GetObject("cbtClearAllEntries.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtClearAllEntries.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtClearAllEntries.Location = New System.Drawing.Point(10, 260)
        Me.cbtClearAllEntries.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClearAllEntries.Name = "cbtClearAllEntries"
        Me.cbtClearAllEntries.Size = New System.Drawing.Size(81, 28)
        Me.cbtClearAllEntries.TabIndex = 9
        Me.cbtClearAllEntries.Text = "Clear all"
        Me.ttInfo.SetToolTip(Me.cbtClearAllEntries, "Clear all filters")
        Me.cbtClearAllEntries.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtShowAll
        '
        Me.cbtShowAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtShowAll.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopRight
        Me.cbtShowAll.ImageOptions.SvgImage = CType(resources.GetObject("cbtShowAll.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtShowAll.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtShowAll.Location = New System.Drawing.Point(10, 295)
        Me.cbtShowAll.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowAll.Name = "cbtShowAll"
        Me.cbtShowAll.Size = New System.Drawing.Size(81, 28)
        Me.cbtShowAll.TabIndex = 10
        Me.cbtShowAll.Text = "Show all"
        Me.ttInfo.SetToolTip(Me.cbtShowAll, "Show all log entries regarding selected Daily Report")
        Me.cbtShowAll.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByDate
        '
        Me.cbtSearchByDate.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.cbtSearchByDate.ImageOptions.SvgImage = CType(resources.GetObject("cbtSearchByDate.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtSearchByDate.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtSearchByDate.Location = New System.Drawing.Point(209, 59)
        Me.cbtSearchByDate.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByDate.Name = "cbtSearchByDate"
        Me.cbtSearchByDate.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByDate.TabIndex = 2
        Me.ttInfo.SetToolTip(Me.cbtSearchByDate, "Search log entries by dates")
        Me.cbtSearchByDate.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtDescription
        '
        Me.txtDescription.EditValue = ""
        Me.txtDescription.Location = New System.Drawing.Point(10, 214)
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Properties.AdvancedModeOptions.Label = "Element description"
        EditorButtonImageOptions3.SvgImage = CType(resources.GetObject("EditorButtonImageOptions3.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions3.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.txtDescription.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtDescription.Properties.MaxLength = 200
        Me.txtDescription.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtDescription.Size = New System.Drawing.Size(226, 40)
        Me.txtDescription.TabIndex = 7
        '
        'dbgLogChanges
        '
        Me.dbgLogChanges.AllowUserToAddRows = False
        Me.dbgLogChanges.AllowUserToDeleteRows = False
        Me.dbgLogChanges.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgLogChanges.BackgroundColor = System.Drawing.SystemColors.Window
        Me.TablePanel1.SetColumn(Me.dbgLogChanges, 1)
        Me.dbgLogChanges.ColumnHeadersHeight = 29
        Me.dbgLogChanges.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LogPicture, Me.ElementNumber, Me.ElementDescription, Me.LogDateTime, Me.LogUserName, Me.FromValue, Me.ToValue})
        dgvcsDataRows.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dgvcsDataRows.BackColor = System.Drawing.SystemColors.Window
        dgvcsDataRows.Font = New System.Drawing.Font("Tahoma", 7.8!)
        dgvcsDataRows.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        dgvcsDataRows.SelectionBackColor = System.Drawing.SystemColors.Window
        dgvcsDataRows.SelectionForeColor = System.Drawing.SystemColors.ControlText
        dgvcsDataRows.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgLogChanges.DefaultCellStyle = dgvcsDataRows
        Me.dbgLogChanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgLogChanges.Location = New System.Drawing.Point(257, 4)
        Me.dbgLogChanges.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgLogChanges.MultiSelect = False
        Me.dbgLogChanges.Name = "dbgLogChanges"
        Me.dbgLogChanges.ReadOnly = True
        Me.TablePanel1.SetRow(Me.dbgLogChanges, 0)
        Me.dbgLogChanges.RowHeadersVisible = False
        Me.dbgLogChanges.RowHeadersWidth = 51
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgLogChanges.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dbgLogChanges.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgLogChanges.Size = New System.Drawing.Size(932, 493)
        Me.dbgLogChanges.TabIndex = 12
        '
        'LogPicture
        '
        Me.LogPicture.FillWeight = 20.0!
        Me.LogPicture.Frozen = True
        Me.LogPicture.HeaderText = ""
        Me.LogPicture.MinimumWidth = 6
        Me.LogPicture.Name = "LogPicture"
        Me.LogPicture.ReadOnly = True
        Me.LogPicture.Width = 20
        '
        'ElementNumber
        '
        Me.ElementNumber.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        dgvccsElementNumber.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ElementNumber.DefaultCellStyle = dgvccsElementNumber
        Me.ElementNumber.HeaderText = "Element number"
        Me.ElementNumber.MaxInputLength = 120
        Me.ElementNumber.MinimumWidth = 100
        Me.ElementNumber.Name = "ElementNumber"
        Me.ElementNumber.ReadOnly = True
        Me.ElementNumber.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'ElementDescription
        '
        Me.ElementDescription.FillWeight = 150.0!
        Me.ElementDescription.HeaderText = "Element description"
        Me.ElementDescription.MinimumWidth = 150
        Me.ElementDescription.Name = "ElementDescription"
        Me.ElementDescription.ReadOnly = True
        Me.ElementDescription.Width = 150
        '
        'LogDateTime
        '
        dgvccsLogDateTime.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LogDateTime.DefaultCellStyle = dgvccsLogDateTime
        Me.LogDateTime.FillWeight = 120.0!
        Me.LogDateTime.HeaderText = "Change date"
        Me.LogDateTime.MaxInputLength = 20
        Me.LogDateTime.MinimumWidth = 120
        Me.LogDateTime.Name = "LogDateTime"
        Me.LogDateTime.ReadOnly = True
        Me.LogDateTime.Width = 120
        '
        'LogUserName
        '
        dgvccsLogUserName.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LogUserName.DefaultCellStyle = dgvccsLogUserName
        Me.LogUserName.FillWeight = 120.0!
        Me.LogUserName.HeaderText = "By user"
        Me.LogUserName.MinimumWidth = 120
        Me.LogUserName.Name = "LogUserName"
        Me.LogUserName.ReadOnly = True
        Me.LogUserName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LogUserName.Width = 120
        '
        'FromValue
        '
        dgvccsFromValue.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.FromValue.DefaultCellStyle = dgvccsFromValue
        Me.FromValue.FillWeight = 200.0!
        Me.FromValue.HeaderText = "From value"
        Me.FromValue.MinimumWidth = 200
        Me.FromValue.Name = "FromValue"
        Me.FromValue.ReadOnly = True
        Me.FromValue.Width = 200
        '
        'ToValue
        '
        dgvccsToValue.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.ToValue.DefaultCellStyle = dgvccsToValue
        Me.ToValue.FillWeight = 200.0!
        Me.ToValue.HeaderText = "To value"
        Me.ToValue.MinimumWidth = 200
        Me.ToValue.Name = "ToValue"
        Me.ToValue.ReadOnly = True
        Me.ToValue.Width = 200
        '
        'imlLogPictures
        '
        Me.imlLogPictures.ImageStream = CType(resources.GetObject("imlLogPictures.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlLogPictures.TransparentColor = System.Drawing.Color.Transparent
        Me.imlLogPictures.Images.SetKeyName(0, "LogChangesEdit_32.png")
        Me.imlLogPictures.Images.SetKeyName(1, "LogChangesDelete_32.png")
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
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1193, 561)
        Me.tabpanBase.TabIndex = 9
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 288.9995!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 45.85!)})
        Me.TablePanel1.Controls.Add(Me.gboxSearch)
        Me.TablePanel1.Controls.Add(Me.dbgLogChanges)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(1193, 501)
        Me.TablePanel1.TabIndex = 8
        '
        'dlgLogChangesView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1193, 561)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("dlgLogChangesView.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1061, 598)
        Me.Name = "dlgLogChangesView"
        Me.Text = "Log changes view"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSearch.ResumeLayout(False)
        CType(Me.cmbPositions.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpToDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpToDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFromDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFromDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgLogChanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents cbtHelp As System.Windows.Forms.Button
    Friend WithEvents dbgLogChanges As System.Windows.Forms.DataGridView
    Friend WithEvents LogPicture As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ElementNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ElementDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LogDateTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LogUserName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FromValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents imlLogPictures As System.Windows.Forms.ImageList
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents cbtSearchByDate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchAllCriteria As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClearAllEntries As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtShowAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxSearch As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbPositions As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbUsers As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents dtpToDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpFromDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents txtDescription As DevExpress.XtraEditors.ButtonEdit
End Class
