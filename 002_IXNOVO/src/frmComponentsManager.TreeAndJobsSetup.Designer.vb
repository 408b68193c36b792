Partial Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim StyleFormatCondition1 As DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition = New DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition()
        Dim StyleFormatCondition2 As DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition = New DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition()
        Dim GridFormatRule1 As DevExpress.XtraGrid.GridFormatRule = New DevExpress.XtraGrid.GridFormatRule()
        Dim FormatConditionRuleValue1 As DevExpress.XtraEditors.FormatConditionRuleValue = New DevExpress.XtraEditors.FormatConditionRuleValue()
        Me.chkFindCriteria.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem(CType(0D, Decimal), "Components"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(CType(1D, Decimal), "Parts"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(CType(2D, Decimal), "Jobs"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(CType(3D, Decimal), "Requisition orders"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(CType(4D, Decimal), "Work orders"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(CType(5D, Decimal), "Log reports"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(CType(6D, Decimal), "Log transactions")})
        Me.TablePanel2.SetRow(Me.chkFindCriteria, 0)
        Me.chkFindCriteria.Size = New System.Drawing.Size(165, 26)
        Me.chkFindCriteria.TabIndex = 8
        Me.TablePanel2.SetColumn(Me.cbtSmallBig, 3)
        Me.cbtSmallBig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtSmallBig.ImageOptions.Image = My.Resources.Resources.FontSizeChange_16
        Me.cbtSmallBig.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtSmallBig.Location = New System.Drawing.Point(315, 4)
        Me.cbtSmallBig.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSmallBig.Name = "cbtSmallBig"
        Me.TablePanel2.SetRow(Me.cbtSmallBig, 0)
        Me.cbtSmallBig.Size = New System.Drawing.Size(61, 24)
        Me.cbtSmallBig.TabIndex = 7
        Me.cbtSmallBig.ToolTip = "Change font size of component tree"
        Me.chkLanguageColumnVisible.Checked = True
        Me.TablePanel2.SetColumn(Me.chkLanguageColumnVisible, 2)
        Me.chkLanguageColumnVisible.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLanguageColumnVisible.ImageOptions.ImageList = Me.IMLTV
        Me.chkLanguageColumnVisible.Location = New System.Drawing.Point(238, 4)
        Me.chkLanguageColumnVisible.Margin = New System.Windows.Forms.Padding(4)
        Me.chkLanguageColumnVisible.Name = "chkLanguageColumnVisible"
        Me.TablePanel2.SetRow(Me.chkLanguageColumnVisible, 0)
        Me.chkLanguageColumnVisible.Size = New System.Drawing.Size(69, 24)
        Me.chkLanguageColumnVisible.TabIndex = 6
        Me.chkLanguageColumnVisible.Text = "Eng"
        Me.chkLanguageColumnVisible.ToolTip = "Show or hide component english title"
        Me.TablePanel2.SetColumn(Me.chkExpandColapse, 1)
        Me.chkExpandColapse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkExpandColapse.ImageOptions.ImageIndex = 47
        Me.chkExpandColapse.ImageOptions.ImageList = Me.IMLTV
        Me.chkExpandColapse.Location = New System.Drawing.Point(175, 4)
        Me.chkExpandColapse.Margin = New System.Windows.Forms.Padding(4)
        Me.chkExpandColapse.Name = "chkExpandColapse"
        Me.TablePanel2.SetRow(Me.chkExpandColapse, 0)
        Me.chkExpandColapse.Size = New System.Drawing.Size(55, 24)
        Me.chkExpandColapse.TabIndex = 5
        Me.chkExpandColapse.ToolTip = "Expand or colapse components tree"
        Me.treelistComponents.ActiveFilterEnabled = False
        Me.treelistComponents.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.treelistComponents.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.treelistComponents.Appearance.FocusedRow.Options.UseBackColor = True
        Me.treelistComponents.Appearance.FocusedRow.Options.UseForeColor = True
        Me.treelistComponents.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.colTreeComponentNumber, Me.colTreeComponentTitleUni, Me.colTreeComponentTitleEng, Me.colIsFound, Me.colIsPart, Me.colIsLocked, Me.colIsSpareComponent, Me.colComponentTreeItemStamp, Me.colDataIndex, Me.colIsCriticalEquipmentComp})
        Me.treelistComponents.ContextMenuStrip = Me.popmnuComponents
        Me.treelistComponents.CustomizationFormBounds = New System.Drawing.Rectangle(1028, 420, 250, 200)
        Me.treelistComponents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treelistComponents.FixedLineWidth = 3
        StyleFormatCondition1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        StyleFormatCondition1.Appearance.Options.UseForeColor = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.colIsPart
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = True
        StyleFormatCondition2.Appearance.BackColor = System.Drawing.Color.Yellow
        StyleFormatCondition2.Appearance.Options.UseBackColor = True
        StyleFormatCondition2.ApplyToRow = True
        StyleFormatCondition2.Column = Me.colIsFound
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition2.Value1 = True
        Me.treelistComponents.FormatConditions.AddRange(New DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition() {StyleFormatCondition1, StyleFormatCondition2})
        Me.treelistComponents.ImageIndexFieldName = ""
        Me.treelistComponents.Location = New System.Drawing.Point(0, 0)
        Me.treelistComponents.Margin = New System.Windows.Forms.Padding(4)
        Me.treelistComponents.MinWidth = 24
        Me.treelistComponents.Name = "treelistComponents"
        Me.treelistComponents.OptionsBehavior.PopulateServiceColumns = True
        Me.treelistComponents.OptionsFilter.ShowAllValuesInFilterPopup = True
        Me.treelistComponents.OptionsMenu.EnableColumnMenu = False
        Me.treelistComponents.OptionsMenu.EnableFooterMenu = False
        Me.treelistComponents.OptionsMenu.ShowExpandCollapseItems = False
        Me.treelistComponents.OptionsPrint.PrintHorzLines = False
        Me.treelistComponents.OptionsPrint.PrintVertLines = False
        Me.treelistComponents.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.treelistComponents.OptionsView.AutoCalcPreviewLineCount = True
        Me.treelistComponents.OptionsView.FocusRectStyle = DevExpress.XtraTreeList.DrawFocusRectStyle.None
        Me.treelistComponents.OptionsView.ShowHorzLines = False
        Me.treelistComponents.OptionsView.ShowIndentAsRowStyle = True
        Me.treelistComponents.OptionsView.ShowIndicator = False
        Me.treelistComponents.OptionsView.ShowPreview = True
        Me.treelistComponents.OptionsView.ShowVertLines = False
        Me.treelistComponents.Size = New System.Drawing.Size(607, 161)
        Me.treelistComponents.StateImageList = Me.IMLTV
        Me.treelistComponents.TabIndex = 1
        Me.treelistComponents.TreeLevelWidth = 21
        '
        'colTreeComponentNumber
        '
        Me.colTreeComponentNumber.Caption = "Number"
        Me.colTreeComponentNumber.FieldName = "ComponentNumber"
        Me.colTreeComponentNumber.Fixed = DevExpress.XtraTreeList.Columns.FixedStyle.Left
        Me.colTreeComponentNumber.MinWidth = 200
        Me.colTreeComponentNumber.Name = "colTreeComponentNumber"
        Me.colTreeComponentNumber.OptionsColumn.AllowEdit = False
        Me.colTreeComponentNumber.OptionsColumn.AllowFocus = False
        Me.colTreeComponentNumber.OptionsColumn.AllowMove = False
        Me.colTreeComponentNumber.OptionsColumn.FixedWidth = True
        Me.colTreeComponentNumber.OptionsColumn.ReadOnly = True
        Me.colTreeComponentNumber.Visible = True
        Me.colTreeComponentNumber.VisibleIndex = 0
        Me.colTreeComponentNumber.Width = 221
        '
        'colTreeComponentTitleUni
        '
        Me.colTreeComponentTitleUni.Caption = "Title"
        Me.colTreeComponentTitleUni.FieldName = "ComponentTitleUni"
        Me.colTreeComponentTitleUni.MinWidth = 256
        Me.colTreeComponentTitleUni.Name = "colTreeComponentTitleUni"
        Me.colTreeComponentTitleUni.OptionsColumn.AllowEdit = False
        Me.colTreeComponentTitleUni.OptionsColumn.AllowFocus = False
        Me.colTreeComponentTitleUni.OptionsColumn.AllowMove = False
        Me.colTreeComponentTitleUni.OptionsColumn.AllowSort = False
        Me.colTreeComponentTitleUni.OptionsColumn.ReadOnly = True
        Me.colTreeComponentTitleUni.Visible = True
        Me.colTreeComponentTitleUni.VisibleIndex = 1
        Me.colTreeComponentTitleUni.Width = 1034
        '
        'colTreeComponentTitleEng
        '
        Me.colTreeComponentTitleEng.Caption = "Title English"
        Me.colTreeComponentTitleEng.FieldName = "ComponentTitleEng"
        Me.colTreeComponentTitleEng.MinWidth = 256
        Me.colTreeComponentTitleEng.Name = "colTreeComponentTitleEng"
        Me.colTreeComponentTitleEng.OptionsColumn.AllowEdit = False
        Me.colTreeComponentTitleEng.OptionsColumn.AllowFocus = False
        Me.colTreeComponentTitleEng.OptionsColumn.AllowMove = False
        Me.colTreeComponentTitleEng.OptionsColumn.AllowSort = False
        Me.colTreeComponentTitleEng.OptionsColumn.ReadOnly = True
        Me.colTreeComponentTitleEng.UnboundType = DevExpress.XtraTreeList.Data.UnboundColumnType.[String]
        Me.colTreeComponentTitleEng.Visible = True
        Me.colTreeComponentTitleEng.VisibleIndex = 2
        Me.colTreeComponentTitleEng.Width = 980
        '
        'colIsLocked
        '
        Me.colIsLocked.Caption = "Is Locked"
        Me.colIsLocked.FieldName = "IsLocked"
        Me.colIsLocked.MinWidth = 24
        Me.colIsLocked.Name = "colIsLocked"
        Me.colIsLocked.UnboundType = DevExpress.XtraTreeList.Data.UnboundColumnType.[Boolean]
        Me.colIsLocked.Width = 87
        '
        'colIsSpareComponent
        '
        Me.colIsSpareComponent.Caption = "Is spare component"
        Me.colIsSpareComponent.FieldName = "IsSpareComponent"
        Me.colIsSpareComponent.MinWidth = 24
        Me.colIsSpareComponent.Name = "colIsSpareComponent"
        Me.colIsSpareComponent.UnboundType = DevExpress.XtraTreeList.Data.UnboundColumnType.[Boolean]
        Me.colIsSpareComponent.Width = 87
        '
        'colComponentTreeItemStamp
        '
        Me.colComponentTreeItemStamp.Caption = "Item stamp"
        Me.colComponentTreeItemStamp.FieldName = "ItemStamp"
        Me.colComponentTreeItemStamp.MinWidth = 24
        Me.colComponentTreeItemStamp.Name = "colComponentTreeItemStamp"
        Me.colComponentTreeItemStamp.UnboundType = DevExpress.XtraTreeList.Data.UnboundColumnType.[String]
        Me.colComponentTreeItemStamp.Width = 87
        '
        'colDataIndex
        '
        Me.colDataIndex.Caption = "Data index"
        Me.colDataIndex.FieldName = "DataIndex"
        Me.colDataIndex.MinWidth = 24
        Me.colDataIndex.Name = "colDataIndex"
        Me.colDataIndex.UnboundType = DevExpress.XtraTreeList.Data.UnboundColumnType.[Integer]
        Me.colDataIndex.Width = 87
        '
        'colIsCriticalEquipmentComp
        '
        Me.colIsCriticalEquipmentComp.Caption = "Have parts"
        Me.colIsCriticalEquipmentComp.FieldName = "IsCriticalEquipment"
        Me.colIsCriticalEquipmentComp.MinWidth = 24
        Me.colIsCriticalEquipmentComp.Name = "colIsCriticalEquipmentComp"
        Me.colIsCriticalEquipmentComp.UnboundType = DevExpress.XtraTreeList.Data.UnboundColumnType.[Boolean]
        Me.colIsCriticalEquipmentComp.Width = 87
        '
        'popmnuComponents
        '
        Me.popmnuComponents.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuComponents.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewComponent, Me.popmnuViewSeparator, Me.popmnuNewItem, Me.EditComponent, Me.DeleteComponent, Me.popmnuComponentsSeparator, Me.AddToRequisitionOrder, Me.OutOfStock, Me.InventarisationOperation, Me.TransferLoanPart, Me.PrintLabels, Me.popmnuStockSeparator, Me.popmnuLock3Levels, Me.popmnuUnlock3Levels, Me.popmnuLockTree, Me.popmnuUnlockTree, Me.popmnuLockRoot, Me.popmnuUnlockRoot, Me.popmnuLockComponent, Me.popmnuUnlockComponent, Me.popmnuAdministratorSeparator, Me.NewPeriodicJob, Me.NewUnplannedJob, Me.popmnuJobsSeparator, Me.NewWorkOrderCOM, Me.ToolStripSeparator3, Me.ExchangeComponentCOM, Me.ReplaceComponentCOM, Me.CopyJobCOM, Me.PasteJobCOM, Me.ToolStripSeparator4, Me.CopyComponentCOM, Me.PasteComponentCOM})
        Me.popmnuComponents.Name = "popmnuComponents"
        Me.popmnuComponents.Size = New System.Drawing.Size(243, 750)
        '
        'ViewComponent
        '
        Me.ViewComponent.Image = My.Resources.Resources.Info_16
        Me.ViewComponent.Name = "ViewComponent"
        Me.ViewComponent.Size = New System.Drawing.Size(242, 26)
        Me.ViewComponent.Text = "View component"
        '
        'popmnuViewSeparator
        '
        Me.popmnuViewSeparator.Name = "popmnuViewSeparator"
        Me.popmnuViewSeparator.Size = New System.Drawing.Size(239, 6)
        '
        'popmnuNewItem
        '
        Me.popmnuNewItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewComponent, Me.NewPart})
        Me.popmnuNewItem.Name = "popmnuNewItem"
        Me.popmnuNewItem.Size = New System.Drawing.Size(242, 26)
        Me.popmnuNewItem.Text = "New component/part"
        '
        'NewComponent
        '
        Me.NewComponent.Image = My.Resources.Resources.FolderClosed_4_32
        Me.NewComponent.Name = "NewComponent"
        Me.NewComponent.Size = New System.Drawing.Size(170, 26)
        Me.NewComponent.Text = "Component"
        '
        'NewPart
        '
        Me.NewPart.Image = My.Resources.Resources.Tools_32
        Me.NewPart.Name = "NewPart"
        Me.NewPart.Size = New System.Drawing.Size(170, 26)
        Me.NewPart.Text = "Part"
        '
        'EditComponent
        '
        Me.EditComponent.Image = My.Resources.Resources.Wheel_16
        Me.EditComponent.Name = "EditComponent"
        Me.EditComponent.Size = New System.Drawing.Size(242, 26)
        Me.EditComponent.Text = "Edit component/part"
        '
        'DeleteComponent
        '
        Me.DeleteComponent.Image = My.Resources.Resources.Cross_32
        Me.DeleteComponent.Name = "DeleteComponent"
        Me.DeleteComponent.Size = New System.Drawing.Size(242, 26)
        Me.DeleteComponent.Text = "Delete component/part"
        '
        'popmnuComponentsSeparator
        '
        Me.popmnuComponentsSeparator.Name = "popmnuComponentsSeparator"
        Me.popmnuComponentsSeparator.Size = New System.Drawing.Size(239, 6)
        '
        'AddToRequisitionOrder
        '
        Me.AddToRequisitionOrder.Image = My.Resources.Resources.ROSingleNotSent_16
        Me.AddToRequisitionOrder.Name = "AddToRequisitionOrder"
        Me.AddToRequisitionOrder.Size = New System.Drawing.Size(242, 26)
        Me.AddToRequisitionOrder.Text = "Add to requisition order"
        '
        'OutOfStock
        '
        Me.OutOfStock.Image = My.Resources.Resources.OutOfStock_16
        Me.OutOfStock.Name = "OutOfStock"
        Me.OutOfStock.Size = New System.Drawing.Size(242, 26)
        Me.OutOfStock.Text = "Out of stock"
        '
        'InventarisationOperation
        '
        Me.InventarisationOperation.Image = My.Resources.Resources.InventarisationOperation_16
        Me.InventarisationOperation.Name = "InventarisationOperation"
        Me.InventarisationOperation.Size = New System.Drawing.Size(242, 26)
        Me.InventarisationOperation.Text = "Inventarisation in/out"
        '
        'TransferLoanPart
        '
        Me.TransferLoanPart.Image = My.Resources.Resources.Convert_16
        Me.TransferLoanPart.Name = "TransferLoanPart"
        Me.TransferLoanPart.Size = New System.Drawing.Size(242, 26)
        Me.TransferLoanPart.Text = "Transfer/loan part"
        '
        'PrintLabels
        '
        Me.PrintLabels.Image = My.Resources.Resources.PrintLabel_16
        Me.PrintLabels.Name = "PrintLabels"
        Me.PrintLabels.Size = New System.Drawing.Size(242, 26)
        Me.PrintLabels.Text = "Print labels"
        '
        'popmnuStockSeparator
        '
        Me.popmnuStockSeparator.Name = "popmnuStockSeparator"
        Me.popmnuStockSeparator.Size = New System.Drawing.Size(239, 6)
        '
        'popmnuLock3Levels
        '
        Me.popmnuLock3Levels.Image = My.Resources.Resources.LockSFI_32
        Me.popmnuLock3Levels.Name = "popmnuLock3Levels"
        Me.popmnuLock3Levels.Size = New System.Drawing.Size(242, 26)
        Me.popmnuLock3Levels.Text = "Lock 3 levels"
        '
        'popmnuUnlock3Levels
        '
        Me.popmnuUnlock3Levels.Name = "popmnuUnlock3Levels"
        Me.popmnuUnlock3Levels.Size = New System.Drawing.Size(242, 26)
        Me.popmnuUnlock3Levels.Text = "Unlock 3 levels"
        '
        'popmnuLockTree
        '
        Me.popmnuLockTree.Image = My.Resources.Resources.LockTree_32
        Me.popmnuLockTree.Name = "popmnuLockTree"
        Me.popmnuLockTree.Size = New System.Drawing.Size(242, 26)
        Me.popmnuLockTree.Text = "Lock tree"
        '
        'popmnuUnlockTree
        '
        Me.popmnuUnlockTree.Name = "popmnuUnlockTree"
        Me.popmnuUnlockTree.Size = New System.Drawing.Size(242, 26)
        Me.popmnuUnlockTree.Text = "Unlock tree"
        '
        'popmnuLockRoot
        '
        Me.popmnuLockRoot.Image = My.Resources.Resources.LockRoot_32
        Me.popmnuLockRoot.Name = "popmnuLockRoot"
        Me.popmnuLockRoot.Size = New System.Drawing.Size(242, 26)
        Me.popmnuLockRoot.Text = "Lock root"
        '
        'popmnuUnlockRoot
        '
        Me.popmnuUnlockRoot.Name = "popmnuUnlockRoot"
        Me.popmnuUnlockRoot.Size = New System.Drawing.Size(242, 26)
        Me.popmnuUnlockRoot.Text = "Unlock root"
        '
        'popmnuLockComponent
        '
        Me.popmnuLockComponent.Image = My.Resources.Resources.LockComponent_32
        Me.popmnuLockComponent.Name = "popmnuLockComponent"
        Me.popmnuLockComponent.Size = New System.Drawing.Size(242, 26)
        Me.popmnuLockComponent.Text = "Lock component"
        '
        'popmnuUnlockComponent
        '
        Me.popmnuUnlockComponent.Name = "popmnuUnlockComponent"
        Me.popmnuUnlockComponent.Size = New System.Drawing.Size(242, 26)
        Me.popmnuUnlockComponent.Text = "Unlock component"
        '
        'popmnuAdministratorSeparator
        '
        Me.popmnuAdministratorSeparator.Name = "popmnuAdministratorSeparator"
        Me.popmnuAdministratorSeparator.Size = New System.Drawing.Size(239, 6)
        '
        'NewPeriodicJob
        '
        Me.NewPeriodicJob.Image = My.Resources.Resources.Jobs_16
        Me.NewPeriodicJob.Name = "NewPeriodicJob"
        Me.NewPeriodicJob.Size = New System.Drawing.Size(242, 26)
        Me.NewPeriodicJob.Text = "New periodic job"
        '
        'NewUnplannedJob
        '
        Me.NewUnplannedJob.Image = My.Resources.Resources.ReportUnexpected_16
        Me.NewUnplannedJob.Name = "NewUnplannedJob"
        Me.NewUnplannedJob.Size = New System.Drawing.Size(242, 26)
        Me.NewUnplannedJob.Text = "Unplanned job report"
        '
        'popmnuJobsSeparator
        '
        Me.popmnuJobsSeparator.Name = "popmnuJobsSeparator"
        Me.popmnuJobsSeparator.Size = New System.Drawing.Size(239, 6)
        '
        'NewWorkOrderCOM
        '
        Me.NewWorkOrderCOM.Image = My.Resources.Resources.WOSingle_32
        Me.NewWorkOrderCOM.Name = "NewWorkOrderCOM"
        Me.NewWorkOrderCOM.Size = New System.Drawing.Size(242, 26)
        Me.NewWorkOrderCOM.Text = "New work order"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(239, 6)
        '
        'ExchangeComponentCOM
        '
        Me.ExchangeComponentCOM.Image = My.Resources.Resources.ReplaceComponent_32
        Me.ExchangeComponentCOM.Name = "ExchangeComponentCOM"
        Me.ExchangeComponentCOM.Size = New System.Drawing.Size(242, 26)
        Me.ExchangeComponentCOM.Text = "Exchange component"
        '
        'ReplaceComponentCOM
        '
        Me.ReplaceComponentCOM.Image = My.Resources.Resources.ComponentReplace_16
        Me.ReplaceComponentCOM.Name = "ReplaceComponentCOM"
        Me.ReplaceComponentCOM.Size = New System.Drawing.Size(242, 26)
        Me.ReplaceComponentCOM.Text = "Replace component"
        '
        'CopyJobCOM
        '
        Me.CopyJobCOM.Name = "CopyJobCOM"
        Me.CopyJobCOM.Size = New System.Drawing.Size(242, 26)
        Me.CopyJobCOM.Text = "Copy job"
        '
        'PasteJobCOM
        '
        Me.PasteJobCOM.Name = "PasteJobCOM"
        Me.PasteJobCOM.Size = New System.Drawing.Size(242, 26)
        Me.PasteJobCOM.Text = "Paste job"
        '
        'splitTables
        '
        Me.splitTables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitTables.Horizontal = False
        Me.splitTables.Location = New System.Drawing.Point(0, 0)
        Me.splitTables.Margin = New System.Windows.Forms.Padding(4)
        Me.splitTables.Name = "splitTables"
        '
        'splitTables.Panel1
        '
        Me.splitTables.Panel1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.splitTables.Panel1.AppearanceCaption.Options.UseFont = True
        Me.splitTables.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.[Default]
        Me.splitTables.Panel1.Controls.Add(Me.gridJobs)
        Me.splitTables.Panel1.MinSize = 120
        Me.splitTables.Panel1.ShowCaption = True
        Me.splitTables.Panel1.Text = "Periodic jobs"
        '
        'splitTables.Panel2
        '
        Me.splitTables.Panel2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.splitTables.Panel2.AppearanceCaption.Options.UseFont = True
        Me.splitTables.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.[Default]
        Me.splitTables.Panel2.Controls.Add(Me.tabOrders)
        Me.splitTables.Panel2.MinSize = 120
        Me.splitTables.Panel2.ShowCaption = True
        Me.splitTables.Panel2.Text = "Parts ,active orders"
        Me.splitTables.Size = New System.Drawing.Size(611, 669)
        Me.splitTables.SplitterPosition = 191
        Me.splitTables.TabIndex = 0
        Me.splitTables.Text = "SplitContainerControl1"
        '
        'gridJobs
        '
        Me.gridJobs.ContextMenuStrip = Me.popmnuJobs
        Me.gridJobs.DataSource = Me.ClsMAJobBindingSource
        Me.gridJobs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridJobs.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridJobs.Location = New System.Drawing.Point(0, 0)
        Me.gridJobs.MainView = Me.gviewMainViewJobs
        Me.gridJobs.Margin = New System.Windows.Forms.Padding(4)
        Me.gridJobs.Name = "gridJobs"
        Me.gridJobs.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit1, Me.RepositoryItemProgressBar1, Me.RepositoryItemTextEdit1})
        Me.gridJobs.Size = New System.Drawing.Size(607, 161)
        Me.gridJobs.TabIndex = 0
        Me.gridJobs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewJobs})
        '
        'popmnuJobs
        '
        Me.popmnuJobs.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuJobs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewJob, Me.ToolStripSeparator2, Me.NewJob, Me.EditJob, Me.DeleteJob})
        Me.popmnuJobs.Name = "popmnuJobs"
        Me.popmnuJobs.Size = New System.Drawing.Size(212, 114)
        '
        'ViewJob
        '
        Me.ViewJob.Image = My.Resources.Resources.Info_16
        Me.ViewJob.Name = "ViewJob"
        Me.ViewJob.Size = New System.Drawing.Size(211, 26)
        Me.ViewJob.Text = "View periodic job"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(208, 6)
        '
        'NewJob
        '
        Me.NewJob.Image = My.Resources.Resources.Jobs_16
        Me.NewJob.Name = "NewJob"
        Me.NewJob.Size = New System.Drawing.Size(211, 26)
        Me.NewJob.Text = "New peiodic job"
        '
        'EditJob
        '
        Me.EditJob.Image = My.Resources.Resources.Wheel_24
        Me.EditJob.Name = "EditJob"
        Me.EditJob.Size = New System.Drawing.Size(211, 26)
        Me.EditJob.Text = "Edit periodic job"
        '
        'DeleteJob
        '
        Me.DeleteJob.Image = My.Resources.Resources.Cross_32
        Me.DeleteJob.Name = "DeleteJob"
        Me.DeleteJob.Size = New System.Drawing.Size(211, 26)
        Me.DeleteJob.Text = "Delete periodic job"
        '
        'ClsMAJobBindingSource
        '
        Me.ClsMAJobBindingSource.DataSource = GetType(clsMAJob)
        '
        'gviewMainViewJobs
        '
        Me.gviewMainViewJobs.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainViewJobs.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainViewJobs.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainViewJobs.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainViewJobs.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.mycolIsCritical, Me.mycolIsConfirmRequired, Me.mycolIsAdvancedReport, Me.mycolTrends, Me.mycolIsRescheduled, Me.colCriticalEquipmentNumber, Me.mycolPercentGone, Me.mycolIsJobLayout, Me.colNumberJob, Me.mycolDue, Me.mycolLastReport, Me.mycolPeriod, Me.colTitleJob, Me.colIncharged, Me.colConfirmPosition, Me.colItemStamp, Me.colIsDeleted, Me.colIsReported, Me.colIsCriticalEquipment, Me.colIsConfirmRequired, Me.colCount, Me.colJobType, Me.colSurveyNumber, Me.colComponentItemStamp, Me.colComponentNumber, Me.colComponentTitle, Me.colComponentTitleEng, Me.colLayoutItemStamp, Me.colLayoutNumber, Me.colLayoutTitle, Me.colDepartment, Me.colDescription, Me.colPeriodType, Me.colPeriod, Me.colDueDate, Me.colDueRunHours, Me.colAdvanceDiffer, Me.colLastReportDate, Me.colLastReportRunHours, Me.colLastReportWeekNumber, Me.colRunHoursAlert, Me.colActualRunHours, Me.colPercentGone, Me.colAdvancedReportItemStamp, Me.colAdvancedReportTitle, Me.colAdvancedReportFile, Me.colMultireportMasterJob, Me.colAPNCode, Me.colAPNUnit, Me.colAPNRangeL, Me.colAPNRangeH, Me.colAPNLocation, Me.colAPNNumber, Me.colAPNFunction, Me.colDeviceTitle, Me.colConnectionString, Me.colVesselsConnectionString, Me.colIsActive})
        Me.gviewMainViewJobs.DetailHeight = 431
        GridFormatRule1.ApplyToRow = True
        GridFormatRule1.Column = Me.colIsActive
        GridFormatRule1.Name = "Format0"
        FormatConditionRuleValue1.Appearance.ForeColor = System.Drawing.Color.Gray
        FormatConditionRuleValue1.Appearance.Options.UseForeColor = True
        FormatConditionRuleValue1.Condition = DevExpress.XtraEditors.FormatCondition.Equal
        FormatConditionRuleValue1.Value1 = False
        GridFormatRule1.Rule = FormatConditionRuleValue1
        Me.gviewMainViewJobs.FormatRules.Add(GridFormatRule1)
        Me.gviewMainViewJobs.GridControl = Me.gridJobs
        Me.gviewMainViewJobs.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Never
        Me.gviewMainViewJobs.Images = Me.IMLTV
        Me.gviewMainViewJobs.Name = "gviewMainViewJobs"
        Me.gviewMainViewJobs.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewJobs.OptionsFind.AllowFindPanel = False
        Me.gviewMainViewJobs.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainViewJobs.OptionsMenu.EnableFooterMenu = False
        Me.gviewMainViewJobs.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewJobs.OptionsSelection.UseIndicatorForSelection = False
        Me.gviewMainViewJobs.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        Me.gviewMainViewJobs.OptionsView.RowAutoHeight = True
        Me.gviewMainViewJobs.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewJobs.OptionsView.ShowIndicator = False
        '
        'mycolIsCritical
        '
        Me.mycolIsCritical.Caption = " "
        Me.mycolIsCritical.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolIsCritical.FieldName = "mycolIsCritical"
        Me.mycolIsCritical.ImageOptions.ImageIndex = 8
        Me.mycolIsCritical.MaxWidth = 35
        Me.mycolIsCritical.MinWidth = 35
        Me.mycolIsCritical.Name = "mycolIsCritical"
        Me.mycolIsCritical.OptionsColumn.AllowEdit = False
        Me.mycolIsCritical.OptionsColumn.AllowFocus = False
        Me.mycolIsCritical.OptionsColumn.AllowMove = False
        Me.mycolIsCritical.OptionsColumn.AllowShowHide = False
        Me.mycolIsCritical.OptionsColumn.AllowSize = False
        Me.mycolIsCritical.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsCritical.OptionsColumn.FixedWidth = True
        Me.mycolIsCritical.OptionsColumn.ReadOnly = True
        Me.mycolIsCritical.OptionsColumn.TabStop = False
        Me.mycolIsCritical.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsCritical.OptionsFilter.AllowFilter = False
        Me.mycolIsCritical.ToolTip = "Critical equipment job"
        Me.mycolIsCritical.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsCritical.Visible = True
        Me.mycolIsCritical.VisibleIndex = 0
        Me.mycolIsCritical.Width = 35
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        '
        'mycolIsConfirmRequired
        '
        Me.mycolIsConfirmRequired.Caption = " "
        Me.mycolIsConfirmRequired.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolIsConfirmRequired.FieldName = "mycolIsConfirmRequired"
        Me.mycolIsConfirmRequired.ImageOptions.ImageIndex = 26
        Me.mycolIsConfirmRequired.MaxWidth = 35
        Me.mycolIsConfirmRequired.MinWidth = 35
        Me.mycolIsConfirmRequired.Name = "mycolIsConfirmRequired"
        Me.mycolIsConfirmRequired.OptionsColumn.AllowEdit = False
        Me.mycolIsConfirmRequired.OptionsColumn.AllowFocus = False
        Me.mycolIsConfirmRequired.OptionsColumn.AllowMove = False
        Me.mycolIsConfirmRequired.OptionsColumn.AllowShowHide = False
        Me.mycolIsConfirmRequired.OptionsColumn.AllowSize = False
        Me.mycolIsConfirmRequired.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsConfirmRequired.OptionsColumn.FixedWidth = True
        Me.mycolIsConfirmRequired.OptionsColumn.ReadOnly = True
        Me.mycolIsConfirmRequired.OptionsColumn.TabStop = False
        Me.mycolIsConfirmRequired.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsConfirmRequired.OptionsFilter.AllowFilter = False
        Me.mycolIsConfirmRequired.ToolTip = "Job report confirm required"
        Me.mycolIsConfirmRequired.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsConfirmRequired.Visible = True
        Me.mycolIsConfirmRequired.VisibleIndex = 1
        Me.mycolIsConfirmRequired.Width = 35
        '
        'mycolIsAdvancedReport
        '
        Me.mycolIsAdvancedReport.Caption = " "
        Me.mycolIsAdvancedReport.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolIsAdvancedReport.FieldName = "mycolIsAdvancedReport"
        Me.mycolIsAdvancedReport.ImageOptions.ImageIndex = 27
        Me.mycolIsAdvancedReport.MaxWidth = 35
        Me.mycolIsAdvancedReport.MinWidth = 35
        Me.mycolIsAdvancedReport.Name = "mycolIsAdvancedReport"
        Me.mycolIsAdvancedReport.OptionsColumn.AllowEdit = False
        Me.mycolIsAdvancedReport.OptionsColumn.AllowFocus = False
        Me.mycolIsAdvancedReport.OptionsColumn.AllowMove = False
        Me.mycolIsAdvancedReport.OptionsColumn.AllowShowHide = False
        Me.mycolIsAdvancedReport.OptionsColumn.AllowSize = False
        Me.mycolIsAdvancedReport.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsAdvancedReport.OptionsColumn.FixedWidth = True
        Me.mycolIsAdvancedReport.OptionsColumn.ReadOnly = True
        Me.mycolIsAdvancedReport.OptionsColumn.TabStop = False
        Me.mycolIsAdvancedReport.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsAdvancedReport.OptionsFilter.AllowFilter = False
        Me.mycolIsAdvancedReport.ToolTip = "Job based on advanced report"
        Me.mycolIsAdvancedReport.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsAdvancedReport.Visible = True
        Me.mycolIsAdvancedReport.VisibleIndex = 2
        Me.mycolIsAdvancedReport.Width = 35
        '
        'mycolTrends
        '
        Me.mycolTrends.Caption = " "
        Me.mycolTrends.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolTrends.FieldName = "mycolHaveTrends"
        Me.mycolTrends.ImageOptions.ImageIndex = 62
        Me.mycolTrends.MaxWidth = 35
        Me.mycolTrends.MinWidth = 35
        Me.mycolTrends.Name = "mycolTrends"
        Me.mycolTrends.OptionsColumn.AllowEdit = False
        Me.mycolTrends.OptionsColumn.AllowFocus = False
        Me.mycolTrends.OptionsColumn.AllowMove = False
        Me.mycolTrends.OptionsColumn.AllowShowHide = False
        Me.mycolTrends.OptionsColumn.AllowSize = False
        Me.mycolTrends.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolTrends.OptionsColumn.FixedWidth = True
        Me.mycolTrends.OptionsColumn.ReadOnly = True
        Me.mycolTrends.OptionsColumn.TabStop = False
        Me.mycolTrends.OptionsFilter.AllowAutoFilter = False
        Me.mycolTrends.OptionsFilter.AllowFilter = False
        Me.mycolTrends.ToolTip = "Job has trends"
        Me.mycolTrends.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolTrends.Visible = True
        Me.mycolTrends.VisibleIndex = 3
        Me.mycolTrends.Width = 35
        '
        'mycolIsRescheduled
        '
        Me.mycolIsRescheduled.Caption = " "
        Me.mycolIsRescheduled.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolIsRescheduled.FieldName = "mycolIsRescheduled"
        Me.mycolIsRescheduled.ImageOptions.ImageIndex = 28
        Me.mycolIsRescheduled.MaxWidth = 35
        Me.mycolIsRescheduled.MinWidth = 35
        Me.mycolIsRescheduled.Name = "mycolIsRescheduled"
        Me.mycolIsRescheduled.OptionsColumn.AllowEdit = False
        Me.mycolIsRescheduled.OptionsColumn.AllowFocus = False
        Me.mycolIsRescheduled.OptionsColumn.AllowMove = False
        Me.mycolIsRescheduled.OptionsColumn.AllowShowHide = False
        Me.mycolIsRescheduled.OptionsColumn.AllowSize = False
        Me.mycolIsRescheduled.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsRescheduled.OptionsColumn.FixedWidth = True
        Me.mycolIsRescheduled.OptionsColumn.ReadOnly = True
        Me.mycolIsRescheduled.OptionsColumn.TabStop = False
        Me.mycolIsRescheduled.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsRescheduled.OptionsFilter.AllowFilter = False
        Me.mycolIsRescheduled.ToolTip = "Job rescheduled"
        Me.mycolIsRescheduled.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsRescheduled.Visible = True
        Me.mycolIsRescheduled.VisibleIndex = 4
        Me.mycolIsRescheduled.Width = 35
        '
        'colCriticalEquipmentNumber
        '
        Me.colCriticalEquipmentNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colCriticalEquipmentNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCriticalEquipmentNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colCriticalEquipmentNumber.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCriticalEquipmentNumber.Caption = "Critical equipm."
        Me.colCriticalEquipmentNumber.FieldName = "CriticalEquipmentNumber"
        Me.colCriticalEquipmentNumber.MaxWidth = 94
        Me.colCriticalEquipmentNumber.MinWidth = 94
        Me.colCriticalEquipmentNumber.Name = "colCriticalEquipmentNumber"
        Me.colCriticalEquipmentNumber.OptionsColumn.AllowEdit = False
        Me.colCriticalEquipmentNumber.OptionsColumn.AllowFocus = False
        Me.colCriticalEquipmentNumber.OptionsColumn.AllowMove = False
        Me.colCriticalEquipmentNumber.OptionsColumn.AllowSize = False
        Me.colCriticalEquipmentNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCriticalEquipmentNumber.OptionsColumn.FixedWidth = True
        Me.colCriticalEquipmentNumber.OptionsColumn.ReadOnly = True
        Me.colCriticalEquipmentNumber.OptionsColumn.TabStop = False
        Me.colCriticalEquipmentNumber.OptionsFilter.AllowAutoFilter = False
        Me.colCriticalEquipmentNumber.OptionsFilter.AllowFilter = False
        Me.colCriticalEquipmentNumber.Visible = True
        Me.colCriticalEquipmentNumber.VisibleIndex = 6
        Me.colCriticalEquipmentNumber.Width = 94
        '
        'mycolPercentGone
        '
        Me.mycolPercentGone.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolPercentGone.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolPercentGone.Caption = "Gone [%]"
        Me.mycolPercentGone.ColumnEdit = Me.RepositoryItemProgressBar1
        Me.mycolPercentGone.FieldName = "mycolPercentGone"
        Me.mycolPercentGone.MinWidth = 87
        Me.mycolPercentGone.Name = "mycolPercentGone"
        Me.mycolPercentGone.OptionsColumn.AllowEdit = False
        Me.mycolPercentGone.OptionsColumn.AllowFocus = False
        Me.mycolPercentGone.OptionsColumn.AllowMove = False
        Me.mycolPercentGone.OptionsColumn.AllowShowHide = False
        Me.mycolPercentGone.OptionsColumn.AllowSize = False
        Me.mycolPercentGone.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolPercentGone.OptionsColumn.FixedWidth = True
        Me.mycolPercentGone.OptionsColumn.ReadOnly = True
        Me.mycolPercentGone.OptionsColumn.TabStop = False
        Me.mycolPercentGone.OptionsFilter.AllowAutoFilter = False
        Me.mycolPercentGone.OptionsFilter.AllowFilter = False
        Me.mycolPercentGone.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolPercentGone.Visible = True
        Me.mycolPercentGone.VisibleIndex = 5
        Me.mycolPercentGone.Width = 87
        '
        'RepositoryItemProgressBar1
        '
        Me.RepositoryItemProgressBar1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemProgressBar1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D
        Me.RepositoryItemProgressBar1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RepositoryItemProgressBar1.Name = "RepositoryItemProgressBar1"
        Me.RepositoryItemProgressBar1.PercentView = False
        Me.RepositoryItemProgressBar1.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.RepositoryItemProgressBar1.ReadOnly = True
        Me.RepositoryItemProgressBar1.ShowTitle = True
        Me.RepositoryItemProgressBar1.Step = 1
        '
        'mycolIsJobLayout
        '
        Me.mycolIsJobLayout.Caption = "Layout"
        Me.mycolIsJobLayout.FieldName = "mycolIsJobLayout"
        Me.mycolIsJobLayout.ImageOptions.ImageIndex = 29
        Me.mycolIsJobLayout.MinWidth = 70
        Me.mycolIsJobLayout.Name = "mycolIsJobLayout"
        Me.mycolIsJobLayout.OptionsColumn.AllowEdit = False
        Me.mycolIsJobLayout.OptionsColumn.AllowFocus = False
        Me.mycolIsJobLayout.OptionsColumn.AllowMove = False
        Me.mycolIsJobLayout.OptionsColumn.AllowShowHide = False
        Me.mycolIsJobLayout.OptionsColumn.AllowSize = False
        Me.mycolIsJobLayout.OptionsColumn.FixedWidth = True
        Me.mycolIsJobLayout.OptionsColumn.ReadOnly = True
        Me.mycolIsJobLayout.OptionsColumn.TabStop = False
        Me.mycolIsJobLayout.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolIsJobLayout.Width = 70
        '
        'colNumberJob
        '
        Me.colNumberJob.AppearanceCell.Options.UseTextOptions = True
        Me.colNumberJob.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNumberJob.AppearanceHeader.Options.UseTextOptions = True
        Me.colNumberJob.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNumberJob.Caption = "Number"
        Me.colNumberJob.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.colNumberJob.FieldName = "JobNumber"
        Me.colNumberJob.MinWidth = 76
        Me.colNumberJob.Name = "colNumberJob"
        Me.colNumberJob.OptionsColumn.AllowMove = False
        Me.colNumberJob.OptionsColumn.AllowShowHide = False
        Me.colNumberJob.OptionsColumn.AllowSize = False
        Me.colNumberJob.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colNumberJob.OptionsColumn.FixedWidth = True
        Me.colNumberJob.OptionsColumn.ReadOnly = True
        Me.colNumberJob.OptionsFilter.AllowAutoFilter = False
        Me.colNumberJob.OptionsFilter.AllowFilter = False
        Me.colNumberJob.Visible = True
        Me.colNumberJob.VisibleIndex = 7
        Me.colNumberJob.Width = 76
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'mycolDue
        '
        Me.mycolDue.AppearanceCell.Options.UseTextOptions = True
        Me.mycolDue.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolDue.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolDue.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolDue.Caption = "Due date/hours"
        Me.mycolDue.FieldName = "mycolDue"
        Me.mycolDue.MinWidth = 105
        Me.mycolDue.Name = "mycolDue"
        Me.mycolDue.OptionsColumn.AllowEdit = False
        Me.mycolDue.OptionsColumn.AllowFocus = False
        Me.mycolDue.OptionsColumn.AllowMove = False
        Me.mycolDue.OptionsColumn.AllowShowHide = False
        Me.mycolDue.OptionsColumn.AllowSize = False
        Me.mycolDue.OptionsColumn.FixedWidth = True
        Me.mycolDue.OptionsColumn.ReadOnly = True
        Me.mycolDue.OptionsColumn.TabStop = False
        Me.mycolDue.OptionsFilter.AllowAutoFilter = False
        Me.mycolDue.OptionsFilter.AllowFilter = False
        Me.mycolDue.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolDue.Visible = True
        Me.mycolDue.VisibleIndex = 8
        Me.mycolDue.Width = 105
        '
        'mycolLastReport
        '
        Me.mycolLastReport.AppearanceCell.Options.UseTextOptions = True
        Me.mycolLastReport.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolLastReport.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolLastReport.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolLastReport.Caption = "Last report"
        Me.mycolLastReport.FieldName = "mycolLastReport"
        Me.mycolLastReport.MaxWidth = 105
        Me.mycolLastReport.MinWidth = 105
        Me.mycolLastReport.Name = "mycolLastReport"
        Me.mycolLastReport.OptionsColumn.AllowEdit = False
        Me.mycolLastReport.OptionsColumn.AllowFocus = False
        Me.mycolLastReport.OptionsColumn.AllowMove = False
        Me.mycolLastReport.OptionsColumn.AllowSize = False
        Me.mycolLastReport.OptionsColumn.FixedWidth = True
        Me.mycolLastReport.OptionsColumn.ReadOnly = True
        Me.mycolLastReport.OptionsColumn.TabStop = False
        Me.mycolLastReport.OptionsFilter.AllowAutoFilter = False
        Me.mycolLastReport.OptionsFilter.AllowFilter = False
        Me.mycolLastReport.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolLastReport.Visible = True
        Me.mycolLastReport.VisibleIndex = 9
        Me.mycolLastReport.Width = 105
        '
        'mycolPeriod
        '
        Me.mycolPeriod.AppearanceCell.Options.UseTextOptions = True
        Me.mycolPeriod.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolPeriod.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolPeriod.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolPeriod.Caption = "Period"
        Me.mycolPeriod.FieldName = "mycolPeriod"
        Me.mycolPeriod.MaxWidth = 70
        Me.mycolPeriod.MinWidth = 70
        Me.mycolPeriod.Name = "mycolPeriod"
        Me.mycolPeriod.OptionsColumn.AllowEdit = False
        Me.mycolPeriod.OptionsColumn.AllowFocus = False
        Me.mycolPeriod.OptionsColumn.AllowMove = False
        Me.mycolPeriod.OptionsColumn.AllowSize = False
        Me.mycolPeriod.OptionsColumn.FixedWidth = True
        Me.mycolPeriod.OptionsColumn.ReadOnly = True
        Me.mycolPeriod.OptionsColumn.TabStop = False
        Me.mycolPeriod.OptionsFilter.AllowAutoFilter = False
        Me.mycolPeriod.OptionsFilter.AllowFilter = False
        Me.mycolPeriod.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolPeriod.Visible = True
        Me.mycolPeriod.VisibleIndex = 10
        Me.mycolPeriod.Width = 70
        '
        'colTitleJob
        '
        Me.colTitleJob.Caption = "Title"
        Me.colTitleJob.FieldName = "JobTitle"
        Me.colTitleJob.MinWidth = 234
        Me.colTitleJob.Name = "colTitleJob"
        Me.colTitleJob.OptionsColumn.AllowEdit = False
        Me.colTitleJob.OptionsColumn.AllowFocus = False
        Me.colTitleJob.OptionsColumn.AllowMove = False
        Me.colTitleJob.OptionsColumn.AllowShowHide = False
        Me.colTitleJob.OptionsColumn.ReadOnly = True
        Me.colTitleJob.OptionsColumn.TabStop = False
        Me.colTitleJob.OptionsFilter.AllowAutoFilter = False
        Me.colTitleJob.OptionsFilter.AllowFilter = False
        Me.colTitleJob.Visible = True
        Me.colTitleJob.VisibleIndex = 11
        Me.colTitleJob.Width = 234
        '
        'colIncharged
        '
        Me.colIncharged.Caption = "Incharged"
        Me.colIncharged.FieldName = "Incharged"
        Me.colIncharged.MaxWidth = 116
        Me.colIncharged.MinWidth = 116
        Me.colIncharged.Name = "colIncharged"
        Me.colIncharged.OptionsColumn.AllowEdit = False
        Me.colIncharged.OptionsColumn.AllowFocus = False
        Me.colIncharged.OptionsColumn.AllowMove = False
        Me.colIncharged.OptionsColumn.AllowShowHide = False
        Me.colIncharged.OptionsColumn.AllowSize = False
        Me.colIncharged.OptionsColumn.FixedWidth = True
        Me.colIncharged.OptionsColumn.ReadOnly = True
        Me.colIncharged.OptionsColumn.TabStop = False
        Me.colIncharged.OptionsFilter.AllowAutoFilter = False
        Me.colIncharged.OptionsFilter.AllowFilter = False
        Me.colIncharged.Visible = True
        Me.colIncharged.VisibleIndex = 12
        Me.colIncharged.Width = 116
        '
        'colConfirmPosition
        '
        Me.colConfirmPosition.Caption = "Confirm position"
        Me.colConfirmPosition.FieldName = "ConfirmPosition"
        Me.colConfirmPosition.MinWidth = 140
        Me.colConfirmPosition.Name = "colConfirmPosition"
        Me.colConfirmPosition.OptionsColumn.AllowEdit = False
        Me.colConfirmPosition.OptionsColumn.AllowFocus = False
        Me.colConfirmPosition.OptionsColumn.AllowMove = False
        Me.colConfirmPosition.OptionsColumn.AllowShowHide = False
        Me.colConfirmPosition.OptionsColumn.AllowSize = False
        Me.colConfirmPosition.OptionsColumn.FixedWidth = True
        Me.colConfirmPosition.OptionsColumn.ReadOnly = True
        Me.colConfirmPosition.OptionsColumn.TabStop = False
        Me.colConfirmPosition.Width = 140
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 24
        '
        'colIsDeleted
        '
        Me.colIsDeleted.FieldName = "IsDeleted"
        Me.colIsDeleted.MinWidth = 24
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.Width = 24
        '
        'colIsReported
        '
        Me.colIsReported.FieldName = "IsReported"
        Me.colIsReported.MinWidth = 24
        Me.colIsReported.Name = "colIsReported"
        Me.colIsReported.Width = 24
        '
        'colIsCriticalEquipment
        '
        Me.colIsCriticalEquipment.FieldName = "IsCriticalEquipment"
        Me.colIsCriticalEquipment.MinWidth = 24
        Me.colIsCriticalEquipment.Name = "colIsCriticalEquipment"
        Me.colIsCriticalEquipment.Width = 24
        '
        'colIsConfirmRequired
        '
        Me.colIsConfirmRequired.FieldName = "IsConfirmRequired"
        Me.colIsConfirmRequired.MinWidth = 24
        Me.colIsConfirmRequired.Name = "colIsConfirmRequired"
        Me.colIsConfirmRequired.Width = 24
        '
        'colCount
        '
        Me.colCount.FieldName = "Count"
        Me.colCount.MinWidth = 24
        Me.colCount.Name = "colCount"
        Me.colCount.Width = 24
        '
        'colJobType
        '
        Me.colJobType.FieldName = "JobType"
        Me.colJobType.MinWidth = 24
        Me.colJobType.Name = "colJobType"
        Me.colJobType.Width = 24
        '
        'colSurveyNumber
        '
        Me.colSurveyNumber.FieldName = "SurveyNumber"
        Me.colSurveyNumber.MinWidth = 24
        Me.colSurveyNumber.Name = "colSurveyNumber"
        Me.colSurveyNumber.Width = 24
        '
        'colComponentItemStamp
        '
        Me.colComponentItemStamp.FieldName = "ComponentItemStamp"
        Me.colComponentItemStamp.MinWidth = 24
        Me.colComponentItemStamp.Name = "colComponentItemStamp"
        Me.colComponentItemStamp.Width = 24
        '
        'colComponentNumber
        '
        Me.colComponentNumber.FieldName = "ComponentNumber"
        Me.colComponentNumber.MinWidth = 24
        Me.colComponentNumber.Name = "colComponentNumber"
        Me.colComponentNumber.Width = 24
        '
        'colComponentTitle
        '
        Me.colComponentTitle.FieldName = "ComponentTitle"
        Me.colComponentTitle.MinWidth = 24
        Me.colComponentTitle.Name = "colComponentTitle"
        Me.colComponentTitle.Width = 24
        '
        'colComponentTitleEng
        '
        Me.colComponentTitleEng.FieldName = "ComponentTitleEng"
        Me.colComponentTitleEng.MinWidth = 24
        Me.colComponentTitleEng.Name = "colComponentTitleEng"
        Me.colComponentTitleEng.Width = 24
        '
        'colLayoutItemStamp
        '
        Me.colLayoutItemStamp.FieldName = "LayoutItemStamp"
        Me.colLayoutItemStamp.MinWidth = 24
        Me.colLayoutItemStamp.Name = "colLayoutItemStamp"
        Me.colLayoutItemStamp.Width = 24
        '
        'colLayoutNumber
        '
        Me.colLayoutNumber.FieldName = "LayoutNumber"
        Me.colLayoutNumber.MinWidth = 24
        Me.colLayoutNumber.Name = "colLayoutNumber"
        Me.colLayoutNumber.Width = 24
        '
        'colLayoutTitle
        '
        Me.colLayoutTitle.FieldName = "LayoutTitle"
        Me.colLayoutTitle.MinWidth = 24
        Me.colLayoutTitle.Name = "colLayoutTitle"
        Me.colLayoutTitle.Width = 24
        '
        'colDepartment
        '
        Me.colDepartment.FieldName = "Department"
        Me.colDepartment.MinWidth = 24
        Me.colDepartment.Name = "colDepartment"
        Me.colDepartment.Width = 24
        '
        'colDescription
        '
        Me.colDescription.FieldName = "Description"
        Me.colDescription.MinWidth = 24
        Me.colDescription.Name = "colDescription"
        Me.colDescription.Width = 24
        '
        'colPeriodType
        '
        Me.colPeriodType.FieldName = "PeriodType"
        Me.colPeriodType.MinWidth = 24
        Me.colPeriodType.Name = "colPeriodType"
        Me.colPeriodType.Width = 24
        '
        'colPeriod
        '
        Me.colPeriod.FieldName = "Period"
        Me.colPeriod.MinWidth = 24
        Me.colPeriod.Name = "colPeriod"
        Me.colPeriod.Width = 24
        '
        'colDueDate
        '
        Me.colDueDate.FieldName = "DueDate"
        Me.colDueDate.MinWidth = 24
        Me.colDueDate.Name = "colDueDate"
        Me.colDueDate.Width = 24
        '
        'colDueRunHours
        '
        Me.colDueRunHours.FieldName = "DueRunHours"
        Me.colDueRunHours.MinWidth = 24
        Me.colDueRunHours.Name = "colDueRunHours"
        Me.colDueRunHours.Width = 24
        '
        'colAdvanceDiffer
        '
        Me.colAdvanceDiffer.FieldName = "AdvanceDiffer"
        Me.colAdvanceDiffer.MinWidth = 24
        Me.colAdvanceDiffer.Name = "colAdvanceDiffer"
        Me.colAdvanceDiffer.Width = 24
        '
        'colLastReportDate
        '
        Me.colLastReportDate.FieldName = "LastReportDate"
        Me.colLastReportDate.MinWidth = 24
        Me.colLastReportDate.Name = "colLastReportDate"
        Me.colLastReportDate.Width = 24
        '
        'colLastReportRunHours
        '
        Me.colLastReportRunHours.FieldName = "LastReportRunHours"
        Me.colLastReportRunHours.MinWidth = 24
        Me.colLastReportRunHours.Name = "colLastReportRunHours"
        Me.colLastReportRunHours.Width = 24
        '
        'colLastReportWeekNumber
        '
        Me.colLastReportWeekNumber.FieldName = "LastReportWeekNumber"
        Me.colLastReportWeekNumber.MinWidth = 24
        Me.colLastReportWeekNumber.Name = "colLastReportWeekNumber"
        Me.colLastReportWeekNumber.Width = 24
        '
        'colRunHoursAlert
        '
        Me.colRunHoursAlert.FieldName = "RunHoursAlert"
        Me.colRunHoursAlert.MinWidth = 24
        Me.colRunHoursAlert.Name = "colRunHoursAlert"
        Me.colRunHoursAlert.Width = 24
        '
        'colActualRunHours
        '
        Me.colActualRunHours.FieldName = "ActualRunHours"
        Me.colActualRunHours.MinWidth = 24
        Me.colActualRunHours.Name = "colActualRunHours"
        Me.colActualRunHours.Width = 24
        '
        'colPercentGone
        '
        Me.colPercentGone.FieldName = "PercentGone"
        Me.colPercentGone.MinWidth = 24
        Me.colPercentGone.Name = "colPercentGone"
        Me.colPercentGone.Width = 24
        '
        'colAdvancedReportItemStamp
        '
        Me.colAdvancedReportItemStamp.FieldName = "AdvancedReportItemStamp"
        Me.colAdvancedReportItemStamp.MinWidth = 24
        Me.colAdvancedReportItemStamp.Name = "colAdvancedReportItemStamp"
        Me.colAdvancedReportItemStamp.Width = 24
        '
        'colAdvancedReportTitle
        '
        Me.colAdvancedReportTitle.FieldName = "AdvancedReportTitle"
        Me.colAdvancedReportTitle.MinWidth = 24
        Me.colAdvancedReportTitle.Name = "colAdvancedReportTitle"
        Me.colAdvancedReportTitle.Width = 24
        '
        'colAdvancedReportFile
        '
        Me.colAdvancedReportFile.FieldName = "AdvancedReportFile"
        Me.colAdvancedReportFile.MinWidth = 24
        Me.colAdvancedReportFile.Name = "colAdvancedReportFile"
        Me.colAdvancedReportFile.Width = 24
        '
        'colMultireportMasterJob
        '
        Me.colMultireportMasterJob.FieldName = "MultireportMasterJob"
        Me.colMultireportMasterJob.MinWidth = 24
        Me.colMultireportMasterJob.Name = "colMultireportMasterJob"
        Me.colMultireportMasterJob.Width = 24
        '
        'colAPNCode
        '
        Me.colAPNCode.FieldName = "APNCode"
        Me.colAPNCode.MinWidth = 24
        Me.colAPNCode.Name = "colAPNCode"
        Me.colAPNCode.Width = 24
        '
        'colAPNUnit
        '
        Me.colAPNUnit.FieldName = "APNUnit"
        Me.colAPNUnit.MinWidth = 24
        Me.colAPNUnit.Name = "colAPNUnit"
        Me.colAPNUnit.Width = 24
        '
        'colAPNRangeL
        '
        Me.colAPNRangeL.FieldName = "APNRangeL"
        Me.colAPNRangeL.MinWidth = 24
        Me.colAPNRangeL.Name = "colAPNRangeL"
        Me.colAPNRangeL.Width = 24
        '
        'colAPNRangeH
        '
        Me.colAPNRangeH.FieldName = "APNRangeH"
        Me.colAPNRangeH.MinWidth = 24
        Me.colAPNRangeH.Name = "colAPNRangeH"
        Me.colAPNRangeH.Width = 24
        '
        'colAPNLocation
        '
        Me.colAPNLocation.FieldName = "APNLocation"
        Me.colAPNLocation.MinWidth = 24
        Me.colAPNLocation.Name = "colAPNLocation"
        Me.colAPNLocation.Width = 24
        '
        'colAPNNumber
        '
        Me.colAPNNumber.FieldName = "APNNumber"
        Me.colAPNNumber.MinWidth = 24
        Me.colAPNNumber.Name = "colAPNNumber"
        Me.colAPNNumber.Width = 24
        '
        'colAPNFunction
        '
        Me.colAPNFunction.FieldName = "APNFunction"
        Me.colAPNFunction.MinWidth = 24
        Me.colAPNFunction.Name = "colAPNFunction"
        Me.colAPNFunction.Width = 24
        '
        'colDeviceTitle
        '
        Me.colDeviceTitle.FieldName = "DeviceTitle"
        Me.colDeviceTitle.MinWidth = 24
        Me.colDeviceTitle.Name = "colDeviceTitle"
        Me.colDeviceTitle.Width = 24
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 24
        '
        'colVesselsConnectionString
        '
        Me.colVesselsConnectionString.FieldName = "VesselsConnectionString"
        Me.colVesselsConnectionString.MinWidth = 24
        Me.colVesselsConnectionString.Name = "colVesselsConnectionString"
        Me.colVesselsConnectionString.Width = 24
        '
        'tabOrders
        '
        Me.tabOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabOrders.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Top
        Me.tabOrders.Images = Me.IMLTABS
        Me.tabOrders.Location = New System.Drawing.Point(0, 0)
        Me.tabOrders.Margin = New System.Windows.Forms.Padding(4)
        Me.tabOrders.Name = "tabOrders"
        Me.tabOrders.SelectedTabPage = Me.tabItemSP
        Me.tabOrders.Size = New System.Drawing.Size(607, 436)
    End Sub

End Class
