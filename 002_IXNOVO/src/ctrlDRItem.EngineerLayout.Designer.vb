Partial Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.flpanDelivery.Controls.Add(Me.cbtExpandDelivery)
        Me.flpanDelivery.Controls.Add(Me.gboxDeliveries)
        Me.flpanDelivery.Controls.Add(Me.cbtNewDelivery)
        Me.flpanDelivery.Controls.Add(Me.cbtEditDelivery)
        Me.flpanDelivery.Controls.Add(Me.cbtDeleteDelivery)
        Me.flpanDelivery.Location = New System.Drawing.Point(7, 318)
        Me.flpanDelivery.Margin = New System.Windows.Forms.Padding(4)
        Me.flpanDelivery.Name = "flpanDelivery"
        Me.flpanDelivery.Padding = New System.Windows.Forms.Padding(1)
        Me.flpanDelivery.Size = New System.Drawing.Size(956, 52)
        Me.flpanDelivery.TabIndex = 6
        'cbtExpandDelivery
        Me.cbtExpandDelivery.AutoSize = True
        Me.cbtExpandDelivery.ImageOptions.ImageIndex = 0
        Me.cbtExpandDelivery.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtExpandDelivery.Location = New System.Drawing.Point(2, 2)
        Me.cbtExpandDelivery.Margin = New System.Windows.Forms.Padding(1)
        Me.cbtExpandDelivery.Name = "cbtExpandDelivery"
        Me.cbtExpandDelivery.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cbtExpandDelivery.Size = New System.Drawing.Size(22, 27)
        Me.cbtExpandDelivery.TabIndex = 41
        Me.cbtExpandDelivery.TabStop = False
        'gboxDeliveries
        Me.gboxDeliveries.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gboxDeliveries.Controls.Add(Me.dbgDeliveries)
        Me.gboxDeliveries.Location = New System.Drawing.Point(29, 5)
        Me.gboxDeliveries.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDeliveries.Name = "gboxDeliveries"
        Me.gboxDeliveries.Padding = New System.Windows.Forms.Padding(4)
        Me.gboxDeliveries.Size = New System.Drawing.Size(660, 271)
        Me.gboxDeliveries.TabIndex = 4
        Me.gboxDeliveries.TabStop = False
        Me.gboxDeliveries.Text = "Deliveries/surveys"
        'dbgDeliveries
        Me.dbgDeliveries.AllowUserToAddRows = False
        Me.dbgDeliveries.AllowUserToDeleteRows = False
        Me.dbgDeliveries.AllowUserToResizeColumns = False
        Me.dbgDeliveries.AllowUserToResizeRows = False
        Me.dbgDeliveries.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgDeliveries.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgDeliveries.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle47.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgDeliveries.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle47
        Me.dbgDeliveries.ColumnHeadersHeight = 21
        Me.dbgDeliveries.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgDeliveries.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Operation, Me.Variety, Me.VarietyName, Me.Quantity, Me.DeliveryPlace, Me.Deliverer, Me.Comments})
        Me.dbgDeliveries.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dbgDeliveries.Location = New System.Drawing.Point(4, 20)
        Me.dbgDeliveries.Margin = New System.Windows.Forms.Padding(1)
        Me.dbgDeliveries.MultiSelect = False
        Me.dbgDeliveries.Name = "dbgDeliveries"
        Me.dbgDeliveries.ReadOnly = True
        DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle48.Format = "N3"
        DataGridViewCellStyle48.NullValue = Nothing
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgDeliveries.RowHeadersDefaultCellStyle = DataGridViewCellStyle48
        Me.dbgDeliveries.RowHeadersVisible = False
        Me.dbgDeliveries.RowHeadersWidth = 51
        Me.dbgDeliveries.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dbgDeliveries.RowTemplate.Height = 18
        Me.dbgDeliveries.RowTemplate.ReadOnly = True
        Me.dbgDeliveries.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgDeliveries.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgDeliveries.Size = New System.Drawing.Size(651, 247)
        Me.dbgDeliveries.TabIndex = 2
        Me.dbgDeliveries.TabStop = False
        Me.ttInfo.SetToolTip(Me.dbgDeliveries, "Consolidated daily consumption")
        'DataGridViewTextBoxColumn1
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle49.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataGridViewTextBoxColumn1.FillWeight = 70.0!
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "ItemStamp"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 70
        'Operation
        Me.Operation.FillWeight = 70.0!
        Me.Operation.Frozen = True
        Me.Operation.HeaderText = "Operation"
        Me.Operation.MinimumWidth = 6
        Me.Operation.Name = "Operation"
        Me.Operation.ReadOnly = True
        Me.Operation.Width = 70
        'Variety
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Variety.DefaultCellStyle = DataGridViewCellStyle50
        Me.Variety.FillWeight = 50.0!
        Me.Variety.Frozen = True
        Me.Variety.HeaderText = "Variety"
        Me.Variety.MinimumWidth = 6
        Me.Variety.Name = "Variety"
        Me.Variety.ReadOnly = True
        Me.Variety.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Variety.Width = 50
        'VarietyName
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VarietyName.DefaultCellStyle = DataGridViewCellStyle51
        Me.VarietyName.FillWeight = 110.0!
        Me.VarietyName.Frozen = True
        Me.VarietyName.HeaderText = "Name"
        Me.VarietyName.LinkColor = System.Drawing.Color.Navy
        Me.VarietyName.MinimumWidth = 6
        Me.VarietyName.Name = "VarietyName"
        Me.VarietyName.ReadOnly = True
        Me.VarietyName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VarietyName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.VarietyName.Width = 110
        'Quantity
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Quantity.DefaultCellStyle = DataGridViewCellStyle52
        Me.Quantity.FillWeight = 80.0!
        Me.Quantity.HeaderText = "Quantity [kg]"
        Me.Quantity.MinimumWidth = 6
        Me.Quantity.Name = "Quantity"
        Me.Quantity.ReadOnly = True
        Me.Quantity.Width = 80
        'DeliveryPlace
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.DeliveryPlace.DefaultCellStyle = DataGridViewCellStyle53
        Me.DeliveryPlace.FillWeight = 120.0!
        Me.DeliveryPlace.HeaderText = "Delivery/survey place"
        Me.DeliveryPlace.MinimumWidth = 120
        Me.DeliveryPlace.Name = "DeliveryPlace"
        Me.DeliveryPlace.ReadOnly = True
        Me.DeliveryPlace.Width = 120
        'Deliverer
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle54.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Deliverer.DefaultCellStyle = DataGridViewCellStyle54
        Me.Deliverer.FillWeight = 200.0!
        Me.Deliverer.HeaderText = "Deliverer/surveyer"
        Me.Deliverer.MinimumWidth = 6
        Me.Deliverer.Name = "Deliverer"
        Me.Deliverer.ReadOnly = True
        Me.Deliverer.Width = 200
        'Comments
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle55.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Comments.DefaultCellStyle = DataGridViewCellStyle55
        Me.Comments.FillWeight = 300.0!
        Me.Comments.HeaderText = "Comments"
        Me.Comments.MinimumWidth = 20
        Me.Comments.Name = "Comments"
        Me.Comments.ReadOnly = True
        Me.Comments.Width = 300
        'cbtNewDelivery
        Me.cbtNewDelivery.ImageOptions.ImageIndex = 6
        Me.cbtNewDelivery.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtNewDelivery.Location = New System.Drawing.Point(696, 13)
        Me.cbtNewDelivery.Margin = New System.Windows.Forms.Padding(3, 12, 3, 3)
        Me.cbtNewDelivery.Name = "cbtNewDelivery"
        Me.cbtNewDelivery.Size = New System.Drawing.Size(80, 29)
        Me.cbtNewDelivery.TabIndex = 81
        Me.cbtNewDelivery.TabStop = False
        Me.cbtNewDelivery.Tag = "E"
        Me.cbtNewDelivery.Text = "New"
        Me.cbtNewDelivery.ToolTip = "New fuel or oil delivery"
        'cbtEditDelivery
        Me.cbtEditDelivery.ImageOptions.ImageIndex = 3
        Me.cbtEditDelivery.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtEditDelivery.Location = New System.Drawing.Point(782, 13)
        Me.cbtEditDelivery.Margin = New System.Windows.Forms.Padding(3, 12, 3, 3)
        Me.cbtEditDelivery.Name = "cbtEditDelivery"
        Me.cbtEditDelivery.Size = New System.Drawing.Size(80, 29)
        Me.cbtEditDelivery.TabIndex = 80
        Me.cbtEditDelivery.TabStop = False
        Me.cbtEditDelivery.Tag = "E"
        Me.cbtEditDelivery.Text = "Edit"
        Me.cbtEditDelivery.ToolTip = "Edit fuel or oil delivery"
        'cbtDeleteDelivery
        Me.cbtDeleteDelivery.ImageOptions.ImageIndex = 4
        Me.cbtDeleteDelivery.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtDeleteDelivery.Location = New System.Drawing.Point(868, 13)
        Me.cbtDeleteDelivery.Margin = New System.Windows.Forms.Padding(3, 12, 3, 3)
        Me.cbtDeleteDelivery.Name = "cbtDeleteDelivery"
        Me.cbtDeleteDelivery.Size = New System.Drawing.Size(80, 29)
        Me.cbtDeleteDelivery.TabIndex = 81
        Me.cbtDeleteDelivery.TabStop = False
        Me.cbtDeleteDelivery.Tag = "E"
        Me.cbtDeleteDelivery.Text = "Delete"
        Me.cbtDeleteDelivery.ToolTip = "Delete fuel or oil delivery"
        'flpanConsumption
        Me.flpanConsumption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flpanConsumption.Controls.Add(Me.cbtExpandConsumption)
        Me.flpanConsumption.Controls.Add(Me.splitConsumptionsEngine)
        Me.flpanConsumption.Location = New System.Drawing.Point(7, 34)
        Me.flpanConsumption.Margin = New System.Windows.Forms.Padding(4)
        Me.flpanConsumption.Name = "flpanConsumption"
        Me.flpanConsumption.Padding = New System.Windows.Forms.Padding(1)
        Me.flpanConsumption.Size = New System.Drawing.Size(956, 281)
        Me.flpanConsumption.TabIndex = 5
        'cbtExpandConsumption
        Me.cbtExpandConsumption.AutoSize = True
        Me.cbtExpandConsumption.ImageOptions.ImageIndex = 1
        Me.cbtExpandConsumption.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtExpandConsumption.Location = New System.Drawing.Point(2, 2)
        Me.cbtExpandConsumption.Margin = New System.Windows.Forms.Padding(1)
        Me.cbtExpandConsumption.Name = "cbtExpandConsumption"
        Me.cbtExpandConsumption.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cbtExpandConsumption.Size = New System.Drawing.Size(22, 27)
        Me.cbtExpandConsumption.TabIndex = 4
        Me.cbtExpandConsumption.TabStop = False
        'splitConsumptionsEngine
        Me.splitConsumptionsEngine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splitConsumptionsEngine.Location = New System.Drawing.Point(29, 5)
        Me.splitConsumptionsEngine.Margin = New System.Windows.Forms.Padding(4)
        Me.splitConsumptionsEngine.Name = "splitConsumptionsEngine"
        'splitConsumptionsEngine.Panel1
        Me.splitConsumptionsEngine.Panel1.Controls.Add(Me.gboxFuelConsumption)
        Me.splitConsumptionsEngine.Panel1.MinSize = 438
        Me.splitConsumptionsEngine.Panel1.Text = "Panel1"
        'splitConsumptionsEngine.Panel2
        Me.splitConsumptionsEngine.Panel2.Controls.Add(Me.gboxOilConsumption)
        Me.splitConsumptionsEngine.Panel2.MinSize = 245
        Me.splitConsumptionsEngine.Panel2.Text = "Panel2"
        Me.splitConsumptionsEngine.Size = New System.Drawing.Size(920, 271)
        Me.splitConsumptionsEngine.SplitterPosition = 585
        Me.splitConsumptionsEngine.TabIndex = 3
        Me.splitConsumptionsEngine.Text = "SplitContainerControl1"
        'gboxFuelConsumption
        Me.gboxFuelConsumption.Controls.Add(Me.dbgItemFuelConsumption)
        Me.gboxFuelConsumption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxFuelConsumption.Location = New System.Drawing.Point(0, 0)
        Me.gboxFuelConsumption.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxFuelConsumption.MinimumSize = New System.Drawing.Size(584, 59)
        Me.gboxFuelConsumption.Name = "gboxFuelConsumption"
        Me.gboxFuelConsumption.Padding = New System.Windows.Forms.Padding(4)
        Me.gboxFuelConsumption.Size = New System.Drawing.Size(585, 271)
        Me.gboxFuelConsumption.TabIndex = 3
        Me.gboxFuelConsumption.TabStop = False
        Me.gboxFuelConsumption.Text = "Fuel consumption in [kg]"
        'dbgItemFuelConsumption
        Me.dbgItemFuelConsumption.AllowUserToAddRows = False
        Me.dbgItemFuelConsumption.AllowUserToDeleteRows = False
        Me.dbgItemFuelConsumption.AllowUserToResizeColumns = False
        Me.dbgItemFuelConsumption.AllowUserToResizeRows = False
        Me.dbgItemFuelConsumption.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgItemFuelConsumption.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgItemFuelConsumption.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle56.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle56.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle56.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle56.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgItemFuelConsumption.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle56
        Me.dbgItemFuelConsumption.ColumnHeadersHeight = 21
        Me.dbgItemFuelConsumption.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgItemFuelConsumption.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataName, Me.TotalFuel, Me.ME1, Me.ME2, Me.ME3, Me.ME4, Me.AE1, Me.AE2, Me.AE3, Me.AE4, Me.Boiler, Me.Incinerator, Me.Other, Me.ShaftGenerator, Me.FuelConsumptionComments})
        Me.dbgItemFuelConsumption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgItemFuelConsumption.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dbgItemFuelConsumption.Location = New System.Drawing.Point(4, 20)
        Me.dbgItemFuelConsumption.Margin = New System.Windows.Forms.Padding(1)
        Me.dbgItemFuelConsumption.MultiSelect = False
        Me.dbgItemFuelConsumption.Name = "dbgItemFuelConsumption"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle57.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle57.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle57.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle57.NullValue = Nothing
        DataGridViewCellStyle57.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle57.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle57.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgItemFuelConsumption.RowHeadersDefaultCellStyle = DataGridViewCellStyle57
        Me.dbgItemFuelConsumption.RowHeadersVisible = False
        Me.dbgItemFuelConsumption.RowHeadersWidth = 51
        Me.dbgItemFuelConsumption.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dbgItemFuelConsumption.RowTemplate.DefaultCellStyle.NullValue = Nothing
        Me.dbgItemFuelConsumption.RowTemplate.Height = 18
        Me.dbgItemFuelConsumption.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgItemFuelConsumption.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dbgItemFuelConsumption.Size = New System.Drawing.Size(577, 247)
        Me.dbgItemFuelConsumption.TabIndex = 2
        Me.ttInfo.SetToolTip(Me.dbgItemFuelConsumption, "Fuel consumption table - enter data")
        'DataName
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle58.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle58.NullValue = Nothing
        DataGridViewCellStyle58.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle58.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.DataName.DefaultCellStyle = DataGridViewCellStyle58
        Me.DataName.FillWeight = 140.0!
        Me.DataName.Frozen = True
        Me.DataName.HeaderText = ""
        Me.DataName.MinimumWidth = 6
        Me.DataName.Name = "DataName"
        Me.DataName.ReadOnly = True
        Me.DataName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataName.Width = 140
        'TotalFuel
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TotalFuel.DefaultCellStyle = DataGridViewCellStyle59
        Me.TotalFuel.FillWeight = 70.0!
        Me.TotalFuel.Frozen = True
        Me.TotalFuel.HeaderText = "Total"
        Me.TotalFuel.MinimumWidth = 6
        Me.TotalFuel.Name = "TotalFuel"
        Me.TotalFuel.ReadOnly = True
        Me.TotalFuel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TotalFuel.Width = 70
        'ME1
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle60.NullValue = Nothing
        Me.ME1.DefaultCellStyle = DataGridViewCellStyle60
        Me.ME1.FillWeight = 50.0!
        Me.ME1.HeaderText = "ME 1"
        Me.ME1.MaxInputLength = 10
        Me.ME1.MinimumWidth = 6
        Me.ME1.Name = "ME1"
        Me.ME1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ME1.Width = 50
        'ME2
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ME2.DefaultCellStyle = DataGridViewCellStyle61
        Me.ME2.FillWeight = 50.0!
        Me.ME2.HeaderText = "ME 2"
        Me.ME2.MaxInputLength = 10
        Me.ME2.MinimumWidth = 6
        Me.ME2.Name = "ME2"
        Me.ME2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ME2.Width = 50
        'ME3
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ME3.DefaultCellStyle = DataGridViewCellStyle62
        Me.ME3.FillWeight = 50.0!
        Me.ME3.HeaderText = "ME 3"
        Me.ME3.MaxInputLength = 10
        Me.ME3.MinimumWidth = 6
        Me.ME3.Name = "ME3"
        Me.ME3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ME3.Width = 50
        'ME4
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ME4.DefaultCellStyle = DataGridViewCellStyle63
        Me.ME4.FillWeight = 50.0!
        Me.ME4.HeaderText = "ME 4"
        Me.ME4.MaxInputLength = 10
        Me.ME4.MinimumWidth = 6
        Me.ME4.Name = "ME4"
        Me.ME4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ME4.Width = 50
        'AE1
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AE1.DefaultCellStyle = DataGridViewCellStyle64
        Me.AE1.FillWeight = 50.0!
        Me.AE1.HeaderText = "AE 1"
        Me.AE1.MaxInputLength = 10
        Me.AE1.MinimumWidth = 6
        Me.AE1.Name = "AE1"
        Me.AE1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AE1.Width = 50
        'AE2
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AE2.DefaultCellStyle = DataGridViewCellStyle65
        Me.AE2.FillWeight = 50.0!
        Me.AE2.HeaderText = "AE 2"
        Me.AE2.MaxInputLength = 10
        Me.AE2.MinimumWidth = 6
        Me.AE2.Name = "AE2"
        Me.AE2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AE2.Width = 50
        'AE3
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AE3.DefaultCellStyle = DataGridViewCellStyle66
        Me.AE3.FillWeight = 50.0!
        Me.AE3.HeaderText = "AE 3"
        Me.AE3.MaxInputLength = 10
        Me.AE3.MinimumWidth = 6
        Me.AE3.Name = "AE3"
        Me.AE3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AE3.Width = 50
        'AE4
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AE4.DefaultCellStyle = DataGridViewCellStyle67
        Me.AE4.FillWeight = 50.0!
        Me.AE4.HeaderText = "AE 4"
        Me.AE4.MaxInputLength = 10
        Me.AE4.MinimumWidth = 6
        Me.AE4.Name = "AE4"
        Me.AE4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AE4.Width = 50
        'Boiler
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Boiler.DefaultCellStyle = DataGridViewCellStyle68
        Me.Boiler.FillWeight = 50.0!
        Me.Boiler.HeaderText = "Boiler"
        Me.Boiler.MaxInputLength = 10
        Me.Boiler.MinimumWidth = 6
        Me.Boiler.Name = "Boiler"
        Me.Boiler.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Boiler.Width = 50
        'Incinerator
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Incinerator.DefaultCellStyle = DataGridViewCellStyle69
        Me.Incinerator.FillWeight = 60.0!
        Me.Incinerator.HeaderText = "Incinerator"
        Me.Incinerator.MaxInputLength = 10
        Me.Incinerator.MinimumWidth = 6
        Me.Incinerator.Name = "Incinerator"
        Me.Incinerator.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Incinerator.Width = 60
        'Other
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Other.DefaultCellStyle = DataGridViewCellStyle70
        Me.Other.FillWeight = 50.0!
        Me.Other.HeaderText = "Other"
        Me.Other.MaxInputLength = 10
        Me.Other.MinimumWidth = 6
        Me.Other.Name = "Other"
        Me.Other.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Other.Width = 50
        'ShaftGenerator
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ShaftGenerator.DefaultCellStyle = DataGridViewCellStyle71
        Me.ShaftGenerator.FillWeight = 70.0!
        Me.ShaftGenerator.HeaderText = "Shaft gen."
        Me.ShaftGenerator.MaxInputLength = 10
        Me.ShaftGenerator.MinimumWidth = 6
        Me.ShaftGenerator.Name = "ShaftGenerator"
        Me.ShaftGenerator.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ShaftGenerator.Width = 70
        'FuelConsumptionComments
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FuelConsumptionComments.DefaultCellStyle = DataGridViewCellStyle72
        Me.FuelConsumptionComments.FillWeight = 120.0!
        Me.FuelConsumptionComments.HeaderText = "Comments"
        Me.FuelConsumptionComments.MaxInputLength = 8000
        Me.FuelConsumptionComments.MinimumWidth = 120
        Me.FuelConsumptionComments.Name = "FuelConsumptionComments"
        Me.FuelConsumptionComments.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FuelConsumptionComments.ToolTipText = "Input comments"
        Me.FuelConsumptionComments.Width = 120
        'gboxOilConsumption
        Me.gboxOilConsumption.Controls.Add(Me.dbgItemOilConsumption)
        Me.gboxOilConsumption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxOilConsumption.Location = New System.Drawing.Point(0, 0)
        Me.gboxOilConsumption.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxOilConsumption.MinimumSize = New System.Drawing.Size(320, 59)
        Me.gboxOilConsumption.Name = "gboxOilConsumption"
        Me.gboxOilConsumption.Padding = New System.Windows.Forms.Padding(4)
        Me.gboxOilConsumption.Size = New System.Drawing.Size(323, 271)
        Me.gboxOilConsumption.TabIndex = 4
        Me.gboxOilConsumption.TabStop = False
        Me.gboxOilConsumption.Text = "Oil consumption in [kg]"
        'dbgItemOilConsumption
        Me.dbgItemOilConsumption.AllowUserToAddRows = False
        Me.dbgItemOilConsumption.AllowUserToDeleteRows = False
        Me.dbgItemOilConsumption.AllowUserToResizeColumns = False
        Me.dbgItemOilConsumption.AllowUserToResizeRows = False
        Me.dbgItemOilConsumption.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgItemOilConsumption.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgItemOilConsumption.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle73.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle73.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle73.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle73.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle73.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle73.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgItemOilConsumption.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle73
        Me.dbgItemOilConsumption.ColumnHeadersHeight = 21
        Me.dbgItemOilConsumption.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgItemOilConsumption.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OilName, Me.TotalOil, Me.OilDescription, Me.OilConsumptionComments})
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle74.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle74.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle74.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle74.NullValue = """"""
        DataGridViewCellStyle74.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle74.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle74.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgItemOilConsumption.DefaultCellStyle = DataGridViewCellStyle74
        Me.dbgItemOilConsumption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgItemOilConsumption.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dbgItemOilConsumption.Location = New System.Drawing.Point(4, 20)
        Me.dbgItemOilConsumption.Margin = New System.Windows.Forms.Padding(1)
        Me.dbgItemOilConsumption.MultiSelect = False
        Me.dbgItemOilConsumption.Name = "dbgItemOilConsumption"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle75.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle75.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle75.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle75.Format = "N3"
        DataGridViewCellStyle75.NullValue = Nothing
        DataGridViewCellStyle75.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle75.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle75.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgItemOilConsumption.RowHeadersDefaultCellStyle = DataGridViewCellStyle75
        Me.dbgItemOilConsumption.RowHeadersVisible = False
        Me.dbgItemOilConsumption.RowHeadersWidth = 51
        Me.dbgItemOilConsumption.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dbgItemOilConsumption.RowTemplate.Height = 18
        Me.dbgItemOilConsumption.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgItemOilConsumption.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dbgItemOilConsumption.Size = New System.Drawing.Size(315, 247)
        Me.dbgItemOilConsumption.TabIndex = 4
        Me.ttInfo.SetToolTip(Me.dbgItemOilConsumption, "Oil consumption table - enter data")
        'OilName
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle76.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle76.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle76.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.OilName.DefaultCellStyle = DataGridViewCellStyle76
        Me.OilName.Frozen = True
        Me.OilName.HeaderText = "Oil"
        Me.OilName.MinimumWidth = 6
        Me.OilName.Name = "OilName"
        Me.OilName.ReadOnly = True
        Me.OilName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OilName.Width = 125
        'TotalOil
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.TotalOil.DefaultCellStyle = DataGridViewCellStyle77
        Me.TotalOil.FillWeight = 70.0!
        Me.TotalOil.HeaderText = "Consumed"
        Me.TotalOil.MinimumWidth = 6
        Me.TotalOil.Name = "TotalOil"
        Me.TotalOil.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TotalOil.Width = 70
        'OilDescription
        Me.OilDescription.FillWeight = 120.0!
        Me.OilDescription.HeaderText = "Description"
        Me.OilDescription.MinimumWidth = 6
        Me.OilDescription.Name = "OilDescription"
        Me.OilDescription.ReadOnly = True
        Me.OilDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OilDescription.Width = 120
        'OilConsumptionComments
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle78.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OilConsumptionComments.DefaultCellStyle = DataGridViewCellStyle78
        Me.OilConsumptionComments.FillWeight = 200.0!
        Me.OilConsumptionComments.HeaderText = "Comments"
        Me.OilConsumptionComments.MaxInputLength = 8000
        Me.OilConsumptionComments.MinimumWidth = 6
        Me.OilConsumptionComments.Name = "OilConsumptionComments"
        Me.OilConsumptionComments.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OilConsumptionComments.Width = 200
        'tlpanCE
        Me.tlpanCE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpanCE.AutoSize = True
        Me.tlpanCE.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlpanCE.BackColor = System.Drawing.Color.Silver
        Me.tlpanCE.ColumnCount = 5
        Me.tlpanCE.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.tlpanCE.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.tlpanCE.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanCE.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpanCE.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tlpanCE.Controls.Add(Me.tlpanpicDRItemCEEnablePicture, 2, 0)
        Me.tlpanCE.Controls.Add(Me.tlpanpicDRItemCEStatusPicture, 1, 0)
        Me.tlpanCE.Controls.Add(Me.tlpanChkCECompleted, 3, 0)
        Me.tlpanCE.Controls.Add(Me.lblCE, 0, 0)
        Me.tlpanCE.Location = New System.Drawing.Point(0, 0)
        Me.tlpanCE.Margin = New System.Windows.Forms.Padding(4)
        Me.tlpanCE.Name = "tlpanCE"
        Me.tlpanCE.RowCount = 1
        Me.tlpanCE.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpanCE.Size = New System.Drawing.Size(969, 27)
        Me.tlpanCE.TabIndex = 6
        Me.tlpanCE.TabStop = True
        'tlpanpicDRItemCEEnablePicture
        Me.tlpanpicDRItemCEEnablePicture.Dock = System.Windows.Forms.DockStyle.Left
        Me.tlpanpicDRItemCEEnablePicture.Location = New System.Drawing.Point(213, 0)
        Me.tlpanpicDRItemCEEnablePicture.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanpicDRItemCEEnablePicture.Name = "tlpanpicDRItemCEEnablePicture"
        Me.tlpanpicDRItemCEEnablePicture.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.tlpanpicDRItemCEEnablePicture.Properties.Appearance.Options.UseBackColor = True
        Me.tlpanpicDRItemCEEnablePicture.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tlpanpicDRItemCEEnablePicture.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.tlpanpicDRItemCEEnablePicture.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.tlpanpicDRItemCEEnablePicture.Size = New System.Drawing.Size(29, 27)
        Me.tlpanpicDRItemCEEnablePicture.TabIndex = 43
        'tlpanpicDRItemCEStatusPicture
        Me.tlpanpicDRItemCEStatusPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanpicDRItemCEStatusPicture.EditValue = My.Resources.Resources.WaitAnim_16_new
        Me.tlpanpicDRItemCEStatusPicture.Location = New System.Drawing.Point(180, 0)
        Me.tlpanpicDRItemCEStatusPicture.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanpicDRItemCEStatusPicture.Name = "tlpanpicDRItemCEStatusPicture"
        Me.tlpanpicDRItemCEStatusPicture.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.tlpanpicDRItemCEStatusPicture.Properties.Appearance.Options.UseBackColor = True
        Me.tlpanpicDRItemCEStatusPicture.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tlpanpicDRItemCEStatusPicture.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.tlpanpicDRItemCEStatusPicture.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.tlpanpicDRItemCEStatusPicture.Size = New System.Drawing.Size(33, 27)
        Me.tlpanpicDRItemCEStatusPicture.TabIndex = 43
        'tlpanChkCECompleted
        Me.tlpanChkCECompleted.AutoSize = True
        Me.tlpanChkCECompleted.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpanChkCECompleted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanChkCECompleted.ForeColor = System.Drawing.Color.White
        Me.tlpanChkCECompleted.Location = New System.Drawing.Point(787, 0)
        Me.tlpanChkCECompleted.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanChkCECompleted.Name = "tlpanChkCECompleted"
        Me.tlpanChkCECompleted.Size = New System.Drawing.Size(126, 27)
        Me.tlpanChkCECompleted.TabIndex = 0
        Me.tlpanChkCECompleted.Text = "Entry completed"
        Me.tlpanChkCECompleted.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpanChkCECompleted.UseVisualStyleBackColor = True
        'lblCE
        Me.lblCE.BackColor = System.Drawing.Color.Silver
        Me.lblCE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCE.ForeColor = System.Drawing.Color.White
        Me.lblCE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCE.Location = New System.Drawing.Point(4, 0)
        Me.lblCE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCE.Name = "lblCE"
        Me.lblCE.Size = New System.Drawing.Size(172, 27)
        Me.lblCE.TabIndex = 1
        Me.lblCE.Text = "     C/Engineer"
        Me.lblCE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'panItemBodyCO
        Me.panItemBodyCO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panItemBodyCO.BackColor = System.Drawing.SystemColors.Window
        Me.panItemBodyCO.Controls.Add(Me.cbtDWTCarriedCheck)
        Me.panItemBodyCO.Controls.Add(Me.cbtFuelOnArrival)
        Me.panItemBodyCO.Controls.Add(Me.cbtFuelOnDeparture)
        Me.panItemBodyCO.Controls.Add(Me.cbtDWTCarriedInfo)
        Me.panItemBodyCO.Controls.Add(Me.cbtCargoOnBoardInfo)
        Me.panItemBodyCO.Controls.Add(Me.txtCOWaterDensity)
        Me.panItemBodyCO.Controls.Add(Me.Label3)
        Me.panItemBodyCO.Controls.Add(Me.lblCOWaterDensity)
        Me.panItemBodyCO.Controls.Add(Me.txtCODWTCarried)
        Me.panItemBodyCO.Controls.Add(Me.lblCODWTCarried)
        Me.panItemBodyCO.Controls.Add(Me.Label2)
        Me.panItemBodyCO.Controls.Add(Me.txtCOTotalCargoOnBoard)
        Me.panItemBodyCO.Controls.Add(Me.txtCOFreeDWT)
        Me.panItemBodyCO.Controls.Add(Me.Label8)
        Me.panItemBodyCO.Controls.Add(Me.lblCOTotalCargoOnBoard)
        Me.panItemBodyCO.Controls.Add(Me.flpanStoppages)
        Me.panItemBodyCO.Controls.Add(Me.gboxStoppages)
        Me.panItemBodyCO.Controls.Add(Me.txtCODraftAFT)
        Me.panItemBodyCO.Controls.Add(Me.txtCODraftFWD)
        Me.panItemBodyCO.Controls.Add(Me.Label36)
        Me.panItemBodyCO.Controls.Add(Me.Label37)
        Me.panItemBodyCO.Controls.Add(Me.lblCODraftAFT)
        Me.panItemBodyCO.Controls.Add(Me.lblCODraftFWD)
        Me.panItemBodyCO.Controls.Add(Me.txtCOFreeVolume)
        Me.panItemBodyCO.Controls.Add(Me.Label29)
        Me.panItemBodyCO.Controls.Add(Me.Label31)
        Me.panItemBodyCO.Controls.Add(Me.lblCOFreeDWT)
        Me.panItemBodyCO.Controls.Add(Me.lblCOFreeVolume)
        Me.panItemBodyCO.Controls.Add(Me.txtCOFWOnBoard)
        Me.panItemBodyCO.Controls.Add(Me.Label16)
        Me.panItemBodyCO.Controls.Add(Me.flpanLoad)
        Me.panItemBodyCO.Controls.Add(Me.flpanDischarge)
        Me.panItemBodyCO.Controls.Add(Me.txtCOItemComments)
        Me.panItemBodyCO.Controls.Add(Me.Label33)
        Me.panItemBodyCO.Controls.Add(Me.txtCOGarbage)
        Me.panItemBodyCO.Controls.Add(Me.Label26)
        Me.panItemBodyCO.Controls.Add(Me.lblCOGarbage)
        Me.panItemBodyCO.Controls.Add(Me.txtCOFW)
        Me.panItemBodyCO.Controls.Add(Me.Label27)
        Me.panItemBodyCO.Controls.Add(Me.lblCOLoadCmpCaption)
        Me.panItemBodyCO.Controls.Add(Me.txtCOLoadCompHour)
        Me.panItemBodyCO.Controls.Add(Me.lblCOLoadCompHour)
        Me.panItemBodyCO.Controls.Add(Me.Label25)
        Me.panItemBodyCO.Controls.Add(Me.dtpCOLoadComp)
        Me.panItemBodyCO.Controls.Add(Me.lblCOLoadComCaption)
        Me.panItemBodyCO.Controls.Add(Me.txtCOLoadComeHour)
        Me.panItemBodyCO.Controls.Add(Me.lblCOLoadComeHour)
        Me.panItemBodyCO.Controls.Add(Me.Label22)
        Me.panItemBodyCO.Controls.Add(Me.dtpCOLoadCome)
        Me.panItemBodyCO.Controls.Add(Me.lblCODisCmpCaption)
        Me.panItemBodyCO.Controls.Add(Me.txtCODisCompHour)
        Me.panItemBodyCO.Controls.Add(Me.lblCODisCompHour)
        Me.panItemBodyCO.Controls.Add(Me.Label19)
        Me.panItemBodyCO.Controls.Add(Me.dtpCODisComp)
        Me.panItemBodyCO.Controls.Add(Me.lblCODisComCaption)
        Me.panItemBodyCO.Controls.Add(Me.txtCODisComeHour)
        Me.panItemBodyCO.Controls.Add(Me.lblCODisComeHour)
        Me.panItemBodyCO.Controls.Add(Me.Label4)
        Me.panItemBodyCO.Controls.Add(Me.dtpCODisCome)
        Me.panItemBodyCO.Controls.Add(Me.tlpanCO)
        Me.panItemBodyCO.Controls.Add(Me.lblCOFW)
        Me.panItemBodyCO.Controls.Add(Me.lblCODisCome)
        Me.panItemBodyCO.Controls.Add(Me.lblCODisComp)
        Me.panItemBodyCO.Controls.Add(Me.lblCOLoadCome)
        Me.panItemBodyCO.Controls.Add(Me.lblCOLoadComp)
        Me.panItemBodyCO.Controls.Add(Me.lblCOFWOnBoard)
        Me.panItemBodyCO.Location = New System.Drawing.Point(64, 876)
        Me.panItemBodyCO.Margin = New System.Windows.Forms.Padding(4)
        Me.panItemBodyCO.Name = "panItemBodyCO"
        Me.panItemBodyCO.Size = New System.Drawing.Size(969, 443)
        Me.panItemBodyCO.TabIndex = 5
        'cbtDWTCarriedCheck
        Me.cbtDWTCarriedCheck.ImageOptions.ImageIndex = 11
        Me.cbtDWTCarriedCheck.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtDWTCarriedCheck.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtDWTCarriedCheck.Location = New System.Drawing.Point(292, 372)
        Me.cbtDWTCarriedCheck.Name = "cbtDWTCarriedCheck"
        Me.cbtDWTCarriedCheck.Size = New System.Drawing.Size(32, 27)
        Me.cbtDWTCarriedCheck.TabIndex = 115
        Me.cbtDWTCarriedCheck.TabStop = False
        Me.cbtDWTCarriedCheck.ToolTip = "Deadweigt carried check"
        'cbtFuelOnArrival
        Me.cbtFuelOnArrival.ImageOptions.ImageIndex = 8
        Me.cbtFuelOnArrival.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtFuelOnArrival.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtFuelOnArrival.Location = New System.Drawing.Point(779, 338)
        Me.cbtFuelOnArrival.Name = "cbtFuelOnArrival"
        Me.cbtFuelOnArrival.Size = New System.Drawing.Size(32, 27)
        Me.cbtFuelOnArrival.TabIndex = 114
        Me.cbtFuelOnArrival.TabStop = False
        Me.cbtFuelOnArrival.ToolTip = "Fuels, olis on board on arrival date/time"
        'cbtFuelOnDeparture
        Me.cbtFuelOnDeparture.ImageOptions.ImageIndex = 8
        Me.cbtFuelOnDeparture.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtFuelOnDeparture.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtFuelOnDeparture.Location = New System.Drawing.Point(292, 338)
        Me.cbtFuelOnDeparture.Name = "cbtFuelOnDeparture"
        Me.cbtFuelOnDeparture.Size = New System.Drawing.Size(32, 27)
        Me.cbtFuelOnDeparture.TabIndex = 113
        Me.cbtFuelOnDeparture.TabStop = False
        Me.cbtFuelOnDeparture.ToolTip = "Fuels, olis on board on departure date/time"
        'cbtDWTCarriedInfo
        Me.cbtDWTCarriedInfo.ImageOptions.ImageIndex = 10
        Me.cbtDWTCarriedInfo.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtDWTCarriedInfo.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtDWTCarriedInfo.Location = New System.Drawing.Point(253, 372)
        Me.cbtDWTCarriedInfo.Name = "cbtDWTCarriedInfo"
        Me.cbtDWTCarriedInfo.Size = New System.Drawing.Size(32, 27)
        Me.cbtDWTCarriedInfo.TabIndex = 112
        Me.cbtDWTCarriedInfo.TabStop = False
        Me.cbtDWTCarriedInfo.ToolTip = "Deadweigt carried according to:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "EU 2016/1928 Art.1 (12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Information button"
        'cbtCargoOnBoardInfo
        Me.cbtCargoOnBoardInfo.ImageOptions.ImageIndex = 10
        Me.cbtCargoOnBoardInfo.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtCargoOnBoardInfo.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtCargoOnBoardInfo.Location = New System.Drawing.Point(253, 338)
        Me.cbtCargoOnBoardInfo.Name = "cbtCargoOnBoardInfo"
        Me.cbtCargoOnBoardInfo.Size = New System.Drawing.Size(32, 27)
        Me.cbtCargoOnBoardInfo.TabIndex = 111
        Me.cbtCargoOnBoardInfo.TabStop = False
        Me.cbtCargoOnBoardInfo.ToolTip = "Cargo on board according to:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "EN 15258 Annex B.4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Information button"
        'txtCOWaterDensity
        Me.provInformation.SetIconAlignment(Me.txtCOWaterDensity, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.provErrEntry.SetIconAlignment(Me.txtCOWaterDensity, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.provMessage.SetIconAlignment(Me.txtCOWaterDensity, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.txtCOWaterDensity.Location = New System.Drawing.Point(893, 374)
        Me.txtCOWaterDensity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCOWaterDensity.MaxLength = 5
        Me.txtCOWaterDensity.Name = "txtCOWaterDensity"
        Me.txtCOWaterDensity.Size = New System.Drawing.Size(61, 22)
        Me.txtCOWaterDensity.TabIndex = 106
        Me.txtCOWaterDensity.Tag = "E"
        Me.txtCOWaterDensity.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTipController1.SetToolTip(Me.txtCOWaterDensity, "Water density on departure for stability calculation")
        'Label3
        Me.Label3.Location = New System.Drawing.Point(737, 373)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(149, 22)
        Me.Label3.TabIndex = 105
        Me.Label3.Text = "Water density [t/m3]:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblCOWaterDensity
        Me.lblCOWaterDensity.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCOWaterDensity.Location = New System.Drawing.Point(896, 373)
        Me.lblCOWaterDensity.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCOWaterDensity.Name = "lblCOWaterDensity"
        Me.lblCOWaterDensity.Size = New System.Drawing.Size(63, 22)
        Me.lblCOWaterDensity.TabIndex = 107
        Me.lblCOWaterDensity.Tag = "V"
        Me.lblCOWaterDensity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'txtCODWTCarried
        Me.txtCODWTCarried.Location = New System.Drawing.Point(140, 373)
        Me.txtCODWTCarried.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCODWTCarried.MaxLength = 9
        Me.txtCODWTCarried.Name = "txtCODWTCarried"
        Me.txtCODWTCarried.Size = New System.Drawing.Size(92, 22)
        SuperToolTip2.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipTitleItem3.Appearance.Image = My.Resources.Resources.Info_16
        ToolTipTitleItem3.Appearance.Options.UseImage = True
        ToolTipTitleItem3.ImageOptions.Image = My.Resources.Resources.Info_16
        ToolTipTitleItem3.Text = "DWT carried [t]"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Deadweigt carried according to: EU 2016/1928 Art. 1 (12)"
        ToolTipTitleItem4.LeftIndent = 6
        ToolTipTitleItem4.Text = "For more information select information button"
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipTitleItem4)
        Me.ToolTipController1.SetSuperTip(Me.txtCODWTCarried, SuperToolTip2)
        Me.txtCODWTCarried.TabIndex = 24
        Me.txtCODWTCarried.Tag = "E"
        Me.txtCODWTCarried.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lblCODWTCarried
        Me.lblCODWTCarried.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCODWTCarried.Location = New System.Drawing.Point(141, 373)
        Me.lblCODWTCarried.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCODWTCarried.Name = "lblCODWTCarried"
        Me.lblCODWTCarried.Size = New System.Drawing.Size(93, 22)
        Me.lblCODWTCarried.TabIndex = 103
        Me.lblCODWTCarried.Tag = "V"
        Me.lblCODWTCarried.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label2
        Me.Label2.Location = New System.Drawing.Point(3, 373)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 22)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "DWT carried [t]:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCOTotalCargoOnBoard
        Me.txtCOTotalCargoOnBoard.Location = New System.Drawing.Point(140, 340)
        Me.txtCOTotalCargoOnBoard.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCOTotalCargoOnBoard.MaxLength = 9
        Me.txtCOTotalCargoOnBoard.Name = "txtCOTotalCargoOnBoard"
        Me.txtCOTotalCargoOnBoard.Size = New System.Drawing.Size(92, 22)
        Me.txtCOTotalCargoOnBoard.TabIndex = 14
        Me.txtCOTotalCargoOnBoard.Tag = "E"
        Me.txtCOTotalCargoOnBoard.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtCOFreeDWT
        Me.txtCOFreeDWT.Location = New System.Drawing.Point(424, 340)
        Me.txtCOFreeDWT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCOFreeDWT.MaxLength = 9
        Me.txtCOFreeDWT.Name = "txtCOFreeDWT"
        Me.txtCOFreeDWT.Size = New System.Drawing.Size(92, 22)
    End Sub

End Class
