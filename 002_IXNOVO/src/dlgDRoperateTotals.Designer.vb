<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDROperateTotals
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.cbtHelp = New System.Windows.Forms.Button()
        Me.dbgDischagedCargoTotal = New System.Windows.Forms.DataGridView()
        Me.CargoNameDischarged = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitDischarged = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dbgLoadedCargoTotal = New System.Windows.Forms.DataGridView()
        Me.CargoNameLoaded = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitLoaded = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbtExport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.lblFinalDate = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblInitialDate = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.lblCLIP = New DevExpress.XtraEditors.LabelControl()
        Me.lblCDIP = New DevExpress.XtraEditors.LabelControl()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgDischagedCargoTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgLoadedCargoTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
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
        Me.panHeader.Size = New System.Drawing.Size(872, 56)
        Me.panHeader.TabIndex = 20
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
        Me.panCaptions.Location = New System.Drawing.Point(52, 0)
        Me.panCaptions.Margin = New System.Windows.Forms.Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(779, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(771, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Recapitulation od discharged and loaded cargo"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(771, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Cargo totals"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Graphic_32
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
        Me.cbtHelp.Image = My.Resources.Resources.Help_24
        Me.cbtHelp.Location = New System.Drawing.Point(835, 5)
        Me.cbtHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbtHelp.Name = "cbtHelp"
        Me.cbtHelp.Size = New System.Drawing.Size(32, 33)
        Me.cbtHelp.TabIndex = 10
        Me.cbtHelp.TabStop = False
        Me.cbtHelp.UseVisualStyleBackColor = True
        '
        'dbgDischagedCargoTotal
        '
        Me.dbgDischagedCargoTotal.AllowUserToAddRows = False
        Me.dbgDischagedCargoTotal.AllowUserToDeleteRows = False
        Me.dbgDischagedCargoTotal.AllowUserToResizeColumns = False
        Me.dbgDischagedCargoTotal.AllowUserToResizeRows = False
        Me.dbgDischagedCargoTotal.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgDischagedCargoTotal.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgDischagedCargoTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TablePanel2.SetColumn(Me.dbgDischagedCargoTotal, 0)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgDischagedCargoTotal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dbgDischagedCargoTotal.ColumnHeadersHeight = 21
        Me.dbgDischagedCargoTotal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgDischagedCargoTotal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CargoNameDischarged, Me.UnitDischarged})
        Me.dbgDischagedCargoTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgDischagedCargoTotal.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dbgDischagedCargoTotal.Location = New System.Drawing.Point(1, 96)
        Me.dbgDischagedCargoTotal.Margin = New System.Windows.Forms.Padding(1)
        Me.dbgDischagedCargoTotal.MinimumSize = New System.Drawing.Size(116, 123)
        Me.dbgDischagedCargoTotal.MultiSelect = False
        Me.dbgDischagedCargoTotal.Name = "dbgDischagedCargoTotal"
        Me.dbgDischagedCargoTotal.ReadOnly = True
        Me.TablePanel2.SetRow(Me.dbgDischagedCargoTotal, 2)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.Format = "N3"
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgDischagedCargoTotal.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dbgDischagedCargoTotal.RowHeadersVisible = False
        Me.dbgDischagedCargoTotal.RowHeadersWidth = 51
        Me.dbgDischagedCargoTotal.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dbgDischagedCargoTotal.RowTemplate.Height = 18
        Me.dbgDischagedCargoTotal.RowTemplate.ReadOnly = True
        Me.dbgDischagedCargoTotal.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgDischagedCargoTotal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dbgDischagedCargoTotal.Size = New System.Drawing.Size(876, 373)
        Me.dbgDischagedCargoTotal.TabIndex = 22
        Me.dbgDischagedCargoTotal.TabStop = False
        '
        'CargoNameDischarged
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.CargoNameDischarged.DefaultCellStyle = DataGridViewCellStyle3
        Me.CargoNameDischarged.FillWeight = 150.0!
        Me.CargoNameDischarged.Frozen = True
        Me.CargoNameDischarged.HeaderText = "Cargo"
        Me.CargoNameDischarged.MinimumWidth = 6
        Me.CargoNameDischarged.Name = "CargoNameDischarged"
        Me.CargoNameDischarged.ReadOnly = True
        Me.CargoNameDischarged.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CargoNameDischarged.Width = 150
        '
        'UnitDischarged
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UnitDischarged.DefaultCellStyle = DataGridViewCellStyle4
        Me.UnitDischarged.FillWeight = 60.0!
        Me.UnitDischarged.Frozen = True
        Me.UnitDischarged.HeaderText = "Unit"
        Me.UnitDischarged.MinimumWidth = 30
        Me.UnitDischarged.Name = "UnitDischarged"
        Me.UnitDischarged.ReadOnly = True
        Me.UnitDischarged.Width = 60
        '
        'dbgLoadedCargoTotal
        '
        Me.dbgLoadedCargoTotal.AllowUserToAddRows = False
        Me.dbgLoadedCargoTotal.AllowUserToDeleteRows = False
        Me.dbgLoadedCargoTotal.AllowUserToResizeColumns = False
        Me.dbgLoadedCargoTotal.AllowUserToResizeRows = False
        Me.dbgLoadedCargoTotal.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgLoadedCargoTotal.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgLoadedCargoTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TablePanel2.SetColumn(Me.dbgLoadedCargoTotal, 0)
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgLoadedCargoTotal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dbgLoadedCargoTotal.ColumnHeadersHeight = 21
        Me.dbgLoadedCargoTotal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgLoadedCargoTotal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CargoNameLoaded, Me.UnitLoaded})
        Me.dbgLoadedCargoTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgLoadedCargoTotal.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dbgLoadedCargoTotal.Location = New System.Drawing.Point(1, 501)
        Me.dbgLoadedCargoTotal.Margin = New System.Windows.Forms.Padding(1)
        Me.dbgLoadedCargoTotal.MinimumSize = New System.Drawing.Size(116, 123)
        Me.dbgLoadedCargoTotal.MultiSelect = False
        Me.dbgLoadedCargoTotal.Name = "dbgLoadedCargoTotal"
        Me.dbgLoadedCargoTotal.ReadOnly = True
        Me.TablePanel2.SetRow(Me.dbgLoadedCargoTotal, 4)
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.Format = "N3"
        DataGridViewCellStyle6.NullValue = Nothing
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgLoadedCargoTotal.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dbgLoadedCargoTotal.RowHeadersVisible = False
        Me.dbgLoadedCargoTotal.RowHeadersWidth = 51
        Me.dbgLoadedCargoTotal.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dbgLoadedCargoTotal.RowTemplate.Height = 18
        Me.dbgLoadedCargoTotal.RowTemplate.ReadOnly = True
        Me.dbgLoadedCargoTotal.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgLoadedCargoTotal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dbgLoadedCargoTotal.Size = New System.Drawing.Size(876, 373)
        Me.dbgLoadedCargoTotal.TabIndex = 25
        Me.dbgLoadedCargoTotal.TabStop = False
        '
        'CargoNameLoaded
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.CargoNameLoaded.DefaultCellStyle = DataGridViewCellStyle7
        Me.CargoNameLoaded.FillWeight = 150.0!
        Me.CargoNameLoaded.Frozen = True
        Me.CargoNameLoaded.HeaderText = "Cargo"
        Me.CargoNameLoaded.MinimumWidth = 6
        Me.CargoNameLoaded.Name = "CargoNameLoaded"
        Me.CargoNameLoaded.ReadOnly = True
        Me.CargoNameLoaded.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CargoNameLoaded.Width = 150
        '
        'UnitLoaded
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UnitLoaded.DefaultCellStyle = DataGridViewCellStyle8
        Me.UnitLoaded.FillWeight = 60.0!
        Me.UnitLoaded.Frozen = True
        Me.UnitLoaded.HeaderText = "Unit"
        Me.UnitLoaded.MinimumWidth = 30
        Me.UnitLoaded.Name = "UnitLoaded"
        Me.UnitLoaded.ReadOnly = True
        Me.UnitLoaded.Width = 60
        '
        'cbtExport
        '
        Me.cbtExport.Location = New System.Drawing.Point(684, 8)
        Me.cbtExport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtExport.Name = "cbtExport"
        Me.cbtExport.Size = New System.Drawing.Size(86, 27)
        Me.cbtExport.TabIndex = 27
        Me.cbtExport.Text = "Show report"
        '
        'cbtClose
        '
        Me.cbtClose.Location = New System.Drawing.Point(778, 8)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(84, 27)
        Me.cbtClose.TabIndex = 26
        Me.cbtClose.Text = "Close"
        '
        'gboxGeneral
        '
        Me.TablePanel2.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.lblFinalDate)
        Me.gboxGeneral.Controls.Add(Me.LabelControl1)
        Me.gboxGeneral.Controls.Add(Me.lblInitialDate)
        Me.gboxGeneral.Controls.Add(Me.LabelControl2)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.TablePanel2.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(870, 57)
        Me.gboxGeneral.TabIndex = 30
        Me.gboxGeneral.Text = "Cargo operations general"
        '
        'lblFinalDate
        '
        Me.lblFinalDate.Appearance.Options.UseTextOptions = True
        Me.lblFinalDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblFinalDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblFinalDate.Location = New System.Drawing.Point(500, 33)
        Me.lblFinalDate.Margin = New System.Windows.Forms.Padding(4)
        Me.lblFinalDate.Name = "lblFinalDate"
        Me.lblFinalDate.Size = New System.Drawing.Size(172, 16)
        Me.lblFinalDate.TabIndex = 33
        Me.lblFinalDate.Text = "2010-01-01"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(361, 33)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(132, 16)
        Me.LabelControl1.TabIndex = 34
        Me.LabelControl1.Text = "Date for final totals:"
        '
        'lblInitialDate
        '
        Me.lblInitialDate.Appearance.Options.UseTextOptions = True
        Me.lblInitialDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblInitialDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblInitialDate.Location = New System.Drawing.Point(155, 33)
        Me.lblInitialDate.Margin = New System.Windows.Forms.Padding(4)
        Me.lblInitialDate.Name = "lblInitialDate"
        Me.lblInitialDate.Size = New System.Drawing.Size(172, 16)
        Me.lblInitialDate.TabIndex = 32
        Me.lblInitialDate.Text = "2010-01-01"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(16, 33)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(132, 16)
        Me.LabelControl2.TabIndex = 33
        Me.LabelControl2.Text = "Date for initial totals:"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.TablePanel2)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(878, 985)
        Me.tabpanBase.TabIndex = 31
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtClose)
        Me.StackPanel1.Controls.Add(Me.cbtExport)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 938)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(872, 44)
        Me.StackPanel1.TabIndex = 22
        '
        'TablePanel2
        '
        Me.tabpanBase.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel2.Controls.Add(Me.lblCLIP)
        Me.TablePanel2.Controls.Add(Me.lblCDIP)
        Me.TablePanel2.Controls.Add(Me.gboxGeneral)
        Me.TablePanel2.Controls.Add(Me.dbgLoadedCargoTotal)
        Me.TablePanel2.Controls.Add(Me.dbgDischagedCargoTotal)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.tabpanBase.SetRow(Me.TablePanel2, 1)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 65.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 30.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 30.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(878, 875)
        Me.TablePanel2.TabIndex = 21
        '
        'lblCLIP
        '
        Me.lblCLIP.Appearance.Options.UseTextOptions = True
        Me.lblCLIP.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblCLIP.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.TablePanel2.SetColumn(Me.lblCLIP, 0)
        Me.lblCLIP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCLIP.Location = New System.Drawing.Point(4, 474)
        Me.lblCLIP.Margin = New System.Windows.Forms.Padding(4)
        Me.lblCLIP.Name = "lblCLIP"
        Me.TablePanel2.SetRow(Me.lblCLIP, 3)
        Me.lblCLIP.Size = New System.Drawing.Size(870, 22)
        Me.lblCLIP.TabIndex = 34
        Me.lblCLIP.Text = "Cargo loaded in ports"
        '
        'lblCDIP
        '
        Me.lblCDIP.Appearance.Options.UseTextOptions = True
        Me.lblCDIP.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblCDIP.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.TablePanel2.SetColumn(Me.lblCDIP, 0)
        Me.lblCDIP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCDIP.Location = New System.Drawing.Point(4, 69)
        Me.lblCDIP.Margin = New System.Windows.Forms.Padding(4)
        Me.lblCDIP.Name = "lblCDIP"
        Me.TablePanel2.SetRow(Me.lblCDIP, 1)
        Me.lblCDIP.Size = New System.Drawing.Size(870, 22)
        Me.lblCDIP.TabIndex = 33
        Me.lblCDIP.Text = "Cargo discharged in ports"
        '
        'dlgDROperateTotals
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(878, 985)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDROperateTotals"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Operate totals"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgDischagedCargoTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgLoadedCargoTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        Me.TablePanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents cbtHelp As Button
    Friend WithEvents dbgDischagedCargoTotal As DataGridView
    Friend WithEvents dbgLoadedCargoTotal As DataGridView
    Friend WithEvents CargoNameDischarged As DataGridViewTextBoxColumn
    Friend WithEvents UnitDischarged As DataGridViewTextBoxColumn
    Friend WithEvents CargoNameLoaded As DataGridViewTextBoxColumn
    Friend WithEvents UnitLoaded As DataGridViewTextBoxColumn
    Friend WithEvents cbtExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents lblInitialDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents lblCLIP As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCDIP As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFinalDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
