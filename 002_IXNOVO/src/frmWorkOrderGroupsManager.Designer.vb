<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkOrderGroupsManager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWorkOrderGroupsManager))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.gridWorkOrderGroups = New DevExpress.XtraGrid.GridControl()
        Me.popmnuWorkOrderGroup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewWorkOrderGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewWorkOrderGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditWorkOrderGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteWorkOrderGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGroupTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRemarks = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEditDescription = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.ClsWOWorkOrderGroupBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.printsysWorkOrderGroup = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkWorkOrderGroup = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridWorkOrderGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuWorkOrderGroup.SuspendLayout()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEditDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsWOWorkOrderGroupBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysWorkOrderGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkWorkOrderGroup.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(Global.IXNOVO.My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "Printer_16_1")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Info_16, "Info_16", GetType(Global.IXNOVO.My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Info_16")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Loope_16, "Loope_16", GetType(Global.IXNOVO.My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Loope_16")
        '
        'gridWorkOrderGroups
        '
        Me.gridWorkOrderGroups.ContextMenuStrip = Me.popmnuWorkOrderGroup
        Me.gridWorkOrderGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridWorkOrderGroups.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridWorkOrderGroups.Location = New System.Drawing.Point(2, 28)
        Me.gridWorkOrderGroups.MainView = Me.gviewMainView
        Me.gridWorkOrderGroups.Margin = New System.Windows.Forms.Padding(4)
        Me.gridWorkOrderGroups.Name = "gridWorkOrderGroups"
        Me.gridWorkOrderGroups.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEditDescription})
        Me.gridWorkOrderGroups.Size = New System.Drawing.Size(868, 509)
        Me.gridWorkOrderGroups.TabIndex = 0
        Me.gridWorkOrderGroups.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuWorkOrderGroup
        '
        Me.popmnuWorkOrderGroup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuWorkOrderGroup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewWorkOrderGroup, Me.ToolStripSeparator1, Me.NewWorkOrderGroup, Me.EditWorkOrderGroup, Me.DeleteWorkOrderGroup})
        Me.popmnuWorkOrderGroup.Name = "popmnuConsumables"
        Me.popmnuWorkOrderGroup.Size = New System.Drawing.Size(247, 114)
        '
        'ViewWorkOrderGroup
        '
        Me.ViewWorkOrderGroup.Image = Global.IXNOVO.My.Resources.Resources.Info_16
        Me.ViewWorkOrderGroup.Name = "ViewWorkOrderGroup"
        Me.ViewWorkOrderGroup.Size = New System.Drawing.Size(246, 26)
        Me.ViewWorkOrderGroup.Text = "View work order group"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(243, 6)
        '
        'NewWorkOrderGroup
        '
        Me.NewWorkOrderGroup.Image = Global.IXNOVO.My.Resources.Resources.WOrdersGroup_16
        Me.NewWorkOrderGroup.Name = "NewWorkOrderGroup"
        Me.NewWorkOrderGroup.Size = New System.Drawing.Size(246, 26)
        Me.NewWorkOrderGroup.Text = "New work order group"
        '
        'EditWorkOrderGroup
        '
        Me.EditWorkOrderGroup.Image = Global.IXNOVO.My.Resources.Resources.Wheel_24
        Me.EditWorkOrderGroup.Name = "EditWorkOrderGroup"
        Me.EditWorkOrderGroup.Size = New System.Drawing.Size(246, 26)
        Me.EditWorkOrderGroup.Text = "Edit work order group"
        '
        'DeleteWorkOrderGroup
        '
        Me.DeleteWorkOrderGroup.Image = Global.IXNOVO.My.Resources.Resources.Cross_32
        Me.DeleteWorkOrderGroup.Name = "DeleteWorkOrderGroup"
        Me.DeleteWorkOrderGroup.Size = New System.Drawing.Size(246, 26)
        Me.DeleteWorkOrderGroup.Text = "Delete work order group"
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colIsDeleted, Me.colGroupTitle, Me.colRemarks, Me.colConnectionString})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridWorkOrderGroups
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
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
        'colIsDeleted
        '
        Me.colIsDeleted.FieldName = "IsDeleted"
        Me.colIsDeleted.MinWidth = 24
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.Width = 87
        '
        'colGroupTitle
        '
        Me.colGroupTitle.Caption = "Title"
        Me.colGroupTitle.FieldName = "GroupTitle"
        Me.colGroupTitle.MaxWidth = 350
        Me.colGroupTitle.MinWidth = 234
        Me.colGroupTitle.Name = "colGroupTitle"
        Me.colGroupTitle.OptionsColumn.AllowEdit = False
        Me.colGroupTitle.OptionsColumn.AllowFocus = False
        Me.colGroupTitle.OptionsColumn.AllowMove = False
        Me.colGroupTitle.OptionsColumn.ReadOnly = True
        Me.colGroupTitle.Visible = True
        Me.colGroupTitle.VisibleIndex = 0
        Me.colGroupTitle.Width = 234
        '
        'colRemarks
        '
        Me.colRemarks.ColumnEdit = Me.RepositoryItemMemoEditDescription
        Me.colRemarks.FieldName = "Remarks"
        Me.colRemarks.MinWidth = 24
        Me.colRemarks.Name = "colRemarks"
        Me.colRemarks.OptionsColumn.AllowEdit = False
        Me.colRemarks.OptionsColumn.AllowFocus = False
        Me.colRemarks.OptionsColumn.AllowMove = False
        Me.colRemarks.OptionsColumn.AllowSize = False
        Me.colRemarks.OptionsColumn.ReadOnly = True
        Me.colRemarks.Visible = True
        Me.colRemarks.VisibleIndex = 1
        Me.colRemarks.Width = 87
        '
        'RepositoryItemMemoEditDescription
        '
        Me.RepositoryItemMemoEditDescription.Name = "RepositoryItemMemoEditDescription"
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 87
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtView.Location = New System.Drawing.Point(365, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected work order group"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtClose
        '
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(790, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 4
        Me.cbtClose.Text = "Close"
        '
        'cbtNew
        '
        Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtNew.Location = New System.Drawing.Point(451, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 1
        Me.cbtNew.Text = "New"
        Me.cbtNew.ToolTip = "Create new work order group"
        Me.cbtNew.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtDelete.Location = New System.Drawing.Point(623, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 3
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected work order group"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtEdit.Location = New System.Drawing.Point(537, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 2
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected work order group"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'ClsWOWorkOrderGroupBindingSource
        '
        Me.ClsWOWorkOrderGroupBindingSource.DataSource = GetType(clsWOWorkOrderGroup)
        '
        'printsysWorkOrderGroup
        '
        Me.printsysWorkOrderGroup.Links.AddRange(New Object() {Me.PrintableComponentLinkWorkOrderGroup})
        '
        'PrintableComponentLinkWorkOrderGroup
        '
        Me.PrintableComponentLinkWorkOrderGroup.Component = Me.gridWorkOrderGroups
        '
        '
        '
        Me.PrintableComponentLinkWorkOrderGroup.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkWorkOrderGroup.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkWorkOrderGroup.ImageCollection.InsertImage(Global.IXNOVO.My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(Global.IXNOVO.My.Resources.Resources), 0)
        Me.PrintableComponentLinkWorkOrderGroup.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkWorkOrderGroup.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkWorkOrderGroup.PrintingSystemBase = Me.printsysWorkOrderGroup
        Me.PrintableComponentLinkWorkOrderGroup.RtfReportHeader = resources.GetString("PrintableComponentLinkWorkOrderGroup.RtfReportHeader")
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxX)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(878, 585)
        Me.tabpanBase.TabIndex = 5
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.gridWorkOrderGroups)
        ButtonImageOptions1.Image = Global.IXNOVO.My.Resources.Resources.Help_16_1
        ButtonImageOptions2.Image = Global.IXNOVO.My.Resources.Resources.Printer_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(3, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(872, 539)
        Me.gboxX.TabIndex = 6
        Me.gboxX.Text = "Work order groups"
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
        Me.StackPanel2.Location = New System.Drawing.Point(3, 548)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(872, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(708, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 5
        '
        'frmWorkOrderGroupsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(878, 585)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmWorkOrderGroupsManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(807, 358)
        Me.Name = "frmWorkOrderGroupsManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmWorkOrderGroupsManager"
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridWorkOrderGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuWorkOrderGroup.ResumeLayout(False)
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEditDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsWOWorkOrderGroupBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysWorkOrderGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkWorkOrderGroup.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents gridWorkOrderGroups As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemMemoEditDescription As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents popmnuWorkOrderGroup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewWorkOrderGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewWorkOrderGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditWorkOrderGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteWorkOrderGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClsWOWorkOrderGroupBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGroupTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRemarks As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents printsysWorkOrderGroup As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkWorkOrderGroup As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
End Class
