<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJobsManager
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
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim GridFormatRule1 As DevExpress.XtraGrid.GridFormatRule = New DevExpress.XtraGrid.GridFormatRule()
        Dim FormatConditionRuleValue1 As DevExpress.XtraEditors.FormatConditionRuleValue = New DevExpress.XtraEditors.FormatConditionRuleValue()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJobsManager))
        Me.colIsActive = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.myIsCritical = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.gboxJobs = New DevExpress.XtraEditors.GroupControl()
        Me.gridJobs = New DevExpress.XtraGrid.GridControl()
        Me.popmnuJobs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewJob = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditJob = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteJob = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.myIsConfirmRequired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.myIsJobLayout = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.myIsAdvancedReport = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.myIsRescheduled = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJobNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colJobTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolLastReport = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCriticalEquipmentNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSurveyNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIncharged = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDeviceTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLayoutNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsCriticalEquipment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsReported = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsConfirmRequired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJobType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLayoutItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLayoutTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDepartment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConfirmPosition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colPeriodType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPeriod = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDueDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDueRunHours = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdvanceDiffer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLastReportDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLastReportRunHours = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLastReportWeekNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRunHoursAlert = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colActualRunHours = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPercentGone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdvancedReportItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdvancedReportTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdvancedReportFile = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cbtPrintJobExecutionReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.ClsMAJobListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.printsysJobsList = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkJobsList = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.SeparatorControl2 = New DevExpress.XtraEditors.SeparatorControl()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxJobs.SuspendLayout()
        CType(Me.gridJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuJobs.SuspendLayout()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMAJobListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysJobsList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkJobsList.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeparatorControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'colIsActive
        '
        Me.colIsActive.Caption = "Is Active"
        Me.colIsActive.FieldName = "IsActive"
        Me.colIsActive.MinWidth = 25
        Me.colIsActive.Name = "colIsActive"
        Me.colIsActive.Width = 94
        '
        'myIsCritical
        '
        Me.myIsCritical.AppearanceCell.Options.UseTextOptions = True
        Me.myIsCritical.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.myIsCritical.Caption = " "
        Me.myIsCritical.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.myIsCritical.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.myIsCritical.FieldName = "myIsCritical"
        Me.myIsCritical.GroupFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.myIsCritical.ImageOptions.ImageIndex = 5
        Me.myIsCritical.MaxWidth = 35
        Me.myIsCritical.MinWidth = 35
        Me.myIsCritical.Name = "myIsCritical"
        Me.myIsCritical.OptionsColumn.AllowEdit = False
        Me.myIsCritical.OptionsColumn.AllowFocus = False
        Me.myIsCritical.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.myIsCritical.OptionsColumn.AllowMove = False
        Me.myIsCritical.OptionsColumn.AllowSize = False
        Me.myIsCritical.OptionsColumn.FixedWidth = True
        Me.myIsCritical.OptionsColumn.ReadOnly = True
        Me.myIsCritical.ToolTip = "Is critical equipment job"
        Me.myIsCritical.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.myIsCritical.Visible = True
        Me.myIsCritical.VisibleIndex = 0
        Me.myIsCritical.Width = 35
        '
        'RepositoryItemPictureEditIcon
        '
        Me.RepositoryItemPictureEditIcon.Name = "RepositoryItemPictureEditIcon"
        '
        'gboxJobs
        '
        Me.gboxJobs.CaptionImageOptions.Image = My.Resources.Resources.Jobs_16
        Me.tabpanBase.SetColumn(Me.gboxJobs, 0)
        Me.gboxJobs.Controls.Add(Me.gridJobs)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        ButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        ButtonImageOptions3.Image = My.Resources.Resources.Translator_16
        ToolTipTitleItem1.Icon = CType(resources.GetObject("ToolTipTitleItem1.Icon"), System.Drawing.Icon)
        ToolTipTitleItem1.Text = "Translation"
        ToolTipItem1.Text = "Translate job's title and description from POL to ENG language"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.gboxJobs.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, 0), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Print list", 1, True, Nothing, True, False, True, Nothing, 0), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 2, True, SuperToolTip1, True, False, True, Nothing, -1)})
        Me.gboxJobs.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxJobs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxJobs.Location = New System.Drawing.Point(4, 4)
        Me.gboxJobs.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxJobs.Name = "gboxJobs"
        Me.tabpanBase.SetRow(Me.gboxJobs, 0)
        Me.gboxJobs.Size = New System.Drawing.Size(1184, 640)
        Me.gboxJobs.TabIndex = 2
        Me.gboxJobs.Text = "Jobs"
        '
        'gridJobs
        '
        Me.gridJobs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gridJobs.ContextMenuStrip = Me.popmnuJobs
        Me.gridJobs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridJobs.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridJobs.Location = New System.Drawing.Point(2, 28)
        Me.gridJobs.MainView = Me.gviewMainView
        Me.gridJobs.Margin = New System.Windows.Forms.Padding(4)
        Me.gridJobs.Name = "gridJobs"
        Me.gridJobs.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEditIcon, Me.RepositoryItemHyperLinkEdit, Me.RepositoryItemMemoEdit1})
        Me.gridJobs.Size = New System.Drawing.Size(1180, 610)
        Me.gridJobs.TabIndex = 1
        Me.gridJobs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuJobs
        '
        Me.popmnuJobs.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuJobs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewJob, Me.ToolStripSeparator1, Me.EditJob, Me.DeleteJob})
        Me.popmnuJobs.Name = "popmnuJobs"
        Me.popmnuJobs.Size = New System.Drawing.Size(153, 88)
        '
        'ViewJob
        '
        Me.ViewJob.Image = My.Resources.Resources.Info_16
        Me.ViewJob.Name = "ViewJob"
        Me.ViewJob.Size = New System.Drawing.Size(152, 26)
        Me.ViewJob.Text = "View job"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'EditJob
        '
        Me.EditJob.Image = My.Resources.Resources.Wheel_24
        Me.EditJob.Name = "EditJob"
        Me.EditJob.Size = New System.Drawing.Size(152, 26)
        Me.EditJob.Text = "Edit job"
        '
        'DeleteJob
        '
        Me.DeleteJob.Image = My.Resources.Resources.Cross_32
        Me.DeleteJob.Name = "DeleteJob"
        Me.DeleteJob.Size = New System.Drawing.Size(152, 26)
        Me.DeleteJob.Text = "Delete job"
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.myIsCritical, Me.myIsConfirmRequired, Me.myIsJobLayout, Me.myIsAdvancedReport, Me.myIsRescheduled, Me.colJobNumber, Me.colJobTitle, Me.mycolLastReport, Me.colCriticalEquipmentNumber, Me.colSurveyNumber, Me.colComponentNumber, Me.colIncharged, Me.colDeviceTitle, Me.colLayoutNumber, Me.colIsCriticalEquipment, Me.colCount, Me.colIsDeleted, Me.colIsActive, Me.colIsReported, Me.colIsConfirmRequired, Me.colJobType, Me.colComponentItemStamp, Me.colComponentTitle, Me.colLayoutItemStamp, Me.colLayoutTitle, Me.colDepartment, Me.colConfirmPosition, Me.colDescription, Me.colPeriodType, Me.colPeriod, Me.colDueDate, Me.colDueRunHours, Me.colAdvanceDiffer, Me.colLastReportDate, Me.colLastReportRunHours, Me.colLastReportWeekNumber, Me.colRunHoursAlert, Me.colActualRunHours, Me.colPercentGone, Me.colAdvancedReportItemStamp, Me.colAdvancedReportTitle, Me.colAdvancedReportFile, Me.colConnectionString})
        Me.gviewMainView.DetailHeight = 431
        GridFormatRule1.ApplyToRow = True
        GridFormatRule1.Column = Me.colIsActive
        GridFormatRule1.Name = "Format0"
        FormatConditionRuleValue1.Appearance.ForeColor = System.Drawing.Color.Gray
        FormatConditionRuleValue1.Appearance.Options.UseForeColor = True
        FormatConditionRuleValue1.Condition = DevExpress.XtraEditors.FormatCondition.Equal
        FormatConditionRuleValue1.Value1 = False
        GridFormatRule1.Rule = FormatConditionRuleValue1
        Me.gviewMainView.FormatRules.Add(GridFormatRule1)
        Me.gviewMainView.GridControl = Me.gridJobs
        Me.gviewMainView.Images = Me.imlIML
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsCustomization.AllowQuickHideColumns = False
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainView.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainView.OptionsPrint.PrintDetails = True
        Me.gviewMainView.OptionsPrint.PrintPreview = True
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
        'myIsConfirmRequired
        '
        Me.myIsConfirmRequired.AppearanceCell.Options.UseTextOptions = True
        Me.myIsConfirmRequired.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.myIsConfirmRequired.AppearanceHeader.Options.UseTextOptions = True
        Me.myIsConfirmRequired.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.myIsConfirmRequired.Caption = " "
        Me.myIsConfirmRequired.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.myIsConfirmRequired.FieldName = "myIsConfirmRequired"
        Me.myIsConfirmRequired.ImageOptions.ImageIndex = 6
        Me.myIsConfirmRequired.MaxWidth = 35
        Me.myIsConfirmRequired.MinWidth = 35
        Me.myIsConfirmRequired.Name = "myIsConfirmRequired"
        Me.myIsConfirmRequired.OptionsColumn.AllowEdit = False
        Me.myIsConfirmRequired.OptionsColumn.AllowFocus = False
        Me.myIsConfirmRequired.OptionsColumn.AllowMove = False
        Me.myIsConfirmRequired.OptionsColumn.AllowSize = False
        Me.myIsConfirmRequired.OptionsColumn.FixedWidth = True
        Me.myIsConfirmRequired.OptionsColumn.ReadOnly = True
        Me.myIsConfirmRequired.ToolTip = "Report confirm is required"
        Me.myIsConfirmRequired.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.myIsConfirmRequired.Visible = True
        Me.myIsConfirmRequired.VisibleIndex = 1
        Me.myIsConfirmRequired.Width = 35
        '
        'myIsJobLayout
        '
        Me.myIsJobLayout.AppearanceCell.Options.UseTextOptions = True
        Me.myIsJobLayout.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.myIsJobLayout.Caption = "Layout"
        Me.myIsJobLayout.FieldName = "myIsJobLayout"
        Me.myIsJobLayout.ImageOptions.ImageIndex = 8
        Me.myIsJobLayout.MaxWidth = 70
        Me.myIsJobLayout.MinWidth = 70
        Me.myIsJobLayout.Name = "myIsJobLayout"
        Me.myIsJobLayout.OptionsColumn.AllowEdit = False
        Me.myIsJobLayout.OptionsColumn.AllowFocus = False
        Me.myIsJobLayout.OptionsColumn.AllowMove = False
        Me.myIsJobLayout.OptionsColumn.AllowSize = False
        Me.myIsJobLayout.OptionsColumn.FixedWidth = True
        Me.myIsJobLayout.OptionsColumn.ReadOnly = True
        Me.myIsJobLayout.ToolTip = "Job based on layout"
        Me.myIsJobLayout.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.myIsJobLayout.Visible = True
        Me.myIsJobLayout.VisibleIndex = 5
        Me.myIsJobLayout.Width = 70
        '
        'myIsAdvancedReport
        '
        Me.myIsAdvancedReport.AppearanceCell.Options.UseTextOptions = True
        Me.myIsAdvancedReport.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.myIsAdvancedReport.Caption = " "
        Me.myIsAdvancedReport.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.myIsAdvancedReport.FieldName = "myIsAdvancedReport"
        Me.myIsAdvancedReport.ImageOptions.ImageIndex = 7
        Me.myIsAdvancedReport.MaxWidth = 35
        Me.myIsAdvancedReport.MinWidth = 35
        Me.myIsAdvancedReport.Name = "myIsAdvancedReport"
        Me.myIsAdvancedReport.OptionsColumn.AllowEdit = False
        Me.myIsAdvancedReport.OptionsColumn.AllowFocus = False
        Me.myIsAdvancedReport.OptionsColumn.AllowMove = False
        Me.myIsAdvancedReport.OptionsColumn.AllowSize = False
        Me.myIsAdvancedReport.OptionsColumn.FixedWidth = True
        Me.myIsAdvancedReport.OptionsColumn.ReadOnly = True
        Me.myIsAdvancedReport.ToolTip = "Advanced report required"
        Me.myIsAdvancedReport.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.myIsAdvancedReport.Visible = True
        Me.myIsAdvancedReport.VisibleIndex = 2
        Me.myIsAdvancedReport.Width = 35
        '
        'myIsRescheduled
        '
        Me.myIsRescheduled.Caption = " "
        Me.myIsRescheduled.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.myIsRescheduled.FieldName = "myIsRescheduled"
        Me.myIsRescheduled.ImageOptions.ImageIndex = 9
        Me.myIsRescheduled.MaxWidth = 35
        Me.myIsRescheduled.MinWidth = 35
        Me.myIsRescheduled.Name = "myIsRescheduled"
        Me.myIsRescheduled.OptionsColumn.AllowEdit = False
        Me.myIsRescheduled.OptionsColumn.AllowFocus = False
        Me.myIsRescheduled.OptionsColumn.AllowMove = False
        Me.myIsRescheduled.OptionsColumn.AllowSize = False
        Me.myIsRescheduled.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.myIsRescheduled.OptionsColumn.FixedWidth = True
        Me.myIsRescheduled.OptionsColumn.ReadOnly = True
        Me.myIsRescheduled.OptionsFilter.AllowAutoFilter = False
        Me.myIsRescheduled.OptionsFilter.AllowFilter = False
        Me.myIsRescheduled.ToolTip = "Job resheduled"
        Me.myIsRescheduled.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.myIsRescheduled.Visible = True
        Me.myIsRescheduled.VisibleIndex = 3
        Me.myIsRescheduled.Width = 35
        '
        'colJobNumber
        '
        Me.colJobNumber.Caption = "Number"
        Me.colJobNumber.ColumnEdit = Me.RepositoryItemHyperLinkEdit
        Me.colJobNumber.FieldName = "JobNumber"
        Me.colJobNumber.MaxWidth = 87
        Me.colJobNumber.MinWidth = 87
        Me.colJobNumber.Name = "colJobNumber"
        Me.colJobNumber.OptionsColumn.AllowEdit = False
        Me.colJobNumber.OptionsColumn.AllowFocus = False
        Me.colJobNumber.OptionsColumn.AllowMove = False
        Me.colJobNumber.OptionsColumn.AllowSize = False
        Me.colJobNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colJobNumber.OptionsColumn.FixedWidth = True
        Me.colJobNumber.OptionsColumn.ReadOnly = True
        Me.colJobNumber.Visible = True
        Me.colJobNumber.VisibleIndex = 6
        Me.colJobNumber.Width = 87
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
        '
        'colJobTitle
        '
        Me.colJobTitle.Caption = "Title"
        Me.colJobTitle.FieldName = "JobTitle"
        Me.colJobTitle.MinWidth = 466
        Me.colJobTitle.Name = "colJobTitle"
        Me.colJobTitle.OptionsColumn.AllowEdit = False
        Me.colJobTitle.OptionsColumn.AllowFocus = False
        Me.colJobTitle.OptionsColumn.AllowMove = False
        Me.colJobTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colJobTitle.OptionsColumn.ReadOnly = True
        Me.colJobTitle.Visible = True
        Me.colJobTitle.VisibleIndex = 7
        Me.colJobTitle.Width = 466
        '
        'mycolLastReport
        '
        Me.mycolLastReport.AppearanceCell.Options.UseTextOptions = True
        Me.mycolLastReport.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.mycolLastReport.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolLastReport.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.mycolLastReport.Caption = "Last report"
        Me.mycolLastReport.FieldName = "mycolLastReport"
        Me.mycolLastReport.MaxWidth = 94
        Me.mycolLastReport.MinWidth = 94
        Me.mycolLastReport.Name = "mycolLastReport"
        Me.mycolLastReport.OptionsColumn.AllowEdit = False
        Me.mycolLastReport.OptionsColumn.AllowFocus = False
        Me.mycolLastReport.OptionsColumn.AllowMove = False
        Me.mycolLastReport.OptionsColumn.AllowSize = False
        Me.mycolLastReport.OptionsColumn.FixedWidth = True
        Me.mycolLastReport.OptionsColumn.ReadOnly = True
        Me.mycolLastReport.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolLastReport.Visible = True
        Me.mycolLastReport.VisibleIndex = 9
        Me.mycolLastReport.Width = 94
        '
        'colCriticalEquipmentNumber
        '
        Me.colCriticalEquipmentNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colCriticalEquipmentNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colCriticalEquipmentNumber.Caption = "Critical equipm."
        Me.colCriticalEquipmentNumber.FieldName = "CriticalEquipmentNumber"
        Me.colCriticalEquipmentNumber.MaxWidth = 94
        Me.colCriticalEquipmentNumber.MinWidth = 94
        Me.colCriticalEquipmentNumber.Name = "colCriticalEquipmentNumber"
        Me.colCriticalEquipmentNumber.OptionsColumn.AllowEdit = False
        Me.colCriticalEquipmentNumber.OptionsColumn.AllowFocus = False
        Me.colCriticalEquipmentNumber.OptionsColumn.AllowMove = False
        Me.colCriticalEquipmentNumber.OptionsColumn.AllowShowHide = False
        Me.colCriticalEquipmentNumber.OptionsColumn.AllowSize = False
        Me.colCriticalEquipmentNumber.OptionsColumn.FixedWidth = True
        Me.colCriticalEquipmentNumber.OptionsColumn.ReadOnly = True
        Me.colCriticalEquipmentNumber.Visible = True
        Me.colCriticalEquipmentNumber.VisibleIndex = 4
        Me.colCriticalEquipmentNumber.Width = 94
        '
        'colSurveyNumber
        '
        Me.colSurveyNumber.Caption = "Survey"
        Me.colSurveyNumber.FieldName = "SurveyNumber"
        Me.colSurveyNumber.MinWidth = 81
        Me.colSurveyNumber.Name = "colSurveyNumber"
        Me.colSurveyNumber.OptionsColumn.AllowEdit = False
        Me.colSurveyNumber.OptionsColumn.AllowFocus = False
        Me.colSurveyNumber.OptionsColumn.AllowMove = False
        Me.colSurveyNumber.OptionsColumn.AllowSize = False
        Me.colSurveyNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colSurveyNumber.OptionsColumn.FixedWidth = True
        Me.colSurveyNumber.OptionsColumn.ReadOnly = True
        Me.colSurveyNumber.Visible = True
        Me.colSurveyNumber.VisibleIndex = 11
        Me.colSurveyNumber.Width = 81
        '
        'colComponentNumber
        '
        Me.colComponentNumber.Caption = "Component number"
        Me.colComponentNumber.FieldName = "ComponentNumber"
        Me.colComponentNumber.MinWidth = 24
        Me.colComponentNumber.Name = "colComponentNumber"
        Me.colComponentNumber.OptionsColumn.AllowEdit = False
        Me.colComponentNumber.OptionsColumn.AllowFocus = False
        Me.colComponentNumber.OptionsColumn.AllowMove = False
        Me.colComponentNumber.OptionsColumn.AllowSize = False
        Me.colComponentNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colComponentNumber.OptionsColumn.FixedWidth = True
        Me.colComponentNumber.OptionsColumn.ReadOnly = True
        Me.colComponentNumber.Visible = True
        Me.colComponentNumber.VisibleIndex = 8
        Me.colComponentNumber.Width = 129
        '
        'colIncharged
        '
        Me.colIncharged.FieldName = "Incharged"
        Me.colIncharged.MinWidth = 94
        Me.colIncharged.Name = "colIncharged"
        Me.colIncharged.OptionsColumn.AllowEdit = False
        Me.colIncharged.OptionsColumn.AllowFocus = False
        Me.colIncharged.OptionsColumn.AllowMove = False
        Me.colIncharged.OptionsColumn.AllowSize = False
        Me.colIncharged.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colIncharged.OptionsColumn.FixedWidth = True
        Me.colIncharged.OptionsColumn.ReadOnly = True
        Me.colIncharged.Visible = True
        Me.colIncharged.VisibleIndex = 10
        Me.colIncharged.Width = 105
        '
        'colDeviceTitle
        '
        Me.colDeviceTitle.Caption = "Device/label"
        Me.colDeviceTitle.FieldName = "DeviceTitle"
        Me.colDeviceTitle.MinWidth = 116
        Me.colDeviceTitle.Name = "colDeviceTitle"
        Me.colDeviceTitle.OptionsColumn.AllowEdit = False
        Me.colDeviceTitle.OptionsColumn.AllowFocus = False
        Me.colDeviceTitle.OptionsColumn.AllowMove = False
        Me.colDeviceTitle.OptionsColumn.ReadOnly = True
        Me.colDeviceTitle.Visible = True
        Me.colDeviceTitle.VisibleIndex = 12
        Me.colDeviceTitle.Width = 116
        '
        'colLayoutNumber
        '
        Me.colLayoutNumber.Caption = "Layout"
        Me.colLayoutNumber.FieldName = "LayoutNumber"
        Me.colLayoutNumber.MinWidth = 24
        Me.colLayoutNumber.Name = "colLayoutNumber"
        Me.colLayoutNumber.OptionsColumn.AllowEdit = False
        Me.colLayoutNumber.OptionsColumn.AllowFocus = False
        Me.colLayoutNumber.OptionsColumn.AllowMove = False
        Me.colLayoutNumber.OptionsColumn.AllowSize = False
        Me.colLayoutNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLayoutNumber.OptionsColumn.FixedWidth = True
        Me.colLayoutNumber.OptionsColumn.ReadOnly = True
        Me.colLayoutNumber.Width = 81
        '
        'colIsCriticalEquipment
        '
        Me.colIsCriticalEquipment.FieldName = "IsCriticalEquipment"
        Me.colIsCriticalEquipment.MinWidth = 24
        Me.colIsCriticalEquipment.Name = "colIsCriticalEquipment"
        Me.colIsCriticalEquipment.Width = 87
        '
        'colCount
        '
        Me.colCount.Caption = "Count"
        Me.colCount.FieldName = "Count"
        Me.colCount.MinWidth = 24
        Me.colCount.Name = "colCount"
        Me.colCount.Width = 87
        '
        'colIsDeleted
        '
        Me.colIsDeleted.FieldName = "IsDeleted"
        Me.colIsDeleted.MinWidth = 24
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.Width = 87
        '
        'colIsReported
        '
        Me.colIsReported.FieldName = "IsReported"
        Me.colIsReported.MinWidth = 24
        Me.colIsReported.Name = "colIsReported"
        Me.colIsReported.Width = 87
        '
        'colIsConfirmRequired
        '
        Me.colIsConfirmRequired.FieldName = "IsConfirmRequired"
        Me.colIsConfirmRequired.MinWidth = 24
        Me.colIsConfirmRequired.Name = "colIsConfirmRequired"
        Me.colIsConfirmRequired.Width = 87
        '
        'colJobType
        '
        Me.colJobType.FieldName = "JobType"
        Me.colJobType.MinWidth = 24
        Me.colJobType.Name = "colJobType"
        Me.colJobType.Width = 87
        '
        'colComponentItemStamp
        '
        Me.colComponentItemStamp.FieldName = "ComponentItemStamp"
        Me.colComponentItemStamp.MinWidth = 24
        Me.colComponentItemStamp.Name = "colComponentItemStamp"
        Me.colComponentItemStamp.Width = 87
        '
        'colComponentTitle
        '
        Me.colComponentTitle.FieldName = "ComponentTitle"
        Me.colComponentTitle.MinWidth = 24
        Me.colComponentTitle.Name = "colComponentTitle"
        Me.colComponentTitle.Width = 87
        '
        'colLayoutItemStamp
        '
        Me.colLayoutItemStamp.FieldName = "LayoutItemStamp"
        Me.colLayoutItemStamp.MinWidth = 24
        Me.colLayoutItemStamp.Name = "colLayoutItemStamp"
        Me.colLayoutItemStamp.Width = 87
        '
        'colLayoutTitle
        '
        Me.colLayoutTitle.FieldName = "LayoutTitle"
        Me.colLayoutTitle.MinWidth = 24
        Me.colLayoutTitle.Name = "colLayoutTitle"
        Me.colLayoutTitle.Width = 87
        '
        'colDepartment
        '
        Me.colDepartment.FieldName = "Department"
        Me.colDepartment.MinWidth = 24
        Me.colDepartment.Name = "colDepartment"
        Me.colDepartment.Width = 87
        '
        'colConfirmPosition
        '
        Me.colConfirmPosition.FieldName = "ConfirmPosition"
        Me.colConfirmPosition.MinWidth = 24
        Me.colConfirmPosition.Name = "colConfirmPosition"
        Me.colConfirmPosition.Width = 87
        '
        'colDescription
        '
        Me.colDescription.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.colDescription.FieldName = "Description"
        Me.colDescription.MinWidth = 24
        Me.colDescription.Name = "colDescription"
        Me.colDescription.Visible = True
        Me.colDescription.VisibleIndex = 13
        Me.colDescription.Width = 87
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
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
        'colDueDate
        '
        Me.colDueDate.FieldName = "DueDate"
        Me.colDueDate.MinWidth = 24
        Me.colDueDate.Name = "colDueDate"
        Me.colDueDate.Width = 87
        '
        'colDueRunHours
        '
        Me.colDueRunHours.FieldName = "DueRunHours"
        Me.colDueRunHours.MinWidth = 24
        Me.colDueRunHours.Name = "colDueRunHours"
        Me.colDueRunHours.Width = 87
        '
        'colAdvanceDiffer
        '
        Me.colAdvanceDiffer.FieldName = "AdvanceDiffer"
        Me.colAdvanceDiffer.MinWidth = 24
        Me.colAdvanceDiffer.Name = "colAdvanceDiffer"
        Me.colAdvanceDiffer.Width = 87
        '
        'colLastReportDate
        '
        Me.colLastReportDate.FieldName = "LastReportDate"
        Me.colLastReportDate.MinWidth = 24
        Me.colLastReportDate.Name = "colLastReportDate"
        Me.colLastReportDate.Width = 87
        '
        'colLastReportRunHours
        '
        Me.colLastReportRunHours.FieldName = "LastReportRunHours"
        Me.colLastReportRunHours.MinWidth = 24
        Me.colLastReportRunHours.Name = "colLastReportRunHours"
        Me.colLastReportRunHours.Width = 87
        '
        'colLastReportWeekNumber
        '
        Me.colLastReportWeekNumber.FieldName = "LastReportWeekNumber"
        Me.colLastReportWeekNumber.MinWidth = 24
        Me.colLastReportWeekNumber.Name = "colLastReportWeekNumber"
        Me.colLastReportWeekNumber.Width = 87
        '
        'colRunHoursAlert
        '
        Me.colRunHoursAlert.FieldName = "RunHoursAlert"
        Me.colRunHoursAlert.MinWidth = 24
        Me.colRunHoursAlert.Name = "colRunHoursAlert"
        Me.colRunHoursAlert.Width = 87
        '
        'colActualRunHours
        '
        Me.colActualRunHours.FieldName = "ActualRunHours"
        Me.colActualRunHours.MinWidth = 24
        Me.colActualRunHours.Name = "colActualRunHours"
        Me.colActualRunHours.Width = 87
        '
        'colPercentGone
        '
        Me.colPercentGone.FieldName = "PercentGone"
        Me.colPercentGone.MinWidth = 24
        Me.colPercentGone.Name = "colPercentGone"
        Me.colPercentGone.Width = 87
        '
        'colAdvancedReportItemStamp
        '
        Me.colAdvancedReportItemStamp.FieldName = "AdvancedReportItemStamp"
        Me.colAdvancedReportItemStamp.MinWidth = 24
        Me.colAdvancedReportItemStamp.Name = "colAdvancedReportItemStamp"
        Me.colAdvancedReportItemStamp.Width = 87
        '
        'colAdvancedReportTitle
        '
        Me.colAdvancedReportTitle.FieldName = "AdvancedReportTitle"
        Me.colAdvancedReportTitle.MinWidth = 24
        Me.colAdvancedReportTitle.Name = "colAdvancedReportTitle"
        Me.colAdvancedReportTitle.Width = 87
        '
        'colAdvancedReportFile
        '
        Me.colAdvancedReportFile.FieldName = "AdvancedReportFile"
        Me.colAdvancedReportFile.MinWidth = 24
        Me.colAdvancedReportFile.Name = "colAdvancedReportFile"
        Me.colAdvancedReportFile.Width = 87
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
        Me.imlIML.InsertImage(My.Resources.Resources.Info_16, "Info_16", GetType(My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Info_16")
        Me.imlIML.Images.SetKeyName(3, "Empty_16.png")
        Me.imlIML.Images.SetKeyName(4, "Jobs_32.png")
        Me.imlIML.InsertImage(My.Resources.Resources.Exclamation_16, "Exclamation_16", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "Exclamation_16")
        Me.imlIML.InsertImage(My.Resources.Resources.UserGreen_16, "UserGreen_16", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "UserGreen_16")
        Me.imlIML.InsertImage(My.Resources.Resources.DocAdvanced_32, "DocAdvanced_32", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "DocAdvanced_32")
        Me.imlIML.InsertImage(My.Resources.Resources.JobLayouts_16, "JobLayouts_16", GetType(My.Resources.Resources), 8)
        Me.imlIML.Images.SetKeyName(8, "JobLayouts_16")
        Me.imlIML.InsertImage(My.Resources.Resources.DifferAdvance_32, "DifferAdvance_32", GetType(My.Resources.Resources), 9)
        Me.imlIML.Images.SetKeyName(9, "DifferAdvance_32")
        Me.imlIML.InsertImage(My.Resources.Resources.AdvanceDifferADV_32, "AdvanceDifferADV_32", GetType(My.Resources.Resources), 10)
        Me.imlIML.Images.SetKeyName(10, "AdvanceDifferADV_32")
        Me.imlIML.InsertImage(My.Resources.Resources.AdvanceDifferDIF_32, "AdvanceDifferDIF_32", GetType(My.Resources.Resources), 11)
        Me.imlIML.Images.SetKeyName(11, "AdvanceDifferDIF_32")
        '
        'cbtPrintJobExecutionReport
        '
        Me.cbtPrintJobExecutionReport.ImageOptions.Image = CType(resources.GetObject("cbtPrintJobExecutionReport.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtPrintJobExecutionReport.Location = New System.Drawing.Point(504, 3)
        Me.cbtPrintJobExecutionReport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrintJobExecutionReport.Name = "cbtPrintJobExecutionReport"
        Me.cbtPrintJobExecutionReport.Size = New System.Drawing.Size(172, 27)
        Me.cbtPrintJobExecutionReport.TabIndex = 3
        Me.cbtPrintJobExecutionReport.Text = "Jobs execution report"
        Me.cbtPrintJobExecutionReport.ToolTip = "Prints list of jobs with execution data"
        Me.cbtPrintJobExecutionReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtClose
        '
        Me.cbtClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(1104, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 3
        Me.cbtClose.Text = "Close"
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtView.Location = New System.Drawing.Point(765, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected job"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtDelete.Location = New System.Drawing.Point(937, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 2
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected job"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtEdit.Location = New System.Drawing.Point(851, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 1
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected job"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'ClsMAJobListBindingSource
        '
        Me.ClsMAJobListBindingSource.DataSource = GetType(IXNOVO.clsMAJobList)
        '
        'printsysJobsList
        '
        Me.printsysJobsList.Links.AddRange(New Object() {Me.PrintableComponentLinkJobsList})
        '
        'PrintableComponentLinkJobsList
        '
        Me.PrintableComponentLinkJobsList.Component = Me.gridJobs
        Me.PrintableComponentLinkJobsList.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkJobsList.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkJobsList.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkJobsList.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkJobsList.Landscape = True
        Me.PrintableComponentLinkJobsList.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkJobsList.PrintingSystemBase = Me.printsysJobsList
        Me.PrintableComponentLinkJobsList.RtfReportHeader = "{\rtf1\ansi\ansicpg1250\deff0\deflang1045{\fonttbl{\f0\fnil\fcharset238{\*\fname" &
    " Arial;}Arial CE;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\b\f0\fs28 Jobs\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'FormAssistant1
        '
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxJobs)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1192, 688)
        Me.tabpanBase.TabIndex = 2
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtClose)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtDelete)
        Me.StackPanel2.Controls.Add(Me.cbtEdit)
        Me.StackPanel2.Controls.Add(Me.cbtView)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl2)
        Me.StackPanel2.Controls.Add(Me.cbtPrintJobExecutionReport)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 651)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(1186, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(1022, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 4
        '
        'SeparatorControl2
        '
        Me.SeparatorControl2.Location = New System.Drawing.Point(683, 5)
        Me.SeparatorControl2.Name = "SeparatorControl2"
        Me.SeparatorControl2.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl2.TabIndex = 5
        '
        'frmJobsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1192, 688)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmJobsManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1194, 728)
        Me.Name = "frmJobsManager"
        Me.Text = "Jobs manager"
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxJobs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxJobs.ResumeLayout(False)
        CType(Me.gridJobs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuJobs.ResumeLayout(False)
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMAJobListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysJobsList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkJobsList.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SeparatorControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents gridJobs As DevExpress.XtraGrid.GridControl
    Friend WithEvents ClsMAJobListBindingSource As BindingSource
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents myIsCritical As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colJobNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colJobTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsReported As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsCriticalEquipment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsConfirmRequired As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colJobType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLayoutTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSurveyNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLayoutItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLayoutNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDepartment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIncharged As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConfirmPosition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPeriodType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPeriod As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDueDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDueRunHours As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAdvanceDiffer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLastReportDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLastReportRunHours As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLastReportWeekNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRunHoursAlert As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colActualRunHours As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPercentGone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAdvancedReportItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAdvancedReportTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAdvancedReportFile As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents printsysJobsList As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkJobsList As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents popmnuJobs As ContextMenuStrip
    Friend WithEvents ViewJob As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents EditJob As ToolStripMenuItem
    Friend WithEvents DeleteJob As ToolStripMenuItem
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents myIsConfirmRequired As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents myIsAdvancedReport As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents myIsJobLayout As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxJobs As DevExpress.XtraEditors.GroupControl
    Friend WithEvents RepositoryItemPictureEditIcon As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents myIsRescheduled As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolLastReport As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDeviceTitle As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents cbtPrintJobExecutionReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents colCriticalEquipmentNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents SeparatorControl2 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents colIsActive As DevExpress.XtraGrid.Columns.GridColumn
End Class
