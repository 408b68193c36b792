Partial Class frmMegatestReport
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMegatestReport))
        Dim GroupBoxButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.gboxCommands = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.chkGroupByDevice = New DevExpress.XtraEditors.CheckEdit()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.cbtEditJob = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtViewJob = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtLastReportForFilteredJobs = New DevExpress.XtraEditors.SimpleButton()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cbtReportsForSelectedJob = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtReportsForFilteredJobs = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtLastReportNotPassed = New DevExpress.XtraEditors.SimpleButton()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.cbtShowInReminder = New DevExpress.XtraEditors.SimpleButton()
        Me.SeparatorControl2 = New DevExpress.XtraEditors.SeparatorControl()
        Me.cbtPrintReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPrintChecklist = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPrintTestMetods = New DevExpress.XtraEditors.SimpleButton()
        Me.gridJobs = New DevExpress.XtraGrid.GridControl()
        Me.popmnuJobs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewJob = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditJob = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsForSelectedJob = New System.Windows.Forms.ToolStripMenuItem()
        Me.BandedGridViewJobs = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.colItemStamp = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colCriticalEquipmentNumber = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colLayoutNumber = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colNumberJob = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colTitleJob = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colComponentTitle = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colComponentTitleEng = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colComponentRemarks = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemRichTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemRichTextEdit()
        Me.mycolDue = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.mycolPercentGone = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemProgressBarPercentGone = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.colNumberComponent = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colIncharged = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colConfirmPosition = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colPercentGone = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colSurveyNumber = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colIsCriticalEquipment = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colCount = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colIsReported = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colIsConfirmRequired = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colJobType = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colComponentItemStamp = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colLayoutItemStamp = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colLayoutTitle = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDepartment = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDescription = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colPeriodType = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colPeriod = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDueDate = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDueRunHours = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colAdvanceDiffer = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colLastReportDate = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colLastReportRunHours = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colLastReportWeekNumber = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colRunHoursAlert = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colActualRunHours = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colAdvancedReportItemStamp = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colAdvancedReportTitle = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colAdvancedReportFile = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.colAPNNumber = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colAPNCode = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.mycolAPNValue = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colAPNUnit = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colAPNFunction = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colAPNLocation = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDeviceTitle = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        CType(Me.gboxCommands, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxCommands.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.chkGroupByDevice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeparatorControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuJobs.SuspendLayout()
        CType(Me.BandedGridViewJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRichTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBarPercentGone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        Me.SuspendLayout()
        '
        'gboxCommands
        '
        Me.tabBase.SetColumn(Me.gboxCommands, 0)
        Me.gboxCommands.Controls.Add(Me.StackPanel1)
        Me.gboxCommands.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxCommands.Location = New System.Drawing.Point(4, 4)
        Me.gboxCommands.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxCommands.Name = "gboxCommands"
        Me.tabBase.SetRow(Me.gboxCommands, 0)
        Me.gboxCommands.Size = New System.Drawing.Size(260, 703)
        Me.gboxCommands.TabIndex = 0
        Me.gboxCommands.Text = "Commands"
        '
        'StackPanel1
        '
        Me.StackPanel1.Controls.Add(Me.chkGroupByDevice)
        Me.StackPanel1.Controls.Add(Me.TablePanel2)
        Me.StackPanel1.Controls.Add(Me.cbtLastReportForFilteredJobs)
        Me.StackPanel1.Controls.Add(Me.cbtReportsForSelectedJob)
        Me.StackPanel1.Controls.Add(Me.cbtReportsForFilteredJobs)
        Me.StackPanel1.Controls.Add(Me.cbtLastReportNotPassed)
        Me.StackPanel1.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel1.Controls.Add(Me.cbtShowInReminder)
        Me.StackPanel1.Controls.Add(Me.SeparatorControl2)
        Me.StackPanel1.Controls.Add(Me.cbtPrintReport)
        Me.StackPanel1.Controls.Add(Me.cbtPrintChecklist)
        Me.StackPanel1.Controls.Add(Me.cbtPrintTestMetods)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.TopDown
        Me.StackPanel1.Location = New System.Drawing.Point(2, 28)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Size = New System.Drawing.Size(256, 673)
        Me.StackPanel1.TabIndex = 12
        '
        'chkGroupByDevice
        '
        Me.chkGroupByDevice.EditValue = True
        Me.chkGroupByDevice.Location = New System.Drawing.Point(6, 4)
        Me.chkGroupByDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGroupByDevice.Name = "chkGroupByDevice"
        Me.chkGroupByDevice.Properties.Caption = "Group by device"
        Me.chkGroupByDevice.Size = New System.Drawing.Size(244, 24)
        Me.chkGroupByDevice.TabIndex = 15
        '
        'TablePanel2
        '
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!)})
        Me.TablePanel2.Controls.Add(Me.cbtEditJob)
        Me.TablePanel2.Controls.Add(Me.cbtViewJob)
        Me.TablePanel2.Location = New System.Drawing.Point(4, 35)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(247, 42)
        Me.TablePanel2.TabIndex = 12
        '
        'cbtEditJob
        '
        Me.TablePanel2.SetColumn(Me.cbtEditJob, 0)
        Me.cbtEditJob.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtEditJob.Location = New System.Drawing.Point(4, 7)
        Me.cbtEditJob.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditJob.Name = "cbtEditJob"
        Me.TablePanel2.SetRow(Me.cbtEditJob, 0)
        Me.cbtEditJob.Size = New System.Drawing.Size(116, 28)
        Me.cbtEditJob.TabIndex = 1
        Me.cbtEditJob.Text = "Edit job"
        Me.cbtEditJob.ToolTip = "Edit selected automation job"
        Me.cbtEditJob.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtViewJob
        '
        Me.TablePanel2.SetColumn(Me.cbtViewJob, 1)
        Me.cbtViewJob.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtViewJob.Location = New System.Drawing.Point(128, 7)
        Me.cbtViewJob.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtViewJob.Name = "cbtViewJob"
        Me.TablePanel2.SetRow(Me.cbtViewJob, 0)
        Me.cbtViewJob.Size = New System.Drawing.Size(116, 28)
        Me.cbtViewJob.TabIndex = 2
        Me.cbtViewJob.Text = "View job"
        Me.cbtViewJob.ToolTip = "View selected automation job"
        Me.cbtViewJob.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtLastReportForFilteredJobs
        '
        Me.cbtLastReportForFilteredJobs.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.cbtLastReportForFilteredJobs.Appearance.Options.UseFont = True
        Me.cbtLastReportForFilteredJobs.ImageOptions.ImageIndex = 12
        Me.cbtLastReportForFilteredJobs.ImageOptions.ImageList = Me.imlIML
        Me.cbtLastReportForFilteredJobs.Location = New System.Drawing.Point(5, 84)
        Me.cbtLastReportForFilteredJobs.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLastReportForFilteredJobs.Name = "cbtLastReportForFilteredJobs"
        Me.cbtLastReportForFilteredJobs.Size = New System.Drawing.Size(245, 27)
        Me.cbtLastReportForFilteredJobs.TabIndex = 5
        Me.cbtLastReportForFilteredJobs.Text = "Last report for filtered jobs"
        Me.cbtLastReportForFilteredJobs.ToolTip = "Show list of last report for all filtered automation jobs"
        Me.cbtLastReportForFilteredJobs.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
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
        Me.imlIML.InsertImage(My.Resources.Resources.LogReports_16, "LogReports_16", GetType(My.Resources.Resources), 12)
        Me.imlIML.Images.SetKeyName(12, "LogReports_16")
        Me.imlIML.Images.SetKeyName(13, "ExpandComponents_16.png")
        Me.imlIML.InsertImage(My.Resources.Resources.CalendarMonth_16, "CalendarMonth_16", GetType(My.Resources.Resources), 14)
        Me.imlIML.Images.SetKeyName(14, "CalendarMonth_16")
        '
        'cbtReportsForSelectedJob
        '
        Me.cbtReportsForSelectedJob.ImageOptions.ImageIndex = 12
        Me.cbtReportsForSelectedJob.ImageOptions.ImageList = Me.imlIML
        Me.cbtReportsForSelectedJob.Location = New System.Drawing.Point(5, 119)
        Me.cbtReportsForSelectedJob.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtReportsForSelectedJob.Name = "cbtReportsForSelectedJob"
        Me.cbtReportsForSelectedJob.Size = New System.Drawing.Size(245, 27)
        Me.cbtReportsForSelectedJob.TabIndex = 3
        Me.cbtReportsForSelectedJob.Text = "Reports for selected job"
        Me.cbtReportsForSelectedJob.ToolTip = "Show reports for single automation job"
        Me.cbtReportsForSelectedJob.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtReportsForFilteredJobs
        '
        Me.cbtReportsForFilteredJobs.ImageOptions.ImageIndex = 12
        Me.cbtReportsForFilteredJobs.ImageOptions.ImageList = Me.imlIML
        Me.cbtReportsForFilteredJobs.Location = New System.Drawing.Point(5, 154)
        Me.cbtReportsForFilteredJobs.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtReportsForFilteredJobs.Name = "cbtReportsForFilteredJobs"
        Me.cbtReportsForFilteredJobs.Size = New System.Drawing.Size(245, 27)
        Me.cbtReportsForFilteredJobs.TabIndex = 4
        Me.cbtReportsForFilteredJobs.Text = "Reports for filtered jobs"
        Me.cbtReportsForFilteredJobs.ToolTip = "Show list of reports for all filtered automation jobs"
        Me.cbtReportsForFilteredJobs.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtLastReportNotPassed
        '
        Me.cbtLastReportNotPassed.ImageOptions.ImageIndex = 12
        Me.cbtLastReportNotPassed.ImageOptions.ImageList = Me.imlIML
        Me.cbtLastReportNotPassed.Location = New System.Drawing.Point(5, 189)
        Me.cbtLastReportNotPassed.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLastReportNotPassed.Name = "cbtLastReportNotPassed"
        Me.cbtLastReportNotPassed.Size = New System.Drawing.Size(245, 27)
        Me.cbtLastReportNotPassed.TabIndex = 11
        Me.cbtLastReportNotPassed.Text = "Last rep's not passed for filt. jobs"
        Me.cbtLastReportNotPassed.ToolTip = "Show list of last not passed report for all filtered megatest jobs"
        Me.cbtLastReportNotPassed.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(10, 223)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(235, 23)
        Me.SeparatorControl1.TabIndex = 13
        '
        'cbtShowInReminder
        '
        Me.cbtShowInReminder.ImageOptions.ImageIndex = 14
        Me.cbtShowInReminder.ImageOptions.ImageList = Me.imlIML
        Me.cbtShowInReminder.Location = New System.Drawing.Point(5, 253)
        Me.cbtShowInReminder.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowInReminder.Name = "cbtShowInReminder"
        Me.cbtShowInReminder.Size = New System.Drawing.Size(245, 27)
        Me.cbtShowInReminder.TabIndex = 6
        Me.cbtShowInReminder.Text = "Show filtred jobs in reminder"
        Me.cbtShowInReminder.ToolTip = "Show in reminder list of filtered automation jobs"
        Me.cbtShowInReminder.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'SeparatorControl2
        '
        Me.SeparatorControl2.Location = New System.Drawing.Point(10, 287)
        Me.SeparatorControl2.Name = "SeparatorControl2"
        Me.SeparatorControl2.Size = New System.Drawing.Size(235, 23)
        Me.SeparatorControl2.TabIndex = 14
        '
        'cbtPrintReport
        '
        Me.cbtPrintReport.ImageOptions.ImageIndex = 0
        Me.cbtPrintReport.ImageOptions.ImageList = Me.imlIML
        Me.cbtPrintReport.Location = New System.Drawing.Point(5, 317)
        Me.cbtPrintReport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrintReport.Name = "cbtPrintReport"
        Me.cbtPrintReport.Size = New System.Drawing.Size(245, 27)
        Me.cbtPrintReport.TabIndex = 7
        Me.cbtPrintReport.Text = "Print megatest list for filt. jobs"
        Me.cbtPrintReport.ToolTip = "Prints list of filtered automation jobs"
        Me.cbtPrintReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtPrintChecklist
        '
        Me.cbtPrintChecklist.ImageOptions.ImageIndex = 0
        Me.cbtPrintChecklist.ImageOptions.ImageList = Me.imlIML
        Me.cbtPrintChecklist.Location = New System.Drawing.Point(5, 352)
        Me.cbtPrintChecklist.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrintChecklist.Name = "cbtPrintChecklist"
        Me.cbtPrintChecklist.Size = New System.Drawing.Size(245, 27)
        Me.cbtPrintChecklist.TabIndex = 8
        Me.cbtPrintChecklist.Text = "Print megatest checklist for filt. jobs"
        Me.cbtPrintChecklist.ToolTip = "Prints checklist of filtered automation jobs"
        Me.cbtPrintChecklist.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtPrintTestMetods
        '
        Me.cbtPrintTestMetods.ImageOptions.ImageIndex = 0
        Me.cbtPrintTestMetods.ImageOptions.ImageList = Me.imlIML
        Me.cbtPrintTestMetods.Location = New System.Drawing.Point(5, 387)
        Me.cbtPrintTestMetods.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrintTestMetods.Name = "cbtPrintTestMetods"
        Me.cbtPrintTestMetods.Size = New System.Drawing.Size(245, 27)
        Me.cbtPrintTestMetods.TabIndex = 9
        Me.cbtPrintTestMetods.Text = "Print megatest test metods"
        Me.cbtPrintTestMetods.ToolTip = "Prints list test metods, automation codes"
        Me.cbtPrintTestMetods.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'gridJobs
        '
        Me.gridJobs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gridJobs.ContextMenuStrip = Me.popmnuJobs
        Me.gridJobs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridJobs.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridJobs.Location = New System.Drawing.Point(2, 28)
        Me.gridJobs.MainView = Me.BandedGridViewJobs
        Me.gridJobs.Margin = New System.Windows.Forms.Padding(4)
        Me.gridJobs.Name = "gridJobs"
        Me.gridJobs.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit1, Me.RepositoryItemProgressBarPercentGone, Me.RepositoryItemMemoEdit1, Me.RepositoryItemRichTextEdit1})
        Me.gridJobs.Size = New System.Drawing.Size(914, 675)
        Me.gridJobs.TabIndex = 2
        Me.gridJobs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.BandedGridViewJobs})
        '
        'popmnuJobs
        '
        Me.popmnuJobs.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuJobs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewJob, Me.ToolStripSeparator2, Me.EditJob, Me.ReportsForSelectedJob})
        Me.popmnuJobs.Name = "popmnuJobs"
        Me.popmnuJobs.Size = New System.Drawing.Size(242, 88)
        '
        'ViewJob
        '
        Me.ViewJob.Image = My.Resources.Resources.Info_16
        Me.ViewJob.Name = "ViewJob"
        Me.ViewJob.Size = New System.Drawing.Size(241, 26)
        Me.ViewJob.Text = "View job"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(238, 6)
        '
        'EditJob
        '
        Me.EditJob.Image = My.Resources.Resources.Wheel_24
        Me.EditJob.Name = "EditJob"
        Me.EditJob.Size = New System.Drawing.Size(241, 26)
        Me.EditJob.Text = "Edit job"
        '
        'ReportsForSelectedJob
        '
        Me.ReportsForSelectedJob.Image = My.Resources.Resources.LogReports_16
        Me.ReportsForSelectedJob.Name = "ReportsForSelectedJob"
        Me.ReportsForSelectedJob.Size = New System.Drawing.Size(241, 26)
        Me.ReportsForSelectedJob.Text = "Reports for selected job"
        '
        'BandedGridViewJobs
        '
        Me.BandedGridViewJobs.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BandedGridViewJobs.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.BandedGridViewJobs.Appearance.FocusedRow.Options.UseBackColor = True
        Me.BandedGridViewJobs.Appearance.FocusedRow.Options.UseForeColor = True
        Me.BandedGridViewJobs.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand1, Me.gridBand2})
        Me.BandedGridViewJobs.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.colItemStamp, Me.colCriticalEquipmentNumber, Me.colLayoutNumber, Me.colNumberJob, Me.colTitleJob, Me.colComponentTitle, Me.colComponentTitleEng, Me.colComponentRemarks, Me.mycolDue, Me.mycolPercentGone, Me.colAPNNumber, Me.colAPNCode, Me.mycolAPNValue, Me.colAPNUnit, Me.colAPNFunction, Me.colAPNLocation, Me.colDeviceTitle, Me.colNumberComponent, Me.colIncharged, Me.colConfirmPosition, Me.colPercentGone, Me.colSurveyNumber, Me.colIsCriticalEquipment, Me.colCount, Me.colIsDeleted, Me.colIsReported, Me.colIsConfirmRequired, Me.colJobType, Me.colComponentItemStamp, Me.colLayoutItemStamp, Me.colLayoutTitle, Me.colDepartment, Me.colDescription, Me.colPeriodType, Me.colPeriod, Me.colDueDate, Me.colDueRunHours, Me.colAdvanceDiffer, Me.colLastReportDate, Me.colLastReportRunHours, Me.colLastReportWeekNumber, Me.colRunHoursAlert, Me.colActualRunHours, Me.colAdvancedReportItemStamp, Me.colAdvancedReportTitle, Me.colAdvancedReportFile, Me.colConnectionString})
        Me.BandedGridViewJobs.DetailHeight = 431
        Me.BandedGridViewJobs.GridControl = Me.gridJobs
        Me.BandedGridViewJobs.Images = Me.imlIML
        Me.BandedGridViewJobs.Name = "BandedGridViewJobs"
        Me.BandedGridViewJobs.OptionsBehavior.Editable = False
        Me.BandedGridViewJobs.OptionsBehavior.ReadOnly = True
        Me.BandedGridViewJobs.OptionsFind.AlwaysVisible = True
        Me.BandedGridViewJobs.OptionsMenu.EnableColumnMenu = False
        Me.BandedGridViewJobs.OptionsPrint.ExpandAllDetails = True
        Me.BandedGridViewJobs.OptionsPrint.PrintDetails = True
        Me.BandedGridViewJobs.OptionsPrint.PrintPreview = True
        Me.BandedGridViewJobs.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.BandedGridViewJobs.OptionsView.EnableAppearanceOddRow = True
        Me.BandedGridViewJobs.OptionsView.RowAutoHeight = True
        Me.BandedGridViewJobs.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.BandedGridViewJobs.OptionsView.ShowGroupPanel = False
        Me.BandedGridViewJobs.OptionsView.ShowIndicator = False
        Me.BandedGridViewJobs.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colAPNNumber, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridBand1
        '
        Me.GridBand1.Caption = "General"
        Me.GridBand1.Columns.Add(Me.colItemStamp)
        Me.GridBand1.Columns.Add(Me.colCriticalEquipmentNumber)
        Me.GridBand1.Columns.Add(Me.colLayoutNumber)
        Me.GridBand1.Columns.Add(Me.colNumberJob)
        Me.GridBand1.Columns.Add(Me.colTitleJob)
        Me.GridBand1.Columns.Add(Me.colComponentTitle)
        Me.GridBand1.Columns.Add(Me.colComponentTitleEng)
        Me.GridBand1.Columns.Add(Me.colComponentRemarks)
        Me.GridBand1.Columns.Add(Me.mycolDue)
        Me.GridBand1.Columns.Add(Me.mycolPercentGone)
        Me.GridBand1.Columns.Add(Me.colNumberComponent)
        Me.GridBand1.Columns.Add(Me.colIncharged)
        Me.GridBand1.Columns.Add(Me.colConfirmPosition)
        Me.GridBand1.Columns.Add(Me.colPercentGone)
        Me.GridBand1.Columns.Add(Me.colSurveyNumber)
        Me.GridBand1.Columns.Add(Me.colIsCriticalEquipment)
        Me.GridBand1.Columns.Add(Me.colCount)
        Me.GridBand1.Columns.Add(Me.colIsDeleted)
        Me.GridBand1.Columns.Add(Me.colIsReported)
        Me.GridBand1.Columns.Add(Me.colIsConfirmRequired)
        Me.GridBand1.Columns.Add(Me.colJobType)
        Me.GridBand1.Columns.Add(Me.colComponentItemStamp)
        Me.GridBand1.Columns.Add(Me.colLayoutItemStamp)
        Me.GridBand1.Columns.Add(Me.colLayoutTitle)
        Me.GridBand1.Columns.Add(Me.colDepartment)
        Me.GridBand1.Columns.Add(Me.colDescription)
        Me.GridBand1.Columns.Add(Me.colPeriodType)
        Me.GridBand1.Columns.Add(Me.colPeriod)
        Me.GridBand1.Columns.Add(Me.colDueDate)
        Me.GridBand1.Columns.Add(Me.colDueRunHours)
        Me.GridBand1.Columns.Add(Me.colAdvanceDiffer)
        Me.GridBand1.Columns.Add(Me.colLastReportDate)
        Me.GridBand1.Columns.Add(Me.colLastReportRunHours)
        Me.GridBand1.Columns.Add(Me.colLastReportWeekNumber)
        Me.GridBand1.Columns.Add(Me.colRunHoursAlert)
        Me.GridBand1.Columns.Add(Me.colActualRunHours)
        Me.GridBand1.Columns.Add(Me.colAdvancedReportItemStamp)
        Me.GridBand1.Columns.Add(Me.colAdvancedReportTitle)
        Me.GridBand1.Columns.Add(Me.colAdvancedReportFile)
        Me.GridBand1.Columns.Add(Me.colConnectionString)
        Me.GridBand1.MinWidth = 11
        Me.GridBand1.Name = "GridBand1"
        Me.GridBand1.VisibleIndex = 0
        Me.GridBand1.Width = 1327
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 24
        '
        'colCriticalEquipmentNumber
        '
        Me.colCriticalEquipmentNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colCriticalEquipmentNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCriticalEquipmentNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colCriticalEquipmentNumber.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCriticalEquipmentNumber.Caption = "Critical equipm."
        Me.colCriticalEquipmentNumber.FieldName = "CriticalEquipmentNumber"
        Me.colCriticalEquipmentNumber.MinWidth = 94
        Me.colCriticalEquipmentNumber.Name = "colCriticalEquipmentNumber"
        Me.colCriticalEquipmentNumber.OptionsColumn.AllowEdit = False
        Me.colCriticalEquipmentNumber.OptionsColumn.AllowFocus = False
        Me.colCriticalEquipmentNumber.OptionsColumn.AllowMove = False
        Me.colCriticalEquipmentNumber.OptionsColumn.AllowShowHide = False
        Me.colCriticalEquipmentNumber.OptionsColumn.AllowSize = False
        Me.colCriticalEquipmentNumber.OptionsColumn.FixedWidth = True
        Me.colCriticalEquipmentNumber.OptionsColumn.ReadOnly = True
        Me.colCriticalEquipmentNumber.OptionsColumn.TabStop = False
        Me.colCriticalEquipmentNumber.Visible = True
        Me.colCriticalEquipmentNumber.Width = 94
        '
        'colLayoutNumber
        '
        Me.colLayoutNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colLayoutNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLayoutNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colLayoutNumber.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLayoutNumber.Caption = "Layout"
        Me.colLayoutNumber.FieldName = "LayoutNumber"
        Me.colLayoutNumber.ImageOptions.ImageIndex = 8
        Me.colLayoutNumber.MinWidth = 76
        Me.colLayoutNumber.Name = "colLayoutNumber"
        Me.colLayoutNumber.OptionsColumn.AllowEdit = False
        Me.colLayoutNumber.OptionsColumn.AllowFocus = False
        Me.colLayoutNumber.OptionsColumn.AllowSize = False
        Me.colLayoutNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLayoutNumber.OptionsColumn.FixedWidth = True
        Me.colLayoutNumber.OptionsColumn.ReadOnly = True
        Me.colLayoutNumber.Visible = True
        Me.colLayoutNumber.Width = 76
        '
        'colNumberJob
        '
        Me.colNumberJob.AppearanceCell.Options.UseTextOptions = True
        Me.colNumberJob.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNumberJob.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNumberJob.AppearanceHeader.Options.UseTextOptions = True
        Me.colNumberJob.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNumberJob.Caption = "Number"
        Me.colNumberJob.FieldName = "JobNumber"
        Me.colNumberJob.MinWidth = 87
        Me.colNumberJob.Name = "colNumberJob"
        Me.colNumberJob.OptionsColumn.AllowEdit = False
        Me.colNumberJob.OptionsColumn.AllowFocus = False
        Me.colNumberJob.OptionsColumn.AllowMove = False
        Me.colNumberJob.OptionsColumn.AllowSize = False
        Me.colNumberJob.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.colNumberJob.OptionsColumn.FixedWidth = True
        Me.colNumberJob.OptionsColumn.ReadOnly = True
        Me.colNumberJob.Visible = True
        Me.colNumberJob.Width = 87
        '
        'colTitleJob
        '
        Me.colTitleJob.AppearanceCell.Options.UseTextOptions = True
        Me.colTitleJob.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTitleJob.Caption = "Title"
        Me.colTitleJob.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.colTitleJob.FieldName = "JobTitle"
        Me.colTitleJob.MinWidth = 175
        Me.colTitleJob.Name = "colTitleJob"
        Me.colTitleJob.OptionsColumn.AllowEdit = False
        Me.colTitleJob.OptionsColumn.AllowFocus = False
        Me.colTitleJob.OptionsColumn.AllowMove = False
        Me.colTitleJob.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.colTitleJob.OptionsColumn.FixedWidth = True
        Me.colTitleJob.OptionsColumn.ReadOnly = True
        Me.colTitleJob.OptionsFilter.AllowAutoFilter = False
        Me.colTitleJob.Visible = True
        Me.colTitleJob.Width = 175
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemMemoEdit1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.RepositoryItemMemoEdit1.AppearanceDisabled.Options.UseTextOptions = True
        Me.RepositoryItemMemoEdit1.AppearanceDisabled.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.RepositoryItemMemoEdit1.AppearanceFocused.Options.UseTextOptions = True
        Me.RepositoryItemMemoEdit1.AppearanceFocused.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.RepositoryItemMemoEdit1.AppearanceReadOnly.Options.UseTextOptions = True
        Me.RepositoryItemMemoEdit1.AppearanceReadOnly.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'colComponentTitle
        '
        Me.colComponentTitle.AppearanceCell.Options.UseTextOptions = True
        Me.colComponentTitle.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colComponentTitle.Caption = "Component"
        Me.colComponentTitle.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.colComponentTitle.FieldName = "ComponentTitle"
        Me.colComponentTitle.MinWidth = 234
        Me.colComponentTitle.Name = "colComponentTitle"
        Me.colComponentTitle.OptionsColumn.AllowEdit = False
        Me.colComponentTitle.OptionsColumn.AllowFocus = False
        Me.colComponentTitle.OptionsColumn.AllowMove = False
        Me.colComponentTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.colComponentTitle.OptionsColumn.ReadOnly = True
        Me.colComponentTitle.Visible = True
        Me.colComponentTitle.Width = 234
        '
        'colComponentTitleEng
        '
        Me.colComponentTitleEng.AppearanceCell.Options.UseTextOptions = True
        Me.colComponentTitleEng.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colComponentTitleEng.Caption = "Component"
        Me.colComponentTitleEng.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.colComponentTitleEng.FieldName = "ComponentTitleEng"
        Me.colComponentTitleEng.MinWidth = 234
        Me.colComponentTitleEng.Name = "colComponentTitleEng"
        Me.colComponentTitleEng.OptionsColumn.AllowEdit = False
        Me.colComponentTitleEng.OptionsColumn.AllowFocus = False
        Me.colComponentTitleEng.OptionsColumn.AllowMove = False
        Me.colComponentTitleEng.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.colComponentTitleEng.OptionsColumn.ReadOnly = True
        Me.colComponentTitleEng.Visible = True
        Me.colComponentTitleEng.Width = 234
        '
        'colComponentRemarks
        '
        Me.colComponentRemarks.Caption = "Component remarks"
        Me.colComponentRemarks.ColumnEdit = Me.RepositoryItemRichTextEdit1
        Me.colComponentRemarks.FieldName = "ComponentRemarks"
        Me.colComponentRemarks.MinWidth = 235
        Me.colComponentRemarks.Name = "colComponentRemarks"
        Me.colComponentRemarks.OptionsColumn.AllowEdit = False
        Me.colComponentRemarks.OptionsColumn.AllowFocus = False
        Me.colComponentRemarks.OptionsColumn.AllowMove = False
        Me.colComponentRemarks.OptionsColumn.AllowShowHide = False
        Me.colComponentRemarks.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colComponentRemarks.OptionsColumn.ReadOnly = True
        Me.colComponentRemarks.OptionsColumn.TabStop = False
        Me.colComponentRemarks.Visible = True
        Me.colComponentRemarks.Width = 235
        '
        'RepositoryItemRichTextEdit1
        '
        Me.RepositoryItemRichTextEdit1.Name = "RepositoryItemRichTextEdit1"
        Me.RepositoryItemRichTextEdit1.ShowCaretInReadOnly = False
        '
        'mycolDue
        '
        Me.mycolDue.AppearanceCell.Options.UseTextOptions = True
        Me.mycolDue.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolDue.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.mycolDue.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolDue.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolDue.Caption = "Due date"
        Me.mycolDue.FieldName = "mycolDue"
        Me.mycolDue.MinWidth = 105
        Me.mycolDue.Name = "mycolDue"
        Me.mycolDue.OptionsColumn.AllowEdit = False
        Me.mycolDue.OptionsColumn.AllowFocus = False
        Me.mycolDue.OptionsColumn.AllowMove = False
        Me.mycolDue.OptionsColumn.AllowSize = False
        Me.mycolDue.OptionsColumn.FixedWidth = True
        Me.mycolDue.OptionsColumn.ReadOnly = True
        Me.mycolDue.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolDue.Visible = True
        Me.mycolDue.Width = 105
        '
        'mycolPercentGone
        '
        Me.mycolPercentGone.AppearanceCell.Options.UseTextOptions = True
        Me.mycolPercentGone.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolPercentGone.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.mycolPercentGone.Caption = "Percent gone"
        Me.mycolPercentGone.ColumnEdit = Me.RepositoryItemProgressBarPercentGone
        Me.mycolPercentGone.FieldName = "mycolPercentGone"
        Me.mycolPercentGone.MinWidth = 87
        Me.mycolPercentGone.Name = "mycolPercentGone"
        Me.mycolPercentGone.OptionsColumn.AllowEdit = False
        Me.mycolPercentGone.OptionsColumn.AllowFocus = False
        Me.mycolPercentGone.OptionsColumn.AllowMove = False
        Me.mycolPercentGone.OptionsColumn.AllowSize = False
        Me.mycolPercentGone.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolPercentGone.OptionsColumn.FixedWidth = True
        Me.mycolPercentGone.OptionsColumn.ReadOnly = True
        Me.mycolPercentGone.OptionsColumn.ShowInExpressionEditor = False
        Me.mycolPercentGone.OptionsColumn.TabStop = False
        Me.mycolPercentGone.OptionsFilter.AllowAutoFilter = False
        Me.mycolPercentGone.OptionsFilter.AllowFilter = False
        Me.mycolPercentGone.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.mycolPercentGone.Visible = True
        Me.mycolPercentGone.Width = 87
        '
        'RepositoryItemProgressBarPercentGone
        '
        Me.RepositoryItemProgressBarPercentGone.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemProgressBarPercentGone.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D
        Me.RepositoryItemProgressBarPercentGone.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RepositoryItemProgressBarPercentGone.Name = "RepositoryItemProgressBarPercentGone"
        Me.RepositoryItemProgressBarPercentGone.PercentView = False
        Me.RepositoryItemProgressBarPercentGone.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.RepositoryItemProgressBarPercentGone.ReadOnly = True
        Me.RepositoryItemProgressBarPercentGone.ShowTitle = True
        Me.RepositoryItemProgressBarPercentGone.Step = 1
        '
        'colNumberComponent
        '
        Me.colNumberComponent.Caption = "Component number"
        Me.colNumberComponent.FieldName = "ComponentNumber"
        Me.colNumberComponent.MinWidth = 24
        Me.colNumberComponent.Name = "colNumberComponent"
        Me.colNumberComponent.OptionsColumn.AllowEdit = False
        Me.colNumberComponent.OptionsColumn.AllowFocus = False
        Me.colNumberComponent.OptionsColumn.AllowMove = False
        Me.colNumberComponent.OptionsColumn.AllowSize = False
        Me.colNumberComponent.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colNumberComponent.OptionsColumn.FixedWidth = True
        Me.colNumberComponent.OptionsColumn.ReadOnly = True
        Me.colNumberComponent.Width = 129
        '
        'colIncharged
        '
        Me.colIncharged.FieldName = "Incharged"
        Me.colIncharged.MinWidth = 140
        Me.colIncharged.Name = "colIncharged"
        Me.colIncharged.OptionsColumn.AllowEdit = False
        Me.colIncharged.OptionsColumn.AllowFocus = False
        Me.colIncharged.OptionsColumn.AllowMove = False
        Me.colIncharged.OptionsColumn.AllowSize = False
        Me.colIncharged.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colIncharged.OptionsColumn.FixedWidth = True
        Me.colIncharged.OptionsColumn.ReadOnly = True
        Me.colIncharged.Width = 140
        '
        'colConfirmPosition
        '
        Me.colConfirmPosition.FieldName = "ConfirmPosition"
        Me.colConfirmPosition.MinWidth = 140
        Me.colConfirmPosition.Name = "colConfirmPosition"
        Me.colConfirmPosition.OptionsColumn.AllowEdit = False
        Me.colConfirmPosition.OptionsColumn.AllowFocus = False
        Me.colConfirmPosition.OptionsColumn.AllowMove = False
        Me.colConfirmPosition.OptionsColumn.AllowSize = False
        Me.colConfirmPosition.OptionsColumn.FixedWidth = True
        Me.colConfirmPosition.OptionsColumn.ReadOnly = True
        Me.colConfirmPosition.Width = 140
        '
        'colPercentGone
        '
        Me.colPercentGone.FieldName = "PercentGone"
        Me.colPercentGone.MinWidth = 24
        Me.colPercentGone.Name = "colPercentGone"
        Me.colPercentGone.OptionsColumn.AllowEdit = False
        Me.colPercentGone.OptionsColumn.AllowFocus = False
        Me.colPercentGone.OptionsColumn.AllowMove = False
        Me.colPercentGone.OptionsColumn.AllowSize = False
        Me.colPercentGone.OptionsColumn.FixedWidth = True
        Me.colPercentGone.OptionsColumn.ReadOnly = True
        Me.colPercentGone.Width = 87
        '
        'colSurveyNumber
        '
        Me.colSurveyNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colSurveyNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSurveyNumber.Caption = "Survey"
        Me.colSurveyNumber.FieldName = "SurveyNumber"
        Me.colSurveyNumber.MinWidth = 24
        Me.colSurveyNumber.Name = "colSurveyNumber"
        Me.colSurveyNumber.OptionsColumn.AllowEdit = False
        Me.colSurveyNumber.OptionsColumn.AllowFocus = False
        Me.colSurveyNumber.OptionsColumn.AllowMove = False
        Me.colSurveyNumber.OptionsColumn.AllowSize = False
        Me.colSurveyNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colSurveyNumber.OptionsColumn.FixedWidth = True
        Me.colSurveyNumber.OptionsColumn.ReadOnly = True
        Me.colSurveyNumber.Width = 81
        '
        'colIsCriticalEquipment
        '
        Me.colIsCriticalEquipment.FieldName = "IsCriticalEquipment"
        Me.colIsCriticalEquipment.MinWidth = 24
        Me.colIsCriticalEquipment.Name = "colIsCriticalEquipment"
        Me.colIsCriticalEquipment.Width = 24
        '
        'colCount
        '
        Me.colCount.Caption = "Count"
        Me.colCount.FieldName = "Count"
        Me.colCount.MinWidth = 24
        Me.colCount.Name = "colCount"
        Me.colCount.Width = 24
        '
        'colIsDeleted
        '
        Me.colIsDeleted.FieldName = "IsDeleted"
        Me.colIsDeleted.MinWidth = 24
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.Width = 24
        '
        'colIsReported
        '
        Me.colIsReported.FieldName = "IsReported"
        Me.colIsReported.MinWidth = 24
        Me.colIsReported.Name = "colIsReported"
        Me.colIsReported.Width = 24
        '
        'colIsConfirmRequired
        '
        Me.colIsConfirmRequired.FieldName = "IsConfirmRequired"
        Me.colIsConfirmRequired.MinWidth = 24
        Me.colIsConfirmRequired.Name = "colIsConfirmRequired"
        Me.colIsConfirmRequired.Width = 24
        '
        'colJobType
        '
        Me.colJobType.FieldName = "JobType"
        Me.colJobType.MinWidth = 24
        Me.colJobType.Name = "colJobType"
        Me.colJobType.Width = 24
        '
        'colComponentItemStamp
        '
        Me.colComponentItemStamp.FieldName = "ComponentItemStamp"
        Me.colComponentItemStamp.MinWidth = 24
        Me.colComponentItemStamp.Name = "colComponentItemStamp"
        Me.colComponentItemStamp.Width = 24
        '
        'colLayoutItemStamp
        '
        Me.colLayoutItemStamp.FieldName = "LayoutItemStamp"
        Me.colLayoutItemStamp.MinWidth = 24
        Me.colLayoutItemStamp.Name = "colLayoutItemStamp"
        Me.colLayoutItemStamp.Width = 24
        '
        'colLayoutTitle
        '
        Me.colLayoutTitle.FieldName = "LayoutTitle"
        Me.colLayoutTitle.MinWidth = 24
        Me.colLayoutTitle.Name = "colLayoutTitle"
        Me.colLayoutTitle.Width = 24
        '
        'colDepartment
        '
        Me.colDepartment.FieldName = "Department"
        Me.colDepartment.MinWidth = 24
        Me.colDepartment.Name = "colDepartment"
        Me.colDepartment.Width = 24
        '
        'colDescription
        '
        Me.colDescription.FieldName = "Description"
        Me.colDescription.MinWidth = 24
        Me.colDescription.Name = "colDescription"
        Me.colDescription.Width = 24
        '
        'colPeriodType
        '
        Me.colPeriodType.FieldName = "PeriodType"
        Me.colPeriodType.MinWidth = 24
        Me.colPeriodType.Name = "colPeriodType"
        Me.colPeriodType.Width = 24
        '
        'colPeriod
        '
        Me.colPeriod.FieldName = "Period"
        Me.colPeriod.MinWidth = 24
        Me.colPeriod.Name = "colPeriod"
        Me.colPeriod.Width = 24
        '
        'colDueDate
        '
        Me.colDueDate.FieldName = "DueDate"
        Me.colDueDate.MinWidth = 24
        Me.colDueDate.Name = "colDueDate"
        Me.colDueDate.Width = 24
        '
        'colDueRunHours
        '
        Me.colDueRunHours.FieldName = "DueRunHours"
        Me.colDueRunHours.MinWidth = 24
        Me.colDueRunHours.Name = "colDueRunHours"
        Me.colDueRunHours.Width = 24
        '
        'colAdvanceDiffer
        '
        Me.colAdvanceDiffer.FieldName = "AdvanceDiffer"
        Me.colAdvanceDiffer.MinWidth = 24
        Me.colAdvanceDiffer.Name = "colAdvanceDiffer"
        Me.colAdvanceDiffer.Width = 24
        '
        'colLastReportDate
        '
        Me.colLastReportDate.FieldName = "LastReportDate"
        Me.colLastReportDate.MinWidth = 24
        Me.colLastReportDate.Name = "colLastReportDate"
        Me.colLastReportDate.Width = 24
        '
        'colLastReportRunHours
        '
        Me.colLastReportRunHours.FieldName = "LastReportRunHours"
        Me.colLastReportRunHours.MinWidth = 24
        Me.colLastReportRunHours.Name = "colLastReportRunHours"
        Me.colLastReportRunHours.Width = 24
        '
        'colLastReportWeekNumber
        '
        Me.colLastReportWeekNumber.FieldName = "LastReportWeekNumber"
        Me.colLastReportWeekNumber.MinWidth = 24
        Me.colLastReportWeekNumber.Name = "colLastReportWeekNumber"
        Me.colLastReportWeekNumber.Width = 24
        '
        'colRunHoursAlert
        '
        Me.colRunHoursAlert.FieldName = "RunHoursAlert"
        Me.colRunHoursAlert.MinWidth = 24
        Me.colRunHoursAlert.Name = "colRunHoursAlert"
        Me.colRunHoursAlert.Width = 24
        '
        'colActualRunHours
        '
        Me.colActualRunHours.FieldName = "ActualRunHours"
        Me.colActualRunHours.MinWidth = 24
        Me.colActualRunHours.Name = "colActualRunHours"
        Me.colActualRunHours.Width = 24
        '
        'colAdvancedReportItemStamp
        '
        Me.colAdvancedReportItemStamp.FieldName = "AdvancedReportItemStamp"
        Me.colAdvancedReportItemStamp.MinWidth = 24
        Me.colAdvancedReportItemStamp.Name = "colAdvancedReportItemStamp"
        Me.colAdvancedReportItemStamp.Width = 24
        '
        'colAdvancedReportTitle
        '
        Me.colAdvancedReportTitle.FieldName = "AdvancedReportTitle"
        Me.colAdvancedReportTitle.MinWidth = 24
        Me.colAdvancedReportTitle.Name = "colAdvancedReportTitle"
        Me.colAdvancedReportTitle.Width = 24
        '
        'colAdvancedReportFile
        '
        Me.colAdvancedReportFile.FieldName = "AdvancedReportFile"
        Me.colAdvancedReportFile.MinWidth = 24
        Me.colAdvancedReportFile.Name = "colAdvancedReportFile"
        Me.colAdvancedReportFile.Width = 24
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 24
        '
        'gridBand2
        '
        Me.gridBand2.Caption = "Megatest"
        Me.gridBand2.Columns.Add(Me.colAPNNumber)
        Me.gridBand2.Columns.Add(Me.colAPNCode)
        Me.gridBand2.Columns.Add(Me.mycolAPNValue)
        Me.gridBand2.Columns.Add(Me.colAPNUnit)
        Me.gridBand2.Columns.Add(Me.colAPNFunction)
        Me.gridBand2.Columns.Add(Me.colAPNLocation)
        Me.gridBand2.MinWidth = 11
        Me.gridBand2.Name = "gridBand2"
        Me.gridBand2.OptionsBand.AllowMove = False
        Me.gridBand2.OptionsBand.FixedWidth = True
        Me.gridBand2.VisibleIndex = 1
        Me.gridBand2.Width = 453
        '
        'colAPNNumber
        '
        Me.colAPNNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colAPNNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAPNNumber.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colAPNNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colAPNNumber.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAPNNumber.Caption = "Number"
        Me.colAPNNumber.FieldName = "APNNumber"
        Me.colAPNNumber.MinWidth = 81
        Me.colAPNNumber.Name = "colAPNNumber"
        Me.colAPNNumber.OptionsColumn.AllowEdit = False
        Me.colAPNNumber.OptionsColumn.AllowFocus = False
        Me.colAPNNumber.OptionsColumn.AllowSize = False
        Me.colAPNNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.colAPNNumber.OptionsColumn.FixedWidth = True
        Me.colAPNNumber.OptionsColumn.ReadOnly = True
        Me.colAPNNumber.Visible = True
        Me.colAPNNumber.Width = 81
        '
        'colAPNCode
        '
        Me.colAPNCode.AppearanceCell.Options.UseTextOptions = True
        Me.colAPNCode.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAPNCode.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colAPNCode.AppearanceHeader.Options.UseTextOptions = True
        Me.colAPNCode.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAPNCode.Caption = "Code"
        Me.colAPNCode.FieldName = "APNCode"
        Me.colAPNCode.MinWidth = 46
        Me.colAPNCode.Name = "colAPNCode"
        Me.colAPNCode.OptionsColumn.AllowEdit = False
        Me.colAPNCode.OptionsColumn.AllowFocus = False
        Me.colAPNCode.OptionsColumn.AllowSize = False
        Me.colAPNCode.OptionsColumn.FixedWidth = True
        Me.colAPNCode.OptionsColumn.ReadOnly = True
        Me.colAPNCode.Visible = True
        Me.colAPNCode.Width = 46
        '
        'mycolAPNValue
        '
        Me.mycolAPNValue.AppearanceCell.Options.UseTextOptions = True
        Me.mycolAPNValue.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolAPNValue.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.mycolAPNValue.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolAPNValue.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolAPNValue.Caption = "Ranges"
        Me.mycolAPNValue.FieldName = "mycolAPNValue"
        Me.mycolAPNValue.MinWidth = 70
        Me.mycolAPNValue.Name = "mycolAPNValue"
        Me.mycolAPNValue.OptionsColumn.AllowEdit = False
        Me.mycolAPNValue.OptionsColumn.AllowFocus = False
        Me.mycolAPNValue.OptionsColumn.AllowSize = False
        Me.mycolAPNValue.OptionsColumn.FixedWidth = True
        Me.mycolAPNValue.OptionsColumn.ReadOnly = True
        Me.mycolAPNValue.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolAPNValue.Visible = True
        Me.mycolAPNValue.Width = 70
        '
        'colAPNUnit
        '
        Me.colAPNUnit.AppearanceCell.Options.UseTextOptions = True
        Me.colAPNUnit.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAPNUnit.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colAPNUnit.AppearanceHeader.Options.UseTextOptions = True
        Me.colAPNUnit.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAPNUnit.Caption = "Unit"
        Me.colAPNUnit.FieldName = "APNUnit"
        Me.colAPNUnit.MinWidth = 46
        Me.colAPNUnit.Name = "colAPNUnit"
        Me.colAPNUnit.OptionsColumn.AllowEdit = False
        Me.colAPNUnit.OptionsColumn.AllowFocus = False
        Me.colAPNUnit.OptionsColumn.AllowSize = False
        Me.colAPNUnit.OptionsColumn.FixedWidth = True
        Me.colAPNUnit.OptionsColumn.ReadOnly = True
        Me.colAPNUnit.Visible = True
        Me.colAPNUnit.Width = 46
        '
        'colAPNFunction
        '
        Me.colAPNFunction.AppearanceCell.Options.UseTextOptions = True
        Me.colAPNFunction.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colAPNFunction.Caption = "Function"
        Me.colAPNFunction.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.colAPNFunction.FieldName = "APNFunction"
        Me.colAPNFunction.MinWidth = 105
        Me.colAPNFunction.Name = "colAPNFunction"
        Me.colAPNFunction.OptionsColumn.AllowEdit = False
        Me.colAPNFunction.OptionsColumn.AllowFocus = False
        Me.colAPNFunction.OptionsColumn.AllowMove = False
        Me.colAPNFunction.OptionsColumn.AllowSize = False
        Me.colAPNFunction.OptionsColumn.FixedWidth = True
        Me.colAPNFunction.OptionsColumn.ReadOnly = True
        Me.colAPNFunction.Visible = True
        Me.colAPNFunction.Width = 105
        '
        'colAPNLocation
        '
        Me.colAPNLocation.AppearanceCell.Options.UseTextOptions = True
        Me.colAPNLocation.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colAPNLocation.Caption = "Location"
        Me.colAPNLocation.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.colAPNLocation.FieldName = "APNLocation"
        Me.colAPNLocation.MinWidth = 105
        Me.colAPNLocation.Name = "colAPNLocation"
        Me.colAPNLocation.OptionsColumn.AllowEdit = False
        Me.colAPNLocation.OptionsColumn.AllowFocus = False
        Me.colAPNLocation.OptionsColumn.AllowMove = False
        Me.colAPNLocation.OptionsColumn.AllowSize = False
        Me.colAPNLocation.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.colAPNLocation.OptionsColumn.FixedWidth = True
        Me.colAPNLocation.OptionsColumn.ReadOnly = True
        Me.colAPNLocation.Visible = True
        Me.colAPNLocation.Width = 105
        '
        'colDeviceTitle
        '
        Me.colDeviceTitle.Caption = "Device"
        Me.colDeviceTitle.FieldName = "DeviceTitle"
        Me.colDeviceTitle.MinWidth = 24
        Me.colDeviceTitle.Name = "colDeviceTitle"
        Me.colDeviceTitle.Width = 87
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        '
        'tabBase
        '
        Me.tabBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 267.5999!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 47.75!)})
        Me.tabBase.Controls.Add(Me.gboxX)
        Me.tabBase.Controls.Add(Me.gboxCommands)
        Me.tabBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabBase.Location = New System.Drawing.Point(0, 0)
        Me.tabBase.Name = "tabBase"
        Me.tabBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.tabBase.Size = New System.Drawing.Size(1192, 711)
        Me.tabBase.TabIndex = 3
        '
        'gboxX
        '
        Me.tabBase.SetColumn(Me.gboxX, 1)
        Me.gboxX.Controls.Add(Me.gridJobs)
        GroupBoxButtonImageOptions2.Image = My.Resources.Resources.Help_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Expand groups", True, GroupBoxButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "Expand or colapse devices groups", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, GroupBoxButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(271, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(918, 705)
        Me.gboxX.TabIndex = 4
        Me.gboxX.Text = "Reports"
        '
        'frmMegatestReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1192, 711)
        Me.Controls.Add(Me.tabBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmMegatestReport.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1194, 728)
        Me.Name = "frmMegatestReport"
        Me.Text = "Megatest report"
        CType(Me.gboxCommands, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxCommands.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.chkGroupByDevice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SeparatorControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridJobs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuJobs.ResumeLayout(False)
        CType(Me.BandedGridViewJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRichTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBarPercentGone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
