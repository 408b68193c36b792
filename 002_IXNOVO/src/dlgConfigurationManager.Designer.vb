<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgConfigurationManager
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgConfigurationManager))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.dbgConfigurationToSave = New System.Windows.Forms.DataGridView()
        Me.TableName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsTableSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TableConfigured = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TableDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.imlConfigurationStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.dlgSaveConfiguration = New System.Windows.Forms.SaveFileDialog()
        Me.dlgLoadConfiguration = New System.Windows.Forms.OpenFileDialog()
        Me.dbgConfigurationToLoad = New System.Windows.Forms.DataGridView()
        Me.TableNameToLoad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsTableSelectedToLoad = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TableConfiguredToLoad = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TableDescriptionToLoad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxToSave = New DevExpress.XtraEditors.GroupControl()
        Me.cbtSaveConfiguration = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxToLoad = New DevExpress.XtraEditors.GroupControl()
        Me.cbtApplyConfiguration = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtLoadConfiguration = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgConfigurationToSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgConfigurationToLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxToSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxToSave.SuspendLayout()
        CType(Me.gboxToLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxToLoad.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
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
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHeader.Location = New System.Drawing.Point(3, 2)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.tabpanBase.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(589, 56)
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
        Me.panCaptions.Size = New System.Drawing.Size(496, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(488, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Select VOYAGER elements to configure"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(488, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage Voyager common datas"
        '
        'picHeader
        '
        Me.picHeader.Image = Global.IXNOVO.My.Resources.Resources.Tasks_48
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
        Me.btnHelp.Image = Global.IXNOVO.My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(552, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'dbgConfigurationToSave
        '
        Me.dbgConfigurationToSave.AllowUserToAddRows = False
        Me.dbgConfigurationToSave.AllowUserToDeleteRows = False
        Me.dbgConfigurationToSave.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbgConfigurationToSave.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgConfigurationToSave.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgConfigurationToSave.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgConfigurationToSave.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dbgConfigurationToSave.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbgConfigurationToSave.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TableName, Me.IsTableSelected, Me.TableConfigured, Me.TableDescription})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgConfigurationToSave.DefaultCellStyle = DataGridViewCellStyle8
        Me.dbgConfigurationToSave.Location = New System.Drawing.Point(10, 30)
        Me.dbgConfigurationToSave.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgConfigurationToSave.MultiSelect = False
        Me.dbgConfigurationToSave.Name = "dbgConfigurationToSave"
        Me.dbgConfigurationToSave.RowHeadersVisible = False
        Me.dbgConfigurationToSave.RowHeadersWidth = 51
        Me.dbgConfigurationToSave.RowTemplate.ReadOnly = True
        Me.dbgConfigurationToSave.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgConfigurationToSave.Size = New System.Drawing.Size(567, 195)
        Me.dbgConfigurationToSave.TabIndex = 0
        '
        'TableName
        '
        Me.TableName.Frozen = True
        Me.TableName.HeaderText = "Table name"
        Me.TableName.MinimumWidth = 6
        Me.TableName.Name = "TableName"
        Me.TableName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TableName.Visible = False
        Me.TableName.Width = 125
        '
        'IsTableSelected
        '
        Me.IsTableSelected.FillWeight = 25.0!
        Me.IsTableSelected.HeaderText = ""
        Me.IsTableSelected.MinimumWidth = 25
        Me.IsTableSelected.Name = "IsTableSelected"
        Me.IsTableSelected.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IsTableSelected.Width = 25
        '
        'TableConfigured
        '
        Me.TableConfigured.HeaderText = ""
        Me.TableConfigured.MinimumWidth = 25
        Me.TableConfigured.Name = "TableConfigured"
        Me.TableConfigured.ReadOnly = True
        Me.TableConfigured.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TableConfigured.Width = 25
        '
        'TableDescription
        '
        Me.TableDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TableDescription.DefaultCellStyle = DataGridViewCellStyle9
        Me.TableDescription.HeaderText = "Available configurations to save"
        Me.TableDescription.MinimumWidth = 100
        Me.TableDescription.Name = "TableDescription"
        Me.TableDescription.ReadOnly = True
        '
        'imlConfigurationStatus
        '
        Me.imlConfigurationStatus.ImageStream = CType(resources.GetObject("imlConfigurationStatus.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlConfigurationStatus.TransparentColor = System.Drawing.Color.Transparent
        Me.imlConfigurationStatus.Images.SetKeyName(0, "Empty_16.png")
        Me.imlConfigurationStatus.Images.SetKeyName(1, "WaitAnim_32_1.gif")
        Me.imlConfigurationStatus.Images.SetKeyName(2, "Ok_16.png")
        Me.imlConfigurationStatus.Images.SetKeyName(3, "Cross_16.png")
        '
        'dlgSaveConfiguration
        '
        Me.dlgSaveConfiguration.DefaultExt = "ccfg"
        Me.dlgSaveConfiguration.Filter = "Voyager common datas configuration file (*.ccfg)|*.ccfg"
        Me.dlgSaveConfiguration.Title = "Save common data file"
        '
        'dlgLoadConfiguration
        '
        Me.dlgLoadConfiguration.DefaultExt = "ccfg"
        Me.dlgLoadConfiguration.Filter = "Voyager common datas configuration file (*.ccfg)|*.ccfg"
        Me.dlgLoadConfiguration.Title = "Load  common data file"
        '
        'dbgConfigurationToLoad
        '
        Me.dbgConfigurationToLoad.AllowUserToAddRows = False
        Me.dbgConfigurationToLoad.AllowUserToDeleteRows = False
        Me.dbgConfigurationToLoad.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbgConfigurationToLoad.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgConfigurationToLoad.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgConfigurationToLoad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgConfigurationToLoad.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dbgConfigurationToLoad.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbgConfigurationToLoad.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TableNameToLoad, Me.IsTableSelectedToLoad, Me.TableConfiguredToLoad, Me.TableDescriptionToLoad})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgConfigurationToLoad.DefaultCellStyle = DataGridViewCellStyle11
        Me.dbgConfigurationToLoad.Location = New System.Drawing.Point(7, 30)
        Me.dbgConfigurationToLoad.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgConfigurationToLoad.MultiSelect = False
        Me.dbgConfigurationToLoad.Name = "dbgConfigurationToLoad"
        Me.dbgConfigurationToLoad.RowHeadersVisible = False
        Me.dbgConfigurationToLoad.RowHeadersWidth = 51
        Me.dbgConfigurationToLoad.RowTemplate.ReadOnly = True
        Me.dbgConfigurationToLoad.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgConfigurationToLoad.Size = New System.Drawing.Size(570, 195)
        Me.dbgConfigurationToLoad.TabIndex = 0
        '
        'TableNameToLoad
        '
        Me.TableNameToLoad.Frozen = True
        Me.TableNameToLoad.HeaderText = "Table name"
        Me.TableNameToLoad.MinimumWidth = 6
        Me.TableNameToLoad.Name = "TableNameToLoad"
        Me.TableNameToLoad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TableNameToLoad.Visible = False
        Me.TableNameToLoad.Width = 125
        '
        'IsTableSelectedToLoad
        '
        Me.IsTableSelectedToLoad.FillWeight = 25.0!
        Me.IsTableSelectedToLoad.HeaderText = ""
        Me.IsTableSelectedToLoad.MinimumWidth = 25
        Me.IsTableSelectedToLoad.Name = "IsTableSelectedToLoad"
        Me.IsTableSelectedToLoad.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IsTableSelectedToLoad.Width = 25
        '
        'TableConfiguredToLoad
        '
        Me.TableConfiguredToLoad.HeaderText = ""
        Me.TableConfiguredToLoad.MinimumWidth = 25
        Me.TableConfiguredToLoad.Name = "TableConfiguredToLoad"
        Me.TableConfiguredToLoad.ReadOnly = True
        Me.TableConfiguredToLoad.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TableConfiguredToLoad.Width = 25
        '
        'TableDescriptionToLoad
        '
        Me.TableDescriptionToLoad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TableDescriptionToLoad.DefaultCellStyle = DataGridViewCellStyle12
        Me.TableDescriptionToLoad.HeaderText = "Available configurations to load"
        Me.TableDescriptionToLoad.MinimumWidth = 100
        Me.TableDescriptionToLoad.Name = "TableDescriptionToLoad"
        Me.TableDescriptionToLoad.ReadOnly = True
        '
        'ttInfo
        '
        Me.ttInfo.AutoPopDelay = 5000
        Me.ttInfo.InitialDelay = 2000
        Me.ttInfo.ReshowDelay = 100
        Me.ttInfo.ShowAlways = True
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(493, 8)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 0
        Me.cbtCancel.Text = "Cancel"
        '
        'gboxToSave
        '
        Me.tabpanBase.SetColumn(Me.gboxToSave, 0)
        Me.gboxToSave.Controls.Add(Me.cbtSaveConfiguration)
        Me.gboxToSave.Controls.Add(Me.dbgConfigurationToSave)
        Me.gboxToSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxToSave.Location = New System.Drawing.Point(4, 64)
        Me.gboxToSave.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxToSave.Name = "gboxToSave"
        Me.tabpanBase.SetRow(Me.gboxToSave, 1)
        Me.gboxToSave.Size = New System.Drawing.Size(587, 266)
        Me.gboxToSave.TabIndex = 0
        Me.gboxToSave.Text = "Configurations available to save"
        '
        'cbtSaveConfiguration
        '
        Me.cbtSaveConfiguration.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtSaveConfiguration.Location = New System.Drawing.Point(10, 233)
        Me.cbtSaveConfiguration.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSaveConfiguration.Name = "cbtSaveConfiguration"
        Me.cbtSaveConfiguration.Size = New System.Drawing.Size(158, 28)
        Me.cbtSaveConfiguration.TabIndex = 1
        Me.cbtSaveConfiguration.Text = "Save configuration file"
        '
        'gboxToLoad
        '
        Me.tabpanBase.SetColumn(Me.gboxToLoad, 0)
        Me.gboxToLoad.Controls.Add(Me.cbtApplyConfiguration)
        Me.gboxToLoad.Controls.Add(Me.cbtLoadConfiguration)
        Me.gboxToLoad.Controls.Add(Me.dbgConfigurationToLoad)
        Me.gboxToLoad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxToLoad.Location = New System.Drawing.Point(4, 338)
        Me.gboxToLoad.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxToLoad.Name = "gboxToLoad"
        Me.tabpanBase.SetRow(Me.gboxToLoad, 2)
        Me.gboxToLoad.Size = New System.Drawing.Size(587, 266)
        Me.gboxToLoad.TabIndex = 1
        Me.gboxToLoad.Text = "Configurations available to load"
        '
        'cbtApplyConfiguration
        '
        Me.cbtApplyConfiguration.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtApplyConfiguration.Location = New System.Drawing.Point(444, 234)
        Me.cbtApplyConfiguration.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtApplyConfiguration.Name = "cbtApplyConfiguration"
        Me.cbtApplyConfiguration.Size = New System.Drawing.Size(133, 28)
        Me.cbtApplyConfiguration.TabIndex = 2
        Me.cbtApplyConfiguration.Text = "Apply configuration"
        '
        'cbtLoadConfiguration
        '
        Me.cbtLoadConfiguration.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtLoadConfiguration.Location = New System.Drawing.Point(10, 234)
        Me.cbtLoadConfiguration.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLoadConfiguration.Name = "cbtLoadConfiguration"
        Me.cbtLoadConfiguration.Size = New System.Drawing.Size(158, 28)
        Me.cbtLoadConfiguration.TabIndex = 1
        Me.cbtLoadConfiguration.Text = "Load configuration file"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.gboxToLoad)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Controls.Add(Me.gboxToSave)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(595, 657)
        Me.tabpanBase.TabIndex = 9
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 611)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 3)
        Me.StackPanel1.Size = New System.Drawing.Size(589, 43)
        Me.StackPanel1.TabIndex = 0
        '
        'dlgConfigurationManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(595, 657)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgConfigurationManager"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuration manager"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgConfigurationToSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgConfigurationToLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxToSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxToSave.ResumeLayout(False)
        CType(Me.gboxToLoad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxToLoad.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    Friend WithEvents dbgConfigurationToSave As DataGridView
    Public WithEvents imlConfigurationStatus As ImageList
    Friend WithEvents dlgSaveConfiguration As SaveFileDialog
    Friend WithEvents dlgLoadConfiguration As OpenFileDialog
    Friend WithEvents dbgConfigurationToLoad As DataGridView
    Friend WithEvents TableName As DataGridViewTextBoxColumn
    Friend WithEvents IsTableSelected As DataGridViewCheckBoxColumn
    Friend WithEvents TableConfigured As DataGridViewImageColumn
    Friend WithEvents TableDescription As DataGridViewTextBoxColumn
    Friend WithEvents ttInfo As ToolTip
    Friend WithEvents TableNameToLoad As DataGridViewTextBoxColumn
    Friend WithEvents IsTableSelectedToLoad As DataGridViewCheckBoxColumn
    Friend WithEvents TableConfiguredToLoad As DataGridViewImageColumn
    Friend WithEvents TableDescriptionToLoad As DataGridViewTextBoxColumn
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxToSave As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxToLoad As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtSaveConfiguration As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtLoadConfiguration As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtApplyConfiguration As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
