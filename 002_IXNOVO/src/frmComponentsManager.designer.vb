Partial Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: la procedura che segue è richiesta dalla Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim componentresourcemanager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComponentsManager))
        Me.colIsPart = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colIsFound = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colIsActive = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsFoundPart = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsPartSpareComponent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOrderStatusRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsReadedWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsReadedTMWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsReadedRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsReadedTM = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mnuComponentsManager = New System.Windows.Forms.MenuStrip()
        Me.mnuReminder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuComponents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewComponent = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNewItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewComponent = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewPart = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditComponent = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteComponent = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJobs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJobsManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJobLayoutsManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdvancedReportsManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOrders = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRequisitionOrders = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkOrders = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEngineReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutomationReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMegatestReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTransactionsReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTransfersLoans = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMaintenanceSummaryTechnical = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMaintenanceSummaryElectrical = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuManagers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUnits = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLocations = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddresses = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkOrderGroups = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDrawings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEngineReportConfigurator = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogTransactions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogComponents = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintListOfParts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintListOfPartsForComponent = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintListOfComponents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintComponentsTree = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintRunHoursCounters = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPartsLabels = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.IMLTV = New DevExpress.Utils.ImageCollection(Me.components)
        Me.scrolComponentDetails = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.picDrawing = New DevExpress.XtraEditors.PictureEdit()
        Me.cmbDrawing = New DevExpress.XtraEditors.LookUpEdit()
        Me.ClsMADrawingListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtInStock = New DevExpress.XtraEditors.TextEdit()
        Me.memoCatalogueDetails = New DevExpress.XtraEditors.MemoEdit()
        Me.txtMinInStock = New DevExpress.XtraEditors.TextEdit()
        Me.dtpExpiry = New DevExpress.XtraEditors.DateEdit()
        Me.txtMaxInStock = New DevExpress.XtraEditors.TextEdit()
        Me.txtCataloguePrice = New DevExpress.XtraEditors.TextEdit()
        Me.chkExpiry = New DevExpress.XtraEditors.CheckEdit()
        Me.txtUnit = New DevExpress.XtraEditors.TextEdit()
        Me.txtRequired = New DevExpress.XtraEditors.TextEdit()
        Me.txtLocation = New DevExpress.XtraEditors.TextEdit()
        Me.txtCatalogueNumber = New DevExpress.XtraEditors.TextEdit()
        Me.gboxCommands = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtRunHoursSet = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtExchangeComponent = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtReplaceComponent = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtAddComponentToRO = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOutOfStock = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtInventarisationOperation = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtTransferPart = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.cbtEditRequisitionOrder = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtViewRequisitionOrder = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtViewWorkOrder = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditWorkOrder = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNewWorkOrder = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNewUnexpectedJob = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtViewJob = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDeleteJob = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNewJob = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditJob = New DevExpress.XtraEditors.SimpleButton()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtRequisitionOrdersHistory = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtWorkOrdersHistory = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtTransfersHistory = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtTransactionsHistory = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtReportsHistoryTree = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtReportsHistoryComponent = New DevExpress.XtraEditors.SimpleButton()
        Me.splitComponentsTree = New DevExpress.XtraEditors.SplitContainerControl()
        Me.splitTree = New System.Windows.Forms.SplitContainer()
        Me.tabpanFind = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.cmbFindComponentJob = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.chkFindCriteria = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.cbtSmallBig = New DevExpress.XtraEditors.SimpleButton()
        Me.chkLanguageColumnVisible = New DevExpress.XtraEditors.CheckButton()
        Me.chkExpandColapse = New DevExpress.XtraEditors.CheckButton()
        Me.treelistComponents = New DevExpress.XtraTreeList.TreeList()
        Me.colTreeComponentNumber = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colTreeComponentTitleUni = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colTreeComponentTitleEng = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colIsLocked = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colIsSpareComponent = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colComponentTreeItemStamp = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colDataIndex = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colIsCriticalEquipmentComp = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.popmnuComponents = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewComponent = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuViewSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.popmnuNewItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewComponent = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewPart = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditComponent = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteComponent = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuComponentsSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.AddToRequisitionOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutOfStock = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventarisationOperation = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferLoanPart = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLabels = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuStockSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.popmnuLock3Levels = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuUnlock3Levels = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuLockTree = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuUnlockTree = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuLockRoot = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuUnlockRoot = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuLockComponent = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuUnlockComponent = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuAdministratorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.NewPeriodicJob = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewUnplannedJob = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuJobsSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.NewWorkOrderCOM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExchangeComponentCOM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReplaceComponentCOM = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyJobCOM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteJobCOM = New System.Windows.Forms.ToolStripMenuItem()
        Me.splitTables = New DevExpress.XtraEditors.SplitContainerControl()
        Me.gridJobs = New DevExpress.XtraGrid.GridControl()
        Me.popmnuJobs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewJob = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewJob = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditJob = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteJob = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClsMAJobBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gviewMainViewJobs = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.mycolIsCritical = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolIsConfirmRequired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolIsAdvancedReport = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolTrends = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolIsRescheduled = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCriticalEquipmentNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolPercentGone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.mycolIsJobLayout = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNumberJob = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.mycolDue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolLastReport = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolPeriod = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTitleJob = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIncharged = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConfirmPosition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsReported = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsCriticalEquipment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsConfirmRequired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJobType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSurveyNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentTitleEng = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLayoutItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLayoutNumber = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.colPercentGone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdvancedReportItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdvancedReportTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdvancedReportFile = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMultireportMasterJob = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAPNCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAPNUnit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAPNRangeL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAPNRangeH = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAPNLocation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAPNNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAPNFunction = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDeviceTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVesselsConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.tabOrders = New DevExpress.XtraTab.XtraTabControl()
        Me.IMLTABS = New DevExpress.Utils.ImageCollection(Me.components)
        Me.tabItemSP = New DevExpress.XtraTab.XtraTabPage()
        Me.gridParts = New DevExpress.XtraGrid.GridControl()
        Me.gviewMainViewParts = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.mycolIsPartSpareComponent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.colPartItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPartNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReferenceNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolPartUnit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInStock = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPartTitleUni = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colPartTitleEng = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.tabitemRO = New DevExpress.XtraTab.XtraTabPage()
        Me.gridRequisitionOrders = New DevExpress.XtraGrid.GridControl()
        Me.popmnuRequisitionOrders = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewRequisitionOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditRequisitionOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainViewRequisitionOrders = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.mycolIsMonitRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolIsUrgentRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolStatusGeneralRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolStatusCopletedRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRequisitionOrderNumberRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRequisitionOrderTitleRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateIssueRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateOrderRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolDateSendingRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreatedBySingatureRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentNumberRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGeneralDepartmentRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemStampRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeletedRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsUrgentRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateSendingRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSendingStatusRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReceivingStatusRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsMonitRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.tabitemWO = New DevExpress.XtraTab.XtraTabPage()
        Me.gridWorkOrders = New DevExpress.XtraGrid.GridControl()
        Me.popmnuWorkOrders = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewWorkOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewWorkOrderWO = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditWorkOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteWorkOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainViewWorkOrders = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.mycolIsMonitWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolUrgencyWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolStatusSendingWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolStatusCompletionWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPercentCompletedWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkOrderNumberWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colContractorTypeWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkOrderTitleWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateDueBeginRescheduledWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateDueEndRescheduledWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolReschedulingWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInchargedWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentNumberWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGeneralDepartmentWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemStampWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeletedWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsUrgentWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsTechnicalDataEnclosedWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCountWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLanguageWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkOrderJobSourceWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkTypeWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkOrderGroupTitleWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCompanyDepartmentWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentTreeWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreatedBySingatureWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateIssueWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateDueBeginWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateDueEndWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateRangeWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReschedulingBeginWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReschedulingEndWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReschedulingReasonWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStatusNewEditWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStatusGeneralWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStatusCompletionWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStatusDueWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkDescriptionWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRemarksWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNotesWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colContractorItemStampWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colContractorCardWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTechnicalManagerItemStampWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTechnicalManagerCardWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colManufacturerItemStampWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colManufacturerCardWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionStringWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVesselsConnectionStringWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsMonitWO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gboxComponentHeader = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtComponentType = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtManufacturer = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.chkIsSpareComponent = New DevExpress.XtraEditors.CheckEdit()
        Me.txtDevice = New DevExpress.XtraEditors.TextEdit()
        Me.chkCriticalEquipment = New DevExpress.XtraEditors.CheckEdit()
        Me.txtComponentNumber = New DevExpress.XtraEditors.TextEdit()
        Me.cbtRunHours = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtRunHours = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.memoComponentTitleEng = New DevExpress.XtraEditors.MemoEdit()
        Me.txtCodeNumber = New DevExpress.XtraEditors.TextEdit()
        Me.memoComponentTitleUni = New DevExpress.XtraEditors.MemoEdit()
        Me.txtOwnerNumber = New DevExpress.XtraEditors.TextEdit()
        Me.richNotes = New DevExpress.XtraRichEdit.RichEditControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.richTechnicalDescription = New DevExpress.XtraRichEdit.RichEditControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOrdered = New DevExpress.XtraEditors.TextEdit()
        Me.txtTransfered = New DevExpress.XtraEditors.TextEdit()
        Me.gridSearch = New DevExpress.XtraGrid.GridControl()
        Me.ClsSearchItemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BandedGridViewSearch = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GridBandHeader = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.colItemStampSearch = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.mycolItemType = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemPictureEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.colType = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colField = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colNumber = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colTitle = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.printsysComponentsTree = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentComponentsTree = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.TablePanel3 = New DevExpress.Utils.Layout.TablePanel()
        Me.splitComponentHolder = New DevExpress.XtraEditors.SplitContainerControl()
        Me.TablePanel4 = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel5 = New DevExpress.Utils.Layout.TablePanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.panPartDetails = New DevExpress.XtraEditors.PanelControl()
        Me.CopyComponentCOM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteComponentCOM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuComponentsManager.SuspendLayout()
        CType(Me.IMLTV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scrolComponentDetails.SuspendLayout()
        CType(Me.picDrawing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDrawing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMADrawingListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInStock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoCatalogueDetails.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMinInStock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpExpiry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpExpiry.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxInStock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCataloguePrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkExpiry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRequired.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCatalogueNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxCommands, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxCommands.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.splitComponentsTree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitComponentsTree.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitComponentsTree.Panel1.SuspendLayout()
        CType(Me.splitComponentsTree.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitComponentsTree.Panel2.SuspendLayout()
        Me.splitComponentsTree.SuspendLayout()
        CType(Me.splitTree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitTree.Panel1.SuspendLayout()
        Me.splitTree.Panel2.SuspendLayout()
        Me.splitTree.SuspendLayout()
        CType(Me.tabpanFind, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanFind.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.cmbFindComponentJob.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.chkFindCriteria.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.treelistComponents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuComponents.SuspendLayout()
        CType(Me.splitTables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitTables.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitTables.Panel1.SuspendLayout()
        CType(Me.splitTables.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitTables.Panel2.SuspendLayout()
        Me.splitTables.SuspendLayout()
        CType(Me.gridJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuJobs.SuspendLayout()
        CType(Me.ClsMAJobBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainViewJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOrders.SuspendLayout()
        CType(Me.IMLTABS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabItemSP.SuspendLayout()
        CType(Me.gridParts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainViewParts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabitemRO.SuspendLayout()
        CType(Me.gridRequisitionOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuRequisitionOrders.SuspendLayout()
        CType(Me.gviewMainViewRequisitionOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabitemWO.SuspendLayout()
        CType(Me.gridWorkOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuWorkOrders.SuspendLayout()
        CType(Me.gviewMainViewWorkOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxComponentHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxComponentHeader.SuspendLayout()
        CType(Me.txtComponentType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtManufacturer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsSpareComponent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDevice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCriticalEquipment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComponentNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRunHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoComponentTitleEng.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodeNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoComponentTitleUni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOwnerNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrdered.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransfered.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsSearchItemBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BandedGridViewSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysComponentsTree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentComponentsTree.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablePanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel3.SuspendLayout()
        CType(Me.splitComponentHolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitComponentHolder.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitComponentHolder.Panel1.SuspendLayout()
        CType(Me.splitComponentHolder.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitComponentHolder.Panel2.SuspendLayout()
        Me.splitComponentHolder.SuspendLayout()
        CType(Me.TablePanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel4.SuspendLayout()
        CType(Me.TablePanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel5.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.panPartDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPartDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'colIsPart
        '
        Me.colIsPart.Caption = "Is Part"
        Me.colIsPart.FieldName = "IsPart"
        Me.colIsPart.MinWidth = 24
        Me.colIsPart.Name = "colIsPart"
        Me.colIsPart.UnboundType = DevExpress.XtraTreeList.Data.UnboundColumnType.[Boolean]
        Me.colIsPart.Width = 87
        '
        'colIsFound
        '
        Me.colIsFound.Caption = "Is Found"
        Me.colIsFound.FieldName = "IsFound"
        Me.colIsFound.MinWidth = 24
        Me.colIsFound.Name = "colIsFound"
        Me.colIsFound.UnboundType = DevExpress.XtraTreeList.Data.UnboundColumnType.[Boolean]
        Me.colIsFound.Width = 87
        '
        'colIsActive
        '
        Me.colIsActive.FieldName = "IsActive"
        Me.colIsActive.MinWidth = 25
        Me.colIsActive.Name = "colIsActive"
        Me.colIsActive.Width = 94
        '
        'colIsFoundPart
        '
        Me.colIsFoundPart.Caption = " "
        Me.colIsFoundPart.FieldName = "IsSearched"
        Me.colIsFoundPart.MinWidth = 24
        Me.colIsFoundPart.Name = "colIsFoundPart"
        Me.colIsFoundPart.OptionsColumn.AllowMove = False
        Me.colIsFoundPart.OptionsColumn.AllowShowHide = False
        Me.colIsFoundPart.Width = 87
        '
        'colIsPartSpareComponent
        '
        Me.colIsPartSpareComponent.Caption = " "
        Me.colIsPartSpareComponent.FieldName = "IsSpareComponent"
        Me.colIsPartSpareComponent.MinWidth = 24
        Me.colIsPartSpareComponent.Name = "colIsPartSpareComponent"
        Me.colIsPartSpareComponent.OptionsColumn.AllowMove = False
        Me.colIsPartSpareComponent.OptionsColumn.AllowShowHide = False
        Me.colIsPartSpareComponent.Width = 87
        '
        'colOrderStatusRO
        '
        Me.colOrderStatusRO.FieldName = "OrderStatus"
        Me.colOrderStatusRO.MinWidth = 24
        Me.colOrderStatusRO.Name = "colOrderStatusRO"
        Me.colOrderStatusRO.Width = 24
        '
        'colIsReadedWO
        '
        Me.colIsReadedWO.FieldName = "IsReaded"
        Me.colIsReadedWO.MinWidth = 24
        Me.colIsReadedWO.Name = "colIsReadedWO"
        Me.colIsReadedWO.Width = 87
        '
        'colIsReadedTMWO
        '
        Me.colIsReadedTMWO.Caption = "Readed TM"
        Me.colIsReadedTMWO.FieldName = "IsReadedTechnicalManager"
        Me.colIsReadedTMWO.MinWidth = 24
        Me.colIsReadedTMWO.Name = "colIsReadedTMWO"
        Me.colIsReadedTMWO.Width = 87
        '
        'colIsReadedRO
        '
        Me.colIsReadedRO.FieldName = "IsReaded"
        Me.colIsReadedRO.MinWidth = 24
        Me.colIsReadedRO.Name = "colIsReadedRO"
        Me.colIsReadedRO.Width = 24
        '
        'colIsReadedTM
        '
        Me.colIsReadedTM.Caption = "Readed TM"
        Me.colIsReadedTM.FieldName = "IsReadedTechnicalManager"
        Me.colIsReadedTM.MinWidth = 24
        Me.colIsReadedTM.Name = "colIsReadedTM"
        Me.colIsReadedTM.Width = 87
        '
        'mnuComponentsManager
        '
        Me.mnuComponentsManager.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuComponentsManager.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReminder, Me.mnuComponents, Me.mnuJobs, Me.mnuOrders, Me.mnuReports, Me.mnuManagers, Me.LogsToolStripMenuItem, Me.PrintToolStripMenuItem, Me.mnuHelp})
        Me.mnuComponentsManager.Location = New System.Drawing.Point(0, 0)
        Me.mnuComponentsManager.Name = "mnuComponentsManager"
        Me.mnuComponentsManager.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.mnuComponentsManager.Size = New System.Drawing.Size(1285, 28)
        Me.mnuComponentsManager.TabIndex = 0
        Me.mnuComponentsManager.Text = "MenuStrip1"
        '
        'mnuReminder
        '
        Me.mnuReminder.Image = My.Resources.Resources.CalendarMonth_16
        Me.mnuReminder.Name = "mnuReminder"
        Me.mnuReminder.Size = New System.Drawing.Size(107, 24)
        Me.mnuReminder.Text = "Reminder"
        '
        'mnuComponents
        '
        Me.mnuComponents.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewComponent, Me.ToolStripSeparator5, Me.mnuNewItem, Me.mnuEditComponent, Me.mnuDeleteComponent})
        Me.mnuComponents.Name = "mnuComponents"
        Me.mnuComponents.Size = New System.Drawing.Size(107, 24)
        Me.mnuComponents.Text = "Components"
        '
        'mnuViewComponent
        '
        Me.mnuViewComponent.Image = My.Resources.Resources.Info_16
        Me.mnuViewComponent.Name = "mnuViewComponent"
        Me.mnuViewComponent.Size = New System.Drawing.Size(249, 26)
        Me.mnuViewComponent.Text = "View component"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(246, 6)
        '
        'mnuNewItem
        '
        Me.mnuNewItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewComponent, Me.mnuNewPart})
        Me.mnuNewItem.Name = "mnuNewItem"
        Me.mnuNewItem.Size = New System.Drawing.Size(249, 26)
        Me.mnuNewItem.Text = "New component/part"
        '
        'mnuNewComponent
        '
        Me.mnuNewComponent.Image = My.Resources.Resources.FolderClosed_4_32
        Me.mnuNewComponent.Name = "mnuNewComponent"
        Me.mnuNewComponent.Size = New System.Drawing.Size(170, 26)
        Me.mnuNewComponent.Text = "Component"
        '
        'mnuNewPart
        '
        Me.mnuNewPart.Image = My.Resources.Resources.Tools_32
        Me.mnuNewPart.Name = "mnuNewPart"
        Me.mnuNewPart.Size = New System.Drawing.Size(170, 26)
        Me.mnuNewPart.Text = "Part"
        '
        'mnuEditComponent
        '
        Me.mnuEditComponent.Image = My.Resources.Resources.Wheel_16
        Me.mnuEditComponent.Name = "mnuEditComponent"
        Me.mnuEditComponent.Size = New System.Drawing.Size(249, 26)
        Me.mnuEditComponent.Text = "Edit component/part"
        '
        'mnuDeleteComponent
        '
        Me.mnuDeleteComponent.Image = My.Resources.Resources.Cross_32
        Me.mnuDeleteComponent.Name = "mnuDeleteComponent"
        Me.mnuDeleteComponent.Size = New System.Drawing.Size(249, 26)
        Me.mnuDeleteComponent.Text = "Delete component/part"
        '
        'mnuJobs
        '
        Me.mnuJobs.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuJobsManager, Me.mnuJobLayoutsManager, Me.mnuAdvancedReportsManager})
        Me.mnuJobs.Name = "mnuJobs"
        Me.mnuJobs.Size = New System.Drawing.Size(52, 24)
        Me.mnuJobs.Text = "Jobs"
        '
        'mnuJobsManager
        '
        Me.mnuJobsManager.Image = My.Resources.Resources.Jobs_16
        Me.mnuJobsManager.Name = "mnuJobsManager"
        Me.mnuJobsManager.Size = New System.Drawing.Size(209, 26)
        Me.mnuJobsManager.Text = "Jobs"
        '
        'mnuJobLayoutsManager
        '
        Me.mnuJobLayoutsManager.Image = My.Resources.Resources.JobLayouts_16
        Me.mnuJobLayoutsManager.Name = "mnuJobLayoutsManager"
        Me.mnuJobLayoutsManager.Size = New System.Drawing.Size(209, 26)
        Me.mnuJobLayoutsManager.Text = "Job layouts"
        '
        'mnuAdvancedReportsManager
        '
        Me.mnuAdvancedReportsManager.Image = My.Resources.Resources.DocAdvanced_32
        Me.mnuAdvancedReportsManager.Name = "mnuAdvancedReportsManager"
        Me.mnuAdvancedReportsManager.Size = New System.Drawing.Size(209, 26)
        Me.mnuAdvancedReportsManager.Text = "Advanced reports"
        '
        'mnuOrders
        '
        Me.mnuOrders.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRequisitionOrders, Me.mnuWorkOrders})
        Me.mnuOrders.Name = "mnuOrders"
        Me.mnuOrders.Size = New System.Drawing.Size(67, 24)
        Me.mnuOrders.Text = "Orders"
        '
        'mnuRequisitionOrders
        '
        Me.mnuRequisitionOrders.Image = My.Resources.Resources.ROrders_16
        Me.mnuRequisitionOrders.Name = "mnuRequisitionOrders"
        Me.mnuRequisitionOrders.Size = New System.Drawing.Size(212, 26)
        Me.mnuRequisitionOrders.Text = "Requisition orders"
        '
        'mnuWorkOrders
        '
        Me.mnuWorkOrders.Image = My.Resources.Resources.WOrders_16
        Me.mnuWorkOrders.Name = "mnuWorkOrders"
        Me.mnuWorkOrders.Size = New System.Drawing.Size(212, 26)
        Me.mnuWorkOrders.Text = "Work orders"
        '
        'mnuReports
        '
        Me.mnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEngineReport, Me.mnuAutomationReport, Me.mnuMegatestReport, Me.mnuTransactionsReport, Me.mnuTransfersLoans, Me.mnuMaintenanceSummaryTechnical, Me.mnuMaintenanceSummaryElectrical})
        Me.mnuReports.Name = "mnuReports"
        Me.mnuReports.Size = New System.Drawing.Size(74, 24)
        Me.mnuReports.Text = "Reports"
        '
        'mnuEngineReport
        '
        Me.mnuEngineReport.Image = My.Resources.Resources.Engine_32
        Me.mnuEngineReport.Name = "mnuEngineReport"
        Me.mnuEngineReport.Size = New System.Drawing.Size(304, 26)
        Me.mnuEngineReport.Text = "Engine report"
        '
        'mnuAutomationReport
        '
        Me.mnuAutomationReport.Image = My.Resources.Resources.Automation_16
        Me.mnuAutomationReport.Name = "mnuAutomationReport"
        Me.mnuAutomationReport.Size = New System.Drawing.Size(304, 26)
        Me.mnuAutomationReport.Text = "Automation report"
        '
        'mnuMegatestReport
        '
        Me.mnuMegatestReport.Image = My.Resources.Resources.Megatest_16
        Me.mnuMegatestReport.Name = "mnuMegatestReport"
        Me.mnuMegatestReport.Size = New System.Drawing.Size(304, 26)
        Me.mnuMegatestReport.Text = "Megatest report"
        '
        'mnuTransactionsReport
        '
        Me.mnuTransactionsReport.Image = My.Resources.Resources.TransactionsPrintout_16
        Me.mnuTransactionsReport.Name = "mnuTransactionsReport"
        Me.mnuTransactionsReport.Size = New System.Drawing.Size(304, 26)
        Me.mnuTransactionsReport.Text = "Transactions report"
        '
        'mnuTransfersLoans
        '
        Me.mnuTransfersLoans.Image = My.Resources.Resources.Convert_16
        Me.mnuTransfersLoans.Name = "mnuTransfersLoans"
        Me.mnuTransfersLoans.Size = New System.Drawing.Size(304, 26)
        Me.mnuTransfersLoans.Text = "Transfers/loans"
        '
        'mnuMaintenanceSummaryTechnical
        '
        Me.mnuMaintenanceSummaryTechnical.Image = My.Resources.Resources.Summary_16
        Me.mnuMaintenanceSummaryTechnical.Name = "mnuMaintenanceSummaryTechnical"
        Me.mnuMaintenanceSummaryTechnical.Size = New System.Drawing.Size(304, 26)
        Me.mnuMaintenanceSummaryTechnical.Text = "Maintenance summary technical"
        '
        'mnuMaintenanceSummaryElectrical
        '
        Me.mnuMaintenanceSummaryElectrical.Image = My.Resources.Resources.Summary_16
        Me.mnuMaintenanceSummaryElectrical.Name = "mnuMaintenanceSummaryElectrical"
        Me.mnuMaintenanceSummaryElectrical.Size = New System.Drawing.Size(304, 26)
        Me.mnuMaintenanceSummaryElectrical.Text = "Maintenance summary electric"
        '
        'mnuManagers
        '
        Me.mnuManagers.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUnits, Me.mnuLocations, Me.mnuAddresses, Me.mnuWorkOrderGroups, Me.mnuDrawings, Me.ToolStripSeparator1, Me.mnuEngineReportConfigurator})
        Me.mnuManagers.Name = "mnuManagers"
        Me.mnuManagers.Size = New System.Drawing.Size(88, 24)
        Me.mnuManagers.Text = "Managers"
        '
        'mnuUnits
        '
        Me.mnuUnits.Image = My.Resources.Resources.package
        Me.mnuUnits.Name = "mnuUnits"
        Me.mnuUnits.Size = New System.Drawing.Size(268, 26)
        Me.mnuUnits.Text = "Units"
        '
        'mnuLocations
        '
        Me.mnuLocations.Image = My.Resources.Resources.Locations_16
        Me.mnuLocations.Name = "mnuLocations"
        Me.mnuLocations.Size = New System.Drawing.Size(268, 26)
        Me.mnuLocations.Text = "Locations"
        '
        'mnuAddresses
        '
        Me.mnuAddresses.Image = My.Resources.Resources.Address_16
        Me.mnuAddresses.Name = "mnuAddresses"
        Me.mnuAddresses.Size = New System.Drawing.Size(268, 26)
        Me.mnuAddresses.Text = "Addresses"
        '
        'mnuWorkOrderGroups
        '
        Me.mnuWorkOrderGroups.Image = My.Resources.Resources.WOrdersGroup_16
        Me.mnuWorkOrderGroups.Name = "mnuWorkOrderGroups"
        Me.mnuWorkOrderGroups.Size = New System.Drawing.Size(268, 26)
        Me.mnuWorkOrderGroups.Text = "Work order groups"
        '
        'mnuDrawings
        '
        Me.mnuDrawings.Image = My.Resources.Resources.Drawing_16
        Me.mnuDrawings.Name = "mnuDrawings"
        Me.mnuDrawings.Size = New System.Drawing.Size(268, 26)
        Me.mnuDrawings.Text = "Drawings"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(265, 6)
        '
        'mnuEngineReportConfigurator
        '
        Me.mnuEngineReportConfigurator.Image = My.Resources.Resources.EngineRepConfig_16
        Me.mnuEngineReportConfigurator.Name = "mnuEngineReportConfigurator"
        Me.mnuEngineReportConfigurator.Size = New System.Drawing.Size(268, 26)
        Me.mnuEngineReportConfigurator.Text = "Engine report configurator"
        '
        'LogsToolStripMenuItem
        '
        Me.LogsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLogReports, Me.mnuLogTransactions, Me.mnuLogComponents})
        Me.LogsToolStripMenuItem.Name = "LogsToolStripMenuItem"
        Me.LogsToolStripMenuItem.Size = New System.Drawing.Size(54, 24)
        Me.LogsToolStripMenuItem.Text = "Logs"
        '
        'mnuLogReports
        '
        Me.mnuLogReports.Image = My.Resources.Resources.LogReports_16
        Me.mnuLogReports.Name = "mnuLogReports"
        Me.mnuLogReports.Size = New System.Drawing.Size(203, 26)
        Me.mnuLogReports.Text = "Log reports"
        '
        'mnuLogTransactions
        '
        Me.mnuLogTransactions.Image = My.Resources.Resources.LogTransactions_16
        Me.mnuLogTransactions.Name = "mnuLogTransactions"
        Me.mnuLogTransactions.Size = New System.Drawing.Size(203, 26)
        Me.mnuLogTransactions.Text = "Log transactions"
        '
        'mnuLogComponents
        '
        Me.mnuLogComponents.Image = My.Resources.Resources.LogComponents_16
        Me.mnuLogComponents.Name = "mnuLogComponents"
        Me.mnuLogComponents.Size = New System.Drawing.Size(203, 26)
        Me.mnuLogComponents.Text = "Log components"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintListOfParts, Me.mnuPrintListOfPartsForComponent, Me.mnuPrintListOfComponents, Me.mnuPrintComponentsTree, Me.mnuPrintRunHoursCounters, Me.mnuPrintPartsLabels})
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(53, 24)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'mnuPrintListOfParts
        '
        Me.mnuPrintListOfParts.Name = "mnuPrintListOfParts"
        Me.mnuPrintListOfParts.Size = New System.Drawing.Size(303, 26)
        Me.mnuPrintListOfParts.Text = "Print list of parts"
        '
        'mnuPrintListOfPartsForComponent
        '
        Me.mnuPrintListOfPartsForComponent.Name = "mnuPrintListOfPartsForComponent"
        Me.mnuPrintListOfPartsForComponent.Size = New System.Drawing.Size(303, 26)
        Me.mnuPrintListOfPartsForComponent.Text = "Print list of parts for component"
        '
        'mnuPrintListOfComponents
        '
        Me.mnuPrintListOfComponents.Name = "mnuPrintListOfComponents"
        Me.mnuPrintListOfComponents.Size = New System.Drawing.Size(303, 26)
        Me.mnuPrintListOfComponents.Text = "Print list of components"
        '
        'mnuPrintComponentsTree
        '
        Me.mnuPrintComponentsTree.Name = "mnuPrintComponentsTree"
        Me.mnuPrintComponentsTree.Size = New System.Drawing.Size(303, 26)
        Me.mnuPrintComponentsTree.Text = "Print components tree"
        '
        'mnuPrintRunHoursCounters
        '
        Me.mnuPrintRunHoursCounters.Name = "mnuPrintRunHoursCounters"
        Me.mnuPrintRunHoursCounters.Size = New System.Drawing.Size(303, 26)
        Me.mnuPrintRunHoursCounters.Text = "Print Run Hours counters"
        '
        'mnuPrintPartsLabels
        '
        Me.mnuPrintPartsLabels.Name = "mnuPrintPartsLabels"
        Me.mnuPrintPartsLabels.Size = New System.Drawing.Size(303, 26)
        Me.mnuPrintPartsLabels.Text = "Print parts labels"
        '
        'mnuHelp
        '
        Me.mnuHelp.Image = My.Resources.Resources.Help_16_1
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(75, 24)
        Me.mnuHelp.Text = "Help"
        '
        'IMLTV
        '
        Me.IMLTV.ImageStream = CType(componentresourcemanager.GetObject("IMLTV.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.IMLTV.InsertImage(My.Resources.Resources.FolderClosed_4_32, "FolderClosed_4_32", GetType(My.Resources.Resources), 0)
        Me.IMLTV.Images.SetKeyName(0, "FolderClosed_4_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.FolderOpen_4_32, "FolderOpen_4_32", GetType(My.Resources.Resources), 1)
        Me.IMLTV.Images.SetKeyName(1, "FolderOpen_4_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Help_16_1, "Help_16_1", GetType(My.Resources.Resources), 2)
        Me.IMLTV.Images.SetKeyName(2, "Help_16_1")
        Me.IMLTV.InsertImage(My.Resources.Resources.Info_16, "Info_16", GetType(My.Resources.Resources), 3)
        Me.IMLTV.Images.SetKeyName(3, "Info_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.WaitAnim_32_1, "WaitAnim_32_1", GetType(My.Resources.Resources), 4)
        Me.IMLTV.Images.SetKeyName(4, "WaitAnim_32_1")
        Me.IMLTV.InsertImage(My.Resources.Resources.Ok_24, "Ok_24", GetType(My.Resources.Resources), 5)
        Me.IMLTV.Images.SetKeyName(5, "Ok_24")
        Me.IMLTV.InsertImage(My.Resources.Resources.Cross_32, "Cross_32", GetType(My.Resources.Resources), 6)
        Me.IMLTV.Images.SetKeyName(6, "Cross_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Warning_32, "Warning_32", GetType(My.Resources.Resources), 7)
        Me.IMLTV.Images.SetKeyName(7, "Warning_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Exclamation_32, "Exclamation_32", GetType(My.Resources.Resources), 8)
        Me.IMLTV.Images.SetKeyName(8, "Exclamation_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Consumables_32, "Consumables_32", GetType(My.Resources.Resources), 9)
        Me.IMLTV.Images.SetKeyName(9, "Consumables_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.ConsumGroups_32, "ConsumGroups_32", GetType(My.Resources.Resources), 10)
        Me.IMLTV.Images.SetKeyName(10, "ConsumGroups_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.CurrencyUSD_32, "CurrencyUSD_32", GetType(My.Resources.Resources), 11)
        Me.IMLTV.Images.SetKeyName(11, "CurrencyUSD_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Database_32, "Database_32", GetType(My.Resources.Resources), 12)
        Me.IMLTV.Images.SetKeyName(12, "Database_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.LogChanges_32, "LogChanges_32", GetType(My.Resources.Resources), 13)
        Me.IMLTV.Images.SetKeyName(13, "LogChanges_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Loope_16, "Loope_16", GetType(My.Resources.Resources), 14)
        Me.IMLTV.Images.SetKeyName(14, "Loope_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.Reload_32, "Reload_32", GetType(My.Resources.Resources), 15)
        Me.IMLTV.Images.SetKeyName(15, "Reload_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Select_16, "Select_16", GetType(My.Resources.Resources), 16)
        Me.IMLTV.Images.SetKeyName(16, "Select_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.Tools_32, "Tools_32", GetType(My.Resources.Resources), 17)
        Me.IMLTV.Images.SetKeyName(17, "Tools_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Wheel_16, "Wheel_16", GetType(My.Resources.Resources), 18)
        Me.IMLTV.Images.SetKeyName(18, "Wheel_16")
        Me.IMLTV.Images.SetKeyName(19, "fileprint.png")
        Me.IMLTV.Images.SetKeyName(20, "filesaveas.png")
        Me.IMLTV.Images.SetKeyName(21, "Engine_32.png")
        Me.IMLTV.InsertImage(My.Resources.Resources.FolderClosedLocked_32, "FolderClosedLocked_32", GetType(My.Resources.Resources), 22)
        Me.IMLTV.Images.SetKeyName(22, "FolderClosedLocked_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.FolderOpenLocked_32, "FolderOpenLocked_32", GetType(My.Resources.Resources), 23)
        Me.IMLTV.Images.SetKeyName(23, "FolderOpenLocked_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.ToolsFolder_32, "ToolsFolder_32", GetType(My.Resources.Resources), 24)
        Me.IMLTV.Images.SetKeyName(24, "ToolsFolder_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Exclamation_16, "Exclamation_16", GetType(My.Resources.Resources), 25)
        Me.IMLTV.Images.SetKeyName(25, "Exclamation_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.UserGreen_16, "UserGreen_16", GetType(My.Resources.Resources), 26)
        Me.IMLTV.Images.SetKeyName(26, "UserGreen_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.DocAdvanced_16, "DocAdvanced_16", GetType(My.Resources.Resources), 27)
        Me.IMLTV.Images.SetKeyName(27, "DocAdvanced_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.DifferAdvance_32, "DifferAdvance_32", GetType(My.Resources.Resources), 28)
        Me.IMLTV.Images.SetKeyName(28, "DifferAdvance_32")
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
