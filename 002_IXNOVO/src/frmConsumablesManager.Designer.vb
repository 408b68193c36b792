<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsumablesManager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsumablesManager))
        Dim StyleFormatCondition1 As DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition = New DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.myColGCNumberLenght = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.splitBase = New DevExpress.XtraEditors.SplitContainerControl()
        Me.gboxConsumableGroups = New DevExpress.XtraEditors.GroupControl()
        Me.treelistCG = New DevExpress.XtraTreeList.TreeList()
        Me.colItemStamp = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colGroupNumber = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colGroupTitle = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colRemarks = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colVesselsConnectionString = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.myColCGNumberName = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.gridC = New DevExpress.XtraGrid.GridControl()
        Me.popmnuConsumables = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewConsumable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewConsumable = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditConsumable = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteConsumable = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsOrderReasonRequired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsOriginalConsumable = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.myColIsOriginalConsumable = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIcons = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.myColIsOrderingReasonRequired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConsumableNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colConsumableTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnitTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRemarksC = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEditDetails = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colUnitItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnitDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnitPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnitPriceCurrency = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVesselsConnectionString1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ClsPOConsumableGroupListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ClsPOConsumableListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.printsysConsumables = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkConsumables = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitBase.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitBase.Panel1.SuspendLayout()
        CType(Me.splitBase.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitBase.Panel2.SuspendLayout()
        Me.splitBase.SuspendLayout()
        CType(Me.gboxConsumableGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxConsumableGroups.SuspendLayout()
        CType(Me.treelistCG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.gridC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuConsumables.SuspendLayout()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEditDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsPOConsumableGroupListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsPOConsumableListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysConsumables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkConsumables.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'myColGCNumberLenght
        '
        Me.myColGCNumberLenght.Caption = " "
        Me.myColGCNumberLenght.FieldName = "myColGCNumberLenght"
        Me.myColGCNumberLenght.MinWidth = 24
        Me.myColGCNumberLenght.Name = "myColGCNumberLenght"
        Me.myColGCNumberLenght.UnboundType = DevExpress.XtraTreeList.Data.UnboundColumnType.[Integer]
        Me.myColGCNumberLenght.Width = 87
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "Printer_16_1")
        Me.imlIML.InsertImage(My.Resources.Resources.Loope_16, "Loope_16", GetType(My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Loope_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Info_16, "Info_16", GetType(My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Info_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Empty_16, "Empty_16", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "Empty_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ConsumGroups_32, "ConsumGroups_32", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "ConsumGroups_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Consumables_32, "Consumables_32", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "Consumables_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Padlock_32, "Padlock_32", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "Padlock_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Pen_16, "Pen_16", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "Pen_16")
        '
        'splitBase
        '
        Me.splitBase.CaptionImageOptions.Image = My.Resources.Resources.AccessKey_16
        Me.tabpanBase.SetColumn(Me.splitBase, 0)
        Me.splitBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitBase.Location = New System.Drawing.Point(4, 4)
        Me.splitBase.Margin = New System.Windows.Forms.Padding(4)
        Me.splitBase.Name = "splitBase"
        '
        'splitBase.Panel1
        '
        Me.splitBase.Panel1.Controls.Add(Me.gboxConsumableGroups)
        Me.splitBase.Panel1.MinSize = 330
        Me.splitBase.Panel1.Text = "Panel1"
        '
        'splitBase.Panel2
        '
        Me.splitBase.Panel2.Controls.Add(Me.gboxX)
        Me.splitBase.Panel2.MinSize = 540
        Me.splitBase.Panel2.Text = "Panel2"
        Me.tabpanBase.SetRow(Me.splitBase, 0)
        Me.splitBase.Size = New System.Drawing.Size(1264, 680)
        Me.splitBase.SplitterPosition = 385
        Me.splitBase.TabIndex = 0
        Me.splitBase.Text = "SplitContainerControl1"
        '
        'gboxConsumableGroups
        '
        Me.gboxConsumableGroups.CaptionImageOptions.Image = My.Resources.Resources.ConsumGroups_16
        Me.gboxConsumableGroups.Controls.Add(Me.treelistCG)
        Me.gboxConsumableGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxConsumableGroups.Location = New System.Drawing.Point(0, 0)
        Me.gboxConsumableGroups.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxConsumableGroups.Name = "gboxConsumableGroups"
        Me.gboxConsumableGroups.Size = New System.Drawing.Size(385, 680)
        Me.gboxConsumableGroups.TabIndex = 0
        Me.gboxConsumableGroups.Text = "Consumable groups"
        '
        'treelistCG
        '
        Me.treelistCG.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.treelistCG.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.treelistCG.Appearance.FocusedRow.Options.UseBackColor = True
        Me.treelistCG.Appearance.FocusedRow.Options.UseForeColor = True
        Me.treelistCG.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.colItemStamp, Me.colGroupNumber, Me.colGroupTitle, Me.colRemarks, Me.colVesselsConnectionString, Me.myColCGNumberName, Me.myColGCNumberLenght})
        Me.treelistCG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treelistCG.FixedLineWidth = 3
        StyleFormatCondition1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.myColGCNumberLenght
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = CType(1, Short)
        Me.treelistCG.FormatConditions.AddRange(New DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition() {StyleFormatCondition1})
        Me.treelistCG.Location = New System.Drawing.Point(2, 28)
        Me.treelistCG.Margin = New System.Windows.Forms.Padding(4)
        Me.treelistCG.MinWidth = 24
        Me.treelistCG.Name = "treelistCG"
        Me.treelistCG.OptionsBehavior.PopulateServiceColumns = True
        Me.treelistCG.OptionsBehavior.ResizeNodes = False
        Me.treelistCG.OptionsFilter.ShowAllValuesInFilterPopup = True
        Me.treelistCG.OptionsMenu.ShowExpandCollapseItems = False
        Me.treelistCG.OptionsPrint.PrintHorzLines = False
        Me.treelistCG.OptionsPrint.PrintVertLines = False
        Me.treelistCG.OptionsView.AutoCalcPreviewLineCount = True
        Me.treelistCG.OptionsView.EnableAppearanceOddRow = True
        Me.treelistCG.OptionsView.ShowColumns = False
        Me.treelistCG.OptionsView.ShowHorzLines = False
        Me.treelistCG.OptionsView.ShowIndentAsRowStyle = True
        Me.treelistCG.OptionsView.ShowIndicator = False
        Me.treelistCG.OptionsView.ShowPreview = True
        Me.treelistCG.OptionsView.ShowVertLines = False
        Me.treelistCG.SelectImageList = Me.imlIML
        Me.treelistCG.Size = New System.Drawing.Size(381, 650)
        Me.treelistCG.StateImageList = Me.imlIML
        Me.treelistCG.TabIndex = 0
        Me.treelistCG.TreeLevelWidth = 21
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 106
        '
        'colGroupNumber
        '
        Me.colGroupNumber.FieldName = "GroupNumber"
        Me.colGroupNumber.MinWidth = 24
        Me.colGroupNumber.Name = "colGroupNumber"
        Me.colGroupNumber.Width = 67
        '
        'colGroupTitle
        '
        Me.colGroupTitle.FieldName = "GroupTitle"
        Me.colGroupTitle.MinWidth = 24
        Me.colGroupTitle.Name = "colGroupTitle"
        Me.colGroupTitle.Width = 67
        '
        'colRemarks
        '
        Me.colRemarks.FieldName = "Remarks"
        Me.colRemarks.MinWidth = 24
        Me.colRemarks.Name = "colRemarks"
        Me.colRemarks.Width = 67
        '
        'colVesselsConnectionString
        '
        Me.colVesselsConnectionString.FieldName = "VesselsConnectionString"
        Me.colVesselsConnectionString.MinWidth = 24
        Me.colVesselsConnectionString.Name = "colVesselsConnectionString"
        Me.colVesselsConnectionString.Width = 69
        '
        'myColCGNumberName
        '
        Me.myColCGNumberName.Caption = " "
        Me.myColCGNumberName.FieldName = "myColCGNumberName"
        Me.myColCGNumberName.MinWidth = 57
        Me.myColCGNumberName.Name = "myColCGNumberName"
        Me.myColCGNumberName.OptionsColumn.AllowEdit = False
        Me.myColCGNumberName.OptionsColumn.AllowFocus = False
        Me.myColCGNumberName.OptionsColumn.AllowMove = False
        Me.myColCGNumberName.OptionsColumn.ReadOnly = True
        Me.myColCGNumberName.UnboundType = DevExpress.XtraTreeList.Data.UnboundColumnType.[String]
        Me.myColCGNumberName.Visible = True
        Me.myColCGNumberName.VisibleIndex = 0
        Me.myColCGNumberName.Width = 87
        '
        'gboxX
        '
        Me.gboxX.CaptionImageOptions.Image = My.Resources.Resources.Consumables_16
        Me.gboxX.Controls.Add(Me.gridC)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        ButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(0, 0)
        Me.gboxX.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxX.Name = "gboxX"
        Me.gboxX.Size = New System.Drawing.Size(867, 680)
        Me.gboxX.TabIndex = 0
        Me.gboxX.Text = "Consumables"
        '
        'gridC
        '
        Me.gridC.ContextMenuStrip = Me.popmnuConsumables
        Me.gridC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridC.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridC.Location = New System.Drawing.Point(2, 28)
        Me.gridC.MainView = Me.gviewMainView
        Me.gridC.Margin = New System.Windows.Forms.Padding(4)
        Me.gridC.Name = "gridC"
        Me.gridC.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEditDetails, Me.RepositoryItemPictureEditIcons, Me.RepositoryItemHyperLinkEdit})
        Me.gridC.Size = New System.Drawing.Size(863, 650)
        Me.gridC.TabIndex = 0
        Me.gridC.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuConsumables
        '
        Me.popmnuConsumables.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuConsumables.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewConsumable, Me.ToolStripSeparator1, Me.NewConsumable, Me.EditConsumable, Me.DeleteConsumable})
        Me.popmnuConsumables.Name = "popmnuConsumables"
        Me.popmnuConsumables.Size = New System.Drawing.Size(211, 114)
        '
        'ViewConsumable
        '
        Me.ViewConsumable.Image = My.Resources.Resources.Info_16
        Me.ViewConsumable.Name = "ViewConsumable"
        Me.ViewConsumable.Size = New System.Drawing.Size(210, 26)
        Me.ViewConsumable.Text = "View consumable"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(207, 6)
        '
        'NewConsumable
        '
        Me.NewConsumable.Image = My.Resources.Resources.Consumables_16
        Me.NewConsumable.Name = "NewConsumable"
        Me.NewConsumable.Size = New System.Drawing.Size(210, 26)
        Me.NewConsumable.Text = "New consumable"
        '
        'EditConsumable
        '
        Me.EditConsumable.Image = My.Resources.Resources.Wheel_24
        Me.EditConsumable.Name = "EditConsumable"
        Me.EditConsumable.Size = New System.Drawing.Size(210, 26)
        Me.EditConsumable.Text = "Edit consumable"
        '
        'DeleteConsumable
        '
        Me.DeleteConsumable.Image = My.Resources.Resources.Cross_32
        Me.DeleteConsumable.Name = "DeleteConsumable"
        Me.DeleteConsumable.Size = New System.Drawing.Size(210, 26)
        Me.DeleteConsumable.Text = "Delete consumable"
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp1, Me.colIsOrderReasonRequired, Me.colIsOriginalConsumable, Me.myColIsOriginalConsumable, Me.myColIsOrderingReasonRequired, Me.colConsumableNumber, Me.colConsumableTitle, Me.colUnitTitle, Me.colRemarksC, Me.colUnitItemStamp, Me.colUnitDescription, Me.colUnitPrice, Me.colUnitPriceCurrency, Me.colVesselsConnectionString1})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridC
        Me.gviewMainView.Images = Me.imlIML
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainView.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainView.OptionsSelection.UseIndicatorForSelection = False
        Me.gviewMainView.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainView.OptionsView.RowAutoHeight = True
        Me.gviewMainView.OptionsView.ShowGroupPanel = False
        Me.gviewMainView.OptionsView.ShowIndicator = False
        '
        'colItemStamp1
        '
        Me.colItemStamp1.FieldName = "ItemStamp"
        Me.colItemStamp1.MinWidth = 24
        Me.colItemStamp1.Name = "colItemStamp1"
        Me.colItemStamp1.Width = 87
        '
        'colIsOrderReasonRequired
        '
        Me.colIsOrderReasonRequired.FieldName = "IsOrderReasonRequired"
        Me.colIsOrderReasonRequired.MinWidth = 24
        Me.colIsOrderReasonRequired.Name = "colIsOrderReasonRequired"
        Me.colIsOrderReasonRequired.Width = 87
        '
        'colIsOriginalConsumable
        '
        Me.colIsOriginalConsumable.FieldName = "IsOriginalConsumable"
        Me.colIsOriginalConsumable.MinWidth = 24
        Me.colIsOriginalConsumable.Name = "colIsOriginalConsumable"
        Me.colIsOriginalConsumable.Width = 87
        '
        'myColIsOriginalConsumable
        '
        Me.myColIsOriginalConsumable.Caption = " "
        Me.myColIsOriginalConsumable.ColumnEdit = Me.RepositoryItemPictureEditIcons
        Me.myColIsOriginalConsumable.FieldName = "myColIsOriginalConsumable"
        Me.myColIsOriginalConsumable.ImageOptions.ImageIndex = 6
        Me.myColIsOriginalConsumable.MaxWidth = 35
        Me.myColIsOriginalConsumable.MinWidth = 35
        Me.myColIsOriginalConsumable.Name = "myColIsOriginalConsumable"
        Me.myColIsOriginalConsumable.OptionsColumn.AllowEdit = False
        Me.myColIsOriginalConsumable.OptionsColumn.AllowFocus = False
        Me.myColIsOriginalConsumable.OptionsColumn.AllowMove = False
        Me.myColIsOriginalConsumable.OptionsColumn.AllowSize = False
        Me.myColIsOriginalConsumable.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.myColIsOriginalConsumable.OptionsColumn.FixedWidth = True
        Me.myColIsOriginalConsumable.OptionsColumn.ReadOnly = True
        Me.myColIsOriginalConsumable.OptionsFilter.AllowFilter = False
        Me.myColIsOriginalConsumable.ToolTip = "Original consumable"
        Me.myColIsOriginalConsumable.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.myColIsOriginalConsumable.Visible = True
        Me.myColIsOriginalConsumable.VisibleIndex = 0
        Me.myColIsOriginalConsumable.Width = 35
        '
        'RepositoryItemPictureEditIcons
        '
        Me.RepositoryItemPictureEditIcons.Name = "RepositoryItemPictureEditIcons"
        '
        'myColIsOrderingReasonRequired
        '
        Me.myColIsOrderingReasonRequired.Caption = " "
        Me.myColIsOrderingReasonRequired.ColumnEdit = Me.RepositoryItemPictureEditIcons
        Me.myColIsOrderingReasonRequired.FieldName = "myColIsOrderingReasonRequired"
        Me.myColIsOrderingReasonRequired.ImageOptions.ImageIndex = 7
        Me.myColIsOrderingReasonRequired.MaxWidth = 35
        Me.myColIsOrderingReasonRequired.MinWidth = 35
        Me.myColIsOrderingReasonRequired.Name = "myColIsOrderingReasonRequired"
        Me.myColIsOrderingReasonRequired.OptionsColumn.AllowEdit = False
        Me.myColIsOrderingReasonRequired.OptionsColumn.AllowFocus = False
        Me.myColIsOrderingReasonRequired.OptionsColumn.AllowMove = False
        Me.myColIsOrderingReasonRequired.OptionsColumn.AllowSize = False
        Me.myColIsOrderingReasonRequired.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.myColIsOrderingReasonRequired.OptionsColumn.FixedWidth = True
        Me.myColIsOrderingReasonRequired.OptionsColumn.ReadOnly = True
        Me.myColIsOrderingReasonRequired.OptionsFilter.AllowFilter = False
        Me.myColIsOrderingReasonRequired.ToolTip = "Ordering reason required"
        Me.myColIsOrderingReasonRequired.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.myColIsOrderingReasonRequired.Visible = True
        Me.myColIsOrderingReasonRequired.VisibleIndex = 1
        Me.myColIsOrderingReasonRequired.Width = 35
        '
        'colConsumableNumber
        '
        Me.colConsumableNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colConsumableNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colConsumableNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colConsumableNumber.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colConsumableNumber.Caption = "Number"
        Me.colConsumableNumber.ColumnEdit = Me.RepositoryItemHyperLinkEdit
        Me.colConsumableNumber.FieldName = "ConsumableNumber"
        Me.colConsumableNumber.MinWidth = 70
        Me.colConsumableNumber.Name = "colConsumableNumber"
        Me.colConsumableNumber.OptionsColumn.AllowEdit = False
        Me.colConsumableNumber.OptionsColumn.AllowFocus = False
        Me.colConsumableNumber.OptionsColumn.AllowMove = False
        Me.colConsumableNumber.OptionsColumn.AllowSize = False
        Me.colConsumableNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colConsumableNumber.OptionsColumn.FixedWidth = True
        Me.colConsumableNumber.OptionsColumn.ReadOnly = True
        Me.colConsumableNumber.OptionsFilter.AllowFilter = False
        Me.colConsumableNumber.Visible = True
        Me.colConsumableNumber.VisibleIndex = 2
        Me.colConsumableNumber.Width = 70
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
        '
        'colConsumableTitle
        '
        Me.colConsumableTitle.Caption = "Title"
        Me.colConsumableTitle.FieldName = "ConsumableTitle"
        Me.colConsumableTitle.MaxWidth = 525
        Me.colConsumableTitle.MinWidth = 350
        Me.colConsumableTitle.Name = "colConsumableTitle"
        Me.colConsumableTitle.OptionsColumn.AllowEdit = False
        Me.colConsumableTitle.OptionsColumn.AllowFocus = False
        Me.colConsumableTitle.OptionsColumn.AllowMove = False
        Me.colConsumableTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colConsumableTitle.OptionsColumn.FixedWidth = True
        Me.colConsumableTitle.OptionsColumn.ReadOnly = True
        Me.colConsumableTitle.OptionsFilter.AllowFilter = False
        Me.colConsumableTitle.Visible = True
        Me.colConsumableTitle.VisibleIndex = 3
        Me.colConsumableTitle.Width = 350
        '
        'colUnitTitle
        '
        Me.colUnitTitle.AppearanceCell.Options.UseTextOptions = True
        Me.colUnitTitle.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colUnitTitle.AppearanceHeader.Options.UseTextOptions = True
        Me.colUnitTitle.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colUnitTitle.Caption = "Unit"
        Me.colUnitTitle.FieldName = "UnitTitle"
        Me.colUnitTitle.MinWidth = 59
        Me.colUnitTitle.Name = "colUnitTitle"
        Me.colUnitTitle.OptionsColumn.AllowEdit = False
        Me.colUnitTitle.OptionsColumn.AllowFocus = False
        Me.colUnitTitle.OptionsColumn.AllowMove = False
        Me.colUnitTitle.OptionsColumn.AllowSize = False
        Me.colUnitTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colUnitTitle.OptionsColumn.FixedWidth = True
        Me.colUnitTitle.OptionsColumn.ReadOnly = True
        Me.colUnitTitle.OptionsFilter.AllowFilter = False
        Me.colUnitTitle.Visible = True
        Me.colUnitTitle.VisibleIndex = 4
        Me.colUnitTitle.Width = 59
        '
        'colRemarksC
        '
        Me.colRemarksC.Caption = "Remarks"
        Me.colRemarksC.ColumnEdit = Me.RepositoryItemMemoEditDetails
        Me.colRemarksC.FieldName = "Remarks"
        Me.colRemarksC.MinWidth = 24
        Me.colRemarksC.Name = "colRemarksC"
        Me.colRemarksC.OptionsColumn.AllowEdit = False
        Me.colRemarksC.OptionsColumn.AllowFocus = False
        Me.colRemarksC.OptionsColumn.AllowMove = False
        Me.colRemarksC.OptionsColumn.AllowSize = False
        Me.colRemarksC.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colRemarksC.OptionsColumn.ReadOnly = True
        Me.colRemarksC.OptionsFilter.AllowFilter = False
        Me.colRemarksC.Visible = True
        Me.colRemarksC.VisibleIndex = 5
        Me.colRemarksC.Width = 214
        '
        'RepositoryItemMemoEditDetails
        '
        Me.RepositoryItemMemoEditDetails.Name = "RepositoryItemMemoEditDetails"
        '
        'colUnitItemStamp
        '
        Me.colUnitItemStamp.FieldName = "UnitItemStamp"
        Me.colUnitItemStamp.MinWidth = 24
        Me.colUnitItemStamp.Name = "colUnitItemStamp"
        Me.colUnitItemStamp.Width = 87
        '
        'colUnitDescription
        '
        Me.colUnitDescription.FieldName = "UnitDescription"
        Me.colUnitDescription.MinWidth = 24
        Me.colUnitDescription.Name = "colUnitDescription"
        Me.colUnitDescription.Width = 87
        '
        'colUnitPrice
        '
        Me.colUnitPrice.FieldName = "UnitPrice"
        Me.colUnitPrice.MinWidth = 24
        Me.colUnitPrice.Name = "colUnitPrice"
        Me.colUnitPrice.Width = 87
        '
        'colUnitPriceCurrency
        '
        Me.colUnitPriceCurrency.FieldName = "UnitPriceCurrency"
        Me.colUnitPriceCurrency.MinWidth = 24
        Me.colUnitPriceCurrency.Name = "colUnitPriceCurrency"
        Me.colUnitPriceCurrency.Width = 87
        '
        'colVesselsConnectionString1
        '
        Me.colVesselsConnectionString1.FieldName = "VesselsConnectionString"
        Me.colVesselsConnectionString1.MinWidth = 24
        Me.colVesselsConnectionString1.Name = "colVesselsConnectionString1"
        Me.colVesselsConnectionString1.Width = 87
        '
        'cbtNew
        '
        Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtNew.Location = New System.Drawing.Point(845, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 1
        Me.cbtNew.Text = "New"
        Me.cbtNew.ToolTip = "Create new consumable"
        Me.cbtNew.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtView.Location = New System.Drawing.Point(759, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected consumable"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtDelete.Location = New System.Drawing.Point(1017, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 3
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected consumable"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtEdit.Location = New System.Drawing.Point(931, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 2
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected consumable"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'printsysConsumables
        '
        Me.printsysConsumables.Links.AddRange(New Object() {Me.PrintableComponentLinkConsumables})
        '
        'PrintableComponentLinkConsumables
        '
        Me.PrintableComponentLinkConsumables.Component = Me.gridC
        Me.PrintableComponentLinkConsumables.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkConsumables.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkConsumables.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkConsumables.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkConsumables.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkConsumables.PrintingSystemBase = Me.printsysConsumables
        Me.PrintableComponentLinkConsumables.RtfReportHeader = "{\rtf1\ansi\ansicpg1250\deff0\deflang1045{\fonttbl{\f0\fnil\fcharset238{\*\fname " & _
    "Arial;}Arial CE;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\b\f0\fs28 All consumables\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cbtClose
        '
        Me.cbtClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(1184, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 4
        Me.cbtClose.Text = "Close"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Controls.Add(Me.splitBase)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1272, 728)
        Me.tabpanBase.TabIndex = 2
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtClose)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtDelete)
        Me.StackPanel2.Controls.Add(Me.cbtEdit)
        Me.StackPanel2.Controls.Add(Me.cbtNew)
        Me.StackPanel2.Controls.Add(Me.cbtView)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 691)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(1266, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(1102, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 5
        '
        'frmConsumablesManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1272, 728)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmConsumablesManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1274, 605)
        Me.Name = "frmConsumablesManager"
        Me.Text = "Consumables manager"
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitBase.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitBase.Panel1.ResumeLayout(False)
        CType(Me.splitBase.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitBase.Panel2.ResumeLayout(False)
        CType(Me.splitBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitBase.ResumeLayout(False)
        CType(Me.gboxConsumableGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxConsumableGroups.ResumeLayout(False)
        CType(Me.treelistCG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.gridC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuConsumables.ResumeLayout(False)
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEditDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsPOConsumableGroupListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsPOConsumableListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysConsumables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkConsumables.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents splitBase As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gboxConsumableGroups As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
    Friend WithEvents treelistCG As DevExpress.XtraTreeList.TreeList
    Friend WithEvents gridC As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colItemStamp As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colGroupNumber As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colGroupTitle As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colRemarks As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colVesselsConnectionString As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents myColCGNumberName As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents ClsPOConsumableGroupListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents myColGCNumberLenght As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colItemStamp1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsOrderReasonRequired As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsOriginalConsumable As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConsumableNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConsumableTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRemarksC As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnitItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnitTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnitDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnitPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnitPriceCurrency As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVesselsConnectionString1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ClsPOConsumableListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents popmnuConsumables As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewConsumable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewConsumable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditConsumable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteConsumable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents myColIsOriginalConsumable As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents myColIsOrderingReasonRequired As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents printsysConsumables As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkConsumables As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RepositoryItemMemoEditDetails As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemPictureEditIcons As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
End Class
