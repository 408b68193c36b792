<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDREngineTotals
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.cbtHelp = New System.Windows.Forms.Button()
        Me.dbgFuelTotal = New System.Windows.Forms.DataGridView()
        Me.FuelName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InitialTotalFuel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConsumedTotalFuel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeliveredTotalFuel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SurveyedTotalFuel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FinalTotalFuel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dbgOilTotal = New System.Windows.Forms.DataGridView()
        Me.OilName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InitialTotalOil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConsumedTotalOil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeliveredTotalOil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SurveyedTotalOil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FinalTotalOil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtExport = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.lblOwnerVoyageNumber = New DevExpress.XtraEditors.LabelControl()
        Me.lblDailyReportNumber = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.lblChartererVoyageNumber = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblFinalDate = New DevExpress.XtraEditors.LabelControl()
        Me.lblInitialDate = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxRunHours = New DevExpress.XtraEditors.GroupControl()
        Me.gridRunHours = New DevExpress.XtraGrid.GridControl()
        Me.clsDRRunHourTotalsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colRunHourItemName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRunHourItemValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.UnboundSource1 = New DevExpress.Data.UnboundSource(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgFuelTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgOilTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.gboxRunHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxRunHours.SuspendLayout()
        CType(Me.gridRunHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clsDRRunHourTotalsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnboundSource1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.panHeader.Size = New System.Drawing.Size(858, 56)
        Me.panHeader.TabIndex = 19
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
        Me.panCaptions.Size = New System.Drawing.Size(765, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(757, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Fuels and oils totals calculated and after survey"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(757, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Fuels and oils totals"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.FuelSu_32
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
        Me.cbtHelp.Location = New System.Drawing.Point(821, 5)
        Me.cbtHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbtHelp.Name = "cbtHelp"
        Me.cbtHelp.Size = New System.Drawing.Size(32, 33)
        Me.cbtHelp.TabIndex = 10
        Me.cbtHelp.TabStop = False
        Me.cbtHelp.UseVisualStyleBackColor = True
        '
        'dbgFuelTotal
        '
        Me.dbgFuelTotal.AllowUserToAddRows = False
        Me.dbgFuelTotal.AllowUserToDeleteRows = False
        Me.dbgFuelTotal.AllowUserToResizeColumns = False
        Me.dbgFuelTotal.AllowUserToResizeRows = False
        Me.dbgFuelTotal.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgFuelTotal.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgFuelTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TablePanel1.SetColumn(Me.dbgFuelTotal, 0)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgFuelTotal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dbgFuelTotal.ColumnHeadersHeight = 21
        Me.dbgFuelTotal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgFuelTotal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FuelName, Me.InitialTotalFuel, Me.ConsumedTotalFuel, Me.DeliveredTotalFuel, Me.SurveyedTotalFuel, Me.FinalTotalFuel})
        Me.dbgFuelTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgFuelTotal.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dbgFuelTotal.Location = New System.Drawing.Point(1, 201)
        Me.dbgFuelTotal.Margin = New System.Windows.Forms.Padding(1)
        Me.dbgFuelTotal.MinimumSize = New System.Drawing.Size(116, 0)
        Me.dbgFuelTotal.MultiSelect = False
        Me.dbgFuelTotal.Name = "dbgFuelTotal"
        Me.dbgFuelTotal.ReadOnly = True
        Me.TablePanel1.SetRow(Me.dbgFuelTotal, 1)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.Format = "N3"
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgFuelTotal.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dbgFuelTotal.RowHeadersVisible = False
        Me.dbgFuelTotal.RowHeadersWidth = 51
        Me.dbgFuelTotal.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dbgFuelTotal.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dbgFuelTotal.RowTemplate.Height = 18
        Me.dbgFuelTotal.RowTemplate.ReadOnly = True
        Me.dbgFuelTotal.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgFuelTotal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dbgFuelTotal.Size = New System.Drawing.Size(856, 117)
        Me.dbgFuelTotal.TabIndex = 21
        Me.dbgFuelTotal.TabStop = False
        '
        'FuelName
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.FuelName.DefaultCellStyle = DataGridViewCellStyle3
        Me.FuelName.Frozen = True
        Me.FuelName.HeaderText = "Fuel"
        Me.FuelName.MinimumWidth = 6
        Me.FuelName.Name = "FuelName"
        Me.FuelName.ReadOnly = True
        Me.FuelName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FuelName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FuelName.Width = 125
        '
        'InitialTotalFuel
        '
        Me.InitialTotalFuel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.InitialTotalFuel.DefaultCellStyle = DataGridViewCellStyle4
        Me.InitialTotalFuel.HeaderText = "Initial quantity [kg]"
        Me.InitialTotalFuel.MinimumWidth = 6
        Me.InitialTotalFuel.Name = "InitialTotalFuel"
        Me.InitialTotalFuel.ReadOnly = True
        Me.InitialTotalFuel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.InitialTotalFuel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.InitialTotalFuel.Width = 128
        '
        'ConsumedTotalFuel
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ConsumedTotalFuel.DefaultCellStyle = DataGridViewCellStyle5
        Me.ConsumedTotalFuel.HeaderText = "Consumption [kg]"
        Me.ConsumedTotalFuel.MinimumWidth = 6
        Me.ConsumedTotalFuel.Name = "ConsumedTotalFuel"
        Me.ConsumedTotalFuel.ReadOnly = True
        Me.ConsumedTotalFuel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ConsumedTotalFuel.Width = 125
        '
        'DeliveredTotalFuel
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DeliveredTotalFuel.DefaultCellStyle = DataGridViewCellStyle6
        Me.DeliveredTotalFuel.HeaderText = "Delivery [kg]"
        Me.DeliveredTotalFuel.MinimumWidth = 6
        Me.DeliveredTotalFuel.Name = "DeliveredTotalFuel"
        Me.DeliveredTotalFuel.ReadOnly = True
        Me.DeliveredTotalFuel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DeliveredTotalFuel.Width = 125
        '
        'SurveyedTotalFuel
        '
        Me.SurveyedTotalFuel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SurveyedTotalFuel.DefaultCellStyle = DataGridViewCellStyle7
        Me.SurveyedTotalFuel.HeaderText = "Survey correction [kg]"
        Me.SurveyedTotalFuel.MinimumWidth = 6
        Me.SurveyedTotalFuel.Name = "SurveyedTotalFuel"
        Me.SurveyedTotalFuel.ReadOnly = True
        Me.SurveyedTotalFuel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SurveyedTotalFuel.Width = 153
        '
        'FinalTotalFuel
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FinalTotalFuel.DefaultCellStyle = DataGridViewCellStyle8
        Me.FinalTotalFuel.FillWeight = 110.0!
        Me.FinalTotalFuel.HeaderText = "On board total [kg]"
        Me.FinalTotalFuel.MinimumWidth = 110
        Me.FinalTotalFuel.Name = "FinalTotalFuel"
        Me.FinalTotalFuel.ReadOnly = True
        Me.FinalTotalFuel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FinalTotalFuel.Width = 110
        '
        'dbgOilTotal
        '
        Me.dbgOilTotal.AllowUserToAddRows = False
        Me.dbgOilTotal.AllowUserToDeleteRows = False
        Me.dbgOilTotal.AllowUserToResizeColumns = False
        Me.dbgOilTotal.AllowUserToResizeRows = False
        Me.dbgOilTotal.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgOilTotal.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgOilTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TablePanel1.SetColumn(Me.dbgOilTotal, 0)
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgOilTotal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dbgOilTotal.ColumnHeadersHeight = 21
        Me.dbgOilTotal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgOilTotal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OilName, Me.InitialTotalOil, Me.ConsumedTotalOil, Me.DeliveredTotalOil, Me.SurveyedTotalOil, Me.FinalTotalOil})
        Me.dbgOilTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgOilTotal.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dbgOilTotal.Location = New System.Drawing.Point(1, 320)
        Me.dbgOilTotal.Margin = New System.Windows.Forms.Padding(1)
        Me.dbgOilTotal.MinimumSize = New System.Drawing.Size(116, 123)
        Me.dbgOilTotal.MultiSelect = False
        Me.dbgOilTotal.Name = "dbgOilTotal"
        Me.dbgOilTotal.ReadOnly = True
        Me.TablePanel1.SetRow(Me.dbgOilTotal, 2)
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.Format = "N3"
        DataGridViewCellStyle10.NullValue = Nothing
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgOilTotal.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dbgOilTotal.RowHeadersVisible = False
        Me.dbgOilTotal.RowHeadersWidth = 51
        Me.dbgOilTotal.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dbgOilTotal.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dbgOilTotal.RowTemplate.Height = 18
        Me.dbgOilTotal.RowTemplate.ReadOnly = True
        Me.dbgOilTotal.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgOilTotal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dbgOilTotal.Size = New System.Drawing.Size(856, 390)
        Me.dbgOilTotal.TabIndex = 22
        Me.dbgOilTotal.TabStop = False
        '
        'OilName
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.OilName.DefaultCellStyle = DataGridViewCellStyle11
        Me.OilName.Frozen = True
        Me.OilName.HeaderText = "Oil"
        Me.OilName.MinimumWidth = 6
        Me.OilName.Name = "OilName"
        Me.OilName.ReadOnly = True
        Me.OilName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OilName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OilName.Width = 125
        '
        'InitialTotalOil
        '
        Me.InitialTotalOil.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.InitialTotalOil.DefaultCellStyle = DataGridViewCellStyle12
        Me.InitialTotalOil.HeaderText = "Initial quantity [kg]"
        Me.InitialTotalOil.MinimumWidth = 6
        Me.InitialTotalOil.Name = "InitialTotalOil"
        Me.InitialTotalOil.ReadOnly = True
        Me.InitialTotalOil.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.InitialTotalOil.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.InitialTotalOil.Width = 128
        '
        'ConsumedTotalOil
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ConsumedTotalOil.DefaultCellStyle = DataGridViewCellStyle13
        Me.ConsumedTotalOil.HeaderText = "Consumption [kg]"
        Me.ConsumedTotalOil.MinimumWidth = 6
        Me.ConsumedTotalOil.Name = "ConsumedTotalOil"
        Me.ConsumedTotalOil.ReadOnly = True
        Me.ConsumedTotalOil.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ConsumedTotalOil.Width = 125
        '
        'DeliveredTotalOil
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DeliveredTotalOil.DefaultCellStyle = DataGridViewCellStyle14
        Me.DeliveredTotalOil.HeaderText = "Delivery [kg]"
        Me.DeliveredTotalOil.MinimumWidth = 6
        Me.DeliveredTotalOil.Name = "DeliveredTotalOil"
        Me.DeliveredTotalOil.ReadOnly = True
        Me.DeliveredTotalOil.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DeliveredTotalOil.Width = 125
        '
        'SurveyedTotalOil
        '
        Me.SurveyedTotalOil.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SurveyedTotalOil.DefaultCellStyle = DataGridViewCellStyle15
        Me.SurveyedTotalOil.HeaderText = "Survey correction [kg]"
        Me.SurveyedTotalOil.MinimumWidth = 6
        Me.SurveyedTotalOil.Name = "SurveyedTotalOil"
        Me.SurveyedTotalOil.ReadOnly = True
        Me.SurveyedTotalOil.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SurveyedTotalOil.Width = 153
        '
        'FinalTotalOil
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FinalTotalOil.DefaultCellStyle = DataGridViewCellStyle16
        Me.FinalTotalOil.FillWeight = 110.0!
        Me.FinalTotalOil.HeaderText = "On board total [kg]"
        Me.FinalTotalOil.MinimumWidth = 110
        Me.FinalTotalOil.Name = "FinalTotalOil"
        Me.FinalTotalOil.ReadOnly = True
        Me.FinalTotalOil.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FinalTotalOil.Width = 110
        '
        'cbtClose
        '
        Me.cbtClose.Location = New System.Drawing.Point(762, 8)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(86, 27)
        Me.cbtClose.TabIndex = 28
        Me.cbtClose.Text = "Close"
        '
        'cbtExport
        '
        Me.cbtExport.Location = New System.Drawing.Point(668, 8)
        Me.cbtExport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtExport.Name = "cbtExport"
        Me.cbtExport.Size = New System.Drawing.Size(86, 27)
        Me.cbtExport.TabIndex = 29
        Me.cbtExport.Text = "Show report"
        Me.ttInfo.SetToolTip(Me.cbtExport, "Exports data to report preview")
        '
        'gboxGeneral
        '
        Me.TablePanel2.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.lblOwnerVoyageNumber)
        Me.gboxGeneral.Controls.Add(Me.lblDailyReportNumber)
        Me.gboxGeneral.Controls.Add(Me.LabelControl5)
        Me.gboxGeneral.Controls.Add(Me.lblChartererVoyageNumber)
        Me.gboxGeneral.Controls.Add(Me.LabelControl4)
        Me.gboxGeneral.Controls.Add(Me.LabelControl3)
        Me.gboxGeneral.Controls.Add(Me.lblFinalDate)
        Me.gboxGeneral.Controls.Add(Me.lblInitialDate)
        Me.gboxGeneral.Controls.Add(Me.LabelControl2)
        Me.gboxGeneral.Controls.Add(Me.LabelControl1)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.TablePanel2.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(595, 186)
        Me.gboxGeneral.TabIndex = 30
        Me.gboxGeneral.Text = "Fuels and oils oprations general"
        '
        'lblOwnerVoyageNumber
        '
        Me.lblOwnerVoyageNumber.Appearance.Options.UseTextOptions = True
        Me.lblOwnerVoyageNumber.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblOwnerVoyageNumber.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblOwnerVoyageNumber.Location = New System.Drawing.Point(173, 108)
        Me.lblOwnerVoyageNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.lblOwnerVoyageNumber.Name = "lblOwnerVoyageNumber"
        Me.lblOwnerVoyageNumber.Size = New System.Drawing.Size(124, 16)
        Me.lblOwnerVoyageNumber.TabIndex = 35
        Me.lblOwnerVoyageNumber.Text = "2020"
        '
        'lblDailyReportNumber
        '
        Me.lblDailyReportNumber.Appearance.Options.UseTextOptions = True
        Me.lblDailyReportNumber.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblDailyReportNumber.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDailyReportNumber.Location = New System.Drawing.Point(173, 33)
        Me.lblDailyReportNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDailyReportNumber.Name = "lblDailyReportNumber"
        Me.lblDailyReportNumber.Size = New System.Drawing.Size(158, 16)
        Me.lblDailyReportNumber.TabIndex = 36
        Me.lblDailyReportNumber.Text = "XXXX00-0000"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(32, 33)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(133, 16)
        Me.LabelControl5.TabIndex = 34
        Me.LabelControl5.Text = "Daily report number:"
        '
        'lblChartererVoyageNumber
        '
        Me.lblChartererVoyageNumber.Appearance.Options.UseTextOptions = True
        Me.lblChartererVoyageNumber.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblChartererVoyageNumber.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblChartererVoyageNumber.Location = New System.Drawing.Point(173, 130)
        Me.lblChartererVoyageNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.lblChartererVoyageNumber.Name = "lblChartererVoyageNumber"
        Me.lblChartererVoyageNumber.Size = New System.Drawing.Size(124, 16)
        Me.lblChartererVoyageNumber.TabIndex = 36
        Me.lblChartererVoyageNumber.Text = "2020"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(3, 130)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(162, 16)
        Me.LabelControl4.TabIndex = 35
        Me.LabelControl4.Text = "Charterer voyage number:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(24, 108)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl3.TabIndex = 34
        Me.LabelControl3.Text = "Owner voyage number:"
        '
        'lblFinalDate
        '
        Me.lblFinalDate.Appearance.Options.UseTextOptions = True
        Me.lblFinalDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblFinalDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblFinalDate.Location = New System.Drawing.Point(173, 77)
        Me.lblFinalDate.Margin = New System.Windows.Forms.Padding(4)
        Me.lblFinalDate.Name = "lblFinalDate"
        Me.lblFinalDate.Size = New System.Drawing.Size(90, 16)
        Me.lblFinalDate.TabIndex = 35
        Me.lblFinalDate.Text = "2020-01-01"
        '
        'lblInitialDate
        '
        Me.lblInitialDate.Appearance.Options.UseTextOptions = True
        Me.lblInitialDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblInitialDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblInitialDate.Location = New System.Drawing.Point(173, 55)
        Me.lblInitialDate.Margin = New System.Windows.Forms.Padding(4)
        Me.lblInitialDate.Name = "lblInitialDate"
        Me.lblInitialDate.Size = New System.Drawing.Size(90, 16)
        Me.lblInitialDate.TabIndex = 34
        Me.lblInitialDate.Text = "2020-01-01"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(24, 77)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl2.TabIndex = 34
        Me.LabelControl2.Text = "Date for final totals:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(24, 55)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl1.TabIndex = 33
        Me.LabelControl1.Text = "Date for initial totals:"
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
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.59!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(864, 827)
        Me.tabpanBase.TabIndex = 31
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtClose)
        Me.StackPanel1.Controls.Add(Me.cbtExport)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 780)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(858, 44)
        Me.StackPanel1.TabIndex = 20
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.TablePanel2)
        Me.TablePanel1.Controls.Add(Me.dbgFuelTotal)
        Me.TablePanel1.Controls.Add(Me.dbgOilTotal)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(3, 63)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 200.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 42.21!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 139.39!)})
        Me.TablePanel1.Size = New System.Drawing.Size(858, 711)
        Me.TablePanel1.TabIndex = 0
        '
        'TablePanel2
        '
        Me.TablePanel1.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 42.45!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 17.55!)})
        Me.TablePanel2.Controls.Add(Me.gboxRunHours)
        Me.TablePanel2.Controls.Add(Me.gboxGeneral)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(3, 3)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel1.SetRow(Me.TablePanel2, 0)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(852, 194)
        Me.TablePanel2.TabIndex = 23
        '
        'gboxRunHours
        '
        Me.TablePanel2.SetColumn(Me.gboxRunHours, 1)
        Me.gboxRunHours.Controls.Add(Me.gridRunHours)
        Me.gboxRunHours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxRunHours.Location = New System.Drawing.Point(606, 3)
        Me.gboxRunHours.Name = "gboxRunHours"
        Me.TablePanel2.SetRow(Me.gboxRunHours, 0)
        Me.gboxRunHours.Size = New System.Drawing.Size(243, 188)
        Me.gboxRunHours.TabIndex = 31
        Me.gboxRunHours.Text = "Engines run hours"
        '
        'gridRunHours
        '
        Me.gridRunHours.DataSource = Me.clsDRRunHourTotalsBindingSource
        Me.gridRunHours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridRunHours.Location = New System.Drawing.Point(2, 28)
        Me.gridRunHours.MainView = Me.gviewMainView
        Me.gridRunHours.Name = "gridRunHours"
        Me.gridRunHours.Size = New System.Drawing.Size(239, 158)
        Me.gridRunHours.TabIndex = 31
        Me.gridRunHours.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'clsDRRunHourTotalsBindingSource
        '
        Me.clsDRRunHourTotalsBindingSource.DataSource = GetType(clsDRRunHourTotals)
        '
        'gviewMainView
        '
        Me.gviewMainView.ActiveFilterEnabled = False
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colRunHourItemName, Me.colRunHourItemValue})
        Me.gviewMainView.GridControl = Me.gridRunHours
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsFind.AllowFindPanel = False
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.gviewMainView.OptionsView.ShowGroupPanel = False
        Me.gviewMainView.OptionsView.ShowIndicator = False
        '
        'colRunHourItemName
        '
        Me.colRunHourItemName.AppearanceCell.Options.UseTextOptions = True
        Me.colRunHourItemName.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colRunHourItemName.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        Me.colRunHourItemName.AppearanceHeader.Options.UseFont = True
        Me.colRunHourItemName.AppearanceHeader.Options.UseTextOptions = True
        Me.colRunHourItemName.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colRunHourItemName.Caption = "Devices"
        Me.colRunHourItemName.FieldName = "RunHourItemName"
        Me.colRunHourItemName.MinWidth = 25
        Me.colRunHourItemName.Name = "colRunHourItemName"
        Me.colRunHourItemName.OptionsColumn.AllowEdit = False
        Me.colRunHourItemName.OptionsColumn.AllowMove = False
        Me.colRunHourItemName.OptionsColumn.AllowSize = False
        Me.colRunHourItemName.OptionsColumn.FixedWidth = True
        Me.colRunHourItemName.Visible = True
        Me.colRunHourItemName.VisibleIndex = 0
        Me.colRunHourItemName.Width = 130
        '
        'colRunHourItemValue
        '
        Me.colRunHourItemValue.AppearanceCell.Options.UseTextOptions = True
        Me.colRunHourItemValue.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colRunHourItemValue.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        Me.colRunHourItemValue.AppearanceHeader.Options.UseFont = True
        Me.colRunHourItemValue.AppearanceHeader.Options.UseTextOptions = True
        Me.colRunHourItemValue.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colRunHourItemValue.Caption = "Run hours [h]"
        Me.colRunHourItemValue.DisplayFormat.FormatString = "F2"
        Me.colRunHourItemValue.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.colRunHourItemValue.FieldName = "RunHourItemValue"
        Me.colRunHourItemValue.MinWidth = 25
        Me.colRunHourItemValue.Name = "colRunHourItemValue"
        Me.colRunHourItemValue.Visible = True
        Me.colRunHourItemValue.VisibleIndex = 1
        Me.colRunHourItemValue.Width = 114
        '
        'UnboundSource1
        '
        '
        'dlgDREngineTotals
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(864, 827)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDREngineTotals"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Engine totals"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgFuelTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgOilTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.gboxRunHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxRunHours.ResumeLayout(False)
        CType(Me.gridRunHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clsDRRunHourTotalsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnboundSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents cbtHelp As Button
    Friend WithEvents dbgFuelTotal As DataGridView
    Friend WithEvents dbgOilTotal As DataGridView
    Friend WithEvents FuelName As DataGridViewTextBoxColumn
    Friend WithEvents InitialTotalFuel As DataGridViewTextBoxColumn
    Friend WithEvents ConsumedTotalFuel As DataGridViewTextBoxColumn
    Friend WithEvents DeliveredTotalFuel As DataGridViewTextBoxColumn
    Friend WithEvents SurveyedTotalFuel As DataGridViewTextBoxColumn
    Friend WithEvents FinalTotalFuel As DataGridViewTextBoxColumn
    Friend WithEvents OilName As DataGridViewTextBoxColumn
    Friend WithEvents InitialTotalOil As DataGridViewTextBoxColumn
    Friend WithEvents ConsumedTotalOil As DataGridViewTextBoxColumn
    Friend WithEvents DeliveredTotalOil As DataGridViewTextBoxColumn
    Friend WithEvents SurveyedTotalOil As DataGridViewTextBoxColumn
    Friend WithEvents FinalTotalOil As DataGridViewTextBoxColumn
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ttInfo As ToolTip
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents lblOwnerVoyageNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblChartererVoyageNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFinalDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblInitialDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDailyReportNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gridRunHours As DevExpress.XtraGrid.GridControl
    Friend WithEvents UnboundSource1 As DevExpress.Data.UnboundSource
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents clsDRRunHourTotalsBindingSource As BindingSource
    Friend WithEvents colRunHourItemName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRunHourItemValue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gboxRunHours As DevExpress.XtraEditors.GroupControl
End Class
