Partial Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlDRItem))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tlpanItemHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpanDate = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpanlblDRNumber = New System.Windows.Forms.Label()
        Me.tlpanlblDRItemNumber = New System.Windows.Forms.Label()
        Me.cbtHelp = New System.Windows.Forms.Button()
        Me.tlpanMaster = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpanStatus = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpanpicDRItemStatusPicture = New DevExpress.XtraEditors.PictureEdit()
        Me.cbtUp = New System.Windows.Forms.Button()
        Me.cbtSelect = New System.Windows.Forms.Button()
        Me.lblDRItemCaption = New DevExpress.XtraEditors.LabelControl()
        Me.imlItemPicturesDX = New DevExpress.Utils.ImageCollection(Me.components)
        Me.panItemBodyMA = New System.Windows.Forms.Panel()
        Me.flpanMADocuments = New System.Windows.Forms.FlowLayoutPanel()
        Me.dbgDocuments = New System.Windows.Forms.DataGridView()
        Me.DocumentStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DRDocumentItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocumentName = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.DocumentDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbtNewDocument = New DevExpress.XtraEditors.SimpleButton()
        Me.imlExpandsDX = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cbtEditDocument = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDeleteDocument = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxMAOperational = New System.Windows.Forms.GroupBox()
        Me.lblMAPortCode = New System.Windows.Forms.Label()
        Me.cmbMAPortsLocal = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtMADraftFWD = New System.Windows.Forms.TextBox()
        Me.txtMADraftAFT = New System.Windows.Forms.TextBox()
        Me.lblMADraftFWD = New System.Windows.Forms.Label()
        Me.lblMADraftAFT = New System.Windows.Forms.Label()
        Me.txtMAAnchor = New System.Windows.Forms.MaskedTextBox()
        Me.lblMAAnchor = New System.Windows.Forms.Label()
        Me.txtMATugsNo = New System.Windows.Forms.TextBox()
        Me.txtMAPilotsNo = New System.Windows.Forms.TextBox()
        Me.lblMATugsNo = New System.Windows.Forms.Label()
        Me.lblMAPilotsNo = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtMADistance = New System.Windows.Forms.TextBox()
        Me.lblMAPorts = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMANOR = New System.Windows.Forms.MaskedTextBox()
        Me.lblMANORCaption = New System.Windows.Forms.Label()
        Me.cmbMAAnchorOperation = New System.Windows.Forms.ComboBox()
        Me.lblMANOR = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblDailyDistanceCaption = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblMADistance = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtMAUnberthed = New System.Windows.Forms.MaskedTextBox()
        Me.lblMAUnberthedCaption = New System.Windows.Forms.Label()
        Me.txtMACOSP = New System.Windows.Forms.MaskedTextBox()
        Me.lblMACOSPCaption = New System.Windows.Forms.Label()
        Me.lblMAUnberthed = New System.Windows.Forms.Label()
        Me.lblMACOSP = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtMABerthed = New System.Windows.Forms.MaskedTextBox()
        Me.txtMAEOSP = New System.Windows.Forms.MaskedTextBox()
        Me.lblMABerthedCaption = New System.Windows.Forms.Label()
        Me.lblMAEOSPCaption = New System.Windows.Forms.Label()
        Me.lblMABerthed = New System.Windows.Forms.Label()
        Me.lblMAEOSP = New System.Windows.Forms.Label()
        Me.lblMAAnchorOperation = New System.Windows.Forms.Label()
        Me.panMANextPort = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbMANextPort = New System.Windows.Forms.ComboBox()
        Me.txtMADistanceNextPort = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblMADistanceNextPort = New System.Windows.Forms.Label()
        Me.lblMANextPort = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.dtpMAETANextPort = New System.Windows.Forms.DateTimePicker()
        Me.lblMAETANextPort = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCommentsCaption = New System.Windows.Forms.Label()
        Me.gboxMAWeather = New System.Windows.Forms.GroupBox()
        Me.cmbMAHullDirection = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbMASeaState = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbMAWindForce = New System.Windows.Forms.ComboBox()
        Me.cmbMAWindDirection = New System.Windows.Forms.ComboBox()
        Me.lblMAWindCaption = New System.Windows.Forms.Label()
        Me.cmbMAWeatherGeneral = New System.Windows.Forms.ComboBox()
        Me.lblMAWeatherGeneralCaption = New System.Windows.Forms.Label()
        Me.lblMASeaState = New System.Windows.Forms.Label()
        Me.lblMAWindForce = New System.Windows.Forms.Label()
        Me.lblMAWeatherGeneral = New DevExpress.XtraEditors.LabelControl()
        Me.imlWeatherGeneralDX = New DevExpress.Utils.ImageCollection(Me.components)
        Me.lblMAWindDirection = New DevExpress.XtraEditors.LabelControl()
        Me.imlWindDirectionDX = New DevExpress.Utils.ImageCollection(Me.components)
        Me.lblMAHullDirection = New DevExpress.XtraEditors.LabelControl()
        Me.imlHullDirectionDX = New DevExpress.Utils.ImageCollection(Me.components)
        Me.gboxMAGeneral = New System.Windows.Forms.GroupBox()
        Me.dtpMADateBegin = New System.Windows.Forms.DateTimePicker()
        Me.lblMADateBegin = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtMAChartererVoyageDayNo = New System.Windows.Forms.TextBox()
        Me.txtMAOwnerVoyageDayNo = New System.Windows.Forms.TextBox()
        Me.cmbMATimeZone = New System.Windows.Forms.ComboBox()
        Me.lblMATimeZone = New System.Windows.Forms.Label()
        Me.lblMAChartererVoyageDayNoCaption = New System.Windows.Forms.Label()
        Me.lblMAOwnerVoyageDayNoCaption = New System.Windows.Forms.Label()
        Me.lblMAToCaption = New System.Windows.Forms.Label()
        Me.lblMAFromCaption = New System.Windows.Forms.Label()
        Me.txtMAToUTC = New System.Windows.Forms.MaskedTextBox()
        Me.txtMAFromUTC = New System.Windows.Forms.MaskedTextBox()
        Me.lblMADateEndCaption = New System.Windows.Forms.Label()
        Me.lblMADateBeginCaption = New System.Windows.Forms.Label()
        Me.lblMAOwnerVoyageDayNo = New System.Windows.Forms.Label()
        Me.lblMAChartererVoyageDayNo = New System.Windows.Forms.Label()
        Me.lblMAToUTC = New System.Windows.Forms.Label()
        Me.lblMAFromUTC = New System.Windows.Forms.Label()
        Me.dtpMADateEnd = New System.Windows.Forms.DateTimePicker()
        Me.lblMADateEnd = New System.Windows.Forms.Label()
        Me.tlpanMA = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpanpicDRItemMAEnablePicture = New DevExpress.XtraEditors.PictureEdit()
        Me.tlpanpicDRItemMAStatusPicture = New DevExpress.XtraEditors.PictureEdit()
        Me.tlpanChkMACompleted = New System.Windows.Forms.CheckBox()
        Me.lblMaster = New System.Windows.Forms.Label()
        Me.panItemBodyCE = New System.Windows.Forms.Panel()
        Me.cbtDeleteSurvey = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditSurvey = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNewSurvey = New DevExpress.XtraEditors.SimpleButton()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.flpanDelivery = New System.Windows.Forms.FlowLayoutPanel()
        Me.cbtExpandDelivery = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxDeliveries = New System.Windows.Forms.GroupBox()
        Me.dbgDeliveries = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Operation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Variety = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VarietyName = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeliveryPlace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Deliverer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comments = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbtNewDelivery = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditDelivery = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDeleteDelivery = New DevExpress.XtraEditors.SimpleButton()
        Me.flpanConsumption = New System.Windows.Forms.FlowLayoutPanel()
        Me.cbtExpandConsumption = New DevExpress.XtraEditors.SimpleButton()
        Me.splitConsumptionsEngine = New DevExpress.XtraEditors.SplitContainerControl()
        Me.gboxFuelConsumption = New System.Windows.Forms.GroupBox()
        Me.dbgItemFuelConsumption = New System.Windows.Forms.DataGridView()
        Me.DataName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalFuel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ME1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ME2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ME3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ME4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AE1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AE2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AE3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AE4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Boiler = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Incinerator = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Other = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShaftGenerator = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FuelConsumptionComments = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gboxOilConsumption = New System.Windows.Forms.GroupBox()
        Me.dbgItemOilConsumption = New System.Windows.Forms.DataGridView()
        Me.OilName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalOil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OilDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OilConsumptionComments = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tlpanCE = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpanpicDRItemCEEnablePicture = New DevExpress.XtraEditors.PictureEdit()
        Me.tlpanpicDRItemCEStatusPicture = New DevExpress.XtraEditors.PictureEdit()
        Me.tlpanChkCECompleted = New System.Windows.Forms.CheckBox()
        Me.lblCE = New System.Windows.Forms.Label()
        Me.panItemBodyCO = New System.Windows.Forms.Panel()
        Me.cbtDWTCarriedCheck = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtFuelOnArrival = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtFuelOnDeparture = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDWTCarriedInfo = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCargoOnBoardInfo = New DevExpress.XtraEditors.SimpleButton()
        Me.txtCOWaterDensity = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCOWaterDensity = New System.Windows.Forms.Label()
        Me.txtCODWTCarried = New System.Windows.Forms.TextBox()
        Me.lblCODWTCarried = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCOTotalCargoOnBoard = New System.Windows.Forms.TextBox()
        Me.txtCOFreeDWT = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblCOTotalCargoOnBoard = New System.Windows.Forms.Label()
        Me.flpanStoppages = New System.Windows.Forms.FlowLayoutPanel()
        Me.cbtNewStoppage = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditStoppage = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDeleteStoppage = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxStoppages = New System.Windows.Forms.GroupBox()
        Me.dbgStoppages = New System.Windows.Forms.DataGridView()
        Me.StoppageStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StoppageType = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.StoppageHourFrom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StoppageHourTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StoppageComments = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtCODraftAFT = New System.Windows.Forms.TextBox()
        Me.txtCODraftFWD = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblCODraftAFT = New System.Windows.Forms.Label()
        Me.lblCODraftFWD = New System.Windows.Forms.Label()
        Me.txtCOFreeVolume = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblCOFreeDWT = New System.Windows.Forms.Label()
        Me.lblCOFreeVolume = New System.Windows.Forms.Label()
        Me.txtCOFWOnBoard = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.flpanLoad = New System.Windows.Forms.FlowLayoutPanel()
        Me.cbtExpandLoad = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxLoaded = New System.Windows.Forms.GroupBox()
        Me.dbgCargoesLoaded = New System.Windows.Forms.DataGridView()
        Me.LoadedName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LoadedUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LoadedQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LoadedComments = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.flpanDischarge = New System.Windows.Forms.FlowLayoutPanel()
        Me.cbtExpandDischarge = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxDischarged = New System.Windows.Forms.GroupBox()
        Me.dbgCargoesDischarged = New System.Windows.Forms.DataGridView()
        Me.DischargedName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DischargedUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DischargedQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DischargedComments = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtCOGarbage = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblCOGarbage = New System.Windows.Forms.Label()
        Me.txtCOFW = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblCOLoadCmpCaption = New System.Windows.Forms.Label()
        Me.txtCOLoadCompHour = New System.Windows.Forms.MaskedTextBox()
        Me.lblCOLoadCompHour = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.dtpCOLoadComp = New System.Windows.Forms.DateTimePicker()
        Me.lblCOLoadComCaption = New System.Windows.Forms.Label()
        Me.txtCOLoadComeHour = New System.Windows.Forms.MaskedTextBox()
        Me.lblCOLoadComeHour = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.dtpCOLoadCome = New System.Windows.Forms.DateTimePicker()
        Me.lblCODisCmpCaption = New System.Windows.Forms.Label()
        Me.txtCODisCompHour = New System.Windows.Forms.MaskedTextBox()
        Me.lblCODisCompHour = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.dtpCODisComp = New System.Windows.Forms.DateTimePicker()
        Me.lblCODisComCaption = New System.Windows.Forms.Label()
        Me.txtCODisComeHour = New System.Windows.Forms.MaskedTextBox()
        Me.lblCODisComeHour = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpCODisCome = New System.Windows.Forms.DateTimePicker()
        Me.tlpanCO = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpanpicDRItemCOEnablePicture = New DevExpress.XtraEditors.PictureEdit()
        Me.tlpanpicDRItemCOStatusPicture = New DevExpress.XtraEditors.PictureEdit()
        Me.tlpanChkCOCompleted = New System.Windows.Forms.CheckBox()
        Me.lblCO = New System.Windows.Forms.Label()
        Me.lblCOFW = New System.Windows.Forms.Label()
        Me.lblCODisCome = New System.Windows.Forms.Label()
        Me.lblCODisComp = New System.Windows.Forms.Label()
        Me.lblCOLoadCome = New System.Windows.Forms.Label()
        Me.lblCOLoadComp = New System.Windows.Forms.Label()
        Me.lblCOFWOnBoard = New System.Windows.Forms.Label()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.provMessage = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.provInformation = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.imlStatusDX = New DevExpress.Utils.ImageCollection(Me.components)
        Me.txtCOItemComments = New IXNOVO.ctrlAutosizableTextBox()
        Me.txtCEItemComments = New IXNOVO.ctrlAutosizableTextBox()
        Me.ClsPortLocalBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtMAItemComments = New IXNOVO.ctrlAutosizableTextBox()
        Me.tlpanItemHeader.SuspendLayout()
        Me.tlpanDate.SuspendLayout()
        Me.tlpanStatus.SuspendLayout()
        CType(Me.tlpanpicDRItemStatusPicture.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlItemPicturesDX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panItemBodyMA.SuspendLayout()
        Me.flpanMADocuments.SuspendLayout()
        CType(Me.dbgDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlExpandsDX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxMAOperational.SuspendLayout()
        CType(Me.cmbMAPortsLocal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panMANextPort.SuspendLayout()
        Me.gboxMAWeather.SuspendLayout()
        CType(Me.imlWeatherGeneralDX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlWindDirectionDX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlHullDirectionDX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxMAGeneral.SuspendLayout()
        Me.tlpanMA.SuspendLayout()
        CType(Me.tlpanpicDRItemMAEnablePicture.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tlpanpicDRItemMAStatusPicture.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panItemBodyCE.SuspendLayout()
        Me.flpanDelivery.SuspendLayout()
        Me.gboxDeliveries.SuspendLayout()
        CType(Me.dbgDeliveries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flpanConsumption.SuspendLayout()
        CType(Me.splitConsumptionsEngine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitConsumptionsEngine.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitConsumptionsEngine.Panel1.SuspendLayout()
        CType(Me.splitConsumptionsEngine.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitConsumptionsEngine.Panel2.SuspendLayout()
        Me.splitConsumptionsEngine.SuspendLayout()
        Me.gboxFuelConsumption.SuspendLayout()
        CType(Me.dbgItemFuelConsumption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOilConsumption.SuspendLayout()
        CType(Me.dbgItemOilConsumption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpanCE.SuspendLayout()
        CType(Me.tlpanpicDRItemCEEnablePicture.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tlpanpicDRItemCEStatusPicture.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panItemBodyCO.SuspendLayout()
        Me.flpanStoppages.SuspendLayout()
        Me.gboxStoppages.SuspendLayout()
        CType(Me.dbgStoppages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flpanLoad.SuspendLayout()
        Me.gboxLoaded.SuspendLayout()
        CType(Me.dbgCargoesLoaded, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flpanDischarge.SuspendLayout()
        Me.gboxDischarged.SuspendLayout()
        CType(Me.dbgCargoesDischarged, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpanCO.SuspendLayout()
        CType(Me.tlpanpicDRItemCOEnablePicture.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tlpanpicDRItemCOStatusPicture.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlStatusDX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsPortLocalBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpanItemHeader
        '
        Me.tlpanItemHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpanItemHeader.AutoSize = True
        Me.tlpanItemHeader.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlpanItemHeader.BackColor = System.Drawing.Color.Gray
        Me.tlpanItemHeader.ColumnCount = 4
        Me.tlpanItemHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpanItemHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanItemHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpanItemHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpanItemHeader.Controls.Add(Me.tlpanDate, 0, 1)
        Me.tlpanItemHeader.Controls.Add(Me.cbtHelp, 3, 0)
        Me.tlpanItemHeader.Controls.Add(Me.tlpanMaster, 1, 1)
        Me.tlpanItemHeader.Controls.Add(Me.tlpanStatus, 1, 0)
        Me.tlpanItemHeader.Controls.Add(Me.cbtSelect, 2, 0)
        Me.tlpanItemHeader.Controls.Add(Me.lblDRItemCaption, 0, 0)
        Me.tlpanItemHeader.Location = New System.Drawing.Point(64, 4)
        Me.tlpanItemHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.tlpanItemHeader.Name = "tlpanItemHeader"
        Me.tlpanItemHeader.RowCount = 2
        Me.tlpanItemHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpanItemHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tlpanItemHeader.Size = New System.Drawing.Size(969, 49)
        Me.tlpanItemHeader.TabIndex = 1
        '
        'tlpanDate
        '
        Me.tlpanDate.ColumnCount = 2
        Me.tlpanDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 107.0!))
        Me.tlpanDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanDate.Controls.Add(Me.tlpanlblDRNumber, 0, 0)
        Me.tlpanDate.Controls.Add(Me.tlpanlblDRItemNumber, 1, 0)
        Me.tlpanDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanDate.Location = New System.Drawing.Point(1, 28)
        Me.tlpanDate.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpanDate.Name = "tlpanDate"
        Me.tlpanDate.RowCount = 1
        Me.tlpanDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanDate.Size = New System.Drawing.Size(161, 20)
        Me.tlpanDate.TabIndex = 1
        '
        'tlpanlblDRNumber
        '
        Me.tlpanlblDRNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanlblDRNumber.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tlpanlblDRNumber.ForeColor = System.Drawing.Color.White
        Me.tlpanlblDRNumber.Location = New System.Drawing.Point(4, 0)
        Me.tlpanlblDRNumber.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.tlpanlblDRNumber.Name = "tlpanlblDRNumber"
        Me.tlpanlblDRNumber.Size = New System.Drawing.Size(99, 20)
        Me.tlpanlblDRNumber.TabIndex = 1
        '
        'tlpanlblDRItemNumber
        '
        Me.tlpanlblDRItemNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanlblDRItemNumber.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tlpanlblDRItemNumber.ForeColor = System.Drawing.Color.White
        Me.tlpanlblDRItemNumber.Location = New System.Drawing.Point(111, 0)
        Me.tlpanlblDRItemNumber.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.tlpanlblDRItemNumber.Name = "tlpanlblDRItemNumber"
        Me.tlpanlblDRItemNumber.Size = New System.Drawing.Size(46, 20)
        Me.tlpanlblDRItemNumber.TabIndex = 2
        '
        'cbtHelp
        '
        Me.cbtHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cbtHelp.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbtHelp.FlatAppearance.BorderSize = 0
        Me.cbtHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbtHelp.Image = My.Resources.Resources.Help_16_1
        Me.cbtHelp.Location = New System.Drawing.Point(940, 0)
        Me.cbtHelp.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtHelp.Name = "cbtHelp"
        Me.cbtHelp.Size = New System.Drawing.Size(29, 27)
        Me.cbtHelp.TabIndex = 2
        Me.cbtHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cbtHelp.UseVisualStyleBackColor = True
        '
        'tlpanMaster
        '
        Me.tlpanMaster.ColumnCount = 2
        Me.tlpanMaster.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.tlpanMaster.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanMaster.Location = New System.Drawing.Point(164, 28)
        Me.tlpanMaster.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpanMaster.Name = "tlpanMaster"
        Me.tlpanMaster.RowCount = 1
        Me.tlpanMaster.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanMaster.Size = New System.Drawing.Size(748, 20)
        Me.tlpanMaster.TabIndex = 3
        '
        'tlpanStatus
        '
        Me.tlpanStatus.ColumnCount = 3
        Me.tlpanStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpanStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.tlpanStatus.Controls.Add(Me.tlpanpicDRItemStatusPicture, 0, 0)
        Me.tlpanStatus.Controls.Add(Me.cbtUp, 2, 0)
        Me.tlpanStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanStatus.Location = New System.Drawing.Point(163, 0)
        Me.tlpanStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanStatus.Name = "tlpanStatus"
        Me.tlpanStatus.RowCount = 1
        Me.tlpanStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanStatus.Size = New System.Drawing.Size(750, 27)
        Me.tlpanStatus.TabIndex = 5
        '
        'tlpanpicDRItemStatusPicture
        '
        Me.tlpanpicDRItemStatusPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanpicDRItemStatusPicture.EditValue = My.Resources.Resources.WaitAnim_16_new
        Me.tlpanpicDRItemStatusPicture.Location = New System.Drawing.Point(0, 0)
        Me.tlpanpicDRItemStatusPicture.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanpicDRItemStatusPicture.Name = "tlpanpicDRItemStatusPicture"
        Me.tlpanpicDRItemStatusPicture.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.tlpanpicDRItemStatusPicture.Properties.Appearance.Options.UseBackColor = True
        Me.tlpanpicDRItemStatusPicture.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tlpanpicDRItemStatusPicture.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.tlpanpicDRItemStatusPicture.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.tlpanpicDRItemStatusPicture.Size = New System.Drawing.Size(32, 27)
        Me.tlpanpicDRItemStatusPicture.TabIndex = 43
        Me.tlpanpicDRItemStatusPicture.ToolTip = "Completion status:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- waiting for completion" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- completed"
        '
        'cbtUp
        '
        Me.cbtUp.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbtUp.FlatAppearance.BorderSize = 0
        Me.cbtUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbtUp.Image = CType(resources.GetObject("cbtUp.Image"), System.Drawing.Image)
        Me.cbtUp.Location = New System.Drawing.Point(721, 0)
        Me.cbtUp.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtUp.Name = "cbtUp"
        Me.cbtUp.Size = New System.Drawing.Size(29, 27)
        Me.cbtUp.TabIndex = 7
        Me.cbtUp.TabStop = False
        Me.cbtUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ttInfo.SetToolTip(Me.cbtUp, "Move up to daily report header")
        Me.cbtUp.UseVisualStyleBackColor = False
        '
        'cbtSelect
        '
        Me.cbtSelect.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cbtSelect.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbtSelect.FlatAppearance.BorderSize = 0
        Me.cbtSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbtSelect.Image = My.Resources.Resources.Select_16
        Me.cbtSelect.Location = New System.Drawing.Point(913, 0)
        Me.cbtSelect.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtSelect.Name = "cbtSelect"
        Me.cbtSelect.Size = New System.Drawing.Size(27, 27)
        Me.cbtSelect.TabIndex = 6
        Me.cbtSelect.TabStop = False
        Me.cbtSelect.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cbtSelect.UseVisualStyleBackColor = False
        '
        'lblDRItemCaption
        '
        Me.lblDRItemCaption.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDRItemCaption.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblDRItemCaption.Appearance.Options.UseFont = True
        Me.lblDRItemCaption.Appearance.Options.UseForeColor = True
        Me.lblDRItemCaption.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblDRItemCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDRItemCaption.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblDRItemCaption.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDRItemCaption.ImageOptions.Images = Me.imlItemPicturesDX
        Me.lblDRItemCaption.Location = New System.Drawing.Point(3, 3)
        Me.lblDRItemCaption.Name = "lblDRItemCaption"
        Me.lblDRItemCaption.Size = New System.Drawing.Size(157, 21)
        Me.lblDRItemCaption.TabIndex = 7
        Me.lblDRItemCaption.Text = "Maneuvering"
        '
        'imlItemPicturesDX
        '
        Me.imlItemPicturesDX.ImageStream = CType(resources.GetObject("imlItemPicturesDX.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlItemPicturesDX.Images.SetKeyName(0, "Waves_32.png")
        Me.imlItemPicturesDX.Images.SetKeyName(1, "Propeller_32_2.png")
        Me.imlItemPicturesDX.Images.SetKeyName(2, "Anchor_32.png")
        Me.imlItemPicturesDX.Images.SetKeyName(3, "Forklift_32.png")
        '
        'panItemBodyMA
        '
        Me.panItemBodyMA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panItemBodyMA.BackColor = System.Drawing.SystemColors.Window
        Me.panItemBodyMA.Controls.Add(Me.flpanMADocuments)
        Me.panItemBodyMA.Controls.Add(Me.gboxMAOperational)
        Me.panItemBodyMA.Controls.Add(Me.txtMAItemComments)
        Me.panItemBodyMA.Controls.Add(Me.lblCommentsCaption)
        Me.panItemBodyMA.Controls.Add(Me.gboxMAWeather)
        Me.panItemBodyMA.Controls.Add(Me.gboxMAGeneral)
        Me.panItemBodyMA.Controls.Add(Me.tlpanMA)
        Me.panItemBodyMA.Location = New System.Drawing.Point(64, 50)
        Me.panItemBodyMA.Margin = New System.Windows.Forms.Padding(4)
        Me.panItemBodyMA.Name = "panItemBodyMA"
        Me.panItemBodyMA.Size = New System.Drawing.Size(969, 421)
        Me.panItemBodyMA.TabIndex = 3
        '
        'flpanMADocuments
        '
        Me.flpanMADocuments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flpanMADocuments.Controls.Add(Me.dbgDocuments)
        Me.flpanMADocuments.Controls.Add(Me.cbtNewDocument)
        Me.flpanMADocuments.Controls.Add(Me.cbtEditDocument)
        Me.flpanMADocuments.Controls.Add(Me.cbtDeleteDocument)
        Me.flpanMADocuments.Location = New System.Drawing.Point(7, 284)
        Me.flpanMADocuments.Margin = New System.Windows.Forms.Padding(4)
        Me.flpanMADocuments.Name = "flpanMADocuments"
        Me.flpanMADocuments.Size = New System.Drawing.Size(956, 92)
        Me.flpanMADocuments.TabIndex = 76
        '
        'dbgDocuments
        '
        Me.dbgDocuments.AllowUserToAddRows = False
        Me.dbgDocuments.AllowUserToDeleteRows = False
        Me.dbgDocuments.AllowUserToResizeColumns = False
        Me.dbgDocuments.AllowUserToResizeRows = False
        Me.dbgDocuments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbgDocuments.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgDocuments.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgDocuments.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgDocuments.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dbgDocuments.ColumnHeadersHeight = 21
        Me.dbgDocuments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgDocuments.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DocumentStamp, Me.DRDocumentItemStamp, Me.DocumentName, Me.DocumentDescription})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgDocuments.DefaultCellStyle = DataGridViewCellStyle2
        Me.dbgDocuments.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dbgDocuments.Location = New System.Drawing.Point(1, 1)
        Me.dbgDocuments.Margin = New System.Windows.Forms.Padding(1)
        Me.dbgDocuments.MultiSelect = False
        Me.dbgDocuments.Name = "dbgDocuments"
        Me.dbgDocuments.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.Format = "N3"
        DataGridViewCellStyle3.NullValue = Nothing
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgDocuments.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dbgDocuments.RowHeadersVisible = False
        Me.dbgDocuments.RowHeadersWidth = 51
        Me.dbgDocuments.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dbgDocuments.RowTemplate.Height = 18
        Me.dbgDocuments.RowTemplate.ReadOnly = True
        Me.dbgDocuments.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgDocuments.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgDocuments.Size = New System.Drawing.Size(688, 91)
        Me.dbgDocuments.TabIndex = 73
        Me.dbgDocuments.TabStop = False
        Me.ttInfo.SetToolTip(Me.dbgDocuments, "Consolidated daily consumption")
        '
        'DocumentStamp
        '
        Me.DocumentStamp.HeaderText = "ItemStamp"
        Me.DocumentStamp.MinimumWidth = 6
        Me.DocumentStamp.Name = "DocumentStamp"
        Me.DocumentStamp.ReadOnly = True
        Me.DocumentStamp.Visible = False
        Me.DocumentStamp.Width = 125
        '
        'DRDocumentItemStamp
        '
        Me.DRDocumentItemStamp.HeaderText = "DRDocumentItemStamp"
        Me.DRDocumentItemStamp.MinimumWidth = 6
        Me.DRDocumentItemStamp.Name = "DRDocumentItemStamp"
        Me.DRDocumentItemStamp.ReadOnly = True
        Me.DRDocumentItemStamp.Visible = False
        Me.DRDocumentItemStamp.Width = 125
        '
        'DocumentName
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DocumentName.DefaultCellStyle = DataGridViewCellStyle4
        Me.DocumentName.FillWeight = 200.0!
        Me.DocumentName.HeaderText = "Document name"
        Me.DocumentName.LinkColor = System.Drawing.Color.Navy
        Me.DocumentName.MinimumWidth = 6
        Me.DocumentName.Name = "DocumentName"
        Me.DocumentName.ReadOnly = True
        Me.DocumentName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DocumentName.Width = 200
        '
        'DocumentDescription
        '
        Me.DocumentDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DocumentDescription.DefaultCellStyle = DataGridViewCellStyle5
        Me.DocumentDescription.FillWeight = 288.0!
        Me.DocumentDescription.HeaderText = "Description"
        Me.DocumentDescription.MaxInputLength = 200
        Me.DocumentDescription.MinimumWidth = 6
        Me.DocumentDescription.Name = "DocumentDescription"
        Me.DocumentDescription.ReadOnly = True
        '
        'cbtNewDocument
        '
        Me.cbtNewDocument.ImageOptions.ImageIndex = 12
        Me.cbtNewDocument.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtNewDocument.Location = New System.Drawing.Point(693, 3)
        Me.cbtNewDocument.Name = "cbtNewDocument"
        Me.cbtNewDocument.Size = New System.Drawing.Size(80, 29)
        Me.cbtNewDocument.TabIndex = 78
        Me.cbtNewDocument.TabStop = False
        Me.cbtNewDocument.Tag = "E"
        Me.cbtNewDocument.Text = "New"
        Me.cbtNewDocument.ToolTip = "New document"
        '
        'imlExpandsDX
        '
        Me.imlExpandsDX.ImageStream = CType(resources.GetObject("imlExpandsDX.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlExpandsDX.Images.SetKeyName(0, "Expand_16.png")
        Me.imlExpandsDX.Images.SetKeyName(1, "Collapse_16.png")
        Me.imlExpandsDX.Images.SetKeyName(2, "Oil_16.png")
        Me.imlExpandsDX.Images.SetKeyName(3, "Wheel_16.png")
        Me.imlExpandsDX.Images.SetKeyName(4, "Cross_16.png")
        Me.imlExpandsDX.Images.SetKeyName(5, "DocEmpty_16.png")
        Me.imlExpandsDX.Images.SetKeyName(6, "FuelOp_32.png")
        Me.imlExpandsDX.Images.SetKeyName(7, "OilsOp_32.png")
        Me.imlExpandsDX.Images.SetKeyName(8, "FuelSu_32.png")
        Me.imlExpandsDX.Images.SetKeyName(9, "Stoper_32.png")
        Me.imlExpandsDX.Images.SetKeyName(10, "Info_32.png")
        Me.imlExpandsDX.Images.SetKeyName(11, "Ok_32.png")
        Me.imlExpandsDX.Images.SetKeyName(12, "Doc_16_New.png")
        '
        'cbtEditDocument
        '
        Me.cbtEditDocument.ImageOptions.ImageIndex = 3
        Me.cbtEditDocument.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtEditDocument.Location = New System.Drawing.Point(779, 3)
        Me.cbtEditDocument.Name = "cbtEditDocument"
        Me.cbtEditDocument.Size = New System.Drawing.Size(80, 29)
        Me.cbtEditDocument.TabIndex = 79
        Me.cbtEditDocument.TabStop = False
        Me.cbtEditDocument.Tag = "E"
        Me.cbtEditDocument.Text = "Edit"
        Me.cbtEditDocument.ToolTip = "Edit document"
        '
        'cbtDeleteDocument
        '
        Me.cbtDeleteDocument.ImageOptions.ImageIndex = 4
        Me.cbtDeleteDocument.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtDeleteDocument.Location = New System.Drawing.Point(865, 3)
        Me.cbtDeleteDocument.Name = "cbtDeleteDocument"
        Me.cbtDeleteDocument.Size = New System.Drawing.Size(80, 29)
        Me.cbtDeleteDocument.TabIndex = 80
        Me.cbtDeleteDocument.TabStop = False
        Me.cbtDeleteDocument.Tag = "E"
        Me.cbtDeleteDocument.Text = "Delete"
        Me.cbtDeleteDocument.ToolTip = "Delete document"
        '
        'gboxMAOperational
        '
        Me.gboxMAOperational.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gboxMAOperational.Controls.Add(Me.lblMAPortCode)
        Me.gboxMAOperational.Controls.Add(Me.cmbMAPortsLocal)
        Me.gboxMAOperational.Controls.Add(Me.txtMADraftFWD)
        Me.gboxMAOperational.Controls.Add(Me.txtMADraftAFT)
        Me.gboxMAOperational.Controls.Add(Me.lblMADraftFWD)
        Me.gboxMAOperational.Controls.Add(Me.lblMADraftAFT)
        Me.gboxMAOperational.Controls.Add(Me.txtMAAnchor)
        Me.gboxMAOperational.Controls.Add(Me.lblMAAnchor)
        Me.gboxMAOperational.Controls.Add(Me.txtMATugsNo)
        Me.gboxMAOperational.Controls.Add(Me.txtMAPilotsNo)
        Me.gboxMAOperational.Controls.Add(Me.lblMATugsNo)
        Me.gboxMAOperational.Controls.Add(Me.lblMAPilotsNo)
        Me.gboxMAOperational.Controls.Add(Me.Label34)
        Me.gboxMAOperational.Controls.Add(Me.txtMADistance)
        Me.gboxMAOperational.Controls.Add(Me.lblMAPorts)
        Me.gboxMAOperational.Controls.Add(Me.Label7)
        Me.gboxMAOperational.Controls.Add(Me.txtMANOR)
        Me.gboxMAOperational.Controls.Add(Me.lblMANORCaption)
        Me.gboxMAOperational.Controls.Add(Me.cmbMAAnchorOperation)
        Me.gboxMAOperational.Controls.Add(Me.lblMANOR)
        Me.gboxMAOperational.Controls.Add(Me.Label13)
        Me.gboxMAOperational.Controls.Add(Me.lblDailyDistanceCaption)
        Me.gboxMAOperational.Controls.Add(Me.Label12)
        Me.gboxMAOperational.Controls.Add(Me.lblMADistance)
        Me.gboxMAOperational.Controls.Add(Me.Panel2)
        Me.gboxMAOperational.Controls.Add(Me.Panel1)
        Me.gboxMAOperational.Controls.Add(Me.lblMAAnchorOperation)
        Me.gboxMAOperational.Controls.Add(Me.panMANextPort)
        Me.gboxMAOperational.Controls.Add(Me.Label1)
        Me.gboxMAOperational.Location = New System.Drawing.Point(7, 154)
        Me.gboxMAOperational.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxMAOperational.Name = "gboxMAOperational"
        Me.gboxMAOperational.Padding = New System.Windows.Forms.Padding(4)
        Me.gboxMAOperational.Size = New System.Drawing.Size(956, 123)
        Me.gboxMAOperational.TabIndex = 40
        Me.gboxMAOperational.TabStop = False
        Me.gboxMAOperational.Text = "Operational"
        '
        'lblMAPortCode
        '
        Me.lblMAPortCode.Location = New System.Drawing.Point(456, 10)
        Me.lblMAPortCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAPortCode.Name = "lblMAPortCode"
        Me.lblMAPortCode.Size = New System.Drawing.Size(39, 16)
        Me.lblMAPortCode.TabIndex = 95
        Me.lblMAPortCode.Text = "Port:"
        Me.lblMAPortCode.Visible = False
        '
        'cmbMAPortsLocal
        '
        Me.cmbMAPortsLocal.EditValue = ""
        Me.cmbMAPortsLocal.Location = New System.Drawing.Point(44, 90)
        Me.cmbMAPortsLocal.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMAPortsLocal.Name = "cmbMAPortsLocal"
        Me.cmbMAPortsLocal.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMAPortsLocal.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("PortNameLocal", "Port name", 120, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("PortPrefixLocal", "Port code", 70, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbMAPortsLocal.Properties.DataSource = Me.ClsPortLocalBindingSource
        Me.cmbMAPortsLocal.Properties.DisplayMember = "PortNameLocal"
        Me.cmbMAPortsLocal.Properties.ValueMember = "PortNameLocal"
        Me.cmbMAPortsLocal.Size = New System.Drawing.Size(168, 22)
        Me.cmbMAPortsLocal.TabIndex = 58
        Me.cmbMAPortsLocal.Tag = "E"
        '
        'txtMADraftFWD
        '
        Me.txtMADraftFWD.Location = New System.Drawing.Point(659, 90)
        Me.txtMADraftFWD.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMADraftFWD.MaxLength = 6
        Me.txtMADraftFWD.Name = "txtMADraftFWD"
        Me.txtMADraftFWD.Size = New System.Drawing.Size(61, 22)
        Me.txtMADraftFWD.TabIndex = 54
        Me.txtMADraftFWD.Tag = "E"
        Me.txtMADraftFWD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtMADraftFWD, "Change only if ballasted as sea!")
        '
        'txtMADraftAFT
        '
        Me.txtMADraftAFT.Location = New System.Drawing.Point(593, 90)
        Me.txtMADraftAFT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMADraftAFT.MaxLength = 6
        Me.txtMADraftAFT.Name = "txtMADraftAFT"
        Me.txtMADraftAFT.Size = New System.Drawing.Size(61, 22)
        Me.txtMADraftAFT.TabIndex = 53
        Me.txtMADraftAFT.Tag = "E"
        Me.txtMADraftAFT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtMADraftAFT, "Change only if ballasted as sea!")
        '
        'lblMADraftFWD
        '
        Me.lblMADraftFWD.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMADraftFWD.Location = New System.Drawing.Point(664, 91)
        Me.lblMADraftFWD.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMADraftFWD.Name = "lblMADraftFWD"
        Me.lblMADraftFWD.Size = New System.Drawing.Size(53, 22)
        Me.lblMADraftFWD.TabIndex = 94
        Me.lblMADraftFWD.Tag = "V"
        Me.lblMADraftFWD.Text = "8.88"
        Me.lblMADraftFWD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMADraftAFT
        '
        Me.lblMADraftAFT.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMADraftAFT.Location = New System.Drawing.Point(599, 91)
        Me.lblMADraftAFT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMADraftAFT.Name = "lblMADraftAFT"
        Me.lblMADraftAFT.Size = New System.Drawing.Size(53, 22)
        Me.lblMADraftAFT.TabIndex = 91
        Me.lblMADraftAFT.Tag = "V"
        Me.lblMADraftAFT.Text = "8.88"
        Me.lblMADraftAFT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMAAnchor
        '
        Me.txtMAAnchor.Location = New System.Drawing.Point(435, 90)
        Me.txtMAAnchor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMAAnchor.Mask = "00:00"
        Me.txtMAAnchor.Name = "txtMAAnchor"
        Me.txtMAAnchor.Size = New System.Drawing.Size(51, 22)
        Me.txtMAAnchor.TabIndex = 52
        Me.txtMAAnchor.Tag = "E"
        Me.txtMAAnchor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtMAAnchor, "Commence Of Sea Passage time")
        Me.txtMAAnchor.ValidatingType = GetType(Date)
        '
        'lblMAAnchor
        '
        Me.lblMAAnchor.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMAAnchor.Location = New System.Drawing.Point(435, 90)
        Me.lblMAAnchor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAAnchor.Name = "lblMAAnchor"
        Me.lblMAAnchor.Size = New System.Drawing.Size(52, 25)
        Me.lblMAAnchor.TabIndex = 54
        Me.lblMAAnchor.Tag = "V"
        Me.lblMAAnchor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMATugsNo
        '
        Me.txtMATugsNo.Location = New System.Drawing.Point(656, 55)
        Me.txtMATugsNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMATugsNo.MaxLength = 2
        Me.txtMATugsNo.Name = "txtMATugsNo"
        Me.txtMATugsNo.Size = New System.Drawing.Size(32, 22)
        Me.txtMATugsNo.TabIndex = 44
        Me.txtMATugsNo.Tag = "E"
        Me.txtMATugsNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMAPilotsNo
        '
        Me.txtMAPilotsNo.Location = New System.Drawing.Point(656, 26)
        Me.txtMAPilotsNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMAPilotsNo.MaxLength = 2
        Me.txtMAPilotsNo.Name = "txtMAPilotsNo"
        Me.txtMAPilotsNo.Size = New System.Drawing.Size(32, 22)
        Me.txtMAPilotsNo.TabIndex = 42
        Me.txtMAPilotsNo.Tag = "E"
        Me.txtMAPilotsNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMATugsNo
        '
        Me.lblMATugsNo.Location = New System.Drawing.Point(656, 54)
        Me.lblMATugsNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMATugsNo.Name = "lblMATugsNo"
        Me.lblMATugsNo.Size = New System.Drawing.Size(33, 25)
        Me.lblMATugsNo.TabIndex = 49
        Me.lblMATugsNo.Tag = "V"
        Me.lblMATugsNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMAPilotsNo
        '
        Me.lblMAPilotsNo.Location = New System.Drawing.Point(656, 26)
        Me.lblMAPilotsNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAPilotsNo.Name = "lblMAPilotsNo"
        Me.lblMAPilotsNo.Size = New System.Drawing.Size(33, 25)
        Me.lblMAPilotsNo.TabIndex = 48
        Me.lblMAPilotsNo.Tag = "V"
        Me.lblMAPilotsNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(212, 91)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(85, 22)
        Me.Label34.TabIndex = 60
        Me.Label34.Text = "Anchor op.:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMADistance
        '
        Me.txtMADistance.Location = New System.Drawing.Point(503, 26)
        Me.txtMADistance.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMADistance.MaxLength = 6
        Me.txtMADistance.Name = "txtMADistance"
        Me.txtMADistance.Size = New System.Drawing.Size(61, 22)
        Me.txtMADistance.TabIndex = 34
        Me.txtMADistance.Tag = "E"
        Me.txtMADistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMAPorts
        '
        Me.lblMAPorts.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMAPorts.Location = New System.Drawing.Point(44, 90)
        Me.lblMAPorts.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAPorts.Name = "lblMAPorts"
        Me.lblMAPorts.Size = New System.Drawing.Size(168, 25)
        Me.lblMAPorts.TabIndex = 59
        Me.lblMAPorts.Tag = "V"
        Me.lblMAPorts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(2, 94)
        Me.Label7.Margin = New System.Windows.Forms.Padding(1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 19)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "Port:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMANOR
        '
        Me.txtMANOR.Location = New System.Drawing.Point(503, 57)
        Me.txtMANOR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMANOR.Mask = "00:00"
        Me.txtMANOR.Name = "txtMANOR"
        Me.txtMANOR.Size = New System.Drawing.Size(51, 22)
        Me.txtMANOR.TabIndex = 51
        Me.txtMANOR.Tag = "E"
        Me.txtMANOR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtMANOR, "Notice Of Rediness")
        '
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
        Call InitializeComponentPart5()
    End Sub

End Class
