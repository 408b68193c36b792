<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComponentTypesManager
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
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComponentTypesManager))
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.gridCT = New DevExpress.XtraGrid.GridControl()
        Me.popmnuComponentTypes = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewComponentType = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewComponentType = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditComponentType = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteComponentType = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentTypeTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.mycolIsReportRequired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIsReportReqired = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.colComponentTypeDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEditDescription = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colIsReportRequired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVesselsConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.ClsMAComponentTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.printsysComponentTypes = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkComponentTypes = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.gridCT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuComponentTypes.SuspendLayout()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIsReportReqired, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEditDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMAComponentTypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysComponentTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkComponentTypes.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxX
        '
        Me.gboxX.CaptionImageOptions.Image = My.Resources.Resources.ComponentTypes_16
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.gridCT)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        ButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Print table", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(4, 4)
        Me.gboxX.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(851, 541)
        Me.gboxX.TabIndex = 0
        Me.gboxX.Text = "Component types"
        '
        'gridCT
        '
        Me.gridCT.ContextMenuStrip = Me.popmnuComponentTypes
        Me.gridCT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridCT.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridCT.Location = New System.Drawing.Point(2, 28)
        Me.gridCT.MainView = Me.gviewMainView
        Me.gridCT.Margin = New System.Windows.Forms.Padding(4)
        Me.gridCT.Name = "gridCT"
        Me.gridCT.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEditDescription, Me.RepositoryItemPictureEditIsReportReqired, Me.RepositoryItemHyperLinkEdit})
        Me.gridCT.Size = New System.Drawing.Size(847, 511)
        Me.gridCT.TabIndex = 0
        Me.gridCT.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuComponentTypes
        '
        Me.popmnuComponentTypes.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuComponentTypes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewComponentType, Me.ToolStripSeparator1, Me.NewComponentType, Me.EditComponentType, Me.DeleteComponentType})
        Me.popmnuComponentTypes.Name = "popmnuConsumables"
        Me.popmnuComponentTypes.Size = New System.Drawing.Size(240, 114)
        '
        'ViewComponentType
        '
        Me.ViewComponentType.Image = My.Resources.Resources.Info_16
        Me.ViewComponentType.Name = "ViewComponentType"
        Me.ViewComponentType.Size = New System.Drawing.Size(239, 26)
        Me.ViewComponentType.Text = "View component type"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(236, 6)
        '
        'NewComponentType
        '
        Me.NewComponentType.Image = My.Resources.Resources.ComponentTypes_16
        Me.NewComponentType.Name = "NewComponentType"
        Me.NewComponentType.Size = New System.Drawing.Size(239, 26)
        Me.NewComponentType.Text = "New component type"
        '
        'EditComponentType
        '
        Me.EditComponentType.Image = My.Resources.Resources.Wheel_24
        Me.EditComponentType.Name = "EditComponentType"
        Me.EditComponentType.Size = New System.Drawing.Size(239, 26)
        Me.EditComponentType.Text = "Edit component type"
        '
        'DeleteComponentType
        '
        Me.DeleteComponentType.Image = My.Resources.Resources.Cross_32
        Me.DeleteComponentType.Name = "DeleteComponentType"
        Me.DeleteComponentType.Size = New System.Drawing.Size(239, 26)
        Me.DeleteComponentType.Text = "Delete component type"
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colComponentTypeTitle, Me.mycolIsReportRequired, Me.colComponentTypeDescription, Me.colIsReportRequired, Me.colVesselsConnectionString})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridCT
        Me.gviewMainView.Images = Me.imlIML
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsFind.FindMode = DevExpress.XtraEditors.FindMode.Always
        Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainView.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainView.OptionsSelection.UseIndicatorForSelection = False
        Me.gviewMainView.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainView.OptionsView.RowAutoHeight = True
        Me.gviewMainView.OptionsView.ShowGroupPanel = False
        Me.gviewMainView.OptionsView.ShowIndicator = False
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 87
        '
        'colComponentTypeTitle
        '
        Me.colComponentTypeTitle.Caption = "Title"
        Me.colComponentTypeTitle.ColumnEdit = Me.RepositoryItemHyperLinkEdit
        Me.colComponentTypeTitle.FieldName = "ComponentTypeTitle"
        Me.colComponentTypeTitle.MaxWidth = 234
        Me.colComponentTypeTitle.MinWidth = 234
        Me.colComponentTypeTitle.Name = "colComponentTypeTitle"
        Me.colComponentTypeTitle.Visible = True
        Me.colComponentTypeTitle.VisibleIndex = 0
        Me.colComponentTypeTitle.Width = 234
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
        '
        'mycolIsReportRequired
        '
        Me.mycolIsReportRequired.Caption = " "
        Me.mycolIsReportRequired.ColumnEdit = Me.RepositoryItemPictureEditIsReportReqired
        Me.mycolIsReportRequired.FieldName = "mycolIsReportRequired"
        Me.mycolIsReportRequired.ImageOptions.ImageIndex = 4
        Me.mycolIsReportRequired.MaxWidth = 35
        Me.mycolIsReportRequired.MinWidth = 35
        Me.mycolIsReportRequired.Name = "mycolIsReportRequired"
        Me.mycolIsReportRequired.ToolTip = "Report required for out of stock opperation"
        Me.mycolIsReportRequired.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsReportRequired.Visible = True
        Me.mycolIsReportRequired.VisibleIndex = 1
        Me.mycolIsReportRequired.Width = 35
        '
        'RepositoryItemPictureEditIsReportReqired
        '
        Me.RepositoryItemPictureEditIsReportReqired.Name = "RepositoryItemPictureEditIsReportReqired"
        '
        'colComponentTypeDescription
        '
        Me.colComponentTypeDescription.Caption = "Description"
        Me.colComponentTypeDescription.ColumnEdit = Me.RepositoryItemMemoEditDescription
        Me.colComponentTypeDescription.FieldName = "ComponentTypeDescription"
        Me.colComponentTypeDescription.MinWidth = 24
        Me.colComponentTypeDescription.Name = "colComponentTypeDescription"
        Me.colComponentTypeDescription.Visible = True
        Me.colComponentTypeDescription.VisibleIndex = 2
        Me.colComponentTypeDescription.Width = 536
        '
        'RepositoryItemMemoEditDescription
        '
        Me.RepositoryItemMemoEditDescription.Name = "RepositoryItemMemoEditDescription"
        '
        'colIsReportRequired
        '
        Me.colIsReportRequired.FieldName = "IsReportRequired"
        Me.colIsReportRequired.MinWidth = 24
        Me.colIsReportRequired.Name = "colIsReportRequired"
        Me.colIsReportRequired.Width = 87
        '
        'colVesselsConnectionString
        '
        Me.colVesselsConnectionString.FieldName = "VesselsConnectionString"
        Me.colVesselsConnectionString.MinWidth = 24
        Me.colVesselsConnectionString.Name = "colVesselsConnectionString"
        Me.colVesselsConnectionString.Width = 87
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "Printer_16_1")
        Me.imlIML.InsertImage(My.Resources.Resources.Info_16, "Info_16", GetType(My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Info_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Loope_16, "Loope_16", GetType(My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Loope_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Empty_16, "Empty_16", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "Empty_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Ok_24, "Ok_24", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "Ok_24")
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtView.Location = New System.Drawing.Point(355, 5)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected component type"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtClose
        '
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(771, 5)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 4
        Me.cbtClose.Text = "Close"
        '
        'cbtNew
        '
        Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtNew.Location = New System.Drawing.Point(441, 5)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 1
        Me.cbtNew.Text = "New"
        Me.cbtNew.ToolTip = "Create new component type"
        Me.cbtNew.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtDelete.Location = New System.Drawing.Point(613, 5)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 3
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected component type"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtEdit.Location = New System.Drawing.Point(527, 5)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 2
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected component type"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'ClsMAComponentTypeBindingSource
        '
        Me.ClsMAComponentTypeBindingSource.DataSource = GetType(clsMAComponentType)
        '
        'printsysComponentTypes
        '
        Me.printsysComponentTypes.Links.AddRange(New Object() {Me.PrintableComponentLinkComponentTypes})
        '
        'PrintableComponentLinkComponentTypes
        '
        Me.PrintableComponentLinkComponentTypes.Component = Me.gridCT
        Me.PrintableComponentLinkComponentTypes.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkComponentTypes.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkComponentTypes.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkComponentTypes.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkComponentTypes.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkComponentTypes.PrintingSystemBase = Me.printsysComponentTypes
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxX)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 465.1999!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 45.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(859, 594)
        Me.tabpanBase.TabIndex = 2
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtClose)
        Me.StackPanel1.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel1.Controls.Add(Me.cbtDelete)
        Me.StackPanel1.Controls.Add(Me.cbtEdit)
        Me.StackPanel1.Controls.Add(Me.cbtNew)
        Me.StackPanel1.Controls.Add(Me.cbtView)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 552)
        Me.StackPanel1.Name = "StackPanel1"
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(853, 39)
        Me.StackPanel1.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(698, 8)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Padding = New System.Windows.Forms.Padding(8, 9, 8, 9)
        Me.SeparatorControl1.Size = New System.Drawing.Size(66, 23)
        Me.SeparatorControl1.TabIndex = 5
        '
        'frmComponentTypesManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(859, 594)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmComponentTypesManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(861, 358)
        Me.Name = "frmComponentTypesManager"
        Me.Text = "Component types manager"
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.gridCT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuComponentTypes.ResumeLayout(False)
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIsReportReqired, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEditDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMAComponentTypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysComponentTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkComponentTypes.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridCT As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemMemoEditDescription As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents popmnuComponentTypes As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewComponentType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewComponentType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditComponentType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteComponentType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents ClsMAComponentTypeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentTypeTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentTypeDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsReportRequired As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEditIsReportReqired As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents colIsReportRequired As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVesselsConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents printsysComponentTypes As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkComponentTypes As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
