<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgVesselNewEdit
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
        Me.panHeader = New System.Windows.Forms.Panel()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.tabVessel = New DevExpress.XtraTab.XtraTabControl()
        Me.tpgGeneral = New DevExpress.XtraTab.XtraTabPage()
        Me.tpgOwner = New DevExpress.XtraTab.XtraTabPage()
        Me.tpgDatabase = New DevExpress.XtraTab.XtraTabPage()
        Me.tpgMail = New DevExpress.XtraTab.XtraTabPage()
        Me.tpgMRV = New DevExpress.XtraTab.XtraTabPage()
        Me.tpgEconomizer = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVesselName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVesselNo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVesselPrefix = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVesselIMONo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVesselFlag = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPortOfRegistry = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIceClass = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtGrossTonnage = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEEDIEVI = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.spinVesselMaxSpeed = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.spinBlockCoefficient = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVesselOwner = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVesselOwnerAddress = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVesselCompany = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVesselCompanyAddress = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVATExemptionNo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDatabaseConnectionString = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVesselDatabase = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPathNetworkRoot = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPathHelp = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPathDocuments = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPathExport = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPathImport = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPathTemp = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPathReports = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPathEconomizer = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVesselMailAddress = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVoyagerMailAddress = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVoyagerMailLogin = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVoyagerMailPassword = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVoyagerPOP3Server = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVoyagerSMTPServer = New DevExpress.XtraEditors.TextEdit()
        Me.chkIsSynchronized = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbSynchronizationType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbMRVAllocationMethod = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
        Me.spinMRVDWT = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl()
        Me.spinMRVPassengers = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl()
        Me.spinMRVVesselEmptyWeight = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl()
        Me.spinMRVPassengerWeight = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl()
        Me.spinMRVCarWeight = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl()
        Me.spinMRVBusWeight = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl()
        Me.spinMRVCaravanSWeight = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl()
        Me.spinMRVCaravanMWeight = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl()
        Me.spinMRVCaravanLWeight = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl()
        Me.spinMRVMobileHomeWeight = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl()
        Me.spinMRVMotorcycleWeight = New DevExpress.XtraEditors.SpinEdit()
        Me.chkIsEconomizer = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbEconomizerDataSource = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl()
        Me.spinEconomizerSeparatorSludges = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl48 = New DevExpress.XtraEditors.LabelControl()
        Me.spinEconomizerFuelConsumptionRound = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl49 = New DevExpress.XtraEditors.LabelControl()
        Me.spinEconomizerPowerConsumptionRound = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl50 = New DevExpress.XtraEditors.LabelControl()
        Me.spinEconomizerTimeDecimalRound = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl51 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbEconomizerMEFuelDefault = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl52 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbEconomizerAEFuelDefault = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl53 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbEconomizerBoilerFuelDefault = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl54 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbEconomizerIncineratorFuelDefault = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.panButtons = New System.Windows.Forms.Panel()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panHeader.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabVessel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabVessel.SuspendLayout()
        Me.tpgGeneral.SuspendLayout()
        Me.tpgOwner.SuspendLayout()
        Me.tpgDatabase.SuspendLayout()
        Me.tpgMail.SuspendLayout()
        Me.tpgMRV.SuspendLayout()
        Me.tpgEconomizer.SuspendLayout()
        CType(Me.txtVesselName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVesselNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVesselPrefix.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVesselIMONo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVesselFlag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPortOfRegistry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIceClass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrossTonnage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEEDIEVI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinVesselMaxSpeed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinBlockCoefficient.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVesselOwner.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVesselOwnerAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVesselCompany.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVesselCompanyAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVATExemptionNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDatabaseConnectionString.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVesselDatabase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPathNetworkRoot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPathHelp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPathDocuments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPathExport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPathImport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPathTemp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPathReports.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPathEconomizer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVesselMailAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVoyagerMailAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVoyagerMailLogin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVoyagerMailPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVoyagerPOP3Server.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVoyagerSMTPServer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsSynchronized.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSynchronizationType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMRVAllocationMethod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinMRVDWT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinMRVPassengers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinMRVVesselEmptyWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinMRVPassengerWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinMRVCarWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinMRVBusWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinMRVCaravanSWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinMRVCaravanMWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinMRVCaravanLWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinMRVMobileHomeWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinMRVMotorcycleWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsEconomizer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEconomizerDataSource.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinEconomizerSeparatorSludges.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinEconomizerFuelConsumptionRound.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinEconomizerPowerConsumptionRound.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinEconomizerTimeDecimalRound.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEconomizerMEFuelDefault.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEconomizerAEFuelDefault.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEconomizerBoilerFuelDefault.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEconomizerIncineratorFuelDefault.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panButtons.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panHeader
        '
        Me.panHeader.Controls.Add(Me.picHeader)
        Me.panHeader.Controls.Add(Me.lblHeader)
        Me.panHeader.Controls.Add(Me.lblSubheader)
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.panHeader.Location = New System.Drawing.Point(0, 0)
        Me.panHeader.Size = New System.Drawing.Size(560, 55)
        Me.panHeader.TabIndex = 20
        Me.panHeader.Name = "panHeader"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.CargoShip_Black
        Me.picHeader.Location = New System.Drawing.Point(8, 8)
        Me.picHeader.Size = New System.Drawing.Size(39, 42)
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        Me.picHeader.Name = "picHeader"
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(56, 8)
        Me.lblHeader.Size = New System.Drawing.Size(496, 17)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage vessel"
        Me.lblHeader.Name = "lblHeader"
        '
        'lblSubheader
        '
        Me.lblSubheader.Location = New System.Drawing.Point(56, 28)
        Me.lblSubheader.Size = New System.Drawing.Size(496, 22)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Vessel particulars, database, folders, mail, synchronization, MRV and economizer settings"
        Me.lblSubheader.Name = "lblSubheader"
        '
        'tabVessel
        '
        Me.tabVessel.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tpgGeneral, Me.tpgOwner, Me.tpgDatabase, Me.tpgMail, Me.tpgMRV, Me.tpgEconomizer})
        Me.tabVessel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabVessel.Location = New System.Drawing.Point(0, 55)
        Me.tabVessel.Size = New System.Drawing.Size(560, 421)
        Me.tabVessel.TabIndex = 0
        Me.tabVessel.Name = "tabVessel"
        '
        'tpgGeneral
        '
        Me.tpgGeneral.Controls.Add(Me.LabelControl1)
        Me.tpgGeneral.Controls.Add(Me.txtVesselName)
        Me.tpgGeneral.Controls.Add(Me.LabelControl2)
        Me.tpgGeneral.Controls.Add(Me.txtVesselNo)
        Me.tpgGeneral.Controls.Add(Me.LabelControl3)
        Me.tpgGeneral.Controls.Add(Me.txtVesselPrefix)
        Me.tpgGeneral.Controls.Add(Me.LabelControl4)
        Me.tpgGeneral.Controls.Add(Me.txtVesselIMONo)
        Me.tpgGeneral.Controls.Add(Me.LabelControl5)
        Me.tpgGeneral.Controls.Add(Me.txtVesselFlag)
        Me.tpgGeneral.Controls.Add(Me.LabelControl6)
        Me.tpgGeneral.Controls.Add(Me.txtPortOfRegistry)
        Me.tpgGeneral.Controls.Add(Me.LabelControl7)
        Me.tpgGeneral.Controls.Add(Me.txtIceClass)
        Me.tpgGeneral.Controls.Add(Me.LabelControl8)
        Me.tpgGeneral.Controls.Add(Me.txtGrossTonnage)
        Me.tpgGeneral.Controls.Add(Me.LabelControl9)
        Me.tpgGeneral.Controls.Add(Me.txtEEDIEVI)
        Me.tpgGeneral.Controls.Add(Me.LabelControl10)
        Me.tpgGeneral.Controls.Add(Me.spinVesselMaxSpeed)
        Me.tpgGeneral.Controls.Add(Me.LabelControl11)
        Me.tpgGeneral.Controls.Add(Me.spinBlockCoefficient)
        Me.tpgGeneral.Size = New System.Drawing.Size(554, 394)
        Me.tpgGeneral.Text = "General"
        Me.tpgGeneral.Name = "tpgGeneral"
        '
        'tpgOwner
        '
        Me.tpgOwner.Controls.Add(Me.LabelControl12)
        Me.tpgOwner.Controls.Add(Me.txtVesselOwner)
        Me.tpgOwner.Controls.Add(Me.LabelControl13)
        Me.tpgOwner.Controls.Add(Me.txtVesselOwnerAddress)
        Me.tpgOwner.Controls.Add(Me.LabelControl14)
        Me.tpgOwner.Controls.Add(Me.txtVesselCompany)
        Me.tpgOwner.Controls.Add(Me.LabelControl15)
        Me.tpgOwner.Controls.Add(Me.txtVesselCompanyAddress)
        Me.tpgOwner.Controls.Add(Me.LabelControl16)
        Me.tpgOwner.Controls.Add(Me.txtVATExemptionNo)
        Me.tpgOwner.Size = New System.Drawing.Size(554, 394)
        Me.tpgOwner.Text = "Owner"
        Me.tpgOwner.Name = "tpgOwner"
        '
        'tpgDatabase
        '
        Me.tpgDatabase.Controls.Add(Me.LabelControl17)
        Me.tpgDatabase.Controls.Add(Me.txtDatabaseConnectionString)
        Me.tpgDatabase.Controls.Add(Me.LabelControl18)
        Me.tpgDatabase.Controls.Add(Me.txtVesselDatabase)
        Me.tpgDatabase.Controls.Add(Me.LabelControl19)
        Me.tpgDatabase.Controls.Add(Me.txtPathNetworkRoot)
        Me.tpgDatabase.Controls.Add(Me.LabelControl20)
        Me.tpgDatabase.Controls.Add(Me.txtPathHelp)
        Me.tpgDatabase.Controls.Add(Me.LabelControl21)
        Me.tpgDatabase.Controls.Add(Me.txtPathDocuments)
        Me.tpgDatabase.Controls.Add(Me.LabelControl22)
        Me.tpgDatabase.Controls.Add(Me.txtPathExport)
        Me.tpgDatabase.Controls.Add(Me.LabelControl23)
        Me.tpgDatabase.Controls.Add(Me.txtPathImport)
        Me.tpgDatabase.Controls.Add(Me.LabelControl24)
        Me.tpgDatabase.Controls.Add(Me.txtPathTemp)
        Me.tpgDatabase.Controls.Add(Me.LabelControl25)
        Me.tpgDatabase.Controls.Add(Me.txtPathReports)
        Me.tpgDatabase.Controls.Add(Me.LabelControl26)
        Me.tpgDatabase.Controls.Add(Me.txtPathEconomizer)
        Me.tpgDatabase.Size = New System.Drawing.Size(554, 394)
        Me.tpgDatabase.Text = "Database and folders"
        Me.tpgDatabase.Name = "tpgDatabase"
        '
        'tpgMail
        '
        Me.tpgMail.Controls.Add(Me.LabelControl27)
        Me.tpgMail.Controls.Add(Me.txtVesselMailAddress)
        Me.tpgMail.Controls.Add(Me.LabelControl28)
        Me.tpgMail.Controls.Add(Me.txtVoyagerMailAddress)
        Me.tpgMail.Controls.Add(Me.LabelControl29)
        Me.tpgMail.Controls.Add(Me.txtVoyagerMailLogin)
        Me.tpgMail.Controls.Add(Me.LabelControl30)
        Me.tpgMail.Controls.Add(Me.txtVoyagerMailPassword)
        Me.tpgMail.Controls.Add(Me.LabelControl31)
        Me.tpgMail.Controls.Add(Me.txtVoyagerPOP3Server)
        Me.tpgMail.Controls.Add(Me.LabelControl32)
        Me.tpgMail.Controls.Add(Me.txtVoyagerSMTPServer)
        Me.tpgMail.Controls.Add(Me.chkIsSynchronized)
        Me.tpgMail.Controls.Add(Me.LabelControl33)
        Me.tpgMail.Controls.Add(Me.cmbSynchronizationType)
        Me.tpgMail.Size = New System.Drawing.Size(554, 394)
        Me.tpgMail.Text = "Mail and synchronization"
        Me.tpgMail.Name = "tpgMail"
        '
        'tpgMRV
        '
        Me.tpgMRV.Controls.Add(Me.LabelControl34)
        Me.tpgMRV.Controls.Add(Me.cmbMRVAllocationMethod)
        Me.tpgMRV.Controls.Add(Me.LabelControl35)
        Me.tpgMRV.Controls.Add(Me.spinMRVDWT)
        Me.tpgMRV.Controls.Add(Me.LabelControl36)
        Me.tpgMRV.Controls.Add(Me.spinMRVPassengers)
        Me.tpgMRV.Controls.Add(Me.LabelControl37)
        Me.tpgMRV.Controls.Add(Me.spinMRVVesselEmptyWeight)
        Me.tpgMRV.Controls.Add(Me.LabelControl38)
        Me.tpgMRV.Controls.Add(Me.spinMRVPassengerWeight)
        Me.tpgMRV.Controls.Add(Me.LabelControl39)
        Me.tpgMRV.Controls.Add(Me.spinMRVCarWeight)
        Me.tpgMRV.Controls.Add(Me.LabelControl40)
        Me.tpgMRV.Controls.Add(Me.spinMRVBusWeight)
        Me.tpgMRV.Controls.Add(Me.LabelControl41)
        Me.tpgMRV.Controls.Add(Me.spinMRVCaravanSWeight)
        Me.tpgMRV.Controls.Add(Me.LabelControl42)
        Me.tpgMRV.Controls.Add(Me.spinMRVCaravanMWeight)
        Me.tpgMRV.Controls.Add(Me.LabelControl43)
        Me.tpgMRV.Controls.Add(Me.spinMRVCaravanLWeight)
        Me.tpgMRV.Controls.Add(Me.LabelControl44)
        Me.tpgMRV.Controls.Add(Me.spinMRVMobileHomeWeight)
        Me.tpgMRV.Controls.Add(Me.LabelControl45)
        Me.tpgMRV.Controls.Add(Me.spinMRVMotorcycleWeight)
        Me.tpgMRV.Size = New System.Drawing.Size(554, 394)
        Me.tpgMRV.Text = "MRV"
        Me.tpgMRV.Name = "tpgMRV"
        '
        'tpgEconomizer
        '
        Me.tpgEconomizer.Controls.Add(Me.chkIsEconomizer)
        Me.tpgEconomizer.Controls.Add(Me.LabelControl46)
        Me.tpgEconomizer.Controls.Add(Me.cmbEconomizerDataSource)
        Me.tpgEconomizer.Controls.Add(Me.LabelControl47)
        Me.tpgEconomizer.Controls.Add(Me.spinEconomizerSeparatorSludges)
        Me.tpgEconomizer.Controls.Add(Me.LabelControl48)
        Me.tpgEconomizer.Controls.Add(Me.spinEconomizerFuelConsumptionRound)
        Me.tpgEconomizer.Controls.Add(Me.LabelControl49)
        Me.tpgEconomizer.Controls.Add(Me.spinEconomizerPowerConsumptionRound)
        Me.tpgEconomizer.Controls.Add(Me.LabelControl50)
        Me.tpgEconomizer.Controls.Add(Me.spinEconomizerTimeDecimalRound)
        Me.tpgEconomizer.Controls.Add(Me.LabelControl51)
        Me.tpgEconomizer.Controls.Add(Me.cmbEconomizerMEFuelDefault)
        Me.tpgEconomizer.Controls.Add(Me.LabelControl52)
        Me.tpgEconomizer.Controls.Add(Me.cmbEconomizerAEFuelDefault)
        Me.tpgEconomizer.Controls.Add(Me.LabelControl53)
        Me.tpgEconomizer.Controls.Add(Me.cmbEconomizerBoilerFuelDefault)
        Me.tpgEconomizer.Controls.Add(Me.LabelControl54)
        Me.tpgEconomizer.Controls.Add(Me.cmbEconomizerIncineratorFuelDefault)
        Me.tpgEconomizer.Size = New System.Drawing.Size(554, 394)
        Me.tpgEconomizer.Text = "Economizer"
        Me.tpgEconomizer.Name = "tpgEconomizer"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(6, 15)
        Me.LabelControl1.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl1.TabIndex = 101
        Me.LabelControl1.Text = "Vessel name:"
        Me.LabelControl1.Name = "LabelControl1"
        '
        'txtVesselName
        '
        Me.txtVesselName.Location = New System.Drawing.Point(182, 12)
        Me.txtVesselName.Size = New System.Drawing.Size(330, 22)
        Me.txtVesselName.TabIndex = 0
        Me.txtVesselName.Properties.MaxLength = 50
        Me.txtVesselName.Name = "txtVesselName"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(6, 43)
        Me.LabelControl2.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl2.TabIndex = 102
        Me.LabelControl2.Text = "Vessel number:"
        Me.LabelControl2.Name = "LabelControl2"
        '
        'txtVesselNo
        '
        Me.txtVesselNo.Location = New System.Drawing.Point(182, 40)
        Me.txtVesselNo.Size = New System.Drawing.Size(330, 22)
        Me.txtVesselNo.TabIndex = 1
        Me.txtVesselNo.Properties.MaxLength = 50
        Me.txtVesselNo.Name = "txtVesselNo"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(6, 71)
        Me.LabelControl3.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl3.TabIndex = 103
        Me.LabelControl3.Text = "Vessel prefix:"
        Me.LabelControl3.Name = "LabelControl3"
        '
        'txtVesselPrefix
        '
        Me.txtVesselPrefix.Location = New System.Drawing.Point(182, 68)
        Me.txtVesselPrefix.Size = New System.Drawing.Size(330, 22)
        Me.txtVesselPrefix.TabIndex = 2
        Me.txtVesselPrefix.Properties.MaxLength = 50
        Me.txtVesselPrefix.Name = "txtVesselPrefix"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(6, 99)
        Me.LabelControl4.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl4.TabIndex = 104
        Me.LabelControl4.Text = "IMO number:"
        Me.LabelControl4.Name = "LabelControl4"
        '
        'txtVesselIMONo
        '
        Me.txtVesselIMONo.Location = New System.Drawing.Point(182, 96)
        Me.txtVesselIMONo.Size = New System.Drawing.Size(330, 22)
        Me.txtVesselIMONo.TabIndex = 3
        Me.txtVesselIMONo.Properties.MaxLength = 50
        Me.txtVesselIMONo.Name = "txtVesselIMONo"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(6, 127)
        Me.LabelControl5.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl5.TabIndex = 105
        Me.LabelControl5.Text = "Flag:"
        Me.LabelControl5.Name = "LabelControl5"
        '
        'txtVesselFlag
        '
        Me.txtVesselFlag.Location = New System.Drawing.Point(182, 124)
        Me.txtVesselFlag.Size = New System.Drawing.Size(330, 22)
        Me.txtVesselFlag.TabIndex = 4
        Me.txtVesselFlag.Properties.MaxLength = 50
        Me.txtVesselFlag.Name = "txtVesselFlag"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(6, 155)
        Me.LabelControl6.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl6.TabIndex = 106
        Me.LabelControl6.Text = "Port of registry:"
        Me.LabelControl6.Name = "LabelControl6"
        '
        'txtPortOfRegistry
        '
        Me.txtPortOfRegistry.Location = New System.Drawing.Point(182, 152)
        Me.txtPortOfRegistry.Size = New System.Drawing.Size(330, 22)
        Me.txtPortOfRegistry.TabIndex = 5
        Me.txtPortOfRegistry.Properties.MaxLength = 50
        Me.txtPortOfRegistry.Name = "txtPortOfRegistry"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(6, 183)
        Me.LabelControl7.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl7.TabIndex = 107
        Me.LabelControl7.Text = "Ice class:"
        Me.LabelControl7.Name = "LabelControl7"
        '
        'txtIceClass
        '
        Me.txtIceClass.Location = New System.Drawing.Point(182, 180)
        Me.txtIceClass.Size = New System.Drawing.Size(330, 22)
        Me.txtIceClass.TabIndex = 6
        Me.txtIceClass.Properties.MaxLength = 50
        Me.txtIceClass.Name = "txtIceClass"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(6, 211)
        Me.LabelControl8.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl8.TabIndex = 108
        Me.LabelControl8.Text = "Gross tonnage:"
        Me.LabelControl8.Name = "LabelControl8"
        '
        'txtGrossTonnage
        '
        Me.txtGrossTonnage.Location = New System.Drawing.Point(182, 208)
        Me.txtGrossTonnage.Size = New System.Drawing.Size(330, 22)
        Me.txtGrossTonnage.TabIndex = 7
        Me.txtGrossTonnage.Properties.MaxLength = 50
        Me.txtGrossTonnage.Name = "txtGrossTonnage"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(6, 239)
        Me.LabelControl9.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl9.TabIndex = 109
        Me.LabelControl9.Text = "EEDI / EVI:"
        Me.LabelControl9.Name = "LabelControl9"
        '
        'txtEEDIEVI
        '
        Me.txtEEDIEVI.Location = New System.Drawing.Point(182, 236)
        Me.txtEEDIEVI.Size = New System.Drawing.Size(330, 22)
        Me.txtEEDIEVI.TabIndex = 8
        Me.txtEEDIEVI.Properties.MaxLength = 50
        Me.txtEEDIEVI.Name = "txtEEDIEVI"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(6, 267)
        Me.LabelControl10.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl10.TabIndex = 110
        Me.LabelControl10.Text = "Maximum speed [kn]:"
        Me.LabelControl10.Name = "LabelControl10"
        '
        'spinVesselMaxSpeed
        '
        Me.spinVesselMaxSpeed.Location = New System.Drawing.Point(182, 264)
        Me.spinVesselMaxSpeed.Size = New System.Drawing.Size(120, 22)
        Me.spinVesselMaxSpeed.TabIndex = 9
        Me.spinVesselMaxSpeed.Properties.IsFloatValue = False
        Me.spinVesselMaxSpeed.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.spinVesselMaxSpeed.Name = "spinVesselMaxSpeed"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Options.UseTextOptions = True
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.Location = New System.Drawing.Point(6, 295)
        Me.LabelControl11.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl11.TabIndex = 111
        Me.LabelControl11.Text = "Block coefficient:"
        Me.LabelControl11.Name = "LabelControl11"
        '
        'spinBlockCoefficient
        '
        Me.spinBlockCoefficient.Location = New System.Drawing.Point(182, 292)
        Me.spinBlockCoefficient.Size = New System.Drawing.Size(120, 22)
        Me.spinBlockCoefficient.TabIndex = 10
        Me.spinBlockCoefficient.Properties.IsFloatValue = True
        Me.spinBlockCoefficient.Properties.MaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinBlockCoefficient.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.spinBlockCoefficient.Name = "spinBlockCoefficient"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Options.UseTextOptions = True
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.Location = New System.Drawing.Point(6, 15)
        Me.LabelControl12.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl12.TabIndex = 101
        Me.LabelControl12.Text = "Owner:"
        Me.LabelControl12.Name = "LabelControl12"
        '
        'txtVesselOwner
        '
        Me.txtVesselOwner.Location = New System.Drawing.Point(182, 12)
        Me.txtVesselOwner.Size = New System.Drawing.Size(330, 22)
        Me.txtVesselOwner.TabIndex = 0
        Me.txtVesselOwner.Properties.MaxLength = 100
        Me.txtVesselOwner.Name = "txtVesselOwner"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Options.UseTextOptions = True
        Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.Location = New System.Drawing.Point(6, 43)
        Me.LabelControl13.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl13.TabIndex = 102
        Me.LabelControl13.Text = "Owner address:"
        Me.LabelControl13.Name = "LabelControl13"
        '
        'txtVesselOwnerAddress
        '
        Me.txtVesselOwnerAddress.Location = New System.Drawing.Point(182, 40)
        Me.txtVesselOwnerAddress.Size = New System.Drawing.Size(330, 60)
        Me.txtVesselOwnerAddress.TabIndex = 1
        Me.txtVesselOwnerAddress.Properties.MaxLength = 250
        Me.txtVesselOwnerAddress.Name = "txtVesselOwnerAddress"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Options.UseTextOptions = True
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(6, 109)
        Me.LabelControl14.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl14.TabIndex = 103
        Me.LabelControl14.Text = "Company:"
        Me.LabelControl14.Name = "LabelControl14"
        '
        'txtVesselCompany
        '
        Me.txtVesselCompany.Location = New System.Drawing.Point(182, 106)
        Me.txtVesselCompany.Size = New System.Drawing.Size(330, 22)
        Me.txtVesselCompany.TabIndex = 2
        Me.txtVesselCompany.Properties.MaxLength = 100
        Me.txtVesselCompany.Name = "txtVesselCompany"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Options.UseTextOptions = True
        Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.Location = New System.Drawing.Point(6, 137)
        Me.LabelControl15.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl15.TabIndex = 104
        Me.LabelControl15.Text = "Company address:"
        Me.LabelControl15.Name = "LabelControl15"
        '
        'txtVesselCompanyAddress
        '
        Me.txtVesselCompanyAddress.Location = New System.Drawing.Point(182, 134)
        Me.txtVesselCompanyAddress.Size = New System.Drawing.Size(330, 60)
        Me.txtVesselCompanyAddress.TabIndex = 3
        Me.txtVesselCompanyAddress.Properties.MaxLength = 250
        Me.txtVesselCompanyAddress.Name = "txtVesselCompanyAddress"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Options.UseTextOptions = True
        Me.LabelControl16.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.Location = New System.Drawing.Point(6, 203)
        Me.LabelControl16.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl16.TabIndex = 105
        Me.LabelControl16.Text = "VAT exemption number:"
        Me.LabelControl16.Name = "LabelControl16"
        '
        'txtVATExemptionNo
        '
        Me.txtVATExemptionNo.Location = New System.Drawing.Point(182, 200)
        Me.txtVATExemptionNo.Size = New System.Drawing.Size(330, 22)
        Me.txtVATExemptionNo.TabIndex = 4
        Me.txtVATExemptionNo.Properties.MaxLength = 50
        Me.txtVATExemptionNo.Name = "txtVATExemptionNo"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Options.UseTextOptions = True
        Me.LabelControl17.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.Location = New System.Drawing.Point(6, 15)
        Me.LabelControl17.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl17.TabIndex = 101
        Me.LabelControl17.Text = "Connection string:"
        Me.LabelControl17.Name = "LabelControl17"
        '
        'txtDatabaseConnectionString
        '
        Me.txtDatabaseConnectionString.Location = New System.Drawing.Point(182, 12)
        Me.txtDatabaseConnectionString.Size = New System.Drawing.Size(330, 22)
        Me.txtDatabaseConnectionString.TabIndex = 0
        Me.txtDatabaseConnectionString.Properties.MaxLength = 500
        Me.txtDatabaseConnectionString.Name = "txtDatabaseConnectionString"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Options.UseTextOptions = True
        Me.LabelControl18.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl18.Location = New System.Drawing.Point(6, 43)
        Me.LabelControl18.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl18.TabIndex = 102
        Me.LabelControl18.Text = "Vessel database:"
        Me.LabelControl18.Name = "LabelControl18"
        '
        'txtVesselDatabase
        '
        Me.txtVesselDatabase.Location = New System.Drawing.Point(182, 40)
        Me.txtVesselDatabase.Size = New System.Drawing.Size(330, 22)
        Me.txtVesselDatabase.TabIndex = 1
        Me.txtVesselDatabase.Properties.MaxLength = 100
        Me.txtVesselDatabase.Name = "txtVesselDatabase"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Options.UseTextOptions = True
        Me.LabelControl19.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl19.Location = New System.Drawing.Point(6, 71)
        Me.LabelControl19.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl19.TabIndex = 103
        Me.LabelControl19.Text = "Network root folder:"
        Me.LabelControl19.Name = "LabelControl19"
        '
        'txtPathNetworkRoot
        '
        Me.txtPathNetworkRoot.Location = New System.Drawing.Point(182, 68)
        Me.txtPathNetworkRoot.Size = New System.Drawing.Size(330, 22)
        Me.txtPathNetworkRoot.TabIndex = 2
        Me.txtPathNetworkRoot.Properties.MaxLength = 250
        Me.txtPathNetworkRoot.Name = "txtPathNetworkRoot"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Options.UseTextOptions = True
        Me.LabelControl20.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl20.Location = New System.Drawing.Point(6, 99)
        Me.LabelControl20.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl20.TabIndex = 104
        Me.LabelControl20.Text = "Help folder:"
        Me.LabelControl20.Name = "LabelControl20"
        '
        'txtPathHelp
        '
        Me.txtPathHelp.Location = New System.Drawing.Point(182, 96)
        Me.txtPathHelp.Size = New System.Drawing.Size(330, 22)
        Me.txtPathHelp.TabIndex = 3
        Me.txtPathHelp.Properties.MaxLength = 250
        Me.txtPathHelp.Name = "txtPathHelp"
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Options.UseTextOptions = True
        Me.LabelControl21.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl21.Location = New System.Drawing.Point(6, 127)
        Me.LabelControl21.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl21.TabIndex = 105
        Me.LabelControl21.Text = "Documents folder:"
        Me.LabelControl21.Name = "LabelControl21"
        '
        'txtPathDocuments
        '
        Me.txtPathDocuments.Location = New System.Drawing.Point(182, 124)
        Me.txtPathDocuments.Size = New System.Drawing.Size(330, 22)
        Me.txtPathDocuments.TabIndex = 4
        Me.txtPathDocuments.Properties.MaxLength = 250
        Me.txtPathDocuments.Name = "txtPathDocuments"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Options.UseTextOptions = True
        Me.LabelControl22.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl22.Location = New System.Drawing.Point(6, 155)
        Me.LabelControl22.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl22.TabIndex = 106
        Me.LabelControl22.Text = "Export folder:"
        Me.LabelControl22.Name = "LabelControl22"
        '
        'txtPathExport
        '
        Me.txtPathExport.Location = New System.Drawing.Point(182, 152)
        Me.txtPathExport.Size = New System.Drawing.Size(330, 22)
        Me.txtPathExport.TabIndex = 5
        Me.txtPathExport.Properties.MaxLength = 250
        Me.txtPathExport.Name = "txtPathExport"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Options.UseTextOptions = True
        Me.LabelControl23.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl23.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl23.Location = New System.Drawing.Point(6, 183)
        Me.LabelControl23.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl23.TabIndex = 107
        Me.LabelControl23.Text = "Import folder:"
        Me.LabelControl23.Name = "LabelControl23"
        '
        'txtPathImport
        '
        Me.txtPathImport.Location = New System.Drawing.Point(182, 180)
        Me.txtPathImport.Size = New System.Drawing.Size(330, 22)
        Me.txtPathImport.TabIndex = 6
        Me.txtPathImport.Properties.MaxLength = 250
        Me.txtPathImport.Name = "txtPathImport"
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Options.UseTextOptions = True
        Me.LabelControl24.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl24.Location = New System.Drawing.Point(6, 211)
        Me.LabelControl24.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl24.TabIndex = 108
        Me.LabelControl24.Text = "Temp folder:"
        Me.LabelControl24.Name = "LabelControl24"
        '
        'txtPathTemp
        '
        Me.txtPathTemp.Location = New System.Drawing.Point(182, 208)
        Me.txtPathTemp.Size = New System.Drawing.Size(330, 22)
        Me.txtPathTemp.TabIndex = 7
        Me.txtPathTemp.Properties.MaxLength = 250
        Me.txtPathTemp.Name = "txtPathTemp"
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Options.UseTextOptions = True
        Me.LabelControl25.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl25.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl25.Location = New System.Drawing.Point(6, 239)
        Me.LabelControl25.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl25.TabIndex = 109
        Me.LabelControl25.Text = "Reports folder:"
        Me.LabelControl25.Name = "LabelControl25"
        '
        'txtPathReports
        '
        Me.txtPathReports.Location = New System.Drawing.Point(182, 236)
        Me.txtPathReports.Size = New System.Drawing.Size(330, 22)
        Me.txtPathReports.TabIndex = 8
        Me.txtPathReports.Properties.MaxLength = 250
        Me.txtPathReports.Name = "txtPathReports"
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.Options.UseTextOptions = True
        Me.LabelControl26.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl26.Location = New System.Drawing.Point(6, 267)
        Me.LabelControl26.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl26.TabIndex = 110
        Me.LabelControl26.Text = "Economizer folder:"
        Me.LabelControl26.Name = "LabelControl26"
        '
        'txtPathEconomizer
        '
        Me.txtPathEconomizer.Location = New System.Drawing.Point(182, 264)
        Me.txtPathEconomizer.Size = New System.Drawing.Size(330, 22)
        Me.txtPathEconomizer.TabIndex = 9
        Me.txtPathEconomizer.Properties.MaxLength = 250
        Me.txtPathEconomizer.Name = "txtPathEconomizer"
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Options.UseTextOptions = True
        Me.LabelControl27.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl27.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl27.Location = New System.Drawing.Point(6, 15)
        Me.LabelControl27.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl27.TabIndex = 101
        Me.LabelControl27.Text = "Vessel mail address:"
        Me.LabelControl27.Name = "LabelControl27"
        '
        'txtVesselMailAddress
        '
        Me.txtVesselMailAddress.Location = New System.Drawing.Point(182, 12)
        Me.txtVesselMailAddress.Size = New System.Drawing.Size(330, 22)
        Me.txtVesselMailAddress.TabIndex = 0
        Me.txtVesselMailAddress.Properties.MaxLength = 100
        Me.txtVesselMailAddress.Name = "txtVesselMailAddress"
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.Options.UseTextOptions = True
        Me.LabelControl28.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.Location = New System.Drawing.Point(6, 43)
        Me.LabelControl28.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl28.TabIndex = 102
        Me.LabelControl28.Text = "Program mail address:"
        Me.LabelControl28.Name = "LabelControl28"
        '
        'txtVoyagerMailAddress
        '
        Me.txtVoyagerMailAddress.Location = New System.Drawing.Point(182, 40)
        Me.txtVoyagerMailAddress.Size = New System.Drawing.Size(330, 22)
        Me.txtVoyagerMailAddress.TabIndex = 1
        Me.txtVoyagerMailAddress.Properties.MaxLength = 100
        Me.txtVoyagerMailAddress.Name = "txtVoyagerMailAddress"
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Options.UseTextOptions = True
        Me.LabelControl29.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl29.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl29.Location = New System.Drawing.Point(6, 71)
        Me.LabelControl29.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl29.TabIndex = 103
        Me.LabelControl29.Text = "Mail login:"
        Me.LabelControl29.Name = "LabelControl29"
        '
        'txtVoyagerMailLogin
        '
        Me.txtVoyagerMailLogin.Location = New System.Drawing.Point(182, 68)
        Me.txtVoyagerMailLogin.Size = New System.Drawing.Size(330, 22)
        Me.txtVoyagerMailLogin.TabIndex = 2
        Me.txtVoyagerMailLogin.Properties.MaxLength = 100
        Me.txtVoyagerMailLogin.Name = "txtVoyagerMailLogin"
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Options.UseTextOptions = True
        Me.LabelControl30.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl30.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl30.Location = New System.Drawing.Point(6, 99)
        Me.LabelControl30.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl30.TabIndex = 104
        Me.LabelControl30.Text = "Mail password:"
        Me.LabelControl30.Name = "LabelControl30"
        '
        'txtVoyagerMailPassword
        '
        Me.txtVoyagerMailPassword.Location = New System.Drawing.Point(182, 96)
        Me.txtVoyagerMailPassword.Size = New System.Drawing.Size(330, 22)
        Me.txtVoyagerMailPassword.TabIndex = 3
        Me.txtVoyagerMailPassword.Properties.MaxLength = 100
        Me.txtVoyagerMailPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtVoyagerMailPassword.Name = "txtVoyagerMailPassword"
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.Options.UseTextOptions = True
        Me.LabelControl31.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl31.Location = New System.Drawing.Point(6, 127)
        Me.LabelControl31.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl31.TabIndex = 105
        Me.LabelControl31.Text = "POP3 server:"
        Me.LabelControl31.Name = "LabelControl31"
        '
        'txtVoyagerPOP3Server
        '
        Me.txtVoyagerPOP3Server.Location = New System.Drawing.Point(182, 124)
        Me.txtVoyagerPOP3Server.Size = New System.Drawing.Size(330, 22)
        Me.txtVoyagerPOP3Server.TabIndex = 4
        Me.txtVoyagerPOP3Server.Properties.MaxLength = 100
        Me.txtVoyagerPOP3Server.Name = "txtVoyagerPOP3Server"
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Options.UseTextOptions = True
        Me.LabelControl32.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl32.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl32.Location = New System.Drawing.Point(6, 155)
        Me.LabelControl32.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl32.TabIndex = 106
        Me.LabelControl32.Text = "SMTP server:"
        Me.LabelControl32.Name = "LabelControl32"
        '
        'txtVoyagerSMTPServer
        '
        Me.txtVoyagerSMTPServer.Location = New System.Drawing.Point(182, 152)
        Me.txtVoyagerSMTPServer.Size = New System.Drawing.Size(330, 22)
        Me.txtVoyagerSMTPServer.TabIndex = 5
        Me.txtVoyagerSMTPServer.Properties.MaxLength = 100
        Me.txtVoyagerSMTPServer.Name = "txtVoyagerSMTPServer"
        '
        'chkIsSynchronized
        '
        Me.chkIsSynchronized.Location = New System.Drawing.Point(182, 180)
        Me.chkIsSynchronized.Size = New System.Drawing.Size(330, 22)
        Me.chkIsSynchronized.TabIndex = 6
        Me.chkIsSynchronized.Properties.Caption = "Synchronized automatically"
        Me.chkIsSynchronized.Name = "chkIsSynchronized"
        '
        'LabelControl33
        '
        Me.LabelControl33.Appearance.Options.UseTextOptions = True
        Me.LabelControl33.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl33.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl33.Location = New System.Drawing.Point(6, 211)
        Me.LabelControl33.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl33.TabIndex = 107
        Me.LabelControl33.Text = "Synchronization type:"
        Me.LabelControl33.Name = "LabelControl33"
        '
        'cmbSynchronizationType
        '
        Me.cmbSynchronizationType.Location = New System.Drawing.Point(182, 208)
        Me.cmbSynchronizationType.Size = New System.Drawing.Size(160, 22)
        Me.cmbSynchronizationType.TabIndex = 7
        Me.cmbSynchronizationType.Properties.Items.AddRange(New Object() {"FTP", "Mail"})
        Me.cmbSynchronizationType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSynchronizationType.Name = "cmbSynchronizationType"
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.Options.UseTextOptions = True
        Me.LabelControl34.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl34.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl34.Location = New System.Drawing.Point(6, 15)
        Me.LabelControl34.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl34.TabIndex = 101
        Me.LabelControl34.Text = "Allocation method:"
        Me.LabelControl34.Name = "LabelControl34"
        '
        'cmbMRVAllocationMethod
        '
        Me.cmbMRVAllocationMethod.Location = New System.Drawing.Point(182, 12)
        Me.cmbMRVAllocationMethod.Size = New System.Drawing.Size(160, 22)
        Me.cmbMRVAllocationMethod.TabIndex = 0
        Me.cmbMRVAllocationMethod.Properties.Items.AddRange(New Object() {"Mass method", "Area method"})
        Me.cmbMRVAllocationMethod.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbMRVAllocationMethod.Name = "cmbMRVAllocationMethod"
        '
        'LabelControl35
        '
        Me.LabelControl35.Appearance.Options.UseTextOptions = True
        Me.LabelControl35.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl35.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl35.Location = New System.Drawing.Point(6, 43)
        Me.LabelControl35.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl35.TabIndex = 102
        Me.LabelControl35.Text = "Deadweight [t]:"
        Me.LabelControl35.Name = "LabelControl35"
        '
        'spinMRVDWT
        '
        Me.spinMRVDWT.Location = New System.Drawing.Point(182, 40)
        Me.spinMRVDWT.Size = New System.Drawing.Size(120, 22)
        Me.spinMRVDWT.TabIndex = 1
        Me.spinMRVDWT.Properties.IsFloatValue = False
        Me.spinMRVDWT.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinMRVDWT.Name = "spinMRVDWT"
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.Options.UseTextOptions = True
        Me.LabelControl36.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl36.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl36.Location = New System.Drawing.Point(6, 71)
        Me.LabelControl36.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl36.TabIndex = 103
        Me.LabelControl36.Text = "Passengers:"
        Me.LabelControl36.Name = "LabelControl36"
        '
        'spinMRVPassengers
        '
        Me.spinMRVPassengers.Location = New System.Drawing.Point(182, 68)
        Me.spinMRVPassengers.Size = New System.Drawing.Size(120, 22)
        Me.spinMRVPassengers.TabIndex = 2
        Me.spinMRVPassengers.Properties.IsFloatValue = False
        Me.spinMRVPassengers.Properties.MaxValue = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.spinMRVPassengers.Name = "spinMRVPassengers"
        '
        'LabelControl37
        '
        Me.LabelControl37.Appearance.Options.UseTextOptions = True
        Me.LabelControl37.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl37.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl37.Location = New System.Drawing.Point(6, 99)
        Me.LabelControl37.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl37.TabIndex = 104
        Me.LabelControl37.Text = "Empty vessel weight [t]:"
        Me.LabelControl37.Name = "LabelControl37"
        '
        'spinMRVVesselEmptyWeight
        '
        Me.spinMRVVesselEmptyWeight.Location = New System.Drawing.Point(182, 96)
        Me.spinMRVVesselEmptyWeight.Size = New System.Drawing.Size(120, 22)
        Me.spinMRVVesselEmptyWeight.TabIndex = 3
        Me.spinMRVVesselEmptyWeight.Properties.IsFloatValue = True
        Me.spinMRVVesselEmptyWeight.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinMRVVesselEmptyWeight.Name = "spinMRVVesselEmptyWeight"
        '
        'LabelControl38
        '
        Me.LabelControl38.Appearance.Options.UseTextOptions = True
        Me.LabelControl38.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl38.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl38.Location = New System.Drawing.Point(6, 127)
        Me.LabelControl38.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl38.TabIndex = 105
        Me.LabelControl38.Text = "Passenger weight [t]:"
        Me.LabelControl38.Name = "LabelControl38"
        '
        'spinMRVPassengerWeight
        '
        Me.spinMRVPassengerWeight.Location = New System.Drawing.Point(182, 124)
        Me.spinMRVPassengerWeight.Size = New System.Drawing.Size(120, 22)
        Me.spinMRVPassengerWeight.TabIndex = 4
        Me.spinMRVPassengerWeight.Properties.IsFloatValue = True
        Me.spinMRVPassengerWeight.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spinMRVPassengerWeight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.spinMRVPassengerWeight.Name = "spinMRVPassengerWeight"
        '
        'LabelControl39
        '
        Me.LabelControl39.Appearance.Options.UseTextOptions = True
        Me.LabelControl39.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl39.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl39.Location = New System.Drawing.Point(6, 155)
        Me.LabelControl39.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl39.TabIndex = 106
        Me.LabelControl39.Text = "Car weight [t]:"
        Me.LabelControl39.Name = "LabelControl39"
        '
        'spinMRVCarWeight
        '
        Me.spinMRVCarWeight.Location = New System.Drawing.Point(182, 152)
        Me.spinMRVCarWeight.Size = New System.Drawing.Size(120, 22)
        Me.spinMRVCarWeight.TabIndex = 5
        Me.spinMRVCarWeight.Properties.IsFloatValue = True
        Me.spinMRVCarWeight.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spinMRVCarWeight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.spinMRVCarWeight.Name = "spinMRVCarWeight"
        '
        'LabelControl40
        '
        Me.LabelControl40.Appearance.Options.UseTextOptions = True
        Me.LabelControl40.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl40.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl40.Location = New System.Drawing.Point(6, 183)
        Me.LabelControl40.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl40.TabIndex = 107
        Me.LabelControl40.Text = "Bus weight [t]:"
        Me.LabelControl40.Name = "LabelControl40"
        '
        'spinMRVBusWeight
        '
        Me.spinMRVBusWeight.Location = New System.Drawing.Point(182, 180)
        Me.spinMRVBusWeight.Size = New System.Drawing.Size(120, 22)
        Me.spinMRVBusWeight.TabIndex = 6
        Me.spinMRVBusWeight.Properties.IsFloatValue = True
        Me.spinMRVBusWeight.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spinMRVBusWeight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.spinMRVBusWeight.Name = "spinMRVBusWeight"
        '
        'LabelControl41
        '
        Me.LabelControl41.Appearance.Options.UseTextOptions = True
        Me.LabelControl41.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl41.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl41.Location = New System.Drawing.Point(6, 211)
        Me.LabelControl41.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl41.TabIndex = 108
        Me.LabelControl41.Text = "Caravan small weight [t]:"
        Me.LabelControl41.Name = "LabelControl41"
        '
        'spinMRVCaravanSWeight
        '
        Me.spinMRVCaravanSWeight.Location = New System.Drawing.Point(182, 208)
        Me.spinMRVCaravanSWeight.Size = New System.Drawing.Size(120, 22)
        Me.spinMRVCaravanSWeight.TabIndex = 7
        Me.spinMRVCaravanSWeight.Properties.IsFloatValue = True
        Me.spinMRVCaravanSWeight.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spinMRVCaravanSWeight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.spinMRVCaravanSWeight.Name = "spinMRVCaravanSWeight"
        '
        'LabelControl42
        '
        Me.LabelControl42.Appearance.Options.UseTextOptions = True
        Me.LabelControl42.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl42.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl42.Location = New System.Drawing.Point(6, 239)
        Me.LabelControl42.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl42.TabIndex = 109
        Me.LabelControl42.Text = "Caravan medium weight [t]:"
        Me.LabelControl42.Name = "LabelControl42"
        '
        'spinMRVCaravanMWeight
        '
        Me.spinMRVCaravanMWeight.Location = New System.Drawing.Point(182, 236)
        Me.spinMRVCaravanMWeight.Size = New System.Drawing.Size(120, 22)
        Me.spinMRVCaravanMWeight.TabIndex = 8
        Me.spinMRVCaravanMWeight.Properties.IsFloatValue = True
        Me.spinMRVCaravanMWeight.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spinMRVCaravanMWeight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.spinMRVCaravanMWeight.Name = "spinMRVCaravanMWeight"
        '
        'LabelControl43
        '
        Me.LabelControl43.Appearance.Options.UseTextOptions = True
        Me.LabelControl43.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl43.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl43.Location = New System.Drawing.Point(6, 267)
        Me.LabelControl43.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl43.TabIndex = 110
        Me.LabelControl43.Text = "Caravan large weight [t]:"
        Me.LabelControl43.Name = "LabelControl43"
        '
        'spinMRVCaravanLWeight
        '
        Me.spinMRVCaravanLWeight.Location = New System.Drawing.Point(182, 264)
        Me.spinMRVCaravanLWeight.Size = New System.Drawing.Size(120, 22)
        Me.spinMRVCaravanLWeight.TabIndex = 9
        Me.spinMRVCaravanLWeight.Properties.IsFloatValue = True
        Me.spinMRVCaravanLWeight.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spinMRVCaravanLWeight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.spinMRVCaravanLWeight.Name = "spinMRVCaravanLWeight"
        '
        'LabelControl44
        '
        Me.LabelControl44.Appearance.Options.UseTextOptions = True
        Me.LabelControl44.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl44.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl44.Location = New System.Drawing.Point(6, 295)
        Me.LabelControl44.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl44.TabIndex = 111
        Me.LabelControl44.Text = "Mobile home weight [t]:"
        Me.LabelControl44.Name = "LabelControl44"
        '
        'spinMRVMobileHomeWeight
        '
        Me.spinMRVMobileHomeWeight.Location = New System.Drawing.Point(182, 292)
        Me.spinMRVMobileHomeWeight.Size = New System.Drawing.Size(120, 22)
        Me.spinMRVMobileHomeWeight.TabIndex = 10
        Me.spinMRVMobileHomeWeight.Properties.IsFloatValue = True
        Me.spinMRVMobileHomeWeight.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spinMRVMobileHomeWeight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.spinMRVMobileHomeWeight.Name = "spinMRVMobileHomeWeight"
        '
        'LabelControl45
        '
        Me.LabelControl45.Appearance.Options.UseTextOptions = True
        Me.LabelControl45.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl45.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl45.Location = New System.Drawing.Point(6, 323)
        Me.LabelControl45.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl45.TabIndex = 112
        Me.LabelControl45.Text = "Motorcycle weight [t]:"
        Me.LabelControl45.Name = "LabelControl45"
        '
        'spinMRVMotorcycleWeight
        '
        Me.spinMRVMotorcycleWeight.Location = New System.Drawing.Point(182, 320)
        Me.spinMRVMotorcycleWeight.Size = New System.Drawing.Size(120, 22)
        Me.spinMRVMotorcycleWeight.TabIndex = 11
        Me.spinMRVMotorcycleWeight.Properties.IsFloatValue = True
        Me.spinMRVMotorcycleWeight.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spinMRVMotorcycleWeight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.spinMRVMotorcycleWeight.Name = "spinMRVMotorcycleWeight"
        '
        'chkIsEconomizer
        '
        Me.chkIsEconomizer.Location = New System.Drawing.Point(182, 12)
        Me.chkIsEconomizer.Size = New System.Drawing.Size(330, 22)
        Me.chkIsEconomizer.TabIndex = 0
        Me.chkIsEconomizer.Properties.Caption = "Economizer data"
        Me.chkIsEconomizer.Name = "chkIsEconomizer"
        '
        'LabelControl46
        '
        Me.LabelControl46.Appearance.Options.UseTextOptions = True
        Me.LabelControl46.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl46.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl46.Location = New System.Drawing.Point(6, 43)
        Me.LabelControl46.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl46.TabIndex = 101
        Me.LabelControl46.Text = "Data source:"
        Me.LabelControl46.Name = "LabelControl46"
        '
        'cmbEconomizerDataSource
        '
        Me.cmbEconomizerDataSource.Location = New System.Drawing.Point(182, 40)
        Me.cmbEconomizerDataSource.Size = New System.Drawing.Size(160, 22)
        Me.cmbEconomizerDataSource.TabIndex = 1
        Me.cmbEconomizerDataSource.Properties.Items.AddRange(New Object() {"CSV data file"})
        Me.cmbEconomizerDataSource.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbEconomizerDataSource.Name = "cmbEconomizerDataSource"
        '
        'LabelControl47
        '
        Me.LabelControl47.Appearance.Options.UseTextOptions = True
        Me.LabelControl47.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl47.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl47.Location = New System.Drawing.Point(6, 71)
        Me.LabelControl47.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl47.TabIndex = 102
        Me.LabelControl47.Text = "Separator sludges:"
        Me.LabelControl47.Name = "LabelControl47"
        '
        'spinEconomizerSeparatorSludges
        '
        Me.spinEconomizerSeparatorSludges.Location = New System.Drawing.Point(182, 68)
        Me.spinEconomizerSeparatorSludges.Size = New System.Drawing.Size(120, 22)
        Me.spinEconomizerSeparatorSludges.TabIndex = 2
        Me.spinEconomizerSeparatorSludges.Properties.IsFloatValue = True
        Me.spinEconomizerSeparatorSludges.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinEconomizerSeparatorSludges.Name = "spinEconomizerSeparatorSludges"
        '
        'LabelControl48
        '
        Me.LabelControl48.Appearance.Options.UseTextOptions = True
        Me.LabelControl48.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl48.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl48.Location = New System.Drawing.Point(6, 99)
        Me.LabelControl48.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl48.TabIndex = 103
        Me.LabelControl48.Text = "Fuel consumption decimals:"
        Me.LabelControl48.Name = "LabelControl48"
        '
        'spinEconomizerFuelConsumptionRound
        '
        Me.spinEconomizerFuelConsumptionRound.Location = New System.Drawing.Point(182, 96)
        Me.spinEconomizerFuelConsumptionRound.Size = New System.Drawing.Size(120, 22)
        Me.spinEconomizerFuelConsumptionRound.TabIndex = 3
        Me.spinEconomizerFuelConsumptionRound.Properties.IsFloatValue = False
        Me.spinEconomizerFuelConsumptionRound.Properties.MaxValue = New Decimal(New Integer() {6, 0, 0, 0})
        Me.spinEconomizerFuelConsumptionRound.Name = "spinEconomizerFuelConsumptionRound"
        '
        'LabelControl49
        '
        Me.LabelControl49.Appearance.Options.UseTextOptions = True
        Me.LabelControl49.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl49.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl49.Location = New System.Drawing.Point(6, 127)
        Me.LabelControl49.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl49.TabIndex = 104
        Me.LabelControl49.Text = "Power consumption decimals:"
        Me.LabelControl49.Name = "LabelControl49"
        '
        'spinEconomizerPowerConsumptionRound
        '
        Me.spinEconomizerPowerConsumptionRound.Location = New System.Drawing.Point(182, 124)
        Me.spinEconomizerPowerConsumptionRound.Size = New System.Drawing.Size(120, 22)
        Me.spinEconomizerPowerConsumptionRound.TabIndex = 4
        Me.spinEconomizerPowerConsumptionRound.Properties.IsFloatValue = False
        Me.spinEconomizerPowerConsumptionRound.Properties.MaxValue = New Decimal(New Integer() {6, 0, 0, 0})
        Me.spinEconomizerPowerConsumptionRound.Name = "spinEconomizerPowerConsumptionRound"
        '
        'LabelControl50
        '
        Me.LabelControl50.Appearance.Options.UseTextOptions = True
        Me.LabelControl50.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl50.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl50.Location = New System.Drawing.Point(6, 155)
        Me.LabelControl50.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl50.TabIndex = 105
        Me.LabelControl50.Text = "Time decimals:"
        Me.LabelControl50.Name = "LabelControl50"
        '
        'spinEconomizerTimeDecimalRound
        '
        Me.spinEconomizerTimeDecimalRound.Location = New System.Drawing.Point(182, 152)
        Me.spinEconomizerTimeDecimalRound.Size = New System.Drawing.Size(120, 22)
        Me.spinEconomizerTimeDecimalRound.TabIndex = 5
        Me.spinEconomizerTimeDecimalRound.Properties.IsFloatValue = False
        Me.spinEconomizerTimeDecimalRound.Properties.MaxValue = New Decimal(New Integer() {6, 0, 0, 0})
        Me.spinEconomizerTimeDecimalRound.Name = "spinEconomizerTimeDecimalRound"
        '
        'LabelControl51
        '
        Me.LabelControl51.Appearance.Options.UseTextOptions = True
        Me.LabelControl51.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl51.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl51.Location = New System.Drawing.Point(6, 183)
        Me.LabelControl51.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl51.TabIndex = 106
        Me.LabelControl51.Text = "Main engine fuel:"
        Me.LabelControl51.Name = "LabelControl51"
        '
        'cmbEconomizerMEFuelDefault
        '
        Me.cmbEconomizerMEFuelDefault.Location = New System.Drawing.Point(182, 180)
        Me.cmbEconomizerMEFuelDefault.Size = New System.Drawing.Size(160, 22)
        Me.cmbEconomizerMEFuelDefault.TabIndex = 6
        Me.cmbEconomizerMEFuelDefault.Properties.MaxLength = 20
        Me.cmbEconomizerMEFuelDefault.Name = "cmbEconomizerMEFuelDefault"
        '
        'LabelControl52
        '
        Me.LabelControl52.Appearance.Options.UseTextOptions = True
        Me.LabelControl52.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl52.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl52.Location = New System.Drawing.Point(6, 211)
        Me.LabelControl52.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl52.TabIndex = 107
        Me.LabelControl52.Text = "Auxiliary engines fuel:"
        Me.LabelControl52.Name = "LabelControl52"
        '
        'cmbEconomizerAEFuelDefault
        '
        Me.cmbEconomizerAEFuelDefault.Location = New System.Drawing.Point(182, 208)
        Me.cmbEconomizerAEFuelDefault.Size = New System.Drawing.Size(160, 22)
        Me.cmbEconomizerAEFuelDefault.TabIndex = 7
        Me.cmbEconomizerAEFuelDefault.Properties.MaxLength = 20
        Me.cmbEconomizerAEFuelDefault.Name = "cmbEconomizerAEFuelDefault"
        '
        'LabelControl53
        '
        Me.LabelControl53.Appearance.Options.UseTextOptions = True
        Me.LabelControl53.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl53.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl53.Location = New System.Drawing.Point(6, 239)
        Me.LabelControl53.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl53.TabIndex = 108
        Me.LabelControl53.Text = "Boiler fuel:"
        Me.LabelControl53.Name = "LabelControl53"
        '
        'cmbEconomizerBoilerFuelDefault
        '
        Me.cmbEconomizerBoilerFuelDefault.Location = New System.Drawing.Point(182, 236)
        Me.cmbEconomizerBoilerFuelDefault.Size = New System.Drawing.Size(160, 22)
        Me.cmbEconomizerBoilerFuelDefault.TabIndex = 8
        Me.cmbEconomizerBoilerFuelDefault.Properties.MaxLength = 20
        Me.cmbEconomizerBoilerFuelDefault.Name = "cmbEconomizerBoilerFuelDefault"
        '
        'LabelControl54
        '
        Me.LabelControl54.Appearance.Options.UseTextOptions = True
        Me.LabelControl54.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl54.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl54.Location = New System.Drawing.Point(6, 267)
        Me.LabelControl54.Size = New System.Drawing.Size(170, 16)
        Me.LabelControl54.TabIndex = 109
        Me.LabelControl54.Text = "Incinerator fuel:"
        Me.LabelControl54.Name = "LabelControl54"
        '
        'cmbEconomizerIncineratorFuelDefault
        '
        Me.cmbEconomizerIncineratorFuelDefault.Location = New System.Drawing.Point(182, 264)
        Me.cmbEconomizerIncineratorFuelDefault.Size = New System.Drawing.Size(160, 22)
        Me.cmbEconomizerIncineratorFuelDefault.TabIndex = 9
        Me.cmbEconomizerIncineratorFuelDefault.Properties.MaxLength = 20
        Me.cmbEconomizerIncineratorFuelDefault.Name = "cmbEconomizerIncineratorFuelDefault"
        '
        'panButtons
        '
        Me.panButtons.Controls.Add(Me.cbtOK)
        Me.panButtons.Controls.Add(Me.cbtCancel)
        Me.panButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panButtons.Location = New System.Drawing.Point(0, 0)
        Me.panButtons.Size = New System.Drawing.Size(560, 44)
        Me.panButtons.TabIndex = 18
        Me.panButtons.Name = "panButtons"
        '
        'cbtOK
        '
        Me.cbtOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtOK.Location = New System.Drawing.Point(370, 9)
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        Me.cbtOK.Name = "cbtOK"
        '
        'cbtCancel
        '
        Me.cbtCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(464, 9)
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        Me.cbtCancel.Name = "cbtCancel"
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgVesselNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cbtCancel
        Me.ClientSize = New System.Drawing.Size(560, 520)
        Me.Controls.Add(Me.tabVessel)
        Me.Controls.Add(Me.panButtons)
        Me.Controls.Add(Me.panHeader)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgVesselNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage vessel"
        Me.panHeader.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabVessel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabVessel.ResumeLayout(False)
        Me.tpgGeneral.ResumeLayout(False)
        Me.tpgOwner.ResumeLayout(False)
        Me.tpgDatabase.ResumeLayout(False)
        Me.tpgMail.ResumeLayout(False)
        Me.tpgMRV.ResumeLayout(False)
        Me.tpgEconomizer.ResumeLayout(False)
        CType(Me.txtVesselName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVesselNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVesselPrefix.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVesselIMONo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVesselFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPortOfRegistry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIceClass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrossTonnage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEEDIEVI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinVesselMaxSpeed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinBlockCoefficient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVesselOwner.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVesselOwnerAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVesselCompany.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVesselCompanyAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVATExemptionNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDatabaseConnectionString.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVesselDatabase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPathNetworkRoot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPathHelp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPathDocuments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPathExport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPathImport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPathTemp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPathReports.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPathEconomizer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVesselMailAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVoyagerMailAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVoyagerMailLogin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVoyagerMailPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVoyagerPOP3Server.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVoyagerSMTPServer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsSynchronized.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSynchronizationType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMRVAllocationMethod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinMRVDWT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinMRVPassengers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinMRVVesselEmptyWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinMRVPassengerWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinMRVCarWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinMRVBusWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinMRVCaravanSWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinMRVCaravanMWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinMRVCaravanLWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinMRVMobileHomeWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinMRVMotorcycleWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsEconomizer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEconomizerDataSource.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinEconomizerSeparatorSludges.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinEconomizerFuelConsumptionRound.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinEconomizerPowerConsumptionRound.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinEconomizerTimeDecimalRound.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEconomizerMEFuelDefault.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEconomizerAEFuelDefault.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEconomizerBoilerFuelDefault.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEconomizerIncineratorFuelDefault.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panButtons.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panHeader As System.Windows.Forms.Panel
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents tabVessel As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tpgGeneral As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tpgOwner As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tpgDatabase As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tpgMail As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tpgMRV As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tpgEconomizer As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVesselName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVesselNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVesselPrefix As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVesselIMONo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVesselFlag As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPortOfRegistry As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIceClass As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtGrossTonnage As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEEDIEVI As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinVesselMaxSpeed As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinBlockCoefficient As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVesselOwner As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVesselOwnerAddress As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVesselCompany As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVesselCompanyAddress As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVATExemptionNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDatabaseConnectionString As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVesselDatabase As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPathNetworkRoot As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPathHelp As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPathDocuments As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPathExport As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPathImport As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPathTemp As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPathReports As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPathEconomizer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVesselMailAddress As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVoyagerMailAddress As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVoyagerMailLogin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVoyagerMailPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVoyagerPOP3Server As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVoyagerSMTPServer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkIsSynchronized As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl33 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSynchronizationType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbMRVAllocationMethod As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl35 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinMRVDWT As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl36 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinMRVPassengers As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl37 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinMRVVesselEmptyWeight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl38 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinMRVPassengerWeight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl39 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinMRVCarWeight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl40 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinMRVBusWeight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl41 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinMRVCaravanSWeight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinMRVCaravanMWeight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl43 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinMRVCaravanLWeight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl44 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinMRVMobileHomeWeight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl45 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinMRVMotorcycleWeight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents chkIsEconomizer As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl46 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbEconomizerDataSource As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl47 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinEconomizerSeparatorSludges As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl48 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinEconomizerFuelConsumptionRound As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl49 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinEconomizerPowerConsumptionRound As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl50 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinEconomizerTimeDecimalRound As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl51 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbEconomizerMEFuelDefault As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl52 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbEconomizerAEFuelDefault As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl53 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbEconomizerBoilerFuelDefault As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl54 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbEconomizerIncineratorFuelDefault As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents panButtons As System.Windows.Forms.Panel
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
