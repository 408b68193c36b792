<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransferLocationsManager
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransferLocationsManager))
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.gridTransferLocations = New DevExpress.XtraGrid.GridControl()
        Me.popmnuTransferLocations = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewTransferLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewTransferLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTransferLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTransferLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClsMATransferLocationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLocationVesselName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLocationVesselDepartment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRemarks = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateModified = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVesselsConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.printsysTransferLocations = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.printlinkTransferLocations = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.gridTransferLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuTransferLocations.SuspendLayout()
        CType(Me.ClsMATransferLocationBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysTransferLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.tabpanBase.Size = New System.Drawing.Size(698, 566)
        Me.tabpanBase.TabIndex = 3
        '
        'gboxX
        '
        Me.gboxX.CaptionImageOptions.Image = My.Resources.Resources.TransLoc_16
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.gridTransferLocations)
        ButtonImageOptions3.Image = My.Resources.Resources.Help_16_1
        ButtonImageOptions4.Image = My.Resources.Resources.Printer_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, False, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(3, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(692, 520)
        Me.gboxX.TabIndex = 4
        Me.gboxX.Text = "Transfer locations"
        '
        'gridTransferLocations
        '
        Me.gridTransferLocations.ContextMenuStrip = Me.popmnuTransferLocations
        Me.gridTransferLocations.DataSource = Me.ClsMATransferLocationBindingSource
        '
        '
        '
        Me.gridTransferLocations.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridTransferLocations.Location = New System.Drawing.Point(2, 28)
        Me.gridTransferLocations.MainView = Me.gviewMainView
        Me.gridTransferLocations.Margin = New System.Windows.Forms.Padding(4)
        Me.gridTransferLocations.Name = "gridTransferLocations"
        Me.gridTransferLocations.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemHyperLinkEdit})
        Me.gridTransferLocations.Size = New System.Drawing.Size(688, 490)
        Me.gridTransferLocations.TabIndex = 0
        Me.gridTransferLocations.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuTransferLocations
        '
        Me.popmnuTransferLocations.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuTransferLocations.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewTransferLocation, Me.ToolStripSeparator1, Me.NewTransferLocation, Me.EditTransferLocation, Me.DeleteTransferLocation})
        Me.popmnuTransferLocations.Name = "popmnuConsumables"
        Me.popmnuTransferLocations.Size = New System.Drawing.Size(239, 114)
        '
        'ViewTransferLocation
        '
        Me.ViewTransferLocation.Image = My.Resources.Resources.Info_16
        Me.ViewTransferLocation.Name = "ViewTransferLocation"
        Me.ViewTransferLocation.Size = New System.Drawing.Size(238, 26)
        Me.ViewTransferLocation.Text = "View transfer location"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(235, 6)
        '
        'NewTransferLocation
        '
        Me.NewTransferLocation.Image = My.Resources.Resources.TransLoc_16
        Me.NewTransferLocation.Name = "NewTransferLocation"
        Me.NewTransferLocation.Size = New System.Drawing.Size(238, 26)
        Me.NewTransferLocation.Text = "New transfer location"
        '
        'EditTransferLocation
        '
        Me.EditTransferLocation.Image = My.Resources.Resources.Wheel_24
        Me.EditTransferLocation.Name = "EditTransferLocation"
        Me.EditTransferLocation.Size = New System.Drawing.Size(238, 26)
        Me.EditTransferLocation.Text = "Edit transfer location"
        '
        'DeleteTransferLocation
        '
        Me.DeleteTransferLocation.Image = My.Resources.Resources.Cross_32
        Me.DeleteTransferLocation.Name = "DeleteTransferLocation"
        Me.DeleteTransferLocation.Size = New System.Drawing.Size(238, 26)
        Me.DeleteTransferLocation.Text = "Delete transfer location"
        '
        'ClsMATransferLocationBindingSource
        '
        Me.ClsMATransferLocationBindingSource.DataSource = GetType(IXNOVO.clsMATransferLocation)
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colIsDeleted, Me.colLocationVesselName, Me.colLocationVesselDepartment, Me.colRemarks, Me.colDateModified, Me.colVesselsConnectionString})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridTransferLocations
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
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 25
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 94
        '
        'colIsDeleted
        '
        Me.colIsDeleted.FieldName = "IsDeleted"
        Me.colIsDeleted.MinWidth = 25
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.Width = 94
        '
        'colLocationVesselName
        '
        Me.colLocationVesselName.Caption = "Vessel"
        Me.colLocationVesselName.FieldName = "LocationVesselName"
        Me.colLocationVesselName.MaxWidth = 250
        Me.colLocationVesselName.MinWidth = 250
        Me.colLocationVesselName.Name = "colLocationVesselName"
        Me.colLocationVesselName.OptionsColumn.AllowEdit = False
        Me.colLocationVesselName.OptionsColumn.AllowMove = False
        Me.colLocationVesselName.OptionsColumn.AllowShowHide = False
        Me.colLocationVesselName.OptionsColumn.AllowSize = False
        Me.colLocationVesselName.OptionsColumn.FixedWidth = True
        Me.colLocationVesselName.OptionsColumn.ReadOnly = True
        Me.colLocationVesselName.Visible = True
        Me.colLocationVesselName.VisibleIndex = 0
        Me.colLocationVesselName.Width = 250
        '
        'colLocationVesselDepartment
        '
        Me.colLocationVesselDepartment.Caption = "Department"
        Me.colLocationVesselDepartment.FieldName = "LocationVesselDepartment"
        Me.colLocationVesselDepartment.MaxWidth = 150
        Me.colLocationVesselDepartment.MinWidth = 150
        Me.colLocationVesselDepartment.Name = "colLocationVesselDepartment"
        Me.colLocationVesselDepartment.OptionsColumn.AllowEdit = False
        Me.colLocationVesselDepartment.OptionsColumn.AllowMove = False
        Me.colLocationVesselDepartment.OptionsColumn.AllowShowHide = False
        Me.colLocationVesselDepartment.OptionsColumn.AllowSize = False
        Me.colLocationVesselDepartment.OptionsColumn.FixedWidth = True
        Me.colLocationVesselDepartment.OptionsColumn.ReadOnly = True
        Me.colLocationVesselDepartment.Visible = True
        Me.colLocationVesselDepartment.VisibleIndex = 1
        Me.colLocationVesselDepartment.Width = 150
        '
        'colRemarks
        '
        Me.colRemarks.Caption = "Remarks"
        Me.colRemarks.FieldName = "Remarks"
        Me.colRemarks.MinWidth = 25
        Me.colRemarks.Name = "colRemarks"
        Me.colRemarks.OptionsColumn.AllowEdit = False
        Me.colRemarks.OptionsColumn.AllowMove = False
        Me.colRemarks.OptionsColumn.AllowShowHide = False
        Me.colRemarks.OptionsColumn.AllowSize = False
        Me.colRemarks.OptionsColumn.ReadOnly = True
        Me.colRemarks.Visible = True
        Me.colRemarks.VisibleIndex = 2
        Me.colRemarks.Width = 397
        '
        'colDateModified
        '
        Me.colDateModified.FieldName = "DateModified"
        Me.colDateModified.MinWidth = 25
        Me.colDateModified.Name = "colDateModified"
        Me.colDateModified.Width = 94
        '
        'colVesselsConnectionString
        '
        Me.colVesselsConnectionString.FieldName = "VesselsConnectionString"
        Me.colVesselsConnectionString.MinWidth = 25
        Me.colVesselsConnectionString.Name = "colVesselsConnectionString"
        Me.colVesselsConnectionString.Width = 94
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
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
        Me.StackPanel2.Location = New System.Drawing.Point(3, 529)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(692, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'cbtClose
        '
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(610, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 4
        Me.cbtClose.Text = "Close"
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(528, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 5
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtDelete.Location = New System.Drawing.Point(443, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 3
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected unit"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtEdit.Location = New System.Drawing.Point(357, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 2
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected unit"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtNew
        '
        Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtNew.Location = New System.Drawing.Point(271, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 1
        Me.cbtNew.Text = "New"
        Me.cbtNew.ToolTip = "Create new unit"
        Me.cbtNew.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtView.Location = New System.Drawing.Point(185, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected unit"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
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
        'printsysTransferLocations
        '
        Me.printsysTransferLocations.Links.AddRange(New Object() {Me.printlinkTransferLocations})
        '
        'printlinkTransferLocations
        '
        Me.printlinkTransferLocations.Component = Me.gridTransferLocations
        Me.printlinkTransferLocations.Landscape = True
        Me.printlinkTransferLocations.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.printlinkTransferLocations.PrintingSystemBase = Me.printsysTransferLocations
        Me.printlinkTransferLocations.RtfReportFooter = resources.GetString("printlinkTransferLocations.RtfReportFooter")
        Me.printlinkTransferLocations.RtfReportHeader = resources.GetString("printlinkTransferLocations.RtfReportHeader")
        '
        'frmTransferLocationsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(698, 566)
        Me.Controls.Add(Me.tabpanBase)
        Me.MinimumSize = New System.Drawing.Size(700, 500)
        Me.Name = "frmTransferLocationsManager"
        Me.Text = "frmTransferLocationsManager"
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.gridTransferLocations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuTransferLocations.ResumeLayout(False)
        CType(Me.ClsMATransferLocationBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysTransferLocations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridTransferLocations As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents popmnuTransferLocations As ContextMenuStrip
    Friend WithEvents ViewTransferLocation As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents NewTransferLocation As ToolStripMenuItem
    Friend WithEvents EditTransferLocation As ToolStripMenuItem
    Friend WithEvents DeleteTransferLocation As ToolStripMenuItem
    Friend WithEvents ClsMATransferLocationBindingSource As BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLocationVesselName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLocationVesselDepartment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRemarks As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateModified As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVesselsConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents printsysTransferLocations As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents printlinkTransferLocations As DevExpress.XtraPrinting.PrintableComponentLink
End Class
