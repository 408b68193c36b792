<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDevicesManager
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
        Dim gboxX_CustomHeaderButtons_Image_DefaultButton As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim gboxX_CustomHeaderButtons_Image_PrintButton As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDevicesManager))
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.gridDevices = New DevExpress.XtraGrid.GridControl()
        Me.popmnuDevices = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDevice = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewDevice = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditDevice = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteDevice = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDeviceTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colDeviceDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVesselsConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.printsysDevices = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkDevices = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.gridDevices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuDevices.SuspendLayout()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysDevices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDevices.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxX
        '
        Me.gboxX.CaptionImageOptions.Image = My.Resources.Resources.Devices_16
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.gridDevices)
        gboxX_CustomHeaderButtons_Image_DefaultButton.Image = My.Resources.Resources.Help_16_1
        gboxX_CustomHeaderButtons_Image_PrintButton.Image = My.Resources.Resources.Printer_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, gboxX_CustomHeaderButtons_Image_DefaultButton, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, gboxX_CustomHeaderButtons_Image_PrintButton, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Print list", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(4, 4)
        Me.gboxX.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(851, 515)
        Me.gboxX.TabIndex = 0
        Me.gboxX.Text = "Devices"
        '
        'gridDevices
        '
        Me.gridDevices.ContextMenuStrip = Me.popmnuDevices
        Me.gridDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridDevices.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridDevices.Location = New System.Drawing.Point(2, 28)
        Me.gridDevices.MainView = Me.gviewMainView
        Me.gridDevices.Margin = New System.Windows.Forms.Padding(4)
        Me.gridDevices.Name = "gridDevices"
        Me.gridDevices.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemHyperLinkEdit})
        Me.gridDevices.Size = New System.Drawing.Size(847, 485)
        Me.gridDevices.TabIndex = 0
        Me.gridDevices.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuDevices
        '
        Me.popmnuDevices.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuDevices.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewDevice, Me.ToolStripSeparator1, Me.NewDevice, Me.EditDevice, Me.DeleteDevice})
        Me.popmnuDevices.Name = "popmnuConsumables"
        Me.popmnuDevices.Size = New System.Drawing.Size(174, 114)
        '
        'ViewDevice
        '
        Me.ViewDevice.Image = My.Resources.Resources.Info_16
        Me.ViewDevice.Name = "ViewDevice"
        Me.ViewDevice.Size = New System.Drawing.Size(173, 26)
        Me.ViewDevice.Text = "View device"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(170, 6)
        '
        'NewDevice
        '
        Me.NewDevice.Image = My.Resources.Resources.Devices_16
        Me.NewDevice.Name = "NewDevice"
        Me.NewDevice.Size = New System.Drawing.Size(173, 26)
        Me.NewDevice.Text = "New device"
        '
        'EditDevice
        '
        Me.EditDevice.Image = My.Resources.Resources.Wheel_24
        Me.EditDevice.Name = "EditDevice"
        Me.EditDevice.Size = New System.Drawing.Size(173, 26)
        Me.EditDevice.Text = "Edit device"
        '
        'DeleteDevice
        '
        Me.DeleteDevice.Image = My.Resources.Resources.Cross_32
        Me.DeleteDevice.Name = "DeleteDevice"
        Me.DeleteDevice.Size = New System.Drawing.Size(173, 26)
        Me.DeleteDevice.Text = "Delete device"
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colIsDeleted, Me.colDeviceTitle, Me.colDeviceDescription, Me.colVesselsConnectionString})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridDevices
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
        'colDeviceTitle
        '
        Me.colDeviceTitle.Caption = "Title"
        Me.colDeviceTitle.ColumnEdit = Me.RepositoryItemHyperLinkEdit
        Me.colDeviceTitle.FieldName = "DeviceTitle"
        Me.colDeviceTitle.MaxWidth = 350
        Me.colDeviceTitle.MinWidth = 234
        Me.colDeviceTitle.Name = "colDeviceTitle"
        Me.colDeviceTitle.OptionsColumn.AllowEdit = False
        Me.colDeviceTitle.OptionsColumn.AllowFocus = False
        Me.colDeviceTitle.OptionsColumn.AllowMove = False
        Me.colDeviceTitle.OptionsColumn.FixedWidth = True
        Me.colDeviceTitle.OptionsColumn.ReadOnly = True
        Me.colDeviceTitle.Visible = True
        Me.colDeviceTitle.VisibleIndex = 0
        Me.colDeviceTitle.Width = 234
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
        '
        'colDeviceDescription
        '
        Me.colDeviceDescription.Caption = "Description"
        Me.colDeviceDescription.FieldName = "DeviceDescription"
        Me.colDeviceDescription.MinWidth = 24
        Me.colDeviceDescription.Name = "colDeviceDescription"
        Me.colDeviceDescription.OptionsColumn.AllowEdit = False
        Me.colDeviceDescription.OptionsColumn.AllowFocus = False
        Me.colDeviceDescription.OptionsColumn.AllowMove = False
        Me.colDeviceDescription.OptionsColumn.AllowSize = False
        Me.colDeviceDescription.OptionsColumn.ReadOnly = True
        Me.colDeviceDescription.Visible = True
        Me.colDeviceDescription.VisibleIndex = 1
        Me.colDeviceDescription.Width = 560
        '
        'colVesselsConnectionString
        '
        Me.colVesselsConnectionString.FieldName = "VesselsConnectionString"
        Me.colVesselsConnectionString.MinWidth = 24
        Me.colVesselsConnectionString.Name = "colVesselsConnectionString"
        Me.colVesselsConnectionString.Width = 87
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtView.Location = New System.Drawing.Point(346, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected device"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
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
        Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtNew.Location = New System.Drawing.Point(432, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 1
        Me.cbtNew.Text = "New"
        Me.cbtNew.ToolTip = "Create new device"
        Me.cbtNew.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtDelete.Location = New System.Drawing.Point(604, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 3
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected device"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtEdit.Location = New System.Drawing.Point(518, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 2
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected device"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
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
        'printsysDevices
        '
        Me.printsysDevices.Links.AddRange(New Object() {Me.PrintableComponentLinkDevices})
        '
        'PrintableComponentLinkDevices
        '
        Me.PrintableComponentLinkDevices.Component = Me.gridDevices
        Me.PrintableComponentLinkDevices.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDevices.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkDevices.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkDevices.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkDevices.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkDevices.PrintingSystemBase = Me.printsysDevices
        Me.PrintableComponentLinkDevices.RtfReportHeader = "{\rtf1\ansi\ansicpg1250\deff0\deflang1045{\fonttbl{\f0\fnil\fcharset238{\*\fname Arial;}Arial CE;}}" & vbCrLf & "\viewkind4\uc1\pard\b\f0\fs32 Devices\fs40\par" & vbCrLf & "}" & vbCrLf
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
        Me.tabpanBase.Size = New System.Drawing.Size(859, 563)
        Me.tabpanBase.TabIndex = 3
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
        Me.StackPanel2.Location = New System.Drawing.Point(3, 526)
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
        'frmDevicesManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(859, 563)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmDevicesManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(861, 358)
        Me.Name = "frmDevicesManager"
        Me.Text = "frmDevicesManager"
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.gridDevices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuDevices.ResumeLayout(False)
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysDevices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDevices.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridDevices As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDeviceTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDeviceDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVesselsConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents popmnuDevices As ContextMenuStrip
    Friend WithEvents ViewDevice As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents NewDevice As ToolStripMenuItem
    Friend WithEvents EditDevice As ToolStripMenuItem
    Friend WithEvents DeleteDevice As ToolStripMenuItem
    Friend WithEvents printsysDevices As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkDevices As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
End Class
