Imports DevExpress.XtraPrinting, DevExpress.Drawing.Printing, DevExpress.XtraTreeList
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsumableGroupsManager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsumableGroupsManager))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim StyleFormatCondition1 As DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition = New DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition()
        Me.myColGCNumberLenght = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.gboxConsumableGroups = New DevExpress.XtraEditors.GroupControl()
        Me.treelistCG = New DevExpress.XtraTreeList.TreeList()
        Me.colItemStamp = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colGroupNumber = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colGroupTitle = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colRemarks = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colVesselsConnectionString = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.myColCGNumberName = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.myColCGInUse = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.popmnuConsumableGroups = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewConsumableGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewConsumableGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditConsumableGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteConsumableGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.printsysConsumableGroupsList = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkConsumableGroups = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxConsumableGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxConsumableGroups.SuspendLayout()
        CType(Me.treelistCG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuConsumableGroups.SuspendLayout()
        CType(Me.printsysConsumableGroupsList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkConsumableGroups.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.imlIML.InsertImage(My.Resources.Resources.ConsumGroups_32, "ConsumGroups_32", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "ConsumGroups_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Padlock_32, "Padlock_32", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "Padlock_32")
        '
        'gboxConsumableGroups
        '
        Me.gboxConsumableGroups.CaptionImageOptions.Image = My.Resources.Resources.ConsumGroups_16
        Me.tabpanBase.SetColumn(Me.gboxConsumableGroups, 0)
        Me.gboxConsumableGroups.Controls.Add(Me.treelistCG)
        ButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        ButtonImageOptions3.Image = My.Resources.Resources.Help_16_1
        Me.gboxConsumableGroups.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Expand groups", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "Expand consumable groups", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Print consumable tree", 1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 2, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxConsumableGroups.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxConsumableGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxConsumableGroups.Location = New System.Drawing.Point(4, 4)
        Me.gboxConsumableGroups.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxConsumableGroups.Name = "gboxConsumableGroups"
        Me.tabpanBase.SetRow(Me.gboxConsumableGroups, 0)
        Me.gboxConsumableGroups.Size = New System.Drawing.Size(815, 465)
        Me.gboxConsumableGroups.TabIndex = 0
        Me.gboxConsumableGroups.Text = "Consumable groups"
        '
        'treelistCG
        '
        Me.treelistCG.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.treelistCG.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.treelistCG.Appearance.FocusedRow.Options.UseBackColor = True
        Me.treelistCG.Appearance.FocusedRow.Options.UseForeColor = True
        Me.treelistCG.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.colItemStamp, Me.colGroupNumber, Me.colGroupTitle, Me.colRemarks, Me.colVesselsConnectionString, Me.myColCGNumberName, Me.myColGCNumberLenght, Me.myColCGInUse})
        Me.treelistCG.ContextMenuStrip = Me.popmnuConsumableGroups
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
        Me.treelistCG.Size = New System.Drawing.Size(811, 435)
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
        'myColCGInUse
        '
        Me.myColCGInUse.Caption = " "
        Me.myColCGInUse.FieldName = "myColCGInUse"
        Me.myColCGInUse.MinWidth = 24
        Me.myColCGInUse.Name = "myColCGInUse"
        Me.myColCGInUse.UnboundType = DevExpress.XtraTreeList.Data.UnboundColumnType.[Boolean]
        Me.myColCGInUse.Width = 87
        '
        'popmnuConsumableGroups
        '
        Me.popmnuConsumableGroups.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuConsumableGroups.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewConsumableGroup, Me.ToolStripSeparator1, Me.NewConsumableGroup, Me.EditConsumableGroup, Me.DeleteConsumableGroup})
        Me.popmnuConsumableGroups.Name = "popmnuConsumables"
        Me.popmnuConsumableGroups.Size = New System.Drawing.Size(255, 114)
        '
        'ViewConsumableGroup
        '
        Me.ViewConsumableGroup.Image = My.Resources.Resources.Info_16
        Me.ViewConsumableGroup.Name = "ViewConsumableGroup"
        Me.ViewConsumableGroup.Size = New System.Drawing.Size(254, 26)
        Me.ViewConsumableGroup.Text = "View consumable group"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(251, 6)
        '
        'NewConsumableGroup
        '
        Me.NewConsumableGroup.Image = My.Resources.Resources.ConsumGroups_32
        Me.NewConsumableGroup.Name = "NewConsumableGroup"
        Me.NewConsumableGroup.Size = New System.Drawing.Size(254, 26)
        Me.NewConsumableGroup.Text = "New consumable group"
        '
        'EditConsumableGroup
        '
        Me.EditConsumableGroup.Image = My.Resources.Resources.Wheel_16
        Me.EditConsumableGroup.Name = "EditConsumableGroup"
        Me.EditConsumableGroup.Size = New System.Drawing.Size(254, 26)
        Me.EditConsumableGroup.Text = "Edit consumable group"
        '
        'DeleteConsumableGroup
        '
        Me.DeleteConsumableGroup.Image = My.Resources.Resources.Cross_16
        Me.DeleteConsumableGroup.Name = "DeleteConsumableGroup"
        Me.DeleteConsumableGroup.Size = New System.Drawing.Size(254, 26)
        Me.DeleteConsumableGroup.Text = "Delete consumable group"
        '
        'cbtNew
        '
        Me.cbtNew.ImageOptions.ImageIndex = 0
        Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtNew.Location = New System.Drawing.Point(396, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 1
        Me.cbtNew.Text = "New"
        Me.cbtNew.ToolTip = "Create new consumable group"
        Me.cbtNew.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.ImageIndex = 5
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtView.Location = New System.Drawing.Point(310, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected consumable group"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.ImageIndex = 2
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtDelete.Location = New System.Drawing.Point(568, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 3
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected consumable group"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.ImageIndex = 1
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtEdit.Location = New System.Drawing.Point(482, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 2
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected consumable group"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtClose
        '
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(735, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 4
        Me.cbtClose.Text = "Close"
        '
        'printsysConsumableGroupsList
        '
        Me.printsysConsumableGroupsList.Links.AddRange(New Object() {Me.PrintableComponentLinkConsumableGroups})
        '
        'PrintableComponentLinkConsumableGroups
        '
        Me.PrintableComponentLinkConsumableGroups.Component = Me.treelistCG
        Me.PrintableComponentLinkConsumableGroups.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkConsumableGroups.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkConsumableGroups.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkConsumableGroups.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkConsumableGroups.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkConsumableGroups.PrintingSystemBase = Me.printsysConsumableGroupsList
        Me.PrintableComponentLinkConsumableGroups.RtfReportHeader = resources.GetString("PrintableComponentLinkConsumableGroups.RtfReportHeader")
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxConsumableGroups)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(823, 513)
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
        Me.StackPanel2.Location = New System.Drawing.Point(3, 476)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(817, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(653, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 5
        '
        'frmConsumableGroupsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(823, 513)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmConsumableGroupsManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(825, 481)
        Me.Name = "frmConsumableGroupsManager"
        Me.Text = "Consumable groups manager"
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxConsumableGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxConsumableGroups.ResumeLayout(False)
        CType(Me.treelistCG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuConsumableGroups.ResumeLayout(False)
        CType(Me.printsysConsumableGroupsList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkConsumableGroups.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents gboxConsumableGroups As DevExpress.XtraEditors.GroupControl
    Friend WithEvents treelistCG As DevExpress.XtraTreeList.TreeList
    Friend WithEvents colItemStamp As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colGroupNumber As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colGroupTitle As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colRemarks As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colVesselsConnectionString As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents myColCGNumberName As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents myColGCNumberLenght As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents popmnuConsumableGroups As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewConsumableGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewConsumableGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditConsumableGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteConsumableGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents printsysConsumableGroupsList As PrintingSystem
    Friend WithEvents PrintableComponentLinkConsumableGroups As PrintableComponentLink
    Friend WithEvents myColCGInUse As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
End Class
