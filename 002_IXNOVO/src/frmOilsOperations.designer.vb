<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOilsOperations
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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOilsOperations))
        Me.dbgOperations = New System.Windows.Forms.DataGridView()
        Me.ItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DRNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Operation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OilName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OperationDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.User = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comments = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.popmnuSurveys = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditSurvey = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteSurvey = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditDelivery = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteDelivery = New System.Windows.Forms.ToolStripMenuItem()
        Me.gboxSearch = New DevExpress.XtraEditors.GroupControl()
        Me.txtDRNumber = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.chkSurveys = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDeliveries = New DevExpress.XtraEditors.CheckEdit()
        Me.chkConsumptions = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbOils = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbOwnerVoyageNo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbChartererVoyageNo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtSearchByAll = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtShowAllOperations = New DevExpress.XtraEditors.SimpleButton()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.cbtClearAllOperations = New DevExpress.XtraEditors.SimpleButton()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.cbtSearchByDRNumber = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByChartererVoyNo = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSerachByOwnerVoyNo = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByDate = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByOperation = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByOil = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxCommands = New DevExpress.XtraEditors.GroupControl()
        Me.cbtSelectedTotals = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDeleteDelivery = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditDelivery = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDeleteSC = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditSC = New DevExpress.XtraEditors.SimpleButton()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        CType(Me.dbgOperations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuSurveys.SuspendLayout()
        CType(Me.gboxSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSearch.SuspendLayout()
        CType(Me.txtDRNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSurveys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDeliveries.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkConsumptions.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOils.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOwnerVoyageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbChartererVoyageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxCommands, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxCommands.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dbgOperations
        '
        Me.dbgOperations.AllowUserToAddRows = False
        Me.dbgOperations.AllowUserToDeleteRows = False
        Me.dbgOperations.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgOperations.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgOperations.ColumnHeadersHeight = 29
        Me.dbgOperations.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemStamp, Me.DRNumber, Me.Operation, Me.OilName, Me.OperationDate, Me.Quantity, Me.User, Me.Comments})
        Me.dbgOperations.ContextMenuStrip = Me.popmnuSurveys
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgOperations.DefaultCellStyle = DataGridViewCellStyle8
        Me.dbgOperations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgOperations.Location = New System.Drawing.Point(2, 28)
        Me.dbgOperations.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgOperations.MultiSelect = False
        Me.dbgOperations.Name = "dbgOperations"
        Me.dbgOperations.RowHeadersVisible = False
        Me.dbgOperations.RowHeadersWidth = 51
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgOperations.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dbgOperations.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgOperations.Size = New System.Drawing.Size(736, 652)
        Me.dbgOperations.TabIndex = 18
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
        Me.ItemStamp.Width = 125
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
        'OilName
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OilName.DefaultCellStyle = DataGridViewCellStyle4
        Me.OilName.HeaderText = "Oil"
        Me.OilName.MinimumWidth = 100
        Me.OilName.Name = "OilName"
        Me.OilName.ReadOnly = True
        Me.OilName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OilName.Width = 125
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
        'popmnuSurveys
        '
        Me.popmnuSurveys.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuSurveys.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditSurvey, Me.DeleteSurvey, Me.ToolStripSeparator1, Me.EditDelivery, Me.DeleteDelivery})
        Me.popmnuSurveys.Name = "popmnuPositions"
        Me.popmnuSurveys.Size = New System.Drawing.Size(243, 114)
        '
        'EditSurvey
        '
        Me.EditSurvey.Image = My.Resources.Resources.OilSu_32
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
        Me.EditDelivery.Image = My.Resources.Resources.OilsOp_32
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
        'gboxSearch
        '
        Me.TablePanel1.SetColumn(Me.gboxSearch, 0)
        Me.gboxSearch.Controls.Add(Me.txtDRNumber)
        Me.gboxSearch.Controls.Add(Me.LabelControl6)
        Me.gboxSearch.Controls.Add(Me.LabelControl5)
        Me.gboxSearch.Controls.Add(Me.LabelControl4)
        Me.gboxSearch.Controls.Add(Me.LabelControl3)
        Me.gboxSearch.Controls.Add(Me.LabelControl2)
        Me.gboxSearch.Controls.Add(Me.chkSurveys)
        Me.gboxSearch.Controls.Add(Me.chkDeliveries)
        Me.gboxSearch.Controls.Add(Me.chkConsumptions)
        Me.gboxSearch.Controls.Add(Me.LabelControl1)
        Me.gboxSearch.Controls.Add(Me.cmbOils)
        Me.gboxSearch.Controls.Add(Me.cmbOwnerVoyageNo)
        Me.gboxSearch.Controls.Add(Me.cmbChartererVoyageNo)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByAll)
        Me.gboxSearch.Controls.Add(Me.cbtShowAllOperations)
        Me.gboxSearch.Controls.Add(Me.dtpFromDate)
        Me.gboxSearch.Controls.Add(Me.cbtClearAllOperations)
        Me.gboxSearch.Controls.Add(Me.dtpToDate)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByDRNumber)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByChartererVoyNo)
        Me.gboxSearch.Controls.Add(Me.cbtSerachByOwnerVoyNo)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByDate)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByOperation)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByOil)
        Me.gboxSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxSearch.Location = New System.Drawing.Point(4, 298)
        Me.gboxSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxSearch.Name = "gboxSearch"
        Me.TablePanel1.SetRow(Me.gboxSearch, 1)
        Me.gboxSearch.Size = New System.Drawing.Size(265, 386)
        Me.gboxSearch.TabIndex = 1
        Me.gboxSearch.Text = "Filter"
        '
        'txtDRNumber
        '
        Me.txtDRNumber.Location = New System.Drawing.Point(100, 280)
        Me.txtDRNumber.Name = "txtDRNumber"
        Me.txtDRNumber.Properties.MaxLength = 20
        Me.txtDRNumber.Size = New System.Drawing.Size(117, 22)
        Me.txtDRNumber.TabIndex = 13
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(0, 283)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(94, 16)
        Me.LabelControl6.TabIndex = 47
        Me.LabelControl6.Text = "Report no:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(10, 249)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(106, 16)
        Me.LabelControl5.TabIndex = 46
        Me.LabelControl5.Text = "Charterer voyage:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(6, 217)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl4.TabIndex = 45
        Me.LabelControl4.Text = "Owner voyage:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(25, 185)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl3.TabIndex = 44
        Me.LabelControl3.Text = "To date:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(25, 153)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl2.TabIndex = 43
        Me.LabelControl2.Text = "From date:"
        '
        'chkSurveys
        '
        Me.chkSurveys.EditValue = True
        Me.chkSurveys.Location = New System.Drawing.Point(73, 119)
        Me.chkSurveys.Name = "chkSurveys"
        Me.chkSurveys.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSurveys.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkSurveys.Properties.Caption = "Oil surveys"
        Me.chkSurveys.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkSurveys.Size = New System.Drawing.Size(147, 24)
        Me.chkSurveys.TabIndex = 4
        '
        'chkDeliveries
        '
        Me.chkDeliveries.EditValue = True
        Me.chkDeliveries.Location = New System.Drawing.Point(71, 89)
        Me.chkDeliveries.Name = "chkDeliveries"
        Me.chkDeliveries.Properties.Appearance.Options.UseTextOptions = True
        Me.chkDeliveries.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkDeliveries.Properties.Caption = "Oil deliveries"
        Me.chkDeliveries.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkDeliveries.Size = New System.Drawing.Size(149, 24)
        Me.chkDeliveries.TabIndex = 3
        '
        'chkConsumptions
        '
        Me.chkConsumptions.EditValue = True
        Me.chkConsumptions.Location = New System.Drawing.Point(71, 60)
        Me.chkConsumptions.Name = "chkConsumptions"
        Me.chkConsumptions.Properties.Appearance.Options.UseTextOptions = True
        Me.chkConsumptions.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkConsumptions.Properties.Caption = "Oil consumptions"
        Me.chkConsumptions.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkConsumptions.Size = New System.Drawing.Size(149, 24)
        Me.chkConsumptions.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(7, 35)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(42, 16)
        Me.LabelControl1.TabIndex = 42
        Me.LabelControl1.Text = "Oil:"
        '
        'cmbOils
        '
        Me.cmbOils.Location = New System.Drawing.Point(56, 32)
        Me.cmbOils.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbOils.Name = "cmbOils"
        Me.cmbOils.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbOils.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbOils.Size = New System.Drawing.Size(164, 22)
        Me.cmbOils.TabIndex = 0
        '
        'cmbOwnerVoyageNo
        '
        Me.cmbOwnerVoyageNo.Location = New System.Drawing.Point(120, 214)
        Me.cmbOwnerVoyageNo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbOwnerVoyageNo.Name = "cmbOwnerVoyageNo"
        Me.cmbOwnerVoyageNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbOwnerVoyageNo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbOwnerVoyageNo.Size = New System.Drawing.Size(98, 22)
        Me.cmbOwnerVoyageNo.TabIndex = 9
        '
        'cmbChartererVoyageNo
        '
        Me.cmbChartererVoyageNo.Location = New System.Drawing.Point(120, 246)
        Me.cmbChartererVoyageNo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbChartererVoyageNo.Name = "cmbChartererVoyageNo"
        Me.cmbChartererVoyageNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbChartererVoyageNo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbChartererVoyageNo.Size = New System.Drawing.Size(98, 22)
        Me.cmbChartererVoyageNo.TabIndex = 11
        '
        'cbtSearchByAll
        '
        Me.cbtSearchByAll.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByAll.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtSearchByAll.Location = New System.Drawing.Point(110, 354)
        Me.cbtSearchByAll.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByAll.Name = "cbtSearchByAll"
        Me.cbtSearchByAll.Size = New System.Drawing.Size(144, 28)
        Me.cbtSearchByAll.TabIndex = 17
        Me.cbtSearchByAll.Text = "Search all criteria"
        Me.cbtSearchByAll.ToolTip = "Search by all selected criteria"
        Me.cbtSearchByAll.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtShowAllOperations
        '
        Me.cbtShowAllOperations.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtShowAllOperations.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtShowAllOperations.Location = New System.Drawing.Point(7, 354)
        Me.cbtShowAllOperations.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowAllOperations.Name = "cbtShowAllOperations"
        Me.cbtShowAllOperations.Size = New System.Drawing.Size(93, 28)
        Me.cbtShowAllOperations.TabIndex = 16
        Me.cbtShowAllOperations.Text = "Show all"
        Me.cbtShowAllOperations.ToolTip = "Show all operations"
        Me.cbtShowAllOperations.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFromDate.Location = New System.Drawing.Point(110, 150)
        Me.dtpFromDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(108, 23)
        Me.dtpFromDate.TabIndex = 6
        Me.ttInfo.SetToolTip(Me.dtpFromDate, "Operations from date")
        '
        'cbtClearAllOperations
        '
        Me.cbtClearAllOperations.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtClearAllOperations.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtClearAllOperations.Location = New System.Drawing.Point(7, 321)
        Me.cbtClearAllOperations.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClearAllOperations.Name = "cbtClearAllOperations"
        Me.cbtClearAllOperations.Size = New System.Drawing.Size(93, 28)
        Me.cbtClearAllOperations.TabIndex = 15
        Me.cbtClearAllOperations.Text = "Clear all"
        Me.cbtClearAllOperations.ToolTip = "Clear all filters"
        Me.cbtClearAllOperations.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'dtpToDate
        '
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(110, 182)
        Me.dtpToDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(108, 23)
        Me.dtpToDate.TabIndex = 7
        Me.ttInfo.SetToolTip(Me.dtpToDate, "Operations to date")
        '
        'cbtSearchByDRNumber
        '
        Me.cbtSearchByDRNumber.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByDRNumber.Location = New System.Drawing.Point(227, 277)
        Me.cbtSearchByDRNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByDRNumber.Name = "cbtSearchByDRNumber"
        Me.cbtSearchByDRNumber.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByDRNumber.TabIndex = 14
        Me.cbtSearchByDRNumber.ToolTip = "Search by selected daily report number"
        Me.cbtSearchByDRNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByChartererVoyNo
        '
        Me.cbtSearchByChartererVoyNo.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByChartererVoyNo.Location = New System.Drawing.Point(227, 243)
        Me.cbtSearchByChartererVoyNo.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByChartererVoyNo.Name = "cbtSearchByChartererVoyNo"
        Me.cbtSearchByChartererVoyNo.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByChartererVoyNo.TabIndex = 12
        Me.cbtSearchByChartererVoyNo.ToolTip = "Search by selected charterer voyage only"
        Me.cbtSearchByChartererVoyNo.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSerachByOwnerVoyNo
        '
        Me.cbtSerachByOwnerVoyNo.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSerachByOwnerVoyNo.Location = New System.Drawing.Point(227, 211)
        Me.cbtSerachByOwnerVoyNo.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSerachByOwnerVoyNo.Name = "cbtSerachByOwnerVoyNo"
        Me.cbtSerachByOwnerVoyNo.Size = New System.Drawing.Size(27, 28)
        Me.cbtSerachByOwnerVoyNo.TabIndex = 10
        Me.cbtSerachByOwnerVoyNo.ToolTip = "Search by owner voyage number only"
        Me.cbtSerachByOwnerVoyNo.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByDate
        '
        Me.cbtSearchByDate.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByDate.Location = New System.Drawing.Point(227, 163)
        Me.cbtSearchByDate.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByDate.Name = "cbtSearchByDate"
        Me.cbtSearchByDate.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByDate.TabIndex = 8
        Me.cbtSearchByDate.ToolTip = "Search by selected dates only"
        Me.cbtSearchByDate.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByOperation
        '
        Me.cbtSearchByOperation.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByOperation.Location = New System.Drawing.Point(227, 87)
        Me.cbtSearchByOperation.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByOperation.Name = "cbtSearchByOperation"
        Me.cbtSearchByOperation.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByOperation.TabIndex = 5
        Me.cbtSearchByOperation.ToolTip = "Search by selected operations types only"
        Me.cbtSearchByOperation.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByOil
        '
        Me.cbtSearchByOil.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByOil.Location = New System.Drawing.Point(227, 29)
        Me.cbtSearchByOil.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByOil.Name = "cbtSearchByOil"
        Me.cbtSearchByOil.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByOil.TabIndex = 1
        Me.cbtSearchByOil.ToolTip = "Search by selected oil only"
        Me.cbtSearchByOil.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'gboxCommands
        '
        Me.TablePanel1.SetColumn(Me.gboxCommands, 0)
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
        Me.gboxCommands.Size = New System.Drawing.Size(265, 286)
        Me.gboxCommands.TabIndex = 0
        Me.gboxCommands.Text = "Commands"
        '
        'cbtSelectedTotals
        '
        Me.cbtSelectedTotals.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtSelectedTotals.Location = New System.Drawing.Point(10, 203)
        Me.cbtSelectedTotals.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSelectedTotals.Name = "cbtSelectedTotals"
        Me.cbtSelectedTotals.Size = New System.Drawing.Size(206, 28)
        Me.cbtSelectedTotals.TabIndex = 4
        Me.cbtSelectedTotals.Text = "Operations report - for selection"
        Me.cbtSelectedTotals.ToolTip = "Generates operations report for selected operation"
        Me.cbtSelectedTotals.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtDeleteDelivery
        '
        Me.cbtDeleteDelivery.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtDeleteDelivery.Location = New System.Drawing.Point(10, 137)
        Me.cbtDeleteDelivery.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDeleteDelivery.Name = "cbtDeleteDelivery"
        Me.cbtDeleteDelivery.Size = New System.Drawing.Size(153, 28)
        Me.cbtDeleteDelivery.TabIndex = 3
        Me.cbtDeleteDelivery.Text = "Delete delivery"
        Me.cbtDeleteDelivery.ToolTip = "Delete selected delivery"
        Me.cbtDeleteDelivery.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEditDelivery
        '
        Me.cbtEditDelivery.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtEditDelivery.Location = New System.Drawing.Point(10, 101)
        Me.cbtEditDelivery.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditDelivery.Name = "cbtEditDelivery"
        Me.cbtEditDelivery.Size = New System.Drawing.Size(153, 28)
        Me.cbtEditDelivery.TabIndex = 2
        Me.cbtEditDelivery.Text = "Edit delivery"
        Me.cbtEditDelivery.ToolTip = "Edit selected delivery"
        Me.cbtEditDelivery.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtDeleteSC
        '
        Me.cbtDeleteSC.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtDeleteSC.Location = New System.Drawing.Point(10, 65)
        Me.cbtDeleteSC.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDeleteSC.Name = "cbtDeleteSC"
        Me.cbtDeleteSC.Size = New System.Drawing.Size(153, 28)
        Me.cbtDeleteSC.TabIndex = 1
        Me.cbtDeleteSC.Text = "Delete survey correction"
        Me.cbtDeleteSC.ToolTip = "Delete selected survey correction"
        Me.cbtDeleteSC.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEditSC
        '
        Me.cbtEditSC.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtEditSC.Location = New System.Drawing.Point(10, 30)
        Me.cbtEditSC.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditSC.Name = "cbtEditSC"
        Me.cbtEditSC.Size = New System.Drawing.Size(153, 28)
        Me.cbtEditSC.TabIndex = 0
        Me.cbtEditSC.Text = "Edit survey correction"
        Me.cbtEditSC.ToolTip = "Edit selected survey correction"
        Me.cbtEditSC.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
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
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 273.0!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 47.44!)})
        Me.tabpanBase.Controls.Add(Me.gboxX)
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1019, 688)
        Me.tabpanBase.TabIndex = 17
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
        Me.gboxX.Size = New System.Drawing.Size(740, 682)
        Me.gboxX.TabIndex = 18
        Me.gboxX.Text = "Operations"
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxCommands)
        Me.TablePanel1.Controls.Add(Me.gboxSearch)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 0)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 393.5994!)})
        Me.TablePanel1.Size = New System.Drawing.Size(273, 688)
        Me.TablePanel1.TabIndex = 0
        '
        'frmOilsOperations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1019, 688)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmOilsOperations.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1021, 728)
        Me.Name = "frmOilsOperations"
        Me.Text = "Oils operations"
        CType(Me.dbgOperations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuSurveys.ResumeLayout(False)
        CType(Me.gboxSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSearch.ResumeLayout(False)
        CType(Me.txtDRNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSurveys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDeliveries.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkConsumptions.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOils.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOwnerVoyageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbChartererVoyageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxCommands, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxCommands.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dbgOperations As DataGridView
    Friend WithEvents popmnuSurveys As ContextMenuStrip
    Friend WithEvents EditSurvey As ToolStripMenuItem
    Friend WithEvents DeleteSurvey As ToolStripMenuItem
    Friend WithEvents ttInfo As ToolTip
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents EditDelivery As ToolStripMenuItem
    Friend WithEvents DeleteDelivery As ToolStripMenuItem
    Friend WithEvents ItemStamp As DataGridViewTextBoxColumn
    Friend WithEvents DRNumber As DataGridViewTextBoxColumn
    Friend WithEvents Operation As DataGridViewTextBoxColumn
    Friend WithEvents OilName As DataGridViewTextBoxColumn
    Friend WithEvents OperationDate As DataGridViewTextBoxColumn
    Friend WithEvents Quantity As DataGridViewTextBoxColumn
    Friend WithEvents User As DataGridViewTextBoxColumn
    Friend WithEvents Comments As DataGridViewTextBoxColumn
    Friend WithEvents gboxCommands As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtSelectedTotals As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDeleteDelivery As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEditDelivery As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDeleteSC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEditSC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxSearch As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbOils As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbOwnerVoyageNo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbChartererVoyageNo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cbtSearchByAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtShowAllOperations As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dtpFromDate As DateTimePicker
    Friend WithEvents cbtClearAllOperations As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dtpToDate As DateTimePicker
    Friend WithEvents cbtSearchByDRNumber As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByChartererVoyNo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSerachByOwnerVoyNo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByDate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByOperation As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByOil As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents chkSurveys As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDeliveries As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkConsumptions As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDRNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
End Class
