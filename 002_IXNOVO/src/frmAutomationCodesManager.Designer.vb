<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAutomationCodesManager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAutomationCodesManager))
        Dim GroupBoxButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.popmnuAutomationCodes = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewAutomationCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewAutomationCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditAutomationCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAutomationCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.gboxAutomationCodes = New DevExpress.XtraEditors.GroupControl()
        Me.gridAutomationCodes = New DevExpress.XtraGrid.GridControl()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAutomationCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEditAutomationCode = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colAutomationCodeDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVesselsConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.printsysAutomationCodes = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkAutomationCodes = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuAutomationCodes.SuspendLayout()
        CType(Me.gboxAutomationCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAutomationCodes.SuspendLayout()
        CType(Me.gridAutomationCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEditAutomationCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysAutomationCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkAutomationCodes.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'popmnuAutomationCodes
        '
        Me.popmnuAutomationCodes.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuAutomationCodes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewAutomationCode, Me.ToolStripSeparator1, Me.NewAutomationCode, Me.EditAutomationCode, Me.DeleteAutomationCode})
        Me.popmnuAutomationCodes.Name = "popmnuConsumables"
        Me.popmnuAutomationCodes.Size = New System.Drawing.Size(245, 114)
        '
        'ViewAutomationCode
        '
        Me.ViewAutomationCode.Image = My.Resources.Resources.Info_16
        Me.ViewAutomationCode.Name = "ViewAutomationCode"
        Me.ViewAutomationCode.Size = New System.Drawing.Size(244, 26)
        Me.ViewAutomationCode.Text = "View automation code"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(241, 6)
        '
        'NewAutomationCode
        '
        Me.NewAutomationCode.Image = My.Resources.Resources.APN_16
        Me.NewAutomationCode.Name = "NewAutomationCode"
        Me.NewAutomationCode.Size = New System.Drawing.Size(244, 26)
        Me.NewAutomationCode.Text = "New automation code"
        '
        'EditAutomationCode
        '
        Me.EditAutomationCode.Image = My.Resources.Resources.Wheel_24
        Me.EditAutomationCode.Name = "EditAutomationCode"
        Me.EditAutomationCode.Size = New System.Drawing.Size(244, 26)
        Me.EditAutomationCode.Text = "Edit automation code"
        '
        'DeleteAutomationCode
        '
        Me.DeleteAutomationCode.Image = My.Resources.Resources.Cross_32
        Me.DeleteAutomationCode.Name = "DeleteAutomationCode"
        Me.DeleteAutomationCode.Size = New System.Drawing.Size(244, 26)
        Me.DeleteAutomationCode.Text = "Delete automation code"
        '
        'gboxAutomationCodes
        '
        Me.gboxAutomationCodes.CaptionImageOptions.Image = My.Resources.Resources.ISO_16
        Me.tabpanBase.SetColumn(Me.gboxAutomationCodes, 0)
        Me.gboxAutomationCodes.Controls.Add(Me.gridAutomationCodes)
        GroupBoxButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        GroupBoxButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        Me.gboxAutomationCodes.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, GroupBoxButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, GroupBoxButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxAutomationCodes.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxAutomationCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxAutomationCodes.Location = New System.Drawing.Point(4, 4)
        Me.gboxAutomationCodes.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxAutomationCodes.Name = "gboxAutomationCodes"
        Me.tabpanBase.SetRow(Me.gboxAutomationCodes, 0)
        Me.gboxAutomationCodes.Size = New System.Drawing.Size(955, 492)
        Me.gboxAutomationCodes.TabIndex = 0
        Me.gboxAutomationCodes.Text = "Automation codes"
        '
        'gridAutomationCodes
        '
        Me.gridAutomationCodes.ContextMenuStrip = Me.popmnuAutomationCodes
        Me.gridAutomationCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridAutomationCodes.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridAutomationCodes.Location = New System.Drawing.Point(2, 28)
        Me.gridAutomationCodes.MainView = Me.gviewMainView
        Me.gridAutomationCodes.Margin = New System.Windows.Forms.Padding(4)
        Me.gridAutomationCodes.Name = "gridAutomationCodes"
        Me.gridAutomationCodes.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemHyperLinkEditAutomationCode})
        Me.gridAutomationCodes.Size = New System.Drawing.Size(951, 462)
        Me.gridAutomationCodes.TabIndex = 0
        Me.gridAutomationCodes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colIsDeleted, Me.colAutomationCode, Me.colAutomationCodeDescription, Me.colVesselsConnectionString})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridAutomationCodes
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
        'colAutomationCode
        '
        Me.colAutomationCode.Caption = "Automation code"
        Me.colAutomationCode.ColumnEdit = Me.RepositoryItemHyperLinkEditAutomationCode
        Me.colAutomationCode.FieldName = "AutomationCode"
        Me.colAutomationCode.MaxWidth = 234
        Me.colAutomationCode.MinWidth = 116
        Me.colAutomationCode.Name = "colAutomationCode"
        Me.colAutomationCode.OptionsColumn.AllowEdit = False
        Me.colAutomationCode.OptionsColumn.AllowFocus = False
        Me.colAutomationCode.OptionsColumn.AllowMove = False
        Me.colAutomationCode.OptionsColumn.FixedWidth = True
        Me.colAutomationCode.OptionsColumn.ReadOnly = True
        Me.colAutomationCode.Visible = True
        Me.colAutomationCode.VisibleIndex = 0
        Me.colAutomationCode.Width = 116
        '
        'RepositoryItemHyperLinkEditAutomationCode
        '
        Me.RepositoryItemHyperLinkEditAutomationCode.AutoHeight = False
        Me.RepositoryItemHyperLinkEditAutomationCode.Name = "RepositoryItemHyperLinkEditAutomationCode"
        Me.RepositoryItemHyperLinkEditAutomationCode.SingleClick = True
        Me.RepositoryItemHyperLinkEditAutomationCode.StartLinkOnClickingEmptySpace = False
        '
        'colAutomationCodeDescription
        '
        Me.colAutomationCodeDescription.Caption = "Automation code description"
        Me.colAutomationCodeDescription.FieldName = "AutomationCodeDescription"
        Me.colAutomationCodeDescription.MinWidth = 24
        Me.colAutomationCodeDescription.Name = "colAutomationCodeDescription"
        Me.colAutomationCodeDescription.OptionsColumn.AllowEdit = False
        Me.colAutomationCodeDescription.OptionsColumn.AllowFocus = False
        Me.colAutomationCodeDescription.OptionsColumn.AllowMove = False
        Me.colAutomationCodeDescription.OptionsColumn.AllowSize = False
        Me.colAutomationCodeDescription.OptionsColumn.ReadOnly = True
        Me.colAutomationCodeDescription.Visible = True
        Me.colAutomationCodeDescription.VisibleIndex = 1
        Me.colAutomationCodeDescription.Width = 676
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
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtView.Location = New System.Drawing.Point(450, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected automation code"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtClose
        '
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(875, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 4
        Me.cbtClose.Text = "Close"
        '
        'cbtNew
        '
        Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtNew.Location = New System.Drawing.Point(536, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 1
        Me.cbtNew.Text = "New"
        Me.cbtNew.ToolTip = "Create new automation code"
        Me.cbtNew.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtDelete.Location = New System.Drawing.Point(708, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 3
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected automation code"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtEdit.Location = New System.Drawing.Point(622, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 2
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected automation code"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'printsysAutomationCodes
        '
        Me.printsysAutomationCodes.Links.AddRange(New Object() {Me.PrintableComponentLinkAutomationCodes})
        '
        'PrintableComponentLinkAutomationCodes
        '
        Me.PrintableComponentLinkAutomationCodes.Component = Me.gridAutomationCodes
        '
        '
        '
        Me.PrintableComponentLinkAutomationCodes.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkAutomationCodes.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkAutomationCodes.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkAutomationCodes.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkAutomationCodes.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkAutomationCodes.PrintingSystemBase = Me.printsysAutomationCodes
        Me.PrintableComponentLinkAutomationCodes.RtfReportHeader = resources.GetString("PrintableComponentLinkAutomationCodes.RtfReportHeader")
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxAutomationCodes)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(963, 540)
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
        Me.StackPanel2.Location = New System.Drawing.Point(3, 503)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(957, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(793, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 5
        '
        'frmAutomationCodesManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(963, 540)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmAutomationCodesManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(781, 358)
        Me.Name = "frmAutomationCodesManager"
        Me.Text = "Automation codes manager"
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuAutomationCodes.ResumeLayout(False)
        CType(Me.gboxAutomationCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAutomationCodes.ResumeLayout(False)
        CType(Me.gridAutomationCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEditAutomationCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysAutomationCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkAutomationCodes.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents popmnuAutomationCodes As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewAutomationCode As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents NewAutomationCode As ToolStripMenuItem
    Friend WithEvents EditAutomationCode As ToolStripMenuItem
    Friend WithEvents DeleteAutomationCode As ToolStripMenuItem
    Friend WithEvents gboxAutomationCodes As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridAutomationCodes As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAutomationCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAutomationCodeDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVesselsConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents printsysAutomationCodes As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkAutomationCodes As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents RepositoryItemHyperLinkEditAutomationCode As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
End Class
