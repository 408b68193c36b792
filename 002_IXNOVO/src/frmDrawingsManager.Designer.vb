<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDrawingsManager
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
        Dim GroupBoxButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDrawingsManager))
        Me.gboxDevices = New DevExpress.XtraEditors.GroupControl()
        Me.gridDrawings = New DevExpress.XtraGrid.GridControl()
        Me.popmnuDrawings = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDrawing = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditDrawing = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteDrawing = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClsMADrawingListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDrawingTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colComponentItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDrawingDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDrawingFileName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDrawingFileNameGhost = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolDrawing = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.printsysDrawings = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkDrawings = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        CType(Me.gboxDevices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDevices.SuspendLayout()
        CType(Me.gridDrawings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuDrawings.SuspendLayout()
        CType(Me.ClsMADrawingListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysDrawings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDrawings.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxDevices
        '
        Me.gboxDevices.CaptionImageOptions.Image = My.Resources.Resources.Drawing_16
        Me.tabpanBase.SetColumn(Me.gboxDevices, 0)
        Me.gboxDevices.Controls.Add(Me.gridDrawings)
        GroupBoxButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        GroupBoxButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        Me.gboxDevices.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, GroupBoxButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, GroupBoxButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Print list", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxDevices.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDevices.Location = New System.Drawing.Point(4, 4)
        Me.gboxDevices.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDevices.Name = "gboxDevices"
        Me.tabpanBase.SetRow(Me.gboxDevices, 0)
        Me.gboxDevices.Size = New System.Drawing.Size(811, 508)
        Me.gboxDevices.TabIndex = 0
        Me.gboxDevices.Text = "Drawings"
        '
        'gridDrawings
        '
        Me.gridDrawings.ContextMenuStrip = Me.popmnuDrawings
        Me.gridDrawings.DataSource = Me.ClsMADrawingListBindingSource
        Me.gridDrawings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridDrawings.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridDrawings.Location = New System.Drawing.Point(2, 28)
        Me.gridDrawings.MainView = Me.gviewMainView
        Me.gridDrawings.Margin = New System.Windows.Forms.Padding(4)
        Me.gridDrawings.Name = "gridDrawings"
        Me.gridDrawings.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit1, Me.RepositoryItemHyperLinkEdit})
        Me.gridDrawings.Size = New System.Drawing.Size(807, 478)
        Me.gridDrawings.TabIndex = 0
        Me.gridDrawings.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuDrawings
        '
        Me.popmnuDrawings.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuDrawings.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewDrawing, Me.ToolStripSeparator1, Me.EditDrawing, Me.DeleteDrawing})
        Me.popmnuDrawings.Name = "popmnuConsumables"
        Me.popmnuDrawings.Size = New System.Drawing.Size(185, 88)
        '
        'ViewDrawing
        '
        Me.ViewDrawing.Image = My.Resources.Resources.Info_16
        Me.ViewDrawing.Name = "ViewDrawing"
        Me.ViewDrawing.Size = New System.Drawing.Size(184, 26)
        Me.ViewDrawing.Text = "View drawing"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(181, 6)
        '
        'EditDrawing
        '
        Me.EditDrawing.Image = My.Resources.Resources.Wheel_24
        Me.EditDrawing.Name = "EditDrawing"
        Me.EditDrawing.Size = New System.Drawing.Size(184, 26)
        Me.EditDrawing.Text = "Edit drawing"
        '
        'DeleteDrawing
        '
        Me.DeleteDrawing.Image = My.Resources.Resources.Cross_32
        Me.DeleteDrawing.Name = "DeleteDrawing"
        Me.DeleteDrawing.Size = New System.Drawing.Size(184, 26)
        Me.DeleteDrawing.Text = "Delete drawing"
        '
        'ClsMADrawingListBindingSource
        '
        Me.ClsMADrawingListBindingSource.DataSource = GetType(clsMADrawingList)
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colIsDeleted, Me.colDrawingTitle, Me.colComponentItemStamp, Me.colDrawingDescription, Me.colDrawingFileName, Me.colDrawingFileNameGhost, Me.colConnectionString, Me.mycolDrawing})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gviewMainView.GridControl = Me.gridDrawings
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainView.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainView.OptionsSelection.UseIndicatorForSelection = False
        Me.gviewMainView.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainView.OptionsView.ShowGroupPanel = False
        Me.gviewMainView.OptionsView.ShowIndicator = False
        Me.gviewMainView.RowHeight = 185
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
        'colDrawingTitle
        '
        Me.colDrawingTitle.Caption = "Title"
        Me.colDrawingTitle.ColumnEdit = Me.RepositoryItemHyperLinkEdit
        Me.colDrawingTitle.FieldName = "DrawingTitle"
        Me.colDrawingTitle.MinWidth = 175
        Me.colDrawingTitle.Name = "colDrawingTitle"
        Me.colDrawingTitle.OptionsColumn.AllowEdit = False
        Me.colDrawingTitle.OptionsColumn.AllowFocus = False
        Me.colDrawingTitle.OptionsColumn.AllowMove = False
        Me.colDrawingTitle.OptionsColumn.AllowShowHide = False
        Me.colDrawingTitle.OptionsColumn.ReadOnly = True
        Me.colDrawingTitle.Visible = True
        Me.colDrawingTitle.VisibleIndex = 0
        Me.colDrawingTitle.Width = 175
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
        '
        'colComponentItemStamp
        '
        Me.colComponentItemStamp.FieldName = "ComponentItemStamp"
        Me.colComponentItemStamp.MinWidth = 24
        Me.colComponentItemStamp.Name = "colComponentItemStamp"
        Me.colComponentItemStamp.Width = 87
        '
        'colDrawingDescription
        '
        Me.colDrawingDescription.Caption = "Description"
        Me.colDrawingDescription.FieldName = "DrawingDescription"
        Me.colDrawingDescription.MinWidth = 175
        Me.colDrawingDescription.Name = "colDrawingDescription"
        Me.colDrawingDescription.OptionsColumn.AllowEdit = False
        Me.colDrawingDescription.OptionsColumn.AllowFocus = False
        Me.colDrawingDescription.OptionsColumn.AllowMove = False
        Me.colDrawingDescription.OptionsColumn.AllowShowHide = False
        Me.colDrawingDescription.OptionsColumn.ReadOnly = True
        Me.colDrawingDescription.Visible = True
        Me.colDrawingDescription.VisibleIndex = 1
        Me.colDrawingDescription.Width = 619
        '
        'colDrawingFileName
        '
        Me.colDrawingFileName.FieldName = "DrawingFileName"
        Me.colDrawingFileName.MinWidth = 24
        Me.colDrawingFileName.Name = "colDrawingFileName"
        Me.colDrawingFileName.Width = 87
        '
        'colDrawingFileNameGhost
        '
        Me.colDrawingFileNameGhost.FieldName = "DrawingFileNameGhost"
        Me.colDrawingFileNameGhost.MinWidth = 24
        Me.colDrawingFileNameGhost.Name = "colDrawingFileNameGhost"
        Me.colDrawingFileNameGhost.Width = 87
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 87
        '
        'mycolDrawing
        '
        Me.mycolDrawing.Caption = "Drawing"
        Me.mycolDrawing.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolDrawing.FieldName = "mycolDrawing"
        Me.mycolDrawing.MaxWidth = 350
        Me.mycolDrawing.MinWidth = 234
        Me.mycolDrawing.Name = "mycolDrawing"
        Me.mycolDrawing.OptionsColumn.AllowEdit = False
        Me.mycolDrawing.OptionsColumn.AllowFocus = False
        Me.mycolDrawing.OptionsColumn.AllowMove = False
        Me.mycolDrawing.OptionsColumn.AllowShowHide = False
        Me.mycolDrawing.OptionsColumn.ReadOnly = True
        Me.mycolDrawing.OptionsFilter.AllowAutoFilter = False
        Me.mycolDrawing.OptionsFilter.AllowFilter = False
        Me.mycolDrawing.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolDrawing.Visible = True
        Me.mycolDrawing.VisibleIndex = 2
        Me.mycolDrawing.Width = 234
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.AllowDisposeImage = True
        Me.RepositoryItemPictureEdit1.CustomHeight = 150
        Me.RepositoryItemPictureEdit1.ErrorImageOptions.Image = My.Resources.Resources.No_preview_128
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        Me.RepositoryItemPictureEdit1.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtView.Location = New System.Drawing.Point(392, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected device"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtClose
        '
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(731, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 4
        Me.cbtClose.Text = "Close"
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtDelete.Location = New System.Drawing.Point(564, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 3
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected device"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtEdit.Location = New System.Drawing.Point(478, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 2
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected device"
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
        'printsysDrawings
        '
        Me.printsysDrawings.Links.AddRange(New Object() {Me.PrintableComponentLinkDrawings})
        '
        'PrintableComponentLinkDrawings
        '
        Me.PrintableComponentLinkDrawings.Component = Me.gridDrawings
        '
        '
        '
        Me.PrintableComponentLinkDrawings.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDrawings.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkDrawings.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkDrawings.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkDrawings.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkDrawings.PrintingSystemBase = Me.printsysDrawings
        Me.PrintableComponentLinkDrawings.RtfReportHeader = resources.GetString("PrintableComponentLinkDrawings.RtfReportHeader")
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxDevices)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(819, 556)
        Me.tabpanBase.TabIndex = 4
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtClose)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtDelete)
        Me.StackPanel2.Controls.Add(Me.cbtEdit)
        Me.StackPanel2.Controls.Add(Me.cbtView)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 519)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(813, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(649, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 5
        '
        'frmDrawingsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(819, 556)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmDrawingsManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(781, 358)
        Me.Name = "frmDrawingsManager"
        Me.Text = "frmDrawingsManager"
        CType(Me.gboxDevices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDevices.ResumeLayout(False)
        CType(Me.gridDrawings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuDrawings.ResumeLayout(False)
        CType(Me.ClsMADrawingListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysDrawings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDrawings.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gboxDevices As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridDrawings As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents popmnuDrawings As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewDrawing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditDrawing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteDrawing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents printsysDrawings As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkDrawings As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents ClsMADrawingListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDrawingTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDrawingDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDrawingFileName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDrawingFileNameGhost As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolDrawing As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
End Class
