Partial Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComponentsManager))
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition2 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition3 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition4 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Me.tabOrders.TabIndex = 0
        Me.tabOrders.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabItemSP, Me.tabitemRO, Me.tabitemWO})
        Me.tabOrders.UseDisabledStatePainter = False
        '
        'IMLTABS
        '
        Me.IMLTABS.ImageStream = CType(resources.GetObject("IMLTABS.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.IMLTABS.InsertImage(My.Resources.Resources.RO_Number_0_16, "RO_Number_0_16", GetType(My.Resources.Resources), 0)
        Me.IMLTABS.Images.SetKeyName(0, "RO_Number_0_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.RO_Number_1_16, "RO_Number_1_16", GetType(My.Resources.Resources), 1)
        Me.IMLTABS.Images.SetKeyName(1, "RO_Number_1_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.RO_Number_2_16, "RO_Number_2_16", GetType(My.Resources.Resources), 2)
        Me.IMLTABS.Images.SetKeyName(2, "RO_Number_2_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.RO_Number_3_16, "RO_Number_3_16", GetType(My.Resources.Resources), 3)
        Me.IMLTABS.Images.SetKeyName(3, "RO_Number_3_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.RO_Number_4_16, "RO_Number_4_16", GetType(My.Resources.Resources), 4)
        Me.IMLTABS.Images.SetKeyName(4, "RO_Number_4_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.RO_Number_5_16, "RO_Number_5_16", GetType(My.Resources.Resources), 5)
        Me.IMLTABS.Images.SetKeyName(5, "RO_Number_5_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.RO_Number_6_16, "RO_Number_6_16", GetType(My.Resources.Resources), 6)
        Me.IMLTABS.Images.SetKeyName(6, "RO_Number_6_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.RO_Number_7_16, "RO_Number_7_16", GetType(My.Resources.Resources), 7)
        Me.IMLTABS.Images.SetKeyName(7, "RO_Number_7_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.RO_Number_8_16, "RO_Number_8_16", GetType(My.Resources.Resources), 8)
        Me.IMLTABS.Images.SetKeyName(8, "RO_Number_8_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.RO_Number_9_16, "RO_Number_9_16", GetType(My.Resources.Resources), 9)
        Me.IMLTABS.Images.SetKeyName(9, "RO_Number_9_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.RO_Number_1__16, "RO_Number_1__16", GetType(My.Resources.Resources), 10)
        Me.IMLTABS.Images.SetKeyName(10, "RO_Number_1__16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.WO_Number_0_16, "WO_Number_0_16", GetType(My.Resources.Resources), 11)
        Me.IMLTABS.Images.SetKeyName(11, "WO_Number_0_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.WO_Number_1_16, "WO_Number_1_16", GetType(My.Resources.Resources), 12)
        Me.IMLTABS.Images.SetKeyName(12, "WO_Number_1_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.WO_Number_2_16, "WO_Number_2_16", GetType(My.Resources.Resources), 13)
        Me.IMLTABS.Images.SetKeyName(13, "WO_Number_2_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.WO_Number_3_16, "WO_Number_3_16", GetType(My.Resources.Resources), 14)
        Me.IMLTABS.Images.SetKeyName(14, "WO_Number_3_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.WO_Number_4_16, "WO_Number_4_16", GetType(My.Resources.Resources), 15)
        Me.IMLTABS.Images.SetKeyName(15, "WO_Number_4_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.WO_Number_5_16, "WO_Number_5_16", GetType(My.Resources.Resources), 16)
        Me.IMLTABS.Images.SetKeyName(16, "WO_Number_5_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.WO_Number_6_16, "WO_Number_6_16", GetType(My.Resources.Resources), 17)
        Me.IMLTABS.Images.SetKeyName(17, "WO_Number_6_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.WO_Number_7_16, "WO_Number_7_16", GetType(My.Resources.Resources), 18)
        Me.IMLTABS.Images.SetKeyName(18, "WO_Number_7_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.WO_Number_8_16, "WO_Number_8_16", GetType(My.Resources.Resources), 19)
        Me.IMLTABS.Images.SetKeyName(19, "WO_Number_8_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.WO_Number_9_16, "WO_Number_9_16", GetType(My.Resources.Resources), 20)
        Me.IMLTABS.Images.SetKeyName(20, "WO_Number_9_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.WO_Number_1__16, "WO_Number_1__16", GetType(My.Resources.Resources), 21)
        Me.IMLTABS.Images.SetKeyName(21, "WO_Number_1__16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.PART_Number_0_16, "PART_Number_0_16", GetType(My.Resources.Resources), 22)
        Me.IMLTABS.Images.SetKeyName(22, "PART_Number_0_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.PART_Number_X_16, "PART_Number_X_16", GetType(My.Resources.Resources), 23)
        Me.IMLTABS.Images.SetKeyName(23, "PART_Number_X_16")
        Me.IMLTABS.InsertImage(My.Resources.Resources.Drawing_16, "Drawing_16", GetType(My.Resources.Resources), 24)
        Me.IMLTABS.Images.SetKeyName(24, "Drawing_16")
        '
        'tabItemSP
        '
        Me.tabItemSP.Controls.Add(Me.gridParts)
        Me.tabItemSP.Margin = New System.Windows.Forms.Padding(4)
        Me.tabItemSP.Name = "tabItemSP"
        Me.tabItemSP.Size = New System.Drawing.Size(591, 434)
        Me.tabItemSP.Tooltip = "Spare parts list"
        Me.tabItemSP.TooltipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'gridParts
        '
        Me.gridParts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gridParts.ContextMenuStrip = Me.popmnuComponents
        Me.gridParts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridParts.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridParts.Location = New System.Drawing.Point(0, 0)
        Me.gridParts.MainView = Me.gviewMainViewParts
        Me.gridParts.Margin = New System.Windows.Forms.Padding(4)
        Me.gridParts.Name = "gridParts"
        Me.gridParts.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1, Me.RepositoryItemPictureEdit3})
        Me.gridParts.Size = New System.Drawing.Size(591, 434)
        Me.gridParts.TabIndex = 1
        Me.gridParts.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewParts})
        '
        'gviewMainViewParts
        '
        Me.gviewMainViewParts.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainViewParts.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainViewParts.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainViewParts.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainViewParts.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.mycolIsPartSpareComponent, Me.colPartItemStamp, Me.colPartNumber, Me.colReferenceNumber, Me.mycolPartUnit, Me.colInStock, Me.colPartTitleUni, Me.colPartTitleEng, Me.colIsPartSpareComponent, Me.colIsFoundPart})
        Me.gviewMainViewParts.DetailHeight = 431
        StyleFormatCondition1.Appearance.BackColor = System.Drawing.Color.Yellow
        StyleFormatCondition1.Appearance.Options.UseBackColor = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.colIsFoundPart
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = True
        StyleFormatCondition2.Appearance.ForeColor = System.Drawing.Color.Navy
        StyleFormatCondition2.Appearance.Options.UseForeColor = True
        StyleFormatCondition2.ApplyToRow = True
        StyleFormatCondition2.Column = Me.colIsPartSpareComponent
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition2.Value1 = True
        Me.gviewMainViewParts.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1, StyleFormatCondition2})
        Me.gviewMainViewParts.GridControl = Me.gridParts
        Me.gviewMainViewParts.Images = Me.IMLTV
        Me.gviewMainViewParts.Name = "gviewMainViewParts"
        Me.gviewMainViewParts.OptionsBehavior.Editable = False
        Me.gviewMainViewParts.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewParts.OptionsCustomization.AllowFilter = False
        Me.gviewMainViewParts.OptionsCustomization.AllowGroup = False
        Me.gviewMainViewParts.OptionsCustomization.AllowQuickHideColumns = False
        Me.gviewMainViewParts.OptionsCustomization.AllowSort = False
        Me.gviewMainViewParts.OptionsFind.AllowFindPanel = False
        Me.gviewMainViewParts.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainViewParts.OptionsMenu.EnableFooterMenu = False
        Me.gviewMainViewParts.OptionsMenu.EnableGroupPanelMenu = False
        Me.gviewMainViewParts.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainViewParts.OptionsPrint.PrintDetails = True
        Me.gviewMainViewParts.OptionsPrint.PrintPreview = True
        Me.gviewMainViewParts.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewParts.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        Me.gviewMainViewParts.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewParts.OptionsView.RowAutoHeight = True
        Me.gviewMainViewParts.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewParts.OptionsView.ShowIndicator = False
        '
        'mycolIsPartSpareComponent
        '
        Me.mycolIsPartSpareComponent.Caption = " "
        Me.mycolIsPartSpareComponent.ColumnEdit = Me.RepositoryItemPictureEdit3
        Me.mycolIsPartSpareComponent.FieldName = "mycolIsPartSpareComponent"
        Me.mycolIsPartSpareComponent.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.mycolIsPartSpareComponent.ImageOptions.ImageIndex = 24
        Me.mycolIsPartSpareComponent.MaxWidth = 35
        Me.mycolIsPartSpareComponent.MinWidth = 35
        Me.mycolIsPartSpareComponent.Name = "mycolIsPartSpareComponent"
        Me.mycolIsPartSpareComponent.OptionsColumn.AllowEdit = False
        Me.mycolIsPartSpareComponent.OptionsColumn.AllowFocus = False
        Me.mycolIsPartSpareComponent.OptionsColumn.AllowMove = False
        Me.mycolIsPartSpareComponent.OptionsColumn.AllowShowHide = False
        Me.mycolIsPartSpareComponent.OptionsColumn.AllowSize = False
        Me.mycolIsPartSpareComponent.OptionsColumn.FixedWidth = True
        Me.mycolIsPartSpareComponent.OptionsColumn.ReadOnly = True
        Me.mycolIsPartSpareComponent.ToolTip = "Spare component"
        Me.mycolIsPartSpareComponent.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsPartSpareComponent.Visible = True
        Me.mycolIsPartSpareComponent.VisibleIndex = 0
        Me.mycolIsPartSpareComponent.Width = 35
        '
        'RepositoryItemPictureEdit3
        '
        Me.RepositoryItemPictureEdit3.Name = "RepositoryItemPictureEdit3"
        '
        'colPartItemStamp
        '
        Me.colPartItemStamp.Caption = "Item stamp"
        Me.colPartItemStamp.FieldName = "ItemStamp"
        Me.colPartItemStamp.MinWidth = 24
        Me.colPartItemStamp.Name = "colPartItemStamp"
        Me.colPartItemStamp.OptionsColumn.AllowMove = False
        Me.colPartItemStamp.OptionsColumn.AllowShowHide = False
        Me.colPartItemStamp.OptionsColumn.AllowSize = False
        Me.colPartItemStamp.Width = 87
        '
        'colPartNumber
        '
        Me.colPartNumber.Caption = "Part number"
        Me.colPartNumber.FieldName = "ComponentNumber"
        Me.colPartNumber.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colPartNumber.MaxWidth = 186
        Me.colPartNumber.MinWidth = 94
        Me.colPartNumber.Name = "colPartNumber"
        Me.colPartNumber.OptionsColumn.AllowEdit = False
        Me.colPartNumber.OptionsColumn.AllowFocus = False
        Me.colPartNumber.OptionsColumn.AllowMove = False
        Me.colPartNumber.OptionsColumn.AllowShowHide = False
        Me.colPartNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPartNumber.OptionsColumn.ReadOnly = True
        Me.colPartNumber.Visible = True
        Me.colPartNumber.VisibleIndex = 1
        Me.colPartNumber.Width = 140
        '
        'colReferenceNumber
        '
        Me.colReferenceNumber.Caption = "Ref. number"
        Me.colReferenceNumber.FieldName = "CodeNumber"
        Me.colReferenceNumber.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colReferenceNumber.MaxWidth = 220
        Me.colReferenceNumber.MinWidth = 94
        Me.colReferenceNumber.Name = "colReferenceNumber"
        Me.colReferenceNumber.OptionsColumn.AllowEdit = False
        Me.colReferenceNumber.OptionsColumn.AllowFocus = False
        Me.colReferenceNumber.OptionsColumn.AllowMove = False
        Me.colReferenceNumber.OptionsColumn.AllowShowHide = False
        Me.colReferenceNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colReferenceNumber.OptionsColumn.ReadOnly = True
        Me.colReferenceNumber.Visible = True
        Me.colReferenceNumber.VisibleIndex = 2
        Me.colReferenceNumber.Width = 94
        '
        'mycolPartUnit
        '
        Me.mycolPartUnit.AppearanceCell.Options.UseTextOptions = True
        Me.mycolPartUnit.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolPartUnit.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolPartUnit.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolPartUnit.Caption = "Unit"
        Me.mycolPartUnit.FieldName = "mycolPartUnit"
        Me.mycolPartUnit.MaxWidth = 70
        Me.mycolPartUnit.MinWidth = 70
        Me.mycolPartUnit.Name = "mycolPartUnit"
        Me.mycolPartUnit.OptionsColumn.AllowEdit = False
        Me.mycolPartUnit.OptionsColumn.AllowFocus = False
        Me.mycolPartUnit.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolPartUnit.OptionsColumn.ReadOnly = True
        Me.mycolPartUnit.ToolTip = "Right click to open ""column selector"". Changes are saved."
        Me.mycolPartUnit.UnboundType = DevExpress.Data.UnboundColumnType.String
        Me.mycolPartUnit.Visible = True
        Me.mycolPartUnit.VisibleIndex = 3
        Me.mycolPartUnit.Width = 70
        '
        'colInStock
        '
        Me.colInStock.AppearanceCell.Options.UseTextOptions = True
        Me.colInStock.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInStock.AppearanceHeader.Options.UseTextOptions = True
        Me.colInStock.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInStock.Caption = "In stock"
        Me.colInStock.FieldName = "InStock"
        Me.colInStock.MaxWidth = 81
        Me.colInStock.MinWidth = 81
        Me.colInStock.Name = "colInStock"
        Me.colInStock.OptionsColumn.AllowEdit = False
        Me.colInStock.OptionsColumn.AllowFocus = False
        Me.colInStock.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colInStock.OptionsColumn.ReadOnly = True
        Me.colInStock.ToolTip = "Right click to open ""column selector"". Changes are saved."
        Me.colInStock.Visible = True
        Me.colInStock.VisibleIndex = 4
        Me.colInStock.Width = 81
        '
        'colPartTitleUni
        '
        Me.colPartTitleUni.Caption = "Part title"
        Me.colPartTitleUni.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.colPartTitleUni.FieldName = "ComponentTitleUni"
        Me.colPartTitleUni.MinWidth = 291
        Me.colPartTitleUni.Name = "colPartTitleUni"
        Me.colPartTitleUni.OptionsColumn.AllowEdit = False
        Me.colPartTitleUni.OptionsColumn.AllowFocus = False
        Me.colPartTitleUni.OptionsColumn.AllowMove = False
        Me.colPartTitleUni.OptionsColumn.AllowShowHide = False
        Me.colPartTitleUni.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPartTitleUni.OptionsColumn.ReadOnly = True
        Me.colPartTitleUni.Visible = True
        Me.colPartTitleUni.VisibleIndex = 5
        Me.colPartTitleUni.Width = 291
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'colPartTitleEng
        '
        Me.colPartTitleEng.Caption = "Part title english"
        Me.colPartTitleEng.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.colPartTitleEng.FieldName = "ComponentTitleEng"
        Me.colPartTitleEng.MinWidth = 291
        Me.colPartTitleEng.Name = "colPartTitleEng"
        Me.colPartTitleEng.OptionsColumn.AllowEdit = False
        Me.colPartTitleEng.OptionsColumn.AllowFocus = False
        Me.colPartTitleEng.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPartTitleEng.OptionsColumn.ReadOnly = True
        Me.colPartTitleEng.ToolTip = "Right click to open ""column selector"". Changes are saved."
        Me.colPartTitleEng.Visible = True
        Me.colPartTitleEng.VisibleIndex = 6
        Me.colPartTitleEng.Width = 291
        '
        'tabitemRO
        '
        Me.tabitemRO.Controls.Add(Me.gridRequisitionOrders)
        Me.tabitemRO.Margin = New System.Windows.Forms.Padding(4)
        Me.tabitemRO.Name = "tabitemRO"
        Me.tabitemRO.Size = New System.Drawing.Size(591, 434)
        Me.tabitemRO.Tooltip = "Requisition orders list"
        Me.tabitemRO.TooltipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'gridRequisitionOrders
        '
        Me.gridRequisitionOrders.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gridRequisitionOrders.ContextMenuStrip = Me.popmnuRequisitionOrders
        Me.gridRequisitionOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridRequisitionOrders.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridRequisitionOrders.Location = New System.Drawing.Point(0, 0)
        Me.gridRequisitionOrders.MainView = Me.gviewMainViewRequisitionOrders
        Me.gridRequisitionOrders.Margin = New System.Windows.Forms.Padding(4)
        Me.gridRequisitionOrders.Name = "gridRequisitionOrders"
        Me.gridRequisitionOrders.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit2})
        Me.gridRequisitionOrders.Size = New System.Drawing.Size(591, 434)
        Me.gridRequisitionOrders.TabIndex = 1
        Me.gridRequisitionOrders.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewRequisitionOrders})
        '
        'popmnuRequisitionOrders
        '
        Me.popmnuRequisitionOrders.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuRequisitionOrders.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewRequisitionOrder, Me.ToolStripSeparator8, Me.EditRequisitionOrder})
        Me.popmnuRequisitionOrders.Name = "popmnuJobs"
        Me.popmnuRequisitionOrders.Size = New System.Drawing.Size(229, 62)
        '
        'ViewRequisitionOrder
        '
        Me.ViewRequisitionOrder.Image = My.Resources.Resources.Info_16
        Me.ViewRequisitionOrder.Name = "ViewRequisitionOrder"
        Me.ViewRequisitionOrder.Size = New System.Drawing.Size(228, 26)
        Me.ViewRequisitionOrder.Text = "View requisition order"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(225, 6)
        '
        'EditRequisitionOrder
        '
        Me.EditRequisitionOrder.Image = My.Resources.Resources.Wheel_24
        Me.EditRequisitionOrder.Name = "EditRequisitionOrder"
        Me.EditRequisitionOrder.Size = New System.Drawing.Size(228, 26)
        Me.EditRequisitionOrder.Text = "Edit requisition order"
        '
        'gviewMainViewRequisitionOrders
        '
        Me.gviewMainViewRequisitionOrders.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainViewRequisitionOrders.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainViewRequisitionOrders.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainViewRequisitionOrders.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainViewRequisitionOrders.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.mycolIsMonitRO, Me.mycolIsUrgentRO, Me.mycolStatusGeneralRO, Me.mycolStatusCopletedRO, Me.colRequisitionOrderNumberRO, Me.colRequisitionOrderTitleRO, Me.colDateIssueRO, Me.colDateOrderRO, Me.mycolDateSendingRO, Me.colCreatedBySingatureRO, Me.colComponentNumberRO, Me.colGeneralDepartmentRO, Me.colItemStampRO, Me.colIsDeletedRO, Me.colIsUrgentRO, Me.colIsReadedRO, Me.colDateSendingRO, Me.colOrderStatusRO, Me.colSendingStatusRO, Me.colReceivingStatusRO, Me.colIsReadedTM, Me.colIsMonitRO})
        Me.gviewMainViewRequisitionOrders.DetailHeight = 431
        StyleFormatCondition3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition3.Appearance.Options.UseFont = True
        StyleFormatCondition3.ApplyToRow = True
        StyleFormatCondition3.Condition = DevExpress.XtraGrid.FormatConditionEnum.Expression
        StyleFormatCondition3.Expression = "Iif([IsReaded]=True Or [IsReadedTechnicalManager]=True,False  ,True )"
        Me.gviewMainViewRequisitionOrders.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition3})
        Me.gviewMainViewRequisitionOrders.GridControl = Me.gridRequisitionOrders
        Me.gviewMainViewRequisitionOrders.Images = Me.IMLTV
        Me.gviewMainViewRequisitionOrders.Name = "gviewMainViewRequisitionOrders"
        Me.gviewMainViewRequisitionOrders.OptionsBehavior.Editable = False
        Me.gviewMainViewRequisitionOrders.OptionsFind.AllowFindPanel = False
        Me.gviewMainViewRequisitionOrders.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainViewRequisitionOrders.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainViewRequisitionOrders.OptionsPrint.PrintDetails = True
        Me.gviewMainViewRequisitionOrders.OptionsPrint.PrintPreview = True
        Me.gviewMainViewRequisitionOrders.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewRequisitionOrders.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        Me.gviewMainViewRequisitionOrders.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewRequisitionOrders.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewRequisitionOrders.OptionsView.ShowIndicator = False
        '
        'mycolIsMonitRO
        '
        Me.mycolIsMonitRO.Caption = " "
        Me.mycolIsMonitRO.ColumnEdit = Me.RepositoryItemPictureEdit2
        Me.mycolIsMonitRO.FieldName = "mycolIsMonit"
        Me.mycolIsMonitRO.ImageOptions.ImageIndex = 66
        Me.mycolIsMonitRO.MaxWidth = 35
        Me.mycolIsMonitRO.MinWidth = 35
        Me.mycolIsMonitRO.Name = "mycolIsMonitRO"
        Me.mycolIsMonitRO.OptionsColumn.AllowEdit = False
        Me.mycolIsMonitRO.OptionsColumn.AllowFocus = False
        Me.mycolIsMonitRO.OptionsColumn.AllowMove = False
        Me.mycolIsMonitRO.OptionsColumn.AllowShowHide = False
        Me.mycolIsMonitRO.OptionsColumn.AllowSize = False
        Me.mycolIsMonitRO.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsMonitRO.OptionsColumn.FixedWidth = True
        Me.mycolIsMonitRO.OptionsColumn.ReadOnly = True
        Me.mycolIsMonitRO.OptionsColumn.TabStop = False
        Me.mycolIsMonitRO.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsMonitRO.OptionsFilter.AllowFilter = False
        Me.mycolIsMonitRO.ToolTip = "Is monit sent"
        Me.mycolIsMonitRO.UnboundDataType = GetType(Object)
        Me.mycolIsMonitRO.Visible = True
        Me.mycolIsMonitRO.VisibleIndex = 0
        Me.mycolIsMonitRO.Width = 35
        '
        'RepositoryItemPictureEdit2
        '
        Me.RepositoryItemPictureEdit2.Name = "RepositoryItemPictureEdit2"
        '
        'mycolIsUrgentRO
        '
        Me.mycolIsUrgentRO.Caption = " "
        Me.mycolIsUrgentRO.ColumnEdit = Me.RepositoryItemPictureEdit2
        Me.mycolIsUrgentRO.FieldName = "mycolIsUrgent"
        Me.mycolIsUrgentRO.ImageOptions.ImageIndex = 34
        Me.mycolIsUrgentRO.MaxWidth = 35
        Me.mycolIsUrgentRO.MinWidth = 35
        Me.mycolIsUrgentRO.Name = "mycolIsUrgentRO"
        Me.mycolIsUrgentRO.OptionsColumn.AllowEdit = False
        Me.mycolIsUrgentRO.OptionsColumn.AllowFocus = False
        Me.mycolIsUrgentRO.OptionsColumn.AllowMove = False
        Me.mycolIsUrgentRO.OptionsColumn.AllowSize = False
        Me.mycolIsUrgentRO.OptionsColumn.FixedWidth = True
        Me.mycolIsUrgentRO.OptionsColumn.ReadOnly = True
        Me.mycolIsUrgentRO.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsUrgentRO.OptionsFilter.AllowFilter = False
        Me.mycolIsUrgentRO.ToolTip = "Order priority"
        Me.mycolIsUrgentRO.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsUrgentRO.Visible = True
        Me.mycolIsUrgentRO.VisibleIndex = 1
        Me.mycolIsUrgentRO.Width = 35
        '
        'mycolStatusGeneralRO
        '
        Me.mycolStatusGeneralRO.Caption = " "
        Me.mycolStatusGeneralRO.ColumnEdit = Me.RepositoryItemPictureEdit2
        Me.mycolStatusGeneralRO.FieldName = "mycolStatusGeneral"
        Me.mycolStatusGeneralRO.ImageOptions.ImageIndex = 41
        Me.mycolStatusGeneralRO.MaxWidth = 35
        Me.mycolStatusGeneralRO.MinWidth = 35
        Me.mycolStatusGeneralRO.Name = "mycolStatusGeneralRO"
        Me.mycolStatusGeneralRO.OptionsColumn.AllowEdit = False
        Me.mycolStatusGeneralRO.OptionsColumn.AllowFocus = False
        Me.mycolStatusGeneralRO.OptionsColumn.AllowMove = False
        Me.mycolStatusGeneralRO.OptionsColumn.AllowSize = False
        Me.mycolStatusGeneralRO.OptionsColumn.FixedWidth = True
        Me.mycolStatusGeneralRO.OptionsColumn.ReadOnly = True
        Me.mycolStatusGeneralRO.OptionsFilter.AllowAutoFilter = False
        Me.mycolStatusGeneralRO.OptionsFilter.AllowFilter = False
        Me.mycolStatusGeneralRO.ToolTip = "Status general"
        Me.mycolStatusGeneralRO.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolStatusGeneralRO.Visible = True
        Me.mycolStatusGeneralRO.VisibleIndex = 2
        Me.mycolStatusGeneralRO.Width = 35
        '
        'mycolStatusCopletedRO
        '
        Me.mycolStatusCopletedRO.Caption = " "
        Me.mycolStatusCopletedRO.ColumnEdit = Me.RepositoryItemPictureEdit2
        Me.mycolStatusCopletedRO.FieldName = "mycolStatusCopleted"
        Me.mycolStatusCopletedRO.ImageOptions.ImageIndex = 5
        Me.mycolStatusCopletedRO.MaxWidth = 35
        Me.mycolStatusCopletedRO.MinWidth = 35
        Me.mycolStatusCopletedRO.Name = "mycolStatusCopletedRO"
        Me.mycolStatusCopletedRO.OptionsColumn.AllowEdit = False
        Me.mycolStatusCopletedRO.OptionsColumn.AllowFocus = False
        Me.mycolStatusCopletedRO.OptionsColumn.AllowMove = False
        Me.mycolStatusCopletedRO.OptionsColumn.AllowSize = False
        Me.mycolStatusCopletedRO.OptionsColumn.FixedWidth = True
        Me.mycolStatusCopletedRO.OptionsColumn.ReadOnly = True
        Me.mycolStatusCopletedRO.OptionsFilter.AllowAutoFilter = False
        Me.mycolStatusCopletedRO.OptionsFilter.AllowFilter = False
        Me.mycolStatusCopletedRO.ToolTip = "Status completed"
        Me.mycolStatusCopletedRO.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolStatusCopletedRO.Visible = True
        Me.mycolStatusCopletedRO.VisibleIndex = 3
        Me.mycolStatusCopletedRO.Width = 35
        '
        'colRequisitionOrderNumberRO
        '
        Me.colRequisitionOrderNumberRO.Caption = "Number"
        Me.colRequisitionOrderNumberRO.FieldName = "RequisitionOrderNumber"
        Me.colRequisitionOrderNumberRO.MaxWidth = 105
        Me.colRequisitionOrderNumberRO.MinWidth = 105
        Me.colRequisitionOrderNumberRO.Name = "colRequisitionOrderNumberRO"
        Me.colRequisitionOrderNumberRO.OptionsColumn.AllowEdit = False
        Me.colRequisitionOrderNumberRO.OptionsColumn.AllowFocus = False
        Me.colRequisitionOrderNumberRO.OptionsColumn.AllowMove = False
        Me.colRequisitionOrderNumberRO.OptionsColumn.AllowSize = False
        Me.colRequisitionOrderNumberRO.OptionsColumn.FixedWidth = True
        Me.colRequisitionOrderNumberRO.OptionsColumn.ReadOnly = True
        Me.colRequisitionOrderNumberRO.Visible = True
        Me.colRequisitionOrderNumberRO.VisibleIndex = 4
        Me.colRequisitionOrderNumberRO.Width = 105
        '
        'colRequisitionOrderTitleRO
        '
        Me.colRequisitionOrderTitleRO.Caption = "Title"
        Me.colRequisitionOrderTitleRO.FieldName = "RequisitionOrderTitle"
        Me.colRequisitionOrderTitleRO.MinWidth = 234
        Me.colRequisitionOrderTitleRO.Name = "colRequisitionOrderTitleRO"
        Me.colRequisitionOrderTitleRO.OptionsColumn.AllowEdit = False
        Me.colRequisitionOrderTitleRO.OptionsColumn.AllowFocus = False
        Me.colRequisitionOrderTitleRO.OptionsColumn.AllowMove = False
        Me.colRequisitionOrderTitleRO.OptionsColumn.ReadOnly = True
        Me.colRequisitionOrderTitleRO.Visible = True
        Me.colRequisitionOrderTitleRO.VisibleIndex = 5
        Me.colRequisitionOrderTitleRO.Width = 234
        '
        'colDateIssueRO
        '
        Me.colDateIssueRO.Caption = "Date issue"
        Me.colDateIssueRO.FieldName = "DateIssue"
        Me.colDateIssueRO.MaxWidth = 87
        Me.colDateIssueRO.MinWidth = 87
        Me.colDateIssueRO.Name = "colDateIssueRO"
        Me.colDateIssueRO.OptionsColumn.AllowEdit = False
        Me.colDateIssueRO.OptionsColumn.AllowFocus = False
        Me.colDateIssueRO.OptionsColumn.AllowMove = False
        Me.colDateIssueRO.OptionsColumn.AllowSize = False
        Me.colDateIssueRO.OptionsColumn.FixedWidth = True
        Me.colDateIssueRO.OptionsColumn.ReadOnly = True
        Me.colDateIssueRO.Visible = True
        Me.colDateIssueRO.VisibleIndex = 6
        Me.colDateIssueRO.Width = 87
        '
        'colDateOrderRO
        '
        Me.colDateOrderRO.Caption = "Date order"
        Me.colDateOrderRO.FieldName = "DateOrder"
        Me.colDateOrderRO.MaxWidth = 87
        Me.colDateOrderRO.MinWidth = 87
        Me.colDateOrderRO.Name = "colDateOrderRO"
        Me.colDateOrderRO.OptionsColumn.AllowEdit = False
        Me.colDateOrderRO.OptionsColumn.AllowFocus = False
        Me.colDateOrderRO.OptionsColumn.AllowMove = False
        Me.colDateOrderRO.OptionsColumn.AllowSize = False
        Me.colDateOrderRO.OptionsColumn.FixedWidth = True
        Me.colDateOrderRO.OptionsColumn.ReadOnly = True
        Me.colDateOrderRO.Visible = True
        Me.colDateOrderRO.VisibleIndex = 7
        Me.colDateOrderRO.Width = 87
        '
        'mycolDateSendingRO
        '
        Me.mycolDateSendingRO.Caption = "Date sending"
        Me.mycolDateSendingRO.FieldName = "mycolDateSending"
        Me.mycolDateSendingRO.MaxWidth = 87
        Me.mycolDateSendingRO.MinWidth = 87
        Me.mycolDateSendingRO.Name = "mycolDateSendingRO"
        Me.mycolDateSendingRO.OptionsColumn.AllowEdit = False
        Me.mycolDateSendingRO.OptionsColumn.AllowFocus = False
        Me.mycolDateSendingRO.OptionsColumn.AllowMove = False
        Me.mycolDateSendingRO.OptionsColumn.AllowSize = False
        Me.mycolDateSendingRO.OptionsColumn.FixedWidth = True
        Me.mycolDateSendingRO.OptionsColumn.ReadOnly = True
        Me.mycolDateSendingRO.UnboundType = DevExpress.Data.UnboundColumnType.String
        Me.mycolDateSendingRO.Visible = True
        Me.mycolDateSendingRO.VisibleIndex = 8
        Me.mycolDateSendingRO.Width = 87
        '
        'colCreatedBySingatureRO
        '
        Me.colCreatedBySingatureRO.Caption = "Created by"
        Me.colCreatedBySingatureRO.FieldName = "CreatedBySingature"
        Me.colCreatedBySingatureRO.MaxWidth = 175
        Me.colCreatedBySingatureRO.MinWidth = 175
        Me.colCreatedBySingatureRO.Name = "colCreatedBySingatureRO"
        Me.colCreatedBySingatureRO.OptionsColumn.AllowEdit = False
        Me.colCreatedBySingatureRO.OptionsColumn.AllowFocus = False
        Me.colCreatedBySingatureRO.OptionsColumn.AllowMove = False
        Me.colCreatedBySingatureRO.OptionsColumn.AllowSize = False
        Me.colCreatedBySingatureRO.OptionsColumn.FixedWidth = True
        Me.colCreatedBySingatureRO.OptionsColumn.ReadOnly = True
        Me.colCreatedBySingatureRO.Visible = True
        Me.colCreatedBySingatureRO.VisibleIndex = 9
        Me.colCreatedBySingatureRO.Width = 175
        '
        'colComponentNumberRO
        '
        Me.colComponentNumberRO.Caption = "Component"
        Me.colComponentNumberRO.FieldName = "ComponentNumber"
        Me.colComponentNumberRO.MaxWidth = 129
        Me.colComponentNumberRO.MinWidth = 129
        Me.colComponentNumberRO.Name = "colComponentNumberRO"
        Me.colComponentNumberRO.OptionsColumn.AllowEdit = False
        Me.colComponentNumberRO.OptionsColumn.AllowFocus = False
        Me.colComponentNumberRO.OptionsColumn.AllowMove = False
        Me.colComponentNumberRO.OptionsColumn.AllowSize = False
        Me.colComponentNumberRO.OptionsColumn.FixedWidth = True
        Me.colComponentNumberRO.OptionsColumn.ReadOnly = True
        Me.colComponentNumberRO.Visible = True
        Me.colComponentNumberRO.VisibleIndex = 10
        Me.colComponentNumberRO.Width = 129
        '
        'colGeneralDepartmentRO
        '
        Me.colGeneralDepartmentRO.Caption = "General department"
        Me.colGeneralDepartmentRO.FieldName = "GeneralDepartment"
        Me.colGeneralDepartmentRO.MaxWidth = 140
        Me.colGeneralDepartmentRO.MinWidth = 140
        Me.colGeneralDepartmentRO.Name = "colGeneralDepartmentRO"
        Me.colGeneralDepartmentRO.OptionsColumn.AllowEdit = False
        Me.colGeneralDepartmentRO.OptionsColumn.AllowFocus = False
        Me.colGeneralDepartmentRO.OptionsColumn.AllowMove = False
        Me.colGeneralDepartmentRO.OptionsColumn.AllowSize = False
        Me.colGeneralDepartmentRO.OptionsColumn.FixedWidth = True
        Me.colGeneralDepartmentRO.OptionsColumn.ReadOnly = True
        Me.colGeneralDepartmentRO.Visible = True
        Me.colGeneralDepartmentRO.VisibleIndex = 11
        Me.colGeneralDepartmentRO.Width = 140
        '
        'colItemStampRO
        '
        Me.colItemStampRO.FieldName = "ItemStamp"
        Me.colItemStampRO.MinWidth = 24
        Me.colItemStampRO.Name = "colItemStampRO"
        Me.colItemStampRO.Width = 24
        '
        'colIsDeletedRO
        '
        Me.colIsDeletedRO.FieldName = "IsDeleted"
        Me.colIsDeletedRO.MinWidth = 24
        Me.colIsDeletedRO.Name = "colIsDeletedRO"
        Me.colIsDeletedRO.Width = 24
        '
        'colIsUrgentRO
        '
        Me.colIsUrgentRO.FieldName = "IsUrgent"
        Me.colIsUrgentRO.MinWidth = 24
        Me.colIsUrgentRO.Name = "colIsUrgentRO"
        Me.colIsUrgentRO.Width = 24
        '
        'colDateSendingRO
        '
        Me.colDateSendingRO.FieldName = "DateSending"
        Me.colDateSendingRO.MinWidth = 24
        Me.colDateSendingRO.Name = "colDateSendingRO"
        Me.colDateSendingRO.Width = 24
        '
        'colSendingStatusRO
        '
        Me.colSendingStatusRO.FieldName = "SendingStatus"
        Me.colSendingStatusRO.MinWidth = 24
        Me.colSendingStatusRO.Name = "colSendingStatusRO"
        Me.colSendingStatusRO.Width = 24
        '
        'colReceivingStatusRO
        '
        Me.colReceivingStatusRO.FieldName = "ReceivingStatus"
        Me.colReceivingStatusRO.MinWidth = 24
        Me.colReceivingStatusRO.Name = "colReceivingStatusRO"
        Me.colReceivingStatusRO.Width = 24
        '
        'colIsMonitRO
        '
        Me.colIsMonitRO.Caption = "Is Monit"
        Me.colIsMonitRO.FieldName = "IsMonit"
        Me.colIsMonitRO.MinWidth = 25
        Me.colIsMonitRO.Name = "colIsMonitRO"
        Me.colIsMonitRO.Width = 94
        '
        'tabitemWO
        '
        Me.tabitemWO.Controls.Add(Me.gridWorkOrders)
        Me.tabitemWO.Margin = New System.Windows.Forms.Padding(4)
        Me.tabitemWO.Name = "tabitemWO"
        Me.tabitemWO.Size = New System.Drawing.Size(591, 434)
        Me.tabitemWO.Tooltip = "Work orders list"
        Me.tabitemWO.TooltipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'gridWorkOrders
        '
        Me.gridWorkOrders.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gridWorkOrders.ContextMenuStrip = Me.popmnuWorkOrders
        Me.gridWorkOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridWorkOrders.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridWorkOrders.Location = New System.Drawing.Point(0, 0)
        Me.gridWorkOrders.MainView = Me.gviewMainViewWorkOrders
        Me.gridWorkOrders.Margin = New System.Windows.Forms.Padding(4)
        Me.gridWorkOrders.Name = "gridWorkOrders"
        Me.gridWorkOrders.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEditIcon})
        Me.gridWorkOrders.Size = New System.Drawing.Size(591, 434)
        Me.gridWorkOrders.TabIndex = 2
        Me.gridWorkOrders.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewWorkOrders})
        '
        'popmnuWorkOrders
        '
        Me.popmnuWorkOrders.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuWorkOrders.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewWorkOrder, Me.ToolStripSeparator7, Me.NewWorkOrderWO, Me.EditWorkOrder, Me.DeleteWorkOrder})
        Me.popmnuWorkOrders.Name = "popmnuJobs"
        Me.popmnuWorkOrders.Size = New System.Drawing.Size(203, 114)
        '
        'ViewWorkOrder
        '
        Me.ViewWorkOrder.Image = My.Resources.Resources.Info_16
        Me.ViewWorkOrder.Name = "ViewWorkOrder"
        Me.ViewWorkOrder.Size = New System.Drawing.Size(202, 26)
        Me.ViewWorkOrder.Text = "View work order"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(199, 6)
        '
        'NewWorkOrderWO
        '
        Me.NewWorkOrderWO.Image = My.Resources.Resources.WOSingle_16
        Me.NewWorkOrderWO.Name = "NewWorkOrderWO"
        Me.NewWorkOrderWO.Size = New System.Drawing.Size(202, 26)
        Me.NewWorkOrderWO.Text = "New work order"
        '
        'EditWorkOrder
        '
        Me.EditWorkOrder.Image = My.Resources.Resources.Wheel_24
        Me.EditWorkOrder.Name = "EditWorkOrder"
        Me.EditWorkOrder.Size = New System.Drawing.Size(202, 26)
        Me.EditWorkOrder.Text = "Edit work order"
        '
        'DeleteWorkOrder
        '
        Me.DeleteWorkOrder.Image = My.Resources.Resources.Cross_32
        Me.DeleteWorkOrder.Name = "DeleteWorkOrder"
        Me.DeleteWorkOrder.Size = New System.Drawing.Size(202, 26)
        Me.DeleteWorkOrder.Text = "Delete work order"
        '
        'gviewMainViewWorkOrders
        '
        Me.gviewMainViewWorkOrders.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainViewWorkOrders.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainViewWorkOrders.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainViewWorkOrders.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainViewWorkOrders.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.mycolIsMonitWO, Me.mycolUrgencyWO, Me.mycolStatusSendingWO, Me.mycolStatusCompletionWO, Me.colPercentCompletedWO, Me.colWorkOrderNumberWO, Me.colContractorTypeWO, Me.colWorkOrderTitleWO, Me.colDateDueBeginRescheduledWO, Me.colDateDueEndRescheduledWO, Me.mycolReschedulingWO, Me.colInchargedWO, Me.colComponentNumberWO, Me.colGeneralDepartmentWO, Me.colItemStampWO, Me.colIsDeletedWO, Me.colIsUrgentWO, Me.colIsReadedWO, Me.colIsTechnicalDataEnclosedWO, Me.colCountWO, Me.colLanguageWO, Me.colWorkOrderJobSourceWO, Me.colWorkTypeWO, Me.colWorkOrderGroupTitleWO, Me.colCompanyDepartmentWO, Me.colComponentTreeWO, Me.colCreatedBySingatureWO, Me.colDateIssueWO, Me.colDateDueBeginWO, Me.colDateDueEndWO, Me.colDateRangeWO, Me.colReschedulingBeginWO, Me.colReschedulingEndWO, Me.colReschedulingReasonWO, Me.colStatusNewEditWO, Me.colStatusGeneralWO, Me.colStatusCompletionWO, Me.colStatusDueWO, Me.colWorkDescriptionWO, Me.colRemarksWO, Me.colNotesWO, Me.colContractorItemStampWO, Me.colContractorCardWO, Me.colTechnicalManagerItemStampWO, Me.colTechnicalManagerCardWO, Me.colManufacturerItemStampWO, Me.colManufacturerCardWO, Me.colConnectionStringWO, Me.colVesselsConnectionStringWO, Me.colIsReadedTMWO, Me.colIsMonitWO})
        Me.gviewMainViewWorkOrders.DetailHeight = 431
        StyleFormatCondition4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition4.Appearance.Options.UseFont = True
        StyleFormatCondition4.ApplyToRow = True
        StyleFormatCondition4.Condition = DevExpress.XtraGrid.FormatConditionEnum.Expression
        StyleFormatCondition4.Expression = "Iif([IsReaded]=True Or [IsReadedTechnicalManager]=True,False  ,True )"
        Me.gviewMainViewWorkOrders.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition4})
        Me.gviewMainViewWorkOrders.GridControl = Me.gridWorkOrders
        Me.gviewMainViewWorkOrders.Images = Me.IMLTV
        Me.gviewMainViewWorkOrders.Name = "gviewMainViewWorkOrders"
        Me.gviewMainViewWorkOrders.OptionsBehavior.Editable = False
        Me.gviewMainViewWorkOrders.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewWorkOrders.OptionsFind.AllowFindPanel = False
        Me.gviewMainViewWorkOrders.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainViewWorkOrders.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainViewWorkOrders.OptionsPrint.PrintDetails = True
        Me.gviewMainViewWorkOrders.OptionsPrint.PrintPreview = True
        Me.gviewMainViewWorkOrders.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewWorkOrders.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        Me.gviewMainViewWorkOrders.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewWorkOrders.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewWorkOrders.OptionsView.ShowIndicator = False
        '
        'mycolIsMonitWO
        '
        Me.mycolIsMonitWO.Caption = " "
        Me.mycolIsMonitWO.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolIsMonitWO.FieldName = "mycolIsMonit"
        Me.mycolIsMonitWO.ImageOptions.ImageIndex = 66
        Me.mycolIsMonitWO.MaxWidth = 35
        Me.mycolIsMonitWO.MinWidth = 35
        Me.mycolIsMonitWO.Name = "mycolIsMonitWO"
        Me.mycolIsMonitWO.OptionsColumn.AllowEdit = False
        Me.mycolIsMonitWO.OptionsColumn.AllowFocus = False
        Me.mycolIsMonitWO.OptionsColumn.AllowMove = False
        Me.mycolIsMonitWO.OptionsColumn.AllowShowHide = False
        Me.mycolIsMonitWO.OptionsColumn.AllowSize = False
        Me.mycolIsMonitWO.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsMonitWO.OptionsColumn.FixedWidth = True
        Me.mycolIsMonitWO.OptionsColumn.ReadOnly = True
        Me.mycolIsMonitWO.OptionsColumn.TabStop = False
        Me.mycolIsMonitWO.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsMonitWO.OptionsFilter.AllowFilter = False
        Me.mycolIsMonitWO.ToolTip = "Is monit sent"
        Me.mycolIsMonitWO.UnboundDataType = GetType(Object)
        Me.mycolIsMonitWO.Visible = True
        Me.mycolIsMonitWO.VisibleIndex = 0
        Me.mycolIsMonitWO.Width = 35
        '
        'RepositoryItemPictureEditIcon
        '
        Me.RepositoryItemPictureEditIcon.Name = "RepositoryItemPictureEditIcon"
        '
        'mycolUrgencyWO
        '
        Me.mycolUrgencyWO.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolUrgencyWO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolUrgencyWO.Caption = " "
        Me.mycolUrgencyWO.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolUrgencyWO.FieldName = "mycolUrgency"
        Me.mycolUrgencyWO.ImageOptions.ImageIndex = 34
        Me.mycolUrgencyWO.MinWidth = 35
        Me.mycolUrgencyWO.Name = "mycolUrgencyWO"
        Me.mycolUrgencyWO.OptionsColumn.AllowEdit = False
        Me.mycolUrgencyWO.OptionsColumn.AllowFocus = False
        Me.mycolUrgencyWO.OptionsColumn.AllowMove = False
        Me.mycolUrgencyWO.OptionsColumn.AllowSize = False
        Me.mycolUrgencyWO.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolUrgencyWO.OptionsColumn.FixedWidth = True
        Me.mycolUrgencyWO.OptionsColumn.ReadOnly = True
        Me.mycolUrgencyWO.OptionsFilter.AllowFilter = False
        Me.mycolUrgencyWO.ToolTip = "Realization priority"
        Me.mycolUrgencyWO.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolUrgencyWO.Visible = True
        Me.mycolUrgencyWO.VisibleIndex = 1
        Me.mycolUrgencyWO.Width = 35
        '
        'mycolStatusSendingWO
        '
        Me.mycolStatusSendingWO.Caption = " "
        Me.mycolStatusSendingWO.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolStatusSendingWO.FieldName = "mycolStatusSending"
        Me.mycolStatusSendingWO.ImageOptions.ImageIndex = 36
        Me.mycolStatusSendingWO.MaxWidth = 35
        Me.mycolStatusSendingWO.MinWidth = 35
        Me.mycolStatusSendingWO.Name = "mycolStatusSendingWO"
        Me.mycolStatusSendingWO.OptionsColumn.AllowEdit = False
        Me.mycolStatusSendingWO.OptionsColumn.AllowFocus = False
        Me.mycolStatusSendingWO.OptionsColumn.AllowMove = False
        Me.mycolStatusSendingWO.OptionsColumn.AllowSize = False
        Me.mycolStatusSendingWO.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolStatusSendingWO.OptionsColumn.FixedWidth = True
        Me.mycolStatusSendingWO.OptionsColumn.ReadOnly = True
        Me.mycolStatusSendingWO.OptionsFilter.AllowAutoFilter = False
        Me.mycolStatusSendingWO.ToolTip = "Sending stastus"
        Me.mycolStatusSendingWO.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolStatusSendingWO.Visible = True
        Me.mycolStatusSendingWO.VisibleIndex = 2
        Me.mycolStatusSendingWO.Width = 35
        '
        'mycolStatusCompletionWO
        '
        Me.mycolStatusCompletionWO.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolStatusCompletionWO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolStatusCompletionWO.Caption = " "
        Me.mycolStatusCompletionWO.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolStatusCompletionWO.FieldName = "mycolStatusCompletion"
        Me.mycolStatusCompletionWO.ImageOptions.ImageIndex = 5
        Me.mycolStatusCompletionWO.MinWidth = 35
        Me.mycolStatusCompletionWO.Name = "mycolStatusCompletionWO"
        Me.mycolStatusCompletionWO.OptionsColumn.AllowEdit = False
        Me.mycolStatusCompletionWO.OptionsColumn.AllowFocus = False
        Me.mycolStatusCompletionWO.OptionsColumn.AllowMove = False
        Me.mycolStatusCompletionWO.OptionsColumn.AllowSize = False
        Me.mycolStatusCompletionWO.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolStatusCompletionWO.OptionsColumn.FixedWidth = True
        Me.mycolStatusCompletionWO.OptionsColumn.ReadOnly = True
        Me.mycolStatusCompletionWO.OptionsFilter.AllowFilter = False
        Me.mycolStatusCompletionWO.ToolTip = "Completion status"
        Me.mycolStatusCompletionWO.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolStatusCompletionWO.Visible = True
        Me.mycolStatusCompletionWO.VisibleIndex = 3
        Me.mycolStatusCompletionWO.Width = 35
        '
        'colPercentCompletedWO
        '
        Me.colPercentCompletedWO.AppearanceCell.Options.UseTextOptions = True
        Me.colPercentCompletedWO.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPercentCompletedWO.AppearanceHeader.Options.UseTextOptions = True
        Me.colPercentCompletedWO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPercentCompletedWO.Caption = "[%]"
        Me.colPercentCompletedWO.FieldName = "PercentCompleted"
        Me.colPercentCompletedWO.MaxWidth = 35
        Me.colPercentCompletedWO.MinWidth = 35
        Me.colPercentCompletedWO.Name = "colPercentCompletedWO"
        Me.colPercentCompletedWO.OptionsColumn.AllowEdit = False
        Me.colPercentCompletedWO.OptionsColumn.AllowFocus = False
        Me.colPercentCompletedWO.OptionsColumn.AllowMove = False
        Me.colPercentCompletedWO.OptionsColumn.AllowSize = False
        Me.colPercentCompletedWO.OptionsColumn.ReadOnly = True
        Me.colPercentCompletedWO.ToolTip = "Percent completed"
        Me.colPercentCompletedWO.Visible = True
        Me.colPercentCompletedWO.VisibleIndex = 4
        Me.colPercentCompletedWO.Width = 35
        '
        'colWorkOrderNumberWO
        '
        Me.colWorkOrderNumberWO.Caption = "Number"
        Me.colWorkOrderNumberWO.FieldName = "WorkOrderNumber"
        Me.colWorkOrderNumberWO.MaxWidth = 129
        Me.colWorkOrderNumberWO.MinWidth = 129
        Me.colWorkOrderNumberWO.Name = "colWorkOrderNumberWO"
        Me.colWorkOrderNumberWO.OptionsColumn.AllowEdit = False
        Me.colWorkOrderNumberWO.OptionsColumn.AllowFocus = False
        Me.colWorkOrderNumberWO.OptionsColumn.AllowMove = False
        Me.colWorkOrderNumberWO.OptionsColumn.AllowSize = False
        Me.colWorkOrderNumberWO.OptionsColumn.FixedWidth = True
        Me.colWorkOrderNumberWO.OptionsColumn.ReadOnly = True
        Me.colWorkOrderNumberWO.Visible = True
        Me.colWorkOrderNumberWO.VisibleIndex = 5
        Me.colWorkOrderNumberWO.Width = 129
        '
        'colContractorTypeWO
        '
        Me.colContractorTypeWO.Caption = "Contractor"
        Me.colContractorTypeWO.FieldName = "ContractorType"
        Me.colContractorTypeWO.MaxWidth = 76
        Me.colContractorTypeWO.MinWidth = 76
        Me.colContractorTypeWO.Name = "colContractorTypeWO"
        Me.colContractorTypeWO.OptionsColumn.AllowEdit = False
        Me.colContractorTypeWO.OptionsColumn.AllowFocus = False
        Me.colContractorTypeWO.OptionsColumn.AllowMove = False
        Me.colContractorTypeWO.OptionsColumn.AllowSize = False
        Me.colContractorTypeWO.OptionsColumn.FixedWidth = True
        Me.colContractorTypeWO.OptionsColumn.ReadOnly = True
        Me.colContractorTypeWO.Visible = True
        Me.colContractorTypeWO.VisibleIndex = 7
        Me.colContractorTypeWO.Width = 76
        '
        'colWorkOrderTitleWO
        '
        Me.colWorkOrderTitleWO.Caption = "Title"
        Me.colWorkOrderTitleWO.FieldName = "WorkOrderTitle"
        Me.colWorkOrderTitleWO.MinWidth = 234
        Me.colWorkOrderTitleWO.Name = "colWorkOrderTitleWO"
        Me.colWorkOrderTitleWO.OptionsColumn.AllowEdit = False
        Me.colWorkOrderTitleWO.OptionsColumn.AllowFocus = False
        Me.colWorkOrderTitleWO.OptionsColumn.ReadOnly = True
        Me.colWorkOrderTitleWO.Visible = True
        Me.colWorkOrderTitleWO.VisibleIndex = 6
        Me.colWorkOrderTitleWO.Width = 234
        '
        'colDateDueBeginRescheduledWO
        '
        Me.colDateDueBeginRescheduledWO.Caption = "Date begin"
        Me.colDateDueBeginRescheduledWO.FieldName = "DateDueBeginRescheduled"
        Me.colDateDueBeginRescheduledWO.MaxWidth = 87
        Me.colDateDueBeginRescheduledWO.MinWidth = 87
        Me.colDateDueBeginRescheduledWO.Name = "colDateDueBeginRescheduledWO"
        Me.colDateDueBeginRescheduledWO.OptionsColumn.AllowEdit = False
        Me.colDateDueBeginRescheduledWO.OptionsColumn.AllowFocus = False
        Me.colDateDueBeginRescheduledWO.OptionsColumn.AllowMove = False
        Me.colDateDueBeginRescheduledWO.OptionsColumn.AllowSize = False
        Me.colDateDueBeginRescheduledWO.OptionsColumn.FixedWidth = True
        Me.colDateDueBeginRescheduledWO.OptionsColumn.ReadOnly = True
        Me.colDateDueBeginRescheduledWO.Visible = True
        Me.colDateDueBeginRescheduledWO.VisibleIndex = 8
        Me.colDateDueBeginRescheduledWO.Width = 87
        '
        'colDateDueEndRescheduledWO
        '
        Me.colDateDueEndRescheduledWO.Caption = "Date end"
        Me.colDateDueEndRescheduledWO.FieldName = "DateDueEndRescheduled"
        Me.colDateDueEndRescheduledWO.MaxWidth = 87
        Me.colDateDueEndRescheduledWO.MinWidth = 87
        Me.colDateDueEndRescheduledWO.Name = "colDateDueEndRescheduledWO"
        Me.colDateDueEndRescheduledWO.OptionsColumn.AllowEdit = False
        Me.colDateDueEndRescheduledWO.OptionsColumn.AllowFocus = False
        Me.colDateDueEndRescheduledWO.OptionsColumn.AllowMove = False
        Me.colDateDueEndRescheduledWO.OptionsColumn.AllowSize = False
        Me.colDateDueEndRescheduledWO.OptionsColumn.FixedWidth = True
        Me.colDateDueEndRescheduledWO.OptionsColumn.ReadOnly = True
        Me.colDateDueEndRescheduledWO.Visible = True
        Me.colDateDueEndRescheduledWO.VisibleIndex = 9
        Me.colDateDueEndRescheduledWO.Width = 87
        '
        'mycolReschedulingWO
        '
        Me.mycolReschedulingWO.AppearanceCell.Options.UseTextOptions = True
        Me.mycolReschedulingWO.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolReschedulingWO.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolReschedulingWO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolReschedulingWO.Caption = "Rescheduling"
        Me.mycolReschedulingWO.FieldName = "mycolRescheduling"
        Me.mycolReschedulingWO.MaxWidth = 87
        Me.mycolReschedulingWO.MinWidth = 87
        Me.mycolReschedulingWO.Name = "mycolReschedulingWO"
        Me.mycolReschedulingWO.OptionsColumn.AllowEdit = False
        Me.mycolReschedulingWO.OptionsColumn.AllowFocus = False
        Me.mycolReschedulingWO.OptionsColumn.AllowMove = False
        Me.mycolReschedulingWO.OptionsColumn.AllowSize = False
        Me.mycolReschedulingWO.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolReschedulingWO.OptionsColumn.FixedWidth = True
        Me.mycolReschedulingWO.OptionsColumn.ReadOnly = True
        Me.mycolReschedulingWO.UnboundType = DevExpress.Data.UnboundColumnType.String
        Me.mycolReschedulingWO.Visible = True
        Me.mycolReschedulingWO.VisibleIndex = 10
        Me.mycolReschedulingWO.Width = 87
        '
        'colInchargedWO
        '
        Me.colInchargedWO.Caption = "Incharged"
        Me.colInchargedWO.FieldName = "Incharged"
        Me.colInchargedWO.MaxWidth = 105
        Me.colInchargedWO.MinWidth = 105
        Me.colInchargedWO.Name = "colInchargedWO"
        Me.colInchargedWO.OptionsColumn.AllowEdit = False
        Me.colInchargedWO.OptionsColumn.AllowFocus = False
        Me.colInchargedWO.OptionsColumn.AllowMove = False
        Me.colInchargedWO.OptionsColumn.AllowSize = False
        Me.colInchargedWO.OptionsColumn.FixedWidth = True
        Me.colInchargedWO.OptionsColumn.ReadOnly = True
        Me.colInchargedWO.Visible = True
        Me.colInchargedWO.VisibleIndex = 11
        Me.colInchargedWO.Width = 105
        '
        'colComponentNumberWO
        '
        Me.colComponentNumberWO.Caption = "Component"
        Me.colComponentNumberWO.FieldName = "ComponentNumber"
    End Sub
End Class
