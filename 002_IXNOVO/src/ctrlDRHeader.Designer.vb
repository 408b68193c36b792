Partial Class ctrlDRHeader
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlDRHeader))
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim FieldInfo1 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo2 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo3 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo4 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo5 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo6 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo7 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo8 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo9 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo10 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo11 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo12 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo13 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo14 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo15 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo16 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo17 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo18 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo19 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo20 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo21 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo22 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo23 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo24 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo25 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo26 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo27 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo28 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo29 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo30 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo31 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo32 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo33 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo34 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo35 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo36 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo37 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo38 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo39 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo40 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo41 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo42 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo43 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo44 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo45 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo46 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo47 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo48 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo49 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo50 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo51 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo52 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo53 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo54 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo55 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo56 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo57 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo58 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo59 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo60 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo61 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo62 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo63 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo64 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo65 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo66 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo67 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo68 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo69 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo70 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo71 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo72 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo73 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo74 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo75 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo76 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo77 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo78 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim FieldInfo79 As DevExpress.DataAccess.Excel.FieldInfo = New DevExpress.DataAccess.Excel.FieldInfo()
        Dim CsvSourceOptions1 As DevExpress.DataAccess.Excel.CsvSourceOptions = New DevExpress.DataAccess.Excel.CsvSourceOptions()
        Me.tlpanHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.lblDRCaption = New System.Windows.Forms.Label()
        Me.tlpanDate = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpanlblDRNumber = New System.Windows.Forms.Label()
        Me.tlpanlblDRNumberItem = New System.Windows.Forms.Label()
        Me.cbtHelp = New System.Windows.Forms.Button()
        Me.tlpanMaster = New System.Windows.Forms.TableLayoutPanel()
        Me.lblOwnerCaption = New System.Windows.Forms.Label()
        Me.tlpanlblOwner = New System.Windows.Forms.Label()
        Me.tlpanStatus = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpanpicDREnablePicture = New DevExpress.XtraEditors.PictureEdit()
        Me.tlpanpicDRStatusPicture = New DevExpress.XtraEditors.PictureEdit()
        Me.tlpanchkCompleted = New System.Windows.Forms.CheckBox()
        Me.cbtSelect = New System.Windows.Forms.Button()
        Me.panBody = New System.Windows.Forms.Panel()
        Me.cbtEnginesReport = New DevExpress.XtraEditors.SimpleButton()
        Me.imlExpandsDX = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cbtImportEconomizer = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOperateReport = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxNavigationalData = New System.Windows.Forms.GroupBox()
        Me.cbtCalculateDistance = New DevExpress.XtraEditors.SimpleButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtInitialLat = New System.Windows.Forms.MaskedTextBox()
        Me.txtDailyDistance = New System.Windows.Forms.TextBox()
        Me.txtFinalLon = New System.Windows.Forms.MaskedTextBox()
        Me.txtFinalLat = New System.Windows.Forms.MaskedTextBox()
        Me.txtInitialLon = New System.Windows.Forms.MaskedTextBox()
        Me.lblDailyDistanceCaption = New System.Windows.Forms.Label()
        Me.lblFinalDailyPositionCaption = New System.Windows.Forms.Label()
        Me.lblInitialDailyPositionCaption = New System.Windows.Forms.Label()
        Me.lblInitialLat = New System.Windows.Forms.Label()
        Me.lblInitialLon = New System.Windows.Forms.Label()
        Me.lblFinalLat = New System.Windows.Forms.Label()
        Me.lblFinalLon = New System.Windows.Forms.Label()
        Me.lblDailyDistance = New System.Windows.Forms.Label()
        Me.gboxFuelData = New System.Windows.Forms.GroupBox()
        Me.flpanFuels = New System.Windows.Forms.FlowLayoutPanel()
        Me.cbtExpandFuels = New DevExpress.XtraEditors.SimpleButton()
        Me.dbgFuelTotal = New System.Windows.Forms.DataGridView()
        Me.FuelName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalFuel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainEnginesFuel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AuxEnginesFuel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BoilerFuel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IncineratorFuel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OtherFuel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.flpanOils = New System.Windows.Forms.FlowLayoutPanel()
        Me.cbtExpandOils = New DevExpress.XtraEditors.SimpleButton()
        Me.dbgOilTotal = New System.Windows.Forms.DataGridView()
        Me.OilName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalOil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupOil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriptionOil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gboxUsersData = New System.Windows.Forms.GroupBox()
        Me.cbtTakeFromLastDR = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbCOName = New System.Windows.Forms.ComboBox()
        Me.lblCONameCaption = New System.Windows.Forms.Label()
        Me.cmbCEName = New System.Windows.Forms.ComboBox()
        Me.lblCENameCaption = New System.Windows.Forms.Label()
        Me.cmbMAName = New System.Windows.Forms.ComboBox()
        Me.lblMasterNameCaption = New System.Windows.Forms.Label()
        Me.lblMasterName = New System.Windows.Forms.Label()
        Me.lblCEName = New System.Windows.Forms.Label()
        Me.lblCOName = New System.Windows.Forms.Label()
        Me.txtVoyageComments = New ctrlAutosizableTextBox()
        Me.lblCommentsCaption = New System.Windows.Forms.Label()
        Me.gboxVoyageData = New System.Windows.Forms.GroupBox()
        Me.cmbOnHireOffHire = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblOnHireOffHire = New System.Windows.Forms.Label()
        Me.dbgGeneralOverview = New System.Windows.Forms.DataGridView()
        Me.DRItemItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DRCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DRItemType = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.DateFrom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Remarks = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dtpDRDateEnd = New System.Windows.Forms.DateTimePicker()
        Me.lblDRDateEnd = New System.Windows.Forms.Label()
        Me.txtToUTC = New System.Windows.Forms.MaskedTextBox()
        Me.lblVesselStatusCaption = New System.Windows.Forms.Label()
        Me.txtFromUTC = New System.Windows.Forms.MaskedTextBox()
        Me.dtpDRDateBegin = New System.Windows.Forms.DateTimePicker()
        Me.lblDRDateBegin = New System.Windows.Forms.Label()
        Me.lblFromUTC = New System.Windows.Forms.Label()
        Me.lblToUTC = New System.Windows.Forms.Label()
        Me.panVoyageNo = New System.Windows.Forms.Panel()
        Me.cbtNewChartererVoyageNo = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNewOwnerVoyageNo = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbChartererVoyageNo = New System.Windows.Forms.ComboBox()
        Me.cmbOwnerVoyageNo = New System.Windows.Forms.ComboBox()
        Me.lblCharterVoyageNoCaption = New System.Windows.Forms.Label()
        Me.lblOwnerVoyageNoCaption = New System.Windows.Forms.Label()
        Me.lblOwnerVoyageNo = New System.Windows.Forms.LinkLabel()
        Me.lblChartererVoyageNo = New System.Windows.Forms.LinkLabel()
        Me.lblDRDateEndCaption = New System.Windows.Forms.Label()
        Me.lblDRDateBeginCaption = New System.Windows.Forms.Label()
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.provMessage = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.provInformation = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.dlgLoadEconomizerCSV = New System.Windows.Forms.OpenFileDialog()
        Me.EconomizerExcelDataSource = New DevExpress.DataAccess.Excel.ExcelDataSource()
        Me.imlStatusDX = New DevExpress.Utils.ImageCollection(Me.components)
        Me.tlpanHeader.SuspendLayout()
        Me.tlpanDate.SuspendLayout()
        Me.tlpanMaster.SuspendLayout()
        Me.tlpanStatus.SuspendLayout()
        CType(Me.tlpanpicDREnablePicture.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tlpanpicDRStatusPicture.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panBody.SuspendLayout()
        CType(Me.imlExpandsDX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxNavigationalData.SuspendLayout()
        Me.gboxFuelData.SuspendLayout()
        Me.flpanFuels.SuspendLayout()
        CType(Me.dbgFuelTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flpanOils.SuspendLayout()
        CType(Me.dbgOilTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxUsersData.SuspendLayout()
        Me.gboxVoyageData.SuspendLayout()
        CType(Me.cmbOnHireOffHire.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgGeneralOverview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panVoyageNo.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlStatusDX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'tlpanHeader
        Me.tlpanHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpanHeader.AutoSize = True
        Me.tlpanHeader.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlpanHeader.BackColor = System.Drawing.Color.Black
        Me.tlpanHeader.ColumnCount = 4
        Me.tlpanHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpanHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpanHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpanHeader.Controls.Add(Me.lblDRCaption, 0, 0)
        Me.tlpanHeader.Controls.Add(Me.tlpanDate, 0, 1)
        Me.tlpanHeader.Controls.Add(Me.cbtHelp, 3, 0)
        Me.tlpanHeader.Controls.Add(Me.tlpanMaster, 1, 1)
        Me.tlpanHeader.Controls.Add(Me.tlpanStatus, 1, 0)
        Me.tlpanHeader.Controls.Add(Me.cbtSelect, 2, 0)
        Me.tlpanHeader.Location = New System.Drawing.Point(32, 4)
        Me.tlpanHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.tlpanHeader.Name = "tlpanHeader"
        Me.tlpanHeader.RowCount = 2
        Me.tlpanHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpanHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tlpanHeader.Size = New System.Drawing.Size(1001, 49)
        Me.tlpanHeader.TabIndex = 0
        'lblDRCaption
        Me.lblDRCaption.AutoSize = True
        Me.lblDRCaption.BackColor = System.Drawing.Color.Black
        Me.lblDRCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDRCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDRCaption.ForeColor = System.Drawing.Color.White
        Me.lblDRCaption.Location = New System.Drawing.Point(4, 0)
        Me.lblDRCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDRCaption.Name = "lblDRCaption"
        Me.lblDRCaption.Size = New System.Drawing.Size(165, 27)
        Me.lblDRCaption.TabIndex = 0
        Me.lblDRCaption.Text = "Daily Report"
        Me.lblDRCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'tlpanDate
        Me.tlpanDate.ColumnCount = 2
        Me.tlpanDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 133.0!))
        Me.tlpanDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanDate.Controls.Add(Me.tlpanlblDRNumber, 0, 0)
        Me.tlpanDate.Controls.Add(Me.tlpanlblDRNumberItem, 1, 0)
        Me.tlpanDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanDate.Location = New System.Drawing.Point(1, 28)
        Me.tlpanDate.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpanDate.Name = "tlpanDate"
        Me.tlpanDate.RowCount = 1
        Me.tlpanDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanDate.Size = New System.Drawing.Size(171, 20)
        Me.tlpanDate.TabIndex = 1
        'tlpanlblDRNumber
        Me.tlpanlblDRNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanlblDRNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tlpanlblDRNumber.ForeColor = System.Drawing.Color.White
        Me.tlpanlblDRNumber.Location = New System.Drawing.Point(4, 0)
        Me.tlpanlblDRNumber.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.tlpanlblDRNumber.Name = "tlpanlblDRNumber"
        Me.tlpanlblDRNumber.Size = New System.Drawing.Size(125, 20)
        Me.tlpanlblDRNumber.TabIndex = 1
        'tlpanlblDRNumberItem
        Me.tlpanlblDRNumberItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanlblDRNumberItem.Location = New System.Drawing.Point(137, 0)
        Me.tlpanlblDRNumberItem.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.tlpanlblDRNumberItem.Name = "tlpanlblDRNumberItem"
        Me.tlpanlblDRNumberItem.Size = New System.Drawing.Size(30, 20)
        Me.tlpanlblDRNumberItem.TabIndex = 2
        'cbtHelp
        Me.cbtHelp.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cbtHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cbtHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtHelp.FlatAppearance.BorderSize = 0
        Me.cbtHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbtHelp.Image = My.Resources.Resources.Help_16_1
        Me.cbtHelp.Location = New System.Drawing.Point(972, 0)
        Me.cbtHelp.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtHelp.Name = "cbtHelp"
        Me.cbtHelp.Size = New System.Drawing.Size(29, 27)
        Me.cbtHelp.TabIndex = 2
        Me.cbtHelp.TabStop = False
        Me.cbtHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ttInfo.SetToolTip(Me.cbtHelp, "Help")
        Me.cbtHelp.UseVisualStyleBackColor = True
        'tlpanMaster
        Me.tlpanMaster.ColumnCount = 2
        Me.tlpanMaster.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.tlpanMaster.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanMaster.Controls.Add(Me.lblOwnerCaption, 0, 0)
        Me.tlpanMaster.Controls.Add(Me.tlpanlblOwner, 1, 0)
        Me.tlpanMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanMaster.Location = New System.Drawing.Point(174, 28)
        Me.tlpanMaster.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpanMaster.Name = "tlpanMaster"
        Me.tlpanMaster.RowCount = 1
        Me.tlpanMaster.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanMaster.Size = New System.Drawing.Size(770, 20)
        Me.tlpanMaster.TabIndex = 3
        'lblOwnerCaption
        Me.lblOwnerCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOwnerCaption.ForeColor = System.Drawing.Color.White
        Me.lblOwnerCaption.Location = New System.Drawing.Point(4, 0)
        Me.lblOwnerCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOwnerCaption.Name = "lblOwnerCaption"
        Me.lblOwnerCaption.Size = New System.Drawing.Size(80, 20)
        Me.lblOwnerCaption.TabIndex = 0
        Me.lblOwnerCaption.Text = "Filled by:"
        Me.lblOwnerCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        'tlpanlblOwner
        Me.tlpanlblOwner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanlblOwner.ForeColor = System.Drawing.Color.White
        Me.tlpanlblOwner.Location = New System.Drawing.Point(92, 0)
        Me.tlpanlblOwner.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.tlpanlblOwner.Name = "tlpanlblOwner"
        Me.tlpanlblOwner.Size = New System.Drawing.Size(674, 20)
        Me.tlpanlblOwner.TabIndex = 1
        'tlpanStatus
        Me.tlpanStatus.AutoSize = True
        Me.tlpanStatus.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlpanStatus.ColumnCount = 3
        Me.tlpanStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpanStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.tlpanStatus.Controls.Add(Me.tlpanpicDREnablePicture, 1, 0)
        Me.tlpanStatus.Controls.Add(Me.tlpanpicDRStatusPicture, 0, 0)
        Me.tlpanStatus.Controls.Add(Me.tlpanchkCompleted, 2, 0)
        Me.tlpanStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanStatus.Location = New System.Drawing.Point(173, 0)
        Me.tlpanStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanStatus.Name = "tlpanStatus"
        Me.tlpanStatus.RowCount = 1
        Me.tlpanStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpanStatus.Size = New System.Drawing.Size(772, 27)
        Me.tlpanStatus.TabIndex = 5
        'tlpanpicDREnablePicture
        Me.tlpanpicDREnablePicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanpicDREnablePicture.EditValue = My.Resources.Resources.Empty_16
        Me.tlpanpicDREnablePicture.Location = New System.Drawing.Point(32, 0)
        Me.tlpanpicDREnablePicture.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanpicDREnablePicture.Name = "tlpanpicDREnablePicture"
        Me.tlpanpicDREnablePicture.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.tlpanpicDREnablePicture.Properties.Appearance.Options.UseBackColor = True
        Me.tlpanpicDREnablePicture.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tlpanpicDREnablePicture.Properties.PictureAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.tlpanpicDREnablePicture.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.tlpanpicDREnablePicture.Properties.ShowMenu = False
        Me.tlpanpicDREnablePicture.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.tlpanpicDREnablePicture.Size = New System.Drawing.Size(580, 27)
        Me.tlpanpicDREnablePicture.TabIndex = 35
        Me.tlpanpicDREnablePicture.ToolTip = "Access status:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- locked for edition" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- unlocked" &
    " for edition"
        'tlpanpicDRStatusPicture
        Me.tlpanpicDRStatusPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanpicDRStatusPicture.EditValue = My.Resources.Resources.WaitAnim_32
        Me.tlpanpicDRStatusPicture.Location = New System.Drawing.Point(0, 0)
        Me.tlpanpicDRStatusPicture.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanpicDRStatusPicture.Name = "tlpanpicDRStatusPicture"
        Me.tlpanpicDRStatusPicture.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.tlpanpicDRStatusPicture.Properties.Appearance.Options.UseBackColor = True
        Me.tlpanpicDRStatusPicture.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tlpanpicDRStatusPicture.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.tlpanpicDRStatusPicture.Properties.ShowMenu = False
        Me.tlpanpicDRStatusPicture.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.tlpanpicDRStatusPicture.Size = New System.Drawing.Size(32, 27)
        Me.tlpanpicDRStatusPicture.TabIndex = 34
        Me.tlpanpicDRStatusPicture.ToolTip = "Completion status:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- waiting for completion" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- completed"
        'tlpanchkCompleted
        Me.tlpanchkCompleted.AutoEllipsis = True
        Me.tlpanchkCompleted.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpanchkCompleted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanchkCompleted.ForeColor = System.Drawing.Color.White
        Me.tlpanchkCompleted.Location = New System.Drawing.Point(612, 0)
        Me.tlpanchkCompleted.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanchkCompleted.Name = "tlpanchkCompleted"
        Me.tlpanchkCompleted.Size = New System.Drawing.Size(160, 27)
        Me.tlpanchkCompleted.TabIndex = 5
        Me.tlpanchkCompleted.Text = "Entry completed"
        Me.tlpanchkCompleted.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttInfo.SetToolTip(Me.tlpanchkCompleted, "Check this box if all entry" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to this part of daily report" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "are completed")
        Me.tlpanchkCompleted.UseVisualStyleBackColor = True
        'cbtSelect
        Me.cbtSelect.AutoSize = True
        Me.cbtSelect.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cbtSelect.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cbtSelect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtSelect.FlatAppearance.BorderSize = 0
        Me.cbtSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbtSelect.Image = My.Resources.Resources.Select_16
        Me.cbtSelect.Location = New System.Drawing.Point(945, 0)
        Me.cbtSelect.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtSelect.Name = "cbtSelect"
        Me.cbtSelect.Size = New System.Drawing.Size(27, 27)
        Me.cbtSelect.TabIndex = 6
        Me.cbtSelect.TabStop = False
        Me.cbtSelect.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ttInfo.SetToolTip(Me.cbtSelect, "Select Daily Report header")
        Me.cbtSelect.UseVisualStyleBackColor = True
        'panBody
        Me.panBody.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panBody.BackColor = System.Drawing.SystemColors.Window
        Me.panBody.Controls.Add(Me.cbtEnginesReport)
        Me.panBody.Controls.Add(Me.cbtImportEconomizer)
        Me.panBody.Controls.Add(Me.cbtOperateReport)
        Me.panBody.Controls.Add(Me.gboxNavigationalData)
        Me.panBody.Controls.Add(Me.gboxFuelData)
        Me.panBody.Controls.Add(Me.gboxUsersData)
        Me.panBody.Controls.Add(Me.txtVoyageComments)
        Me.panBody.Controls.Add(Me.lblCommentsCaption)
        Me.panBody.Controls.Add(Me.gboxVoyageData)
        Me.panBody.Location = New System.Drawing.Point(32, 50)
        Me.panBody.Margin = New System.Windows.Forms.Padding(4)
        Me.panBody.Name = "panBody"
        Me.panBody.Size = New System.Drawing.Size(1001, 533)
        Me.panBody.TabIndex = 1
        'cbtEnginesReport
        Me.cbtEnginesReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtEnginesReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cbtEnginesReport.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtEnginesReport.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtEnginesReport.Location = New System.Drawing.Point(879, 501)
        Me.cbtEnginesReport.Name = "cbtEnginesReport"
        Me.cbtEnginesReport.Size = New System.Drawing.Size(115, 25)
        Me.cbtEnginesReport.TabIndex = 115
        Me.cbtEnginesReport.TabStop = False
        Me.cbtEnginesReport.Tag = "E"
        Me.cbtEnginesReport.Text = "Engines report"
        Me.cbtEnginesReport.ToolTip = "Fuels report:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " deliveries, surveys, consumption, act" &
    "ual total"
        'imlExpandsDX
        Me.imlExpandsDX.ImageStream = CType(resources.GetObject("imlExpandsDX.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlExpandsDX.Images.SetKeyName(0, "Expand_16.png")
        Me.imlExpandsDX.Images.SetKeyName(1, "Collapse_16.png")
        Me.imlExpandsDX.Images.SetKeyName(2, "FuelOp_32.png")
        Me.imlExpandsDX.Images.SetKeyName(3, "OilsOp_32.png")
        Me.imlExpandsDX.Images.SetKeyName(4, "Wheel_24.png")
        Me.imlExpandsDX.Images.SetKeyName(5, "ECO_20.png")
        Me.imlExpandsDX.Images.SetKeyName(6, "Calc_16.png")
        'cbtImportEconomizer
        Me.cbtImportEconomizer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtImportEconomizer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cbtImportEconomizer.ImageOptions.ImageIndex = 5
        Me.cbtImportEconomizer.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtImportEconomizer.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtImportEconomizer.Location = New System.Drawing.Point(757, 472)
        Me.cbtImportEconomizer.Name = "cbtImportEconomizer"
        Me.cbtImportEconomizer.Size = New System.Drawing.Size(237, 25)
        Me.cbtImportEconomizer.TabIndex = 113
        Me.cbtImportEconomizer.TabStop = False
        Me.cbtImportEconomizer.Tag = "E"
        Me.cbtImportEconomizer.Text = "Import data from economizer"
        'cbtOperateReport
        Me.cbtOperateReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtOperateReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cbtOperateReport.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtOperateReport.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtOperateReport.Location = New System.Drawing.Point(757, 501)
        Me.cbtOperateReport.Name = "cbtOperateReport"
        Me.cbtOperateReport.Size = New System.Drawing.Size(115, 25)
        Me.cbtOperateReport.TabIndex = 114
        Me.cbtOperateReport.TabStop = False
        Me.cbtOperateReport.Tag = "E"
        Me.cbtOperateReport.Text = "Cargo report"
        Me.cbtOperateReport.ToolTip = "Cargos report:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " loading, discharging cargo"
        'gboxNavigationalData
        Me.gboxNavigationalData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gboxNavigationalData.Controls.Add(Me.cbtCalculateDistance)
        Me.gboxNavigationalData.Controls.Add(Me.Label2)
        Me.gboxNavigationalData.Controls.Add(Me.Label1)
        Me.gboxNavigationalData.Controls.Add(Me.txtInitialLat)
        Me.gboxNavigationalData.Controls.Add(Me.txtDailyDistance)
        Me.gboxNavigationalData.Controls.Add(Me.txtFinalLon)
        Me.gboxNavigationalData.Controls.Add(Me.txtFinalLat)
        Me.gboxNavigationalData.Controls.Add(Me.txtInitialLon)
        Me.gboxNavigationalData.Controls.Add(Me.lblDailyDistanceCaption)
        Me.gboxNavigationalData.Controls.Add(Me.lblFinalDailyPositionCaption)
        Me.gboxNavigationalData.Controls.Add(Me.lblInitialDailyPositionCaption)
        Me.gboxNavigationalData.Controls.Add(Me.lblInitialLat)
        Me.gboxNavigationalData.Controls.Add(Me.lblInitialLon)
        Me.gboxNavigationalData.Controls.Add(Me.lblFinalLat)
        Me.gboxNavigationalData.Controls.Add(Me.lblFinalLon)
        Me.gboxNavigationalData.Controls.Add(Me.lblDailyDistance)
        Me.gboxNavigationalData.Location = New System.Drawing.Point(757, 292)
        Me.gboxNavigationalData.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxNavigationalData.Name = "gboxNavigationalData"
        Me.gboxNavigationalData.Padding = New System.Windows.Forms.Padding(4)
        Me.gboxNavigationalData.Size = New System.Drawing.Size(237, 174)
        Me.gboxNavigationalData.TabIndex = 28
        Me.gboxNavigationalData.TabStop = False
        Me.gboxNavigationalData.Text = "Navigation position"
        'cbtCalculateDistance
        Me.cbtCalculateDistance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtCalculateDistance.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cbtCalculateDistance.ImageOptions.ImageIndex = 6
        Me.cbtCalculateDistance.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtCalculateDistance.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtCalculateDistance.Location = New System.Drawing.Point(190, 136)
        Me.cbtCalculateDistance.Name = "cbtCalculateDistance"
        Me.cbtCalculateDistance.Size = New System.Drawing.Size(25, 25)
        Me.cbtCalculateDistance.TabIndex = 114
        Me.cbtCalculateDistance.TabStop = False
        Me.cbtCalculateDistance.Tag = "E"
        Me.cbtCalculateDistance.ToolTip = "Calculate distance from Daily Report elements"
        'Label2
        Me.Label2.Location = New System.Drawing.Point(13, 110)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 22)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Final Lon:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label1
        Me.Label1.Location = New System.Drawing.Point(9, 50)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 22)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Initial Lon:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtInitialLat
        Me.txtInitialLat.AsciiOnly = True
        Me.txtInitialLat.Location = New System.Drawing.Point(120, 21)
        Me.txtInitialLat.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInitialLat.Mask = "L 00° 00.0'"
        Me.txtInitialLat.Name = "txtInitialLat"
        Me.txtInitialLat.Size = New System.Drawing.Size(96, 22)
        Me.txtInitialLat.TabIndex = 19
        Me.txtInitialLat.Tag = "E"
        'txtDailyDistance
        Me.txtDailyDistance.Location = New System.Drawing.Point(120, 138)
        Me.txtDailyDistance.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDailyDistance.MaxLength = 6
        Me.txtDailyDistance.Name = "txtDailyDistance"
        Me.txtDailyDistance.Size = New System.Drawing.Size(56, 22)
        Me.txtDailyDistance.TabIndex = 26
        Me.txtDailyDistance.Tag = "E"
        Me.txtDailyDistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ttInfo.SetToolTip(Me.txtDailyDistance, "Distance gone during Daily Report period")
        'txtFinalLon
        Me.txtFinalLon.AsciiOnly = True
        Me.txtFinalLon.Location = New System.Drawing.Point(120, 110)
        Me.txtFinalLon.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFinalLon.Mask = "L 000° 00.0'"
        Me.txtFinalLon.Name = "txtFinalLon"
        Me.txtFinalLon.Size = New System.Drawing.Size(96, 22)
        Me.txtFinalLon.TabIndex = 25
        Me.txtFinalLon.Tag = "E"
        'txtFinalLat
        Me.txtFinalLat.AsciiOnly = True
        Me.txtFinalLat.Location = New System.Drawing.Point(120, 81)
        Me.txtFinalLat.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFinalLat.Mask = "L 00° 00.0'"
        Me.txtFinalLat.Name = "txtFinalLat"
        Me.txtFinalLat.Size = New System.Drawing.Size(96, 22)
        Me.txtFinalLat.TabIndex = 23
        Me.txtFinalLat.Tag = "E"
        'txtInitialLon
        Me.txtInitialLon.AsciiOnly = True
        Me.txtInitialLon.Location = New System.Drawing.Point(120, 50)
        Me.txtInitialLon.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInitialLon.Mask = "L 000° 00.0'"
        Me.txtInitialLon.Name = "txtInitialLon"
        Me.txtInitialLon.Size = New System.Drawing.Size(96, 22)
        Me.txtInitialLon.TabIndex = 21
        Me.txtInitialLon.Tag = "E"
        'lblDailyDistanceCaption
        Me.lblDailyDistanceCaption.Location = New System.Drawing.Point(6, 138)
        Me.lblDailyDistanceCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDailyDistanceCaption.Name = "lblDailyDistanceCaption"
        Me.lblDailyDistanceCaption.Size = New System.Drawing.Size(107, 22)
        Me.lblDailyDistanceCaption.TabIndex = 2
        Me.lblDailyDistanceCaption.Text = "Distance [NM]:"
        Me.lblDailyDistanceCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblFinalDailyPositionCaption
        Me.lblFinalDailyPositionCaption.Location = New System.Drawing.Point(13, 81)
        Me.lblFinalDailyPositionCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFinalDailyPositionCaption.Name = "lblFinalDailyPositionCaption"
        Me.lblFinalDailyPositionCaption.Size = New System.Drawing.Size(100, 22)
        Me.lblFinalDailyPositionCaption.TabIndex = 1
        Me.lblFinalDailyPositionCaption.Text = "Final Lat:"
        Me.lblFinalDailyPositionCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblInitialDailyPositionCaption
        Me.lblInitialDailyPositionCaption.Location = New System.Drawing.Point(9, 21)
        Me.lblInitialDailyPositionCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInitialDailyPositionCaption.Name = "lblInitialDailyPositionCaption"
        Me.lblInitialDailyPositionCaption.Size = New System.Drawing.Size(104, 22)
        Me.lblInitialDailyPositionCaption.TabIndex = 0
        Me.lblInitialDailyPositionCaption.Text = "Initial Lat:"
        Me.lblInitialDailyPositionCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblInitialLat
        Me.lblInitialLat.Location = New System.Drawing.Point(120, 23)
        Me.lblInitialLat.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInitialLat.Name = "lblInitialLat"
        Me.lblInitialLat.Size = New System.Drawing.Size(97, 22)
        Me.lblInitialLat.TabIndex = 28
        Me.lblInitialLat.Tag = "V"
        Me.lblInitialLat.Text = "N"
        Me.lblInitialLat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblInitialLon
        Me.lblInitialLon.Location = New System.Drawing.Point(120, 52)
        Me.lblInitialLon.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInitialLon.Name = "lblInitialLon"
        Me.lblInitialLon.Size = New System.Drawing.Size(97, 22)
        Me.lblInitialLon.TabIndex = 29
        Me.lblInitialLon.Tag = "V"
        Me.lblInitialLon.Text = "N"
        Me.lblInitialLon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblFinalLat
        Me.lblFinalLat.Location = New System.Drawing.Point(120, 84)
        Me.lblFinalLat.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFinalLat.Name = "lblFinalLat"
        Me.lblFinalLat.Size = New System.Drawing.Size(97, 22)
        Me.lblFinalLat.TabIndex = 30
        Me.lblFinalLat.Tag = "V"
        Me.lblFinalLat.Text = "N"
        Me.lblFinalLat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblFinalLon
        Me.lblFinalLon.Location = New System.Drawing.Point(120, 113)
        Me.lblFinalLon.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFinalLon.Name = "lblFinalLon"
        Me.lblFinalLon.Size = New System.Drawing.Size(97, 22)
        Me.lblFinalLon.TabIndex = 31
        Me.lblFinalLon.Tag = "V"
        Me.lblFinalLon.Text = "N"
        Me.lblFinalLon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblDailyDistance
        Me.lblDailyDistance.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDailyDistance.Location = New System.Drawing.Point(123, 142)
        Me.lblDailyDistance.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDailyDistance.Name = "lblDailyDistance"
        Me.lblDailyDistance.Size = New System.Drawing.Size(53, 22)
        Me.lblDailyDistance.TabIndex = 32
        Me.lblDailyDistance.Tag = "V"
        Me.lblDailyDistance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'gboxFuelData
        Me.gboxFuelData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gboxFuelData.Controls.Add(Me.flpanFuels)
        Me.gboxFuelData.Controls.Add(Me.flpanOils)
        Me.gboxFuelData.Location = New System.Drawing.Point(7, 292)
        Me.gboxFuelData.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxFuelData.Name = "gboxFuelData"
        Me.gboxFuelData.Padding = New System.Windows.Forms.Padding(4)
        Me.gboxFuelData.Size = New System.Drawing.Size(743, 204)
        Me.gboxFuelData.TabIndex = 27
        Me.gboxFuelData.TabStop = False
        Me.gboxFuelData.Text = "Daily fuel/oil consumption [kg]"
        'flpanFuels
        Me.flpanFuels.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flpanFuels.Controls.Add(Me.cbtExpandFuels)
        Me.flpanFuels.Controls.Add(Me.dbgFuelTotal)
        Me.flpanFuels.Location = New System.Drawing.Point(3, 20)
        Me.flpanFuels.Margin = New System.Windows.Forms.Padding(4)
        Me.flpanFuels.Name = "flpanFuels"
        Me.flpanFuels.Padding = New System.Windows.Forms.Padding(1)
        Me.flpanFuels.Size = New System.Drawing.Size(736, 154)
        Me.flpanFuels.TabIndex = 3
        Me.flpanFuels.WrapContents = False
        'cbtExpandFuels
        Me.cbtExpandFuels.AutoSize = True
        Me.cbtExpandFuels.ImageOptions.ImageIndex = 1
        Me.cbtExpandFuels.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtExpandFuels.Location = New System.Drawing.Point(2, 2)
        Me.cbtExpandFuels.Margin = New System.Windows.Forms.Padding(1)
        Me.cbtExpandFuels.Name = "cbtExpandFuels"
        Me.cbtExpandFuels.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cbtExpandFuels.Size = New System.Drawing.Size(22, 27)
        Me.cbtExpandFuels.TabIndex = 34
        Me.cbtExpandFuels.TabStop = False
        'dbgFuelTotal
        Me.dbgFuelTotal.AllowUserToAddRows = False
        Me.dbgFuelTotal.AllowUserToDeleteRows = False
        Me.dbgFuelTotal.AllowUserToResizeColumns = False
        Me.dbgFuelTotal.AllowUserToResizeRows = False
        Me.dbgFuelTotal.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgFuelTotal.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgFuelTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgFuelTotal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dbgFuelTotal.ColumnHeadersHeight = 21
        Me.dbgFuelTotal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgFuelTotal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FuelName, Me.TotalFuel, Me.MainEnginesFuel, Me.AuxEnginesFuel, Me.BoilerFuel, Me.IncineratorFuel, Me.OtherFuel})
        Me.dbgFuelTotal.Dock = System.Windows.Forms.DockStyle.Top
        Me.dbgFuelTotal.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dbgFuelTotal.Location = New System.Drawing.Point(26, 2)
        Me.dbgFuelTotal.Margin = New System.Windows.Forms.Padding(1)
        Me.dbgFuelTotal.MaximumSize = New System.Drawing.Size(627, 150)
        Me.dbgFuelTotal.MinimumSize = New System.Drawing.Size(627, 150)
        Me.dbgFuelTotal.MultiSelect = False
        Me.dbgFuelTotal.Name = "dbgFuelTotal"
        Me.dbgFuelTotal.ReadOnly = True
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.NullValue = Nothing
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgFuelTotal.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.dbgFuelTotal.RowHeadersVisible = False
        Me.dbgFuelTotal.RowHeadersWidth = 51
        Me.dbgFuelTotal.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dbgFuelTotal.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dbgFuelTotal.RowTemplate.Height = 18
        Me.dbgFuelTotal.RowTemplate.ReadOnly = True
        Me.dbgFuelTotal.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgFuelTotal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dbgFuelTotal.Size = New System.Drawing.Size(627, 150)
        Me.dbgFuelTotal.TabIndex = 0
        Me.dbgFuelTotal.TabStop = False
        Me.ttInfo.SetToolTip(Me.dbgFuelTotal, "Consolidated daily consumption")
        'FuelName
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.FuelName.DefaultCellStyle = DataGridViewCellStyle24
        Me.FuelName.FillWeight = 70.0!
        Me.FuelName.Frozen = True
        Me.FuelName.HeaderText = "Fuel"
        Me.FuelName.MinimumWidth = 6
        Me.FuelName.Name = "FuelName"
        Me.FuelName.ReadOnly = True
        Me.FuelName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FuelName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FuelName.Width = 70
        'TotalFuel
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TotalFuel.DefaultCellStyle = DataGridViewCellStyle25
        Me.TotalFuel.FillWeight = 70.0!
        Me.TotalFuel.HeaderText = "Total [kg]"
        Me.TotalFuel.MinimumWidth = 6
        Me.TotalFuel.Name = "TotalFuel"
        Me.TotalFuel.ReadOnly = True
        Me.TotalFuel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TotalFuel.Width = 70
        'MainEnginesFuel
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MainEnginesFuel.DefaultCellStyle = DataGridViewCellStyle18
        Me.MainEnginesFuel.FillWeight = 60.0!
        Me.MainEnginesFuel.HeaderText = "Total ME"
        Me.MainEnginesFuel.MinimumWidth = 6
        Me.MainEnginesFuel.Name = "MainEnginesFuel"
        Me.MainEnginesFuel.ReadOnly = True
        Me.MainEnginesFuel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MainEnginesFuel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MainEnginesFuel.Width = 60
        'AuxEnginesFuel
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AuxEnginesFuel.DefaultCellStyle = DataGridViewCellStyle19
        Me.AuxEnginesFuel.FillWeight = 60.0!
        Me.AuxEnginesFuel.HeaderText = "Total AE"
        Me.AuxEnginesFuel.MinimumWidth = 6
        Me.AuxEnginesFuel.Name = "AuxEnginesFuel"
        Me.AuxEnginesFuel.ReadOnly = True
        Me.AuxEnginesFuel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AuxEnginesFuel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AuxEnginesFuel.Width = 60
        'BoilerFuel
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BoilerFuel.DefaultCellStyle = DataGridViewCellStyle20
        Me.BoilerFuel.FillWeight = 60.0!
        Me.BoilerFuel.HeaderText = "Boiler"
        Me.BoilerFuel.MinimumWidth = 6
        Me.BoilerFuel.Name = "BoilerFuel"
        Me.BoilerFuel.ReadOnly = True
        Me.BoilerFuel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BoilerFuel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BoilerFuel.Width = 60
        'IncineratorFuel
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.IncineratorFuel.DefaultCellStyle = DataGridViewCellStyle21
        Me.IncineratorFuel.FillWeight = 70.0!
        Me.IncineratorFuel.HeaderText = "Incinerator"
        Me.IncineratorFuel.MinimumWidth = 6
        Me.IncineratorFuel.Name = "IncineratorFuel"
        Me.IncineratorFuel.ReadOnly = True
        Me.IncineratorFuel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IncineratorFuel.Width = 70
        'OtherFuel
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.OtherFuel.DefaultCellStyle = DataGridViewCellStyle13
        Me.OtherFuel.FillWeight = 60.0!
        Me.OtherFuel.HeaderText = "Other"
        Me.OtherFuel.MinimumWidth = 6
        Me.OtherFuel.Name = "OtherFuel"
        Me.OtherFuel.ReadOnly = True
        Me.OtherFuel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OtherFuel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OtherFuel.Width = 60
        'flpanOils
        Me.flpanOils.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flpanOils.Controls.Add(Me.cbtExpandOils)
        Me.flpanOils.Controls.Add(Me.dbgOilTotal)
        Me.flpanOils.Location = New System.Drawing.Point(3, 175)
        Me.flpanOils.Margin = New System.Windows.Forms.Padding(4)
        Me.flpanOils.Name = "flpanOils"
        Me.flpanOils.Padding = New System.Windows.Forms.Padding(1)
        Me.flpanOils.Size = New System.Drawing.Size(736, 27)
        Me.flpanOils.TabIndex = 4
        'cbtExpandOils
        Me.cbtExpandOils.AutoSize = True
        Me.cbtExpandOils.ImageOptions.ImageIndex = 0
        Me.cbtExpandOils.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtExpandOils.Location = New System.Drawing.Point(2, 2)
        Me.cbtExpandOils.Margin = New System.Windows.Forms.Padding(1)
        Me.cbtExpandOils.Name = "cbtExpandOils"
        Me.cbtExpandOils.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cbtExpandOils.Size = New System.Drawing.Size(22, 27)
        Me.cbtExpandOils.TabIndex = 42
        Me.cbtExpandOils.TabStop = False
        'dbgOilTotal
        Me.dbgOilTotal.AllowUserToAddRows = False
        Me.dbgOilTotal.AllowUserToDeleteRows = False
        Me.dbgOilTotal.AllowUserToResizeColumns = False
        Me.dbgOilTotal.AllowUserToResizeRows = False
        Me.dbgOilTotal.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgOilTotal.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgOilTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgOilTotal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.dbgOilTotal.ColumnHeadersHeight = 21
        Me.dbgOilTotal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgOilTotal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OilName, Me.TotalOil, Me.GroupOil, Me.DescriptionOil})
        Me.dbgOilTotal.Dock = System.Windows.Forms.DockStyle.Top
        Me.dbgOilTotal.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dbgOilTotal.Location = New System.Drawing.Point(26, 2)
        Me.dbgOilTotal.Margin = New System.Windows.Forms.Padding(1)
        Me.dbgOilTotal.MaximumSize = New System.Drawing.Size(627, 150)
        Me.dbgOilTotal.MinimumSize = New System.Drawing.Size(627, 150)
        Me.dbgOilTotal.MultiSelect = False
        Me.dbgOilTotal.Name = "dbgOilTotal"
        Me.dbgOilTotal.ReadOnly = True
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.Format = "N3"
        DataGridViewCellStyle27.NullValue = Nothing
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgOilTotal.RowHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.dbgOilTotal.RowHeadersVisible = False
        Me.dbgOilTotal.RowHeadersWidth = 51
        Me.dbgOilTotal.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dbgOilTotal.RowTemplate.Height = 18
        Me.dbgOilTotal.RowTemplate.ReadOnly = True
        Me.dbgOilTotal.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgOilTotal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dbgOilTotal.Size = New System.Drawing.Size(627, 150)
        Me.dbgOilTotal.TabIndex = 3
        Me.dbgOilTotal.TabStop = False
        Me.ttInfo.SetToolTip(Me.dbgOilTotal, "Consolidated daily consumption")
        'OilName
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.OilName.DefaultCellStyle = DataGridViewCellStyle28
        Me.OilName.Frozen = True
        Me.OilName.HeaderText = "Oil"
        Me.OilName.MinimumWidth = 6
        Me.OilName.Name = "OilName"
        Me.OilName.ReadOnly = True
        Me.OilName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OilName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OilName.Width = 125
        'TotalOil
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TotalOil.DefaultCellStyle = DataGridViewCellStyle29
        Me.TotalOil.FillWeight = 70.0!
        Me.TotalOil.HeaderText = "Total [kg]"
        Me.TotalOil.MinimumWidth = 6
        Me.TotalOil.Name = "TotalOil"
        Me.TotalOil.ReadOnly = True
        Me.TotalOil.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TotalOil.Width = 70
        'GroupOil
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GroupOil.DefaultCellStyle = DataGridViewCellStyle30
        Me.GroupOil.FillWeight = 110.0!
        Me.GroupOil.HeaderText = "Group"
        Me.GroupOil.MinimumWidth = 6
        Me.GroupOil.Name = "GroupOil"
        Me.GroupOil.ReadOnly = True
        Me.GroupOil.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GroupOil.Width = 110
        'DescriptionOil
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DescriptionOil.DefaultCellStyle = DataGridViewCellStyle31
        Me.DescriptionOil.FillWeight = 170.0!
        Me.DescriptionOil.HeaderText = "Description"
        Me.DescriptionOil.MinimumWidth = 6
        Me.DescriptionOil.Name = "DescriptionOil"
        Me.DescriptionOil.ReadOnly = True
        Me.DescriptionOil.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DescriptionOil.Width = 170
        'gboxUsersData
        Me.gboxUsersData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gboxUsersData.Controls.Add(Me.cbtTakeFromLastDR)
        Me.gboxUsersData.Controls.Add(Me.cmbCOName)
        Me.gboxUsersData.Controls.Add(Me.lblCONameCaption)
        Me.gboxUsersData.Controls.Add(Me.cmbCEName)
        Me.gboxUsersData.Controls.Add(Me.lblCENameCaption)
        Me.gboxUsersData.Controls.Add(Me.cmbMAName)
        Me.gboxUsersData.Controls.Add(Me.lblMasterNameCaption)
        Me.gboxUsersData.Controls.Add(Me.lblMasterName)
        Me.gboxUsersData.Controls.Add(Me.lblCEName)
        Me.gboxUsersData.Controls.Add(Me.lblCOName)
        Me.gboxUsersData.Location = New System.Drawing.Point(757, 9)
        Me.gboxUsersData.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxUsersData.Name = "gboxUsersData"
        Me.gboxUsersData.Padding = New System.Windows.Forms.Padding(4)
        Me.gboxUsersData.Size = New System.Drawing.Size(237, 283)
        Me.gboxUsersData.TabIndex = 26
        Me.gboxUsersData.TabStop = False
        Me.gboxUsersData.Text = "Users"
        'cbtTakeFromLastDR
        Me.cbtTakeFromLastDR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtTakeFromLastDR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cbtTakeFromLastDR.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtTakeFromLastDR.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtTakeFromLastDR.Location = New System.Drawing.Point(11, 125)
        Me.cbtTakeFromLastDR.Name = "cbtTakeFromLastDR"
        Me.cbtTakeFromLastDR.Size = New System.Drawing.Size(202, 25)
        Me.cbtTakeFromLastDR.TabIndex = 115
        Me.cbtTakeFromLastDR.TabStop = False
        Me.cbtTakeFromLastDR.Tag = "E"
        Me.cbtTakeFromLastDR.Text = "Take users from previous"
        'cmbCOName
        Me.cmbCOName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOName.FormattingEnabled = True
        Me.cmbCOName.Location = New System.Drawing.Point(60, 86)
        Me.cmbCOName.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbCOName.Name = "cmbCOName"
        Me.cmbCOName.Size = New System.Drawing.Size(153, 24)
        Me.cmbCOName.TabIndex = 30
        Me.cmbCOName.Tag = "E"
        'lblCONameCaption
        Me.lblCONameCaption.Location = New System.Drawing.Point(4, 86)
        Me.lblCONameCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.lblCONameCaption.Name = "lblCONameCaption"
        Me.lblCONameCaption.Size = New System.Drawing.Size(53, 22)
        Me.lblCONameCaption.TabIndex = 29
        Me.lblCONameCaption.Text = "C/O"
        Me.lblCONameCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbCEName
        Me.cmbCEName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCEName.FormattingEnabled = True
        Me.cmbCEName.Location = New System.Drawing.Point(60, 54)
        Me.cmbCEName.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbCEName.Name = "cmbCEName"
        Me.cmbCEName.Size = New System.Drawing.Size(153, 24)
        Me.cmbCEName.TabIndex = 28
        Me.cmbCEName.Tag = "E"
        'lblCENameCaption
        Me.lblCENameCaption.Location = New System.Drawing.Point(8, 55)
        Me.lblCENameCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.lblCENameCaption.Name = "lblCENameCaption"
        Me.lblCENameCaption.Size = New System.Drawing.Size(49, 20)
        Me.lblCENameCaption.TabIndex = 27
        Me.lblCENameCaption.Text = "C/E"
        Me.lblCENameCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbMAName
        Me.cmbMAName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMAName.FormattingEnabled = True
        Me.cmbMAName.Location = New System.Drawing.Point(60, 22)
        Me.cmbMAName.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMAName.Name = "cmbMAName"
        Me.cmbMAName.Size = New System.Drawing.Size(153, 24)
        Me.cmbMAName.TabIndex = 26
        Me.cmbMAName.Tag = "E"
        'lblMasterNameCaption
        Me.lblMasterNameCaption.Location = New System.Drawing.Point(8, 22)
        Me.lblMasterNameCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.lblMasterNameCaption.Name = "lblMasterNameCaption"
        Me.lblMasterNameCaption.Size = New System.Drawing.Size(53, 22)
        Me.lblMasterNameCaption.TabIndex = 25
        Me.lblMasterNameCaption.Text = "Master"
        Me.lblMasterNameCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblMasterName
        Me.lblMasterName.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMasterName.Location = New System.Drawing.Point(60, 26)
        Me.lblMasterName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMasterName.Name = "lblMasterName"
        Me.lblMasterName.Size = New System.Drawing.Size(169, 32)
        Me.lblMasterName.TabIndex = 31
        Me.lblMasterName.Tag = "V"
        'lblCEName
        Me.lblCEName.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCEName.Location = New System.Drawing.Point(60, 58)
        Me.lblCEName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCEName.Name = "lblCEName"
        Me.lblCEName.Size = New System.Drawing.Size(169, 32)
        Me.lblCEName.TabIndex = 32
        Me.lblCEName.Tag = "V"
        'lblCOName
        Me.lblCOName.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCOName.Location = New System.Drawing.Point(60, 90)
        Me.lblCOName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCOName.Name = "lblCOName"
        Me.lblCOName.Size = New System.Drawing.Size(169, 32)
        Me.lblCOName.TabIndex = 33
        Me.lblCOName.Tag = "V"
        'txtVoyageComments
        Me.txtVoyageComments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVoyageComments.Location = New System.Drawing.Point(91, 502)
        Me.txtVoyageComments.Margin = New System.Windows.Forms.Padding(0)
        Me.txtVoyageComments.Name = "txtVoyageComments"
        Me.txtVoyageComments.Padding = New System.Windows.Forms.Padding(1)
        Me.txtVoyageComments.Size = New System.Drawing.Size(659, 26)
        Me.txtVoyageComments.TabIndex = 12
        Me.txtVoyageComments.Tag = ""
        'lblCommentsCaption
        Me.lblCommentsCaption.AutoSize = True
        Me.lblCommentsCaption.Location = New System.Drawing.Point(8, 506)
        Me.lblCommentsCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCommentsCaption.Name = "lblCommentsCaption"
        Me.lblCommentsCaption.Size = New System.Drawing.Size(74, 16)
        Me.lblCommentsCaption.TabIndex = 11
        Me.lblCommentsCaption.Text = "Comments:"
        'gboxVoyageData
        Me.gboxVoyageData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gboxVoyageData.Controls.Add(Me.cmbOnHireOffHire)
        Me.gboxVoyageData.Controls.Add(Me.lblOnHireOffHire)
        Me.gboxVoyageData.Controls.Add(Me.dbgGeneralOverview)
        Me.gboxVoyageData.Controls.Add(Me.dtpDRDateEnd)
        Me.gboxVoyageData.Controls.Add(Me.lblDRDateEnd)
        Me.gboxVoyageData.Controls.Add(Me.txtToUTC)
        Me.gboxVoyageData.Controls.Add(Me.lblVesselStatusCaption)
        Me.gboxVoyageData.Controls.Add(Me.txtFromUTC)
        Me.gboxVoyageData.Controls.Add(Me.dtpDRDateBegin)
        Me.gboxVoyageData.Controls.Add(Me.lblDRDateBegin)
        Me.gboxVoyageData.Controls.Add(Me.lblFromUTC)
        Me.gboxVoyageData.Controls.Add(Me.lblToUTC)
        Me.gboxVoyageData.Controls.Add(Me.panVoyageNo)
        Me.gboxVoyageData.Controls.Add(Me.lblDRDateEndCaption)
        Me.gboxVoyageData.Controls.Add(Me.lblDRDateBeginCaption)
        Me.gboxVoyageData.Location = New System.Drawing.Point(7, 9)
        Me.gboxVoyageData.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxVoyageData.Name = "gboxVoyageData"
        Me.gboxVoyageData.Padding = New System.Windows.Forms.Padding(4)
        Me.gboxVoyageData.Size = New System.Drawing.Size(743, 283)
        Me.gboxVoyageData.TabIndex = 10
        Me.gboxVoyageData.TabStop = False
        Me.gboxVoyageData.Text = "General overview (Time CET)"
        'cmbOnHireOffHire
        Me.cmbOnHireOffHire.EditValue = ""
        Me.cmbOnHireOffHire.Location = New System.Drawing.Point(53, 23)
        Me.cmbOnHireOffHire.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbOnHireOffHire.Name = "cmbOnHireOffHire"
        Me.cmbOnHireOffHire.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbOnHireOffHire.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbOnHireOffHire.Properties.Appearance.Options.UseBackColor = True
        Me.cmbOnHireOffHire.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions1.Image = My.Resources.Resources.Info_15
        Me.cmbOnHireOffHire.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbOnHireOffHire.Properties.DropDownRows = 8
        Me.cmbOnHireOffHire.Properties.Items.AddRange(New Object() {"On hire", "On hire T/C out", "Off hire", "Off hire T/C out", "Off hire Shipyard"})
        Me.cmbOnHireOffHire.Size = New System.Drawing.Size(203, 25)
        Me.cmbOnHireOffHire.TabIndex = 19
        Me.cmbOnHireOffHire.Tag = "E"
        Me.cmbOnHireOffHire.ToolTip = "Vessel status. If status is changing - new daily report is required."
        'lblOnHireOffHire
        Me.lblOnHireOffHire.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOnHireOffHire.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOnHireOffHire.Location = New System.Drawing.Point(52, 28)
        Me.lblOnHireOffHire.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOnHireOffHire.Name = "lblOnHireOffHire"
        Me.lblOnHireOffHire.Size = New System.Drawing.Size(207, 34)
        Me.lblOnHireOffHire.TabIndex = 26
        Me.lblOnHireOffHire.Tag = "V"
        Me.lblOnHireOffHire.Text = "On hire "
        'dbgGeneralOverview
        Me.dbgGeneralOverview.AllowUserToAddRows = False
        Me.dbgGeneralOverview.AllowUserToDeleteRows = False
        Me.dbgGeneralOverview.AllowUserToResizeColumns = False
        Me.dbgGeneralOverview.AllowUserToResizeRows = False
        Me.dbgGeneralOverview.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbgGeneralOverview.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgGeneralOverview.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgGeneralOverview.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgGeneralOverview.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dbgGeneralOverview.ColumnHeadersHeight = 21
        Me.dbgGeneralOverview.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgGeneralOverview.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DRItemItemStamp, Me.DRCount, Me.DRItemType, Me.DateFrom, Me.DateTo, Me.Remarks})
        Me.dbgGeneralOverview.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dbgGeneralOverview.Location = New System.Drawing.Point(31, 90)
        Me.dbgGeneralOverview.Margin = New System.Windows.Forms.Padding(1)
        Me.dbgGeneralOverview.MultiSelect = False
        Me.dbgGeneralOverview.Name = "dbgGeneralOverview"
        Me.dbgGeneralOverview.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgGeneralOverview.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dbgGeneralOverview.RowHeadersVisible = False
        Me.dbgGeneralOverview.RowHeadersWidth = 51
        Me.dbgGeneralOverview.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgGeneralOverview.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dbgGeneralOverview.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dbgGeneralOverview.RowTemplate.Height = 18
        Me.dbgGeneralOverview.RowTemplate.ReadOnly = True
        Me.dbgGeneralOverview.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgGeneralOverview.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgGeneralOverview.Size = New System.Drawing.Size(683, 188)
        Me.dbgGeneralOverview.TabIndex = 32
        Me.dbgGeneralOverview.TabStop = False
        Me.ttInfo.SetToolTip(Me.dbgGeneralOverview, "Consolidated daily consumption")
        'DRItemItemStamp
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.DRItemItemStamp.DefaultCellStyle = DataGridViewCellStyle4
        Me.DRItemItemStamp.FillWeight = 70.0!
        Me.DRItemItemStamp.Frozen = True
        Me.DRItemItemStamp.HeaderText = "DRItemItemStamp"
        Me.DRItemItemStamp.MinimumWidth = 6
        Me.DRItemItemStamp.Name = "DRItemItemStamp"
        Me.DRItemItemStamp.ReadOnly = True
        Me.DRItemItemStamp.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DRItemItemStamp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DRItemItemStamp.Visible = False
        Me.DRItemItemStamp.Width = 70
        'DRCount
        Me.DRCount.Frozen = True
        Me.DRCount.HeaderText = "Count"
        Me.DRCount.MinimumWidth = 6
        Me.DRCount.Name = "DRCount"
        Me.DRCount.ReadOnly = True
        Me.DRCount.Visible = False
        Me.DRCount.Width = 125
        'DRItemType
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        Me.DRItemType.DefaultCellStyle = DataGridViewCellStyle5
        Me.DRItemType.FillWeight = 110.0!
        Me.DRItemType.Frozen = True
        Me.DRItemType.HeaderText = "Daily report element"
        Me.DRItemType.MinimumWidth = 70
        Me.DRItemType.Name = "DRItemType"
        Me.DRItemType.ReadOnly = True
        Me.DRItemType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DRItemType.Width = 110
        'DateFrom
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.DateFrom.DefaultCellStyle = DataGridViewCellStyle6
        Me.DateFrom.FillWeight = 110.0!
        Me.DateFrom.HeaderText = "From (time CET)"
        Me.DateFrom.MinimumWidth = 6
        Me.DateFrom.Name = "DateFrom"
        Me.DateFrom.ReadOnly = True
        Me.DateFrom.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DateFrom.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DateFrom.Width = 110
        'DateTo
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.DateTo.DefaultCellStyle = DataGridViewCellStyle7
        Me.DateTo.FillWeight = 110.0!
        Me.DateTo.HeaderText = "To (time CET)"
        Me.DateTo.MinimumWidth = 6
        Me.DateTo.Name = "DateTo"
        Me.DateTo.ReadOnly = True
        Me.DateTo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DateTo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DateTo.Width = 110
        'Remarks
        Me.Remarks.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.Remarks.DefaultCellStyle = DataGridViewCellStyle8
        Me.Remarks.FillWeight = 60.0!
        Me.Remarks.HeaderText = "Remarks"
        Me.Remarks.MinimumWidth = 6
        Me.Remarks.Name = "Remarks"
        Me.Remarks.ReadOnly = True
        Me.Remarks.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Remarks.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'dtpDRDateEnd
        Me.dtpDRDateEnd.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpDRDateEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpDRDateEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDRDateEnd.Location = New System.Drawing.Point(523, 57)
        Me.dtpDRDateEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpDRDateEnd.Name = "dtpDRDateEnd"
        Me.dtpDRDateEnd.Size = New System.Drawing.Size(139, 23)
        Me.dtpDRDateEnd.TabIndex = 29
        Me.dtpDRDateEnd.Tag = "E"
        Me.ttInfo.SetToolTip(Me.dtpDRDateEnd, "End date of Daily Report")
        'lblDRDateEnd
        Me.lblDRDateEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDRDateEnd.Image = My.Resources.Resources.CalendarMonth_16
        Me.lblDRDateEnd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDRDateEnd.Location = New System.Drawing.Point(517, 55)
        Me.lblDRDateEnd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDRDateEnd.Name = "lblDRDateEnd"
        Me.lblDRDateEnd.Size = New System.Drawing.Size(140, 25)
        Me.lblDRDateEnd.TabIndex = 31
        Me.lblDRDateEnd.Tag = "V"
        Me.lblDRDateEnd.Text = "2010-01-01"
        Me.lblDRDateEnd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtToUTC
        Me.txtToUTC.Location = New System.Drawing.Point(665, 57)
        Me.txtToUTC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtToUTC.Mask = "00:00"
        Me.txtToUTC.Name = "txtToUTC"
        Me.txtToUTC.Size = New System.Drawing.Size(49, 22)
        Me.txtToUTC.TabIndex = 22
        Me.txtToUTC.Tag = "E"
        Me.txtToUTC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtToUTC, "End hour" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Central Europe Time")
        Me.txtToUTC.ValidatingType = GetType(Date)
        'lblVesselStatusCaption
        Me.lblVesselStatusCaption.Location = New System.Drawing.Point(2, 27)
        Me.lblVesselStatusCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVesselStatusCaption.Name = "lblVesselStatusCaption"
        Me.lblVesselStatusCaption.Size = New System.Drawing.Size(53, 16)
        Me.lblVesselStatusCaption.TabIndex = 20
        Me.lblVesselStatusCaption.Text = "Status:"
        'txtFromUTC
        Me.txtFromUTC.Location = New System.Drawing.Point(665, 25)
        Me.txtFromUTC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFromUTC.Mask = "00:00"
        Me.txtFromUTC.Name = "txtFromUTC"
        Me.txtFromUTC.Size = New System.Drawing.Size(49, 22)
        Me.txtFromUTC.TabIndex = 18
        Me.txtFromUTC.Tag = "E"
        Me.txtFromUTC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttInfo.SetToolTip(Me.txtFromUTC, "Begin hour" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Central Europe Time")
        Me.txtFromUTC.ValidatingType = GetType(Date)
        'dtpDRDateBegin
        Me.dtpDRDateBegin.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpDRDateBegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpDRDateBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDRDateBegin.Location = New System.Drawing.Point(523, 25)
        Me.dtpDRDateBegin.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpDRDateBegin.Name = "dtpDRDateBegin"
        Me.dtpDRDateBegin.Size = New System.Drawing.Size(139, 23)
        Me.dtpDRDateBegin.TabIndex = 10
        Me.dtpDRDateBegin.Tag = "E"
        Me.ttInfo.SetToolTip(Me.dtpDRDateBegin, "Begin date of Daily Report")
        'lblDRDateBegin
        Me.lblDRDateBegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDRDateBegin.Image = My.Resources.Resources.CalendarMonth_16
        Me.lblDRDateBegin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDRDateBegin.Location = New System.Drawing.Point(517, 23)
        Me.lblDRDateBegin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDRDateBegin.Name = "lblDRDateBegin"
        Me.lblDRDateBegin.Size = New System.Drawing.Size(140, 25)
        Me.lblDRDateBegin.TabIndex = 25
        Me.lblDRDateBegin.Tag = "V"
        Me.lblDRDateBegin.Text = "2010-01-01"
        Me.lblDRDateBegin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblFromUTC
        Me.lblFromUTC.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFromUTC.Location = New System.Drawing.Point(665, 23)
        Me.lblFromUTC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFromUTC.Name = "lblFromUTC"
        Me.lblFromUTC.Size = New System.Drawing.Size(52, 25)
        Me.lblFromUTC.TabIndex = 27
        Me.lblFromUTC.Tag = "V"
        Me.lblFromUTC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblToUTC
        Me.lblToUTC.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblToUTC.Location = New System.Drawing.Point(667, 55)
        Me.lblToUTC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblToUTC.Name = "lblToUTC"
        Me.lblToUTC.Size = New System.Drawing.Size(51, 25)
        Me.lblToUTC.TabIndex = 28
        Me.lblToUTC.Tag = "V"
        Me.lblToUTC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'panVoyageNo
        Me.panVoyageNo.Controls.Add(Me.cbtNewChartererVoyageNo)
        Me.panVoyageNo.Controls.Add(Me.cbtNewOwnerVoyageNo)
        Me.panVoyageNo.Controls.Add(Me.cmbChartererVoyageNo)
        Me.panVoyageNo.Controls.Add(Me.cmbOwnerVoyageNo)
        Me.panVoyageNo.Controls.Add(Me.lblCharterVoyageNoCaption)
        Me.panVoyageNo.Controls.Add(Me.lblOwnerVoyageNoCaption)
        Me.panVoyageNo.Controls.Add(Me.lblOwnerVoyageNo)
        Me.panVoyageNo.Controls.Add(Me.lblChartererVoyageNo)
        Me.panVoyageNo.Location = New System.Drawing.Point(114, 18)
        Me.panVoyageNo.Margin = New System.Windows.Forms.Padding(4)
        Me.panVoyageNo.Name = "panVoyageNo"
        Me.panVoyageNo.Size = New System.Drawing.Size(360, 68)
        Me.panVoyageNo.TabIndex = 24
        'cbtNewChartererVoyageNo
        Me.cbtNewChartererVoyageNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtNewChartererVoyageNo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cbtNewChartererVoyageNo.ImageOptions.ImageIndex = 4
        Me.cbtNewChartererVoyageNo.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtNewChartererVoyageNo.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtNewChartererVoyageNo.Location = New System.Drawing.Point(328, 36)
        Me.cbtNewChartererVoyageNo.Name = "cbtNewChartererVoyageNo"
        Me.cbtNewChartererVoyageNo.Size = New System.Drawing.Size(25, 25)
        Me.cbtNewChartererVoyageNo.TabIndex = 113
        Me.cbtNewChartererVoyageNo.TabStop = False
        Me.cbtNewChartererVoyageNo.Tag = "E"
        Me.cbtNewChartererVoyageNo.ToolTip = "Define new charterer voyage number"
        'cbtNewOwnerVoyageNo
        Me.cbtNewOwnerVoyageNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtNewOwnerVoyageNo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cbtNewOwnerVoyageNo.ImageOptions.ImageIndex = 4
        Me.cbtNewOwnerVoyageNo.ImageOptions.ImageList = Me.imlExpandsDX
        Me.cbtNewOwnerVoyageNo.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtNewOwnerVoyageNo.Location = New System.Drawing.Point(328, 4)
        Me.cbtNewOwnerVoyageNo.Name = "cbtNewOwnerVoyageNo"
        Me.cbtNewOwnerVoyageNo.Size = New System.Drawing.Size(25, 25)
        Me.cbtNewOwnerVoyageNo.TabIndex = 112
        Me.cbtNewOwnerVoyageNo.TabStop = False
        Me.cbtNewOwnerVoyageNo.Tag = "E"
        Me.cbtNewOwnerVoyageNo.ToolTip = "Define new owner voyage number"
        'cmbChartererVoyageNo
        Me.cmbChartererVoyageNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbChartererVoyageNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChartererVoyageNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbChartererVoyageNo.FormattingEnabled = True
        Me.cmbChartererVoyageNo.Location = New System.Drawing.Point(227, 37)
        Me.cmbChartererVoyageNo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbChartererVoyageNo.Name = "cmbChartererVoyageNo"
        Me.cmbChartererVoyageNo.Size = New System.Drawing.Size(79, 24)
        Me.cmbChartererVoyageNo.TabIndex = 23
        Me.cmbChartererVoyageNo.Tag = "E"
        'cmbOwnerVoyageNo
        Me.cmbOwnerVoyageNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOwnerVoyageNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOwnerVoyageNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbOwnerVoyageNo.FormattingEnabled = True
        Me.cmbOwnerVoyageNo.Location = New System.Drawing.Point(227, 5)
        Me.cmbOwnerVoyageNo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbOwnerVoyageNo.Name = "cmbOwnerVoyageNo"
        Me.cmbOwnerVoyageNo.Size = New System.Drawing.Size(79, 24)
        Me.cmbOwnerVoyageNo.TabIndex = 22
        Me.cmbOwnerVoyageNo.Tag = "E"
        'lblCharterVoyageNoCaption
        Me.lblCharterVoyageNoCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCharterVoyageNoCaption.Location = New System.Drawing.Point(69, 37)
        Me.lblCharterVoyageNoCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.lblCharterVoyageNoCaption.Name = "lblCharterVoyageNoCaption"
        Me.lblCharterVoyageNoCaption.Size = New System.Drawing.Size(155, 22)
        Me.lblCharterVoyageNoCaption.TabIndex = 19
        Me.lblCharterVoyageNoCaption.Text = "Charterer voyage no:"
        Me.lblCharterVoyageNoCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblOwnerVoyageNoCaption
        Me.lblOwnerVoyageNoCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOwnerVoyageNoCaption.Location = New System.Drawing.Point(134, 5)
        Me.lblOwnerVoyageNoCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.lblOwnerVoyageNoCaption.Name = "lblOwnerVoyageNoCaption"
        Me.lblOwnerVoyageNoCaption.Size = New System.Drawing.Size(89, 22)
        Me.lblOwnerVoyageNoCaption.TabIndex = 18
        Me.lblOwnerVoyageNoCaption.Text = "Voyage no:"
        Me.lblOwnerVoyageNoCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblOwnerVoyageNo
        Me.lblOwnerVoyageNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOwnerVoyageNo.Location = New System.Drawing.Point(229, 4)
        Me.lblOwnerVoyageNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOwnerVoyageNo.Name = "lblOwnerVoyageNo"
        Me.lblOwnerVoyageNo.Size = New System.Drawing.Size(76, 25)
        Me.lblOwnerVoyageNo.TabIndex = 27
        Me.lblOwnerVoyageNo.Tag = "V"
        Me.lblOwnerVoyageNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblChartererVoyageNo
        Me.lblChartererVoyageNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblChartererVoyageNo.Location = New System.Drawing.Point(229, 36)
        Me.lblChartererVoyageNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChartererVoyageNo.Name = "lblChartererVoyageNo"
        Me.lblChartererVoyageNo.Size = New System.Drawing.Size(73, 25)
        Me.lblChartererVoyageNo.TabIndex = 28
        Me.lblChartererVoyageNo.Tag = "V"
        Me.lblChartererVoyageNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblDRDateEndCaption
        Me.lblDRDateEndCaption.Location = New System.Drawing.Point(472, 58)
        Me.lblDRDateEndCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDRDateEndCaption.Name = "lblDRDateEndCaption"
        Me.lblDRDateEndCaption.Size = New System.Drawing.Size(51, 20)
        Me.lblDRDateEndCaption.TabIndex = 30
        Me.lblDRDateEndCaption.Text = "End:"
        Me.lblDRDateEndCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblDRDateBeginCaption
        Me.lblDRDateBeginCaption.Location = New System.Drawing.Point(472, 27)
        Me.lblDRDateBeginCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDRDateBeginCaption.Name = "lblDRDateBeginCaption"
        Me.lblDRDateBeginCaption.Size = New System.Drawing.Size(51, 20)
        Me.lblDRDateBeginCaption.TabIndex = 11
        Me.lblDRDateBeginCaption.Text = "Begin:"
        Me.lblDRDateBeginCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'provErrEntry
        Me.provErrEntry.ContainerControl = Me
        'ttInfo
        Me.ttInfo.StripAmpersands = True
        Me.ttInfo.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttInfo.ToolTipTitle = "Daily report header"
        'provMessage
        Me.provMessage.ContainerControl = Me
        Me.provMessage.Icon = CType(resources.GetObject("provMessage.Icon"), System.Drawing.Icon)
        'provInformation
        Me.provInformation.ContainerControl = Me
        Me.provInformation.Icon = CType(resources.GetObject("provInformation.Icon"), System.Drawing.Icon)
        'dlgLoadEconomizerCSV
        Me.dlgLoadEconomizerCSV.Filter = "Economizer CSV export data file (*.csv)|*.csv"
        Me.dlgLoadEconomizerCSV.Title = "Load"
        'EconomizerExcelDataSource
        Me.EconomizerExcelDataSource.FileName = ""
        Me.EconomizerExcelDataSource.Name = "EconomizerExcelDataSource"
        Me.EconomizerExcelDataSource.ResultSchemaSerializable = resources.GetString("EconomizerExcelDataSource.ResultSchemaSerializable")
        FieldInfo1.Name = "Data (GMT)"
        FieldInfo1.OriginalName = vbNullString
        FieldInfo1.Type = GetType(Date)
        FieldInfo2.Name = "Godzina (GMT)"
        FieldInfo2.OriginalName = vbNullString
        FieldInfo2.Type = GetType(Date)
        FieldInfo3.Name = "Data (statkowa)"
        FieldInfo3.OriginalName = vbNullString
        FieldInfo3.Type = GetType(Date)
        FieldInfo4.Name = "Godzina (statkowa)"
        FieldInfo4.OriginalName = vbNullString
        FieldInfo4.Type = GetType(Date)
        FieldInfo5.Name = "Data (lokalna)"
        FieldInfo5.OriginalName = vbNullString
        FieldInfo5.Type = GetType(Date)
        FieldInfo6.Name = "Godzina (lokalna)"
        FieldInfo6.OriginalName = vbNullString
        FieldInfo6.Type = GetType(Date)
        FieldInfo7.Name = "Stan"
        FieldInfo7.OriginalName = vbNullString
        FieldInfo7.Type = GetType(String)
        FieldInfo8.Name = "HFO_flow"
        FieldInfo8.OriginalName = vbNullString
        FieldInfo8.Type = GetType(String)
        FieldInfo9.Name = "MGO_flow"
        FieldInfo9.OriginalName = vbNullString
        FieldInfo9.Type = GetType(Double)
        FieldInfo10.Name = "HFO_sog"
        FieldInfo10.OriginalName = vbNullString
        FieldInfo10.Type = GetType(String)
        FieldInfo11.Name = "MGO_sog"
        FieldInfo11.OriginalName = vbNullString
        FieldInfo11.Type = GetType(Double)
        FieldInfo12.Name = "BPP przep³yw [kg/h]"
        FieldInfo12.OriginalName = vbNullString
        FieldInfo12.Type = GetType(String)
        FieldInfo13.Name = "BPP licznik [kg]"
        FieldInfo13.OriginalName = vbNullString
        FieldInfo13.Type = GetType(Double)
        FieldInfo14.Name = "BPP gêstoœæ [kg/l]"
        FieldInfo14.OriginalName = vbNullString
        FieldInfo14.Type = GetType(Double)
        FieldInfo15.Name = "BPP temperatura [°C]"
        FieldInfo15.OriginalName = vbNullString
        FieldInfo15.Type = GetType(String)
        FieldInfo16.Name = "ME_HFO"
        FieldInfo16.OriginalName = vbNullString
        FieldInfo16.Type = GetType(Double)
        FieldInfo17.Name = "AE MGO licznik [kg]"
        FieldInfo17.OriginalName = vbNullString
        FieldInfo17.Type = GetType(Double)
        FieldInfo18.Name = "Boiler MGO licznik [kg]"
        FieldInfo18.OriginalName = vbNullString
        FieldInfo18.Type = GetType(Double)
        FieldInfo19.Name = "SG1 [rpm]"
        FieldInfo19.OriginalName = vbNullString
        FieldInfo19.Type = GetType(String)
        FieldInfo20.Name = "SG1 obci¹¿enie [%]%cSG1 turbina [rpm]"
        FieldInfo20.OriginalName = vbNullString
        FieldInfo20.Type = GetType(Double)
        FieldInfo21.Name = "SG2 [rpm]"
        FieldInfo21.OriginalName = vbNullString
        FieldInfo21.Type = GetType(Double)
        FieldInfo22.Name = "SG2 obci¹¿enie [%]%cSG2 turbina [rpm]"
        FieldInfo22.OriginalName = vbNullString
        FieldInfo22.Type = GetType(String)
        FieldInfo23.Name = "Prop1_power"
        FieldInfo23.OriginalName = vbNullString
        FieldInfo23.Type = GetType(Double)
        FieldInfo24.Name = "Œruba1 [rpm]"
        FieldInfo24.OriginalName = vbNullString
        FieldInfo24.Type = GetType(Double)
        FieldInfo25.Name = "Prop1_torque"
        FieldInfo25.OriginalName = vbNullString
        FieldInfo25.Type = GetType(Double)
        FieldInfo26.Name = "Prop2_power"
        FieldInfo26.OriginalName = vbNullString
        FieldInfo26.Type = GetType(Double)
        FieldInfo27.Name = "Œruba2 [rpm]"
        FieldInfo27.OriginalName = vbNullString
        FieldInfo27.Type = GetType(Double)
        FieldInfo28.Name = "Prop2_torque"
        FieldInfo28.OriginalName = vbNullString
        FieldInfo28.Type = GetType(Double)
        FieldInfo29.Name = "PW1 pozorna [kVA]"
        FieldInfo29.OriginalName = vbNullString
        FieldInfo29.Type = GetType(String)
        FieldInfo30.Name = "PW1 czynna [kW]"
        FieldInfo30.OriginalName = vbNullString
        FieldInfo30.Type = GetType(String)
        FieldInfo31.Name = "PW1 bierna [kvar]"
        FieldInfo31.OriginalName = vbNullString
        FieldInfo31.Type = GetType(Double)
        FieldInfo32.Name = "PW1 cos fi"
        FieldInfo32.OriginalName = vbNullString
        FieldInfo32.Type = GetType(Double)
        FieldInfo33.Name = "PW1 pr¹d L1 [A]"
        FieldInfo33.OriginalName = vbNullString
        FieldInfo33.Type = GetType(Double)
        FieldInfo34.Name = "PW1 pr¹d L2 [A]"
        FieldInfo34.OriginalName = vbNullString
        FieldInfo34.Type = GetType(String)
        FieldInfo35.Name = "PW1 pr¹d L3 [A]"
        FieldInfo35.OriginalName = vbNullString
        FieldInfo35.Type = GetType(Double)
        FieldInfo36.Name = "PW2 pozorna [kVA]"
        FieldInfo36.OriginalName = vbNullString
        FieldInfo36.Type = GetType(Double)
        FieldInfo37.Name = "PW2 czynna [kW]"
        FieldInfo37.OriginalName = vbNullString
        FieldInfo37.Type = GetType(Double)
        FieldInfo38.Name = "PW2 bierna [kvar]"
        FieldInfo38.OriginalName = vbNullString
        FieldInfo38.Type = GetType(Double)
        FieldInfo39.Name = "PW2 cos fi"
        FieldInfo39.OriginalName = vbNullString
        FieldInfo39.Type = GetType(Double)
        FieldInfo40.Name = "PW2 pr¹d L1 [A]"
        FieldInfo40.OriginalName = vbNullString
        FieldInfo40.Type = GetType(Double)
        FieldInfo41.Name = "PW2 pr¹d L2 [A]"
        FieldInfo41.OriginalName = vbNullString
        FieldInfo41.Type = GetType(Double)
        FieldInfo42.Name = "PW2 pr¹d L3 [A]"
        FieldInfo42.OriginalName = vbNullString
        FieldInfo42.Type = GetType(Double)
        FieldInfo43.Name = "SP1 [rpm]"
        FieldInfo43.OriginalName = vbNullString
        FieldInfo43.Type = GetType(Double)
        FieldInfo44.Name = "SP1 pozorna [kVA]"
        FieldInfo44.OriginalName = vbNullString
        FieldInfo44.Type = GetType(Double)
        FieldInfo45.Name = "SP1 czynna [kW]"
        FieldInfo45.OriginalName = vbNullString
        FieldInfo45.Type = GetType(Double)
        FieldInfo46.Name = "SP1 bierna [kvar]"
        FieldInfo46.OriginalName = vbNullString
        FieldInfo46.Type = GetType(Double)
        FieldInfo47.Name = "SP1 cos fi"
        FieldInfo47.OriginalName = vbNullString
        FieldInfo47.Type = GetType(Double)
        FieldInfo48.Name = "SP1 pr¹d L1 [A]"
        FieldInfo48.OriginalName = vbNullString
        FieldInfo48.Type = GetType(Double)
        FieldInfo49.Name = "SP1 pr¹d L2 [A]"
        FieldInfo49.OriginalName = vbNullString
        FieldInfo49.Type = GetType(Double)
        FieldInfo50.Name = "SP1 pr¹d L3 [A]"
        FieldInfo50.OriginalName = vbNullString
        FieldInfo50.Type = GetType(Double)
        FieldInfo51.Name = "SP1 zu¿ycie [kg/h]"
        FieldInfo51.OriginalName = vbNullString
        FieldInfo51.Type = GetType(Double)
        FieldInfo52.Name = "SP2 [rpm]"
        FieldInfo52.OriginalName = vbNullString
        FieldInfo52.Type = GetType(Double)
        FieldInfo53.Name = "SP2 pozorna [kVA]"
        FieldInfo53.OriginalName = vbNullString
        FieldInfo53.Type = GetType(Double)
        FieldInfo54.Name = "SP2 czynna [kW]"
        FieldInfo54.OriginalName = vbNullString
        FieldInfo54.Type = GetType(Double)
        FieldInfo55.Name = "SP2 bierna [kvar]"
        FieldInfo55.OriginalName = vbNullString
        FieldInfo55.Type = GetType(Double)
        FieldInfo56.Name = "SP2 cos fi"
        FieldInfo56.OriginalName = vbNullString
        FieldInfo56.Type = GetType(Double)
        FieldInfo57.Name = "SP2 pr¹d L1 [A]"
        FieldInfo57.OriginalName = vbNullString
        FieldInfo57.Type = GetType(Double)
        FieldInfo58.Name = "SP2 pr¹d L2 [A]"
        FieldInfo58.OriginalName = vbNullString
        FieldInfo58.Type = GetType(Double)
        FieldInfo59.Name = "SP2 pr¹d L3 [A]"
        FieldInfo59.OriginalName = vbNullString
        FieldInfo59.Type = GetType(Double)
        FieldInfo60.Name = "SP2 zu¿ycie [kg/h]"
        FieldInfo60.OriginalName = vbNullString
        FieldInfo60.Type = GetType(Double)
        FieldInfo61.Name = "Kocio³ obci¹¿enie [%]%cKocio³ zu¿ycie [kg/h]"
        FieldInfo61.OriginalName = vbNullString
        FieldInfo61.Type = GetType(Double)
        FieldInfo62.Name = "Wiatr prêdkoœæ true [m/s]"
        FieldInfo62.OriginalName = vbNullString
        FieldInfo62.Type = GetType(Double)
        FieldInfo63.Name = "Wiatr kierunek true [°]"
        FieldInfo63.OriginalName = vbNullString
        FieldInfo63.Type = GetType(Double)
        FieldInfo64.Name = "Speedlog [kn]"
        FieldInfo64.OriginalName = vbNullString
        FieldInfo64.Type = GetType(Double)
        FieldInfo65.Name = "GPS prêdkoœæ [kn]"
        FieldInfo65.OriginalName = vbNullString
        FieldInfo65.Type = GetType(Date)
        FieldInfo66.Name = "Kurs [°]"
        FieldInfo66.OriginalName = vbNullString
        FieldInfo66.Type = GetType(Double)
        FieldInfo67.Name = "Kierunek [°]"
        FieldInfo67.OriginalName = vbNullString
        FieldInfo67.Type = GetType(String)
        FieldInfo68.Name = "G³êbokoœæ wody [m]"
        FieldInfo68.OriginalName = vbNullString
        FieldInfo68.Type = GetType(String)
        FieldInfo69.Name = "Trim"
        FieldInfo69.OriginalName = vbNullString
        FieldInfo69.Type = GetType(Double)
        FieldInfo70.Name = "Trim_osc_val"
        FieldInfo70.OriginalName = vbNullString
        FieldInfo70.Type = GetType(String)
        FieldInfo71.Name = "Trim_osc_len"
        FieldInfo71.OriginalName = vbNullString
        FieldInfo71.Type = GetType(String)
        FieldInfo72.Name = "Heel"
        FieldInfo72.OriginalName = vbNullString
        FieldInfo72.Type = GetType(String)
        FieldInfo73.Name = "Heel_osc_val"
        FieldInfo73.OriginalName = vbNullString
        FieldInfo73.Type = GetType(String)
        FieldInfo74.Name = "Heel_osc_len"
        FieldInfo74.OriginalName = vbNullString
        FieldInfo74.Type = GetType(Double)
        FieldInfo75.Name = "Szerokoœæ [°]"
        FieldInfo75.OriginalName = vbNullString
        FieldInfo75.Type = GetType(String)
        FieldInfo76.Name = "D³ugoœæ [°]"
        FieldInfo76.OriginalName = vbNullString
        FieldInfo76.Type = GetType(String)
        FieldInfo77.Name = "Column77"
        FieldInfo77.OriginalName = vbNullString
        FieldInfo77.Type = GetType(String)
        FieldInfo78.Name = "Column78"
        FieldInfo78.OriginalName = vbNullString
        FieldInfo78.Type = GetType(Double)
        FieldInfo79.Name = "Column79"
        FieldInfo79.OriginalName = vbNullString
        FieldInfo79.Type = GetType(Double)
        Me.EconomizerExcelDataSource.Schema.AddRange(New DevExpress.DataAccess.Excel.FieldInfo() {FieldInfo1, FieldInfo2, FieldInfo3, FieldInfo4, FieldInfo5, FieldInfo6, FieldInfo7, FieldInfo8, FieldInfo9, FieldInfo10, FieldInfo11, FieldInfo12, FieldInfo13, FieldInfo14, FieldInfo15, FieldInfo16, FieldInfo17, FieldInfo18, FieldInfo19, FieldInfo20, FieldInfo21, FieldInfo22, FieldInfo23, FieldInfo24, FieldInfo25, FieldInfo26, FieldInfo27, FieldInfo28, FieldInfo29, FieldInfo30, FieldInfo31, FieldInfo32, FieldInfo33, FieldInfo34, FieldInfo35, FieldInfo36, FieldInfo37, FieldInfo38, FieldInfo39, FieldInfo40, FieldInfo41, FieldInfo42, FieldInfo43, FieldInfo44, FieldInfo45, FieldInfo46, FieldInfo47, FieldInfo48, FieldInfo49, FieldInfo50, FieldInfo51, FieldInfo52, FieldInfo53, FieldInfo54, FieldInfo55, FieldInfo56, FieldInfo57, FieldInfo58, FieldInfo59, FieldInfo60, FieldInfo61, FieldInfo62, FieldInfo63, FieldInfo64, FieldInfo65, FieldInfo66, FieldInfo67, FieldInfo68, FieldInfo69, FieldInfo70, FieldInfo71, FieldInfo72, FieldInfo73, FieldInfo74, FieldInfo75, FieldInfo76, FieldInfo77, FieldInfo78, FieldInfo79})
        CsvSourceOptions1.Culture = New System.Globalization.CultureInfo("")
        CsvSourceOptions1.DetectNewlineType = True
        CsvSourceOptions1.DetectValueSeparator = True
        CsvSourceOptions1.Encoding = CType(resources.GetObject("CsvSourceOptions1.Encoding"), System.Text.Encoding)
        CsvSourceOptions1.ValueSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.EconomizerExcelDataSource.SourceOptions = CsvSourceOptions1
        'imlStatusDX
        Me.imlStatusDX.ImageStream = CType(resources.GetObject("imlStatusDX.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlStatusDX.Images.SetKeyName(0, "WaitAnim_16_new.gif")
        Me.imlStatusDX.Images.SetKeyName(1, "AccessKey_24.png")
        Me.imlStatusDX.Images.SetKeyName(2, "Ok_24.png")
        Me.imlStatusDX.Images.SetKeyName(3, "Empty_16.png")
        'ctrlDRHeader
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.panBody)
        Me.Controls.Add(Me.tlpanHeader)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1037, 586)
        Me.Name = "ctrlDRHeader"
        Me.Size = New System.Drawing.Size(1037, 586)
        Me.Tag = "DR"
        Me.tlpanHeader.ResumeLayout(False)
        Me.tlpanHeader.PerformLayout()
        Me.tlpanDate.ResumeLayout(False)
        Me.tlpanMaster.ResumeLayout(False)
        Me.tlpanStatus.ResumeLayout(False)
        CType(Me.tlpanpicDREnablePicture.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tlpanpicDRStatusPicture.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panBody.ResumeLayout(False)
        Me.panBody.PerformLayout()
        CType(Me.imlExpandsDX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxNavigationalData.ResumeLayout(False)
        Me.gboxNavigationalData.PerformLayout()
        Me.gboxFuelData.ResumeLayout(False)
        Me.flpanFuels.ResumeLayout(False)
        Me.flpanFuels.PerformLayout()
        CType(Me.dbgFuelTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flpanOils.ResumeLayout(False)
        Me.flpanOils.PerformLayout()
        CType(Me.dbgOilTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxUsersData.ResumeLayout(False)
        Me.gboxVoyageData.ResumeLayout(False)
        Me.gboxVoyageData.PerformLayout()
        CType(Me.cmbOnHireOffHire.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgGeneralOverview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panVoyageNo.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provInformation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlStatusDX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
