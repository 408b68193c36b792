Partial Class frmReminder
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReminder))
        Me.mycolPercentGone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemProgressBarPercentGone = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.gboxButtons = New DevExpress.XtraEditors.GroupControl()
        Me.cbtEditDocument = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtViewDocument = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditTask = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtViewTask = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPrintCheckList = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditJob = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtViewReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtViewJob = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxFilter = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCriticalEquipmentNumber = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtComponentNumber = New DevExpress.XtraEditors.TextEdit()
        Me.chkSaveAsDefault = New DevExpress.XtraEditors.CheckEdit()
        Me.cbtSearchAllCriteria = New DevExpress.XtraEditors.SimpleButton()
        Me.chkPlannedJobs = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTodayJobs = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.cmbchkDevices = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.rbtgroupDevices = New DevExpress.XtraEditors.RadioGroup()
        Me.chkOverdueJobs = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.rbtgroupFilter = New DevExpress.XtraEditors.RadioGroup()
        Me.spinValueAhead = New DevExpress.XtraEditors.SpinEdit()
        Me.dtpDateAhead = New DevExpress.XtraEditors.DateEdit()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.rbtgroupJobs = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbchkJobTypes = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.chkCriticalEquipment = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.rbtgroupUsers = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbchkUsers = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.splitTables = New DevExpress.XtraEditors.SplitContainerControl()
        Me.gboxJobsTasksDocuments = New DevExpress.XtraEditors.GroupControl()
        Me.tabJobsTasksDocuments = New DevExpress.XtraTab.XtraTabControl()
        Me.imlTAB = New DevExpress.Utils.ImageCollection(Me.components)
        Me.tabpageJobs = New DevExpress.XtraTab.XtraTabPage()
        Me.gridJobs = New DevExpress.XtraGrid.GridControl()
        Me.popmnuJobs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewJob = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditJob = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainViewJobs = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.myIsCritical = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.myIsConfirmRequired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.myIsAdvancedReport = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.myIsRescheduled = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.myIsJobLayout = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNumberJob = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCriticalEquipmentNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolDue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolLastReport = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPercentGone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTitleJob = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNumberComponent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIncharged = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConfirmPosition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLayoutNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSurveyNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsCriticalEquipment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsReported = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJobType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLayoutItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLayoutTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDepartment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescription = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.colAdvancedReportItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdvancedReportTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdvancedReportFile = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.tabpageTasks = New DevExpress.XtraTab.XtraTabPage()
        Me.gridTasks = New DevExpress.XtraGrid.GridControl()
        Me.popmnuTasks = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewTask = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditTask = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClsTAHeaderBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gviewMainViewTasks = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colTAItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAClipping = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolTAUrgent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditTasks = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolTAPrivate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolTAPercentGone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemProgressBarTasks = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.colTALayoutNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTANumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTADateDue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTATitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTACount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTALocation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTASequenceActual = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTASequencesTotal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAIsNew = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAIsUrgent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAIsPrivate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAIsCompleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTALayoutName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTALayoutString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTADescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAComments = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAInvolved = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAOwnerPosition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAOwnerPositionDisplayed = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAOwnerSignature = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAOpenerPosition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAOpenerSignature = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTADateCreated = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTADateCompleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAEnclosersPath = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTAVesselsConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.tabpageDocuments = New DevExpress.XtraTab.XtraTabPage()
        Me.gridDocuments = New DevExpress.XtraGrid.GridControl()
        Me.popmnuDocuments = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDocument = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditDocument = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClsDocumentBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gviewMainViewDocuments = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colDOCItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolDOCUrgent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolDOCPercentGone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.colDOCReferenceNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCExpiryDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCDocumentName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCIncharged = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCGenerationDateTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCVersionNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCVersionDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCVersionMatrix = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCDocumentDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCDocumentGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCDocumentGroupPrefix = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCLocation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCKeyWords = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCModifiedBy = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCModifiedDateTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCIsExpiryDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCIsUrgent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCLatestVersionItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCIsActiveInDateRange = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCActiveFromDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCActiveToDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOCConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gboxJobReports = New DevExpress.XtraEditors.GroupControl()
        Me.cmbReportsToConfirm = New System.Windows.Forms.ComboBox()
        Me.gridJobReports = New DevExpress.XtraGrid.GridControl()
        Me.popmnuJobReports = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewJobReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditJobReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainViewReports = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsReportCompleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolIsReportCompleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolIsConfirmRequired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolAdvancedReport = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJobNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJobTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRunHours = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDetails = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEditDetails = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colLogUserName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLogUserPosition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsConfirmRequired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLogConfirmName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLogConfirmPosition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdvancedReport = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReportSource = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkOrderPercent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ClsMALogReportItemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ClsMAJobListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        CType(Me.RepositoryItemProgressBarPercentGone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxButtons.SuspendLayout()
        CType(Me.gboxFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxFilter.SuspendLayout()
        CType(Me.txtCriticalEquipmentNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComponentNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSaveAsDefault.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPlannedJobs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTodayJobs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.cmbchkDevices.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbtgroupDevices.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOverdueJobs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.rbtgroupFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinValueAhead.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDateAhead.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDateAhead.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.rbtgroupJobs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbchkJobTypes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCriticalEquipment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.rbtgroupUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbchkUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitTables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitTables.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitTables.Panel1.SuspendLayout()
        CType(Me.splitTables.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitTables.Panel2.SuspendLayout()
        Me.splitTables.SuspendLayout()
        CType(Me.gboxJobsTasksDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxJobsTasksDocuments.SuspendLayout()
        CType(Me.tabJobsTasksDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabJobsTasksDocuments.SuspendLayout()
        CType(Me.imlTAB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpageJobs.SuspendLayout()
        CType(Me.gridJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuJobs.SuspendLayout()
        CType(Me.gviewMainViewJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpageTasks.SuspendLayout()
        CType(Me.gridTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuTasks.SuspendLayout()
        CType(Me.ClsTAHeaderBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainViewTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBarTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpageDocuments.SuspendLayout()
        CType(Me.gridDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuDocuments.SuspendLayout()
        CType(Me.ClsDocumentBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainViewDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxJobReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxJobReports.SuspendLayout()
        CType(Me.gridJobReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuJobReports.SuspendLayout()
        CType(Me.gviewMainViewReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEditDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMALogReportItemBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMAJobListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mycolPercentGone
        '
        Me.mycolPercentGone.Caption = "Percent gone"
        Me.mycolPercentGone.ColumnEdit = Me.RepositoryItemProgressBarPercentGone
        Me.mycolPercentGone.FieldName = "mycolPercentGone"
        Me.mycolPercentGone.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.mycolPercentGone.MaxWidth = 87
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
        Me.mycolPercentGone.ToolTip = "Percen gone of time or run hours from last report"
        Me.mycolPercentGone.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.mycolPercentGone.Visible = True
        Me.mycolPercentGone.VisibleIndex = 5
        Me.mycolPercentGone.Width = 87
        '
        'RepositoryItemProgressBarPercentGone
        '
        Me.RepositoryItemProgressBarPercentGone.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemProgressBarPercentGone.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D
        Me.RepositoryItemProgressBarPercentGone.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RepositoryItemProgressBarPercentGone.Name = "RepositoryItemProgressBarPercentGone"
        Me.RepositoryItemProgressBarPercentGone.PercentView = False
        Me.RepositoryItemProgressBarPercentGone.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.RepositoryItemProgressBarPercentGone.ReadOnly = True
        Me.RepositoryItemProgressBarPercentGone.ShowTitle = True
        Me.RepositoryItemProgressBarPercentGone.Step = 1
        '
        'gboxButtons
        '
        Me.TablePanel1.SetColumn(Me.gboxButtons, 0)
        Me.gboxButtons.Controls.Add(Me.cbtEditDocument)
        Me.gboxButtons.Controls.Add(Me.cbtViewDocument)
        Me.gboxButtons.Controls.Add(Me.cbtEditTask)
        Me.gboxButtons.Controls.Add(Me.cbtViewTask)
        Me.gboxButtons.Controls.Add(Me.cbtPrintCheckList)
        Me.gboxButtons.Controls.Add(Me.cbtPrint)
        Me.gboxButtons.Controls.Add(Me.cbtEditReport)
        Me.gboxButtons.Controls.Add(Me.cbtEditJob)
        Me.gboxButtons.Controls.Add(Me.cbtViewReport)
        Me.gboxButtons.Controls.Add(Me.cbtViewJob)
        Me.gboxButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxButtons.Location = New System.Drawing.Point(4, 4)
        Me.gboxButtons.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxButtons.Name = "gboxButtons"
        Me.TablePanel1.SetRow(Me.gboxButtons, 0)
        Me.gboxButtons.Size = New System.Drawing.Size(295, 212)
        Me.gboxButtons.TabIndex = 0
        Me.gboxButtons.Text = "Commands"
        '
        'cbtEditDocument
        '
        Me.cbtEditDocument.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtEditDocument.Location = New System.Drawing.Point(8, 137)
        Me.cbtEditDocument.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditDocument.Name = "cbtEditDocument"
        Me.cbtEditDocument.Size = New System.Drawing.Size(132, 28)
        Me.cbtEditDocument.TabIndex = 6
        Me.cbtEditDocument.Text = "Edit document"
        Me.cbtEditDocument.ToolTip = "Edit selected document"
        Me.cbtEditDocument.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtViewDocument
        '
        Me.cbtViewDocument.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtViewDocument.Location = New System.Drawing.Point(146, 137)
        Me.cbtViewDocument.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtViewDocument.Name = "cbtViewDocument"
        Me.cbtViewDocument.Size = New System.Drawing.Size(130, 28)
        Me.cbtViewDocument.TabIndex = 7
        Me.cbtViewDocument.Text = "View document"
        Me.cbtViewDocument.ToolTip = "View selected document"
        Me.cbtViewDocument.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEditTask
        '
        Me.cbtEditTask.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtEditTask.Location = New System.Drawing.Point(8, 101)
        Me.cbtEditTask.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditTask.Name = "cbtEditTask"
        Me.cbtEditTask.Size = New System.Drawing.Size(132, 28)
        Me.cbtEditTask.TabIndex = 4
        Me.cbtEditTask.Text = "Edit task"
        Me.cbtEditTask.ToolTip = "Edit selected task"
        Me.cbtEditTask.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtViewTask
        '
        Me.cbtViewTask.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtViewTask.Location = New System.Drawing.Point(146, 101)
        Me.cbtViewTask.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtViewTask.Name = "cbtViewTask"
        Me.cbtViewTask.Size = New System.Drawing.Size(130, 28)
        Me.cbtViewTask.TabIndex = 5
        Me.cbtViewTask.Text = "View task"
        Me.cbtViewTask.ToolTip = "View selected task"
        Me.cbtViewTask.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtPrintCheckList
        '
        Me.cbtPrintCheckList.ImageOptions.Image = CType(resources.GetObject("cbtPrintCheckList.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtPrintCheckList.Location = New System.Drawing.Point(146, 172)
        Me.cbtPrintCheckList.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrintCheckList.Name = "cbtPrintCheckList"
        Me.cbtPrintCheckList.Size = New System.Drawing.Size(130, 27)
        Me.cbtPrintCheckList.TabIndex = 9
        Me.cbtPrintCheckList.Text = "Print checklist"
        Me.cbtPrintCheckList.ToolTip = "Prints checklist of jobs and reports"
        Me.cbtPrintCheckList.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtPrint
        '
        Me.cbtPrint.ImageOptions.Image = CType(resources.GetObject("cbtPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtPrint.Location = New System.Drawing.Point(8, 172)
        Me.cbtPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrint.Name = "cbtPrint"
        Me.cbtPrint.Size = New System.Drawing.Size(132, 27)
        Me.cbtPrint.TabIndex = 8
        Me.cbtPrint.Text = "Print reminder"
        Me.cbtPrint.ToolTip = "Prints list of jobs and reports"
        Me.cbtPrint.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEditReport
        '
        Me.cbtEditReport.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtEditReport.Location = New System.Drawing.Point(9, 65)
        Me.cbtEditReport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditReport.Name = "cbtEditReport"
        Me.cbtEditReport.Size = New System.Drawing.Size(132, 28)
        Me.cbtEditReport.TabIndex = 2
        Me.cbtEditReport.Text = "Edit report"
        Me.cbtEditReport.ToolTip = "Confirm selected report"
        Me.cbtEditReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEditJob
        '
        Me.cbtEditJob.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtEditJob.Location = New System.Drawing.Point(9, 30)
        Me.cbtEditJob.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditJob.Name = "cbtEditJob"
        Me.cbtEditJob.Size = New System.Drawing.Size(132, 28)
        Me.cbtEditJob.TabIndex = 0
        Me.cbtEditJob.Text = "Edit job"
        Me.cbtEditJob.ToolTip = "Edit selected job"
        Me.cbtEditJob.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtViewReport
        '
        Me.cbtViewReport.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtViewReport.Location = New System.Drawing.Point(148, 65)
        Me.cbtViewReport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtViewReport.Name = "cbtViewReport"
        Me.cbtViewReport.Size = New System.Drawing.Size(130, 28)
        Me.cbtViewReport.TabIndex = 3
        Me.cbtViewReport.Text = "View report"
        Me.cbtViewReport.ToolTip = "View selected report"
        Me.cbtViewReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtViewJob
        '
        Me.cbtViewJob.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtViewJob.Location = New System.Drawing.Point(148, 30)
        Me.cbtViewJob.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtViewJob.Name = "cbtViewJob"
        Me.cbtViewJob.Size = New System.Drawing.Size(130, 28)
        Me.cbtViewJob.TabIndex = 1
        Me.cbtViewJob.Text = "View job"
        Me.cbtViewJob.ToolTip = "View selected job"
        Me.cbtViewJob.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'gboxFilter
        '
        Me.TablePanel1.SetColumn(Me.gboxFilter, 0)
        Me.gboxFilter.Controls.Add(Me.LabelControl1)
        Me.gboxFilter.Controls.Add(Me.txtCriticalEquipmentNumber)
        Me.gboxFilter.Controls.Add(Me.LabelControl2)
        Me.gboxFilter.Controls.Add(Me.txtComponentNumber)
        Me.gboxFilter.Controls.Add(Me.chkSaveAsDefault)
        Me.gboxFilter.Controls.Add(Me.cbtSearchAllCriteria)
        Me.gboxFilter.Controls.Add(Me.chkPlannedJobs)
        Me.gboxFilter.Controls.Add(Me.chkTodayJobs)
        Me.gboxFilter.Controls.Add(Me.PanelControl4)
        Me.gboxFilter.Controls.Add(Me.chkOverdueJobs)
        Me.gboxFilter.Controls.Add(Me.PanelControl3)
        Me.gboxFilter.Controls.Add(Me.PanelControl2)
        Me.gboxFilter.Controls.Add(Me.PanelControl1)
        Me.gboxFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxFilter.Location = New System.Drawing.Point(4, 224)
        Me.gboxFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxFilter.Name = "gboxFilter"
        Me.TablePanel1.SetRow(Me.gboxFilter, 1)
        Me.gboxFilter.Size = New System.Drawing.Size(295, 542)
        Me.gboxFilter.TabIndex = 0
        Me.gboxFilter.Text = "Filter reminder"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl1.Location = New System.Drawing.Point(0, 401)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(158, 16)
        Me.LabelControl1.TabIndex = 11
        Me.LabelControl1.Text = "Critical equipment number:"
        '
        'txtCriticalEquipmentNumber
        '
        Me.txtCriticalEquipmentNumber.EditValue = ""
        Me.txtCriticalEquipmentNumber.Location = New System.Drawing.Point(164, 398)
        Me.txtCriticalEquipmentNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtCriticalEquipmentNumber.Name = "txtCriticalEquipmentNumber"
        Me.txtCriticalEquipmentNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCriticalEquipmentNumber.Properties.Appearance.Options.UseFont = True
        Me.txtCriticalEquipmentNumber.Properties.MaxLength = 20
        Me.txtCriticalEquipmentNumber.Size = New System.Drawing.Size(118, 24)
        Me.txtCriticalEquipmentNumber.TabIndex = 8
        Me.txtCriticalEquipmentNumber.ToolTip = "Component number and subcomponents for selection"
        Me.txtCriticalEquipmentNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl2.Location = New System.Drawing.Point(0, 191)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl2.TabIndex = 4
        Me.LabelControl2.Text = "Component:"
        '
        'txtComponentNumber
        '
        Me.txtComponentNumber.EditValue = ""
        Me.txtComponentNumber.Location = New System.Drawing.Point(85, 190)
        Me.txtComponentNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtComponentNumber.Name = "txtComponentNumber"
        Me.txtComponentNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtComponentNumber.Properties.Appearance.Options.UseFont = True
        Me.txtComponentNumber.Properties.MaxLength = 50
        Me.txtComponentNumber.Size = New System.Drawing.Size(197, 24)
        Me.txtComponentNumber.TabIndex = 5
        Me.txtComponentNumber.ToolTip = "Component number and subcomponents for selection"
        Me.txtComponentNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'chkSaveAsDefault
        '
        Me.chkSaveAsDefault.Location = New System.Drawing.Point(5, 509)
        Me.chkSaveAsDefault.Name = "chkSaveAsDefault"
        Me.chkSaveAsDefault.Properties.Caption = "Save as default"
        Me.chkSaveAsDefault.Size = New System.Drawing.Size(124, 24)
        Me.chkSaveAsDefault.TabIndex = 10
        '
        'cbtSearchAllCriteria
        '
        Me.cbtSearchAllCriteria.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtSearchAllCriteria.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchAllCriteria.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtSearchAllCriteria.Location = New System.Drawing.Point(136, 507)
        Me.cbtSearchAllCriteria.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchAllCriteria.Name = "cbtSearchAllCriteria"
        Me.cbtSearchAllCriteria.Size = New System.Drawing.Size(146, 28)
        Me.cbtSearchAllCriteria.TabIndex = 11
        Me.cbtSearchAllCriteria.Text = "Search all criteria"
        Me.cbtSearchAllCriteria.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'chkPlannedJobs
        '
        Me.chkPlannedJobs.Location = New System.Drawing.Point(13, 55)
        Me.chkPlannedJobs.Name = "chkPlannedJobs"
        Me.chkPlannedJobs.Properties.Caption = "Planned ahead"
        Me.chkPlannedJobs.Size = New System.Drawing.Size(114, 24)
        Me.chkPlannedJobs.TabIndex = 2
        '
        'chkTodayJobs
        '
        Me.chkTodayJobs.Location = New System.Drawing.Point(146, 31)
        Me.chkTodayJobs.Name = "chkTodayJobs"
        Me.chkTodayJobs.Properties.Caption = "In window/today"
        Me.chkTodayJobs.Size = New System.Drawing.Size(131, 24)
        Me.chkTodayJobs.TabIndex = 1
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.cmbchkDevices)
        Me.PanelControl4.Controls.Add(Me.rbtgroupDevices)
        Me.PanelControl4.Location = New System.Drawing.Point(4, 430)
        Me.PanelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(279, 66)
        Me.PanelControl4.TabIndex = 9
        '
        'cmbchkDevices
        '
        Me.cmbchkDevices.Location = New System.Drawing.Point(10, 36)
        Me.cmbchkDevices.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbchkDevices.Name = "cmbchkDevices"
        Me.cmbchkDevices.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbchkDevices.Size = New System.Drawing.Size(262, 22)
        Me.cmbchkDevices.TabIndex = 1
        '
        'rbtgroupDevices
        '
        Me.rbtgroupDevices.Location = New System.Drawing.Point(9, 6)
        Me.rbtgroupDevices.Name = "rbtgroupDevices"
        Me.rbtgroupDevices.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All devices/labels"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Selected only")})
        Me.rbtgroupDevices.Properties.Padding = New System.Windows.Forms.Padding(0)
        Me.rbtgroupDevices.Size = New System.Drawing.Size(263, 23)
        Me.rbtgroupDevices.TabIndex = 0
        '
        'chkOverdueJobs
        '
        Me.chkOverdueJobs.Location = New System.Drawing.Point(13, 31)
        Me.chkOverdueJobs.Name = "chkOverdueJobs"
        Me.chkOverdueJobs.Properties.Caption = "Overdue"
        Me.chkOverdueJobs.Size = New System.Drawing.Size(96, 24)
        Me.chkOverdueJobs.TabIndex = 0
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.rbtgroupFilter)
        Me.PanelControl3.Controls.Add(Me.spinValueAhead)
        Me.PanelControl3.Controls.Add(Me.dtpDateAhead)
        Me.PanelControl3.Location = New System.Drawing.Point(4, 79)
        Me.PanelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(279, 105)
        Me.PanelControl3.TabIndex = 3
        '
        'rbtgroupFilter
        '
        Me.rbtgroupFilter.Location = New System.Drawing.Point(4, 5)
        Me.rbtgroupFilter.Name = "rbtgroupFilter"
        Me.rbtgroupFilter.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Days"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Weeks"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Months"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Years"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "To date")})
        Me.rbtgroupFilter.Properties.Padding = New System.Windows.Forms.Padding(0)
        Me.rbtgroupFilter.Size = New System.Drawing.Size(161, 95)
        Me.rbtgroupFilter.TabIndex = 0
        '
        'spinValueAhead
        '
        Me.spinValueAhead.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinValueAhead.Location = New System.Drawing.Point(171, 5)
        Me.spinValueAhead.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinValueAhead.Name = "spinValueAhead"
        Me.spinValueAhead.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinValueAhead.Properties.IsFloatValue = False
        Me.spinValueAhead.Properties.MaskSettings.Set("mask", "N00")
        Me.spinValueAhead.Properties.MaxLength = 3
        Me.spinValueAhead.Properties.MaxValue = New Decimal(New Integer() {365, 0, 0, 0})
        Me.spinValueAhead.Size = New System.Drawing.Size(102, 24)
        Me.spinValueAhead.TabIndex = 1
        '
        'dtpDateAhead
        '
        Me.dtpDateAhead.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpDateAhead.Location = New System.Drawing.Point(170, 78)
        Me.dtpDateAhead.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDateAhead.Name = "dtpDateAhead"
        Me.dtpDateAhead.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDateAhead.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDateAhead.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDateAhead.Size = New System.Drawing.Size(102, 22)
        Me.dtpDateAhead.TabIndex = 2
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.rbtgroupJobs)
        Me.PanelControl2.Controls.Add(Me.cmbchkJobTypes)
        Me.PanelControl2.Controls.Add(Me.chkCriticalEquipment)
        Me.PanelControl2.Location = New System.Drawing.Point(4, 295)
        Me.PanelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(279, 96)
        Me.PanelControl2.TabIndex = 7
        '
        'rbtgroupJobs
        '
        Me.rbtgroupJobs.Location = New System.Drawing.Point(10, 7)
        Me.rbtgroupJobs.Name = "rbtgroupJobs"
        Me.rbtgroupJobs.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All job types"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Selected only")})
        Me.rbtgroupJobs.Properties.Padding = New System.Windows.Forms.Padding(0)
        Me.rbtgroupJobs.Size = New System.Drawing.Size(262, 23)
        Me.rbtgroupJobs.TabIndex = 0
        '
        'cmbchkJobTypes
        '
        Me.cmbchkJobTypes.Location = New System.Drawing.Point(9, 36)
        Me.cmbchkJobTypes.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbchkJobTypes.Name = "cmbchkJobTypes"
        Me.cmbchkJobTypes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbchkJobTypes.Size = New System.Drawing.Size(262, 22)
        Me.cmbchkJobTypes.TabIndex = 1
        '
        'chkCriticalEquipment
        '
        Me.chkCriticalEquipment.Location = New System.Drawing.Point(8, 65)
        Me.chkCriticalEquipment.Name = "chkCriticalEquipment"
        Me.chkCriticalEquipment.Properties.Caption = "Critical equipment jobs only for selection"
        Me.chkCriticalEquipment.Size = New System.Drawing.Size(266, 24)
        Me.chkCriticalEquipment.TabIndex = 2
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.rbtgroupUsers)
        Me.PanelControl1.Controls.Add(Me.cmbchkUsers)
        Me.PanelControl1.Location = New System.Drawing.Point(4, 222)
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(279, 66)
        Me.PanelControl1.TabIndex = 6
        '
        'rbtgroupUsers
        '
        Me.rbtgroupUsers.Location = New System.Drawing.Point(10, 6)
        Me.rbtgroupUsers.Name = "rbtgroupUsers"
        Me.rbtgroupUsers.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All users"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Selected only")})
        Me.rbtgroupUsers.Properties.Padding = New System.Windows.Forms.Padding(0)
        Me.rbtgroupUsers.Size = New System.Drawing.Size(262, 23)
        Me.rbtgroupUsers.TabIndex = 0
        '
        'cmbchkUsers
        '
        Me.cmbchkUsers.Location = New System.Drawing.Point(10, 34)
        Me.cmbchkUsers.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbchkUsers.Name = "cmbchkUsers"
        Me.cmbchkUsers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbchkUsers.Size = New System.Drawing.Size(262, 22)
        Me.cmbchkUsers.TabIndex = 0
        '
        'splitTables
        '
        Me.tabpanBase.SetColumn(Me.splitTables, 1)
        Me.splitTables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitTables.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.splitTables.Horizontal = False
        Me.splitTables.Location = New System.Drawing.Point(307, 4)
        Me.splitTables.Margin = New System.Windows.Forms.Padding(4)
        Me.splitTables.Name = "splitTables"
        '
        'splitTables.Panel1
        '
        Me.splitTables.Panel1.Controls.Add(Me.gboxJobsTasksDocuments)
        Me.splitTables.Panel1.MinSize = 160
        Me.splitTables.Panel1.Text = "Panel1"
        '
        'splitTables.Panel2
        '
        Me.splitTables.Panel2.Controls.Add(Me.gboxJobReports)
        Me.splitTables.Panel2.MinSize = 160
        Me.splitTables.Panel2.Text = "Panel2"
        Me.tabpanBase.SetRow(Me.splitTables, 0)
        Me.splitTables.Size = New System.Drawing.Size(804, 762)
        Me.splitTables.SplitterPosition = 468
        Me.splitTables.TabIndex = 0
        Me.splitTables.Text = "SplitContainerControl1"
        '
        'gboxJobsTasksDocuments
        '
        Me.gboxJobsTasksDocuments.CaptionImageOptions.Image = My.Resources.Resources.CalendarMonth_16
        Me.gboxJobsTasksDocuments.Controls.Add(Me.tabJobsTasksDocuments)
        Me.gboxJobsTasksDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxJobsTasksDocuments.Location = New System.Drawing.Point(0, 0)
        Me.gboxJobsTasksDocuments.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxJobsTasksDocuments.Name = "gboxJobsTasksDocuments"
        Me.gboxJobsTasksDocuments.Size = New System.Drawing.Size(804, 468)
        Me.gboxJobsTasksDocuments.TabIndex = 3
        Me.gboxJobsTasksDocuments.Text = "Jobs, Tasks, Documents"
        '
        'tabJobsTasksDocuments
        '
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.tabJobsTasksDocuments.CustomHeaderButtons.AddRange(New DevExpress.XtraTab.Buttons.CustomHeaderButton() {New DevExpress.XtraTab.Buttons.CustomHeaderButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, ButtonImageOptions1, SerializableAppearanceObject1, "Display context help", Nothing, Nothing)})
        Me.tabJobsTasksDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabJobsTasksDocuments.Images = Me.imlTAB
        Me.tabJobsTasksDocuments.Location = New System.Drawing.Point(2, 28)
        Me.tabJobsTasksDocuments.Margin = New System.Windows.Forms.Padding(4)
        Me.tabJobsTasksDocuments.Name = "tabJobsTasksDocuments"
        Me.tabJobsTasksDocuments.SelectedTabPage = Me.tabpageJobs
        Me.tabJobsTasksDocuments.Size = New System.Drawing.Size(800, 438)
        Me.tabJobsTasksDocuments.TabIndex = 3
        Me.tabJobsTasksDocuments.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpageJobs, Me.tabpageTasks, Me.tabpageDocuments})
        '
        'imlTAB
        '
        Me.imlTAB.ImageStream = CType(resources.GetObject("imlTAB.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlTAB.InsertImage(My.Resources.Resources.Jobs_16, "Jobs_16", GetType(My.Resources.Resources), 0)
        Me.imlTAB.Images.SetKeyName(0, "Jobs_16")
        Me.imlTAB.InsertImage(My.Resources.Resources.Tasks_16, "Tasks_16", GetType(My.Resources.Resources), 1)
        Me.imlTAB.Images.SetKeyName(1, "Tasks_16")
        Me.imlTAB.InsertImage(My.Resources.Resources.Doc_16_New, "Doc_16_New", GetType(My.Resources.Resources), 2)
        Me.imlTAB.Images.SetKeyName(2, "Doc_16_New")
        Me.imlTAB.InsertImage(My.Resources.Resources.JobsDots3_16, "JobsDots3_16", GetType(My.Resources.Resources), 3)
        Me.imlTAB.Images.SetKeyName(3, "JobsDots3_16")
        Me.imlTAB.InsertImage(My.Resources.Resources.TasksDots3_16, "TasksDots3_16", GetType(My.Resources.Resources), 4)
        Me.imlTAB.Images.SetKeyName(4, "TasksDots3_16")
        Me.imlTAB.InsertImage(My.Resources.Resources.DocDots3_16, "DocDots3_16", GetType(My.Resources.Resources), 5)
        Me.imlTAB.Images.SetKeyName(5, "DocDots3_16")
        '
        'tabpageJobs
        '
        Me.tabpageJobs.Controls.Add(Me.gridJobs)
        Me.tabpageJobs.ImageOptions.ImageIndex = 0
        Me.tabpageJobs.Margin = New System.Windows.Forms.Padding(4)
        Me.tabpageJobs.Name = "tabpageJobs"
        Me.tabpageJobs.Size = New System.Drawing.Size(798, 408)
        Me.tabpageJobs.Text = "Jobs"
        '
        'gridJobs
        '
        Me.gridJobs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gridJobs.ContextMenuStrip = Me.popmnuJobs
        Me.gridJobs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridJobs.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridJobs.Location = New System.Drawing.Point(0, 0)
        Me.gridJobs.MainView = Me.gviewMainViewJobs
        Me.gridJobs.Margin = New System.Windows.Forms.Padding(4)
        Me.gridJobs.Name = "gridJobs"
        Me.gridJobs.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit1, Me.RepositoryItemProgressBarPercentGone})
        Me.gridJobs.Size = New System.Drawing.Size(798, 408)
        Me.gridJobs.TabIndex = 1
        Me.gridJobs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewJobs})
        '
        'popmnuJobs
        '
        Me.popmnuJobs.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuJobs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewJob, Me.ToolStripSeparator2, Me.EditJob})
        Me.popmnuJobs.Name = "popmnuJobs"
        Me.popmnuJobs.Size = New System.Drawing.Size(141, 62)
        '
        'ViewJob
        '
        Me.ViewJob.Image = My.Resources.Resources.Info_16
        Me.ViewJob.Name = "ViewJob"
        Me.ViewJob.Size = New System.Drawing.Size(140, 26)
        Me.ViewJob.Text = "View job"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(137, 6)
        '
        'EditJob
        '
        Me.EditJob.Image = My.Resources.Resources.Wheel_24
        Me.EditJob.Name = "EditJob"
        Me.EditJob.Size = New System.Drawing.Size(140, 26)
        Me.EditJob.Text = "Edit job"
        '
        'gviewMainViewJobs
        '
        Me.gviewMainViewJobs.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainViewJobs.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainViewJobs.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainViewJobs.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainViewJobs.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.myIsCritical, Me.myIsConfirmRequired, Me.myIsAdvancedReport, Me.myIsRescheduled, Me.mycolPercentGone, Me.myIsJobLayout, Me.colNumberJob, Me.colCriticalEquipmentNumber, Me.mycolDue, Me.mycolLastReport, Me.colPercentGone, Me.colTitleJob, Me.colNumberComponent, Me.colIncharged, Me.colConfirmPosition, Me.colLayoutNumber, Me.colSurveyNumber, Me.colIsCriticalEquipment, Me.colCount, Me.colIsDeleted, Me.colIsReported, Me.GridColumn5, Me.colJobType, Me.colComponentItemStamp, Me.GridColumn6, Me.colLayoutItemStamp, Me.colLayoutTitle, Me.colDepartment, Me.colDescription, Me.colPeriodType, Me.colPeriod, Me.colDueDate, Me.colDueRunHours, Me.colAdvanceDiffer, Me.colLastReportDate, Me.colLastReportRunHours, Me.colLastReportWeekNumber, Me.colRunHoursAlert, Me.colActualRunHours, Me.colAdvancedReportItemStamp, Me.colAdvancedReportTitle, Me.colAdvancedReportFile, Me.GridColumn7})
        Me.gviewMainViewJobs.DetailHeight = 431
        Me.gviewMainViewJobs.GridControl = Me.gridJobs
        Me.gviewMainViewJobs.Images = Me.imlIML
        Me.gviewMainViewJobs.Name = "gviewMainViewJobs"
        Me.gviewMainViewJobs.OptionsBehavior.Editable = False
        Me.gviewMainViewJobs.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewJobs.OptionsFind.AlwaysVisible = True
        Me.gviewMainViewJobs.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainViewJobs.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainViewJobs.OptionsPrint.PrintDetails = True
        Me.gviewMainViewJobs.OptionsPrint.PrintPreview = True
        Me.gviewMainViewJobs.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewJobs.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewJobs.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.gviewMainViewJobs.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewJobs.OptionsView.ShowIndicator = False
        '
        'GridColumn1
        '
        Me.GridColumn1.FieldName = "ItemStamp"
        Me.GridColumn1.MinWidth = 24
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Width = 87
        '
        'myIsCritical
        '
        Me.myIsCritical.AppearanceCell.Options.UseTextOptions = True
        Me.myIsCritical.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.myIsCritical.Caption = " "
        Me.myIsCritical.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.myIsCritical.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.myIsCritical.FieldName = "myIsCritical"
        Me.myIsCritical.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.myIsCritical.ImageOptions.ImageIndex = 10
        Me.myIsCritical.MaxWidth = 35
        Me.myIsCritical.MinWidth = 35
        Me.myIsCritical.Name = "myIsCritical"
        Me.myIsCritical.OptionsColumn.AllowEdit = False
        Me.myIsCritical.OptionsColumn.AllowFocus = False
        Me.myIsCritical.OptionsColumn.AllowMove = False
        Me.myIsCritical.OptionsColumn.AllowSize = False
        Me.myIsCritical.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.myIsCritical.OptionsColumn.FixedWidth = True
        Me.myIsCritical.OptionsColumn.ReadOnly = True
        Me.myIsCritical.OptionsFilter.AllowAutoFilter = False
        Me.myIsCritical.OptionsFilter.AllowFilter = False
        Me.myIsCritical.ToolTip = "Is critical equipment job"
        Me.myIsCritical.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.myIsCritical.Visible = True
        Me.myIsCritical.VisibleIndex = 0
        Me.myIsCritical.Width = 35
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        '
        'myIsConfirmRequired
        '
        Me.myIsConfirmRequired.AppearanceCell.Options.UseTextOptions = True
        Me.myIsConfirmRequired.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.myIsConfirmRequired.AppearanceHeader.Options.UseTextOptions = True
        Me.myIsConfirmRequired.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.myIsConfirmRequired.Caption = " "
        Me.myIsConfirmRequired.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.myIsConfirmRequired.FieldName = "myIsConfirmRequired"
        Me.myIsConfirmRequired.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.myIsConfirmRequired.ImageOptions.ImageIndex = 6
        Me.myIsConfirmRequired.MaxWidth = 35
        Me.myIsConfirmRequired.MinWidth = 35
        Me.myIsConfirmRequired.Name = "myIsConfirmRequired"
        Me.myIsConfirmRequired.OptionsColumn.AllowEdit = False
        Me.myIsConfirmRequired.OptionsColumn.AllowFocus = False
        Me.myIsConfirmRequired.OptionsColumn.AllowMove = False
        Me.myIsConfirmRequired.OptionsColumn.AllowSize = False
        Me.myIsConfirmRequired.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.myIsConfirmRequired.OptionsColumn.FixedWidth = True
        Me.myIsConfirmRequired.OptionsColumn.ReadOnly = True
        Me.myIsConfirmRequired.OptionsFilter.AllowAutoFilter = False
        Me.myIsConfirmRequired.OptionsFilter.AllowFilter = False
        Me.myIsConfirmRequired.ToolTip = "Report confirm is required"
        Me.myIsConfirmRequired.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.myIsConfirmRequired.Visible = True
        Me.myIsConfirmRequired.VisibleIndex = 1
        Me.myIsConfirmRequired.Width = 35
        '
        'myIsAdvancedReport
        '
        Me.myIsAdvancedReport.AppearanceCell.Options.UseTextOptions = True
        Me.myIsAdvancedReport.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.myIsAdvancedReport.Caption = " "
        Me.myIsAdvancedReport.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.myIsAdvancedReport.FieldName = "myIsAdvancedReport"
        Me.myIsAdvancedReport.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.myIsAdvancedReport.ImageOptions.ImageIndex = 7
        Me.myIsAdvancedReport.MaxWidth = 35
        Me.myIsAdvancedReport.MinWidth = 35
        Me.myIsAdvancedReport.Name = "myIsAdvancedReport"
        Me.myIsAdvancedReport.OptionsColumn.AllowEdit = False
        Me.myIsAdvancedReport.OptionsColumn.AllowFocus = False
        Me.myIsAdvancedReport.OptionsColumn.AllowMove = False
        Me.myIsAdvancedReport.OptionsColumn.AllowSize = False
        Me.myIsAdvancedReport.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.myIsAdvancedReport.OptionsColumn.FixedWidth = True
        Me.myIsAdvancedReport.OptionsColumn.ReadOnly = True
        Me.myIsAdvancedReport.OptionsFilter.AllowAutoFilter = False
        Me.myIsAdvancedReport.OptionsFilter.AllowFilter = False
        Me.myIsAdvancedReport.ToolTip = "Advanced report required"
        Me.myIsAdvancedReport.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.myIsAdvancedReport.Visible = True
        Me.myIsAdvancedReport.VisibleIndex = 2
        Me.myIsAdvancedReport.Width = 35
        '
        'myIsRescheduled
        '
        Me.myIsRescheduled.Caption = " "
        Me.myIsRescheduled.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.myIsRescheduled.FieldName = "myIsRescheduled"
        Me.myIsRescheduled.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.myIsRescheduled.ImageOptions.ImageIndex = 11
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
        'myIsJobLayout
        '
        Me.myIsJobLayout.AppearanceCell.Options.UseTextOptions = True
        Me.myIsJobLayout.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.myIsJobLayout.Caption = "Layout"
        Me.myIsJobLayout.FieldName = "myIsJobLayout"
        Me.myIsJobLayout.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.myIsJobLayout.ImageOptions.ImageIndex = 9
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
        Me.myIsJobLayout.VisibleIndex = 6
        Me.myIsJobLayout.Width = 70
        '
        'colNumberJob
        '
        Me.colNumberJob.AppearanceCell.Options.UseTextOptions = True
        Me.colNumberJob.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNumberJob.AppearanceHeader.Options.UseTextOptions = True
        Me.colNumberJob.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNumberJob.Caption = "Number"
        Me.colNumberJob.FieldName = "JobNumber"
        Me.colNumberJob.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colNumberJob.MaxWidth = 87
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
        Me.colNumberJob.VisibleIndex = 7
        Me.colNumberJob.Width = 87
        '
        'colCriticalEquipmentNumber
        '
        Me.colCriticalEquipmentNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colCriticalEquipmentNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCriticalEquipmentNumber.Caption = "Critial equipm."
        Me.colCriticalEquipmentNumber.FieldName = "CriticalEquipmentNumber"
        Me.colCriticalEquipmentNumber.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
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
        Me.colCriticalEquipmentNumber.OptionsColumn.TabStop = False
        Me.colCriticalEquipmentNumber.Visible = True
        Me.colCriticalEquipmentNumber.VisibleIndex = 4
        Me.colCriticalEquipmentNumber.Width = 94
        '
        'mycolDue
        '
        Me.mycolDue.AppearanceCell.Options.UseTextOptions = True
        Me.mycolDue.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolDue.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolDue.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolDue.Caption = "Due date/hours"
        Me.mycolDue.FieldName = "mycolDue"
        Me.mycolDue.MaxWidth = 105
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
        Me.mycolDue.VisibleIndex = 8
        Me.mycolDue.Width = 105
        '
        'mycolLastReport
        '
        Me.mycolLastReport.AppearanceCell.Options.UseTextOptions = True
        Me.mycolLastReport.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolLastReport.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolLastReport.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolLastReport.Caption = "Last report"
        Me.mycolLastReport.FieldName = "mycolLastReport"
        Me.mycolLastReport.MaxWidth = 105
        Me.mycolLastReport.MinWidth = 105
        Me.mycolLastReport.Name = "mycolLastReport"
        Me.mycolLastReport.OptionsColumn.AllowEdit = False
        Me.mycolLastReport.OptionsColumn.AllowSize = False
        Me.mycolLastReport.OptionsColumn.FixedWidth = True
        Me.mycolLastReport.OptionsColumn.ReadOnly = True
        Me.mycolLastReport.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolLastReport.Visible = True
        Me.mycolLastReport.VisibleIndex = 9
        Me.mycolLastReport.Width = 105
        '
        'colPercentGone
        '
        Me.colPercentGone.FieldName = "PercentGone"
        Me.colPercentGone.MinWidth = 24
        Me.colPercentGone.Name = "colPercentGone"
        Me.colPercentGone.OptionsColumn.AllowEdit = False
        Me.colPercentGone.OptionsColumn.AllowFocus = False
        Me.colPercentGone.OptionsColumn.AllowSize = False
        Me.colPercentGone.OptionsColumn.FixedWidth = True
        Me.colPercentGone.OptionsColumn.ReadOnly = True
        Me.colPercentGone.Width = 87
        '
        'colTitleJob
        '
        Me.colTitleJob.Caption = "Title"
        Me.colTitleJob.FieldName = "JobTitle"
        Me.colTitleJob.MinWidth = 466
        Me.colTitleJob.Name = "colTitleJob"
        Me.colTitleJob.OptionsColumn.AllowEdit = False
        Me.colTitleJob.OptionsColumn.AllowFocus = False
        Me.colTitleJob.OptionsColumn.AllowMove = False
        Me.colTitleJob.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.colTitleJob.OptionsColumn.ReadOnly = True
        Me.colTitleJob.Visible = True
        Me.colTitleJob.VisibleIndex = 10
        Me.colTitleJob.Width = 466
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
        Me.colNumberComponent.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.colNumberComponent.OptionsColumn.FixedWidth = True
        Me.colNumberComponent.OptionsColumn.ReadOnly = True
        Me.colNumberComponent.Visible = True
        Me.colNumberComponent.VisibleIndex = 11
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
        Me.colIncharged.Visible = True
        Me.colIncharged.VisibleIndex = 12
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
        Me.colConfirmPosition.Visible = True
        Me.colConfirmPosition.VisibleIndex = 13
        Me.colConfirmPosition.Width = 140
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
        'GridColumn5
        '
        Me.GridColumn5.FieldName = "IsConfirmRequired"
        Me.GridColumn5.MinWidth = 24
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Width = 87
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
        'GridColumn6
        '
        Me.GridColumn6.FieldName = "ComponentTitle"
        Me.GridColumn6.MinWidth = 24
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Width = 87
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
        'GridColumn7
        '
        Me.GridColumn7.FieldName = "ConnectionString"
        Me.GridColumn7.MinWidth = 24
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Width = 87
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
        Me.imlIML.InsertImage(My.Resources.Resources.Empty_16, "Empty_16", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "Empty_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogReports_16, "LogReports_16", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "LogReports_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Ok_24, "Ok_24", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "Ok_24")
        Me.imlIML.InsertImage(My.Resources.Resources.UserGreen_16, "UserGreen_16", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "UserGreen_16")
        Me.imlIML.InsertImage(My.Resources.Resources.DocAdvanced_16, "DocAdvanced_16", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "DocAdvanced_16")
        Me.imlIML.InsertImage(My.Resources.Resources.WaitAnim_16_new, "WaitAnim_16_new", GetType(My.Resources.Resources), 8)
        Me.imlIML.Images.SetKeyName(8, "WaitAnim_16_new")
        Me.imlIML.InsertImage(My.Resources.Resources.JobLayouts_16, "JobLayouts_16", GetType(My.Resources.Resources), 9)
        Me.imlIML.Images.SetKeyName(9, "JobLayouts_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Exclamation_16, "Exclamation_16", GetType(My.Resources.Resources), 10)
        Me.imlIML.Images.SetKeyName(10, "Exclamation_16")
        Me.imlIML.InsertImage(My.Resources.Resources.DifferAdvance_32, "DifferAdvance_32", GetType(My.Resources.Resources), 11)
        Me.imlIML.Images.SetKeyName(11, "DifferAdvance_32")
        Me.imlIML.InsertImage(My.Resources.Resources.AdvanceDifferADV_32, "AdvanceDifferADV_32", GetType(My.Resources.Resources), 12)
        Me.imlIML.Images.SetKeyName(12, "AdvanceDifferADV_32")
        Me.imlIML.InsertImage(My.Resources.Resources.AdvanceDifferDIF_32, "AdvanceDifferDIF_32", GetType(My.Resources.Resources), 13)
        Me.imlIML.Images.SetKeyName(13, "AdvanceDifferDIF_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Urgent_16, "Urgent_16", GetType(My.Resources.Resources), 14)
        Me.imlIML.Images.SetKeyName(14, "Urgent_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Private_16, "Private_16", GetType(My.Resources.Resources), 15)
        Me.imlIML.Images.SetKeyName(15, "Private_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Doc_16_New, "Doc_16_New", GetType(My.Resources.Resources), 16)
        Me.imlIML.Images.SetKeyName(16, "Doc_16_New")
        '
        'tabpageTasks
        '
        Me.tabpageTasks.Controls.Add(Me.gridTasks)
        Me.tabpageTasks.ImageOptions.ImageIndex = 1
        Me.tabpageTasks.Margin = New System.Windows.Forms.Padding(4)
        Me.tabpageTasks.Name = "tabpageTasks"
        Me.tabpageTasks.Size = New System.Drawing.Size(798, 408)
        Me.tabpageTasks.Text = "Tasks"
        '
        'gridTasks
        '
        Me.gridTasks.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gridTasks.ContextMenuStrip = Me.popmnuTasks
        Me.gridTasks.DataSource = Me.ClsTAHeaderBindingSource
        Me.gridTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridTasks.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridTasks.Location = New System.Drawing.Point(0, 0)
        Me.gridTasks.MainView = Me.gviewMainViewTasks
        Me.gridTasks.Margin = New System.Windows.Forms.Padding(4)
        Me.gridTasks.Name = "gridTasks"
        Me.gridTasks.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEditTasks, Me.RepositoryItemProgressBarTasks})
        Me.gridTasks.Size = New System.Drawing.Size(798, 408)
        Me.gridTasks.TabIndex = 2
        Me.gridTasks.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewTasks})
        '
        'popmnuTasks
        '
        Me.popmnuTasks.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuTasks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewTask, Me.ToolStripSeparator3, Me.EditTask})
        Me.popmnuTasks.Name = "popmnuPositions"
        Me.popmnuTasks.Size = New System.Drawing.Size(145, 62)
        '
        'ViewTask
        '
        Me.ViewTask.Image = My.Resources.Resources.Info_32
        Me.ViewTask.Name = "ViewTask"
        Me.ViewTask.Size = New System.Drawing.Size(144, 26)
        Me.ViewTask.Text = "View task"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(141, 6)
        '
        'EditTask
        '
        Me.EditTask.Image = My.Resources.Resources.Wheel_24
        Me.EditTask.Name = "EditTask"
        Me.EditTask.Size = New System.Drawing.Size(144, 26)
        Me.EditTask.Text = "Edit task"
        '
        'ClsTAHeaderBindingSource
        '
        Me.ClsTAHeaderBindingSource.DataSource = GetType(IXNOVO.clsTAHeader)
        '
        'gviewMainViewTasks
        '
        Me.gviewMainViewTasks.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainViewTasks.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainViewTasks.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainViewTasks.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainViewTasks.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTAItemStamp, Me.colTAClipping, Me.mycolTAUrgent, Me.mycolTAPrivate, Me.mycolTAPercentGone, Me.colTALayoutNo, Me.colTANumber, Me.colTADateDue, Me.colTATitle, Me.colTAStatus, Me.colTACount, Me.colTALocation, Me.colTASequenceActual, Me.colTASequencesTotal, Me.colTAIsNew, Me.colTAIsDeleted, Me.colTAIsUrgent, Me.colTAIsPrivate, Me.colTAIsCompleted, Me.colTALayoutName, Me.colTALayoutString, Me.colTADescription, Me.colTAComments, Me.colTAInvolved, Me.colTAOwnerPosition, Me.colTAOwnerPositionDisplayed, Me.colTAOwnerSignature, Me.colTAOpenerPosition, Me.colTAOpenerSignature, Me.colTADateCreated, Me.colTADateCompleted, Me.colTAEnclosersPath, Me.colTAConnectionString, Me.colTAVesselsConnectionString})
        Me.gviewMainViewTasks.DetailHeight = 431
        Me.gviewMainViewTasks.GridControl = Me.gridTasks
        Me.gviewMainViewTasks.Images = Me.imlIML
        Me.gviewMainViewTasks.Name = "gviewMainViewTasks"
        Me.gviewMainViewTasks.OptionsBehavior.Editable = False
        Me.gviewMainViewTasks.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewTasks.OptionsFind.AlwaysVisible = True
        Me.gviewMainViewTasks.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainViewTasks.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainViewTasks.OptionsPrint.PrintDetails = True
        Me.gviewMainViewTasks.OptionsPrint.PrintPreview = True
        Me.gviewMainViewTasks.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewTasks.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewTasks.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.gviewMainViewTasks.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewTasks.OptionsView.ShowIndicator = False
        '
        'colTAItemStamp
        '
        Me.colTAItemStamp.FieldName = "ItemStamp"
        Me.colTAItemStamp.MinWidth = 24
        Me.colTAItemStamp.Name = "colTAItemStamp"
        Me.colTAItemStamp.Width = 87
        '
        'colTAClipping
        '
        Me.colTAClipping.FieldName = "Clipping"
        Me.colTAClipping.MinWidth = 24
        Me.colTAClipping.Name = "colTAClipping"
        Me.colTAClipping.Width = 87
        '
        'mycolTAUrgent
        '
        Me.mycolTAUrgent.Caption = " "
        Me.mycolTAUrgent.ColumnEdit = Me.RepositoryItemPictureEditTasks
        Me.mycolTAUrgent.FieldName = "mycolTAUrgent"
        Me.mycolTAUrgent.ImageOptions.ImageIndex = 14
        Me.mycolTAUrgent.MaxWidth = 35
        Me.mycolTAUrgent.MinWidth = 35
        Me.mycolTAUrgent.Name = "mycolTAUrgent"
        Me.mycolTAUrgent.OptionsColumn.AllowEdit = False
        Me.mycolTAUrgent.OptionsColumn.AllowFocus = False
        Me.mycolTAUrgent.OptionsColumn.AllowMove = False
        Me.mycolTAUrgent.OptionsColumn.AllowSize = False
        Me.mycolTAUrgent.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolTAUrgent.OptionsColumn.FixedWidth = True
        Me.mycolTAUrgent.OptionsColumn.ReadOnly = True
        Me.mycolTAUrgent.OptionsFilter.AllowAutoFilter = False
        Me.mycolTAUrgent.OptionsFilter.AllowFilter = False
        Me.mycolTAUrgent.ToolTip = "Is Task urgent"
        Me.mycolTAUrgent.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolTAUrgent.Visible = True
        Me.mycolTAUrgent.VisibleIndex = 0
        Me.mycolTAUrgent.Width = 35
        '
        'RepositoryItemPictureEditTasks
        '
        Me.RepositoryItemPictureEditTasks.Name = "RepositoryItemPictureEditTasks"
        '
        'mycolTAPrivate
        '
        Me.mycolTAPrivate.Caption = " "
        Me.mycolTAPrivate.ColumnEdit = Me.RepositoryItemPictureEditTasks
        Me.mycolTAPrivate.FieldName = "mycolTAPrivate"
        Me.mycolTAPrivate.ImageOptions.ImageIndex = 15
        Me.mycolTAPrivate.MaxWidth = 35
        Me.mycolTAPrivate.MinWidth = 35
        Me.mycolTAPrivate.Name = "mycolTAPrivate"
        Me.mycolTAPrivate.OptionsColumn.AllowEdit = False
        Me.mycolTAPrivate.OptionsColumn.AllowFocus = False
        Me.mycolTAPrivate.OptionsColumn.AllowMove = False
        Me.mycolTAPrivate.OptionsColumn.AllowSize = False
        Me.mycolTAPrivate.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.mycolTAPrivate.OptionsColumn.FixedWidth = True
        Me.mycolTAPrivate.OptionsColumn.ReadOnly = True
        Me.mycolTAPrivate.OptionsFilter.AllowFilter = False
        Me.mycolTAPrivate.ToolTip = "Is task private"
        Me.mycolTAPrivate.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolTAPrivate.Visible = True
        Me.mycolTAPrivate.VisibleIndex = 1
        Me.mycolTAPrivate.Width = 35
        '
        'mycolTAPercentGone
        '
        Me.mycolTAPercentGone.Caption = "Percent gone"
        Me.mycolTAPercentGone.ColumnEdit = Me.RepositoryItemProgressBarTasks
        Me.mycolTAPercentGone.FieldName = "mycolTAPercentGone"
        Me.mycolTAPercentGone.MaxWidth = 87
        Me.mycolTAPercentGone.MinWidth = 87
        Me.mycolTAPercentGone.Name = "mycolTAPercentGone"
        Me.mycolTAPercentGone.OptionsColumn.AllowEdit = False
        Me.mycolTAPercentGone.OptionsColumn.AllowFocus = False
        Me.mycolTAPercentGone.OptionsColumn.AllowMove = False
        Me.mycolTAPercentGone.OptionsColumn.AllowSize = False
        Me.mycolTAPercentGone.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolTAPercentGone.OptionsColumn.FixedWidth = True
        Me.mycolTAPercentGone.OptionsColumn.ReadOnly = True
        Me.mycolTAPercentGone.OptionsColumn.ShowInExpressionEditor = False
        Me.mycolTAPercentGone.OptionsColumn.TabStop = False
        Me.mycolTAPercentGone.OptionsFilter.AllowFilter = False
        Me.mycolTAPercentGone.ToolTip = "Percent of time gone from date created to due date"
        Me.mycolTAPercentGone.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.mycolTAPercentGone.Visible = True
        Me.mycolTAPercentGone.VisibleIndex = 2
        Me.mycolTAPercentGone.Width = 87
        '
        'RepositoryItemProgressBarTasks
        '
        Me.RepositoryItemProgressBarTasks.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemProgressBarTasks.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D
        Me.RepositoryItemProgressBarTasks.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RepositoryItemProgressBarTasks.Name = "RepositoryItemProgressBarTasks"
        Me.RepositoryItemProgressBarTasks.PercentView = False
        Me.RepositoryItemProgressBarTasks.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.RepositoryItemProgressBarTasks.ReadOnly = True
        Me.RepositoryItemProgressBarTasks.ShowTitle = True
        Me.RepositoryItemProgressBarTasks.Step = 1
        '
        'colTALayoutNo
        '
        Me.colTALayoutNo.AppearanceCell.Options.UseTextOptions = True
        Me.colTALayoutNo.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTALayoutNo.Caption = "Layout"
        Me.colTALayoutNo.FieldName = "LayoutNo"
        Me.colTALayoutNo.ImageOptions.ImageIndex = 9
        Me.colTALayoutNo.MaxWidth = 70
        Me.colTALayoutNo.MinWidth = 70
        Me.colTALayoutNo.Name = "colTALayoutNo"
        Me.colTALayoutNo.OptionsColumn.AllowEdit = False
        Me.colTALayoutNo.OptionsColumn.AllowFocus = False
        Me.colTALayoutNo.OptionsColumn.AllowMove = False
        Me.colTALayoutNo.OptionsColumn.AllowSize = False
        Me.colTALayoutNo.OptionsColumn.FixedWidth = True
        Me.colTALayoutNo.OptionsColumn.ReadOnly = True
        Me.colTALayoutNo.OptionsFilter.AllowAutoFilter = False
        Me.colTALayoutNo.OptionsFilter.AllowFilter = False
        Me.colTALayoutNo.Visible = True
        Me.colTALayoutNo.VisibleIndex = 3
        Me.colTALayoutNo.Width = 70
        '
        'colTANumber
        '
        Me.colTANumber.AppearanceCell.Options.UseTextOptions = True
        Me.colTANumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTANumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colTANumber.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTANumber.Caption = "Number"
        Me.colTANumber.FieldName = "TANumber"
        Me.colTANumber.MaxWidth = 129
        Me.colTANumber.MinWidth = 129
        Me.colTANumber.Name = "colTANumber"
        Me.colTANumber.OptionsColumn.AllowEdit = False
        Me.colTANumber.OptionsColumn.AllowFocus = False
        Me.colTANumber.OptionsColumn.AllowMove = False
        Me.colTANumber.OptionsColumn.AllowSize = False
        Me.colTANumber.OptionsColumn.FixedWidth = True
        Me.colTANumber.OptionsColumn.ReadOnly = True
        Me.colTANumber.Visible = True
        Me.colTANumber.VisibleIndex = 4
        Me.colTANumber.Width = 129
        '
        'colTADateDue
        '
        Me.colTADateDue.AppearanceCell.Options.UseTextOptions = True
        Me.colTADateDue.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTADateDue.AppearanceHeader.Options.UseTextOptions = True
        Me.colTADateDue.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTADateDue.Caption = "Due date"
        Me.colTADateDue.FieldName = "DateDue"
        Me.colTADateDue.MaxWidth = 81
        Me.colTADateDue.MinWidth = 81
        Me.colTADateDue.Name = "colTADateDue"
        Me.colTADateDue.OptionsColumn.AllowEdit = False
        Me.colTADateDue.OptionsColumn.AllowMove = False
        Me.colTADateDue.OptionsColumn.AllowSize = False
        Me.colTADateDue.OptionsColumn.FixedWidth = True
        Me.colTADateDue.OptionsColumn.ReadOnly = True
        Me.colTADateDue.Visible = True
        Me.colTADateDue.VisibleIndex = 5
        Me.colTADateDue.Width = 81
        '
        'colTATitle
        '
        Me.colTATitle.FieldName = "Title"
        Me.colTATitle.MinWidth = 24
        Me.colTATitle.Name = "colTATitle"
        Me.colTATitle.OptionsColumn.AllowEdit = False
        Me.colTATitle.OptionsColumn.AllowFocus = False
        Me.colTATitle.OptionsColumn.AllowMove = False
        Me.colTATitle.OptionsColumn.AllowShowHide = False
        Me.colTATitle.OptionsColumn.ReadOnly = True
        Me.colTATitle.Visible = True
        Me.colTATitle.VisibleIndex = 6
        Me.colTATitle.Width = 220
        '
        'colTAStatus
        '
        Me.colTAStatus.Caption = "Status"
        Me.colTAStatus.FieldName = "Status"
        Me.colTAStatus.MaxWidth = 129
        Me.colTAStatus.MinWidth = 129
        Me.colTAStatus.Name = "colTAStatus"
        Me.colTAStatus.OptionsColumn.AllowEdit = False
        Me.colTAStatus.OptionsColumn.AllowFocus = False
        Me.colTAStatus.OptionsColumn.AllowMove = False
        Me.colTAStatus.OptionsColumn.AllowSize = False
        Me.colTAStatus.OptionsColumn.FixedWidth = True
        Me.colTAStatus.OptionsColumn.ReadOnly = True
        Me.colTAStatus.Visible = True
        Me.colTAStatus.VisibleIndex = 7
        Me.colTAStatus.Width = 129
        '
        'colTACount
        '
        Me.colTACount.FieldName = "Count"
        Me.colTACount.MinWidth = 24
        Me.colTACount.Name = "colTACount"
        Me.colTACount.Width = 87
        '
        'colTALocation
        '
        Me.colTALocation.FieldName = "Location"
        Me.colTALocation.MinWidth = 24
        Me.colTALocation.Name = "colTALocation"
        Me.colTALocation.Width = 87
        '
        'colTASequenceActual
        '
        Me.colTASequenceActual.FieldName = "SequenceActual"
        Me.colTASequenceActual.MinWidth = 24
        Me.colTASequenceActual.Name = "colTASequenceActual"
        Me.colTASequenceActual.Width = 87
        '
        'colTASequencesTotal
        '
        Me.colTASequencesTotal.FieldName = "SequencesTotal"
        Me.colTASequencesTotal.MinWidth = 24
        Me.colTASequencesTotal.Name = "colTASequencesTotal"
        Me.colTASequencesTotal.Width = 87
        '
        'colTAIsNew
        '
        Me.colTAIsNew.FieldName = "IsNew"
        Me.colTAIsNew.MinWidth = 24
        Me.colTAIsNew.Name = "colTAIsNew"
        Me.colTAIsNew.Width = 87
        '
        'colTAIsDeleted
        '
        Me.colTAIsDeleted.FieldName = "IsDeleted"
        Me.colTAIsDeleted.MinWidth = 24
        Me.colTAIsDeleted.Name = "colTAIsDeleted"
        Me.colTAIsDeleted.Width = 87
        '
        'colTAIsUrgent
        '
        Me.colTAIsUrgent.FieldName = "IsUrgent"
        Me.colTAIsUrgent.MinWidth = 24
        Me.colTAIsUrgent.Name = "colTAIsUrgent"
        Me.colTAIsUrgent.Width = 87
        '
        'colTAIsPrivate
        '
        Me.colTAIsPrivate.FieldName = "IsPrivate"
        Me.colTAIsPrivate.MinWidth = 24
        Me.colTAIsPrivate.Name = "colTAIsPrivate"
        Me.colTAIsPrivate.Width = 87
        '
        'colTAIsCompleted
        '
        Me.colTAIsCompleted.FieldName = "IsCompleted"
        Me.colTAIsCompleted.MinWidth = 24
        Me.colTAIsCompleted.Name = "colTAIsCompleted"
        Me.colTAIsCompleted.Width = 87
        '
        'colTALayoutName
        '
        Me.colTALayoutName.FieldName = "LayoutName"
        Me.colTALayoutName.MinWidth = 24
        Me.colTALayoutName.Name = "colTALayoutName"
        Me.colTALayoutName.Width = 87
        '
        'colTALayoutString
        '
        Me.colTALayoutString.FieldName = "LayoutString"
        Me.colTALayoutString.MinWidth = 24
        Me.colTALayoutString.Name = "colTALayoutString"
        Me.colTALayoutString.Width = 87
        '
        'colTADescription
        '
        Me.colTADescription.FieldName = "Description"
        Me.colTADescription.MinWidth = 24
        Me.colTADescription.Name = "colTADescription"
        Me.colTADescription.Width = 87
        '
        'colTAComments
        '
        Me.colTAComments.FieldName = "Comments"
        Me.colTAComments.MinWidth = 24
        Me.colTAComments.Name = "colTAComments"
        Me.colTAComments.Width = 87
        '
        'colTAInvolved
        '
        Me.colTAInvolved.FieldName = "Involved"
        Me.colTAInvolved.MinWidth = 24
        Me.colTAInvolved.Name = "colTAInvolved"
        Me.colTAInvolved.Width = 87
        '
        'colTAOwnerPosition
        '
        Me.colTAOwnerPosition.FieldName = "OwnerPosition"
        Me.colTAOwnerPosition.MinWidth = 24
        Me.colTAOwnerPosition.Name = "colTAOwnerPosition"
        Me.colTAOwnerPosition.Width = 87
        '
        'colTAOwnerPositionDisplayed
        '
        Me.colTAOwnerPositionDisplayed.FieldName = "OwnerPositionDisplayed"
        Me.colTAOwnerPositionDisplayed.MinWidth = 24
        Me.colTAOwnerPositionDisplayed.Name = "colTAOwnerPositionDisplayed"
        Me.colTAOwnerPositionDisplayed.Width = 87
        '
        'colTAOwnerSignature
        '
        Me.colTAOwnerSignature.FieldName = "OwnerSignature"
        Me.colTAOwnerSignature.MinWidth = 24
        Me.colTAOwnerSignature.Name = "colTAOwnerSignature"
        Me.colTAOwnerSignature.Width = 87
        '
        'colTAOpenerPosition
        '
        Me.colTAOpenerPosition.FieldName = "OpenerPosition"
        Me.colTAOpenerPosition.MinWidth = 24
        Me.colTAOpenerPosition.Name = "colTAOpenerPosition"
        Me.colTAOpenerPosition.Width = 87
        '
        'colTAOpenerSignature
        '
        Me.colTAOpenerSignature.FieldName = "OpenerSignature"
        Me.colTAOpenerSignature.MinWidth = 24
        Me.colTAOpenerSignature.Name = "colTAOpenerSignature"
        Me.colTAOpenerSignature.Width = 87
        '
        'colTADateCreated
        '
        Me.colTADateCreated.FieldName = "DateCreated"
        Me.colTADateCreated.MinWidth = 24
        Me.colTADateCreated.Name = "colTADateCreated"
        Me.colTADateCreated.Width = 87
        '
        'colTADateCompleted
        '
        Me.colTADateCompleted.FieldName = "DateCompleted"
        Me.colTADateCompleted.MinWidth = 24
        Me.colTADateCompleted.Name = "colTADateCompleted"
        Me.colTADateCompleted.Width = 87
        '
        'colTAEnclosersPath
        '
        Me.colTAEnclosersPath.FieldName = "EnclosersPath"
        Me.colTAEnclosersPath.MinWidth = 24
        Me.colTAEnclosersPath.Name = "colTAEnclosersPath"
        Me.colTAEnclosersPath.Width = 87
        '
        'colTAConnectionString
        '
        Me.colTAConnectionString.FieldName = "ConnectionString"
        Me.colTAConnectionString.MinWidth = 24
        Me.colTAConnectionString.Name = "colTAConnectionString"
        Me.colTAConnectionString.Width = 87
        '
        'colTAVesselsConnectionString
        '
        Me.colTAVesselsConnectionString.FieldName = "VesselsConnectionString"
        Me.colTAVesselsConnectionString.MinWidth = 24
        Me.colTAVesselsConnectionString.Name = "colTAVesselsConnectionString"
        Me.colTAVesselsConnectionString.Width = 87
        '
        'tabpageDocuments
        '
        Me.tabpageDocuments.Controls.Add(Me.gridDocuments)
        Me.tabpageDocuments.ImageOptions.ImageIndex = 2
        Me.tabpageDocuments.Margin = New System.Windows.Forms.Padding(4)
        Me.tabpageDocuments.Name = "tabpageDocuments"
        Me.tabpageDocuments.Size = New System.Drawing.Size(798, 408)
        Me.tabpageDocuments.Text = "Documents"
        '
        'gridDocuments
        '
        Me.gridDocuments.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gridDocuments.ContextMenuStrip = Me.popmnuDocuments
        Me.gridDocuments.DataSource = Me.ClsDocumentBindingSource
        Me.gridDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridDocuments.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridDocuments.Location = New System.Drawing.Point(0, 0)
        Me.gridDocuments.MainView = Me.gviewMainViewDocuments
        Me.gridDocuments.Margin = New System.Windows.Forms.Padding(4)
        Me.gridDocuments.Name = "gridDocuments"
        Me.gridDocuments.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit2, Me.RepositoryItemProgressBar1})
        Me.gridDocuments.Size = New System.Drawing.Size(798, 408)
        Me.gridDocuments.TabIndex = 3
        Me.gridDocuments.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewDocuments})
        '
        'popmnuDocuments
        '
        Me.popmnuDocuments.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuDocuments.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewDocument, Me.ToolStripSeparator4, Me.EditDocument})
        Me.popmnuDocuments.Name = "popmnuPositions"
        Me.popmnuDocuments.Size = New System.Drawing.Size(186, 62)
        '
        'ViewDocument
        '
        Me.ViewDocument.Image = My.Resources.Resources.Info_32
        Me.ViewDocument.Name = "ViewDocument"
        Me.ViewDocument.Size = New System.Drawing.Size(185, 26)
        Me.ViewDocument.Text = "View document"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(182, 6)
        '
        'EditDocument
        '
        Me.EditDocument.Image = My.Resources.Resources.Wheel_24
        Me.EditDocument.Name = "EditDocument"
        Me.EditDocument.Size = New System.Drawing.Size(185, 26)
        Me.EditDocument.Text = "Edit document"
        '
        'ClsDocumentBindingSource
        '
        Me.ClsDocumentBindingSource.DataSource = GetType(IXNOVO.clsDocument)
        '
        'gviewMainViewDocuments
        '
        Me.gviewMainViewDocuments.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainViewDocuments.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainViewDocuments.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainViewDocuments.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainViewDocuments.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDOCItemStamp, Me.mycolDOCUrgent, Me.mycolDOCPercentGone, Me.colDOCReferenceNumber, Me.colDOCExpiryDate, Me.colDOCDocumentName, Me.colDOCIncharged, Me.colDOCGenerationDateTime, Me.colDOCVersionNumber, Me.colDOCVersionDate, Me.colDOCVersionMatrix, Me.colDOCDocumentDescription, Me.colDOCDocumentGroup, Me.colDOCDocumentGroupPrefix, Me.colDOCLocation, Me.colDOCKeyWords, Me.colDOCModifiedBy, Me.colDOCModifiedDateTime, Me.colDOCIsExpiryDate, Me.colDOCIsUrgent, Me.colDOCIsDeleted, Me.colDOCLatestVersionItemStamp, Me.colDOCIsActiveInDateRange, Me.colDOCActiveFromDate, Me.colDOCActiveToDate, Me.colDOCConnectionString})
        Me.gviewMainViewDocuments.DetailHeight = 431
        Me.gviewMainViewDocuments.GridControl = Me.gridDocuments
        Me.gviewMainViewDocuments.Images = Me.imlIML
        Me.gviewMainViewDocuments.Name = "gviewMainViewDocuments"
        Me.gviewMainViewDocuments.OptionsBehavior.Editable = False
        Me.gviewMainViewDocuments.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewDocuments.OptionsFind.AlwaysVisible = True
        Me.gviewMainViewDocuments.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainViewDocuments.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainViewDocuments.OptionsPrint.PrintDetails = True
        Me.gviewMainViewDocuments.OptionsPrint.PrintPreview = True
        Me.gviewMainViewDocuments.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewDocuments.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewDocuments.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.gviewMainViewDocuments.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewDocuments.OptionsView.ShowIndicator = False
        '
        'colDOCItemStamp
        '
        Me.colDOCItemStamp.FieldName = "ItemStamp"
        Me.colDOCItemStamp.MinWidth = 24
        Me.colDOCItemStamp.Name = "colDOCItemStamp"
        Me.colDOCItemStamp.Width = 87
        '
        'mycolDOCUrgent
        '
        Me.mycolDOCUrgent.Caption = " "
        Me.mycolDOCUrgent.ColumnEdit = Me.RepositoryItemPictureEdit2
        Me.mycolDOCUrgent.FieldName = "mycolDOCUrgent"
        Me.mycolDOCUrgent.ImageOptions.ImageIndex = 14
        Me.mycolDOCUrgent.MaxWidth = 35
        Me.mycolDOCUrgent.MinWidth = 35
        Me.mycolDOCUrgent.Name = "mycolDOCUrgent"
        Me.mycolDOCUrgent.OptionsColumn.AllowEdit = False
        Me.mycolDOCUrgent.OptionsColumn.AllowFocus = False
        Me.mycolDOCUrgent.OptionsColumn.AllowMove = False
        Me.mycolDOCUrgent.OptionsColumn.AllowShowHide = False
        Me.mycolDOCUrgent.OptionsColumn.AllowSize = False
        Me.mycolDOCUrgent.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolDOCUrgent.OptionsColumn.FixedWidth = True
        Me.mycolDOCUrgent.OptionsColumn.ReadOnly = True
        Me.mycolDOCUrgent.OptionsFilter.AllowAutoFilter = False
        Me.mycolDOCUrgent.OptionsFilter.AllowFilter = False
        Me.mycolDOCUrgent.ToolTip = "Is Document urgent"
        Me.mycolDOCUrgent.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolDOCUrgent.Visible = True
        Me.mycolDOCUrgent.VisibleIndex = 0
        Me.mycolDOCUrgent.Width = 35
        '
        'RepositoryItemPictureEdit2
        '
        Me.RepositoryItemPictureEdit2.Name = "RepositoryItemPictureEdit2"
        '
        'mycolDOCPercentGone
        '
        Me.mycolDOCPercentGone.Caption = "Percent gone"
        Me.mycolDOCPercentGone.ColumnEdit = Me.RepositoryItemProgressBar1
        Me.mycolDOCPercentGone.FieldName = "mycolDOCPercentGone"
        Me.mycolDOCPercentGone.MaxWidth = 87
        Me.mycolDOCPercentGone.MinWidth = 87
        Me.mycolDOCPercentGone.Name = "mycolDOCPercentGone"
        Me.mycolDOCPercentGone.OptionsColumn.AllowEdit = False
        Me.mycolDOCPercentGone.OptionsColumn.AllowFocus = False
        Me.mycolDOCPercentGone.OptionsColumn.AllowMove = False
        Me.mycolDOCPercentGone.OptionsColumn.AllowShowHide = False
        Me.mycolDOCPercentGone.OptionsColumn.AllowSize = False
        Me.mycolDOCPercentGone.OptionsColumn.FixedWidth = True
        Me.mycolDOCPercentGone.OptionsColumn.ReadOnly = True
        Me.mycolDOCPercentGone.OptionsFilter.AllowAutoFilter = False
        Me.mycolDOCPercentGone.OptionsFilter.AllowFilter = False
        Me.mycolDOCPercentGone.ToolTip = "Percent of time gone from date created to expiry date"
        Me.mycolDOCPercentGone.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.mycolDOCPercentGone.Visible = True
        Me.mycolDOCPercentGone.VisibleIndex = 2
        Me.mycolDOCPercentGone.Width = 87
        '
        'RepositoryItemProgressBar1
        '
        Me.RepositoryItemProgressBar1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemProgressBar1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D
        Me.RepositoryItemProgressBar1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RepositoryItemProgressBar1.Name = "RepositoryItemProgressBar1"
        Me.RepositoryItemProgressBar1.PercentView = False
        Me.RepositoryItemProgressBar1.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.RepositoryItemProgressBar1.ReadOnly = True
        Me.RepositoryItemProgressBar1.ShowTitle = True
        Me.RepositoryItemProgressBar1.Step = 1
        '
        'colDOCReferenceNumber
        '
        Me.colDOCReferenceNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colDOCReferenceNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDOCReferenceNumber.Caption = "Ref. number"
        Me.colDOCReferenceNumber.FieldName = "ReferenceNumber"
        Me.colDOCReferenceNumber.MaxWidth = 94
        Me.colDOCReferenceNumber.MinWidth = 94
        Me.colDOCReferenceNumber.Name = "colDOCReferenceNumber"
        Me.colDOCReferenceNumber.OptionsColumn.AllowEdit = False
        Me.colDOCReferenceNumber.OptionsColumn.AllowFocus = False
        Me.colDOCReferenceNumber.OptionsColumn.AllowMove = False
        Me.colDOCReferenceNumber.OptionsColumn.AllowShowHide = False
        Me.colDOCReferenceNumber.OptionsColumn.AllowSize = False
        Me.colDOCReferenceNumber.OptionsColumn.FixedWidth = True
        Me.colDOCReferenceNumber.OptionsColumn.ReadOnly = True
        Me.colDOCReferenceNumber.Visible = True
        Me.colDOCReferenceNumber.VisibleIndex = 1
        Me.colDOCReferenceNumber.Width = 94
        '
        'colDOCExpiryDate
        '
        Me.colDOCExpiryDate.AppearanceCell.Options.UseTextOptions = True
        Me.colDOCExpiryDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDOCExpiryDate.AppearanceHeader.Options.UseTextOptions = True
        Me.colDOCExpiryDate.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDOCExpiryDate.FieldName = "ExpiryDate"
        Me.colDOCExpiryDate.MaxWidth = 81
        Me.colDOCExpiryDate.MinWidth = 81
        Me.colDOCExpiryDate.Name = "colDOCExpiryDate"
        Me.colDOCExpiryDate.OptionsColumn.AllowEdit = False
        Me.colDOCExpiryDate.OptionsColumn.AllowFocus = False
        Me.colDOCExpiryDate.OptionsColumn.AllowMove = False
        Me.colDOCExpiryDate.OptionsColumn.AllowShowHide = False
        Me.colDOCExpiryDate.OptionsColumn.AllowSize = False
        Me.colDOCExpiryDate.OptionsColumn.FixedWidth = True
        Me.colDOCExpiryDate.OptionsColumn.ReadOnly = True
        Me.colDOCExpiryDate.Visible = True
        Me.colDOCExpiryDate.VisibleIndex = 3
        Me.colDOCExpiryDate.Width = 81
        '
        'colDOCDocumentName
        '
        Me.colDOCDocumentName.Caption = "Document name"
        Me.colDOCDocumentName.FieldName = "DocumentName"
        Me.colDOCDocumentName.MinWidth = 175
        Me.colDOCDocumentName.Name = "colDOCDocumentName"
        Me.colDOCDocumentName.OptionsColumn.AllowEdit = False
        Me.colDOCDocumentName.OptionsColumn.AllowFocus = False
        Me.colDOCDocumentName.OptionsColumn.AllowMove = False
        Me.colDOCDocumentName.OptionsColumn.AllowShowHide = False
        Me.colDOCDocumentName.OptionsColumn.AllowSize = False
        Me.colDOCDocumentName.OptionsColumn.ReadOnly = True
        Me.colDOCDocumentName.Visible = True
        Me.colDOCDocumentName.VisibleIndex = 4
        Me.colDOCDocumentName.Width = 175
        '
        'colDOCIncharged
        '
        Me.colDOCIncharged.FieldName = "Incharged"
        Me.colDOCIncharged.MaxWidth = 140
        Me.colDOCIncharged.MinWidth = 140
        Me.colDOCIncharged.Name = "colDOCIncharged"
        Me.colDOCIncharged.OptionsColumn.AllowEdit = False
        Me.colDOCIncharged.OptionsColumn.AllowFocus = False
        Me.colDOCIncharged.OptionsColumn.AllowMove = False
        Me.colDOCIncharged.OptionsColumn.AllowShowHide = False
        Me.colDOCIncharged.OptionsColumn.AllowSize = False
        Me.colDOCIncharged.OptionsColumn.FixedWidth = True
        Me.colDOCIncharged.OptionsColumn.ReadOnly = True
        Me.colDOCIncharged.Visible = True
        Me.colDOCIncharged.VisibleIndex = 5
        Me.colDOCIncharged.Width = 140
        '
        'colDOCGenerationDateTime
        '
        Me.colDOCGenerationDateTime.FieldName = "GenerationDateTime"
        Me.colDOCGenerationDateTime.MinWidth = 24
        Me.colDOCGenerationDateTime.Name = "colDOCGenerationDateTime"
        Me.colDOCGenerationDateTime.Width = 87
        '
        'colDOCVersionNumber
        '
        Me.colDOCVersionNumber.FieldName = "VersionNumber"
        Me.colDOCVersionNumber.MinWidth = 24
        Me.colDOCVersionNumber.Name = "colDOCVersionNumber"
        Me.colDOCVersionNumber.Width = 87
        '
        'colDOCVersionDate
        '
        Me.colDOCVersionDate.FieldName = "VersionDate"
        Me.colDOCVersionDate.MinWidth = 24
        Me.colDOCVersionDate.Name = "colDOCVersionDate"
        Me.colDOCVersionDate.Width = 87
        '
        'colDOCVersionMatrix
        '
        Me.colDOCVersionMatrix.FieldName = "VersionMatrix"
        Me.colDOCVersionMatrix.MinWidth = 24
        Me.colDOCVersionMatrix.Name = "colDOCVersionMatrix"
        Me.colDOCVersionMatrix.Width = 87
        '
        'colDOCDocumentDescription
        '
        Me.colDOCDocumentDescription.FieldName = "DocumentDescription"
        Me.colDOCDocumentDescription.MinWidth = 24
        Me.colDOCDocumentDescription.Name = "colDOCDocumentDescription"
        Me.colDOCDocumentDescription.Width = 87
        '
        'colDOCDocumentGroup
        '
        Me.colDOCDocumentGroup.FieldName = "DocumentGroup"
        Me.colDOCDocumentGroup.MinWidth = 24
        Me.colDOCDocumentGroup.Name = "colDOCDocumentGroup"
        Me.colDOCDocumentGroup.Width = 87
        '
        'colDOCDocumentGroupPrefix
        '
        Me.colDOCDocumentGroupPrefix.FieldName = "DocumentGroupPrefix"
        Me.colDOCDocumentGroupPrefix.MinWidth = 24
        Me.colDOCDocumentGroupPrefix.Name = "colDOCDocumentGroupPrefix"
        Me.colDOCDocumentGroupPrefix.Width = 87
        '
        'colDOCLocation
        '
        Me.colDOCLocation.FieldName = "Location"
        Me.colDOCLocation.MinWidth = 24
        Me.colDOCLocation.Name = "colDOCLocation"
        Me.colDOCLocation.Width = 87
        '
        'colDOCKeyWords
        '
        Me.colDOCKeyWords.FieldName = "KeyWords"
        Me.colDOCKeyWords.MinWidth = 24
        Me.colDOCKeyWords.Name = "colDOCKeyWords"
        Me.colDOCKeyWords.Width = 87
        '
        'colDOCModifiedBy
        '
        Me.colDOCModifiedBy.FieldName = "ModifiedBy"
        Me.colDOCModifiedBy.MinWidth = 24
        Me.colDOCModifiedBy.Name = "colDOCModifiedBy"
        Me.colDOCModifiedBy.Width = 87
        '
        'colDOCModifiedDateTime
        '
        Me.colDOCModifiedDateTime.FieldName = "ModifiedDateTime"
        Me.colDOCModifiedDateTime.MinWidth = 24
        Me.colDOCModifiedDateTime.Name = "colDOCModifiedDateTime"
        Me.colDOCModifiedDateTime.Width = 87
        '
        'colDOCIsExpiryDate
        '
        Me.colDOCIsExpiryDate.FieldName = "IsExpiryDate"
        Me.colDOCIsExpiryDate.MinWidth = 24
        Me.colDOCIsExpiryDate.Name = "colDOCIsExpiryDate"
        Me.colDOCIsExpiryDate.Width = 87
        '
        'colDOCIsUrgent
        '
        Me.colDOCIsUrgent.FieldName = "IsUrgent"
        Me.colDOCIsUrgent.MinWidth = 24
        Me.colDOCIsUrgent.Name = "colDOCIsUrgent"
        Me.colDOCIsUrgent.Width = 87
        '
        'colDOCIsDeleted
        '
        Me.colDOCIsDeleted.FieldName = "IsDeleted"
        Me.colDOCIsDeleted.MinWidth = 24
        Me.colDOCIsDeleted.Name = "colDOCIsDeleted"
        Me.colDOCIsDeleted.Width = 87
        '
        'colDOCLatestVersionItemStamp
        '
        Me.colDOCLatestVersionItemStamp.FieldName = "LatestVersionItemStamp"
        Me.colDOCLatestVersionItemStamp.MinWidth = 24
        Me.colDOCLatestVersionItemStamp.Name = "colDOCLatestVersionItemStamp"
        Me.colDOCLatestVersionItemStamp.Width = 87
        '
        'colDOCIsActiveInDateRange
        '
        Me.colDOCIsActiveInDateRange.FieldName = "IsActiveInDateRange"
        Me.colDOCIsActiveInDateRange.MinWidth = 24
        Me.colDOCIsActiveInDateRange.Name = "colDOCIsActiveInDateRange"
        Me.colDOCIsActiveInDateRange.Width = 87
        '
        'colDOCActiveFromDate
        '
        Me.colDOCActiveFromDate.FieldName = "ActiveFromDate"
        Me.colDOCActiveFromDate.MinWidth = 24
        Me.colDOCActiveFromDate.Name = "colDOCActiveFromDate"
        Me.colDOCActiveFromDate.Width = 87
        '
        'colDOCActiveToDate
        '
        Me.colDOCActiveToDate.FieldName = "ActiveToDate"
        Me.colDOCActiveToDate.MinWidth = 24
        Me.colDOCActiveToDate.Name = "colDOCActiveToDate"
        Me.colDOCActiveToDate.Width = 87
        '
        'colDOCConnectionString
        '
        Me.colDOCConnectionString.FieldName = "ConnectionString"
        Me.colDOCConnectionString.MinWidth = 24
        Me.colDOCConnectionString.Name = "colDOCConnectionString"
        Me.colDOCConnectionString.Width = 87
        '
        'gboxJobReports
        '
        Me.gboxJobReports.CaptionImageOptions.Image = My.Resources.Resources.UserGreen_16
        Me.gboxJobReports.Controls.Add(Me.cmbReportsToConfirm)
        Me.gboxJobReports.Controls.Add(Me.gridJobReports)
        Me.gboxJobReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxJobReports.Location = New System.Drawing.Point(0, 0)
        Me.gboxJobReports.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxJobReports.Name = "gboxJobReports"
        Me.gboxJobReports.Size = New System.Drawing.Size(804, 282)
        Me.gboxJobReports.TabIndex = 1
        Me.gboxJobReports.Text = "Job reports to confirm"
        '
        'cmbReportsToConfirm
        '
        Me.cmbReportsToConfirm.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbReportsToConfirm.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbReportsToConfirm.FormattingEnabled = True
        Me.cmbReportsToConfirm.Items.AddRange(New Object() {"My reports to confirm", "All reports to confirm"})
        Me.cmbReportsToConfirm.Location = New System.Drawing.Point(584, 46)
        Me.cmbReportsToConfirm.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbReportsToConfirm.Name = "cmbReportsToConfirm"
        Me.cmbReportsToConfirm.Size = New System.Drawing.Size(161, 24)
        Me.cmbReportsToConfirm.TabIndex = 2
        Me.cmbReportsToConfirm.TabStop = False
        Me.cmbReportsToConfirm.Text = "My reports to confirm"
        '
        'gridJobReports
        '
        Me.gridJobReports.ContextMenuStrip = Me.popmnuJobReports
        Me.gridJobReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridJobReports.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridJobReports.Location = New System.Drawing.Point(2, 28)
        Me.gridJobReports.MainView = Me.gviewMainViewReports
        Me.gridJobReports.Margin = New System.Windows.Forms.Padding(4)
        Me.gridJobReports.Name = "gridJobReports"
        Me.gridJobReports.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEditDetails, Me.RepositoryItemPictureEditIcon})
        Me.gridJobReports.Size = New System.Drawing.Size(800, 252)
        Me.gridJobReports.TabIndex = 1
        Me.gridJobReports.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewReports})
        '
        'popmnuJobReports
        '
        Me.popmnuJobReports.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuJobReports.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewJobReport, Me.ToolStripSeparator1, Me.EditJobReport})
        Me.popmnuJobReports.Name = "popmnuConsumables"
        Me.popmnuJobReports.Size = New System.Drawing.Size(186, 62)
        '
        'ViewJobReport
        '
        Me.ViewJobReport.Image = My.Resources.Resources.Info_16
        Me.ViewJobReport.Name = "ViewJobReport"
        Me.ViewJobReport.Size = New System.Drawing.Size(185, 26)
        Me.ViewJobReport.Text = "View job report"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(182, 6)
        '
        'EditJobReport
        '
        Me.EditJobReport.Image = My.Resources.Resources.Wheel_24
        Me.EditJobReport.Name = "EditJobReport"
        Me.EditJobReport.Size = New System.Drawing.Size(185, 26)
        Me.EditJobReport.Text = "Edit job report"
        '
        'gviewMainViewReports
        '
        Me.gviewMainViewReports.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainViewReports.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainViewReports.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainViewReports.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainViewReports.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colIsReportCompleted, Me.colComponentNumber, Me.colComponentTitle, Me.mycolIsReportCompleted, Me.mycolIsConfirmRequired, Me.mycolAdvancedReport, Me.colJobNumber, Me.colJobTitle, Me.colDateTime, Me.colRunHours, Me.colDetails, Me.colLogUserName, Me.colLogUserPosition, Me.colIsConfirmRequired, Me.colLogConfirmName, Me.colLogConfirmPosition, Me.colAdvancedReport, Me.colReportSource, Me.colWorkOrderPercent, Me.colConnectionString})
        Me.gviewMainViewReports.DetailHeight = 431
        Me.gviewMainViewReports.GridControl = Me.gridJobReports
        Me.gviewMainViewReports.Images = Me.imlIML
        Me.gviewMainViewReports.Name = "gviewMainViewReports"
        Me.gviewMainViewReports.OptionsBehavior.Editable = False
        Me.gviewMainViewReports.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewReports.OptionsFind.AlwaysVisible = True
        Me.gviewMainViewReports.OptionsFind.FindMode = DevExpress.XtraEditors.FindMode.Always
        Me.gviewMainViewReports.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainViewReports.OptionsPrint.AutoWidth = False
        Me.gviewMainViewReports.OptionsPrint.PrintFilterInfo = True
        Me.gviewMainViewReports.OptionsPrint.PrintFooter = False
        Me.gviewMainViewReports.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewReports.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        Me.gviewMainViewReports.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewReports.OptionsView.RowAutoHeight = True
        Me.gviewMainViewReports.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewReports.OptionsView.ShowIndicator = False
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 87
        '
        'colIsReportCompleted
        '
        Me.colIsReportCompleted.FieldName = "IsReportCompleted"
        Me.colIsReportCompleted.MinWidth = 24
        Me.colIsReportCompleted.Name = "colIsReportCompleted"
        Me.colIsReportCompleted.Width = 87
        '
        'colComponentNumber
        '
        Me.colComponentNumber.FieldName = "ComponentNumber"
        Me.colComponentNumber.MinWidth = 24
        Me.colComponentNumber.Name = "colComponentNumber"
        Me.colComponentNumber.Width = 87
        '
        'colComponentTitle
        '
        Me.colComponentTitle.FieldName = "ComponentTitle"
        Me.colComponentTitle.MinWidth = 24
        Me.colComponentTitle.Name = "colComponentTitle"
        Me.colComponentTitle.Width = 87
        '
        'mycolIsReportCompleted
        '
        Me.mycolIsReportCompleted.Caption = " "
        Me.mycolIsReportCompleted.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolIsReportCompleted.FieldName = "mycolIsReportCompleted"
        Me.mycolIsReportCompleted.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.mycolIsReportCompleted.ImageOptions.ImageIndex = 5
        Me.mycolIsReportCompleted.MaxWidth = 35
        Me.mycolIsReportCompleted.MinWidth = 35
        Me.mycolIsReportCompleted.Name = "mycolIsReportCompleted"
        Me.mycolIsReportCompleted.OptionsColumn.AllowFocus = False
        Me.mycolIsReportCompleted.OptionsColumn.AllowMove = False
        Me.mycolIsReportCompleted.OptionsColumn.AllowSize = False
        Me.mycolIsReportCompleted.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsReportCompleted.OptionsColumn.FixedWidth = True
        Me.mycolIsReportCompleted.OptionsFilter.AllowFilter = False
        Me.mycolIsReportCompleted.ToolTip = "Report completed"
        Me.mycolIsReportCompleted.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsReportCompleted.Visible = True
        Me.mycolIsReportCompleted.VisibleIndex = 0
        Me.mycolIsReportCompleted.Width = 35
        '
        'RepositoryItemPictureEditIcon
        '
        Me.RepositoryItemPictureEditIcon.Name = "RepositoryItemPictureEditIcon"
        '
        'mycolIsConfirmRequired
        '
        Me.mycolIsConfirmRequired.Caption = " "
        Me.mycolIsConfirmRequired.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolIsConfirmRequired.FieldName = "mycolIsConfirmRequired"
        Me.mycolIsConfirmRequired.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.mycolIsConfirmRequired.ImageOptions.ImageIndex = 6
        Me.mycolIsConfirmRequired.MaxWidth = 35
        Me.mycolIsConfirmRequired.MinWidth = 35
        Me.mycolIsConfirmRequired.Name = "mycolIsConfirmRequired"
        Me.mycolIsConfirmRequired.OptionsColumn.AllowFocus = False
        Me.mycolIsConfirmRequired.OptionsColumn.AllowMove = False
        Me.mycolIsConfirmRequired.OptionsColumn.AllowSize = False
        Me.mycolIsConfirmRequired.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsConfirmRequired.OptionsColumn.FixedWidth = True
        Me.mycolIsConfirmRequired.OptionsFilter.AllowFilter = False
        Me.mycolIsConfirmRequired.ToolTip = "Report confirm required"
        Me.mycolIsConfirmRequired.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsConfirmRequired.Visible = True
        Me.mycolIsConfirmRequired.VisibleIndex = 1
        Me.mycolIsConfirmRequired.Width = 35
        '
        'mycolAdvancedReport
        '
        Me.mycolAdvancedReport.Caption = " "
        Me.mycolAdvancedReport.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolAdvancedReport.FieldName = "mycolAdvancedReport"
        Me.mycolAdvancedReport.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.mycolAdvancedReport.ImageOptions.ImageIndex = 7
        Me.mycolAdvancedReport.MaxWidth = 35
        Me.mycolAdvancedReport.MinWidth = 35
        Me.mycolAdvancedReport.Name = "mycolAdvancedReport"
        Me.mycolAdvancedReport.OptionsColumn.AllowFocus = False
        Me.mycolAdvancedReport.OptionsColumn.AllowMove = False
        Me.mycolAdvancedReport.OptionsColumn.AllowSize = False
        Me.mycolAdvancedReport.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolAdvancedReport.OptionsColumn.FixedWidth = True
        Me.mycolAdvancedReport.OptionsFilter.AllowFilter = False
        Me.mycolAdvancedReport.ToolTip = "Advanced report enclosed"
        Me.mycolAdvancedReport.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolAdvancedReport.Visible = True
        Me.mycolAdvancedReport.VisibleIndex = 2
        Me.mycolAdvancedReport.Width = 35
        '
        'colJobNumber
        '
        Me.colJobNumber.Caption = "Number"
        Me.colJobNumber.FieldName = "JobNumber"
        Me.colJobNumber.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colJobNumber.MaxWidth = 105
        Me.colJobNumber.MinWidth = 105
        Me.colJobNumber.Name = "colJobNumber"
        Me.colJobNumber.OptionsColumn.AllowFocus = False
        Me.colJobNumber.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[True]
        Me.colJobNumber.OptionsColumn.AllowMove = False
        Me.colJobNumber.OptionsColumn.AllowSize = False
        Me.colJobNumber.OptionsColumn.FixedWidth = True
        Me.colJobNumber.Visible = True
        Me.colJobNumber.VisibleIndex = 3
        Me.colJobNumber.Width = 105
        '
        'colJobTitle
        '
        Me.colJobTitle.Caption = "Title"
        Me.colJobTitle.FieldName = "JobTitle"
        Me.colJobTitle.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colJobTitle.MinWidth = 256
        Me.colJobTitle.Name = "colJobTitle"
        Me.colJobTitle.OptionsColumn.AllowFocus = False
        Me.colJobTitle.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colJobTitle.OptionsColumn.AllowMove = False
        Me.colJobTitle.Visible = True
        Me.colJobTitle.VisibleIndex = 4
        Me.colJobTitle.Width = 256
        '
        'colDateTime
        '
        Me.colDateTime.Caption = "Date"
        Me.colDateTime.FieldName = "DateTime"
        Me.colDateTime.MaxWidth = 81
        Me.colDateTime.MinWidth = 81
        Me.colDateTime.Name = "colDateTime"
        Me.colDateTime.OptionsColumn.AllowFocus = False
        Me.colDateTime.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDateTime.OptionsColumn.AllowMove = False
        Me.colDateTime.OptionsColumn.AllowSize = False
        Me.colDateTime.OptionsColumn.FixedWidth = True
        Me.colDateTime.Visible = True
        Me.colDateTime.VisibleIndex = 5
        Me.colDateTime.Width = 81
        '
        'colRunHours
        '
        Me.colRunHours.AppearanceCell.Options.UseTextOptions = True
        Me.colRunHours.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colRunHours.Caption = "Run hours"
        Me.colRunHours.FieldName = "RunHours"
        Me.colRunHours.MaxWidth = 70
        Me.colRunHours.MinWidth = 70
        Me.colRunHours.Name = "colRunHours"
        Me.colRunHours.OptionsColumn.AllowFocus = False
        Me.colRunHours.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colRunHours.OptionsColumn.AllowMove = False
        Me.colRunHours.OptionsColumn.AllowSize = False
        Me.colRunHours.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colRunHours.OptionsColumn.FixedWidth = True
        Me.colRunHours.Visible = True
        Me.colRunHours.VisibleIndex = 6
        Me.colRunHours.Width = 70
        '
        'colDetails
        '
        Me.colDetails.Caption = "Details"
        Me.colDetails.ColumnEdit = Me.RepositoryItemMemoEditDetails
        Me.colDetails.FieldName = "Details"
        Me.colDetails.MinWidth = 350
        Me.colDetails.Name = "colDetails"
        Me.colDetails.OptionsColumn.AllowFocus = False
        Me.colDetails.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDetails.OptionsColumn.AllowMove = False
        Me.colDetails.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDetails.Visible = True
        Me.colDetails.VisibleIndex = 7
        Me.colDetails.Width = 350
        '
        'RepositoryItemMemoEditDetails
        '
        Me.RepositoryItemMemoEditDetails.Name = "RepositoryItemMemoEditDetails"
        '
        'colLogUserName
        '
        Me.colLogUserName.Caption = "Reported by"
        Me.colLogUserName.FieldName = "LogUserName"
        Me.colLogUserName.MaxWidth = 151
        Me.colLogUserName.MinWidth = 151
        Me.colLogUserName.Name = "colLogUserName"
        Me.colLogUserName.OptionsColumn.AllowFocus = False
        Me.colLogUserName.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogUserName.OptionsColumn.AllowMove = False
        Me.colLogUserName.OptionsColumn.AllowSize = False
        Me.colLogUserName.OptionsColumn.FixedWidth = True
        Me.colLogUserName.Visible = True
        Me.colLogUserName.VisibleIndex = 8
        Me.colLogUserName.Width = 151
        '
        'colLogUserPosition
        '
        Me.colLogUserPosition.Caption = "Position"
        Me.colLogUserPosition.FieldName = "LogUserPosition"
        Me.colLogUserPosition.MaxWidth = 105
        Me.colLogUserPosition.MinWidth = 105
        Me.colLogUserPosition.Name = "colLogUserPosition"
        Me.colLogUserPosition.OptionsColumn.AllowFocus = False
        Me.colLogUserPosition.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogUserPosition.OptionsColumn.AllowMove = False
        Me.colLogUserPosition.OptionsColumn.AllowSize = False
        Me.colLogUserPosition.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogUserPosition.OptionsColumn.FixedWidth = True
        Me.colLogUserPosition.Visible = True
        Me.colLogUserPosition.VisibleIndex = 9
        Me.colLogUserPosition.Width = 105
        '
        'colIsConfirmRequired
        '
        Me.colIsConfirmRequired.FieldName = "IsConfirmRequired"
        Me.colIsConfirmRequired.MinWidth = 24
        Me.colIsConfirmRequired.Name = "colIsConfirmRequired"
        Me.colIsConfirmRequired.OptionsColumn.AllowMove = False
        Me.colIsConfirmRequired.OptionsColumn.AllowSize = False
        Me.colIsConfirmRequired.OptionsColumn.FixedWidth = True
        Me.colIsConfirmRequired.Width = 87
        '
        'colLogConfirmName
        '
        Me.colLogConfirmName.Caption = "Confirmed by"
        Me.colLogConfirmName.FieldName = "LogConfirmName"
        Me.colLogConfirmName.MaxWidth = 151
        Me.colLogConfirmName.MinWidth = 151
        Me.colLogConfirmName.Name = "colLogConfirmName"
        Me.colLogConfirmName.OptionsColumn.AllowFocus = False
        Me.colLogConfirmName.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogConfirmName.OptionsColumn.AllowMove = False
        Me.colLogConfirmName.OptionsColumn.AllowSize = False
        Me.colLogConfirmName.OptionsColumn.FixedWidth = True
        Me.colLogConfirmName.Width = 151
        '
        'colLogConfirmPosition
        '
        Me.colLogConfirmPosition.Caption = "Position"
        Me.colLogConfirmPosition.FieldName = "LogConfirmPosition"
        Me.colLogConfirmPosition.MaxWidth = 105
        Me.colLogConfirmPosition.MinWidth = 105
        Me.colLogConfirmPosition.Name = "colLogConfirmPosition"
        Me.colLogConfirmPosition.OptionsColumn.AllowFocus = False
        Me.colLogConfirmPosition.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogConfirmPosition.OptionsColumn.AllowMove = False
        Me.colLogConfirmPosition.OptionsColumn.AllowSize = False
        Me.colLogConfirmPosition.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogConfirmPosition.OptionsColumn.FixedWidth = True
        Me.colLogConfirmPosition.Width = 105
        '
        'colAdvancedReport
        '
        Me.colAdvancedReport.FieldName = "AdvancedReport"
        Me.colAdvancedReport.MinWidth = 24
        Me.colAdvancedReport.Name = "colAdvancedReport"
        Me.colAdvancedReport.Width = 87
        '
        'colReportSource
        '
        Me.colReportSource.Caption = "Work order"
        Me.colReportSource.FieldName = "ReportSource"
        Me.colReportSource.MaxWidth = 94
        Me.colReportSource.MinWidth = 94
        Me.colReportSource.Name = "colReportSource"
        Me.colReportSource.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colReportSource.OptionsColumn.AllowMove = False
        Me.colReportSource.OptionsColumn.AllowSize = False
        Me.colReportSource.OptionsColumn.FixedWidth = True
        Me.colReportSource.Width = 94
        '
        'colWorkOrderPercent
        '
        Me.colWorkOrderPercent.AppearanceCell.Options.UseTextOptions = True
        Me.colWorkOrderPercent.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colWorkOrderPercent.Caption = "Percent"
        Me.colWorkOrderPercent.FieldName = "WorkOrderPercent"
        Me.colWorkOrderPercent.MaxWidth = 59
        Me.colWorkOrderPercent.MinWidth = 59
        Me.colWorkOrderPercent.Name = "colWorkOrderPercent"
        Me.colWorkOrderPercent.OptionsColumn.AllowFocus = False
        Me.colWorkOrderPercent.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colWorkOrderPercent.OptionsColumn.AllowMove = False
        Me.colWorkOrderPercent.OptionsColumn.AllowSize = False
        Me.colWorkOrderPercent.OptionsColumn.FixedWidth = True
        Me.colWorkOrderPercent.Visible = True
        Me.colWorkOrderPercent.VisibleIndex = 10
        Me.colWorkOrderPercent.Width = 59
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 87
        '
        'ClsMALogReportItemBindingSource
        '
        Me.ClsMALogReportItemBindingSource.DataSource = GetType(IXNOVO.clsMALogReportItem)
        '
        'ClsMAJobListBindingSource
        '
        Me.ClsMAJobListBindingSource.DataSource = GetType(IXNOVO.clsMAJobList)
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 302.7998!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 45.95!)})
        Me.tabpanBase.Controls.Add(Me.splitTables)
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1115, 770)
        Me.tabpanBase.TabIndex = 4
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 5.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxFilter)
        Me.TablePanel1.Controls.Add(Me.gboxButtons)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 0)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 221.2001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 550.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(303, 770)
        Me.TablePanel1.TabIndex = 0
        '
        'frmReminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1115, 770)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmReminder.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1061, 810)
        Me.Name = "frmReminder"
        Me.Text = "frmReminder"
        CType(Me.RepositoryItemProgressBarPercentGone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxButtons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxButtons.ResumeLayout(False)
        CType(Me.gboxFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxFilter.ResumeLayout(False)
        CType(Me.txtCriticalEquipmentNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComponentNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSaveAsDefault.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPlannedJobs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTodayJobs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.cmbchkDevices.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbtgroupDevices.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOverdueJobs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.rbtgroupFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinValueAhead.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDateAhead.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDateAhead.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.rbtgroupJobs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbchkJobTypes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCriticalEquipment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.rbtgroupUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbchkUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitTables.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitTables.Panel1.ResumeLayout(False)
        CType(Me.splitTables.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitTables.Panel2.ResumeLayout(False)
        CType(Me.splitTables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitTables.ResumeLayout(False)
        CType(Me.gboxJobsTasksDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxJobsTasksDocuments.ResumeLayout(False)
        CType(Me.tabJobsTasksDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabJobsTasksDocuments.ResumeLayout(False)
        CType(Me.imlTAB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpageJobs.ResumeLayout(False)
        CType(Me.gridJobs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuJobs.ResumeLayout(False)
        CType(Me.gviewMainViewJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpageTasks.ResumeLayout(False)
        CType(Me.gridTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuTasks.ResumeLayout(False)
        CType(Me.ClsTAHeaderBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainViewTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBarTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpageDocuments.ResumeLayout(False)
        CType(Me.gridDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuDocuments.ResumeLayout(False)
        CType(Me.ClsDocumentBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainViewDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxJobReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxJobReports.ResumeLayout(False)
        CType(Me.gridJobReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuJobReports.ResumeLayout(False)
        CType(Me.gviewMainViewReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEditDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMALogReportItemBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMAJobListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
