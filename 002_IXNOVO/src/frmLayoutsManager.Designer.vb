<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLayoutsManager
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

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
		Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
		Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
		Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
		Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
		Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLayoutsManager))
		Me.gboxJobLayouts = New DevExpress.XtraEditors.GroupControl()
		Me.gridJobLayouts = New DevExpress.XtraGrid.GridControl()
		Me.popmnuJobLayouts = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.ViewJobLayout = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.NewJobLayout = New System.Windows.Forms.ToolStripMenuItem()
		Me.EditJobLayout = New System.Windows.Forms.ToolStripMenuItem()
		Me.DeleteJobLayout = New System.Windows.Forms.ToolStripMenuItem()
		Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
		Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.myIsAdvancedReport = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
		Me.colLayoutCodeName = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
		Me.colLayoutTitle = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colDepartment = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colIncharged = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colCount = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colDescription = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colPeriodType = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colPeriod = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colRunHoursAlert = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colAdvancedReport = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
		Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
		Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
		Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
		Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
		Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
		Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
		Me.ClsMAJobLayoutListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.printsysJoblayoutsList = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
		Me.PrintableComponentLinkJobLayoutsList = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
		Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
		Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
		Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
		Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
		CType(Me.gboxJobLayouts, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.gboxJobLayouts.SuspendLayout()
		CType(Me.gridJobLayouts, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.popmnuJobLayouts.SuspendLayout()
		CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ClsMAJobLayoutListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.printsysJoblayoutsList, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PrintableComponentLinkJobLayoutsList.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tabpanBase.SuspendLayout()
		CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.StackPanel2.SuspendLayout()
		CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'gboxJobLayouts
		'
		Me.gboxJobLayouts.CaptionImageOptions.Image = My.Resources.Resources.JobLayouts_16
		Me.tabpanBase.SetColumn(Me.gboxJobLayouts, 0)
		Me.gboxJobLayouts.Controls.Add(Me.gridJobLayouts)
		ButtonImageOptions2.Image = My.Resources.Resources.Help_16_1
		ButtonImageOptions3.Image = My.Resources.Resources.Printer_16_1
		ButtonImageOptions4.Image = My.Resources.Resources.Translator_16
		ToolTipTitleItem1.Icon = CType(resources.GetObject("ToolTipTitleItem1.Icon"), System.Drawing.Icon)
		ToolTipTitleItem1.Text = "Translation"
		ToolTipItem1.Text = "Translate job layout's title and description from POL to ENG language"
		SuperToolTip1.Items.Add(ToolTipTitleItem1)
		SuperToolTip1.Items.Add(ToolTipItem1)
		Me.gboxJobLayouts.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Print list", 1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 2, True, SuperToolTip1, True, False, True, Nothing, -1)})
		Me.gboxJobLayouts.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
		Me.gboxJobLayouts.Dock = System.Windows.Forms.DockStyle.Fill
		Me.gboxJobLayouts.Location = New System.Drawing.Point(4, 4)
		Me.gboxJobLayouts.Margin = New System.Windows.Forms.Padding(4)
		Me.gboxJobLayouts.Name = "gboxJobLayouts"
		Me.tabpanBase.SetRow(Me.gboxJobLayouts, 0)
		Me.gboxJobLayouts.Size = New System.Drawing.Size(1171, 638)
		Me.gboxJobLayouts.TabIndex = 1
		Me.gboxJobLayouts.Text = "Job layouts"
		'
		'gridJobLayouts
		'
		Me.gridJobLayouts.ContextMenuStrip = Me.popmnuJobLayouts
		Me.gridJobLayouts.Dock = System.Windows.Forms.DockStyle.Fill
		Me.gridJobLayouts.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
		Me.gridJobLayouts.Location = New System.Drawing.Point(2, 28)
		Me.gridJobLayouts.MainView = Me.gviewMainView
		Me.gridJobLayouts.Margin = New System.Windows.Forms.Padding(4)
		Me.gridJobLayouts.Name = "gridJobLayouts"
		Me.gridJobLayouts.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEditIcon, Me.RepositoryItemHyperLinkEdit, Me.RepositoryItemMemoEdit1})
		Me.gridJobLayouts.Size = New System.Drawing.Size(1167, 608)
		Me.gridJobLayouts.TabIndex = 0
		Me.gridJobLayouts.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
		'
		'popmnuJobLayouts
		'
		Me.popmnuJobLayouts.ImageScalingSize = New System.Drawing.Size(20, 20)
		Me.popmnuJobLayouts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewJobLayout, Me.ToolStripSeparator1, Me.NewJobLayout, Me.EditJobLayout, Me.DeleteJobLayout})
		Me.popmnuJobLayouts.Name = "popmnuJobLayouts"
		Me.popmnuJobLayouts.Size = New System.Drawing.Size(198, 114)
		'
		'ViewJobLayout
		'
		Me.ViewJobLayout.Image = My.Resources.Resources.Info_16
		Me.ViewJobLayout.Name = "ViewJobLayout"
		Me.ViewJobLayout.Size = New System.Drawing.Size(197, 26)
		Me.ViewJobLayout.Text = "View job layout"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(194, 6)
		'
		'NewJobLayout
		'
		Me.NewJobLayout.Image = My.Resources.Resources.JobLayouts_16
		Me.NewJobLayout.Name = "NewJobLayout"
		Me.NewJobLayout.Size = New System.Drawing.Size(197, 26)
		Me.NewJobLayout.Text = "New job layout"
		'
		'EditJobLayout
		'
		Me.EditJobLayout.Image = My.Resources.Resources.Wheel_24
		Me.EditJobLayout.Name = "EditJobLayout"
		Me.EditJobLayout.Size = New System.Drawing.Size(197, 26)
		Me.EditJobLayout.Text = "Edit job layout"
		'
		'DeleteJobLayout
		'
		Me.DeleteJobLayout.Image = My.Resources.Resources.Cross_32
		Me.DeleteJobLayout.Name = "DeleteJobLayout"
		Me.DeleteJobLayout.Size = New System.Drawing.Size(197, 26)
		Me.DeleteJobLayout.Text = "Delete job layout"
		'
		'gviewMainView
		'
		Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
		Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
		Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
		Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.myIsAdvancedReport, Me.colLayoutCodeName, Me.colLayoutTitle, Me.colDepartment, Me.colIncharged, Me.colIsDeleted, Me.colCount, Me.colDescription, Me.colPeriodType, Me.colPeriod, Me.colRunHoursAlert, Me.colAdvancedReport, Me.colConnectionString})
		Me.gviewMainView.DetailHeight = 431
		Me.gviewMainView.GridControl = Me.gridJobLayouts
		Me.gviewMainView.Images = Me.imlIML
		Me.gviewMainView.Name = "gviewMainView"
		Me.gviewMainView.OptionsBehavior.Editable = False
		Me.gviewMainView.OptionsBehavior.ReadOnly = True
		Me.gviewMainView.OptionsFind.AlwaysVisible = True
		Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
		Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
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
		'myIsAdvancedReport
		'
		Me.myIsAdvancedReport.AppearanceCell.Options.UseTextOptions = True
		Me.myIsAdvancedReport.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.myIsAdvancedReport.Caption = " "
		Me.myIsAdvancedReport.ColumnEdit = Me.RepositoryItemPictureEditIcon
		Me.myIsAdvancedReport.FieldName = "myIsAdvancedReport"
		Me.myIsAdvancedReport.ImageOptions.ImageIndex = 4
		Me.myIsAdvancedReport.MaxWidth = 35
		Me.myIsAdvancedReport.MinWidth = 35
		Me.myIsAdvancedReport.Name = "myIsAdvancedReport"
		Me.myIsAdvancedReport.OptionsColumn.AllowEdit = False
		Me.myIsAdvancedReport.OptionsColumn.AllowFocus = False
		Me.myIsAdvancedReport.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
		Me.myIsAdvancedReport.OptionsColumn.AllowMove = False
		Me.myIsAdvancedReport.OptionsColumn.AllowSize = False
		Me.myIsAdvancedReport.OptionsColumn.FixedWidth = True
		Me.myIsAdvancedReport.OptionsColumn.ReadOnly = True
		Me.myIsAdvancedReport.OptionsFilter.AllowFilter = False
		Me.myIsAdvancedReport.ToolTip = "Advanced report required"
		Me.myIsAdvancedReport.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
		Me.myIsAdvancedReport.Visible = True
		Me.myIsAdvancedReport.VisibleIndex = 0
		Me.myIsAdvancedReport.Width = 35
		'
		'RepositoryItemPictureEditIcon
		'
		Me.RepositoryItemPictureEditIcon.Name = "RepositoryItemPictureEditIcon"
		'
		'colLayoutCodeName
		'
		Me.colLayoutCodeName.Caption = "Number"
		Me.colLayoutCodeName.ColumnEdit = Me.RepositoryItemHyperLinkEdit
		Me.colLayoutCodeName.FieldName = "LayoutCodeName"
		Me.colLayoutCodeName.MaxWidth = 94
		Me.colLayoutCodeName.MinWidth = 94
		Me.colLayoutCodeName.Name = "colLayoutCodeName"
		Me.colLayoutCodeName.OptionsColumn.AllowEdit = False
		Me.colLayoutCodeName.OptionsColumn.AllowFocus = False
		Me.colLayoutCodeName.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
		Me.colLayoutCodeName.OptionsColumn.AllowMove = False
		Me.colLayoutCodeName.OptionsColumn.AllowSize = False
		Me.colLayoutCodeName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
		Me.colLayoutCodeName.OptionsColumn.FixedWidth = True
		Me.colLayoutCodeName.OptionsColumn.ReadOnly = True
		Me.colLayoutCodeName.Visible = True
		Me.colLayoutCodeName.VisibleIndex = 1
		Me.colLayoutCodeName.Width = 94
		'
		'RepositoryItemHyperLinkEdit
		'
		Me.RepositoryItemHyperLinkEdit.AutoHeight = False
		Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
		'
		'colLayoutTitle
		'
		Me.colLayoutTitle.Caption = "Title"
		Me.colLayoutTitle.FieldName = "LayoutTitle"
		Me.colLayoutTitle.MinWidth = 466
		Me.colLayoutTitle.Name = "colLayoutTitle"
		Me.colLayoutTitle.OptionsColumn.AllowEdit = False
		Me.colLayoutTitle.OptionsColumn.AllowFocus = False
		Me.colLayoutTitle.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
		Me.colLayoutTitle.OptionsColumn.AllowMove = False
		Me.colLayoutTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
		Me.colLayoutTitle.OptionsColumn.ReadOnly = True
		Me.colLayoutTitle.Visible = True
		Me.colLayoutTitle.VisibleIndex = 2
		Me.colLayoutTitle.Width = 679
		'
		'colDepartment
		'
		Me.colDepartment.Caption = "Department"
		Me.colDepartment.FieldName = "Department"
		Me.colDepartment.MaxWidth = 105
		Me.colDepartment.MinWidth = 105
		Me.colDepartment.Name = "colDepartment"
		Me.colDepartment.OptionsColumn.AllowEdit = False
		Me.colDepartment.OptionsColumn.AllowFocus = False
		Me.colDepartment.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
		Me.colDepartment.OptionsColumn.AllowMove = False
		Me.colDepartment.OptionsColumn.AllowSize = False
		Me.colDepartment.OptionsColumn.FixedWidth = True
		Me.colDepartment.OptionsColumn.ReadOnly = True
		Me.colDepartment.Visible = True
		Me.colDepartment.VisibleIndex = 3
		Me.colDepartment.Width = 105
		'
		'colIncharged
		'
		Me.colIncharged.Caption = "Incharged"
		Me.colIncharged.FieldName = "Incharged"
		Me.colIncharged.MaxWidth = 116
		Me.colIncharged.MinWidth = 116
		Me.colIncharged.Name = "colIncharged"
		Me.colIncharged.OptionsColumn.AllowEdit = False
		Me.colIncharged.OptionsColumn.AllowFocus = False
		Me.colIncharged.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
		Me.colIncharged.OptionsColumn.AllowMove = False
		Me.colIncharged.OptionsColumn.AllowSize = False
		Me.colIncharged.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
		Me.colIncharged.OptionsColumn.FixedWidth = True
		Me.colIncharged.OptionsColumn.ReadOnly = True
		Me.colIncharged.Visible = True
		Me.colIncharged.VisibleIndex = 4
		Me.colIncharged.Width = 116
		'
		'colIsDeleted
		'
		Me.colIsDeleted.FieldName = "IsDeleted"
		Me.colIsDeleted.MinWidth = 24
		Me.colIsDeleted.Name = "colIsDeleted"
		Me.colIsDeleted.Width = 87
		'
		'colCount
		'
		Me.colCount.FieldName = "Count"
		Me.colCount.MinWidth = 24
		Me.colCount.Name = "colCount"
		Me.colCount.Width = 87
		'
		'colDescription
		'
		Me.colDescription.FieldName = "Description"
		Me.colDescription.MinWidth = 24
		Me.colDescription.Name = "colDescription"
		Me.colDescription.Width = 87
		'
		'colPeriodType
		'
		Me.colPeriodType.FieldName = "PeriodType"
		Me.colPeriodType.MinWidth = 24
		Me.colPeriodType.Name = "colPeriodType"
		Me.colPeriodType.Width = 87
		'
		'colPeriod
		'
		Me.colPeriod.FieldName = "Period"
		Me.colPeriod.MinWidth = 24
		Me.colPeriod.Name = "colPeriod"
		Me.colPeriod.Width = 87
		'
		'colRunHoursAlert
		'
		Me.colRunHoursAlert.FieldName = "RunHoursAlert"
		Me.colRunHoursAlert.MinWidth = 24
		Me.colRunHoursAlert.Name = "colRunHoursAlert"
		Me.colRunHoursAlert.Width = 87
		'
		'colAdvancedReport
		'
		Me.colAdvancedReport.FieldName = "AdvancedReportItemStamp"
		Me.colAdvancedReport.MinWidth = 24
		Me.colAdvancedReport.Name = "colAdvancedReport"
		Me.colAdvancedReport.Width = 87
		'
		'colConnectionString
		'
		Me.colConnectionString.FieldName = "ConnectionString"
		Me.colConnectionString.MinWidth = 24
		Me.colConnectionString.Name = "colConnectionString"
		Me.colConnectionString.Width = 87
		'
		'imlIML
		'
		Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
		Me.imlIML.InsertImage(My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(My.Resources.Resources), 0)
		Me.imlIML.Images.SetKeyName(0, "Printer_16_1")
		Me.imlIML.InsertImage(My.Resources.Resources.Loope_16, "Loope_16", GetType(My.Resources.Resources), 1)
		Me.imlIML.Images.SetKeyName(1, "Loope_16")
		Me.imlIML.Images.SetKeyName(2, "Info_32.png")
		Me.imlIML.Images.SetKeyName(3, "Empty_16.png")
		Me.imlIML.InsertImage(My.Resources.Resources.DocAdvanced_32, "DocAdvanced_32", GetType(My.Resources.Resources), 4)
		Me.imlIML.Images.SetKeyName(4, "DocAdvanced_32")
		Me.imlIML.Images.SetKeyName(5, "JobLayouts_32.png")
		'
		'RepositoryItemMemoEdit1
		'
		Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
		'
		'cbtClose
		'
		Me.cbtClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cbtClose.Location = New System.Drawing.Point(1091, 3)
		Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
		Me.cbtClose.Name = "cbtClose"
		Me.cbtClose.Size = New System.Drawing.Size(78, 28)
		Me.cbtClose.TabIndex = 4
		Me.cbtClose.Text = "Close"
		'
		'cbtDelete
		'
		Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
		Me.cbtDelete.Location = New System.Drawing.Point(924, 3)
		Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
		Me.cbtDelete.Name = "cbtDelete"
		Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
		Me.cbtDelete.TabIndex = 3
		Me.cbtDelete.Text = "Delete"
		Me.cbtDelete.ToolTip = "Delete selected layout"
		Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
		'
		'cbtNew
		'
		Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
		Me.cbtNew.Location = New System.Drawing.Point(752, 3)
		Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
		Me.cbtNew.Name = "cbtNew"
		Me.cbtNew.Size = New System.Drawing.Size(78, 28)
		Me.cbtNew.TabIndex = 1
		Me.cbtNew.Text = "New"
		Me.cbtNew.ToolTip = "Create new layout"
		Me.cbtNew.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
		'
		'cbtEdit
		'
		Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
		Me.cbtEdit.Location = New System.Drawing.Point(838, 3)
		Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
		Me.cbtEdit.Name = "cbtEdit"
		Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
		Me.cbtEdit.TabIndex = 2
		Me.cbtEdit.Text = "Edit"
		Me.cbtEdit.ToolTip = "Edit selected layout"
		Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
		'
		'cbtView
		'
		Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
		Me.cbtView.Location = New System.Drawing.Point(666, 3)
		Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
		Me.cbtView.Name = "cbtView"
		Me.cbtView.Size = New System.Drawing.Size(78, 28)
		Me.cbtView.TabIndex = 0
		Me.cbtView.Text = "View"
		Me.cbtView.ToolTip = "View selected layout"
		Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
		'
		'ClsMAJobLayoutListBindingSource
		'
		Me.ClsMAJobLayoutListBindingSource.DataSource = GetType(IXNOVO.clsMAJobLayoutList)
		'
		'printsysJoblayoutsList
		'
		Me.printsysJoblayoutsList.Links.AddRange(New Object() {Me.PrintableComponentLinkJobLayoutsList})
		'
		'PrintableComponentLinkJobLayoutsList
		'
		Me.PrintableComponentLinkJobLayoutsList.Component = Me.gridJobLayouts
		'
		'
		'
		Me.PrintableComponentLinkJobLayoutsList.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkJobLayoutsList.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
		Me.PrintableComponentLinkJobLayoutsList.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
		Me.PrintableComponentLinkJobLayoutsList.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
		Me.PrintableComponentLinkJobLayoutsList.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
		Me.PrintableComponentLinkJobLayoutsList.PrintingSystemBase = Me.printsysJoblayoutsList
		Me.PrintableComponentLinkJobLayoutsList.RtfReportHeader = "{\rtf1\ansi\ansicpg1250\deff0\deflang1045{\fonttbl{\f0\fnil\fcharset238{\*\fname A" &
	"rial;}Arial CE;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\b\f0\fs28 Job layouts\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		'
		'tabpanBase
		'
		Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
		Me.tabpanBase.Controls.Add(Me.gboxJobLayouts)
		Me.tabpanBase.Controls.Add(Me.StackPanel2)
		Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
		Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
		Me.tabpanBase.Name = "tabpanBase"
		Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 40.0!)})
		Me.tabpanBase.Size = New System.Drawing.Size(1179, 686)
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
		Me.StackPanel2.Location = New System.Drawing.Point(3, 649)
		Me.StackPanel2.Name = "StackPanel2"
		Me.tabpanBase.SetRow(Me.StackPanel2, 1)
		Me.StackPanel2.Size = New System.Drawing.Size(1173, 34)
		Me.StackPanel2.TabIndex = 0
		'
		'SeparatorControl1
		'
		Me.SeparatorControl1.Location = New System.Drawing.Point(1009, 5)
		Me.SeparatorControl1.Name = "SeparatorControl1"
		Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
		Me.SeparatorControl1.TabIndex = 5
		'
		'frmLayoutsManager
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(1179, 686)
		Me.Controls.Add(Me.tabpanBase)
		Me.IconOptions.Icon = CType(resources.GetObject("frmLayoutsManager.IconOptions.Icon"), System.Drawing.Icon)
		Me.Margin = New System.Windows.Forms.Padding(4)
		Me.MinimumSize = New System.Drawing.Size(1181, 726)
		Me.Name = "frmLayoutsManager"
		Me.Text = "Job layouts manager"
		CType(Me.gboxJobLayouts, System.ComponentModel.ISupportInitialize).EndInit()
		Me.gboxJobLayouts.ResumeLayout(False)
		CType(Me.gridJobLayouts, System.ComponentModel.ISupportInitialize).EndInit()
		Me.popmnuJobLayouts.ResumeLayout(False)
		CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ClsMAJobLayoutListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.printsysJoblayoutsList, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PrintableComponentLinkJobLayoutsList.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
		Me.tabpanBase.ResumeLayout(False)
		CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.StackPanel2.ResumeLayout(False)
		CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents popmnuJobLayouts As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewJobLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewJobLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditJobLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteJobLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gridJobLayouts As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ClsMAJobLayoutListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLayoutCodeName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLayoutTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDepartment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIncharged As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPeriodType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPeriod As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRunHoursAlert As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAdvancedReport As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents myIsAdvancedReport As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents printsysJoblayoutsList As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkJobLayoutsList As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxJobLayouts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents RepositoryItemPictureEditIcon As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
	Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
	Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
End Class
