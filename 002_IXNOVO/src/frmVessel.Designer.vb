Partial Class frmVessel
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVessel))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ScaleLabel1 As DevExpress.XtraGauges.Core.Model.ScaleLabel = New DevExpress.XtraGauges.Core.Model.ScaleLabel()
        Dim ArcScaleRange1 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange()
        Dim ArcScaleRange2 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange()
        Dim ArcScaleRange3 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange()
        Dim ArcScaleRange4 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange()
        Dim ArcScaleRange5 As DevExpress.XtraGauges.Core.Model.ArcScaleRange = New DevExpress.XtraGauges.Core.Model.ArcScaleRange()
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.gridMonitoring = New DevExpress.XtraGrid.GridControl()
        Me.ClsDRMonitoringBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BandedGridViewMonitoring = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GridBandHeader = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.mycolMonitoringPicture = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colMonitoringNumber = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.mycolElementNumber = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colMonitoringDetails = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colMonitoringIncharged = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colMonitoringSolved = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colItemStamp = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDRNumber = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDRElementNumber = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colMonitoringType = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.mycolMonitoringSort = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.IMLTV = New System.Windows.Forms.ImageList(Me.components)
        Me.gboxSearchResults = New DevExpress.XtraEditors.GroupControl()
        Me.TVDR = New System.Windows.Forms.TreeView()
        Me.sbarDailyReport = New System.Windows.Forms.StatusStrip()
        Me.sbatitemDRDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbatitemDRNumber = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbaritemSeparator = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbaritemDBVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbaritemStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbaritemMonitoring = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mnuDailyReport = New System.Windows.Forms.MenuStrip()
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewDR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewDRVesselElement = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeaPassage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuManouvering = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnchorage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPortStay = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSplit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteDR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteDRElement = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUndelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUndeleteDR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCalendarNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuManagers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVoyages = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPorts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOils = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCargoes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHydrostatics = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCIIData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuETSPhaseinData = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFuelsOperations = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOilsOperations = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLogChanges = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFarChangesLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportDailyReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConvertDailyReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStatistic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEngineeringReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOperatingReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMRVReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuETSReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptimizer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.gboxSearch = New DevExpress.XtraEditors.GroupControl()
        Me.dtpToDate = New DevExpress.XtraEditors.DateEdit()
        Me.dtpFromDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtChartererVoyNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtDRNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtOwnerVoyNumber = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtSearchByAll = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtShowAllReports = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByDate = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByChartererVoyNo = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSerachByOwnerVoyNo = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByDRNumber = New DevExpress.XtraEditors.SimpleButton()
        Me.ttVesselInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.tabBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.splitDailyReport = New DevExpress.XtraEditors.SplitContainerControl()
        Me.scrolDailyReport = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tabMenu = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxCIIData = New DevExpress.XtraEditors.GroupControl()
        Me.tabpanCIIData = New DevExpress.Utils.Layout.TablePanel()
        Me.gaugeCIIBase = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.gaugeCII = New DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge()
        Me.ArcScaleBackgroundLayerComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent()
        Me.scaleCII = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent()
        Me.LabelComponent1 = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.LabelComponent2 = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.LabelComponent3 = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.LabelComponent4 = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.LabelComponent5 = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.RequiredCII = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.TargetedCII = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.CIICommunicate = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.CIIDateFrom = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.CIIDateTo = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.CIICommunicateInternal = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.RateB = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.RateC = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.RateD = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.RateE = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.CIIApplyCorrectionFactorsCommunicate = New DevExpress.XtraGauges.Win.Base.LabelComponent()
        Me.markerCIIRequired = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleMarkerComponent()
        Me.markerCIITargeted = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleMarkerComponent()
        Me.ArcScaleNeedleComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.cmbCIIYear = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtCIISymulation = New DevExpress.XtraEditors.SimpleButton()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.IMLGAUGE = New DevExpress.Utils.ImageCollection(Me.components)
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridMonitoring, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsDRMonitoringBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BandedGridViewMonitoring, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxSearchResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSearchResults.SuspendLayout()
        Me.sbarDailyReport.SuspendLayout()
        Me.mnuDailyReport.SuspendLayout()
        CType(Me.gboxSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSearch.SuspendLayout()
        CType(Me.dtpToDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpToDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFromDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFromDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChartererVoyNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDRNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOwnerVoyNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.splitDailyReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitDailyReport.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitDailyReport.Panel1.SuspendLayout()
        CType(Me.splitDailyReport.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitDailyReport.Panel2.SuspendLayout()
        Me.splitDailyReport.SuspendLayout()
        CType(Me.tabMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMenu.SuspendLayout()
        CType(Me.gboxCIIData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxCIIData.SuspendLayout()
        CType(Me.tabpanCIIData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanCIIData.SuspendLayout()
        CType(Me.gaugeCII, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scaleCII, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelComponent2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelComponent3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelComponent4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelComponent5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RequiredCII, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TargetedCII, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CIICommunicate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CIIDateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CIIDateTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CIICommunicateInternal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RateB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RateC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RateD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RateE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CIIApplyCorrectionFactorsCommunicate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.markerCIIRequired, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.markerCIITargeted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleNeedleComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.cmbCIIYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMLGAUGE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'gridMonitoring
        '
        Me.gridMonitoring.DataSource = Me.ClsDRMonitoringBindingSource
        Me.gridMonitoring.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridMonitoring.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridMonitoring.Location = New System.Drawing.Point(0, 0)
        Me.gridMonitoring.MainView = Me.BandedGridViewMonitoring
        Me.gridMonitoring.Margin = New System.Windows.Forms.Padding(4)
        Me.gridMonitoring.Name = "gridMonitoring"
        Me.gridMonitoring.Size = New System.Drawing.Size(1051, 147)
        Me.gridMonitoring.TabIndex = 0
        Me.gridMonitoring.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.BandedGridViewMonitoring})
        '
        'ClsDRMonitoringBindingSource
        '
        Me.ClsDRMonitoringBindingSource.DataSource = GetType(IXNOVO.clsDRMonitoring)
        '
        'BandedGridViewMonitoring
        '
        Me.BandedGridViewMonitoring.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBandHeader})
        Me.BandedGridViewMonitoring.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.mycolMonitoringPicture, Me.colMonitoringNumber, Me.mycolElementNumber, Me.colMonitoringDetails, Me.colMonitoringIncharged, Me.colMonitoringSolved, Me.colItemStamp, Me.colIsDeleted, Me.colDRNumber, Me.colDRElementNumber, Me.colMonitoringType, Me.colConnectionString, Me.mycolMonitoringSort})
        Me.BandedGridViewMonitoring.DetailHeight = 431
        Me.BandedGridViewMonitoring.GridControl = Me.gridMonitoring
        Me.BandedGridViewMonitoring.Images = Me.IMLTV
        Me.BandedGridViewMonitoring.Name = "BandedGridViewMonitoring"
        Me.BandedGridViewMonitoring.OptionsMenu.EnableColumnMenu = False
        Me.BandedGridViewMonitoring.OptionsMenu.EnableFooterMenu = False
        Me.BandedGridViewMonitoring.OptionsMenu.EnableGroupPanelMenu = False
        Me.BandedGridViewMonitoring.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.BandedGridViewMonitoring.OptionsView.ShowGroupPanel = False
        Me.BandedGridViewMonitoring.OptionsView.ShowIndicator = False
        '
        'GridBandHeader
        '
        Me.GridBandHeader.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridBandHeader.AppearanceHeader.Options.UseFont = True
        Me.GridBandHeader.Caption = "Daily Report monitoring"
        Me.GridBandHeader.Columns.Add(Me.mycolMonitoringPicture)
        Me.GridBandHeader.Columns.Add(Me.colMonitoringNumber)
        Me.GridBandHeader.Columns.Add(Me.mycolElementNumber)
        Me.GridBandHeader.Columns.Add(Me.colMonitoringDetails)
        Me.GridBandHeader.Columns.Add(Me.colMonitoringIncharged)
        Me.GridBandHeader.Columns.Add(Me.colMonitoringSolved)
        Me.GridBandHeader.Columns.Add(Me.colItemStamp)
        Me.GridBandHeader.Columns.Add(Me.colIsDeleted)
        Me.GridBandHeader.Columns.Add(Me.colDRNumber)
        Me.GridBandHeader.Columns.Add(Me.colDRElementNumber)
        Me.GridBandHeader.Columns.Add(Me.colMonitoringType)
        Me.GridBandHeader.Columns.Add(Me.colConnectionString)
        Me.GridBandHeader.ImageOptions.Alignment = System.Drawing.StringAlignment.Far
        Me.GridBandHeader.ImageOptions.ImageIndex = 13
        Me.GridBandHeader.MinWidth = 11
        Me.GridBandHeader.Name = "GridBandHeader"
        Me.GridBandHeader.OptionsBand.AllowMove = False
        Me.GridBandHeader.VisibleIndex = 0
        Me.GridBandHeader.Width = 894
        '
        'mycolMonitoringPicture
        '
        Me.mycolMonitoringPicture.Caption = " "
        Me.mycolMonitoringPicture.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolMonitoringPicture.FieldName = "mycolMonitoringPicture"
        Me.mycolMonitoringPicture.ImageOptions.ImageIndex = 9
        Me.mycolMonitoringPicture.MinWidth = 35
        Me.mycolMonitoringPicture.Name = "mycolMonitoringPicture"
        Me.mycolMonitoringPicture.OptionsColumn.AllowEdit = False
        Me.mycolMonitoringPicture.OptionsColumn.AllowFocus = False
        Me.mycolMonitoringPicture.OptionsColumn.AllowMove = False
        Me.mycolMonitoringPicture.OptionsColumn.AllowShowHide = False
        Me.mycolMonitoringPicture.OptionsColumn.AllowSize = False
        Me.mycolMonitoringPicture.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolMonitoringPicture.OptionsColumn.FixedWidth = True
        Me.mycolMonitoringPicture.OptionsColumn.ReadOnly = True
        Me.mycolMonitoringPicture.OptionsColumn.ShowCaption = False
        Me.mycolMonitoringPicture.OptionsFilter.AllowAutoFilter = False
        Me.mycolMonitoringPicture.OptionsFilter.AllowFilter = False
        Me.mycolMonitoringPicture.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.mycolMonitoringPicture.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolMonitoringPicture.Visible = True
        Me.mycolMonitoringPicture.Width = 35
        '
        'colMonitoringNumber
        '
        Me.colMonitoringNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colMonitoringNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMonitoringNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colMonitoringNumber.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMonitoringNumber.Caption = "Number"
        Me.colMonitoringNumber.FieldName = "MonitoringNumber"
        Me.colMonitoringNumber.MinWidth = 59
        Me.colMonitoringNumber.Name = "colMonitoringNumber"
        Me.colMonitoringNumber.OptionsColumn.AllowEdit = False
        Me.colMonitoringNumber.OptionsColumn.AllowFocus = False
        Me.colMonitoringNumber.OptionsColumn.AllowMove = False
        Me.colMonitoringNumber.OptionsColumn.AllowShowHide = False
        Me.colMonitoringNumber.OptionsColumn.AllowSize = False
        Me.colMonitoringNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colMonitoringNumber.OptionsColumn.FixedWidth = True
        Me.colMonitoringNumber.OptionsColumn.ReadOnly = True
        Me.colMonitoringNumber.OptionsFilter.AllowAutoFilter = False
        Me.colMonitoringNumber.OptionsFilter.AllowFilter = False
        Me.colMonitoringNumber.Visible = True
        Me.colMonitoringNumber.Width = 59
        '
        'mycolElementNumber
        '
        Me.mycolElementNumber.Caption = "Element No"
        Me.mycolElementNumber.FieldName = "mycolElementNumber"
        Me.mycolElementNumber.MinWidth = 76
        Me.mycolElementNumber.Name = "mycolElementNumber"
        Me.mycolElementNumber.OptionsColumn.AllowEdit = False
        Me.mycolElementNumber.OptionsColumn.AllowFocus = False
        Me.mycolElementNumber.OptionsColumn.AllowMove = False
        Me.mycolElementNumber.OptionsColumn.AllowShowHide = False
        Me.mycolElementNumber.OptionsColumn.AllowSize = False
        Me.mycolElementNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolElementNumber.OptionsColumn.FixedWidth = True
        Me.mycolElementNumber.OptionsColumn.ReadOnly = True
        Me.mycolElementNumber.OptionsFilter.AllowAutoFilter = False
        Me.mycolElementNumber.OptionsFilter.AllowFilter = False
        Me.mycolElementNumber.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolElementNumber.Visible = True
        Me.mycolElementNumber.Width = 76
        '
        'colMonitoringDetails
        '
        Me.colMonitoringDetails.Caption = "Description"
        Me.colMonitoringDetails.FieldName = "MonitoringDetails"
        Me.colMonitoringDetails.MinWidth = 24
        Me.colMonitoringDetails.Name = "colMonitoringDetails"
        Me.colMonitoringDetails.OptionsColumn.AllowEdit = False
        Me.colMonitoringDetails.OptionsColumn.AllowFocus = False
        Me.colMonitoringDetails.OptionsColumn.AllowMove = False
        Me.colMonitoringDetails.OptionsColumn.AllowShowHide = False
        Me.colMonitoringDetails.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colMonitoringDetails.OptionsColumn.ReadOnly = True
        Me.colMonitoringDetails.OptionsFilter.AllowAutoFilter = False
        Me.colMonitoringDetails.OptionsFilter.AllowFilter = False
        Me.colMonitoringDetails.Visible = True
        Me.colMonitoringDetails.Width = 538
        '
        'colMonitoringIncharged
        '
        Me.colMonitoringIncharged.Caption = "Incharged"
        Me.colMonitoringIncharged.FieldName = "MonitoringIncharged"
        Me.colMonitoringIncharged.MinWidth = 116
        Me.colMonitoringIncharged.Name = "colMonitoringIncharged"
        Me.colMonitoringIncharged.OptionsColumn.AllowEdit = False
        Me.colMonitoringIncharged.OptionsColumn.AllowFocus = False
        Me.colMonitoringIncharged.OptionsColumn.AllowMove = False
        Me.colMonitoringIncharged.OptionsColumn.AllowShowHide = False
        Me.colMonitoringIncharged.OptionsColumn.AllowSize = False
        Me.colMonitoringIncharged.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colMonitoringIncharged.OptionsColumn.FixedWidth = True
        Me.colMonitoringIncharged.OptionsColumn.ReadOnly = True
        Me.colMonitoringIncharged.OptionsFilter.AllowAutoFilter = False
        Me.colMonitoringIncharged.OptionsFilter.AllowFilter = False
        Me.colMonitoringIncharged.Visible = True
        Me.colMonitoringIncharged.Width = 116
        '
        'colMonitoringSolved
        '
        Me.colMonitoringSolved.Caption = "Approved"
        Me.colMonitoringSolved.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.colMonitoringSolved.FieldName = "MonitoringSolved"
        Me.colMonitoringSolved.MinWidth = 70
        Me.colMonitoringSolved.Name = "colMonitoringSolved"
        Me.colMonitoringSolved.OptionsColumn.AllowMove = False
        Me.colMonitoringSolved.OptionsColumn.AllowShowHide = False
        Me.colMonitoringSolved.OptionsColumn.AllowSize = False
        Me.colMonitoringSolved.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colMonitoringSolved.OptionsColumn.FixedWidth = True
        Me.colMonitoringSolved.OptionsFilter.AllowAutoFilter = False
        Me.colMonitoringSolved.OptionsFilter.AllowFilter = False
        Me.colMonitoringSolved.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.colMonitoringSolved.Visible = True
        Me.colMonitoringSolved.Width = 70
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
        'colDRNumber
        '
        Me.colDRNumber.FieldName = "DRNumber"
        Me.colDRNumber.MinWidth = 24
        Me.colDRNumber.Name = "colDRNumber"
        Me.colDRNumber.Width = 87
        '
        'colDRElementNumber
        '
        Me.colDRElementNumber.FieldName = "DRElementNumber"
        Me.colDRElementNumber.MinWidth = 24
        Me.colDRElementNumber.Name = "colDRElementNumber"
        Me.colDRElementNumber.Width = 87
        '
        'colMonitoringType
        '
        Me.colMonitoringType.FieldName = "MonitoringType"
        Me.colMonitoringType.MinWidth = 24
        Me.colMonitoringType.Name = "colMonitoringType"
        Me.colMonitoringType.Width = 87
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 87
        '
        'mycolMonitoringSort
        '
        Me.mycolMonitoringSort.Caption = "Sort"
        Me.mycolMonitoringSort.FieldName = "mycolMonitoringSort"
        Me.mycolMonitoringSort.MinWidth = 24
        Me.mycolMonitoringSort.Name = "mycolMonitoringSort"
        Me.mycolMonitoringSort.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolMonitoringSort.Width = 87
        '
        'IMLTV
        '
        Me.IMLTV.ImageStream = CType(resources.GetObject("IMLTV.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IMLTV.TransparentColor = System.Drawing.Color.Transparent
        Me.IMLTV.Images.SetKeyName(0, "FolderFat_32.ico")
        Me.IMLTV.Images.SetKeyName(1, "FolderFatOpen_32.ico")
        Me.IMLTV.Images.SetKeyName(2, "FolderFatLocked_32.ico")
        Me.IMLTV.Images.SetKeyName(3, "FolderFatOpenLocked_32.ico")
        Me.IMLTV.Images.SetKeyName(4, "DR_32.ico")
        Me.IMLTV.Images.SetKeyName(5, "DR_Delete_32.ico")
        Me.IMLTV.Images.SetKeyName(6, "DR_Sync_32.ico")
        Me.IMLTV.Images.SetKeyName(7, "DR_Archive_32.ico")
        Me.IMLTV.Images.SetKeyName(8, "Loope_32.ico")
        Me.IMLTV.Images.SetKeyName(9, "Monitoring_16.png")
        Me.IMLTV.Images.SetKeyName(10, "Exclamation_16_1.png")
        Me.IMLTV.Images.SetKeyName(11, "Warning_32.png")
        Me.IMLTV.Images.SetKeyName(12, "Info_16.png")
        Me.IMLTV.Images.SetKeyName(13, "Printer_16_1.png")
        Me.IMLTV.Images.SetKeyName(14, "Empty_16.png")
        '
        'gboxSearchResults
        '
        Me.tabMenu.SetColumn(Me.gboxSearchResults, 0)
        Me.gboxSearchResults.Controls.Add(Me.TVDR)
        ButtonImageOptions1.Image = My.Resources.Resources.Reload_16
        ToolTipItem1.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        ToolTipItem1.ImageOptions.SvgImageSize = New System.Drawing.Size(15, 15)
        ToolTipItem1.Text = "Tefresh Daily Reports list"
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.gboxSearchResults.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Button", False, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Tefresh Daily Reports list", 0, True, SuperToolTip1, True, False, True, Nothing, -1)})
        Me.gboxSearchResults.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxSearchResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxSearchResults.Location = New System.Drawing.Point(4, 249)
        Me.gboxSearchResults.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxSearchResults.Name = "gboxSearchResults"
        Me.tabMenu.SetRow(Me.gboxSearchResults, 1)
        Me.gboxSearchResults.Size = New System.Drawing.Size(251, 258)
        Me.gboxSearchResults.TabIndex = 0
        Me.gboxSearchResults.Text = "Daily Reports list"
        '
        'TVDR
        '
        Me.TVDR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TVDR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TVDR.HideSelection = False
        Me.TVDR.ImageIndex = 0
        Me.TVDR.ImageList = Me.IMLTV
        Me.TVDR.Location = New System.Drawing.Point(2, 28)
        Me.TVDR.Margin = New System.Windows.Forms.Padding(1)
        Me.TVDR.Name = "TVDR"
        Me.TVDR.SelectedImageIndex = 0
        Me.TVDR.ShowRootLines = False
        Me.TVDR.Size = New System.Drawing.Size(247, 228)
        Me.TVDR.StateImageList = Me.IMLTV
        Me.TVDR.TabIndex = 1
        '
        'sbarDailyReport
        '
        Me.TablePanel1.SetColumn(Me.sbarDailyReport, 0)
        Me.sbarDailyReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sbarDailyReport.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.sbarDailyReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbatitemDRDate, Me.sbatitemDRNumber, Me.sbaritemSeparator, Me.sbaritemDBVersion, Me.sbaritemStatus, Me.sbaritemMonitoring})
        Me.sbarDailyReport.Location = New System.Drawing.Point(0, 730)
        Me.sbarDailyReport.Name = "sbarDailyReport"
        Me.sbarDailyReport.Padding = New System.Windows.Forms.Padding(1, 0, 17, 0)
        Me.sbarDailyReport.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TablePanel1.SetRow(Me.sbarDailyReport, 2)
        Me.sbarDailyReport.Size = New System.Drawing.Size(1057, 26)
        Me.sbarDailyReport.TabIndex = 0
        '
        'sbatitemDRDate
        '
        Me.sbatitemDRDate.Image = My.Resources.Resources.CalendarMonth_32
        Me.sbatitemDRDate.Name = "sbatitemDRDate"
        Me.sbatitemDRDate.Size = New System.Drawing.Size(89, 20)
        Me.sbatitemDRDate.Text = "____-__-__"
        '
        'sbatitemDRNumber
        '
        Me.sbatitemDRNumber.Image = My.Resources.Resources.DR_New_32
        Me.sbatitemDRNumber.Name = "sbatitemDRNumber"
        Me.sbatitemDRNumber.Size = New System.Drawing.Size(20, 20)
        '
        'sbaritemSeparator
        '
        Me.sbaritemSeparator.Name = "sbaritemSeparator"
        Me.sbaritemSeparator.Size = New System.Drawing.Size(773, 20)
        Me.sbaritemSeparator.Spring = True
        '
        'sbaritemDBVersion
        '
        Me.sbaritemDBVersion.Name = "sbaritemDBVersion"
        Me.sbaritemDBVersion.Size = New System.Drawing.Size(137, 20)
        Me.sbaritemDBVersion.Text = "Database version - "
        '
        'sbaritemStatus
        '
        Me.sbaritemStatus.AutoSize = False
        Me.sbaritemStatus.Name = "sbaritemStatus"
        Me.sbaritemStatus.Size = New System.Drawing.Size(60, 20)
        Me.sbaritemStatus.Visible = False
        '
        'sbaritemMonitoring
        '
        Me.sbaritemMonitoring.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.sbaritemMonitoring.Image = My.Resources.Resources.Monitoring_16
        Me.sbaritemMonitoring.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.sbaritemMonitoring.Name = "sbaritemMonitoring"
        Me.sbaritemMonitoring.Size = New System.Drawing.Size(20, 20)
        Me.sbaritemMonitoring.ToolTipText = "Show, hide Daily Report monitoring table"
        '
        'mnuDailyReport
        '
        Me.TablePanel1.SetColumn(Me.mnuDailyReport, 0)
        Me.mnuDailyReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mnuDailyReport.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuDailyReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuEdit, Me.mnuUpdate, Me.mnuSplit, Me.mnuDelete, Me.mnuUndelete, Me.mnuRefresh, Me.mnuClose, Me.mnuCalendarNew, Me.mnuManagers, Me.mnuStatistic, Me.mnuHelp})
        Me.mnuDailyReport.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.mnuDailyReport.Location = New System.Drawing.Point(0, 0)
        Me.mnuDailyReport.Name = "mnuDailyReport"
        Me.mnuDailyReport.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.mnuDailyReport.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TablePanel1.SetRow(Me.mnuDailyReport, 0)
        Me.mnuDailyReport.Size = New System.Drawing.Size(1057, 52)
        Me.mnuDailyReport.TabIndex = 13
        Me.mnuDailyReport.Text = "MenuStrip1"
        '
        'mnuNew
        '
        Me.mnuNew.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewDR, Me.mnuNewDRVesselElement})
        Me.mnuNew.Image = My.Resources.Resources.Empty_16
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.Size = New System.Drawing.Size(53, 24)
        Me.mnuNew.Text = "New"
        Me.mnuNew.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'mnuNewDR
        '
        Me.mnuNewDR.Image = My.Resources.Resources.DR_New_32
        Me.mnuNewDR.Name = "mnuNewDR"
        Me.mnuNewDR.Size = New System.Drawing.Size(229, 26)
        Me.mnuNewDR.Text = "Daily report"
        '
        'mnuNewDRVesselElement
        '
        Me.mnuNewDRVesselElement.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSeaPassage, Me.mnuManouvering, Me.mnuAnchorage, Me.mnuPortStay})
        Me.mnuNewDRVesselElement.Image = My.Resources.Resources.DRElement_New_32
        Me.mnuNewDRVesselElement.Name = "mnuNewDRVesselElement"
        Me.mnuNewDRVesselElement.Size = New System.Drawing.Size(229, 26)
        Me.mnuNewDRVesselElement.Text = "Daily report element"
        '
        'mnuSeaPassage
        '
        Me.mnuSeaPassage.Image = My.Resources.Resources.Waves_32
        Me.mnuSeaPassage.Name = "mnuSeaPassage"
        Me.mnuSeaPassage.Size = New System.Drawing.Size(178, 26)
        Me.mnuSeaPassage.Text = "Sea passage"
        '
        'mnuManouvering
        '
        Me.mnuManouvering.Image = My.Resources.Resources.Propeller_32_2
        Me.mnuManouvering.Name = "mnuManouvering"
        Me.mnuManouvering.Size = New System.Drawing.Size(178, 26)
        Me.mnuManouvering.Text = "Maneuvering"
        '
        'mnuAnchorage
        '
        Me.mnuAnchorage.Image = My.Resources.Resources.Anchor_32
        Me.mnuAnchorage.Name = "mnuAnchorage"
        Me.mnuAnchorage.Size = New System.Drawing.Size(178, 26)
        Me.mnuAnchorage.Text = "Anchorage"
        '
        'mnuPortStay
        '
        Me.mnuPortStay.Image = My.Resources.Resources.Forklift_32
        Me.mnuPortStay.Name = "mnuPortStay"
        Me.mnuPortStay.Size = New System.Drawing.Size(178, 26)
        Me.mnuPortStay.Text = "Port stay"
        '
        'mnuEdit
        '
        Me.mnuEdit.Image = My.Resources.Resources.DR_Edit_32
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(69, 24)
        Me.mnuEdit.Text = "Edit"
        '
        'mnuUpdate
        '
        Me.mnuUpdate.Image = My.Resources.Resources.DR_Update_32
        Me.mnuUpdate.Name = "mnuUpdate"
        Me.mnuUpdate.Size = New System.Drawing.Size(92, 24)
        Me.mnuUpdate.Text = "Update"
        '
        'mnuSplit
        '
        Me.mnuSplit.Image = CType(resources.GetObject("mnuSplit.Image"), System.Drawing.Image)
        Me.mnuSplit.Name = "mnuSplit"
        Me.mnuSplit.Size = New System.Drawing.Size(73, 24)
        Me.mnuSplit.Text = "Split"
        '
        'mnuDelete
        '
        Me.mnuDelete.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteDR, Me.mnuDeleteDRElement})
        Me.mnuDelete.Image = My.Resources.Resources.Empty_16
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(67, 24)
        Me.mnuDelete.Text = "Delete"
        Me.mnuDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'mnuDeleteDR
        '
        Me.mnuDeleteDR.Image = My.Resources.Resources.DR_Delete_32
        Me.mnuDeleteDR.Name = "mnuDeleteDR"
        Me.mnuDeleteDR.Size = New System.Drawing.Size(229, 26)
        Me.mnuDeleteDR.Text = "Daily report"
        '
        'mnuDeleteDRElement
        '
        Me.mnuDeleteDRElement.Image = My.Resources.Resources.DRElement_Delete_32
        Me.mnuDeleteDRElement.Name = "mnuDeleteDRElement"
        Me.mnuDeleteDRElement.Size = New System.Drawing.Size(229, 26)
        Me.mnuDeleteDRElement.Text = "Daily report element"
        '
        'mnuUndelete
        '
        Me.mnuUndelete.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUndeleteDR})
        Me.mnuUndelete.Image = My.Resources.Resources.Empty_16
        Me.mnuUndelete.Name = "mnuUndelete"
        Me.mnuUndelete.Size = New System.Drawing.Size(83, 24)
        Me.mnuUndelete.Text = "Undelete"
        Me.mnuUndelete.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'mnuUndeleteDR
        '
        Me.mnuUndeleteDR.Image = My.Resources.Resources.DR_New_32
        Me.mnuUndeleteDR.Name = "mnuUndeleteDR"
        Me.mnuUndeleteDR.Size = New System.Drawing.Size(171, 26)
        Me.mnuUndeleteDR.Text = "Daily report"
        '
        'mnuRefresh
        '
        Me.mnuRefresh.Image = My.Resources.Resources.Reload_32
        Me.mnuRefresh.Name = "mnuRefresh"
        Me.mnuRefresh.Size = New System.Drawing.Size(92, 24)
        Me.mnuRefresh.Text = "Refresh"
        '
        'mnuClose
        '
        Me.mnuClose.Image = My.Resources.Resources.CancelDoc_48
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(79, 24)
        Me.mnuClose.Text = "Close"
        '
        'mnuCalendarNew
        '
        Me.mnuCalendarNew.Image = My.Resources.Resources.Calendar_32
        Me.mnuCalendarNew.Name = "mnuCalendarNew"
        Me.mnuCalendarNew.Size = New System.Drawing.Size(102, 24)
        Me.mnuCalendarNew.Text = "Calendar"
        '
        'mnuManagers
        '
        Me.mnuManagers.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVoyages, Me.mnuPorts, Me.mnuOils, Me.mnuCargoes, Me.mnuHydrostatics, Me.mnuCIIData, Me.mnuETSPhaseinData, Me.ToolStripSeparator1, Me.mnuFuelsOperations, Me.mnuOilsOperations, Me.ToolStripSeparator2, Me.mnuLogChanges, Me.mnuFarChangesLog, Me.ToolStripSeparator3, Me.mnuOptions, Me.mnuExportDailyReport, Me.mnuConvertDailyReport})
        Me.mnuManagers.Image = My.Resources.Resources.Empty_16
        Me.mnuManagers.Name = "mnuManagers"
        Me.mnuManagers.Size = New System.Drawing.Size(88, 24)
        Me.mnuManagers.Text = "Managers"
        Me.mnuManagers.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'mnuVoyages
        '
        Me.mnuVoyages.Image = My.Resources.Resources.Compass_32
        Me.mnuVoyages.Name = "mnuVoyages"
        Me.mnuVoyages.Size = New System.Drawing.Size(230, 26)
        Me.mnuVoyages.Text = "Voyages"
        '
        'mnuPorts
        '
        Me.mnuPorts.Image = My.Resources.Resources.Forklift_16
        Me.mnuPorts.Name = "mnuPorts"
        Me.mnuPorts.Size = New System.Drawing.Size(230, 26)
        Me.mnuPorts.Text = "Ports"
        '
        'mnuOils
        '
        Me.mnuOils.Image = My.Resources.Resources.Oil_32
        Me.mnuOils.Name = "mnuOils"
        Me.mnuOils.Size = New System.Drawing.Size(230, 26)
        Me.mnuOils.Text = "Oils"
        '
        'mnuCargoes
        '
        Me.mnuCargoes.Image = My.Resources.Resources.Cargo_32
        Me.mnuCargoes.Name = "mnuCargoes"
        Me.mnuCargoes.Size = New System.Drawing.Size(230, 26)
        Me.mnuCargoes.Text = "Cargoes"
        '
        'mnuHydrostatics
        '
        Me.mnuHydrostatics.Image = My.Resources.Resources.Hydrostatics_16
        Me.mnuHydrostatics.Name = "mnuHydrostatics"
        Me.mnuHydrostatics.Size = New System.Drawing.Size(230, 26)
        Me.mnuHydrostatics.Text = "Hydrostatics"
        '
        'mnuCIIData
        '
        Me.mnuCIIData.Image = My.Resources.Resources.CII_16
        Me.mnuCIIData.Name = "mnuCIIData"
        Me.mnuCIIData.Size = New System.Drawing.Size(230, 26)
        Me.mnuCIIData.Text = "CII data"
        '
        'mnuETSPhaseinData
        '
        Me.mnuETSPhaseinData.Image = My.Resources.Resources.EU_ETS_16
        Me.mnuETSPhaseinData.Name = "mnuETSPhaseinData"
        Me.mnuETSPhaseinData.Size = New System.Drawing.Size(230, 26)
        Me.mnuETSPhaseinData.Text = "ETS phase-in data"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(227, 6)
        '
        'mnuFuelsOperations
        '
        Me.mnuFuelsOperations.Image = My.Resources.Resources.FuelOp_32
        Me.mnuFuelsOperations.Name = "mnuFuelsOperations"
        Me.mnuFuelsOperations.Size = New System.Drawing.Size(230, 26)
        Me.mnuFuelsOperations.Text = "Fuels operations"
        '
        'mnuOilsOperations
        '
        Me.mnuOilsOperations.Image = My.Resources.Resources.OilsOp_32
        Me.mnuOilsOperations.Name = "mnuOilsOperations"
        Me.mnuOilsOperations.Size = New System.Drawing.Size(230, 26)
        Me.mnuOilsOperations.Text = "Oils operations"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(227, 6)
        '
        'mnuLogChanges
        '
        Me.mnuLogChanges.Image = My.Resources.Resources.LogChanges_32
        Me.mnuLogChanges.Name = "mnuLogChanges"
        Me.mnuLogChanges.Size = New System.Drawing.Size(230, 26)
        Me.mnuLogChanges.Text = "Changes log"
        '
        'mnuFarChangesLog
        '
        Me.mnuFarChangesLog.Image = My.Resources.Resources.LogChanges_32
        Me.mnuFarChangesLog.Name = "mnuFarChangesLog"
        Me.mnuFarChangesLog.Size = New System.Drawing.Size(230, 26)
        Me.mnuFarChangesLog.Text = "Far changes log"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(227, 6)
        '
        'mnuOptions
        '
        Me.mnuOptions.Image = My.Resources.Resources.Wheel_16
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(230, 26)
        Me.mnuOptions.Text = "Options"
        '
        'mnuExportDailyReport
        '
        Me.mnuExportDailyReport.Name = "mnuExportDailyReport"
        Me.mnuExportDailyReport.Size = New System.Drawing.Size(230, 26)
        Me.mnuExportDailyReport.Text = "Export Daily Report"
        '
        'mnuConvertDailyReport
        '
        Me.mnuConvertDailyReport.Name = "mnuConvertDailyReport"
        Me.mnuConvertDailyReport.Size = New System.Drawing.Size(230, 26)
        Me.mnuConvertDailyReport.Text = "Convert Daily Report"
        '
        'mnuStatistic
        '
        Me.mnuStatistic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEngineeringReport, Me.mnuOperatingReport, Me.mnuGraphReports, Me.mnuMRVReport, Me.mnuETSReport, Me.mnuOptimizer})
        Me.mnuStatistic.Image = My.Resources.Resources.Empty_16
        Me.mnuStatistic.Name = "mnuStatistic"
        Me.mnuStatistic.Size = New System.Drawing.Size(75, 24)
        Me.mnuStatistic.Text = "Statistic"
        Me.mnuStatistic.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'mnuEngineeringReport
        '
        Me.mnuEngineeringReport.Image = My.Resources.Resources.Graphic_32
        Me.mnuEngineeringReport.Name = "mnuEngineeringReport"
        Me.mnuEngineeringReport.Size = New System.Drawing.Size(224, 26)
        Me.mnuEngineeringReport.Text = "Engineering Report"
        '
        'mnuOperatingReport
        '
        Me.mnuOperatingReport.Image = My.Resources.Resources.Graphic_32
        Me.mnuOperatingReport.Name = "mnuOperatingReport"
        Me.mnuOperatingReport.Size = New System.Drawing.Size(224, 26)
        Me.mnuOperatingReport.Text = "Operating Report"
        '
        'mnuGraphReports
        '
        Me.mnuGraphReports.Image = My.Resources.Resources.Bass3D_32
        Me.mnuGraphReports.Name = "mnuGraphReports"
        Me.mnuGraphReports.Size = New System.Drawing.Size(224, 26)
        Me.mnuGraphReports.Text = "Graph reports"
        '
        'mnuMRVReport
        '
        Me.mnuMRVReport.Image = My.Resources.Resources.MRV_16
        Me.mnuMRVReport.Name = "mnuMRVReport"
        Me.mnuMRVReport.Size = New System.Drawing.Size(224, 26)
        Me.mnuMRVReport.Text = "MRV Report"
        '
        'mnuETSReport
        '
        Me.mnuETSReport.Image = My.Resources.Resources.EU_ETS_16
        Me.mnuETSReport.Name = "mnuETSReport"
        Me.mnuETSReport.Size = New System.Drawing.Size(224, 26)
        Me.mnuETSReport.Text = "ETS Report"
        '
        'mnuOptimizer
        '
        Me.mnuOptimizer.Image = My.Resources.Resources.CargoShip_Black
        Me.mnuOptimizer.Name = "mnuOptimizer"
        Me.mnuOptimizer.Size = New System.Drawing.Size(224, 26)
        Me.mnuOptimizer.Text = "Optimizer"
        '
        'mnuHelp
        '
        Me.mnuHelp.Image = My.Resources.Resources.Help_16_1
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(75, 24)
        Me.mnuHelp.Text = "Help"
        '
        'gboxSearch
        '
        Me.tabMenu.SetColumn(Me.gboxSearch, 0)
        Me.gboxSearch.Controls.Add(Me.dtpToDate)
        Me.gboxSearch.Controls.Add(Me.dtpFromDate)
        Me.gboxSearch.Controls.Add(Me.txtChartererVoyNumber)
        Me.gboxSearch.Controls.Add(Me.txtDRNumber)
        Me.gboxSearch.Controls.Add(Me.txtOwnerVoyNumber)
        Me.gboxSearch.Controls.Add(Me.LabelControl5)
        Me.gboxSearch.Controls.Add(Me.LabelControl3)
        Me.gboxSearch.Controls.Add(Me.LabelControl4)
        Me.gboxSearch.Controls.Add(Me.LabelControl2)
        Me.gboxSearch.Controls.Add(Me.LabelControl1)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByAll)
        Me.gboxSearch.Controls.Add(Me.cbtShowAllReports)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByDate)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByChartererVoyNo)
        Me.gboxSearch.Controls.Add(Me.cbtSerachByOwnerVoyNo)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByDRNumber)
        Me.gboxSearch.Location = New System.Drawing.Point(4, 515)
        Me.gboxSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxSearch.Name = "gboxSearch"
        Me.tabMenu.SetRow(Me.gboxSearch, 2)
        Me.gboxSearch.Size = New System.Drawing.Size(251, 237)
        Me.gboxSearch.TabIndex = 0
        Me.gboxSearch.Text = "Filter Daily Reports"
        '
        'dtpToDate
        '
        Me.dtpToDate.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpToDate.Location = New System.Drawing.Point(105, 166)
        Me.dtpToDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpToDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpToDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpToDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpToDate.Size = New System.Drawing.Size(108, 22)
        Me.dtpToDate.TabIndex = 4
        '
        'dtpFromDate
        '
        Me.dtpFromDate.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpFromDate.Location = New System.Drawing.Point(105, 134)
        Me.dtpFromDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpFromDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFromDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpFromDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpFromDate.Size = New System.Drawing.Size(108, 22)
        Me.dtpFromDate.TabIndex = 3
        '
        'txtChartererVoyNumber
        '
        Me.txtChartererVoyNumber.Location = New System.Drawing.Point(127, 98)
        Me.txtChartererVoyNumber.Name = "txtChartererVoyNumber"
        Me.txtChartererVoyNumber.Properties.MaxLength = 20
        Me.txtChartererVoyNumber.Size = New System.Drawing.Size(86, 22)
        Me.txtChartererVoyNumber.TabIndex = 2
        '
        'txtDRNumber
        '
        Me.txtDRNumber.Location = New System.Drawing.Point(111, 35)
        Me.txtDRNumber.Name = "txtDRNumber"
        Me.txtDRNumber.Properties.MaxLength = 20
        Me.txtDRNumber.Size = New System.Drawing.Size(102, 22)
        Me.txtDRNumber.TabIndex = 0
        '
        'txtOwnerVoyNumber
        '
        Me.txtOwnerVoyNumber.Location = New System.Drawing.Point(127, 67)
        Me.txtOwnerVoyNumber.Name = "txtOwnerVoyNumber"
        Me.txtOwnerVoyNumber.Properties.MaxLength = 20
        Me.txtOwnerVoyNumber.Size = New System.Drawing.Size(86, 22)
        Me.txtOwnerVoyNumber.TabIndex = 1
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(2, 169)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(98, 16)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "To date:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(6, 101)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(114, 16)
        Me.LabelControl3.TabIndex = 8
        Me.LabelControl3.Text = "Charterer voyage:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(2, 137)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(98, 16)
        Me.LabelControl4.TabIndex = 8
        Me.LabelControl4.Text = "From date:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(23, 70)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(98, 16)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "Owner voyage:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(37, 36)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl1.TabIndex = 6
        Me.LabelControl1.Text = "Report no:"
        '
        'cbtSearchByAll
        '
        Me.cbtSearchByAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtSearchByAll.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByAll.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopRight
        Me.cbtSearchByAll.Location = New System.Drawing.Point(97, 203)
        Me.cbtSearchByAll.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByAll.Name = "cbtSearchByAll"
        Me.cbtSearchByAll.Size = New System.Drawing.Size(149, 30)
        Me.cbtSearchByAll.TabIndex = 9
        Me.cbtSearchByAll.Text = "Search all criteria"
        Me.cbtSearchByAll.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtShowAllReports
        '
        Me.cbtShowAllReports.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtShowAllReports.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtShowAllReports.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopRight
        Me.cbtShowAllReports.Location = New System.Drawing.Point(6, 203)
        Me.cbtShowAllReports.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowAllReports.Name = "cbtShowAllReports"
        Me.cbtShowAllReports.Size = New System.Drawing.Size(83, 30)
        Me.cbtShowAllReports.TabIndex = 10
        Me.cbtShowAllReports.Text = "Show all"
        Me.cbtShowAllReports.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtSearchByDate
        '
        Me.cbtSearchByDate.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByDate.Location = New System.Drawing.Point(221, 146)
        Me.cbtSearchByDate.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByDate.Name = "cbtSearchByDate"
        Me.cbtSearchByDate.Size = New System.Drawing.Size(25, 27)
        Me.cbtSearchByDate.TabIndex = 8
        Me.cbtSearchByDate.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtSearchByChartererVoyNo
        '
        Me.cbtSearchByChartererVoyNo.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByChartererVoyNo.Location = New System.Drawing.Point(220, 95)
        Me.cbtSearchByChartererVoyNo.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByChartererVoyNo.Name = "cbtSearchByChartererVoyNo"
        Me.cbtSearchByChartererVoyNo.Size = New System.Drawing.Size(25, 27)
        Me.cbtSearchByChartererVoyNo.TabIndex = 7
        Me.cbtSearchByChartererVoyNo.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtSerachByOwnerVoyNo
        '
        Me.cbtSerachByOwnerVoyNo.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSerachByOwnerVoyNo.Location = New System.Drawing.Point(220, 64)
        Me.cbtSerachByOwnerVoyNo.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSerachByOwnerVoyNo.Name = "cbtSerachByOwnerVoyNo"
        Me.cbtSerachByOwnerVoyNo.Size = New System.Drawing.Size(25, 27)
        Me.cbtSerachByOwnerVoyNo.TabIndex = 6
        Me.cbtSerachByOwnerVoyNo.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtSearchByDRNumber
        '
        Me.cbtSearchByDRNumber.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByDRNumber.Location = New System.Drawing.Point(220, 32)
        Me.cbtSearchByDRNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByDRNumber.Name = "cbtSearchByDRNumber"
        Me.cbtSearchByDRNumber.Size = New System.Drawing.Size(25, 27)
        Me.cbtSearchByDRNumber.TabIndex = 5
        Me.cbtSearchByDRNumber.ToolTip = "Search by Daily Report number"
        Me.cbtSearchByDRNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'ttVesselInfo
        '
        Me.ttVesselInfo.AutoPopDelay = 5000
        Me.ttVesselInfo.InitialDelay = 2000
        Me.ttVesselInfo.ReshowDelay = 100
        Me.ttVesselInfo.ShowAlways = True
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = ""
        '
        'tabBase
        '
        Me.tabBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 265.2!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.2!)})
        Me.tabBase.Controls.Add(Me.TablePanel1)
        Me.tabBase.Controls.Add(Me.tabMenu)
        Me.tabBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabBase.Location = New System.Drawing.Point(0, 0)
        Me.tabBase.Name = "tabBase"
        Me.tabBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.tabBase.Size = New System.Drawing.Size(1328, 762)
        Me.tabBase.TabIndex = 1
        '
        'TablePanel1
        '
        Me.tabBase.SetColumn(Me.TablePanel1, 1)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.splitDailyReport)
        Me.TablePanel1.Controls.Add(Me.mnuDailyReport)
        Me.TablePanel1.Controls.Add(Me.sbarDailyReport)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(268, 3)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabBase.SetRow(Me.TablePanel1, 0)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 111.6!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(1057, 756)
        Me.TablePanel1.TabIndex = 14
        '
        'splitDailyReport
        '
        Me.TablePanel1.SetColumn(Me.splitDailyReport, 0)
        Me.splitDailyReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitDailyReport.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.splitDailyReport.Horizontal = False
        Me.splitDailyReport.IsSplitterFixed = True
        Me.splitDailyReport.Location = New System.Drawing.Point(3, 55)
        Me.splitDailyReport.Name = "splitDailyReport"
        '
        'splitDailyReport.Panel1
        '
        Me.splitDailyReport.Panel1.Controls.Add(Me.scrolDailyReport)
        Me.splitDailyReport.Panel1.Text = "Panel1"
        '
        'splitDailyReport.Panel2
        '
        Me.splitDailyReport.Panel2.Controls.Add(Me.gridMonitoring)
        Me.splitDailyReport.Panel2.Text = "Panel2"
        Me.TablePanel1.SetRow(Me.splitDailyReport, 1)
        Me.splitDailyReport.Size = New System.Drawing.Size(1051, 672)
        Me.splitDailyReport.SplitterPosition = 147
        Me.splitDailyReport.TabIndex = 2
        '
        'scrolDailyReport
        '
        Me.scrolDailyReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scrolDailyReport.Location = New System.Drawing.Point(0, 0)
        Me.scrolDailyReport.Name = "scrolDailyReport"
        Me.scrolDailyReport.Size = New System.Drawing.Size(1051, 513)
        Me.scrolDailyReport.TabIndex = 0
        '
        'tabMenu
        '
        Me.tabBase.SetColumn(Me.tabMenu, 0)
        Me.tabMenu.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 55.0!)})
        Me.tabMenu.Controls.Add(Me.gboxCIIData)
        Me.tabMenu.Controls.Add(Me.gboxSearchResults)
        Me.tabMenu.Controls.Add(Me.gboxSearch)
        Me.tabMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMenu.Location = New System.Drawing.Point(3, 3)
        Me.tabMenu.Name = "tabMenu"
        Me.tabBase.SetRow(Me.tabMenu, 0)
        Me.tabMenu.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 245.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 129.2001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 245.0!)})
        Me.tabMenu.Size = New System.Drawing.Size(259, 756)
        Me.tabMenu.TabIndex = 0
        '
        'gboxCIIData
        '
        Me.tabMenu.SetColumn(Me.gboxCIIData, 0)
        Me.gboxCIIData.Controls.Add(Me.tabpanCIIData)
        ButtonImageOptions2.Image = My.Resources.Resources.Help_16_1
        ButtonImageOptions2.Location = DevExpress.XtraEditors.ButtonPanel.ImageLocation.BeforeText
        ButtonImageOptions2.SvgImageSize = New System.Drawing.Size(16, 16)
        ButtonImageOptions3.Image = My.Resources.Resources.CalendarBlue_16
        ToolTipTitleItem1.Text = "CII for date calculator"
        ToolTipItem2.Text = "Calculator for selected date CII calculation. Calculation contains correction fac" &
    "tors if applicable"
        SuperToolTip2.Items.Add(ToolTipTitleItem1)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.gboxCIIData.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Context help", 1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 0, True, SuperToolTip2, True, False, True, Nothing, -1)})
        Me.gboxCIIData.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxCIIData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxCIIData.Location = New System.Drawing.Point(3, 3)
        Me.gboxCIIData.Name = "gboxCIIData"
        Me.tabMenu.SetRow(Me.gboxCIIData, 0)
        Me.gboxCIIData.Size = New System.Drawing.Size(253, 239)
        Me.gboxCIIData.TabIndex = 1
        Me.gboxCIIData.Text = "Carbon Intensity Indicator"
        '
        'tabpanCIIData
        '
        Me.tabpanCIIData.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 55.0!)})
        Me.tabpanCIIData.Controls.Add(Me.gaugeCIIBase)
        Me.tabpanCIIData.Controls.Add(Me.TablePanel2)
        Me.tabpanCIIData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanCIIData.Location = New System.Drawing.Point(2, 28)
        Me.tabpanCIIData.Name = "tabpanCIIData"
        Me.tabpanCIIData.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 30.0!)})
        Me.tabpanCIIData.Size = New System.Drawing.Size(249, 209)
        Me.tabpanCIIData.TabIndex = 0
        '
        'gaugeCIIBase
        '
        Me.gaugeCIIBase.AutoLayout = False
        Me.tabpanCIIData.SetColumn(Me.gaugeCIIBase, 0)
        Me.gaugeCIIBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gaugeCIIBase.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.gaugeCII})
        Me.gaugeCIIBase.LayoutPadding = New DevExpress.XtraGauges.Core.Base.Thickness(4)
        Me.gaugeCIIBase.Location = New System.Drawing.Point(3, 3)
        Me.gaugeCIIBase.Name = "gaugeCIIBase"
        Me.tabpanCIIData.SetRow(Me.gaugeCIIBase, 0)
        Me.gaugeCIIBase.Size = New System.Drawing.Size(243, 173)
        Me.gaugeCIIBase.TabIndex = 0
        '
        'gaugeCII
        '
        Me.gaugeCII.AutoSize = DevExpress.Utils.DefaultBoolean.[True]
        Me.gaugeCII.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent() {Me.ArcScaleBackgroundLayerComponent1})
        Me.gaugeCII.Bounds = New System.Drawing.Rectangle(2, 1, 237, 174)
        Me.gaugeCII.Labels.AddRange(New DevExpress.XtraGauges.Win.Base.LabelComponent() {Me.LabelComponent1, Me.LabelComponent2, Me.LabelComponent3, Me.LabelComponent4, Me.LabelComponent5, Me.RequiredCII, Me.TargetedCII, Me.CIICommunicate, Me.CIIDateFrom, Me.CIIDateTo, Me.CIICommunicateInternal, Me.RateB, Me.RateC, Me.RateD, Me.RateE, Me.CIIApplyCorrectionFactorsCommunicate})
        Me.gaugeCII.Markers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleMarkerComponent() {Me.markerCIIRequired, Me.markerCIITargeted})
        Me.gaugeCII.Name = "gaugeCII"
        Me.gaugeCII.Needles.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent() {Me.ArcScaleNeedleComponent1})
        Me.gaugeCII.Scales.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent() {Me.scaleCII})
        '
        'ArcScaleBackgroundLayerComponent1
        '
        Me.ArcScaleBackgroundLayerComponent1.ArcScale = Me.scaleCII
        Me.ArcScaleBackgroundLayerComponent1.Name = "bg"
        Me.ArcScaleBackgroundLayerComponent1.ScaleCenterPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.5!, 0.99!)
        Me.ArcScaleBackgroundLayerComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.BackgroundLayerShapeType.CircularFull1
        Me.ArcScaleBackgroundLayerComponent1.Size = New System.Drawing.SizeF(200.0!, 102.0!)
        Me.ArcScaleBackgroundLayerComponent1.ZOrder = 1000
        '
        'scaleCII
        '
        Me.scaleCII.AppearanceMajorTickmark.BorderBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:White")
        Me.scaleCII.AppearanceMajorTickmark.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:White")
        Me.scaleCII.AppearanceMinorTickmark.BorderBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:White")
        Me.scaleCII.AppearanceMinorTickmark.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:White")
        Me.scaleCII.AppearanceTickmarkText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 10.0!)
        Me.scaleCII.AppearanceTickmarkText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#999999")
        Me.scaleCII.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(160.0!, 180.0!)
        Me.scaleCII.EndAngle = 0!
        ScaleLabel1.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 16.2!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        ScaleLabel1.FormatString = "{0} {1:F3}"
        ScaleLabel1.Name = "CIIAttained"
        ScaleLabel1.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(160.0!, 200.0!)
        ScaleLabel1.Size = New System.Drawing.SizeF(100.0!, 30.0!)
        ScaleLabel1.Text = ""
        Me.scaleCII.Labels.AddRange(New DevExpress.XtraGauges.Core.Model.ILabel() {ScaleLabel1})
        Me.scaleCII.MajorTickCount = 6
        Me.scaleCII.MajorTickmark.AllowTickOverlap = True
        Me.scaleCII.MajorTickmark.FormatString = "{0:F0}"
        Me.scaleCII.MajorTickmark.ShapeOffset = -2.0!
        Me.scaleCII.MajorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Circular2
        Me.scaleCII.MajorTickmark.TextOffset = 18.0!
        Me.scaleCII.MajorTickmark.TextOrientation = DevExpress.XtraGauges.Core.Model.LabelOrientation.AlongScale
        Me.scaleCII.MaxValue = 25.0!
        Me.scaleCII.MinorTickCount = 4
        Me.scaleCII.MinorTickmark.ShapeOffset = 4.0!
        Me.scaleCII.MinorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Circular2
        Me.scaleCII.MinorTickmark.ShowTick = False
        Me.scaleCII.Name = "scale1"
        Me.scaleCII.RadiusX = 101.0!
        Me.scaleCII.RadiusY = 101.0!
        ArcScaleRange1.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:White")
        ArcScaleRange1.EndThickness = 22.0!
        ArcScaleRange1.EndValue = 5.0!
        ArcScaleRange1.Name = "RangeA"
        ArcScaleRange1.ShapeOffset = -4.0!
        ArcScaleRange1.StartThickness = 22.0!
        ArcScaleRange1.StartValue = 0.0!
        ArcScaleRange2.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#9BBB59")
        ArcScaleRange2.EndThickness = 22.0!
        ArcScaleRange2.EndValue = 10.0!
        ArcScaleRange2.Name = "RangeB"
        ArcScaleRange2.ShapeOffset = -4.0!
        ArcScaleRange2.StartThickness = 22.0!
        ArcScaleRange2.StartValue = 5.0!
        ArcScaleRange3.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Yellow")
        ArcScaleRange3.EndThickness = 22.0!
        ArcScaleRange3.EndValue = 15.0!
        ArcScaleRange3.Name = "RangeC"
        ArcScaleRange3.ShapeOffset = -4.0!
        ArcScaleRange3.StartThickness = 22.0!
        ArcScaleRange3.StartValue = 10.0!
        ArcScaleRange4.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#E73141")
        ArcScaleRange4.EndThickness = 22.0!
        ArcScaleRange4.EndValue = 20.0!
        ArcScaleRange4.Name = "RangeD"
        ArcScaleRange4.ShapeOffset = -4.0!
        ArcScaleRange4.StartThickness = 22.0!
        ArcScaleRange4.StartValue = 15.0!
        ArcScaleRange5.AppearanceRange.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        ArcScaleRange5.EndThickness = 22.0!
        ArcScaleRange5.EndValue = 25.0!
        ArcScaleRange5.Name = "RangeE"
        ArcScaleRange5.ShapeOffset = -4.0!
        ArcScaleRange5.StartThickness = 22.0!
        ArcScaleRange5.StartValue = 20.0!
        Me.scaleCII.Ranges.AddRange(New DevExpress.XtraGauges.Core.Model.IRange() {ArcScaleRange1, ArcScaleRange2, ArcScaleRange3, ArcScaleRange4, ArcScaleRange5})
        Me.scaleCII.StartAngle = -180.0!
        Me.scaleCII.Value = 15.0!
        '
        'LabelComponent1
        '
        Me.LabelComponent1.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 16.2!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.LabelComponent1.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.LabelComponent1.Name = "circularGauge13_Label1"
        Me.LabelComponent1.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(80.0!, 155.0!)
        Me.LabelComponent1.Size = New System.Drawing.SizeF(25.0!, 25.0!)
        Me.LabelComponent1.Text = "A"
        Me.LabelComponent1.ZOrder = -1001
        '
        'LabelComponent2
        '
        Me.LabelComponent2.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 16.2!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.LabelComponent2.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.LabelComponent2.Name = "circularGauge13_Label2"
        Me.LabelComponent2.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(105.0!, 115.0!)
        Me.LabelComponent2.Size = New System.Drawing.SizeF(25.0!, 25.0!)
        Me.LabelComponent2.Text = "B"
        Me.LabelComponent2.ZOrder = -1001
        '
        'LabelComponent3
        '
        Me.LabelComponent3.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 16.2!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.LabelComponent3.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.LabelComponent3.Name = "circularGauge13_Label3"
        Me.LabelComponent3.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(155.0!, 98.0!)
        Me.LabelComponent3.Size = New System.Drawing.SizeF(25.0!, 25.0!)
        Me.LabelComponent3.Text = "C"
        Me.LabelComponent3.ZOrder = -1001
        '
        'LabelComponent4
        '
        Me.LabelComponent4.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 16.2!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.LabelComponent4.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.LabelComponent4.Name = "circularGauge13_Label4"
        Me.LabelComponent4.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(210.0!, 110.0!)
        Me.LabelComponent4.Size = New System.Drawing.SizeF(25.0!, 25.0!)
        Me.LabelComponent4.Text = "D"
        Me.LabelComponent4.ZOrder = -1001
        '
        'LabelComponent5
        '
        Me.LabelComponent5.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 16.2!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.LabelComponent5.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:WhiteSmoke")
        Me.LabelComponent5.Name = "circularGauge13_Label5"
        Me.LabelComponent5.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(240.0!, 155.0!)
        Me.LabelComponent5.Size = New System.Drawing.SizeF(25.0!, 25.0!)
        Me.LabelComponent5.Text = "E"
        Me.LabelComponent5.ZOrder = -1001
        '
        'RequiredCII
        '
        Me.RequiredCII.AllowHTMLString = True
        Me.RequiredCII.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.RequiredCII.AppearanceText.Format = New DevExpress.XtraGauges.Core.Drawing.StringFormatObject(System.Drawing.StringAlignment.Near, System.Drawing.StringAlignment.Center, System.Drawing.StringTrimming.Character, System.Drawing.StringFormatFlags.NoClip)
        Me.RequiredCII.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.RequiredCII.Name = "gaugeCII_Label6"
        Me.RequiredCII.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(60.0!, 20.0!)
        Me.RequiredCII.Shader = New DevExpress.XtraGauges.Core.Drawing.ComplexShader("Opacity[1] Colors[Style1:#00C000;Style2:#00C000]")
        Me.RequiredCII.Size = New System.Drawing.SizeF(160.0!, 22.0!)
        Me.RequiredCII.Text = "Required CII: "
        Me.RequiredCII.ZOrder = -1001
        '
        'TargetedCII
        '
        Me.TargetedCII.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.TargetedCII.AppearanceText.Format = New DevExpress.XtraGauges.Core.Drawing.StringFormatObject(System.Drawing.StringAlignment.Near, System.Drawing.StringAlignment.Center, System.Drawing.StringTrimming.Character, System.Drawing.StringFormatFlags.NoClip)
        Me.TargetedCII.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.TargetedCII.Name = "RequiredCIICopy0"
        Me.TargetedCII.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(60.0!, 42.0!)
        Me.TargetedCII.Shader = New DevExpress.XtraGauges.Core.Drawing.ComplexShader("Opacity[1] Colors[Style1:Blue;Style2:Blue]")
        Me.TargetedCII.Size = New System.Drawing.SizeF(160.0!, 22.0!)
        Me.TargetedCII.Text = "Targeted CII: "
        Me.TargetedCII.ZOrder = -1001
        '
        'CIICommunicate
        '
        Me.CIICommunicate.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 10.2!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.CIICommunicate.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Red")
        Me.CIICommunicate.Name = "gaugeCII_Label8"
        Me.CIICommunicate.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(160.0!, 155.0!)
        Me.CIICommunicate.Size = New System.Drawing.SizeF(150.0!, 25.0!)
        Me.CIICommunicate.Text = "NOT CALCULATED"
        Me.CIICommunicate.ZOrder = -1001
        '
        'CIIDateFrom
        '
        Me.CIIDateFrom.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.CIIDateFrom.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.CIIDateFrom.Name = "gaugeCII_Label9"
        Me.CIIDateFrom.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(220.0!, 20.0!)
        Me.CIIDateFrom.Shader = New DevExpress.XtraGauges.Core.Drawing.ComplexShader("Opacity[1] Colors[Style1:Black;Style2:]")
        Me.CIIDateFrom.Size = New System.Drawing.SizeF(115.0!, 22.0!)
        Me.CIIDateFrom.Text = "0000-00-00"
        Me.CIIDateFrom.ZOrder = -1001
        '
        'CIIDateTo
        '
        Me.CIIDateTo.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.CIIDateTo.Name = "LabelComponent1"
        Me.CIIDateTo.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(220.0!, 42.0!)
        Me.CIIDateTo.Shader = New DevExpress.XtraGauges.Core.Drawing.ComplexShader("Opacity[1] Colors[Style1:Black;Style2:]")
        Me.CIIDateTo.Size = New System.Drawing.SizeF(115.0!, 22.0!)
        Me.CIIDateTo.Text = "0000-00-00"
        '
        'CIICommunicateInternal
        '
        Me.CIICommunicateInternal.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.CIICommunicateInternal.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Red")
        Me.CIICommunicateInternal.Name = "gaugeCII_Label11"
        Me.CIICommunicateInternal.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(125.0!, 175.0!)
        Me.CIICommunicateInternal.Size = New System.Drawing.SizeF(275.0!, 25.0!)
        Me.CIICommunicateInternal.Text = ""
        Me.CIICommunicateInternal.ZOrder = -1001
        '
        'RateB
        '
        Me.RateB.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.RateB.AppearanceText.Format = New DevExpress.XtraGauges.Core.Drawing.StringFormatObject(System.Drawing.StringAlignment.Near, System.Drawing.StringAlignment.Center, System.Drawing.StringTrimming.Character, System.Drawing.StringFormatFlags.NoClip)
        Me.RateB.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.RateB.Name = "gaugeCII_Label12"
        Me.RateB.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(30.0!, 64.0!)
        Me.RateB.Size = New System.Drawing.SizeF(100.0!, 22.0!)
        Me.RateB.Text = "B: "
        Me.RateB.ZOrder = -1001
        '
        'RateC
        '
        Me.RateC.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.RateC.AppearanceText.Format = New DevExpress.XtraGauges.Core.Drawing.StringFormatObject(System.Drawing.StringAlignment.Near, System.Drawing.StringAlignment.Center, System.Drawing.StringTrimming.Character, System.Drawing.StringFormatFlags.NoClip)
        Me.RateC.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.RateC.Name = "RateBCopy0"
        Me.RateC.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(30.0!, 86.0!)
        Me.RateC.Size = New System.Drawing.SizeF(100.0!, 22.0!)
        Me.RateC.Text = "C: "
        Me.RateC.ZOrder = -1001
        '
        'RateD
        '
        Me.RateD.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.RateD.AppearanceText.Format = New DevExpress.XtraGauges.Core.Drawing.StringFormatObject(System.Drawing.StringAlignment.Near, System.Drawing.StringAlignment.Center, System.Drawing.StringTrimming.Character, System.Drawing.StringFormatFlags.NoClip)
        Me.RateD.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.RateD.Name = "RateCCopy0"
        Me.RateD.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(30.0!, 108.0!)
        Me.RateD.Size = New System.Drawing.SizeF(100.0!, 22.0!)
        Me.RateD.Text = "D: "
        Me.RateD.ZOrder = -1001
        '
        'RateE
        '
        Me.RateE.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.RateE.AppearanceText.Format = New DevExpress.XtraGauges.Core.Drawing.StringFormatObject(System.Drawing.StringAlignment.Near, System.Drawing.StringAlignment.Center, System.Drawing.StringTrimming.Character, System.Drawing.StringFormatFlags.NoClip)
        Me.RateE.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.RateE.Name = "LabelComponent1Copy0"
        Me.RateE.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(30.0!, 130.0!)
        Me.RateE.Size = New System.Drawing.SizeF(100.0!, 22.0!)
        Me.RateE.Text = "E: "
        Me.RateE.ZOrder = -1001
        '
        'CIIApplyCorrectionFactorsCommunicate
        '
        Me.CIIApplyCorrectionFactorsCommunicate.AppearanceText.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.CIIApplyCorrectionFactorsCommunicate.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.CIIApplyCorrectionFactorsCommunicate.Name = "CIICommunicateCopy0"
        Me.CIIApplyCorrectionFactorsCommunicate.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(160.0!, 220.0!)
        Me.CIIApplyCorrectionFactorsCommunicate.Size = New System.Drawing.SizeF(200.0!, 25.0!)
        Me.CIIApplyCorrectionFactorsCommunicate.Text = "Correction factors"
        Me.CIIApplyCorrectionFactorsCommunicate.ZOrder = -1001
        '
        'markerCIIRequired
        '
        Me.markerCIIRequired.ArcScale = Me.scaleCII
        Me.markerCIIRequired.Name = "gaugeCII_Marker1"
        Me.markerCIIRequired.Shader = New DevExpress.XtraGauges.Core.Drawing.ComplexShader("Opacity[1] Colors[Style1:Lime;Style2:]")
        Me.markerCIIRequired.ShapeOffset = 7.0!
        Me.markerCIIRequired.Value = CType(12.5!, Single?)
        Me.markerCIIRequired.ZOrder = -100
        '
        'markerCIITargeted
        '
        Me.markerCIITargeted.ArcScale = Me.scaleCII
        Me.markerCIITargeted.Name = "gaugeCII_Marker2"
        Me.markerCIITargeted.Shader = New DevExpress.XtraGauges.Core.Drawing.ComplexShader("Opacity[1] Colors[Style1:Blue;Style2:]")
        Me.markerCIITargeted.ShapeOffset = 7.0!
        Me.markerCIITargeted.Value = CType(11.0!, Single?)
        Me.markerCIITargeted.ZOrder = -100
        '
        'ArcScaleNeedleComponent1
        '
        Me.ArcScaleNeedleComponent1.ArcScale = Me.scaleCII
        Me.ArcScaleNeedleComponent1.EndOffset = 8.0!
        Me.ArcScaleNeedleComponent1.Name = "needle"
        Me.ArcScaleNeedleComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.NeedleShapeType.Triangular1
        Me.ArcScaleNeedleComponent1.StartOffset = -6.0!
        Me.ArcScaleNeedleComponent1.ZOrder = -50
        '
        'TablePanel2
        '
        Me.tabpanCIIData.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 35.2!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 64.8!)})
        Me.TablePanel2.Controls.Add(Me.cmbCIIYear)
        Me.TablePanel2.Controls.Add(Me.cbtCIISymulation)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(0, 179)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.tabpanCIIData.SetRow(Me.TablePanel2, 1)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(249, 30)
        Me.TablePanel2.TabIndex = 1
        '
        'cmbCIIYear
        '
        Me.TablePanel2.SetColumn(Me.cmbCIIYear, 0)
        Me.cmbCIIYear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCIIYear.Location = New System.Drawing.Point(2, 2)
        Me.cmbCIIYear.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbCIIYear.Name = "cmbCIIYear"
        Me.cmbCIIYear.Properties.AdvancedModeOptions.Label = "Year"
        Me.cmbCIIYear.Properties.AdvancedModeOptions.LabelAppearance.Options.UseTextOptions = True
        Me.cmbCIIYear.Properties.AdvancedModeOptions.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmbCIIYear.Properties.Appearance.Options.UseTextOptions = True
        Me.cmbCIIYear.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmbCIIYear.Properties.AutoHeight = False
        Me.cmbCIIYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCIIYear.Properties.Items.AddRange(New Object() {"2023", "2024", "2025", "2026"})
        Me.cmbCIIYear.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCIIYear.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.TablePanel2.SetRow(Me.cmbCIIYear, 0)
        Me.cmbCIIYear.Size = New System.Drawing.Size(84, 26)
        Me.cmbCIIYear.TabIndex = 1
        Me.cmbCIIYear.ToolTip = "Reference year for CII calculation"
        '
        'cbtCIISymulation
        '
        Me.cbtCIISymulation.AutoWidthInLayoutControl = True
        Me.TablePanel2.SetColumn(Me.cbtCIISymulation, 1)
        Me.cbtCIISymulation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtCIISymulation.ImageOptions.Image = My.Resources.Resources.CIISimulation_16
        Me.cbtCIISymulation.Location = New System.Drawing.Point(90, 2)
        Me.cbtCIISymulation.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtCIISymulation.Name = "cbtCIISymulation"
        Me.TablePanel2.SetRow(Me.cbtCIISymulation, 0)
        Me.cbtCIISymulation.Size = New System.Drawing.Size(157, 26)
        Me.cbtCIISymulation.TabIndex = 2
        Me.cbtCIISymulation.Text = "CII passage simulation"
        '
        'IMLGAUGE
        '
        Me.IMLGAUGE.ImageSize = New System.Drawing.Size(10, 10)
        Me.IMLGAUGE.ImageStream = CType(resources.GetObject("IMLGAUGE.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.IMLGAUGE.Images.SetKeyName(0, "next_16x16.png")
        Me.IMLGAUGE.Images.SetKeyName(1, "play_16x16.png")
        '
        'frmVessel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1328, 762)
        Me.Controls.Add(Me.tabBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmVessel.IconOptions.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuDailyReport
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1273, 485)
        Me.Name = "frmVessel"
        Me.Text = "-"
        Me.ttVesselInfo.SetToolTip(Me, "Daily Reports manager")
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridMonitoring, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsDRMonitoringBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BandedGridViewMonitoring, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxSearchResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSearchResults.ResumeLayout(False)
        Me.sbarDailyReport.ResumeLayout(False)
        Me.sbarDailyReport.PerformLayout()
        Me.mnuDailyReport.ResumeLayout(False)
        Me.mnuDailyReport.PerformLayout()
        CType(Me.gboxSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSearch.ResumeLayout(False)
        CType(Me.dtpToDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpToDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFromDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFromDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChartererVoyNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDRNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOwnerVoyNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        Me.TablePanel1.PerformLayout()
        CType(Me.splitDailyReport.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitDailyReport.Panel1.ResumeLayout(False)
        CType(Me.splitDailyReport.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitDailyReport.Panel2.ResumeLayout(False)
        CType(Me.splitDailyReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitDailyReport.ResumeLayout(False)
        CType(Me.tabMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMenu.ResumeLayout(False)
        CType(Me.gboxCIIData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxCIIData.ResumeLayout(False)
        CType(Me.tabpanCIIData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanCIIData.ResumeLayout(False)
        CType(Me.gaugeCII, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.scaleCII, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelComponent2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelComponent3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelComponent4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelComponent5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RequiredCII, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TargetedCII, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CIICommunicate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CIIDateFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CIIDateTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CIICommunicateInternal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RateB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RateC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RateD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RateE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CIIApplyCorrectionFactorsCommunicate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.markerCIIRequired, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.markerCIITargeted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleNeedleComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.cmbCIIYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMLGAUGE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
