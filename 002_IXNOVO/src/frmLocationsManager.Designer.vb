<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLocationsManager
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GroupBoxButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLocationsManager))
        Me.gboxLocations = New DevExpress.XtraEditors.GroupControl()
        Me.gridLocations = New DevExpress.XtraGrid.GridControl()
        Me.popmnuLocations = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLocationTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colGeneralDepartment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLocationIncharged = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLocationDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEditDescription = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.printsysLocations = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkLocations = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.ClsMALocationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        CType(Me.gboxLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxLocations.SuspendLayout()
        CType(Me.gridLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuLocations.SuspendLayout()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEditDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkLocations.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMALocationBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxLocations
        '
        Me.gboxLocations.CaptionImageOptions.Image = My.Resources.Resources.Locations_16
        Me.tabpanBase.SetColumn(Me.gboxLocations, 0)
        Me.gboxLocations.Controls.Add(Me.gridLocations)
        GroupBoxButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        GroupBoxButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        Me.gboxLocations.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, GroupBoxButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, GroupBoxButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Print list", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxLocations.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxLocations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxLocations.Location = New System.Drawing.Point(4, 4)
        Me.gboxLocations.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxLocations.Name = "gboxLocations"
        Me.tabpanBase.SetRow(Me.gboxLocations, 0)
        Me.gboxLocations.Size = New System.Drawing.Size(851, 572)
        Me.gboxLocations.TabIndex = 0
        Me.gboxLocations.Text = "Locations"
        '
        'gridLocations
        '
        Me.gridLocations.ContextMenuStrip = Me.popmnuLocations
        Me.gridLocations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridLocations.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridLocations.Location = New System.Drawing.Point(2, 28)
        Me.gridLocations.MainView = Me.gviewMainView
        Me.gridLocations.Margin = New System.Windows.Forms.Padding(4)
        Me.gridLocations.Name = "gridLocations"
        Me.gridLocations.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEditDescription, Me.RepositoryItemHyperLinkEdit})
        Me.gridLocations.Size = New System.Drawing.Size(847, 542)
        Me.gridLocations.TabIndex = 0
        Me.gridLocations.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuLocations
        '
        Me.popmnuLocations.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuLocations.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewLocation, Me.ToolStripSeparator1, Me.NewLocation, Me.EditLocation, Me.DeleteLocation})
        Me.popmnuLocations.Name = "popmnuConsumables"
        Me.popmnuLocations.Size = New System.Drawing.Size(185, 114)
        '
        'ViewLocation
        '
        Me.ViewLocation.Image = My.Resources.Resources.Info_16
        Me.ViewLocation.Name = "ViewLocation"
        Me.ViewLocation.Size = New System.Drawing.Size(184, 26)
        Me.ViewLocation.Text = "View location"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(181, 6)
        '
        'NewLocation
        '
        Me.NewLocation.Image = My.Resources.Resources.DocAdvanced_16
        Me.NewLocation.Name = "NewLocation"
        Me.NewLocation.Size = New System.Drawing.Size(184, 26)
        Me.NewLocation.Text = "New location"
        '
        'EditLocation
        '
        Me.EditLocation.Image = My.Resources.Resources.Wheel_24
        Me.EditLocation.Name = "EditLocation"
        Me.EditLocation.Size = New System.Drawing.Size(184, 26)
        Me.EditLocation.Text = "Edit location"
        '
        'DeleteLocation
        '
        Me.DeleteLocation.Image = My.Resources.Resources.Cross_32
        Me.DeleteLocation.Name = "DeleteLocation"
        Me.DeleteLocation.Size = New System.Drawing.Size(184, 26)
        Me.DeleteLocation.Text = "Delete location"
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colIsDeleted, Me.colLocationTitle, Me.colGeneralDepartment, Me.colLocationIncharged, Me.colLocationDescription, Me.colConnectionString})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridLocations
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
        'colLocationTitle
        '
        Me.colLocationTitle.Caption = "Title"
        Me.colLocationTitle.ColumnEdit = Me.RepositoryItemHyperLinkEdit
        Me.colLocationTitle.FieldName = "LocationTitle"
        Me.colLocationTitle.MaxWidth = 291
        Me.colLocationTitle.MinWidth = 291
        Me.colLocationTitle.Name = "colLocationTitle"
        Me.colLocationTitle.OptionsColumn.AllowEdit = False
        Me.colLocationTitle.OptionsColumn.AllowFocus = False
        Me.colLocationTitle.OptionsColumn.AllowMove = False
        Me.colLocationTitle.OptionsColumn.AllowSize = False
        Me.colLocationTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLocationTitle.OptionsColumn.FixedWidth = True
        Me.colLocationTitle.OptionsColumn.ReadOnly = True
        Me.colLocationTitle.Visible = True
        Me.colLocationTitle.VisibleIndex = 0
        Me.colLocationTitle.Width = 291
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
        '
        'colGeneralDepartment
        '
        Me.colGeneralDepartment.Caption = "General department"
        Me.colGeneralDepartment.FieldName = "GeneralDepartment"
        Me.colGeneralDepartment.MaxWidth = 134
        Me.colGeneralDepartment.MinWidth = 134
        Me.colGeneralDepartment.Name = "colGeneralDepartment"
        Me.colGeneralDepartment.OptionsColumn.AllowEdit = False
        Me.colGeneralDepartment.OptionsColumn.AllowFocus = False
        Me.colGeneralDepartment.OptionsColumn.AllowMove = False
        Me.colGeneralDepartment.OptionsColumn.AllowSize = False
        Me.colGeneralDepartment.OptionsColumn.FixedWidth = True
        Me.colGeneralDepartment.OptionsColumn.ReadOnly = True
        Me.colGeneralDepartment.Visible = True
        Me.colGeneralDepartment.VisibleIndex = 1
        Me.colGeneralDepartment.Width = 134
        '
        'colLocationIncharged
        '
        Me.colLocationIncharged.Caption = "Location incharged"
        Me.colLocationIncharged.FieldName = "LocationIncharged"
        Me.colLocationIncharged.MaxWidth = 134
        Me.colLocationIncharged.MinWidth = 134
        Me.colLocationIncharged.Name = "colLocationIncharged"
        Me.colLocationIncharged.OptionsColumn.AllowEdit = False
        Me.colLocationIncharged.OptionsColumn.AllowFocus = False
        Me.colLocationIncharged.OptionsColumn.AllowMove = False
        Me.colLocationIncharged.OptionsColumn.AllowSize = False
        Me.colLocationIncharged.OptionsColumn.FixedWidth = True
        Me.colLocationIncharged.OptionsColumn.ReadOnly = True
        Me.colLocationIncharged.Visible = True
        Me.colLocationIncharged.VisibleIndex = 2
        Me.colLocationIncharged.Width = 134
        '
        'colLocationDescription
        '
        Me.colLocationDescription.Caption = "Description"
        Me.colLocationDescription.ColumnEdit = Me.RepositoryItemMemoEditDescription
        Me.colLocationDescription.FieldName = "LocationDescription"
        Me.colLocationDescription.MinWidth = 24
        Me.colLocationDescription.Name = "colLocationDescription"
        Me.colLocationDescription.OptionsColumn.AllowEdit = False
        Me.colLocationDescription.OptionsColumn.AllowFocus = False
        Me.colLocationDescription.OptionsColumn.AllowMove = False
        Me.colLocationDescription.OptionsColumn.AllowSize = False
        Me.colLocationDescription.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLocationDescription.OptionsColumn.ReadOnly = True
        Me.colLocationDescription.Visible = True
        Me.colLocationDescription.VisibleIndex = 3
        Me.colLocationDescription.Width = 234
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
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtView.Location = New System.Drawing.Point(346, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected location"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtClose
        '
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(771, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 4
        Me.cbtClose.Text = "Close"
        '
        'cbtNew
        '
        Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtNew.Location = New System.Drawing.Point(432, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 1
        Me.cbtNew.Text = "New"
        Me.cbtNew.ToolTip = "Create new location"
        Me.cbtNew.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtDelete.Location = New System.Drawing.Point(604, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 3
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected location"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtEdit.Location = New System.Drawing.Point(518, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 2
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected location"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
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
        '
        'printsysLocations
        '
        Me.printsysLocations.Links.AddRange(New Object() {Me.PrintableComponentLinkLocations})
        '
        'PrintableComponentLinkLocations
        '
        Me.PrintableComponentLinkLocations.Component = Me.gridLocations
        Me.PrintableComponentLinkLocations.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkLocations.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkLocations.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkLocations.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkLocations.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkLocations.PrintingSystemBase = Me.printsysLocations
        Me.PrintableComponentLinkLocations.RtfReportHeader = resources.GetString("PrintableComponentLinkLocations.RtfReportHeader")
        '
        'ClsMALocationBindingSource
        '
        Me.ClsMALocationBindingSource.DataSource = GetType(IXNOVO.clsMALocation)
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxLocations)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(859, 620)
        Me.tabpanBase.TabIndex = 4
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
        Me.StackPanel2.Location = New System.Drawing.Point(3, 583)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(853, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(689, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 5
        '
        'frmLocationsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(859, 620)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmLocationsManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(861, 358)
        Me.Name = "frmLocationsManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmLocationsManager"
        CType(Me.gboxLocations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxLocations.ResumeLayout(False)
        CType(Me.gridLocations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuLocations.ResumeLayout(False)
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEditDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkLocations.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMALocationBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gboxLocations As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridLocations As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemMemoEditDescription As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents popmnuLocations As ContextMenuStrip
    Friend WithEvents ViewLocation As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents NewLocation As ToolStripMenuItem
    Friend WithEvents EditLocation As ToolStripMenuItem
    Friend WithEvents DeleteLocation As ToolStripMenuItem
    Friend WithEvents printsysLocations As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkLocations As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents ClsMALocationBindingSource As BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLocationTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLocationDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGeneralDepartment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLocationIncharged As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
End Class
