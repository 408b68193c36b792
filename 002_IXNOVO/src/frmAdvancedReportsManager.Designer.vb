<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAdvancedReportsManager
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
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvancedReportsManager))
        Me.gboxAdvancedReports = New DevExpress.XtraEditors.GroupControl()
        Me.gridAdvancedReports = New DevExpress.XtraGrid.GridControl()
        Me.popmnuAdvancedReports = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewAdvancedReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewAdvancedReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditAdvancedReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAdvancedReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolHaveTrends = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.colAdvancedReportTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEditAR = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colAdvancedReportFile = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdvancedReportDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEditDescription = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colAdvancedReportFileGhost = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsNew = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHaveTrends = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.ClsMAAdvancedReportBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.printsysAdvancedReports = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkAdvancedReports = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        CType(Me.gboxAdvancedReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAdvancedReports.SuspendLayout()
        CType(Me.gridAdvancedReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuAdvancedReports.SuspendLayout()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEditAR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEditDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMAAdvancedReportBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysAdvancedReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkAdvancedReports.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxAdvancedReports
        '
        Me.gboxAdvancedReports.CaptionImageOptions.Image = My.Resources.Resources.DocAdvanced_16
        Me.tabpanBase.SetColumn(Me.gboxAdvancedReports, 0)
        Me.gboxAdvancedReports.Controls.Add(Me.gridAdvancedReports)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        ButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        Me.gboxAdvancedReports.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxAdvancedReports.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxAdvancedReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxAdvancedReports.Location = New System.Drawing.Point(4, 4)
        Me.gboxAdvancedReports.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxAdvancedReports.Name = "gboxAdvancedReports"
        Me.tabpanBase.SetRow(Me.gboxAdvancedReports, 0)
        Me.gboxAdvancedReports.Size = New System.Drawing.Size(998, 491)
        Me.gboxAdvancedReports.TabIndex = 0
        Me.gboxAdvancedReports.Text = "Advanced reports"
        '
        'gridAdvancedReports
        '
        Me.gridAdvancedReports.ContextMenuStrip = Me.popmnuAdvancedReports
        Me.gridAdvancedReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridAdvancedReports.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridAdvancedReports.Location = New System.Drawing.Point(2, 28)
        Me.gridAdvancedReports.MainView = Me.gviewMainView
        Me.gridAdvancedReports.Margin = New System.Windows.Forms.Padding(4)
        Me.gridAdvancedReports.Name = "gridAdvancedReports"
        Me.gridAdvancedReports.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEditDescription, Me.RepositoryItemPictureEdit1, Me.RepositoryItemHyperLinkEditAR})
        Me.gridAdvancedReports.Size = New System.Drawing.Size(994, 461)
        Me.gridAdvancedReports.TabIndex = 0
        Me.gridAdvancedReports.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuAdvancedReports
        '
        Me.popmnuAdvancedReports.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuAdvancedReports.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewAdvancedReport, Me.ToolStripSeparator1, Me.NewAdvancedReport, Me.EditAdvancedReport, Me.DeleteAdvancedReport})
        Me.popmnuAdvancedReports.Name = "popmnuConsumables"
        Me.popmnuAdvancedReports.Size = New System.Drawing.Size(240, 114)
        '
        'ViewAdvancedReport
        '
        Me.ViewAdvancedReport.Image = My.Resources.Resources.Info_16
        Me.ViewAdvancedReport.Name = "ViewAdvancedReport"
        Me.ViewAdvancedReport.Size = New System.Drawing.Size(239, 26)
        Me.ViewAdvancedReport.Text = "View advanced report"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(236, 6)
        '
        'NewAdvancedReport
        '
        Me.NewAdvancedReport.Image = My.Resources.Resources.DocAdvanced_16
        Me.NewAdvancedReport.Name = "NewAdvancedReport"
        Me.NewAdvancedReport.Size = New System.Drawing.Size(239, 26)
        Me.NewAdvancedReport.Text = "New advanced report"
        '
        'EditAdvancedReport
        '
        Me.EditAdvancedReport.Image = My.Resources.Resources.Wheel_24
        Me.EditAdvancedReport.Name = "EditAdvancedReport"
        Me.EditAdvancedReport.Size = New System.Drawing.Size(239, 26)
        Me.EditAdvancedReport.Text = "Edit advanced report"
        '
        'DeleteAdvancedReport
        '
        Me.DeleteAdvancedReport.Image = My.Resources.Resources.Cross_32
        Me.DeleteAdvancedReport.Name = "DeleteAdvancedReport"
        Me.DeleteAdvancedReport.Size = New System.Drawing.Size(239, 26)
        Me.DeleteAdvancedReport.Text = "Delete advanced report"
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colIsDeleted, Me.mycolHaveTrends, Me.colAdvancedReportTitle, Me.colAdvancedReportFile, Me.colAdvancedReportDescription, Me.colAdvancedReportFileGhost, Me.colIsNew, Me.colConnectionString, Me.colHaveTrends})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridAdvancedReports
        Me.gviewMainView.Images = Me.imlIML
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
        'mycolHaveTrends
        '
        Me.mycolHaveTrends.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolHaveTrends.FieldName = "mycolHaveTrends"
        Me.mycolHaveTrends.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.mycolHaveTrends.ImageOptions.ImageIndex = 4
        Me.mycolHaveTrends.MaxWidth = 35
        Me.mycolHaveTrends.MinWidth = 35
        Me.mycolHaveTrends.Name = "mycolHaveTrends"
        Me.mycolHaveTrends.OptionsColumn.AllowEdit = False
        Me.mycolHaveTrends.OptionsColumn.AllowFocus = False
        Me.mycolHaveTrends.OptionsColumn.AllowMove = False
        Me.mycolHaveTrends.OptionsColumn.AllowShowHide = False
        Me.mycolHaveTrends.OptionsColumn.AllowSize = False
        Me.mycolHaveTrends.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolHaveTrends.OptionsColumn.FixedWidth = True
        Me.mycolHaveTrends.OptionsColumn.ReadOnly = True
        Me.mycolHaveTrends.ToolTip = "Have trends"
        Me.mycolHaveTrends.UnboundType = DevExpress.Data.UnboundColumnType.Object
        Me.mycolHaveTrends.Visible = True
        Me.mycolHaveTrends.VisibleIndex = 0
        Me.mycolHaveTrends.Width = 35
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        '
        'colAdvancedReportTitle
        '
        Me.colAdvancedReportTitle.Caption = "Title"
        Me.colAdvancedReportTitle.ColumnEdit = Me.RepositoryItemHyperLinkEditAR
        Me.colAdvancedReportTitle.FieldName = "AdvancedReportTitle"
        Me.colAdvancedReportTitle.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colAdvancedReportTitle.MinWidth = 350
        Me.colAdvancedReportTitle.Name = "colAdvancedReportTitle"
        Me.colAdvancedReportTitle.OptionsColumn.AllowEdit = False
        Me.colAdvancedReportTitle.OptionsColumn.AllowFocus = False
        Me.colAdvancedReportTitle.OptionsColumn.AllowMove = False
        Me.colAdvancedReportTitle.OptionsColumn.AllowSize = False
        Me.colAdvancedReportTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAdvancedReportTitle.OptionsColumn.FixedWidth = True
        Me.colAdvancedReportTitle.OptionsColumn.ReadOnly = True
        Me.colAdvancedReportTitle.Visible = True
        Me.colAdvancedReportTitle.VisibleIndex = 1
        Me.colAdvancedReportTitle.Width = 350
        '
        'RepositoryItemHyperLinkEditAR
        '
        Me.RepositoryItemHyperLinkEditAR.AutoHeight = False
        Me.RepositoryItemHyperLinkEditAR.Name = "RepositoryItemHyperLinkEditAR"
        Me.RepositoryItemHyperLinkEditAR.SingleClick = True
        Me.RepositoryItemHyperLinkEditAR.StartLinkOnClickingEmptySpace = False
        '
        'colAdvancedReportFile
        '
        Me.colAdvancedReportFile.Caption = "File"
        Me.colAdvancedReportFile.FieldName = "AdvancedReportFile"
        Me.colAdvancedReportFile.MinWidth = 350
        Me.colAdvancedReportFile.Name = "colAdvancedReportFile"
        Me.colAdvancedReportFile.OptionsColumn.AllowEdit = False
        Me.colAdvancedReportFile.OptionsColumn.AllowFocus = False
        Me.colAdvancedReportFile.OptionsColumn.AllowMove = False
        Me.colAdvancedReportFile.OptionsColumn.AllowSize = False
        Me.colAdvancedReportFile.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAdvancedReportFile.OptionsColumn.FixedWidth = True
        Me.colAdvancedReportFile.OptionsColumn.ReadOnly = True
        Me.colAdvancedReportFile.Visible = True
        Me.colAdvancedReportFile.VisibleIndex = 2
        Me.colAdvancedReportFile.Width = 350
        '
        'colAdvancedReportDescription
        '
        Me.colAdvancedReportDescription.Caption = "Description"
        Me.colAdvancedReportDescription.ColumnEdit = Me.RepositoryItemMemoEditDescription
        Me.colAdvancedReportDescription.FieldName = "AdvancedReportDescription"
        Me.colAdvancedReportDescription.MinWidth = 350
        Me.colAdvancedReportDescription.Name = "colAdvancedReportDescription"
        Me.colAdvancedReportDescription.OptionsColumn.AllowEdit = False
        Me.colAdvancedReportDescription.OptionsColumn.AllowFocus = False
        Me.colAdvancedReportDescription.OptionsColumn.AllowMove = False
        Me.colAdvancedReportDescription.OptionsColumn.AllowSize = False
        Me.colAdvancedReportDescription.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAdvancedReportDescription.OptionsColumn.ReadOnly = True
        Me.colAdvancedReportDescription.Visible = True
        Me.colAdvancedReportDescription.VisibleIndex = 3
        Me.colAdvancedReportDescription.Width = 350
        '
        'RepositoryItemMemoEditDescription
        '
        Me.RepositoryItemMemoEditDescription.Name = "RepositoryItemMemoEditDescription"
        '
        'colAdvancedReportFileGhost
        '
        Me.colAdvancedReportFileGhost.FieldName = "AdvancedReportFileGhost"
        Me.colAdvancedReportFileGhost.MinWidth = 24
        Me.colAdvancedReportFileGhost.Name = "colAdvancedReportFileGhost"
        Me.colAdvancedReportFileGhost.Width = 24
        '
        'colIsNew
        '
        Me.colIsNew.FieldName = "IsNew"
        Me.colIsNew.MinWidth = 24
        Me.colIsNew.Name = "colIsNew"
        Me.colIsNew.Width = 24
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 24
        '
        'colHaveTrends
        '
        Me.colHaveTrends.Caption = "GridColumn1"
        Me.colHaveTrends.FieldName = "HaveTrends"
        Me.colHaveTrends.MinWidth = 24
        Me.colHaveTrends.Name = "colHaveTrends"
        Me.colHaveTrends.Width = 87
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
        Me.imlIML.InsertImage(My.Resources.Resources.DocAdvanced_16, "DocAdvanced_16", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "DocAdvanced_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Trends_16, "Trends_16", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "Trends_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Empty_16, "Empty_16", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "Empty_16")
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtView.Location = New System.Drawing.Point(493, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected advanced report"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtClose
        '
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(918, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 4
        Me.cbtClose.Text = "Close"
        '
        'cbtNew
        '
        Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtNew.Location = New System.Drawing.Point(579, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 1
        Me.cbtNew.Text = "New"
        Me.cbtNew.ToolTip = "Create new advanced report"
        Me.cbtNew.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtDelete.Location = New System.Drawing.Point(751, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 3
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected advanced report"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtEdit.Location = New System.Drawing.Point(665, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 2
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected advanced report"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'ClsMAAdvancedReportBindingSource
        '
        Me.ClsMAAdvancedReportBindingSource.DataSource = GetType(clsMAAdvancedReport)
        '
        'printsysAdvancedReports
        '
        Me.printsysAdvancedReports.Links.AddRange(New Object() {Me.PrintableComponentLinkAdvancedReports})
        '
        'PrintableComponentLinkAdvancedReports
        '
        Me.PrintableComponentLinkAdvancedReports.Component = Me.gridAdvancedReports
        '
        '
        '
        Me.PrintableComponentLinkAdvancedReports.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkAdvancedReports.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkAdvancedReports.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkAdvancedReports.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkAdvancedReports.Landscape = True
        Me.PrintableComponentLinkAdvancedReports.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkAdvancedReports.PrintingSystemBase = Me.printsysAdvancedReports
        Me.PrintableComponentLinkAdvancedReports.RtfReportHeader = resources.GetString("PrintableComponentLinkAdvancedReports.RtfReportHeader")
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxAdvancedReports)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1006, 539)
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
        Me.StackPanel2.Location = New System.Drawing.Point(3, 502)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(1000, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(836, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 5
        '
        'frmAdvancedReportsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 539)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmAdvancedReportsManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(861, 358)
        Me.Name = "frmAdvancedReportsManager"
        Me.Text = "frmAdvancedReportsManager"
        CType(Me.gboxAdvancedReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAdvancedReports.ResumeLayout(False)
        CType(Me.gridAdvancedReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuAdvancedReports.ResumeLayout(False)
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEditAR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEditDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMAAdvancedReportBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysAdvancedReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkAdvancedReports.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gboxAdvancedReports As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridAdvancedReports As DevExpress.XtraGrid.GridControl
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents popmnuAdvancedReports As ContextMenuStrip
    Friend WithEvents ViewAdvancedReport As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents NewAdvancedReport As ToolStripMenuItem
    Friend WithEvents EditAdvancedReport As ToolStripMenuItem
    Friend WithEvents DeleteAdvancedReport As ToolStripMenuItem
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents printsysAdvancedReports As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkAdvancedReports As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents ClsMAAdvancedReportBindingSource As BindingSource
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAdvancedReportTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAdvancedReportFile As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAdvancedReportDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAdvancedReportFileGhost As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsNew As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemMemoEditDescription As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents mycolHaveTrends As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents colHaveTrends As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemHyperLinkEditAR As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
End Class
