<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDRFuelTotals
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgDRFuelTotals))
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.lblDailyReportNumber = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.lblDepartureHour = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblFinalDate = New DevExpress.XtraEditors.LabelControl()
        Me.lblInitialDate = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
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
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgFuelTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'gboxGeneral
        '
        Me.TablePanel2.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.lblDailyReportNumber)
        Me.gboxGeneral.Controls.Add(Me.LabelControl4)
        Me.gboxGeneral.Controls.Add(Me.lblDepartureHour)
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
        Me.gboxGeneral.Size = New System.Drawing.Size(834, 92)
        Me.gboxGeneral.TabIndex = 33
        Me.gboxGeneral.Text = "Fuels oprations data"
        '
        'lblDailyReportNumber
        '
        Me.lblDailyReportNumber.Appearance.Options.UseTextOptions = True
        Me.lblDailyReportNumber.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblDailyReportNumber.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDailyReportNumber.Location = New System.Drawing.Point(638, 39)
        Me.lblDailyReportNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDailyReportNumber.Name = "lblDailyReportNumber"
        Me.lblDailyReportNumber.Size = New System.Drawing.Size(118, 16)
        Me.lblDailyReportNumber.TabIndex = 42
        Me.lblDailyReportNumber.Text = "XXXX00-0000"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(489, 39)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl4.TabIndex = 41
        Me.LabelControl4.Text = "Daily report number:"
        '
        'lblDepartureHour
        '
        Me.lblDepartureHour.Appearance.Options.UseTextOptions = True
        Me.lblDepartureHour.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblDepartureHour.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDepartureHour.Location = New System.Drawing.Point(438, 39)
        Me.lblDepartureHour.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDepartureHour.Name = "lblDepartureHour"
        Me.lblDepartureHour.Size = New System.Drawing.Size(54, 16)
        Me.lblDepartureHour.TabIndex = 40
        Me.lblDepartureHour.Text = "00:00"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(289, 39)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl3.TabIndex = 39
        Me.LabelControl3.Text = "Departure hour:"
        '
        'lblFinalDate
        '
        Me.lblFinalDate.Appearance.Options.UseTextOptions = True
        Me.lblFinalDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblFinalDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblFinalDate.Location = New System.Drawing.Point(155, 62)
        Me.lblFinalDate.Margin = New System.Windows.Forms.Padding(4)
        Me.lblFinalDate.Name = "lblFinalDate"
        Me.lblFinalDate.Size = New System.Drawing.Size(175, 16)
        Me.lblFinalDate.TabIndex = 38
        Me.lblFinalDate.Text = "2020-01-01"
        '
        'lblInitialDate
        '
        Me.lblInitialDate.Appearance.Options.UseTextOptions = True
        Me.lblInitialDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblInitialDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblInitialDate.Location = New System.Drawing.Point(155, 40)
        Me.lblInitialDate.Margin = New System.Windows.Forms.Padding(4)
        Me.lblInitialDate.Name = "lblInitialDate"
        Me.lblInitialDate.Size = New System.Drawing.Size(175, 16)
        Me.lblInitialDate.TabIndex = 37
        Me.lblInitialDate.Text = "2020-01-01"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(6, 62)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl2.TabIndex = 36
        Me.LabelControl2.Text = "Date for final totals:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(6, 40)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl1.TabIndex = 35
        Me.LabelControl1.Text = "Date for initial totals:"
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.TablePanel1.SetColumn(Me.panHeader, 0)
        Me.panHeader.ColumnCount = 3
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.[Absolute], 52.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.[Absolute], 41.0!))
        Me.panHeader.Controls.Add(Me.panCaptions, 1, 0)
        Me.panHeader.Controls.Add(Me.picHeader, 0, 0)
        Me.panHeader.Controls.Add(Me.cbtHelp, 2, 0)
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHeader.Location = New System.Drawing.Point(3, 2)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.TablePanel1.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(842, 56)
        Me.panHeader.TabIndex = 31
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
        Me.panCaptions.Size = New System.Drawing.Size(749, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(741, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Fuels total calculated and after survey on departure from port"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(741, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Fuels total on departure"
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
        Me.cbtHelp.Location = New System.Drawing.Point(805, 5)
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
        Me.TablePanel2.SetColumn(Me.dbgFuelTotal, 0)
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
        Me.dbgFuelTotal.Location = New System.Drawing.Point(1, 101)
        Me.dbgFuelTotal.Margin = New System.Windows.Forms.Padding(1)
        Me.dbgFuelTotal.MinimumSize = New System.Drawing.Size(116, 123)
        Me.dbgFuelTotal.MultiSelect = False
        Me.dbgFuelTotal.Name = "dbgFuelTotal"
        Me.dbgFuelTotal.ReadOnly = True
        Me.TablePanel2.SetRow(Me.dbgFuelTotal, 1)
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
        Me.dbgFuelTotal.Size = New System.Drawing.Size(840, 176)
        Me.dbgFuelTotal.TabIndex = 32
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
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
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
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FinalTotalFuel.DefaultCellStyle = DataGridViewCellStyle8
        Me.FinalTotalFuel.FillWeight = 110.0!
        Me.FinalTotalFuel.HeaderText = "On board total [kg]"
        Me.FinalTotalFuel.MinimumWidth = 110
        Me.FinalTotalFuel.Name = "FinalTotalFuel"
        Me.FinalTotalFuel.ReadOnly = True
        Me.FinalTotalFuel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FinalTotalFuel.Width = 110
        '
        'cbtClose
        '
        Me.cbtClose.Location = New System.Drawing.Point(756, 8)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(76, 27)
        Me.cbtClose.TabIndex = 34
        Me.cbtClose.Text = "Close"
        '
        'TablePanel1
        '
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.StackPanel1)
        Me.TablePanel1.Controls.Add(Me.TablePanel2)
        Me.TablePanel1.Controls.Add(Me.panHeader)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(848, 394)
        Me.TablePanel1.TabIndex = 35
        '
        'StackPanel1
        '
        Me.TablePanel1.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtClose)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 347)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.TablePanel1.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(842, 44)
        Me.StackPanel1.TabIndex = 33
        '
        'TablePanel2
        '
        Me.TablePanel1.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel2.Controls.Add(Me.gboxGeneral)
        Me.TablePanel2.Controls.Add(Me.dbgFuelTotal)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(3, 63)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel1.SetRow(Me.TablePanel2, 1)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 99.6001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(842, 278)
        Me.TablePanel2.TabIndex = 32
        '
        'FormAssistant1
        '
        '
        'dlgDRFuelTotals
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 394)
        Me.Controls.Add(Me.TablePanel1)
        Me.IconOptions.Icon = CType(resources.GetObject("dlgDRFuelTotals.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDRFuelTotals"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fuels total"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgFuelTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents panHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents cbtHelp As System.Windows.Forms.Button
    Friend WithEvents dbgFuelTotal As System.Windows.Forms.DataGridView
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FuelName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InitialTotalFuel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConsumedTotalFuel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DeliveredTotalFuel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SurveyedTotalFuel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FinalTotalFuel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDailyReportNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDepartureHour As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFinalDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblInitialDate As DevExpress.XtraEditors.LabelControl
End Class
