<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgCIISimulation
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ScaleLabel1 As DevExpress.XtraGauges.Core.Model.ScaleLabel = New DevExpress.XtraGauges.Core.Model.ScaleLabel()
        Dim ArcScaleRange1 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange()
        Dim ArcScaleRange2 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange()
        Dim ArcScaleRange3 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange()
        Dim ArcScaleRange4 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange()
        Dim ArcScaleRange5 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.tabpanSimulationBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxSimulationData = New DevExpress.XtraEditors.GroupControl()
        Me.tabpanSimulationData = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.memeditCIISimulationComments = New DevExpress.XtraEditors.MemoExEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel4 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblCIIAfterSymulation = New DevExpress.XtraEditors.LabelControl()
        Me.StackPanel3 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblCIIBeforeSymulation = New DevExpress.XtraEditors.LabelControl()
        Me.dtpDateSimulation = New DevExpress.XtraEditors.DateEdit()
        Me.txtDistance = New DevExpress.XtraEditors.TextEdit()
        Me.gridFuels = New DevExpress.XtraGrid.GridControl()
        Me.ClsDRCIISimulationFuelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GridViewFuels = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colFuelName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFuelType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuantity = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEditDecimal = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.colCF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCO2Emited = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gboxSimulationGauge = New DevExpress.XtraEditors.GroupControl()
        Me.gaugeCIIBase = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.gaugeCII = New DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge()
        Me.ArcScaleBackgroundLayerComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent()
        Me.scaleCII = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent()
        Me.RatingA = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.RatingB = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.RatingC = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.RatingD = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.RatingE = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.RequiredCII = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.TargetedCII = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.CIICommunicate = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.CIIDateFrom = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.CIIDateTo = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.CIICommunicateInternal = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.markerCIIRequired = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleMarkerComponent()
        Me.markerCIITargeted = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleMarkerComponent()
        Me.ArcScaleNeedleComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.tabpanSimulationBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanSimulationBase.SuspendLayout()
        CType(Me.gboxSimulationData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSimulationData.SuspendLayout()
        CType(Me.tabpanSimulationData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanSimulationData.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.memeditCIISimulationComments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.StackPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel4.SuspendLayout()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel3.SuspendLayout()
        CType(Me.dtpDateSimulation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDateSimulation.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDistance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridFuels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsDRCIISimulationFuelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewFuels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditDecimal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxSimulationGauge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSimulationGauge.SuspendLayout()
        CType(Me.gaugeCII, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scaleCII, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RatingA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RatingB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RatingC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RatingD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RatingE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RequiredCII, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TargetedCII, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CIICommunicate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CIIDateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CIIDateTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CIICommunicateInternal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.markerCIIRequired, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.markerCIITargeted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleNeedleComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Controls.Add(Me.gboxGeneral)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(458, 793)
        Me.tabpanBase.TabIndex = 20
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 746)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(452, 44)
        Me.StackPanel1.TabIndex = 17
        '
        'cbtCancel
        '
        Me.cbtCancel.Location = New System.Drawing.Point(356, 8)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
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
        Me.panHeader.Size = New System.Drawing.Size(452, 56)
        Me.panHeader.TabIndex = 15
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
        Me.panCaptions.Size = New System.Drawing.Size(359, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(351, 28)
        Me.lblSubheader.TabIndex = 6
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(351, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "CII simulation"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.CIISimulation_32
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
        Me.btnHelp.Location = New System.Drawing.Point(415, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'gboxGeneral
        '
        Me.tabpanBase.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.tabpanSimulationBase)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 64)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBase.SetRow(Me.gboxGeneral, 1)
        Me.gboxGeneral.Size = New System.Drawing.Size(450, 675)
        Me.gboxGeneral.TabIndex = 16
        Me.gboxGeneral.Text = "Simulation details"
        '
        'tabpanSimulationBase
        '
        Me.tabpanSimulationBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 5.0!)})
        Me.tabpanSimulationBase.Controls.Add(Me.gboxSimulationData)
        Me.tabpanSimulationBase.Controls.Add(Me.gboxSimulationGauge)
        Me.tabpanSimulationBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanSimulationBase.Location = New System.Drawing.Point(2, 28)
        Me.tabpanSimulationBase.Name = "tabpanSimulationBase"
        Me.tabpanSimulationBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 256.4006!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.tabpanSimulationBase.Size = New System.Drawing.Size(446, 645)
        Me.tabpanSimulationBase.TabIndex = 0
        '
        'gboxSimulationData
        '
        Me.tabpanSimulationBase.SetColumn(Me.gboxSimulationData, 0)
        Me.gboxSimulationData.Controls.Add(Me.tabpanSimulationData)
        Me.gboxSimulationData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxSimulationData.Location = New System.Drawing.Point(3, 259)
        Me.gboxSimulationData.Name = "gboxSimulationData"
        Me.tabpanSimulationBase.SetRow(Me.gboxSimulationData, 1)
        Me.gboxSimulationData.Size = New System.Drawing.Size(440, 383)
        Me.gboxSimulationData.TabIndex = 1
        Me.gboxSimulationData.Text = "Simulation data"
        '
        'tabpanSimulationData
        '
        Me.tabpanSimulationData.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanSimulationData.Controls.Add(Me.StackPanel2)
        Me.tabpanSimulationData.Controls.Add(Me.TablePanel1)
        Me.tabpanSimulationData.Controls.Add(Me.gridFuels)
        Me.tabpanSimulationData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanSimulationData.Location = New System.Drawing.Point(2, 28)
        Me.tabpanSimulationData.Name = "tabpanSimulationData"
        Me.tabpanSimulationData.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 98.80009!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 41.19999!)})
        Me.tabpanSimulationData.Size = New System.Drawing.Size(436, 353)
        Me.tabpanSimulationData.TabIndex = 0
        '
        'StackPanel2
        '
        Me.tabpanSimulationData.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtPrint)
        Me.StackPanel2.Controls.Add(Me.memeditCIISimulationComments)
        Me.StackPanel2.Controls.Add(Me.LabelControl3)
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 315)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanSimulationData.SetRow(Me.StackPanel2, 2)
        Me.StackPanel2.Size = New System.Drawing.Size(430, 35)
        Me.StackPanel2.TabIndex = 3
        '
        'cbtPrint
        '
        Me.cbtPrint.ImageOptions.Image = My.Resources.Resources.Printer_16_1
        Me.cbtPrint.Location = New System.Drawing.Point(337, 4)
        Me.cbtPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrint.Name = "cbtPrint"
        Me.cbtPrint.Size = New System.Drawing.Size(89, 27)
        Me.cbtPrint.TabIndex = 2
        Me.cbtPrint.Text = "Print"
        '
        'memeditCIISimulationComments
        '
        Me.memeditCIISimulationComments.Location = New System.Drawing.Point(78, 6)
        Me.memeditCIISimulationComments.Name = "memeditCIISimulationComments"
        Me.memeditCIISimulationComments.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.memeditCIISimulationComments.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.memeditCIISimulationComments.Size = New System.Drawing.Size(252, 22)
        Me.memeditCIISimulationComments.TabIndex = 3
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(6, 9)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(66, 16)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Comments:"
        '
        'TablePanel1
        '
        Me.tabpanSimulationData.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 25.16!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 34.84!)})
        Me.TablePanel1.Controls.Add(Me.StackPanel4)
        Me.TablePanel1.Controls.Add(Me.StackPanel3)
        Me.TablePanel1.Controls.Add(Me.dtpDateSimulation)
        Me.TablePanel1.Controls.Add(Me.txtDistance)
        Me.TablePanel1.Location = New System.Drawing.Point(3, 3)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanSimulationData.SetRow(Me.TablePanel1, 0)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 46.79998!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(430, 93)
        Me.TablePanel1.TabIndex = 2
        '
        'StackPanel4
        '
        Me.TablePanel1.SetColumn(Me.StackPanel4, 1)
        Me.StackPanel4.Controls.Add(Me.LabelControl2)
        Me.StackPanel4.Controls.Add(Me.lblCIIAfterSymulation)
        Me.StackPanel4.Location = New System.Drawing.Point(183, 50)
        Me.StackPanel4.Name = "StackPanel4"
        Me.TablePanel1.SetRow(Me.StackPanel4, 1)
        Me.StackPanel4.Size = New System.Drawing.Size(244, 40)
        Me.StackPanel4.TabIndex = 4
        '
        'LabelControl2
        '
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(3, 12)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(127, 16)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "CII after simulation:"
        '
        'lblCIIAfterSymulation
        '
        Me.lblCIIAfterSymulation.Appearance.Font = New System.Drawing.Font("Tahoma", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCIIAfterSymulation.Appearance.Options.UseFont = True
        Me.lblCIIAfterSymulation.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblCIIAfterSymulation.Location = New System.Drawing.Point(136, 6)
        Me.lblCIIAfterSymulation.Name = "lblCIIAfterSymulation"
        Me.lblCIIAfterSymulation.Size = New System.Drawing.Size(95, 28)
        Me.lblCIIAfterSymulation.TabIndex = 2
        Me.lblCIIAfterSymulation.Text = "00,0"
        '
        'StackPanel3
        '
        Me.TablePanel1.SetColumn(Me.StackPanel3, 1)
        Me.StackPanel3.Controls.Add(Me.LabelControl1)
        Me.StackPanel3.Controls.Add(Me.lblCIIBeforeSymulation)
        Me.StackPanel3.Location = New System.Drawing.Point(183, 3)
        Me.StackPanel3.Name = "StackPanel3"
        Me.TablePanel1.SetRow(Me.StackPanel3, 0)
        Me.StackPanel3.Size = New System.Drawing.Size(244, 41)
        Me.StackPanel3.TabIndex = 3
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(3, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(127, 16)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "CII before simulation:"
        '
        'lblCIIBeforeSymulation
        '
        Me.lblCIIBeforeSymulation.Appearance.Font = New System.Drawing.Font("Tahoma", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCIIBeforeSymulation.Appearance.Options.UseFont = True
        Me.lblCIIBeforeSymulation.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblCIIBeforeSymulation.Location = New System.Drawing.Point(136, 6)
        Me.lblCIIBeforeSymulation.Name = "lblCIIBeforeSymulation"
        Me.lblCIIBeforeSymulation.Size = New System.Drawing.Size(95, 28)
        Me.lblCIIBeforeSymulation.TabIndex = 1
        Me.lblCIIBeforeSymulation.Text = "00,0"
        '
        'dtpDateSimulation
        '
        Me.TablePanel1.SetColumn(Me.dtpDateSimulation, 0)
        Me.dtpDateSimulation.EditValue = New Date(2023, 1, 7, 12, 56, 42, 0)
        Me.dtpDateSimulation.Location = New System.Drawing.Point(3, 3)
        Me.dtpDateSimulation.Name = "dtpDateSimulation"
        Me.dtpDateSimulation.Properties.AdvancedModeOptions.Label = "Simulation final date time"
        Me.dtpDateSimulation.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDateSimulation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDateSimulation.Properties.CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpDateSimulation.Properties.CalendarTimeProperties.AdvancedModeOptions.Label = "Arrival date"
        Me.dtpDateSimulation.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDateSimulation.Properties.CalendarTimeProperties.MaskSettings.Set("mask", "g")
        Me.dtpDateSimulation.Properties.CalendarTimeProperties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpDateSimulation.Properties.MaskSettings.Set("mask", "g")
        Me.dtpDateSimulation.Properties.MinValue = New Date(2023, 1, 7, 12, 56, 42, 0)
        Me.dtpDateSimulation.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpDateSimulation.Properties.UseMaskAsDisplayFormat = True
        Me.TablePanel1.SetRow(Me.dtpDateSimulation, 0)
        Me.dtpDateSimulation.Size = New System.Drawing.Size(174, 40)
        Me.dtpDateSimulation.TabIndex = 0
        '
        'txtDistance
        '
        Me.TablePanel1.SetColumn(Me.txtDistance, 0)
        Me.txtDistance.EditValue = "0,0"
        Me.txtDistance.Location = New System.Drawing.Point(3, 50)
        Me.txtDistance.Name = "txtDistance"
        Me.txtDistance.Properties.AdvancedModeOptions.Label = "Passage distance[NM]"
        Me.txtDistance.Properties.AdvancedModeOptions.LabelAppearance.Options.UseTextOptions = True
        Me.txtDistance.Properties.AdvancedModeOptions.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDistance.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDistance.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDistance.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDistance.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDistance.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtDistance.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtDistance.Properties.MaskSettings.Set("mask", "n1")
        Me.txtDistance.Properties.MaxLength = 6
        Me.txtDistance.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtDistance.Properties.UseMaskAsDisplayFormat = True
        Me.txtDistance.Properties.ValidateOnEnterKey = True
        Me.TablePanel1.SetRow(Me.txtDistance, 1)
        Me.txtDistance.Size = New System.Drawing.Size(174, 40)
        Me.txtDistance.TabIndex = 2
        '
        'gridFuels
        '
        Me.tabpanSimulationData.SetColumn(Me.gridFuels, 0)
        Me.gridFuels.DataSource = Me.ClsDRCIISimulationFuelBindingSource
        Me.gridFuels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridFuels.Location = New System.Drawing.Point(3, 102)
        Me.gridFuels.MainView = Me.GridViewFuels
        Me.gridFuels.Name = "gridFuels"
        Me.gridFuels.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditDecimal})
        Me.tabpanSimulationData.SetRow(Me.gridFuels, 1)
        Me.gridFuels.Size = New System.Drawing.Size(430, 207)
        Me.gridFuels.TabIndex = 1
        Me.gridFuels.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewFuels})
        '
        'ClsDRCIISimulationFuelBindingSource
        '
        Me.ClsDRCIISimulationFuelBindingSource.DataSource = GetType(IXNOVO.clsDRCIISimulationFuel)
        '
        'GridViewFuels
        '
        Me.GridViewFuels.Appearance.ViewCaption.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GridViewFuels.Appearance.ViewCaption.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridViewFuels.Appearance.ViewCaption.Options.UseFont = True
        Me.GridViewFuels.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colFuelName, Me.colFuelType, Me.colQuantity, Me.colCF, Me.colCO2Emited})
        Me.GridViewFuels.GridControl = Me.gridFuels
        Me.GridViewFuels.Name = "GridViewFuels"
        Me.GridViewFuels.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.GridViewFuels.OptionsView.ShowGroupPanel = False
        Me.GridViewFuels.OptionsView.ShowIndicator = False
        Me.GridViewFuels.OptionsView.ShowViewCaption = True
        Me.GridViewFuels.ViewCaption = "Fuels consumptions for passage [kg]"
        '
        'colFuelName
        '
        Me.colFuelName.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.colFuelName.AppearanceCell.Options.UseBackColor = True
        Me.colFuelName.FieldName = "FuelName"
        Me.colFuelName.MaxWidth = 95
        Me.colFuelName.MinWidth = 95
        Me.colFuelName.Name = "colFuelName"
        Me.colFuelName.OptionsColumn.AllowEdit = False
        Me.colFuelName.OptionsColumn.AllowFocus = False
        Me.colFuelName.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colFuelName.OptionsColumn.AllowMove = False
        Me.colFuelName.OptionsColumn.AllowShowHide = False
        Me.colFuelName.OptionsColumn.AllowSize = False
        Me.colFuelName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colFuelName.OptionsColumn.FixedWidth = True
        Me.colFuelName.OptionsColumn.ReadOnly = True
        Me.colFuelName.OptionsColumn.TabStop = False
        Me.colFuelName.OptionsFilter.AllowAutoFilter = False
        Me.colFuelName.OptionsFilter.AllowFilter = False
        Me.colFuelName.Visible = True
        Me.colFuelName.VisibleIndex = 0
        Me.colFuelName.Width = 95
        '
        'colFuelType
        '
        Me.colFuelType.AppearanceCell.Options.UseTextOptions = True
        Me.colFuelType.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colFuelType.AppearanceHeader.Options.UseTextOptions = True
        Me.colFuelType.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colFuelType.FieldName = "FuelType"
        Me.colFuelType.MaxWidth = 70
        Me.colFuelType.MinWidth = 70
        Me.colFuelType.Name = "colFuelType"
        Me.colFuelType.OptionsColumn.AllowEdit = False
        Me.colFuelType.OptionsColumn.AllowFocus = False
        Me.colFuelType.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colFuelType.OptionsColumn.AllowMove = False
        Me.colFuelType.OptionsColumn.AllowShowHide = False
        Me.colFuelType.OptionsColumn.AllowSize = False
        Me.colFuelType.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colFuelType.OptionsColumn.FixedWidth = True
        Me.colFuelType.OptionsColumn.ReadOnly = True
        Me.colFuelType.OptionsColumn.TabStop = False
        Me.colFuelType.OptionsFilter.AllowAutoFilter = False
        Me.colFuelType.OptionsFilter.AllowFilter = False
        Me.colFuelType.Visible = True
        Me.colFuelType.VisibleIndex = 1
        Me.colFuelType.Width = 70
        '
        'colQuantity
        '
        Me.colQuantity.AppearanceCell.Options.UseTextOptions = True
        Me.colQuantity.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantity.AppearanceHeader.Options.UseTextOptions = True
        Me.colQuantity.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantity.Caption = "Quantity [kg]"
        Me.colQuantity.ColumnEdit = Me.RepositoryItemTextEditDecimal
        Me.colQuantity.FieldName = "Quantity"
        Me.colQuantity.MaxWidth = 100
        Me.colQuantity.MinWidth = 100
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQuantity.OptionsColumn.AllowMove = False
        Me.colQuantity.OptionsColumn.AllowShowHide = False
        Me.colQuantity.OptionsColumn.AllowSize = False
        Me.colQuantity.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQuantity.OptionsColumn.FixedWidth = True
        Me.colQuantity.OptionsFilter.AllowAutoFilter = False
        Me.colQuantity.OptionsFilter.AllowFilter = False
        Me.colQuantity.Visible = True
        Me.colQuantity.VisibleIndex = 2
        Me.colQuantity.Width = 80
        '
        'RepositoryItemTextEditDecimal
        '
        Me.RepositoryItemTextEditDecimal.AutoHeight = False
        Me.RepositoryItemTextEditDecimal.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEditDecimal.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.RepositoryItemTextEditDecimal.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.RepositoryItemTextEditDecimal.MaskSettings.Set("mask", "")
        Me.RepositoryItemTextEditDecimal.MaskSettings.Set("valueType", GetType(UInt32))
        Me.RepositoryItemTextEditDecimal.MaskSettings.Set("autoHideDecimalSeparator", True)
        Me.RepositoryItemTextEditDecimal.MaskSettings.Set("hideInsignificantZeros", True)
        Me.RepositoryItemTextEditDecimal.MaxLength = 7
        Me.RepositoryItemTextEditDecimal.Name = "RepositoryItemTextEditDecimal"
        Me.RepositoryItemTextEditDecimal.UseMaskAsDisplayFormat = True
        '
        'colCF
        '
        Me.colCF.AppearanceCell.Options.UseTextOptions = True
        Me.colCF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCF.AppearanceHeader.Options.UseTextOptions = True
        Me.colCF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCF.FieldName = "CF"
        Me.colCF.MaxWidth = 50
        Me.colCF.MinWidth = 50
        Me.colCF.Name = "colCF"
        Me.colCF.OptionsColumn.AllowEdit = False
        Me.colCF.OptionsColumn.AllowFocus = False
        Me.colCF.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCF.OptionsColumn.AllowMove = False
        Me.colCF.OptionsColumn.AllowShowHide = False
        Me.colCF.OptionsColumn.AllowSize = False
        Me.colCF.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCF.OptionsColumn.FixedWidth = True
        Me.colCF.OptionsColumn.ReadOnly = True
        Me.colCF.OptionsColumn.TabStop = False
        Me.colCF.OptionsFilter.AllowAutoFilter = False
        Me.colCF.OptionsFilter.AllowFilter = False
        Me.colCF.Visible = True
        Me.colCF.VisibleIndex = 3
        Me.colCF.Width = 50
        '
        'colCO2Emited
        '
        Me.colCO2Emited.AppearanceCell.Options.UseTextOptions = True
        Me.colCO2Emited.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCO2Emited.AppearanceHeader.Options.UseTextOptions = True
        Me.colCO2Emited.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCO2Emited.Caption = "CO2 emited [g]"
        Me.colCO2Emited.FieldName = "CO2Emited"
        Me.colCO2Emited.MinWidth = 25
        Me.colCO2Emited.Name = "colCO2Emited"
        Me.colCO2Emited.OptionsColumn.AllowEdit = False
        Me.colCO2Emited.OptionsColumn.AllowFocus = False
        Me.colCO2Emited.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCO2Emited.OptionsColumn.AllowMove = False
        Me.colCO2Emited.OptionsColumn.AllowShowHide = False
        Me.colCO2Emited.OptionsColumn.AllowSize = False
        Me.colCO2Emited.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCO2Emited.OptionsColumn.FixedWidth = True
        Me.colCO2Emited.OptionsColumn.ReadOnly = True
        Me.colCO2Emited.OptionsColumn.TabStop = False
        Me.colCO2Emited.OptionsFilter.AllowAutoFilter = False
        Me.colCO2Emited.OptionsFilter.AllowFilter = False
        Me.colCO2Emited.Visible = True
        Me.colCO2Emited.VisibleIndex = 4
        Me.colCO2Emited.Width = 101
        '
        'gboxSimulationGauge
        '
        Me.tabpanSimulationBase.SetColumn(Me.gboxSimulationGauge, 0)
        Me.gboxSimulationGauge.Controls.Add(Me.gaugeCIIBase)
        Me.gboxSimulationGauge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxSimulationGauge.Location = New System.Drawing.Point(3, 3)
        Me.gboxSimulationGauge.Name = "gboxSimulationGauge"
        Me.tabpanSimulationBase.SetRow(Me.gboxSimulationGauge, 0)
        Me.gboxSimulationGauge.Size = New System.Drawing.Size(440, 250)
        Me.gboxSimulationGauge.TabIndex = 0
        Me.gboxSimulationGauge.Text = "Simulation results"
        '
        'gaugeCIIBase
        '
        Me.gaugeCIIBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gaugeCIIBase.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.gaugeCII})
        Me.gaugeCIIBase.LayoutPadding = New DevExpress.XtraGauges.Core.Base.Thickness(4)
        Me.gaugeCIIBase.Location = New System.Drawing.Point(2, 28)
        Me.gaugeCIIBase.Name = "gaugeCIIBase"
        Me.gaugeCIIBase.Size = New System.Drawing.Size(436, 220)
        Me.gaugeCIIBase.TabIndex = 21
        '
        'gaugeCII
        '
        Me.gaugeCII.AutoSize = DevExpress.Utils.DefaultBoolean.[True]
        Me.gaugeCII.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent() {Me.ArcScaleBackgroundLayerComponent1})
        Me.gaugeCII.Bounds = New System.Drawing.Rectangle(4, 4, 428, 212)
        Me.gaugeCII.Labels.AddRange(New DevExpress.XtraGauges.Win.Base.LabelComponent() {Me.RatingA, Me.RatingB, Me.RatingC, Me.RatingD, Me.RatingE, Me.RequiredCII, Me.TargetedCII, Me.CIICommunicate, Me.CIIDateFrom, Me.CIIDateTo, Me.CIICommunicateInternal})
        Me.gaugeCII.Markers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleMarkerComponent() {Me.markerCIIRequired, Me.markerCIITargeted})
        Me.gaugeCII.Name = "gaugeCII"
        Me.gaugeCII.Needles.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent() {Me.ArcScaleNeedleComponent1})
        Me.gaugeCII.Scales.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent() {Me.scaleCII})
        '
        'ArcScaleBackgroundLayerComponent1
        '
        Me.ArcScaleBackgroundLayerComponent1.ArcScale = Me.scaleCII
        Me.ArcScaleBackgroundLayerComponent1.Name = "bg"
        Me.ArcScaleBackgroundLayerComponent1.ScaleCenterPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.5!, 0.99!)
        Me.ArcScaleBackgroundLayerComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.BackgroundLayerShapeType.CircularHalf
        Me.ArcScaleBackgroundLayerComponent1.Size = New System.Drawing.SizeF(200.0!, 102.0!)
        Me.ArcScaleBackgroundLayerComponent1.ZOrder = 1000
        '
        'scaleCII
        '
        Me.scaleCII.AppearanceMajorTickmark.BorderBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:White")
        Me.scaleCII.AppearanceMajorTickmark.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:White")
        Me.scaleCII.AppearanceMinorTickmark.BorderBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:White")
        Me.scaleCII.AppearanceMinorTickmark.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:White")
        Me.scaleCII.AppearanceTickmarkText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 10.0!)
        Me.scaleCII.AppearanceTickmarkText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#999999")
        Me.scaleCII.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(125.0!, 180.0!)
        Me.scaleCII.EndAngle = 0.0!
        ScaleLabel1.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 16.2!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        ScaleLabel1.FormatString = "{0} {1:F3}"
        ScaleLabel1.Name = "CIIAttained"
        ScaleLabel1.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(125.0!, 200.0!)
        ScaleLabel1.Size = New System.Drawing.SizeF(100.0!, 30.0!)
        ScaleLabel1.Text = ""
        Me.scaleCII.Labels.AddRange(New DevExpress.XtraGauges.Core.Model.ILabel() {ScaleLabel1})
        Me.scaleCII.MajorTickCount = 6
        Me.scaleCII.MajorTickmark.AllowTickOverlap = True
        Me.scaleCII.MajorTickmark.FormatString = "{0:F0}"
        Me.scaleCII.MajorTickmark.ShapeOffset = -2.0!
        Me.scaleCII.MajorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Circular
        Me.scaleCII.MajorTickmark.TextOffset = 18.0!
        Me.scaleCII.MajorTickmark.TextOrientation = DevExpress.XtraGauges.Core.Model.LabelOrientation.AlongScaleBackward
        Me.scaleCII.MaxValue = 25.0!
        Me.scaleCII.MinorTickCount = 4
        Me.scaleCII.MinorTickmark.ShapeOffset = 4.0!
        Me.scaleCII.MinorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Circular
        Me.scaleCII.MinorTickmark.ShowTick = False
        Me.scaleCII.Name = "scale1"
        Me.scaleCII.RadiusX = 101.0!
        Me.scaleCII.RadiusY = 101.0!
        ArcScaleRange1.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:White")
        ArcScaleRange1.EndThickness = 22.0!
        ArcScaleRange1.EndValue = 5.0!
        ArcScaleRange1.Name = "RangeA"
        ArcScaleRange1.ShapeOffset = -4.0!
        ArcScaleRange1.StartThickness = 22.0!
        ArcScaleRange1.StartValue = 0.0!
        ArcScaleRange2.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#9BBB59")
        ArcScaleRange2.EndThickness = 22.0!
        ArcScaleRange2.EndValue = 10.0!
        ArcScaleRange2.Name = "RangeB"
        ArcScaleRange2.ShapeOffset = -4.0!
        ArcScaleRange2.StartThickness = 22.0!
        ArcScaleRange2.StartValue = 5.0!
        ArcScaleRange3.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Yellow")
        ArcScaleRange3.EndThickness = 22.0!
        ArcScaleRange3.EndValue = 15.0!
        ArcScaleRange3.Name = "RangeC"
        ArcScaleRange3.ShapeOffset = -4.0!
        ArcScaleRange3.StartThickness = 22.0!
        ArcScaleRange3.StartValue = 10.0!
        ArcScaleRange4.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#E73141")
        ArcScaleRange4.EndThickness = 22.0!
        ArcScaleRange4.EndValue = 20.0!
        ArcScaleRange4.Name = "RangeD"
        ArcScaleRange4.ShapeOffset = -4.0!
        ArcScaleRange4.StartThickness = 22.0!
        ArcScaleRange4.StartValue = 15.0!
        ArcScaleRange5.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        ArcScaleRange5.EndThickness = 22.0!
        ArcScaleRange5.EndValue = 25.0!
        ArcScaleRange5.Name = "RangeE"
        ArcScaleRange5.ShapeOffset = -4.0!
        ArcScaleRange5.StartThickness = 22.0!
        ArcScaleRange5.StartValue = 20.0!
        Me.scaleCII.Ranges.AddRange(New DevExpress.XtraGauges.Core.Model.IRange() {ArcScaleRange1, ArcScaleRange2, ArcScaleRange3, ArcScaleRange4, ArcScaleRange5})
        Me.scaleCII.StartAngle = -180.0!
        Me.scaleCII.Value = 15.0!
        '
        'RatingA
        '
        Me.RatingA.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 16.2!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.RatingA.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.RatingA.Name = "circularGauge13_Label1"
        Me.RatingA.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(45.0!, 155.0!)
        Me.RatingA.Size = New System.Drawing.SizeF(25.0!, 25.0!)
        Me.RatingA.Text = "A"
        Me.RatingA.ZOrder = -1001
        '
        'RatingB
        '
        Me.RatingB.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 16.2!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.RatingB.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.RatingB.Name = "circularGauge13_Label2"
        Me.RatingB.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(70.0!, 115.0!)
        Me.RatingB.Size = New System.Drawing.SizeF(25.0!, 25.0!)
        Me.RatingB.Text = "B"
        Me.RatingB.ZOrder = -1001
        '
        'RatingC
        '
        Me.RatingC.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 16.2!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.RatingC.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.RatingC.Name = "circularGauge13_Label3"
        Me.RatingC.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(110.0!, 98.0!)
        Me.RatingC.Size = New System.Drawing.SizeF(25.0!, 25.0!)
        Me.RatingC.Text = "C"
        Me.RatingC.ZOrder = -1001
        '
        'RatingD
        '
        Me.RatingD.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 16.2!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.RatingD.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.RatingD.Name = "circularGauge13_Label4"
        Me.RatingD.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(175.0!, 110.0!)
        Me.RatingD.Size = New System.Drawing.SizeF(25.0!, 25.0!)
        Me.RatingD.Text = "D"
        Me.RatingD.ZOrder = -1001
        '
        'RatingE
        '
        Me.RatingE.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 16.2!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.RatingE.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:WhiteSmoke")
        Me.RatingE.Name = "circularGauge13_Label5"
        Me.RatingE.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(205.0!, 155.0!)
        Me.RatingE.Size = New System.Drawing.SizeF(25.0!, 25.0!)
        Me.RatingE.Text = "E"
        Me.RatingE.ZOrder = -1001
        '
        'RequiredCII
        '
        Me.RequiredCII.AllowHTMLString = True
        Me.RequiredCII.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.RequiredCII.AppearanceText.Format = New DevExpress.XtraGauges.Core.Drawing.StringFormatObject(System.Drawing.StringAlignment.Near, System.Drawing.StringAlignment.Center, System.Drawing.StringTrimming.Character, System.Drawing.StringFormatFlags.NoClip)
        Me.RequiredCII.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.RequiredCII.Name = "gaugeCII_Label6"
        Me.RequiredCII.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(60.0!, 20.0!)
        Me.RequiredCII.Shader = New DevExpress.XtraGauges.Core.Drawing.ComplexShader("Opacity[1] Colors[Style1:#00C000;Style2:#00C000]")
        Me.RequiredCII.Size = New System.Drawing.SizeF(160.0!, 25.0!)
        Me.RequiredCII.Text = "Required CII: "
        Me.RequiredCII.ZOrder = -1001
        '
        'TargetedCII
        '
        Me.TargetedCII.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.TargetedCII.AppearanceText.Format = New DevExpress.XtraGauges.Core.Drawing.StringFormatObject(System.Drawing.StringAlignment.Near, System.Drawing.StringAlignment.Center, System.Drawing.StringTrimming.Character, System.Drawing.StringFormatFlags.NoClip)
        Me.TargetedCII.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.TargetedCII.Name = "RequiredCIICopy0"
        Me.TargetedCII.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(60.0!, 45.0!)
        Me.TargetedCII.Shader = New DevExpress.XtraGauges.Core.Drawing.ComplexShader("Opacity[1] Colors[Style1:Blue;Style2:Blue]")
        Me.TargetedCII.Size = New System.Drawing.SizeF(160.0!, 25.0!)
        Me.TargetedCII.Text = "Targeted CII: "
        Me.TargetedCII.ZOrder = -1001
        '
        'CIICommunicate
        '
        Me.CIICommunicate.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 10.2!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.CIICommunicate.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Red")
        Me.CIICommunicate.Name = "gaugeCII_Label8"
        Me.CIICommunicate.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(125.0!, 155.0!)
        Me.CIICommunicate.Size = New System.Drawing.SizeF(150.0!, 25.0!)
        Me.CIICommunicate.Text = "NOT CALCULATED"
        Me.CIICommunicate.ZOrder = -1001
        '
        'CIIDateFrom
        '
        Me.CIIDateFrom.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.CIIDateFrom.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.CIIDateFrom.Name = "gaugeCII_Label9"
        Me.CIIDateFrom.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(210.0!, 20.0!)
        Me.CIIDateFrom.Shader = New DevExpress.XtraGauges.Core.Drawing.ComplexShader("Opacity[1] Colors[Style1:Black;Style2:]")
        Me.CIIDateFrom.Size = New System.Drawing.SizeF(115.0!, 25.0!)
        Me.CIIDateFrom.Text = "0000-00-00"
        Me.CIIDateFrom.ZOrder = -1001
        '
        'CIIDateTo
        '
        Me.CIIDateTo.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.CIIDateTo.Name = "LabelComponent1"
        Me.CIIDateTo.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(210.0!, 45.0!)
        Me.CIIDateTo.Shader = New DevExpress.XtraGauges.Core.Drawing.ComplexShader("Opacity[1] Colors[Style1:Black;Style2:]")
        Me.CIIDateTo.Size = New System.Drawing.SizeF(115.0!, 25.0!)
        Me.CIIDateTo.Text = "0000-00-00"
        '
        'CIICommunicateInternal
        '
        Me.CIICommunicateInternal.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.CIICommunicateInternal.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Red")
        Me.CIICommunicateInternal.Name = "gaugeCII_Label11"
        Me.CIICommunicateInternal.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(125.0!, 175.0!)
        Me.CIICommunicateInternal.Size = New System.Drawing.SizeF(275.0!, 25.0!)
        Me.CIICommunicateInternal.Text = ""
        Me.CIICommunicateInternal.ZOrder = -1001
        '
        'markerCIIRequired
        '
        Me.markerCIIRequired.ArcScale = Me.scaleCII
        Me.markerCIIRequired.Name = "gaugeCII_Marker1"
        Me.markerCIIRequired.Shader = New DevExpress.XtraGauges.Core.Drawing.ComplexShader("Opacity[1] Colors[Style1:Lime;Style2:]")
        Me.markerCIIRequired.ShapeOffset = 7.0!
        Me.markerCIIRequired.Value = New Single?(12.5!)
        Me.markerCIIRequired.ZOrder = -100
        '
        'markerCIITargeted
        '
        Me.markerCIITargeted.ArcScale = Me.scaleCII
        Me.markerCIITargeted.Name = "gaugeCII_Marker2"
        Me.markerCIITargeted.Shader = New DevExpress.XtraGauges.Core.Drawing.ComplexShader("Opacity[1] Colors[Style1:Blue;Style2:]")
        Me.markerCIITargeted.ShapeOffset = 7.0!
        Me.markerCIITargeted.Value = New Single?(11.0!)
        Me.markerCIITargeted.ZOrder = -100
        '
        'ArcScaleNeedleComponent1
        '
        Me.ArcScaleNeedleComponent1.ArcScale = Me.scaleCII
        Me.ArcScaleNeedleComponent1.EndOffset = 8.0!
        Me.ArcScaleNeedleComponent1.Name = "needle"
        Me.ArcScaleNeedleComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.NeedleShapeType.Drop2
        Me.ArcScaleNeedleComponent1.StartOffset = -6.0!
        Me.ArcScaleNeedleComponent1.ZOrder = -50
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgCIISimulation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 793)
        Me.Controls.Add(Me.tabpanBase)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgCIISimulation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CII passage simulation"
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.tabpanSimulationBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanSimulationBase.ResumeLayout(False)
        CType(Me.gboxSimulationData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSimulationData.ResumeLayout(False)
        CType(Me.tabpanSimulationData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanSimulationData.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        Me.StackPanel2.PerformLayout()
        CType(Me.memeditCIISimulationComments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel4.ResumeLayout(False)
        Me.StackPanel4.PerformLayout()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel3.ResumeLayout(False)
        Me.StackPanel3.PerformLayout()
        CType(Me.dtpDateSimulation.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDateSimulation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDistance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridFuels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsDRCIISimulationFuelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewFuels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditDecimal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxSimulationGauge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSimulationGauge.ResumeLayout(False)
        CType(Me.gaugeCII, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.scaleCII, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RatingA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RatingB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RatingC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RatingD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RatingE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RequiredCII, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TargetedCII, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CIICommunicate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CIIDateFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CIIDateTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CIICommunicateInternal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.markerCIIRequired, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.markerCIITargeted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleNeedleComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents panHeader As Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As Windows.Forms.Label
    Friend WithEvents lblHeader As Windows.Forms.Label
    Friend WithEvents picHeader As Windows.Forms.PictureBox
    Friend WithEvents btnHelp As Windows.Forms.Button
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabpanSimulationBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gboxSimulationData As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxSimulationGauge As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gaugeCIIBase As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents gaugeCII As DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge
    Private WithEvents ArcScaleBackgroundLayerComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent
    Private WithEvents scaleCII As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent
    Private WithEvents RatingA As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents RatingB As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents RatingC As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents RatingD As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents RatingE As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents RequiredCII As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents TargetedCII As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents CIICommunicate As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents CIIDateFrom As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents CIIDateTo As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents CIICommunicateInternal As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents markerCIIRequired As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleMarkerComponent
    Private WithEvents markerCIITargeted As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleMarkerComponent
    Private WithEvents ArcScaleNeedleComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent
    Friend WithEvents tabpanSimulationData As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents dtpDateSimulation As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtDistance As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gridFuels As DevExpress.XtraGrid.GridControl
    Friend WithEvents ClsDRCIISimulationFuelBindingSource As BindingSource
    Friend WithEvents GridViewFuels As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colFuelName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFuelType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQuantity As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCO2Emited As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RepositoryItemTextEditDecimal As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents StackPanel4 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCIIAfterSymulation As DevExpress.XtraEditors.LabelControl
    Friend WithEvents StackPanel3 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCIIBeforeSymulation As DevExpress.XtraEditors.LabelControl
    Friend WithEvents memeditCIISimulationComments As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
End Class
