Partial Class popJob
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(popJob))
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.gboxPeriod = New DevExpress.XtraEditors.GroupControl()
        Me.txtlblDifferAdvance = New DevExpress.XtraEditors.TextEdit()
        Me.lblDifferAdvanceType = New System.Windows.Forms.Label()
        Me.progAlreadyGone = New DevExpress.XtraEditors.ProgressBarControl()
        Me.gboxHoursDependent = New DevExpress.XtraEditors.GroupControl()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.spinPeriodHours = New DevExpress.XtraEditors.SpinEdit()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.dtpLastReportHours = New DevExpress.XtraEditors.DateEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.spinRunHoursAlert = New DevExpress.XtraEditors.SpinEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtlblLastReport = New DevExpress.XtraEditors.TextEdit()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.spinDueHours = New DevExpress.XtraEditors.SpinEdit()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.gboxDateDependent = New DevExpress.XtraEditors.GroupControl()
        Me.lblPeriodTypeDate = New System.Windows.Forms.Label()
        Me.spinPeriodDate = New DevExpress.XtraEditors.SpinEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dtpLastReportDateDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtlblWeekNumber = New DevExpress.XtraEditors.TextEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dtpDueDate = New DevExpress.XtraEditors.DateEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbPeriod = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtRescheduleJob = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxJobGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gboxJobLayout = New DevExpress.XtraEditors.GroupControl()
        Me.cmbDevice = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxAutomation = New DevExpress.XtraEditors.GroupControl()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtAPNFunction = New DevExpress.XtraEditors.TextEdit()
        Me.txtAPNNumber = New DevExpress.XtraEditors.TextEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbAPNCode = New DevExpress.XtraEditors.LookUpEdit()
        Me.spinAPNRangeL = New DevExpress.XtraEditors.SpinEdit()
        Me.spinAPNRangeH = New DevExpress.XtraEditors.SpinEdit()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtAPNLocation = New DevExpress.XtraEditors.TextEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbAPNUnit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbLayoutTitle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtViewAdvancedReport = New DevExpress.XtraEditors.SimpleButton()
        Me.txtDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.cmbLayoutNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtViewJobLayout = New DevExpress.XtraEditors.SimpleButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbConfirmedBy = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbAdvancedReportTitle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkCriticalEquipment = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbIncharged = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbJobType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSurveyNumber = New DevExpress.XtraEditors.TextEdit()
        Me.cbtChangeComponent = New DevExpress.XtraEditors.SimpleButton()
        Me.txtlblComponent = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtlblJobNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtJobTitle = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbMultireportMasterJob = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxPeriod.SuspendLayout()
        CType(Me.txtlblDifferAdvance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.progAlreadyGone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxHoursDependent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxHoursDependent.SuspendLayout()
        CType(Me.spinPeriodHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpLastReportHours.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpLastReportHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinRunHoursAlert.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblLastReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinDueHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDateDependent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDateDependent.SuspendLayout()
        CType(Me.spinPeriodDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpLastReportDateDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpLastReportDateDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblWeekNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDueDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDueDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxJobGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxJobGeneral.SuspendLayout()
        CType(Me.gboxJobLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxJobLayout.SuspendLayout()
        CType(Me.cmbDevice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxAutomation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAutomation.SuspendLayout()
        CType(Me.txtAPNFunction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAPNNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAPNCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinAPNRangeL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinAPNRangeH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAPNLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAPNUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLayoutTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLayoutNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbConfirmedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAdvancedReportTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCriticalEquipment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbJobType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSurveyNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblComponent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblJobNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJobTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMultireportMasterJob.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.DifferAdvance_32, "DifferAdvance_32", GetType(Global.IXNOVO.My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "DifferAdvance_32")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Disc35_48, "Disc35_48", GetType(Global.IXNOVO.My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Disc35_48")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(Global.IXNOVO.My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Printer_16_1")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.WOSingle_32, "WOSingle_32", GetType(Global.IXNOVO.My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "WOSingle_32")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.LogChanges_32, "LogChanges_32", GetType(Global.IXNOVO.My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "LogChanges_32")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.ReportPreiodic_32, "ReportPreiodic_32", GetType(Global.IXNOVO.My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "ReportPreiodic_32")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Database_32, "Database_32", GetType(Global.IXNOVO.My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "Database_32")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.LogComponents_16, "LogComponents_16", GetType(Global.IXNOVO.My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "LogComponents_16")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.LogReports_16, "LogReports_16", GetType(Global.IXNOVO.My.Resources.Resources), 8)
        Me.imlIML.Images.SetKeyName(8, "LogReports_16")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.LogRequisitionOrders_16, "LogRequisitionOrders_16", GetType(Global.IXNOVO.My.Resources.Resources), 9)
        Me.imlIML.Images.SetKeyName(9, "LogRequisitionOrders_16")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.LogTransactions_16, "LogTransactions_16", GetType(Global.IXNOVO.My.Resources.Resources), 10)
        Me.imlIML.Images.SetKeyName(10, "LogTransactions_16")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.LogWorkOrders_16, "LogWorkOrders_16", GetType(Global.IXNOVO.My.Resources.Resources), 11)
        Me.imlIML.Images.SetKeyName(11, "LogWorkOrders_16")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Trends_16, "Trends_16", GetType(Global.IXNOVO.My.Resources.Resources), 12)
        Me.imlIML.Images.SetKeyName(12, "Trends_16")
        '
        'gboxPeriod
        '
        Me.gboxPeriod.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxPeriod.AppearanceCaption.Options.UseFont = True
        Me.gboxPeriod.CaptionImage = Global.IXNOVO.My.Resources.Resources.CalendarBlue_16
        Me.gboxPeriod.Controls.Add(Me.txtlblDifferAdvance)
        Me.gboxPeriod.Controls.Add(Me.lblDifferAdvanceType)
        Me.gboxPeriod.Controls.Add(Me.progAlreadyGone)
        Me.gboxPeriod.Controls.Add(Me.gboxHoursDependent)
        Me.gboxPeriod.Controls.Add(Me.gboxDateDependent)
        Me.gboxPeriod.Controls.Add(Me.cmbPeriod)
        Me.gboxPeriod.Controls.Add(Me.cbtRescheduleJob)
        Me.gboxPeriod.Location = New System.Drawing.Point(2, 363)
        Me.gboxPeriod.Margin = New System.Windows.Forms.Padding(2)
        Me.gboxPeriod.Name = "gboxPeriod"
        Me.gboxPeriod.Size = New System.Drawing.Size(760, 124)
        Me.gboxPeriod.TabIndex = 3
        Me.gboxPeriod.Text = "Period"
        '
        'txtlblDifferAdvance
        '
        Me.txtlblDifferAdvance.EditValue = ""
        Me.txtlblDifferAdvance.Location = New System.Drawing.Point(87, 74)
        Me.txtlblDifferAdvance.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblDifferAdvance.Name = "txtlblDifferAdvance"
        Me.txtlblDifferAdvance.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtlblDifferAdvance.Properties.Appearance.Options.UseForeColor = True
        Me.txtlblDifferAdvance.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblDifferAdvance.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtlblDifferAdvance.Properties.MaxLength = 6
        Me.txtlblDifferAdvance.Properties.ReadOnly = True
        Me.txtlblDifferAdvance.Size = New System.Drawing.Size(39, 20)
        Me.txtlblDifferAdvance.TabIndex = 1
        Me.txtlblDifferAdvance.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'lblDifferAdvanceType
        '
        Me.lblDifferAdvanceType.Location = New System.Drawing.Point(10, 77)
        Me.lblDifferAdvanceType.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDifferAdvanceType.Name = "lblDifferAdvanceType"
        Me.lblDifferAdvanceType.Size = New System.Drawing.Size(73, 14)
        Me.lblDifferAdvanceType.TabIndex = 38
        Me.lblDifferAdvanceType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'progAlreadyGone
        '
        Me.progAlreadyGone.EditValue = "50"
        Me.progAlreadyGone.Location = New System.Drawing.Point(6, 51)
        Me.progAlreadyGone.Margin = New System.Windows.Forms.Padding(2)
        Me.progAlreadyGone.Name = "progAlreadyGone"
        Me.progAlreadyGone.Properties.AllowFocused = False
        Me.progAlreadyGone.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.progAlreadyGone.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.progAlreadyGone.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.progAlreadyGone.Properties.EndColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.progAlreadyGone.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.progAlreadyGone.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.progAlreadyGone.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.progAlreadyGone.Properties.ShowTitle = True
        Me.progAlreadyGone.Properties.StartColor = System.Drawing.Color.Green
        Me.progAlreadyGone.Properties.Step = 1
        Me.progAlreadyGone.Size = New System.Drawing.Size(120, 18)
        Me.progAlreadyGone.TabIndex = 0
        Me.progAlreadyGone.ToolTip = "Percent value already gone in period"
        Me.progAlreadyGone.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'gboxHoursDependent
        '
        Me.gboxHoursDependent.Controls.Add(Me.Label21)
        Me.gboxHoursDependent.Controls.Add(Me.spinPeriodHours)
        Me.gboxHoursDependent.Controls.Add(Me.Label22)
        Me.gboxHoursDependent.Controls.Add(Me.dtpLastReportHours)
        Me.gboxHoursDependent.Controls.Add(Me.Label19)
        Me.gboxHoursDependent.Controls.Add(Me.spinRunHoursAlert)
        Me.gboxHoursDependent.Controls.Add(Me.Label18)
        Me.gboxHoursDependent.Controls.Add(Me.txtlblLastReport)
        Me.gboxHoursDependent.Controls.Add(Me.Label17)
        Me.gboxHoursDependent.Controls.Add(Me.spinDueHours)
        Me.gboxHoursDependent.Controls.Add(Me.Label16)
        Me.gboxHoursDependent.Location = New System.Drawing.Point(383, 25)
        Me.gboxHoursDependent.Margin = New System.Windows.Forms.Padding(2)
        Me.gboxHoursDependent.Name = "gboxHoursDependent"
        Me.gboxHoursDependent.Size = New System.Drawing.Size(372, 96)
        Me.gboxHoursDependent.TabIndex = 4
        Me.gboxHoursDependent.Text = "Hours dependent"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(138, 28)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 16)
        Me.Label21.TabIndex = 37
        Me.Label21.Text = "Hours"
        '
        'spinPeriodHours
        '
        Me.spinPeriodHours.EditValue = New Decimal(New Integer() {500, 0, 0, 0})
        Me.spinPeriodHours.Location = New System.Drawing.Point(67, 25)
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
        Me.Label22.Location = New System.Drawing.Point(23, 28)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 13)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "Period:"
        '
        'dtpLastReportHours
        '
        Me.dtpLastReportHours.EditValue = Nothing
        Me.dtpLastReportHours.Location = New System.Drawing.Point(263, 73)
        Me.dtpLastReportHours.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpLastReportHours.Name = "dtpLastReportHours"
        Me.dtpLastReportHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpLastReportHours.Properties.ReadOnly = True
        Me.dtpLastReportHours.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpLastReportHours.Size = New System.Drawing.Size(90, 20)
        Me.dtpLastReportHours.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(206, 76)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 13)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "with date:"
        '
        'spinRunHoursAlert
        '
        Me.spinRunHoursAlert.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinRunHoursAlert.Location = New System.Drawing.Point(308, 49)
        Me.spinRunHoursAlert.Margin = New System.Windows.Forms.Padding(2)
        Me.spinRunHoursAlert.Name = "spinRunHoursAlert"
        Me.spinRunHoursAlert.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinRunHoursAlert.Properties.IsFloatValue = False
        Me.spinRunHoursAlert.Properties.Mask.EditMask = "N00"
        Me.spinRunHoursAlert.Properties.MaxLength = 3
        Me.spinRunHoursAlert.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.spinRunHoursAlert.Size = New System.Drawing.Size(44, 20)
        Me.spinRunHoursAlert.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(226, 52)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 13)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "Hours alert [%]:"
        '
        'txtlblLastReport
        '
        Me.txtlblLastReport.EditValue = ""
        Me.txtlblLastReport.Location = New System.Drawing.Point(67, 73)
        Me.txtlblLastReport.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblLastReport.Name = "txtlblLastReport"
        Me.txtlblLastReport.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblLastReport.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtlblLastReport.Properties.MaxLength = 6
        Me.txtlblLastReport.Properties.ReadOnly = True
        Me.txtlblLastReport.Size = New System.Drawing.Size(67, 20)
        Me.txtlblLastReport.TabIndex = 2
        Me.txtlblLastReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(4, 75)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 13)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "Last report:"
        '
        'spinDueHours
        '
        Me.spinDueHours.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinDueHours.Location = New System.Drawing.Point(67, 49)
        Me.spinDueHours.Margin = New System.Windows.Forms.Padding(2)
        Me.spinDueHours.Name = "spinDueHours"
        Me.spinDueHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinDueHours.Properties.IsFloatValue = False
        Me.spinDueHours.Properties.Mask.EditMask = "N00"
        Me.spinDueHours.Properties.MaxLength = 6
        Me.spinDueHours.Properties.MaxValue = New Decimal(New Integer() {90000, 0, 0, 0})
        Me.spinDueHours.Size = New System.Drawing.Size(67, 20)
        Me.spinDueHours.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(4, 52)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 13)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "Due hours:"
        '
        'gboxDateDependent
        '
        Me.gboxDateDependent.Controls.Add(Me.lblPeriodTypeDate)
        Me.gboxDateDependent.Controls.Add(Me.spinPeriodDate)
        Me.gboxDateDependent.Controls.Add(Me.Label20)
        Me.gboxDateDependent.Controls.Add(Me.dtpLastReportDateDate)
        Me.gboxDateDependent.Controls.Add(Me.txtlblWeekNumber)
        Me.gboxDateDependent.Controls.Add(Me.Label14)
        Me.gboxDateDependent.Controls.Add(Me.Label13)
        Me.gboxDateDependent.Controls.Add(Me.dtpDueDate)
        Me.gboxDateDependent.Controls.Add(Me.Label12)
        Me.gboxDateDependent.Location = New System.Drawing.Point(130, 25)
        Me.gboxDateDependent.Margin = New System.Windows.Forms.Padding(2)
        Me.gboxDateDependent.Name = "gboxDateDependent"
        Me.gboxDateDependent.Size = New System.Drawing.Size(249, 96)
        Me.gboxDateDependent.TabIndex = 3
        Me.gboxDateDependent.Text = "Date dependent"
        '
        'lblPeriodTypeDate
        '
        Me.lblPeriodTypeDate.Location = New System.Drawing.Point(122, 28)
        Me.lblPeriodTypeDate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPeriodTypeDate.Name = "lblPeriodTypeDate"
        Me.lblPeriodTypeDate.Size = New System.Drawing.Size(52, 16)
        Me.lblPeriodTypeDate.TabIndex = 34
        Me.lblPeriodTypeDate.Text = "Days"
        '
        'spinPeriodDate
        '
        Me.spinPeriodDate.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinPeriodDate.Location = New System.Drawing.Point(70, 25)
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
        Me.Label20.Location = New System.Drawing.Point(22, 28)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 13)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "Period:"
        '
        'dtpLastReportDateDate
        '
        Me.dtpLastReportDateDate.EditValue = Nothing
        Me.dtpLastReportDateDate.Location = New System.Drawing.Point(70, 73)
        Me.dtpLastReportDateDate.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpLastReportDateDate.Name = "dtpLastReportDateDate"
        Me.dtpLastReportDateDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpLastReportDateDate.Properties.ReadOnly = True
        Me.dtpLastReportDateDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpLastReportDateDate.Size = New System.Drawing.Size(90, 20)
        Me.dtpLastReportDateDate.TabIndex = 2
        '
        'txtlblWeekNumber
        '
        Me.txtlblWeekNumber.EditValue = ""
        Me.txtlblWeekNumber.Location = New System.Drawing.Point(210, 73)
        Me.txtlblWeekNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblWeekNumber.Name = "txtlblWeekNumber"
        Me.txtlblWeekNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblWeekNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtlblWeekNumber.Properties.MaxLength = 2
        Me.txtlblWeekNumber.Properties.ReadOnly = True
        Me.txtlblWeekNumber.Size = New System.Drawing.Size(30, 20)
        Me.txtlblWeekNumber.TabIndex = 30
        Me.txtlblWeekNumber.ToolTip = "Last report number of week"
        Me.txtlblWeekNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(170, 76)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 13)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "week:"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 76)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Last report:"
        '
        'dtpDueDate
        '
        Me.dtpDueDate.EditValue = Nothing
        Me.dtpDueDate.Location = New System.Drawing.Point(70, 49)
        Me.dtpDueDate.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpDueDate.Name = "dtpDueDate"
        Me.dtpDueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDueDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDueDate.Size = New System.Drawing.Size(90, 20)
        Me.dtpDueDate.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 52)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Due date:"
        '
        'cmbPeriod
        '
        Me.cmbPeriod.Location = New System.Drawing.Point(6, 26)
        Me.cmbPeriod.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbPeriod.Name = "cmbPeriod"
        Me.cmbPeriod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPeriod.Properties.Items.AddRange(New Object() {"", "Hours", "Days", "Weeks", "Months", "Years"})
        Me.cmbPeriod.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPeriod.Size = New System.Drawing.Size(120, 20)
        Me.cmbPeriod.TabIndex = 0
        '
        'cbtRescheduleJob
        '
        Me.cbtRescheduleJob.Appearance.Options.UseTextOptions = True
        Me.cbtRescheduleJob.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtRescheduleJob.ImageIndex = 0
        Me.cbtRescheduleJob.ImageList = Me.imlIML
        Me.cbtRescheduleJob.Location = New System.Drawing.Point(7, 98)
        Me.cbtRescheduleJob.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtRescheduleJob.Name = "cbtRescheduleJob"
        Me.cbtRescheduleJob.Size = New System.Drawing.Size(119, 23)
        Me.cbtRescheduleJob.TabIndex = 2
        Me.cbtRescheduleJob.Text = "Change schedule"
        Me.cbtRescheduleJob.ToolTip = "Differ or advance once due date/hours for job"
        Me.cbtRescheduleJob.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'gboxJobGeneral
        '
        Me.gboxJobGeneral.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxJobGeneral.AppearanceCaption.Options.UseFont = True
        Me.gboxJobGeneral.CaptionImage = Global.IXNOVO.My.Resources.Resources.Jobs_16
        Me.gboxJobGeneral.Controls.Add(Me.Label1)
        Me.gboxJobGeneral.Controls.Add(Me.gboxJobLayout)
        Me.gboxJobGeneral.Controls.Add(Me.Label4)
        Me.gboxJobGeneral.Controls.Add(Me.txtSurveyNumber)
        Me.gboxJobGeneral.Controls.Add(Me.cbtChangeComponent)
        Me.gboxJobGeneral.Controls.Add(Me.txtlblComponent)
        Me.gboxJobGeneral.Controls.Add(Me.Label2)
        Me.gboxJobGeneral.Controls.Add(Me.txtlblJobNumber)
        Me.gboxJobGeneral.Controls.Add(Me.txtJobTitle)
        Me.gboxJobGeneral.Controls.Add(Me.Label3)
        Me.gboxJobGeneral.Controls.Add(Me.cmbMultireportMasterJob)
        Me.gboxJobGeneral.Location = New System.Drawing.Point(3, 3)
        Me.gboxJobGeneral.Margin = New System.Windows.Forms.Padding(2)
        Me.gboxJobGeneral.Name = "gboxJobGeneral"
        Me.gboxJobGeneral.Size = New System.Drawing.Size(760, 356)
        Me.gboxJobGeneral.TabIndex = 2
        Me.gboxJobGeneral.Text = "General"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(524, 53)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 13)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Multireporting master job:"
        '
        'gboxJobLayout
        '
        Me.gboxJobLayout.Controls.Add(Me.cmbDevice)
        Me.gboxJobLayout.Controls.Add(Me.LabelControl14)
        Me.gboxJobLayout.Controls.Add(Me.gboxAutomation)
        Me.gboxJobLayout.Controls.Add(Me.cmbLayoutTitle)
        Me.gboxJobLayout.Controls.Add(Me.cbtViewAdvancedReport)
        Me.gboxJobLayout.Controls.Add(Me.txtDescription)
        Me.gboxJobLayout.Controls.Add(Me.cmbLayoutNumber)
        Me.gboxJobLayout.Controls.Add(Me.cbtViewJobLayout)
        Me.gboxJobLayout.Controls.Add(Me.Label10)
        Me.gboxJobLayout.Controls.Add(Me.Label7)
        Me.gboxJobLayout.Controls.Add(Me.cmbConfirmedBy)
        Me.gboxJobLayout.Controls.Add(Me.cmbAdvancedReportTitle)
        Me.gboxJobLayout.Controls.Add(Me.Label9)
        Me.gboxJobLayout.Controls.Add(Me.chkCriticalEquipment)
        Me.gboxJobLayout.Controls.Add(Me.cmbIncharged)
        Me.gboxJobLayout.Controls.Add(Me.Label8)
        Me.gboxJobLayout.Controls.Add(Me.cmbDepartment)
        Me.gboxJobLayout.Controls.Add(Me.Label5)
        Me.gboxJobLayout.Controls.Add(Me.Label6)
        Me.gboxJobLayout.Controls.Add(Me.cmbJobType)
        Me.gboxJobLayout.Location = New System.Drawing.Point(4, 75)
        Me.gboxJobLayout.Name = "gboxJobLayout"
        Me.gboxJobLayout.ShowCaption = False
        Me.gboxJobLayout.Size = New System.Drawing.Size(755, 276)
        Me.gboxJobLayout.TabIndex = 45
        '
        'cmbDevice
        '
        Me.cmbDevice.Location = New System.Drawing.Point(516, 101)
        Me.cmbDevice.Name = "cmbDevice"
        Me.cmbDevice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDevice.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDevice.Size = New System.Drawing.Size(214, 20)
        Me.cmbDevice.TabIndex = 8
        '
        'LabelControl14
        '
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(445, 102)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(67, 17)
        Me.LabelControl14.TabIndex = 45
        Me.LabelControl14.Text = "Device/label:"
        '
        'gboxAutomation
        '
        Me.gboxAutomation.Controls.Add(Me.Label27)
        Me.gboxAutomation.Controls.Add(Me.txtAPNFunction)
        Me.gboxAutomation.Controls.Add(Me.txtAPNNumber)
        Me.gboxAutomation.Controls.Add(Me.Label11)
        Me.gboxAutomation.Controls.Add(Me.cmbAPNCode)
        Me.gboxAutomation.Controls.Add(Me.spinAPNRangeL)
        Me.gboxAutomation.Controls.Add(Me.spinAPNRangeH)
        Me.gboxAutomation.Controls.Add(Me.Label26)
        Me.gboxAutomation.Controls.Add(Me.txtAPNLocation)
        Me.gboxAutomation.Controls.Add(Me.Label25)
        Me.gboxAutomation.Controls.Add(Me.Label24)
        Me.gboxAutomation.Controls.Add(Me.Label23)
        Me.gboxAutomation.Controls.Add(Me.cmbAPNUnit)
        Me.gboxAutomation.Controls.Add(Me.Label15)
        Me.gboxAutomation.Location = New System.Drawing.Point(445, 125)
        Me.gboxAutomation.Name = "gboxAutomation"
        Me.gboxAutomation.Size = New System.Drawing.Size(305, 147)
        Me.gboxAutomation.TabIndex = 8
        Me.gboxAutomation.Text = "Automation / megatest"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(20, 53)
        Me.Label27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(51, 13)
        Me.Label27.TabIndex = 48
        Me.Label27.Text = "Function:"
        '
        'txtAPNFunction
        '
        Me.txtAPNFunction.EditValue = ""
        Me.txtAPNFunction.Location = New System.Drawing.Point(71, 50)
        Me.txtAPNFunction.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAPNFunction.Name = "txtAPNFunction"
        Me.txtAPNFunction.Properties.MaxLength = 50
        Me.txtAPNFunction.Size = New System.Drawing.Size(214, 20)
        Me.txtAPNFunction.TabIndex = 2
        Me.txtAPNFunction.ToolTip = "Automation test function"
        Me.txtAPNFunction.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtAPNNumber
        '
        Me.txtAPNNumber.EditValue = ""
        Me.txtAPNNumber.Location = New System.Drawing.Point(177, 25)
        Me.txtAPNNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAPNNumber.Name = "txtAPNNumber"
        Me.txtAPNNumber.Properties.MaxLength = 20
        Me.txtAPNNumber.Size = New System.Drawing.Size(108, 20)
        Me.txtAPNNumber.TabIndex = 1
        Me.txtAPNNumber.ToolTip = "Automation test number"
        Me.txtAPNNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(131, 28)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 17)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "Number:"
        '
        'cmbAPNCode
        '
        Me.cmbAPNCode.Location = New System.Drawing.Point(71, 25)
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
        Me.cmbAPNCode.TabIndex = 0
        Me.cmbAPNCode.ToolTip = "Automation code"
        Me.cmbAPNCode.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'spinAPNRangeL
        '
        Me.spinAPNRangeL.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinAPNRangeL.Location = New System.Drawing.Point(71, 98)
        Me.spinAPNRangeL.Margin = New System.Windows.Forms.Padding(2)
        Me.spinAPNRangeL.Name = "spinAPNRangeL"
        Me.spinAPNRangeL.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.spinAPNRangeL.Properties.Appearance.Options.UseTextOptions = True
        Me.spinAPNRangeL.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinAPNRangeL.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinAPNRangeL.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinAPNRangeL.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.spinAPNRangeL.Properties.Mask.EditMask = "n2"
        Me.spinAPNRangeL.Properties.Mask.ShowPlaceHolders = False
        Me.spinAPNRangeL.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinAPNRangeL.Properties.MaxLength = 8
        Me.spinAPNRangeL.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.spinAPNRangeL.Size = New System.Drawing.Size(64, 20)
        Me.spinAPNRangeL.TabIndex = 4
        Me.spinAPNRangeL.ToolTip = "Automation/megatest low limit"
        '
        'spinAPNRangeH
        '
        Me.spinAPNRangeH.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinAPNRangeH.Location = New System.Drawing.Point(71, 74)
        Me.spinAPNRangeH.Margin = New System.Windows.Forms.Padding(2)
        Me.spinAPNRangeH.Name = "spinAPNRangeH"
        Me.spinAPNRangeH.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.spinAPNRangeH.Properties.Appearance.Options.UseTextOptions = True
        Me.spinAPNRangeH.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinAPNRangeH.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinAPNRangeH.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinAPNRangeH.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.spinAPNRangeH.Properties.Mask.EditMask = "n2"
        Me.spinAPNRangeH.Properties.Mask.ShowPlaceHolders = False
        Me.spinAPNRangeH.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinAPNRangeH.Properties.MaxLength = 8
        Me.spinAPNRangeH.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.spinAPNRangeH.Size = New System.Drawing.Size(64, 20)
        Me.spinAPNRangeH.TabIndex = 3
        Me.spinAPNRangeH.ToolTip = "Automation high limit"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(18, 125)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(51, 13)
        Me.Label26.TabIndex = 44
        Me.Label26.Text = "Location:"
        '
        'txtAPNLocation
        '
        Me.txtAPNLocation.EditValue = ""
        Me.txtAPNLocation.Location = New System.Drawing.Point(71, 122)
        Me.txtAPNLocation.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAPNLocation.Name = "txtAPNLocation"
        Me.txtAPNLocation.Properties.MaxLength = 50
        Me.txtAPNLocation.Size = New System.Drawing.Size(214, 20)
        Me.txtAPNLocation.TabIndex = 6
        Me.txtAPNLocation.ToolTip = "Automation test location"
        Me.txtAPNLocation.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(4, 77)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 13)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "Range high:"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 101)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 13)
        Me.Label24.TabIndex = 40
        Me.Label24.Text = "Range low:"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(146, 88)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(29, 13)
        Me.Label23.TabIndex = 38
        Me.Label23.Text = "Unit:"
        '
        'cmbAPNUnit
        '
        Me.cmbAPNUnit.EditValue = ""
        Me.cmbAPNUnit.Location = New System.Drawing.Point(177, 85)
        Me.cmbAPNUnit.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbAPNUnit.Name = "cmbAPNUnit"
        Me.cmbAPNUnit.Properties.Appearance.Options.UseTextOptions = True
        Me.cmbAPNUnit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmbAPNUnit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAPNUnit.Properties.CaseSensitiveSearch = True
        Me.cmbAPNUnit.Properties.DropDownRows = 16
        Me.cmbAPNUnit.Properties.Items.AddRange(New Object() {"", "-", "%", "Angle deg", "C deg", "V", "A", "MOhm", "kW", "Bar", "kPa", "MPa", "Hz", "m", "cm", "rpm", "m3/h", "g/cm3", "cST", "Position", "Sec"})
        Me.cmbAPNUnit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbAPNUnit.Size = New System.Drawing.Size(52, 20)
        Me.cmbAPNUnit.TabIndex = 5
        Me.cmbAPNUnit.ToolTip = "Automation/megatest range unit"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(15, 28)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 17)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "ISO code:"
        '
        'cmbLayoutTitle
        '
        Me.cmbLayoutTitle.EditValue = ""
        Me.cmbLayoutTitle.Location = New System.Drawing.Point(147, 4)
        Me.cmbLayoutTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbLayoutTitle.Name = "cmbLayoutTitle"
        Me.cmbLayoutTitle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLayoutTitle.Properties.DropDownRows = 10
        Me.cmbLayoutTitle.Properties.ImmediatePopup = True
        Me.cmbLayoutTitle.Properties.PopupFormMinSize = New System.Drawing.Size(0, 130)
        Me.cmbLayoutTitle.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbLayoutTitle.Properties.Sorted = True
        Me.cmbLayoutTitle.Size = New System.Drawing.Size(338, 20)
        Me.cmbLayoutTitle.TabIndex = 1
        Me.cmbLayoutTitle.ToolTip = "Select layout title to enforce use layout"
        Me.cmbLayoutTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtViewAdvancedReport
        '
        Me.cbtViewAdvancedReport.Image = Global.IXNOVO.My.Resources.Resources.Info_16
        Me.cbtViewAdvancedReport.Location = New System.Drawing.Point(489, 27)
        Me.cbtViewAdvancedReport.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtViewAdvancedReport.Name = "cbtViewAdvancedReport"
        Me.cbtViewAdvancedReport.Size = New System.Drawing.Size(23, 23)
        Me.cbtViewAdvancedReport.TabIndex = 14
        Me.cbtViewAdvancedReport.ToolTip = "View advanced report details"
        Me.cbtViewAdvancedReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtDescription
        '
        Me.txtDescription.EditValue = ""
        Me.txtDescription.Location = New System.Drawing.Point(2, 53)
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Properties.MaxLength = 30000
        Me.txtDescription.Size = New System.Drawing.Size(436, 219)
        Me.txtDescription.TabIndex = 8
        '
        'cmbLayoutNumber
        '
        Me.cmbLayoutNumber.EditValue = ""
        Me.cmbLayoutNumber.Location = New System.Drawing.Point(76, 4)
        Me.cmbLayoutNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbLayoutNumber.Name = "cmbLayoutNumber"
        Me.cmbLayoutNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmbLayoutNumber.Properties.Appearance.Options.UseFont = True
        Me.cmbLayoutNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLayoutNumber.Properties.CaseSensitiveSearch = True
        Me.cmbLayoutNumber.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbLayoutNumber.Properties.DropDownRows = 10
        Me.cmbLayoutNumber.Properties.PopupFormMinSize = New System.Drawing.Size(0, 130)
        Me.cmbLayoutNumber.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbLayoutNumber.Size = New System.Drawing.Size(67, 20)
        Me.cmbLayoutNumber.TabIndex = 0
        Me.cmbLayoutNumber.ToolTip = "Select layout number to enforce use layout"
        Me.cmbLayoutNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtViewJobLayout
        '
        Me.cbtViewJobLayout.Image = Global.IXNOVO.My.Resources.Resources.Info_16
        Me.cbtViewJobLayout.Location = New System.Drawing.Point(489, 2)
        Me.cbtViewJobLayout.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtViewJobLayout.Name = "cbtViewJobLayout"
        Me.cbtViewJobLayout.Size = New System.Drawing.Size(23, 23)
        Me.cbtViewJobLayout.TabIndex = 13
        Me.cbtViewJobLayout.ToolTip = "View job layout details"
        Me.cbtViewJobLayout.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(528, 79)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Confirmed:"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(15, 7)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Job layout:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbConfirmedBy
        '
        Me.cmbConfirmedBy.Location = New System.Drawing.Point(588, 76)
        Me.cmbConfirmedBy.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbConfirmedBy.Name = "cmbConfirmedBy"
        Me.cmbConfirmedBy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbConfirmedBy.Properties.DropDownRows = 10
        Me.cmbConfirmedBy.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbConfirmedBy.Size = New System.Drawing.Size(142, 20)
        Me.cmbConfirmedBy.TabIndex = 7
        Me.cmbConfirmedBy.ToolTip = "Select incharged to enforce report confirmation"
        Me.cmbConfirmedBy.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbAdvancedReportTitle
        '
        Me.cmbAdvancedReportTitle.EditValue = ""
        Me.cmbAdvancedReportTitle.Location = New System.Drawing.Point(76, 28)
        Me.cmbAdvancedReportTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbAdvancedReportTitle.Name = "cmbAdvancedReportTitle"
        Me.cmbAdvancedReportTitle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAdvancedReportTitle.Properties.DropDownRows = 10
        Me.cmbAdvancedReportTitle.Properties.ImmediatePopup = True
        Me.cmbAdvancedReportTitle.Properties.PopupFormMinSize = New System.Drawing.Size(0, 130)
        Me.cmbAdvancedReportTitle.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbAdvancedReportTitle.Size = New System.Drawing.Size(409, 20)
        Me.cmbAdvancedReportTitle.TabIndex = 2
        Me.cmbAdvancedReportTitle.ToolTip = "Select advanced report title to enforce use advanced report"
        Me.cmbAdvancedReportTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(526, 55)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 13)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Incharged:"
        '
        'chkCriticalEquipment
        '
        Me.chkCriticalEquipment.Location = New System.Drawing.Point(440, 61)
        Me.chkCriticalEquipment.Margin = New System.Windows.Forms.Padding(2)
        Me.chkCriticalEquipment.Name = "chkCriticalEquipment"
        Me.chkCriticalEquipment.Properties.Appearance.Options.UseTextOptions = True
        Me.chkCriticalEquipment.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkCriticalEquipment.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkCriticalEquipment.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.chkCriticalEquipment.Properties.AppearanceDisabled.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkCriticalEquipment.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.chkCriticalEquipment.Properties.AppearanceFocused.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkCriticalEquipment.Properties.AppearanceReadOnly.Options.UseTextOptions = True
        Me.chkCriticalEquipment.Properties.AppearanceReadOnly.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkCriticalEquipment.Properties.Caption = "Critical equipment"
        Me.chkCriticalEquipment.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkCriticalEquipment.Size = New System.Drawing.Size(75, 31)
        Me.chkCriticalEquipment.TabIndex = 5
        '
        'cmbIncharged
        '
        Me.cmbIncharged.Location = New System.Drawing.Point(588, 52)
        Me.cmbIncharged.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbIncharged.Name = "cmbIncharged"
        Me.cmbIncharged.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbIncharged.Properties.DropDownRows = 10
        Me.cmbIncharged.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbIncharged.Size = New System.Drawing.Size(142, 20)
        Me.cmbIncharged.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 31)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Adv. report:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbDepartment
        '
        Me.cmbDepartment.Location = New System.Drawing.Point(588, 4)
        Me.cmbDepartment.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbDepartment.Name = "cmbDepartment"
        Me.cmbDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDepartment.Properties.DropDownRows = 10
        Me.cmbDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDepartment.Size = New System.Drawing.Size(142, 20)
        Me.cmbDepartment.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(520, 7)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Department:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(534, 31)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Job type:"
        '
        'cmbJobType
        '
        Me.cmbJobType.Location = New System.Drawing.Point(588, 28)
        Me.cmbJobType.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbJobType.Name = "cmbJobType"
        Me.cmbJobType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbJobType.Properties.DropDownRows = 10
        Me.cmbJobType.Properties.Items.AddRange(New Object() {"-", "Automation", "Checking", "Inspection", "Megatest", "Overhaul", "Renewal", "Training", "Survey"})
        Me.cmbJobType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbJobType.Size = New System.Drawing.Size(142, 20)
        Me.cmbJobType.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(591, 29)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Survey no:"
        '
        'txtSurveyNumber
        '
        Me.txtSurveyNumber.EditValue = ""
        Me.txtSurveyNumber.Location = New System.Drawing.Point(654, 26)
        Me.txtSurveyNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSurveyNumber.Name = "txtSurveyNumber"
        Me.txtSurveyNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtSurveyNumber.Properties.Appearance.Options.UseFont = True
        Me.txtSurveyNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSurveyNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSurveyNumber.Properties.MaxLength = 20
        Me.txtSurveyNumber.Size = New System.Drawing.Size(80, 20)
        Me.txtSurveyNumber.TabIndex = 2
        Me.txtSurveyNumber.ToolTip = "Job number dependent on job type and department"
        Me.txtSurveyNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtChangeComponent
        '
        Me.cbtChangeComponent.Image = Global.IXNOVO.My.Resources.Resources.Wheel_16
        Me.cbtChangeComponent.Location = New System.Drawing.Point(494, 49)
        Me.cbtChangeComponent.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtChangeComponent.Name = "cbtChangeComponent"
        Me.cbtChangeComponent.Size = New System.Drawing.Size(23, 23)
        Me.cbtChangeComponent.TabIndex = 4
        Me.cbtChangeComponent.ToolTip = "Change component number the job is linked to"
        Me.cbtChangeComponent.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtlblComponent
        '
        Me.txtlblComponent.EditValue = ""
        Me.txtlblComponent.Location = New System.Drawing.Point(81, 50)
        Me.txtlblComponent.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblComponent.Name = "txtlblComponent"
        Me.txtlblComponent.Properties.NullText = "Component number, title"
        Me.txtlblComponent.Properties.ReadOnly = True
        Me.txtlblComponent.Size = New System.Drawing.Size(408, 20)
        Me.txtlblComponent.TabIndex = 3
        Me.txtlblComponent.ToolTip = "Component number and title linked with"
        Me.txtlblComponent.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(13, 53)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Component:"
        '
        'txtlblJobNumber
        '
        Me.txtlblJobNumber.EditValue = "XX 00000"
        Me.txtlblJobNumber.Location = New System.Drawing.Point(520, 26)
        Me.txtlblJobNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblJobNumber.Name = "txtlblJobNumber"
        Me.txtlblJobNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblJobNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtlblJobNumber.Properties.MaxLength = 7
        Me.txtlblJobNumber.Properties.ReadOnly = True
        Me.txtlblJobNumber.Size = New System.Drawing.Size(67, 20)
        Me.txtlblJobNumber.TabIndex = 1
        Me.txtlblJobNumber.TabStop = False
        Me.txtlblJobNumber.ToolTip = "Job number dependent on job type and department"
        Me.txtlblJobNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtJobTitle
        '
        Me.txtJobTitle.EditValue = ""
        Me.txtJobTitle.Location = New System.Drawing.Point(81, 26)
        Me.txtJobTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.txtJobTitle.Name = "txtJobTitle"
        Me.txtJobTitle.Properties.MaxLength = 255
        Me.txtJobTitle.Properties.NullValuePrompt = "Input job title"
        Me.txtJobTitle.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtJobTitle.Size = New System.Drawing.Size(436, 20)
        Me.txtJobTitle.TabIndex = 0
        Me.txtJobTitle.ToolTip = "Job title"
        Me.txtJobTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 29)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Title/number:"
        '
        'cmbMultireportMasterJob
        '
        Me.cmbMultireportMasterJob.EditValue = ""
        Me.cmbMultireportMasterJob.Location = New System.Drawing.Point(654, 50)
        Me.cmbMultireportMasterJob.Name = "cmbMultireportMasterJob"
        Me.cmbMultireportMasterJob.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMultireportMasterJob.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbMultireportMasterJob.Size = New System.Drawing.Size(80, 20)
        Me.cmbMultireportMasterJob.TabIndex = 5
        Me.cmbMultireportMasterJob.ToolTip = "Report master job to multireport all jobs connected with it"
        '
        'popJob
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(765, 490)
        Me.Controls.Add(Me.gboxPeriod)
        Me.Controls.Add(Me.gboxJobGeneral)
        Me.Name = "popJob"
        Me.Opacity = 0.9R
        Me.Text = "popJob"
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxPeriod.ResumeLayout(False)
        CType(Me.txtlblDifferAdvance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.progAlreadyGone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxHoursDependent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxHoursDependent.ResumeLayout(False)
        CType(Me.spinPeriodHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpLastReportHours.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpLastReportHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinRunHoursAlert.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblLastReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinDueHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDateDependent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDateDependent.ResumeLayout(False)
        CType(Me.spinPeriodDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpLastReportDateDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpLastReportDateDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblWeekNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDueDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDueDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxJobGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxJobGeneral.ResumeLayout(False)
        CType(Me.gboxJobLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxJobLayout.ResumeLayout(False)
        CType(Me.cmbDevice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxAutomation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAutomation.ResumeLayout(False)
        CType(Me.txtAPNFunction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAPNNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAPNCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinAPNRangeL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinAPNRangeH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAPNLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAPNUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLayoutTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLayoutNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbConfirmedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAdvancedReportTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCriticalEquipment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbJobType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSurveyNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblComponent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblJobNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJobTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMultireportMasterJob.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
