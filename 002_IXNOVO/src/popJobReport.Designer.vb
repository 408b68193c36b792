<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class popJobReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(popJobReport))
        Me.gboxConfirm = New DevExpress.XtraEditors.GroupControl()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkConfirmReport = New DevExpress.XtraEditors.CheckEdit()
        Me.txtlblConfirmedBy = New DevExpress.XtraEditors.TextEdit()
        Me.gboxReport = New DevExpress.XtraEditors.GroupControl()
        Me.cbtChangeComponent = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxAutomation = New DevExpress.XtraEditors.GroupControl()
        Me.txtlblAPNCode = New DevExpress.XtraEditors.TextEdit()
        Me.spinAPNValue = New DevExpress.XtraEditors.SpinEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbAPNResult = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.spinRunHours = New DevExpress.XtraEditors.SpinEdit()
        Me.spinPercentCompleted = New DevExpress.XtraEditors.SpinEdit()
        Me.txtlblReportedBy = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.gboxAdvancedReport = New DevExpress.XtraEditors.GroupControl()
        Me.cbtCancelExternalFile = New DevExpress.XtraEditors.SimpleButton()
        Me.lblEnclosedFileInfo = New System.Windows.Forms.Label()
        Me.cbtViewExternalReportFile = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditAdvancedReport = New DevExpress.XtraEditors.SimpleButton()
        Me.lblAdvancedReportInfo = New System.Windows.Forms.Label()
        Me.cbtViewAdvancedReport = New DevExpress.XtraEditors.SimpleButton()
        Me.chkExchangeAdvancedReport = New DevExpress.XtraEditors.CheckEdit()
        Me.txtDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpDate = New DevExpress.XtraEditors.DateEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTitle = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblNumber = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.imlHeader = New DevExpress.Utils.ImageCollection(Me.components)
        CType(Me.gboxConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxConfirm.SuspendLayout()
        CType(Me.chkConfirmReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblConfirmedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxReport.SuspendLayout()
        CType(Me.gboxAutomation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAutomation.SuspendLayout()
        CType(Me.txtlblAPNCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinAPNValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAPNResult.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinRunHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinPercentCompleted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblReportedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxAdvancedReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAdvancedReport.SuspendLayout()
        CType(Me.chkExchangeAdvancedReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxConfirm
        '
        Me.gboxConfirm.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxConfirm.AppearanceCaption.Options.UseFont = True
        Me.gboxConfirm.CaptionImage = My.Resources.Resources.UserGreen_16
        Me.gboxConfirm.Controls.Add(Me.Label6)
        Me.gboxConfirm.Controls.Add(Me.chkConfirmReport)
        Me.gboxConfirm.Controls.Add(Me.txtlblConfirmedBy)
        Me.gboxConfirm.Location = New System.Drawing.Point(3, 396)
        Me.gboxConfirm.Name = "gboxConfirm"
        Me.gboxConfirm.Size = New System.Drawing.Size(628, 62)
        Me.gboxConfirm.TabIndex = 3
        Me.gboxConfirm.Text = "Report confirmation"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(140, 36)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "by:"
        '
        'chkConfirmReport
        '
        Me.chkConfirmReport.Location = New System.Drawing.Point(7, 33)
        Me.chkConfirmReport.Margin = New System.Windows.Forms.Padding(2)
        Me.chkConfirmReport.Name = "chkConfirmReport"
        Me.chkConfirmReport.Properties.Appearance.Options.UseTextOptions = True
        Me.chkConfirmReport.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkConfirmReport.Properties.Caption = "Confirm report"
        Me.chkConfirmReport.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.chkConfirmReport.Size = New System.Drawing.Size(102, 19)
        Me.chkConfirmReport.TabIndex = 0
        '
        'txtlblConfirmedBy
        '
        Me.txtlblConfirmedBy.EditValue = ""
        Me.txtlblConfirmedBy.Location = New System.Drawing.Point(171, 33)
        Me.txtlblConfirmedBy.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblConfirmedBy.Name = "txtlblConfirmedBy"
        Me.txtlblConfirmedBy.Properties.MaxLength = 255
        Me.txtlblConfirmedBy.Properties.ReadOnly = True
        Me.txtlblConfirmedBy.Size = New System.Drawing.Size(452, 20)
        Me.txtlblConfirmedBy.TabIndex = 1
        Me.txtlblConfirmedBy.TabStop = False
        Me.txtlblConfirmedBy.ToolTip = "Reported item confirm signature"
        Me.txtlblConfirmedBy.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'gboxReport
        '
        Me.gboxReport.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxReport.AppearanceCaption.Options.UseFont = True
        Me.gboxReport.CaptionImage = My.Resources.Resources.ReportPreiodic_16
        Me.gboxReport.Controls.Add(Me.cbtChangeComponent)
        Me.gboxReport.Controls.Add(Me.gboxAutomation)
        Me.gboxReport.Controls.Add(Me.spinRunHours)
        Me.gboxReport.Controls.Add(Me.spinPercentCompleted)
        Me.gboxReport.Controls.Add(Me.txtlblReportedBy)
        Me.gboxReport.Controls.Add(Me.Label5)
        Me.gboxReport.Controls.Add(Me.gboxAdvancedReport)
        Me.gboxReport.Controls.Add(Me.txtDescription)
        Me.gboxReport.Controls.Add(Me.Label11)
        Me.gboxReport.Controls.Add(Me.Label4)
        Me.gboxReport.Controls.Add(Me.Label2)
        Me.gboxReport.Controls.Add(Me.dtpDate)
        Me.gboxReport.Controls.Add(Me.Label1)
        Me.gboxReport.Controls.Add(Me.txtTitle)
        Me.gboxReport.Controls.Add(Me.txtlblNumber)
        Me.gboxReport.Controls.Add(Me.Label3)
        Me.gboxReport.Location = New System.Drawing.Point(3, 3)
        Me.gboxReport.Name = "gboxReport"
        Me.gboxReport.Size = New System.Drawing.Size(628, 387)
        Me.gboxReport.TabIndex = 2
        Me.gboxReport.Text = "Report"
        '
        'cbtChangeComponent
        '
        Me.cbtChangeComponent.Image = My.Resources.Resources.Wheel_16
        Me.cbtChangeComponent.Location = New System.Drawing.Point(587, 30)
        Me.cbtChangeComponent.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtChangeComponent.Name = "cbtChangeComponent"
        Me.cbtChangeComponent.Size = New System.Drawing.Size(23, 23)
        Me.cbtChangeComponent.TabIndex = 49
        Me.cbtChangeComponent.ToolTip = "Change component for single report"
        Me.cbtChangeComponent.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'gboxAutomation
        '
        Me.gboxAutomation.Controls.Add(Me.txtlblAPNCode)
        Me.gboxAutomation.Controls.Add(Me.spinAPNValue)
        Me.gboxAutomation.Controls.Add(Me.Label25)
        Me.gboxAutomation.Controls.Add(Me.Label23)
        Me.gboxAutomation.Controls.Add(Me.cmbAPNResult)
        Me.gboxAutomation.Controls.Add(Me.Label15)
        Me.gboxAutomation.Location = New System.Drawing.Point(5, 161)
        Me.gboxAutomation.Name = "gboxAutomation"
        Me.gboxAutomation.Size = New System.Drawing.Size(161, 101)
        Me.gboxAutomation.TabIndex = 6
        Me.gboxAutomation.Text = "Automation test / megatest"
        '
        'txtlblAPNCode
        '
        Me.txtlblAPNCode.EditValue = ""
        Me.txtlblAPNCode.Location = New System.Drawing.Point(70, 25)
        Me.txtlblAPNCode.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblAPNCode.Name = "txtlblAPNCode"
        Me.txtlblAPNCode.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblAPNCode.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtlblAPNCode.Properties.MaxLength = 7
        Me.txtlblAPNCode.Properties.ReadOnly = True
        Me.txtlblAPNCode.Size = New System.Drawing.Size(64, 20)
        Me.txtlblAPNCode.TabIndex = 0
        Me.txtlblAPNCode.TabStop = False
        Me.txtlblAPNCode.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'spinAPNValue
        '
        Me.spinAPNValue.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinAPNValue.Location = New System.Drawing.Point(70, 49)
        Me.spinAPNValue.Margin = New System.Windows.Forms.Padding(2)
        Me.spinAPNValue.Name = "spinAPNValue"
        Me.spinAPNValue.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.spinAPNValue.Properties.Appearance.Options.UseTextOptions = True
        Me.spinAPNValue.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinAPNValue.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinAPNValue.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinAPNValue.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.spinAPNValue.Properties.Mask.EditMask = "n2"
        Me.spinAPNValue.Properties.Mask.ShowPlaceHolders = False
        Me.spinAPNValue.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinAPNValue.Properties.MaxLength = 8
        Me.spinAPNValue.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.spinAPNValue.Size = New System.Drawing.Size(64, 20)
        Me.spinAPNValue.TabIndex = 1
        Me.spinAPNValue.ToolTip = "Automation high limit"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(6, 52)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 13)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "Test value:"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(7, 76)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(59, 13)
        Me.Label23.TabIndex = 38
        Me.Label23.Text = "Test result:"
        '
        'cmbAPNResult
        '
        Me.cmbAPNResult.EditValue = ""
        Me.cmbAPNResult.Location = New System.Drawing.Point(70, 73)
        Me.cmbAPNResult.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbAPNResult.Name = "cmbAPNResult"
        Me.cmbAPNResult.Properties.Appearance.Options.UseTextOptions = True
        Me.cmbAPNResult.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmbAPNResult.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAPNResult.Properties.CaseSensitiveSearch = True
        Me.cmbAPNResult.Properties.DropDownRows = 10
        Me.cmbAPNResult.Properties.Items.AddRange(New Object() {"", "Passed", "Not passed", "Not tested"})
        Me.cmbAPNResult.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbAPNResult.Size = New System.Drawing.Size(86, 20)
        Me.cmbAPNResult.TabIndex = 2
        Me.cmbAPNResult.ToolTip = "Automation range unit"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(7, 28)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 13)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "APN code:"
        '
        'spinRunHours
        '
        Me.spinRunHours.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinRunHours.Location = New System.Drawing.Point(71, 112)
        Me.spinRunHours.Margin = New System.Windows.Forms.Padding(2)
        Me.spinRunHours.Name = "spinRunHours"
        Me.spinRunHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinRunHours.Properties.IsFloatValue = False
        Me.spinRunHours.Properties.Mask.EditMask = "N00"
        Me.spinRunHours.Properties.MaxLength = 6
        Me.spinRunHours.Properties.MaxValue = New Decimal(New Integer() {300000, 0, 0, 0})
        Me.spinRunHours.Size = New System.Drawing.Size(90, 20)
        Me.spinRunHours.TabIndex = 4
        '
        'spinPercentCompleted
        '
        Me.spinPercentCompleted.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinPercentCompleted.Location = New System.Drawing.Point(113, 136)
        Me.spinPercentCompleted.Margin = New System.Windows.Forms.Padding(2)
        Me.spinPercentCompleted.Name = "spinPercentCompleted"
        Me.spinPercentCompleted.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinPercentCompleted.Properties.IsFloatValue = False
        Me.spinPercentCompleted.Properties.Mask.EditMask = "N00"
        Me.spinPercentCompleted.Properties.MaxLength = 3
        Me.spinPercentCompleted.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.spinPercentCompleted.Size = New System.Drawing.Size(48, 20)
        Me.spinPercentCompleted.TabIndex = 5
        '
        'txtlblReportedBy
        '
        Me.txtlblReportedBy.EditValue = ""
        Me.txtlblReportedBy.Location = New System.Drawing.Point(171, 363)
        Me.txtlblReportedBy.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblReportedBy.Name = "txtlblReportedBy"
        Me.txtlblReportedBy.Properties.MaxLength = 255
        Me.txtlblReportedBy.Properties.ReadOnly = True
        Me.txtlblReportedBy.Size = New System.Drawing.Size(452, 20)
        Me.txtlblReportedBy.TabIndex = 7
        Me.txtlblReportedBy.TabStop = False
        Me.txtlblReportedBy.ToolTip = "Reported by signature"
        Me.txtlblReportedBy.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(98, 366)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Reported by:"
        '
        'gboxAdvancedReport
        '
        Me.gboxAdvancedReport.Controls.Add(Me.cbtCancelExternalFile)
        Me.gboxAdvancedReport.Controls.Add(Me.lblEnclosedFileInfo)
        Me.gboxAdvancedReport.Controls.Add(Me.cbtViewExternalReportFile)
        Me.gboxAdvancedReport.Controls.Add(Me.cbtEditAdvancedReport)
        Me.gboxAdvancedReport.Controls.Add(Me.lblAdvancedReportInfo)
        Me.gboxAdvancedReport.Controls.Add(Me.cbtViewAdvancedReport)
        Me.gboxAdvancedReport.Controls.Add(Me.chkExchangeAdvancedReport)
        Me.gboxAdvancedReport.Location = New System.Drawing.Point(5, 268)
        Me.gboxAdvancedReport.Name = "gboxAdvancedReport"
        Me.gboxAdvancedReport.Size = New System.Drawing.Size(618, 90)
        Me.gboxAdvancedReport.TabIndex = 6
        Me.gboxAdvancedReport.Text = "Advanced report"
        '
        'cbtCancelExternalFile
        '
        Me.cbtCancelExternalFile.ImageIndex = 15
        Me.cbtCancelExternalFile.ImageList = Me.imlIML
        Me.cbtCancelExternalFile.Location = New System.Drawing.Point(197, 55)
        Me.cbtCancelExternalFile.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtCancelExternalFile.Name = "cbtCancelExternalFile"
        Me.cbtCancelExternalFile.Size = New System.Drawing.Size(23, 23)
        Me.cbtCancelExternalFile.TabIndex = 52
        Me.cbtCancelExternalFile.ToolTip = "Cancel enclose external file"
        Me.cbtCancelExternalFile.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'lblEnclosedFileInfo
        '
        Me.lblEnclosedFileInfo.Location = New System.Drawing.Point(220, 60)
        Me.lblEnclosedFileInfo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblEnclosedFileInfo.Name = "lblEnclosedFileInfo"
        Me.lblEnclosedFileInfo.Size = New System.Drawing.Size(73, 13)
        Me.lblEnclosedFileInfo.TabIndex = 51
        Me.lblEnclosedFileInfo.Text = "Not enclosed"
        '
        'cbtViewExternalReportFile
        '
        Me.cbtViewExternalReportFile.Image = My.Resources.Resources.Info_16
        Me.cbtViewExternalReportFile.Location = New System.Drawing.Point(170, 55)
        Me.cbtViewExternalReportFile.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtViewExternalReportFile.Name = "cbtViewExternalReportFile"
        Me.cbtViewExternalReportFile.Size = New System.Drawing.Size(23, 23)
        Me.cbtViewExternalReportFile.TabIndex = 5
        Me.cbtViewExternalReportFile.ToolTip = "View enclosed external file"
        Me.cbtViewExternalReportFile.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtEditAdvancedReport
        '
        Me.cbtEditAdvancedReport.Image = My.Resources.Resources.Wheel_16
        Me.cbtEditAdvancedReport.Location = New System.Drawing.Point(197, 27)
        Me.cbtEditAdvancedReport.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtEditAdvancedReport.Name = "cbtEditAdvancedReport"
        Me.cbtEditAdvancedReport.Size = New System.Drawing.Size(23, 23)
        Me.cbtEditAdvancedReport.TabIndex = 2
        Me.cbtEditAdvancedReport.ToolTip = "View advanced report details"
        Me.cbtEditAdvancedReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'lblAdvancedReportInfo
        '
        Me.lblAdvancedReportInfo.Location = New System.Drawing.Point(221, 32)
        Me.lblAdvancedReportInfo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAdvancedReportInfo.Name = "lblAdvancedReportInfo"
        Me.lblAdvancedReportInfo.Size = New System.Drawing.Size(73, 13)
        Me.lblAdvancedReportInfo.TabIndex = 50
        Me.lblAdvancedReportInfo.Text = "Not enclosed"
        '
        'cbtViewAdvancedReport
        '
        Me.cbtViewAdvancedReport.Image = My.Resources.Resources.Info_16
        Me.cbtViewAdvancedReport.Location = New System.Drawing.Point(170, 27)
        Me.cbtViewAdvancedReport.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtViewAdvancedReport.Name = "cbtViewAdvancedReport"
        Me.cbtViewAdvancedReport.Size = New System.Drawing.Size(23, 23)
        Me.cbtViewAdvancedReport.TabIndex = 1
        Me.cbtViewAdvancedReport.ToolTip = "View advanced report details"
        Me.cbtViewAdvancedReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'chkExchangeAdvancedReport
        '
        Me.chkExchangeAdvancedReport.Location = New System.Drawing.Point(418, 30)
        Me.chkExchangeAdvancedReport.Margin = New System.Windows.Forms.Padding(2)
        Me.chkExchangeAdvancedReport.Name = "chkExchangeAdvancedReport"
        Me.chkExchangeAdvancedReport.Properties.Appearance.Options.UseTextOptions = True
        Me.chkExchangeAdvancedReport.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkExchangeAdvancedReport.Properties.Caption = "Replace report scheme for edited"
        Me.chkExchangeAdvancedReport.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkExchangeAdvancedReport.Size = New System.Drawing.Size(184, 19)
        Me.chkExchangeAdvancedReport.TabIndex = 3
        '
        'txtDescription
        '
        Me.txtDescription.EditValue = ""
        Me.txtDescription.Location = New System.Drawing.Point(171, 61)
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Properties.MaxLength = 30000
        Me.txtDescription.Size = New System.Drawing.Size(436, 201)
        Me.txtDescription.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(98, 64)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "Description:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 139)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 13)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Completion percent:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 115)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Run hours:"
        '
        'dtpDate
        '
        Me.dtpDate.EditValue = Nothing
        Me.dtpDate.Location = New System.Drawing.Point(71, 88)
        Me.dtpDate.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDate.Size = New System.Drawing.Size(90, 20)
        Me.dtpDate.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(34, 91)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Date:"
        '
        'txtTitle
        '
        Me.txtTitle.EditValue = ""
        Me.txtTitle.Location = New System.Drawing.Point(171, 31)
        Me.txtTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Properties.MaxLength = 255
        Me.txtTitle.Size = New System.Drawing.Size(412, 20)
        Me.txtTitle.TabIndex = 1
        Me.txtTitle.ToolTip = "Reported item title"
        Me.txtTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtlblNumber
        '
        Me.txtlblNumber.EditValue = ""
        Me.txtlblNumber.Location = New System.Drawing.Point(71, 31)
        Me.txtlblNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblNumber.Name = "txtlblNumber"
        Me.txtlblNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtlblNumber.Properties.MaxLength = 7
        Me.txtlblNumber.Properties.ReadOnly = True
        Me.txtlblNumber.Size = New System.Drawing.Size(90, 20)
        Me.txtlblNumber.TabIndex = 0
        Me.txtlblNumber.TabStop = False
        Me.txtlblNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(13, 34)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Reported:"
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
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
        Me.imlIML.InsertImage(My.Resources.Resources.ReportPreiodic_16, "ReportPreiodic_16", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "ReportPreiodic_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ReportPreiodicConfirm_16, "ReportPreiodicConfirm_16", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "ReportPreiodicConfirm_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ReportUnexpected_16, "ReportUnexpected_16", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "ReportUnexpected_16")
        Me.imlIML.InsertImage(My.Resources.Resources.WOReport_16, "WOReport_16", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "WOReport_16")
        Me.imlIML.InsertImage(My.Resources.Resources.DocAdvanced_16, "DocAdvanced_16", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "DocAdvanced_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogChanges_32, "LogChanges_32", GetType(My.Resources.Resources), 8)
        Me.imlIML.Images.SetKeyName(8, "LogChanges_32")
        Me.imlIML.InsertImage(My.Resources.Resources.LogComponents_16, "LogComponents_16", GetType(My.Resources.Resources), 9)
        Me.imlIML.Images.SetKeyName(9, "LogComponents_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogReports_16, "LogReports_16", GetType(My.Resources.Resources), 10)
        Me.imlIML.Images.SetKeyName(10, "LogReports_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogRequisitionOrders_16, "LogRequisitionOrders_16", GetType(My.Resources.Resources), 11)
        Me.imlIML.Images.SetKeyName(11, "LogRequisitionOrders_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogTransactions_16, "LogTransactions_16", GetType(My.Resources.Resources), 12)
        Me.imlIML.Images.SetKeyName(12, "LogTransactions_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogWorkOrders_16, "LogWorkOrders_16", GetType(My.Resources.Resources), 13)
        Me.imlIML.Images.SetKeyName(13, "LogWorkOrders_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Clip_16, "Clip_16", GetType(My.Resources.Resources), 14)
        Me.imlIML.Images.SetKeyName(14, "Clip_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Cross_16, "Cross_16", GetType(My.Resources.Resources), 15)
        Me.imlIML.Images.SetKeyName(15, "Cross_16")
        '
        'imlHeader
        '
        Me.imlHeader.ImageSize = New System.Drawing.Size(32, 32)
        Me.imlHeader.ImageStream = CType(resources.GetObject("imlHeader.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlHeader.InsertImage(My.Resources.Resources.ReportPreiodic_32, "ReportPreiodic_32", GetType(My.Resources.Resources), 0)
        Me.imlHeader.Images.SetKeyName(0, "ReportPreiodic_32")
        Me.imlHeader.InsertImage(My.Resources.Resources.ReportPreiodicConfirm_32, "ReportPreiodicConfirm_32", GetType(My.Resources.Resources), 1)
        Me.imlHeader.Images.SetKeyName(1, "ReportPreiodicConfirm_32")
        Me.imlHeader.InsertImage(My.Resources.Resources.ReportUnexpected_32, "ReportUnexpected_32", GetType(My.Resources.Resources), 2)
        Me.imlHeader.Images.SetKeyName(2, "ReportUnexpected_32")
        Me.imlHeader.InsertImage(My.Resources.Resources.WOReport_32, "WOReport_32", GetType(My.Resources.Resources), 3)
        Me.imlHeader.Images.SetKeyName(3, "WOReport_32")
        '
        'popJobReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 461)
        Me.Controls.Add(Me.gboxConfirm)
        Me.Controls.Add(Me.gboxReport)
        Me.Name = "popJobReport"
        Me.Opacity = 0.9R
        Me.Text = "popJobReport"
        CType(Me.gboxConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxConfirm.ResumeLayout(False)
        CType(Me.chkConfirmReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblConfirmedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxReport.ResumeLayout(False)
        CType(Me.gboxAutomation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAutomation.ResumeLayout(False)
        CType(Me.txtlblAPNCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinAPNValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAPNResult.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinRunHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinPercentCompleted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblReportedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxAdvancedReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAdvancedReport.ResumeLayout(False)
        CType(Me.chkExchangeAdvancedReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gboxConfirm As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label6 As Label
    Friend WithEvents chkConfirmReport As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtlblConfirmedBy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents gboxReport As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtChangeComponent As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxAutomation As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtlblAPNCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents spinAPNValue As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label25 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents cmbAPNResult As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label15 As Label
    Friend WithEvents spinRunHours As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinPercentCompleted As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtlblReportedBy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As Label
    Friend WithEvents gboxAdvancedReport As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtCancelExternalFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblEnclosedFileInfo As Label
    Friend WithEvents cbtViewExternalReportFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEditAdvancedReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblAdvancedReportInfo As Label
    Friend WithEvents cbtViewAdvancedReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkExchangeAdvancedReport As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Label11 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents dtpDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label1 As Label
    Friend WithEvents txtTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtlblNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As Label
    Friend WithEvents provErrEntry As ErrorProvider
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents imlHeader As DevExpress.Utils.ImageCollection
End Class
