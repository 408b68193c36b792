<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class popJobLayout
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(popJobLayout))
        Me.gboxPeriod = New DevExpress.XtraEditors.GroupControl()
        Me.gboxHoursDependent = New DevExpress.XtraEditors.GroupControl()
        Me.spinRunHoursAlert = New DevExpress.XtraEditors.SpinEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.spinPeriodHours = New DevExpress.XtraEditors.SpinEdit()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.gboxDateDependent = New DevExpress.XtraEditors.GroupControl()
        Me.lblPeriodTypeDate = New System.Windows.Forms.Label()
        Me.spinPeriodDate = New DevExpress.XtraEditors.SpinEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbPeriod = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gboxJobLayoutGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.gboxAutomation = New DevExpress.XtraEditors.GroupControl()
        Me.cmbAPNCode = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cbtViewAdvancedReport = New DevExpress.XtraEditors.SimpleButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.cmbJobLayoutType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtlblJobLayoutNumber = New DevExpress.XtraEditors.TextEdit()
        Me.cmbDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtJobLayoutTitle = New DevExpress.XtraEditors.TextEdit()
        Me.cmbIncharged = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbAdvancedReportTitle = New DevExpress.XtraEditors.LookUpEdit()
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        CType(Me.gboxPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxPeriod.SuspendLayout()
        CType(Me.gboxHoursDependent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxHoursDependent.SuspendLayout()
        CType(Me.spinRunHoursAlert.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinPeriodHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDateDependent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDateDependent.SuspendLayout()
        CType(Me.spinPeriodDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxJobLayoutGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxJobLayoutGeneral.SuspendLayout()
        CType(Me.gboxAutomation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAutomation.SuspendLayout()
        CType(Me.cmbAPNCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbJobLayoutType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblJobLayoutNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJobLayoutTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAdvancedReportTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxPeriod
        '
        Me.gboxPeriod.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxPeriod.AppearanceCaption.Options.UseFont = True
        Me.gboxPeriod.CaptionImage = My.Resources.Resources.CalendarBlue_16
        Me.gboxPeriod.Controls.Add(Me.gboxHoursDependent)
        Me.gboxPeriod.Controls.Add(Me.gboxDateDependent)
        Me.gboxPeriod.Controls.Add(Me.cmbPeriod)
        Me.gboxPeriod.Location = New System.Drawing.Point(2, 284)
        Me.gboxPeriod.Name = "gboxPeriod"
        Me.gboxPeriod.Size = New System.Drawing.Size(769, 84)
        Me.gboxPeriod.TabIndex = 3
        Me.gboxPeriod.Text = "Period"
        '
        'gboxHoursDependent
        '
        Me.gboxHoursDependent.Controls.Add(Me.spinRunHoursAlert)
        Me.gboxHoursDependent.Controls.Add(Me.Label18)
        Me.gboxHoursDependent.Controls.Add(Me.Label21)
        Me.gboxHoursDependent.Controls.Add(Me.spinPeriodHours)
        Me.gboxHoursDependent.Controls.Add(Me.Label22)
        Me.gboxHoursDependent.Location = New System.Drawing.Point(312, 27)
        Me.gboxHoursDependent.Name = "gboxHoursDependent"
        Me.gboxHoursDependent.Size = New System.Drawing.Size(452, 52)
        Me.gboxHoursDependent.TabIndex = 2
        Me.gboxHoursDependent.Text = "Hours dependent"
        '
        'spinRunHoursAlert
        '
        Me.spinRunHoursAlert.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinRunHoursAlert.Location = New System.Drawing.Point(301, 23)
        Me.spinRunHoursAlert.Margin = New System.Windows.Forms.Padding(2)
        Me.spinRunHoursAlert.Name = "spinRunHoursAlert"
        Me.spinRunHoursAlert.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinRunHoursAlert.Properties.IsFloatValue = False
        Me.spinRunHoursAlert.Properties.Mask.EditMask = "N00"
        Me.spinRunHoursAlert.Properties.MaxLength = 3
        Me.spinRunHoursAlert.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.spinRunHoursAlert.Size = New System.Drawing.Size(44, 20)
        Me.spinRunHoursAlert.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(198, 26)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(99, 13)
        Me.Label18.TabIndex = 41
        Me.Label18.Text = "Run hours alert [%]:"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(128, 26)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(66, 13)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "Hours"
        '
        'spinPeriodHours
        '
        Me.spinPeriodHours.EditValue = New Decimal(New Integer() {500, 0, 0, 0})
        Me.spinPeriodHours.Location = New System.Drawing.Point(57, 23)
        Me.spinPeriodHours.Margin = New System.Windows.Forms.Padding(2)
        Me.spinPeriodHours.Name = "spinPeriodHours"
        Me.spinPeriodHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinPeriodHours.Properties.IsFloatValue = False
        Me.spinPeriodHours.Properties.Mask.EditMask = "N00"
        Me.spinPeriodHours.Properties.MaxLength = 5
        Me.spinPeriodHours.Properties.MaxValue = New Decimal(New Integer() {90000, 0, 0, 0})
        Me.spinPeriodHours.Properties.MinValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.spinPeriodHours.Size = New System.Drawing.Size(67, 20)
        Me.spinPeriodHours.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(13, 26)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 13)
        Me.Label22.TabIndex = 39
        Me.Label22.Text = "Period:"
        '
        'gboxDateDependent
        '
        Me.gboxDateDependent.Controls.Add(Me.lblPeriodTypeDate)
        Me.gboxDateDependent.Controls.Add(Me.spinPeriodDate)
        Me.gboxDateDependent.Controls.Add(Me.Label20)
        Me.gboxDateDependent.Location = New System.Drawing.Point(129, 27)
        Me.gboxDateDependent.Name = "gboxDateDependent"
        Me.gboxDateDependent.Size = New System.Drawing.Size(177, 52)
        Me.gboxDateDependent.TabIndex = 1
        Me.gboxDateDependent.Text = "Date dependent"
        '
        'lblPeriodTypeDate
        '
        Me.lblPeriodTypeDate.Location = New System.Drawing.Point(112, 26)
        Me.lblPeriodTypeDate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPeriodTypeDate.Name = "lblPeriodTypeDate"
        Me.lblPeriodTypeDate.Size = New System.Drawing.Size(61, 13)
        Me.lblPeriodTypeDate.TabIndex = 37
        Me.lblPeriodTypeDate.Text = "Days"
        '
        'spinPeriodDate
        '
        Me.spinPeriodDate.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinPeriodDate.Location = New System.Drawing.Point(60, 23)
        Me.spinPeriodDate.Margin = New System.Windows.Forms.Padding(2)
        Me.spinPeriodDate.Name = "spinPeriodDate"
        Me.spinPeriodDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinPeriodDate.Properties.IsFloatValue = False
        Me.spinPeriodDate.Properties.Mask.EditMask = "N00"
        Me.spinPeriodDate.Properties.MaxLength = 3
        Me.spinPeriodDate.Properties.MaxValue = New Decimal(New Integer() {120, 0, 0, 0})
        Me.spinPeriodDate.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinPeriodDate.Size = New System.Drawing.Size(48, 20)
        Me.spinPeriodDate.TabIndex = 0
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(16, 26)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 13)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "Period:"
        '
        'cmbPeriod
        '
        Me.cmbPeriod.Location = New System.Drawing.Point(4, 27)
        Me.cmbPeriod.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbPeriod.Name = "cmbPeriod"
        Me.cmbPeriod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPeriod.Properties.Items.AddRange(New Object() {"", "Hours", "Days", "Weeks", "Months", "Years"})
        Me.cmbPeriod.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPeriod.Size = New System.Drawing.Size(120, 20)
        Me.cmbPeriod.TabIndex = 0
        '
        'gboxJobLayoutGeneral
        '
        Me.gboxJobLayoutGeneral.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxJobLayoutGeneral.AppearanceCaption.Options.UseFont = True
        Me.gboxJobLayoutGeneral.CaptionImage = My.Resources.Resources.JobLayouts_16
        Me.gboxJobLayoutGeneral.Controls.Add(Me.gboxAutomation)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.cbtViewAdvancedReport)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.Label8)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.txtDescription)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.cmbJobLayoutType)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.Label6)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.txtlblJobLayoutNumber)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.cmbDepartment)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.Label1)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.Label9)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.Label11)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.Label5)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.txtJobLayoutTitle)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.cmbIncharged)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.Label3)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.cmbAdvancedReportTitle)
        Me.gboxJobLayoutGeneral.Location = New System.Drawing.Point(3, 3)
        Me.gboxJobLayoutGeneral.Name = "gboxJobLayoutGeneral"
        Me.gboxJobLayoutGeneral.Size = New System.Drawing.Size(769, 277)
        Me.gboxJobLayoutGeneral.TabIndex = 2
        Me.gboxJobLayoutGeneral.Text = "General"
        '
        'gboxAutomation
        '
        Me.gboxAutomation.Controls.Add(Me.cmbAPNCode)
        Me.gboxAutomation.Controls.Add(Me.Label15)
        Me.gboxAutomation.Location = New System.Drawing.Point(547, 198)
        Me.gboxAutomation.Name = "gboxAutomation"
        Me.gboxAutomation.Size = New System.Drawing.Size(217, 74)
        Me.gboxAutomation.TabIndex = 52
        Me.gboxAutomation.Text = "Automation / megatest"
        '
        'cmbAPNCode
        '
        Me.cmbAPNCode.Location = New System.Drawing.Point(65, 33)
        Me.cmbAPNCode.Name = "cmbAPNCode"
        Me.cmbAPNCode.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.cmbAPNCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAPNCode.Properties.CaseSensitiveSearch = True
        Me.cmbAPNCode.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AutomationCode", "Automation Code", 93, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AutomationCodeDescription", "Automation Code Description", 149, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselsConnectionString", "Vessels Connection String", 133, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near)})
        Me.cmbAPNCode.Properties.DisplayMember = "AutomationCode"
        Me.cmbAPNCode.Properties.NullText = ""
        Me.cmbAPNCode.Properties.ShowFooter = False
        Me.cmbAPNCode.Properties.ShowLines = False
        Me.cmbAPNCode.Properties.ValueMember = "AutomationCode"
        Me.cmbAPNCode.Size = New System.Drawing.Size(55, 20)
        Me.cmbAPNCode.TabIndex = 50
        Me.cmbAPNCode.ToolTip = "Automation code"
        Me.cmbAPNCode.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 36)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 13)
        Me.Label15.TabIndex = 51
        Me.Label15.Text = "ISO code:"
        '
        'cbtViewAdvancedReport
        '
        Me.cbtViewAdvancedReport.Image = My.Resources.Resources.Info_16
        Me.cbtViewAdvancedReport.Location = New System.Drawing.Point(539, 53)
        Me.cbtViewAdvancedReport.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtViewAdvancedReport.Name = "cbtViewAdvancedReport"
        Me.cbtViewAdvancedReport.Size = New System.Drawing.Size(23, 23)
        Me.cbtViewAdvancedReport.TabIndex = 3
        Me.cbtViewAdvancedReport.ToolTip = "View advanced report details"
        Me.cbtViewAdvancedReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(7, 57)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 13)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Advanced report:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDescription
        '
        Me.txtDescription.EditValue = ""
        Me.txtDescription.Location = New System.Drawing.Point(100, 78)
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Properties.MaxLength = 30000
        Me.txtDescription.Size = New System.Drawing.Size(436, 194)
        Me.txtDescription.TabIndex = 4
        '
        'cmbJobLayoutType
        '
        Me.cmbJobLayoutType.Location = New System.Drawing.Point(612, 78)
        Me.cmbJobLayoutType.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbJobLayoutType.Name = "cmbJobLayoutType"
        Me.cmbJobLayoutType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbJobLayoutType.Properties.DropDownRows = 10
        Me.cmbJobLayoutType.Properties.Items.AddRange(New Object() {"-", "Automation", "Checking", "Inspection", "Megatest", "Overhaul", "Renewal", "Training", "Survey"})
        Me.cmbJobLayoutType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbJobLayoutType.Size = New System.Drawing.Size(135, 20)
        Me.cmbJobLayoutType.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(558, 81)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Job type:"
        '
        'txtlblJobLayoutNumber
        '
        Me.txtlblJobLayoutNumber.EditValue = "X 0000"
        Me.txtlblJobLayoutNumber.Location = New System.Drawing.Point(691, 30)
        Me.txtlblJobLayoutNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblJobLayoutNumber.Name = "txtlblJobLayoutNumber"
        Me.txtlblJobLayoutNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtlblJobLayoutNumber.Properties.Appearance.Options.UseFont = True
        Me.txtlblJobLayoutNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblJobLayoutNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtlblJobLayoutNumber.Properties.MaxLength = 7
        Me.txtlblJobLayoutNumber.Properties.ReadOnly = True
        Me.txtlblJobLayoutNumber.Size = New System.Drawing.Size(56, 20)
        Me.txtlblJobLayoutNumber.TabIndex = 1
        Me.txtlblJobLayoutNumber.TabStop = False
        Me.txtlblJobLayoutNumber.ToolTip = "Job layout number dependent on job type and department"
        Me.txtlblJobLayoutNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbDepartment
        '
        Me.cmbDepartment.Location = New System.Drawing.Point(612, 101)
        Me.cmbDepartment.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbDepartment.Name = "cmbDepartment"
        Me.cmbDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDepartment.Properties.DropDownRows = 10
        Me.cmbDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDepartment.Size = New System.Drawing.Size(135, 20)
        Me.cmbDepartment.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(640, 33)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Number:"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(550, 128)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 13)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "Incharged:"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(33, 81)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "Description:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(543, 104)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Department:"
        '
        'txtJobLayoutTitle
        '
        Me.txtJobLayoutTitle.EditValue = ""
        Me.txtJobLayoutTitle.Location = New System.Drawing.Point(100, 30)
        Me.txtJobLayoutTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.txtJobLayoutTitle.Name = "txtJobLayoutTitle"
        Me.txtJobLayoutTitle.Properties.MaxLength = 255
        Me.txtJobLayoutTitle.Properties.NullValuePrompt = "Input job layout title"
        Me.txtJobLayoutTitle.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtJobLayoutTitle.Size = New System.Drawing.Size(436, 20)
        Me.txtJobLayoutTitle.TabIndex = 0
        Me.txtJobLayoutTitle.ToolTip = "Job layout title"
        Me.txtJobLayoutTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbIncharged
        '
        Me.cmbIncharged.Location = New System.Drawing.Point(612, 125)
        Me.cmbIncharged.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbIncharged.Name = "cmbIncharged"
        Me.cmbIncharged.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbIncharged.Properties.DropDownRows = 10
        Me.cmbIncharged.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbIncharged.Size = New System.Drawing.Size(135, 20)
        Me.cmbIncharged.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(66, 33)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Title:"
        '
        'cmbAdvancedReportTitle
        '
        Me.cmbAdvancedReportTitle.EditValue = ""
        Me.cmbAdvancedReportTitle.Location = New System.Drawing.Point(100, 54)
        Me.cmbAdvancedReportTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbAdvancedReportTitle.Name = "cmbAdvancedReportTitle"
        Me.cmbAdvancedReportTitle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAdvancedReportTitle.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AdvancedReportTitle", "Advanced Report Title", 117, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AdvancedReportDescription", "Advanced Report Description", 150, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AdvancedReportFile", "Advanced Report File", 113, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AdvancedReportFileGhost", "Advanced Report File Ghost", 144, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("HaveTrends", "Have Trends", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsNew", "Is New", 43, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near)})
        Me.cmbAdvancedReportTitle.Properties.DisplayMember = "AdvancedReportTitle"
        Me.cmbAdvancedReportTitle.Properties.ImmediatePopup = True
        Me.cmbAdvancedReportTitle.Properties.NullText = ""
        Me.cmbAdvancedReportTitle.Properties.PopupFormMinSize = New System.Drawing.Size(0, 130)
        Me.cmbAdvancedReportTitle.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbAdvancedReportTitle.Properties.PopupSizeable = False
        Me.cmbAdvancedReportTitle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbAdvancedReportTitle.Properties.ValueMember = "ItemStamp"
        Me.cmbAdvancedReportTitle.Size = New System.Drawing.Size(436, 20)
        Me.cmbAdvancedReportTitle.TabIndex = 2
        Me.cmbAdvancedReportTitle.ToolTip = "Select advanced report title to enforce use advanced report"
        Me.cmbAdvancedReportTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(My.Resources.Resources.DifferAdvance_32, "DifferAdvance_32", GetType(My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "DifferAdvance_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Disc35_48, "Disc35_48", GetType(My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Disc35_48")
        Me.imlIML.InsertImage(My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Printer_16_1")
        Me.imlIML.InsertImage(My.Resources.Resources.WOSingle_32, "WOSingle_32", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "WOSingle_32")
        Me.imlIML.InsertImage(My.Resources.Resources.LogChanges_32, "LogChanges_32", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "LogChanges_32")
        Me.imlIML.InsertImage(My.Resources.Resources.ReportPreiodic_32, "ReportPreiodic_32", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "ReportPreiodic_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Folder_Blue_Open_16, "Folder_Blue_Open_16", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "Folder_Blue_Open_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogComponents_16, "LogComponents_16", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "LogComponents_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogReports_16, "LogReports_16", GetType(My.Resources.Resources), 8)
        Me.imlIML.Images.SetKeyName(8, "LogReports_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogRequisitionOrders_16, "LogRequisitionOrders_16", GetType(My.Resources.Resources), 9)
        Me.imlIML.Images.SetKeyName(9, "LogRequisitionOrders_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogTransactions_16, "LogTransactions_16", GetType(My.Resources.Resources), 10)
        Me.imlIML.Images.SetKeyName(10, "LogTransactions_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogWorkOrders_16, "LogWorkOrders_16", GetType(My.Resources.Resources), 11)
        Me.imlIML.Images.SetKeyName(11, "LogWorkOrders_16")
        '
        'popJobLayout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 371)
        Me.Controls.Add(Me.gboxPeriod)
        Me.Controls.Add(Me.gboxJobLayoutGeneral)
        Me.Name = "popJobLayout"
        Me.Opacity = 0.9R
        Me.Text = "popJobLayout"
        CType(Me.gboxPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxPeriod.ResumeLayout(False)
        CType(Me.gboxHoursDependent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxHoursDependent.ResumeLayout(False)
        CType(Me.spinRunHoursAlert.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinPeriodHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDateDependent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDateDependent.ResumeLayout(False)
        CType(Me.spinPeriodDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxJobLayoutGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxJobLayoutGeneral.ResumeLayout(False)
        CType(Me.gboxAutomation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAutomation.ResumeLayout(False)
        CType(Me.cmbAPNCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbJobLayoutType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblJobLayoutNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJobLayoutTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAdvancedReportTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboxPeriod As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxHoursDependent As DevExpress.XtraEditors.GroupControl
    Friend WithEvents spinRunHoursAlert As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label18 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents spinPeriodHours As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label22 As Label
    Friend WithEvents gboxDateDependent As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblPeriodTypeDate As Label
    Friend WithEvents spinPeriodDate As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label20 As Label
    Friend WithEvents cmbPeriod As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents gboxJobLayoutGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxAutomation As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbAPNCode As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label15 As Label
    Friend WithEvents cbtViewAdvancedReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label8 As Label
    Friend WithEvents txtDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents cmbJobLayoutType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label6 As Label
    Friend WithEvents txtlblJobLayoutNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbDepartment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label1 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtJobLayoutTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbIncharged As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbAdvancedReportTitle As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents provErrEntry As ErrorProvider
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
End Class
