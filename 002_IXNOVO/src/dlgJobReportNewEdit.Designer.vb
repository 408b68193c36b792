Partial Class dlgJobReportNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim OptionsSpelling1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling3 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling4 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling5 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling6 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgJobReportNewEdit))
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.txtlblNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtTitle = New DevExpress.XtraEditors.TextEdit()
        Me.txtDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.txtlblReportedBy = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblConfirmedBy = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblAPNCode = New DevExpress.XtraEditors.TextEdit()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.imlHeader = New DevExpress.Utils.ImageCollection(Me.components)
        Me.gboxReport = New DevExpress.XtraEditors.GroupControl()
        Me.TablePanel4 = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel5 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel7 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.StackPanel6 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtEncloseDocumentFile = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtViewExternalReportFile = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancelExternalFile = New DevExpress.XtraEditors.SimpleButton()
        Me.lblEnclosedFileInfo = New DevExpress.XtraEditors.LabelControl()
        Me.StackPanel5 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtChangeComponent = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.dtpDate = New DevExpress.XtraEditors.DateEdit()
        Me.spinRunHours = New DevExpress.XtraEditors.SpinEdit()
        Me.spinPercentCompleted = New DevExpress.XtraEditors.SpinEdit()
        Me.gboxAutomation = New DevExpress.XtraEditors.GroupControl()
        Me.spinAPNValue = New DevExpress.XtraEditors.SpinEdit()
        Me.cmbAPNResult = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gboxAdvancedReport = New DevExpress.XtraEditors.GroupControl()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel3 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel3 = New DevExpress.Utils.Layout.StackPanel()
        Me.chkExchangeAdvancedReport = New DevExpress.XtraEditors.CheckEdit()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtEncloseAdvancedReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtViewAdvancedReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditAdvancedReport = New DevExpress.XtraEditors.SimpleButton()
        Me.lblAdvancedReportInfo = New DevExpress.XtraEditors.LabelControl()
        Me.gboxConfirm = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.chkConfirmReport = New DevExpress.XtraEditors.CheckEdit()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtReportLog = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPrintReport = New DevExpress.XtraEditors.SimpleButton()
        Me.dlgEncloseFile = New System.Windows.Forms.OpenFileDialog()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.tlpanBaseBoth = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxAdvancedReportEdit = New DevExpress.XtraEditors.GroupControl()
        Me.tabpanAdvancedReportInternal = New DevExpress.Utils.Layout.TablePanel()
        Me.docviewAdvancedReportEdit = New DevExpress.XtraPrinting.Preview.DocumentViewer()
        Me.StackPanel4 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtExportAdvancedReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPrintAdvancedReport = New DevExpress.XtraEditors.SimpleButton()
        Me.SeparatorControl2 = New DevExpress.XtraEditors.SeparatorControl()
        Me.cbtZoomReset = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtZoomOut = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtZoomIn = New DevExpress.XtraEditors.SimpleButton()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.dlgExportAdvancedReport = New System.Windows.Forms.SaveFileDialog()
        CType(Me.txtlblNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblReportedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblConfirmedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblAPNCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxReport.SuspendLayout()
        CType(Me.TablePanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel4.SuspendLayout()
        CType(Me.TablePanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel5.SuspendLayout()
        CType(Me.StackPanel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel7.SuspendLayout()
        CType(Me.StackPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel6.SuspendLayout()
        CType(Me.StackPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel5.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.dtpDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinRunHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinPercentCompleted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxAutomation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAutomation.SuspendLayout()
        CType(Me.spinAPNValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAPNResult.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxAdvancedReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAdvancedReport.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.TablePanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel3.SuspendLayout()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel3.SuspendLayout()
        CType(Me.chkExchangeAdvancedReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.gboxConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxConfirm.SuspendLayout()
        CType(Me.chkConfirmReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.tlpanBaseBoth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpanBaseBoth.SuspendLayout()
        CType(Me.gboxAdvancedReportEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAdvancedReportEdit.SuspendLayout()
        CType(Me.tabpanAdvancedReportInternal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanAdvancedReportInternal.SuspendLayout()
        CType(Me.StackPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel4.SuspendLayout()
        CType(Me.SeparatorControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Nothing
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtlblNumber, False)
        '
        'txtlblNumber
        '
        Me.txtlblNumber.EditValue = ""
        Me.txtlblNumber.Location = New System.Drawing.Point(5, 4)
        Me.txtlblNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtlblNumber.Name = "txtlblNumber"
        Me.txtlblNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtlblNumber.Properties.MaxLength = 7
        Me.txtlblNumber.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblNumber, True)
        Me.txtlblNumber.Size = New System.Drawing.Size(190, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblNumber, OptionsSpelling1)
        Me.txtlblNumber.TabIndex = 0
        Me.txtlblNumber.TabStop = False
        Me.txtlblNumber.ToolTip = "Reported job/work order number"
        '
        'txtTitle
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtTitle, False)
        Me.txtTitle.EditValue = ""
        Me.txtTitle.Location = New System.Drawing.Point(3, 4)
        Me.txtTitle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Properties.MaxLength = 255
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtTitle, True)
        Me.txtTitle.Size = New System.Drawing.Size(497, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtTitle, OptionsSpelling2)
        Me.txtTitle.TabIndex = 1
        Me.txtTitle.ToolTip = "Reported job/work order title"
        '
        'txtDescription
        '
        Me.TablePanel5.SetColumn(Me.txtDescription, 0)
        Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescription.EditValue = ""
        Me.txtDescription.Location = New System.Drawing.Point(3, 38)
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Properties.AdvancedModeOptions.Label = "Report description"
        Me.txtDescription.Properties.MaxLength = 30000
        Me.txtDescription.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.TablePanel5.SetRow(Me.txtDescription, 1)
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtDescription, True)
        Me.txtDescription.Size = New System.Drawing.Size(534, 251)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtDescription, OptionsSpelling3)
        Me.txtDescription.TabIndex = 2
        '
        'txtlblReportedBy
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtlblReportedBy, False)
        Me.txtlblReportedBy.EditValue = ""
        Me.txtlblReportedBy.Location = New System.Drawing.Point(95, 4)
        Me.txtlblReportedBy.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtlblReportedBy.Name = "txtlblReportedBy"
        Me.txtlblReportedBy.Properties.MaxLength = 255
        Me.txtlblReportedBy.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblReportedBy, True)
        Me.txtlblReportedBy.Size = New System.Drawing.Size(434, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblReportedBy, OptionsSpelling4)
        Me.txtlblReportedBy.TabIndex = 7
        Me.txtlblReportedBy.TabStop = False
        Me.txtlblReportedBy.ToolTip = "Reported by signature"
        Me.txtlblReportedBy.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtlblConfirmedBy
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtlblConfirmedBy, False)
        Me.txtlblConfirmedBy.EditValue = ""
        Me.txtlblConfirmedBy.Location = New System.Drawing.Point(200, 41)
        Me.txtlblConfirmedBy.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtlblConfirmedBy.Name = "txtlblConfirmedBy"
        Me.txtlblConfirmedBy.Properties.MaxLength = 255
        Me.txtlblConfirmedBy.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblConfirmedBy, True)
        Me.txtlblConfirmedBy.Size = New System.Drawing.Size(544, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblConfirmedBy, OptionsSpelling5)
        Me.txtlblConfirmedBy.TabIndex = 1
        Me.txtlblConfirmedBy.TabStop = False
        Me.txtlblConfirmedBy.ToolTip = "Reported item confirm signature"
        Me.txtlblConfirmedBy.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtlblAPNCode
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtlblAPNCode, False)
        Me.txtlblAPNCode.EditValue = ""
        Me.txtlblAPNCode.Location = New System.Drawing.Point(5, 30)
        Me.txtlblAPNCode.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtlblAPNCode.Name = "txtlblAPNCode"
        Me.txtlblAPNCode.Properties.AdvancedModeOptions.Label = "ISO code"
        Me.txtlblAPNCode.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblAPNCode.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtlblAPNCode.Properties.MaxLength = 7
        Me.txtlblAPNCode.Properties.ReadOnly = True
        Me.txtlblAPNCode.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblAPNCode, True)
        Me.txtlblAPNCode.Size = New System.Drawing.Size(180, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblAPNCode, OptionsSpelling6)
        Me.txtlblAPNCode.TabIndex = 0
        Me.txtlblAPNCode.TabStop = False
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.tabpanBase.SetColumn(Me.panHeader, 0)
        Me.panHeader.ColumnCount = 3
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.panHeader.Controls.Add(Me.panCaptions, 1, 0)
        Me.panHeader.Controls.Add(Me.picHeader, 0, 0)
        Me.panHeader.Controls.Add(Me.btnHelp, 2, 0)
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHeader.Location = New System.Drawing.Point(3, 2)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.tabpanBase.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(759, 56)
        Me.panHeader.TabIndex = 12
        '
        'panCaptions
        '
        Me.panCaptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCaptions.ColumnCount = 1
        Me.panCaptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Controls.Add(Me.lblSubheader, 0, 1)
        Me.panCaptions.Controls.Add(Me.lblHeader, 0, 0)
        Me.panCaptions.Location = New System.Drawing.Point(50, 0)
        Me.panCaptions.Margin = New System.Windows.Forms.Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(673, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(667, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Component"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(665, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Report"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.ReportPreiodic_32
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(4, 4)
        Me.picHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(39, 42)
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Image = My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(727, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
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
        'gboxReport
        '
        Me.gboxReport.CaptionImageOptions.Image = My.Resources.Resources.ReportPreiodic_16
        Me.TablePanel1.SetColumn(Me.gboxReport, 0)
        Me.gboxReport.Controls.Add(Me.TablePanel4)
        Me.gboxReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxReport.Location = New System.Drawing.Point(4, 4)
        Me.gboxReport.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxReport.Name = "gboxReport"
        Me.TablePanel1.SetRow(Me.gboxReport, 0)
        Me.gboxReport.Size = New System.Drawing.Size(750, 401)
        Me.gboxReport.TabIndex = 0
        Me.gboxReport.Text = "Report"
        '
        'TablePanel4
        '
        Me.TablePanel4.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 16.56!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 43.44!)})
        Me.TablePanel4.Controls.Add(Me.TablePanel5)
        Me.TablePanel4.Controls.Add(Me.PanelControl1)
        Me.TablePanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel4.Location = New System.Drawing.Point(2, 28)
        Me.TablePanel4.Name = "TablePanel4"
        Me.TablePanel4.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel4.Size = New System.Drawing.Size(746, 371)
        Me.TablePanel4.TabIndex = 0
        '
        'TablePanel5
        '
        Me.TablePanel4.SetColumn(Me.TablePanel5, 1)
        Me.TablePanel5.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 5.0!)})
        Me.TablePanel5.Controls.Add(Me.StackPanel7)
        Me.TablePanel5.Controls.Add(Me.StackPanel6)
        Me.TablePanel5.Controls.Add(Me.StackPanel5)
        Me.TablePanel5.Controls.Add(Me.txtDescription)
        Me.TablePanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel5.Location = New System.Drawing.Point(206, 0)
        Me.TablePanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel5.Name = "TablePanel5"
        Me.TablePanel4.SetRow(Me.TablePanel5, 0)
        Me.TablePanel5.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 35.59999!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 42.8!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 38.0!)})
        Me.TablePanel5.Size = New System.Drawing.Size(540, 371)
        Me.TablePanel5.TabIndex = 1
        '
        'StackPanel7
        '
        Me.TablePanel5.SetColumn(Me.StackPanel7, 0)
        Me.StackPanel7.Controls.Add(Me.LabelControl9)
        Me.StackPanel7.Controls.Add(Me.txtlblReportedBy)
        Me.StackPanel7.Location = New System.Drawing.Point(3, 337)
        Me.StackPanel7.Name = "StackPanel7"
        Me.TablePanel5.SetRow(Me.StackPanel7, 3)
        Me.StackPanel7.Size = New System.Drawing.Size(534, 31)
        Me.StackPanel7.TabIndex = 4
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl9.Location = New System.Drawing.Point(4, 7)
        Me.LabelControl9.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(84, 16)
        Me.LabelControl9.TabIndex = 150
        Me.LabelControl9.Text = "Reported by:"
        '
        'StackPanel6
        '
        Me.TablePanel5.SetColumn(Me.StackPanel6, 0)
        Me.StackPanel6.Controls.Add(Me.cbtEncloseDocumentFile)
        Me.StackPanel6.Controls.Add(Me.cbtViewExternalReportFile)
        Me.StackPanel6.Controls.Add(Me.cbtCancelExternalFile)
        Me.StackPanel6.Controls.Add(Me.lblEnclosedFileInfo)
        Me.StackPanel6.Location = New System.Drawing.Point(0, 291)
        Me.StackPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel6.Name = "StackPanel6"
        Me.TablePanel5.SetRow(Me.StackPanel6, 2)
        Me.StackPanel6.Size = New System.Drawing.Size(540, 43)
        Me.StackPanel6.TabIndex = 3
        '
        'cbtEncloseDocumentFile
        '
        Me.cbtEncloseDocumentFile.ImageOptions.ImageIndex = 14
        Me.cbtEncloseDocumentFile.ImageOptions.ImageList = Me.imlIML
        Me.cbtEncloseDocumentFile.Location = New System.Drawing.Point(4, 7)
        Me.cbtEncloseDocumentFile.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEncloseDocumentFile.Name = "cbtEncloseDocumentFile"
        Me.cbtEncloseDocumentFile.Size = New System.Drawing.Size(185, 28)
        Me.cbtEncloseDocumentFile.TabIndex = 4
        Me.cbtEncloseDocumentFile.Text = "Enclose external report file"
        '
        'cbtViewExternalReportFile
        '
        Me.cbtViewExternalReportFile.ImageOptions.Image = My.Resources.Resources.Info_16
        Me.cbtViewExternalReportFile.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.cbtViewExternalReportFile.Location = New System.Drawing.Point(195, 7)
        Me.cbtViewExternalReportFile.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtViewExternalReportFile.Name = "cbtViewExternalReportFile"
        Me.cbtViewExternalReportFile.Size = New System.Drawing.Size(27, 28)
        Me.cbtViewExternalReportFile.TabIndex = 5
        Me.cbtViewExternalReportFile.ToolTip = "View enclosed external file"
        Me.cbtViewExternalReportFile.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtCancelExternalFile
        '
        Me.cbtCancelExternalFile.ImageOptions.ImageIndex = 15
        Me.cbtCancelExternalFile.ImageOptions.ImageList = Me.imlIML
        Me.cbtCancelExternalFile.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.cbtCancelExternalFile.Location = New System.Drawing.Point(226, 7)
        Me.cbtCancelExternalFile.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtCancelExternalFile.Name = "cbtCancelExternalFile"
        Me.cbtCancelExternalFile.Size = New System.Drawing.Size(27, 28)
        Me.cbtCancelExternalFile.TabIndex = 52
        Me.cbtCancelExternalFile.ToolTip = "Cancel enclose external file"
        Me.cbtCancelExternalFile.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'lblEnclosedFileInfo
        '
        Me.lblEnclosedFileInfo.Appearance.Options.UseTextOptions = True
        Me.lblEnclosedFileInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblEnclosedFileInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblEnclosedFileInfo.Location = New System.Drawing.Point(259, 13)
        Me.lblEnclosedFileInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.lblEnclosedFileInfo.Name = "lblEnclosedFileInfo"
        Me.lblEnclosedFileInfo.Size = New System.Drawing.Size(273, 16)
        Me.lblEnclosedFileInfo.TabIndex = 148
        Me.lblEnclosedFileInfo.Text = "Not enclosed:"
        '
        'StackPanel5
        '
        Me.TablePanel5.SetColumn(Me.StackPanel5, 0)
        Me.StackPanel5.Controls.Add(Me.txtTitle)
        Me.StackPanel5.Controls.Add(Me.cbtChangeComponent)
        Me.StackPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel5.Location = New System.Drawing.Point(3, 3)
        Me.StackPanel5.Name = "StackPanel5"
        Me.TablePanel5.SetRow(Me.StackPanel5, 0)
        Me.StackPanel5.Size = New System.Drawing.Size(534, 30)
        Me.StackPanel5.TabIndex = 0
        '
        'cbtChangeComponent
        '
        Me.cbtChangeComponent.ImageOptions.Image = My.Resources.Resources.Wheel_16
        Me.cbtChangeComponent.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.cbtChangeComponent.Location = New System.Drawing.Point(506, 4)
        Me.cbtChangeComponent.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtChangeComponent.Name = "cbtChangeComponent"
        Me.cbtChangeComponent.Size = New System.Drawing.Size(22, 22)
        Me.cbtChangeComponent.TabIndex = 49
        Me.cbtChangeComponent.ToolTip = "Change component for single report"
        Me.cbtChangeComponent.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'PanelControl1
        '
        Me.TablePanel4.SetColumn(Me.PanelControl1, 0)
        Me.PanelControl1.Controls.Add(Me.txtlblNumber)
        Me.PanelControl1.Controls.Add(Me.dtpDate)
        Me.PanelControl1.Controls.Add(Me.spinRunHours)
        Me.PanelControl1.Controls.Add(Me.spinPercentCompleted)
        Me.PanelControl1.Controls.Add(Me.gboxAutomation)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.TablePanel4.SetRow(Me.PanelControl1, 0)
        Me.PanelControl1.Size = New System.Drawing.Size(200, 365)
        Me.PanelControl1.TabIndex = 0
        '
        'dtpDate
        '
        Me.dtpDate.EditValue = Nothing
        Me.dtpDate.Location = New System.Drawing.Point(5, 30)
        Me.dtpDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Properties.AdvancedModeOptions.Label = "Report date"
        Me.dtpDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpDate.Size = New System.Drawing.Size(190, 40)
        Me.dtpDate.TabIndex = 3
        '
        'spinRunHours
        '
        Me.spinRunHours.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinRunHours.Location = New System.Drawing.Point(5, 74)
        Me.spinRunHours.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinRunHours.Name = "spinRunHours"
        Me.spinRunHours.Properties.AdvancedModeOptions.Label = "Run hours"
        Me.spinRunHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinRunHours.Properties.IsFloatValue = False
        Me.spinRunHours.Properties.MaskSettings.Set("mask", "N00")
        Me.spinRunHours.Properties.MaxLength = 6
        Me.spinRunHours.Properties.MaxValue = New Decimal(New Integer() {300000, 0, 0, 0})
        Me.spinRunHours.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinRunHours.Size = New System.Drawing.Size(190, 40)
        Me.spinRunHours.TabIndex = 4
        '
        'spinPercentCompleted
        '
        Me.spinPercentCompleted.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinPercentCompleted.Location = New System.Drawing.Point(5, 118)
        Me.spinPercentCompleted.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinPercentCompleted.Name = "spinPercentCompleted"
        Me.spinPercentCompleted.Properties.AdvancedModeOptions.Label = "Cpompletion percent"
        Me.spinPercentCompleted.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinPercentCompleted.Properties.IsFloatValue = False
        Me.spinPercentCompleted.Properties.MaskSettings.Set("mask", "N00")
        Me.spinPercentCompleted.Properties.MaxLength = 3
        Me.spinPercentCompleted.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.spinPercentCompleted.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinPercentCompleted.Size = New System.Drawing.Size(190, 40)
        Me.spinPercentCompleted.TabIndex = 5
        '
        'gboxAutomation
        '
        Me.gboxAutomation.Controls.Add(Me.txtlblAPNCode)
        Me.gboxAutomation.Controls.Add(Me.spinAPNValue)
        Me.gboxAutomation.Controls.Add(Me.cmbAPNResult)
        Me.gboxAutomation.Location = New System.Drawing.Point(5, 164)
        Me.gboxAutomation.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxAutomation.Name = "gboxAutomation"
        Me.gboxAutomation.Size = New System.Drawing.Size(190, 164)
        Me.gboxAutomation.TabIndex = 6
        Me.gboxAutomation.Text = "Automation / megatest"
        '
        'spinAPNValue
        '
        Me.spinAPNValue.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinAPNValue.Location = New System.Drawing.Point(5, 74)
        Me.spinAPNValue.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinAPNValue.Name = "spinAPNValue"
        Me.spinAPNValue.Properties.AdvancedModeOptions.Label = "Test value"
        Me.spinAPNValue.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.spinAPNValue.Properties.Appearance.Options.UseTextOptions = True
        Me.spinAPNValue.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinAPNValue.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinAPNValue.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinAPNValue.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.spinAPNValue.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinAPNValue.Properties.MaskSettings.Set("mask", "n2")
        Me.spinAPNValue.Properties.MaskSettings.Set("showPlaceholders", False)
        Me.spinAPNValue.Properties.MaxLength = 8
        Me.spinAPNValue.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.spinAPNValue.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinAPNValue.Size = New System.Drawing.Size(180, 40)
        Me.spinAPNValue.TabIndex = 1
        Me.spinAPNValue.ToolTip = "Automation test value"
        '
        'cmbAPNResult
        '
        Me.cmbAPNResult.EditValue = ""
        Me.cmbAPNResult.Location = New System.Drawing.Point(5, 118)
        Me.cmbAPNResult.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbAPNResult.Name = "cmbAPNResult"
        Me.cmbAPNResult.Properties.AdvancedModeOptions.Label = "Test result"
        Me.cmbAPNResult.Properties.Appearance.Options.UseTextOptions = True
        Me.cmbAPNResult.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmbAPNResult.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAPNResult.Properties.CaseSensitiveSearch = True
        Me.cmbAPNResult.Properties.DropDownRows = 10
        Me.cmbAPNResult.Properties.Items.AddRange(New Object() {"", "Passed", "Not passed", "Not tested"})
        Me.cmbAPNResult.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbAPNResult.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbAPNResult.Size = New System.Drawing.Size(180, 40)
        Me.cmbAPNResult.TabIndex = 2
        Me.cmbAPNResult.ToolTip = "Automation test result"
        '
        'gboxAdvancedReport
        '
        Me.TablePanel1.SetColumn(Me.gboxAdvancedReport, 0)
        Me.gboxAdvancedReport.Controls.Add(Me.TablePanel2)
        Me.gboxAdvancedReport.Location = New System.Drawing.Point(4, 413)
        Me.gboxAdvancedReport.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxAdvancedReport.Name = "gboxAdvancedReport"
        Me.TablePanel1.SetRow(Me.gboxAdvancedReport, 1)
        Me.gboxAdvancedReport.Size = New System.Drawing.Size(750, 104)
        Me.gboxAdvancedReport.TabIndex = 6
        Me.gboxAdvancedReport.Text = "Advanced report required"
        '
        'TablePanel2
        '
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 47.46!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 12.54!)})
        Me.TablePanel2.Controls.Add(Me.TablePanel3)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(2, 28)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(746, 74)
        Me.TablePanel2.TabIndex = 0
        '
        'TablePanel3
        '
        Me.TablePanel2.SetColumn(Me.TablePanel3, 0)
        Me.TablePanel3.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 5.0!)})
        Me.TablePanel3.Controls.Add(Me.StackPanel3)
        Me.TablePanel3.Controls.Add(Me.StackPanel2)
        Me.TablePanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel3.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel3.Name = "TablePanel3"
        Me.TablePanel2.SetRow(Me.TablePanel3, 0)
        Me.TablePanel3.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!)})
        Me.TablePanel3.Size = New System.Drawing.Size(590, 74)
        Me.TablePanel3.TabIndex = 0
        '
        'StackPanel3
        '
        Me.TablePanel3.SetColumn(Me.StackPanel3, 0)
        Me.StackPanel3.Controls.Add(Me.chkExchangeAdvancedReport)
        Me.StackPanel3.Location = New System.Drawing.Point(3, 40)
        Me.StackPanel3.Name = "StackPanel3"
        Me.TablePanel3.SetRow(Me.StackPanel3, 1)
        Me.StackPanel3.Size = New System.Drawing.Size(584, 31)
        Me.StackPanel3.TabIndex = 1
        '
        'chkExchangeAdvancedReport
        '
        Me.chkExchangeAdvancedReport.Location = New System.Drawing.Point(3, 3)
        Me.chkExchangeAdvancedReport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkExchangeAdvancedReport.Name = "chkExchangeAdvancedReport"
        Me.chkExchangeAdvancedReport.Properties.Appearance.Options.UseTextOptions = True
        Me.chkExchangeAdvancedReport.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkExchangeAdvancedReport.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkExchangeAdvancedReport.Properties.Caption = "Replace report scheme for edited"
        Me.chkExchangeAdvancedReport.Size = New System.Drawing.Size(233, 24)
        Me.chkExchangeAdvancedReport.TabIndex = 3
        '
        'StackPanel2
        '
        Me.TablePanel3.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtEncloseAdvancedReport)
        Me.StackPanel2.Controls.Add(Me.cbtViewAdvancedReport)
        Me.StackPanel2.Controls.Add(Me.cbtEditAdvancedReport)
        Me.StackPanel2.Controls.Add(Me.lblAdvancedReportInfo)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.Location = New System.Drawing.Point(3, 3)
        Me.StackPanel2.Name = "StackPanel2"
        Me.TablePanel3.SetRow(Me.StackPanel2, 0)
        Me.StackPanel2.Size = New System.Drawing.Size(584, 31)
        Me.StackPanel2.TabIndex = 0
        '
        'cbtEncloseAdvancedReport
        '
        Me.cbtEncloseAdvancedReport.Appearance.Options.UseTextOptions = True
        Me.cbtEncloseAdvancedReport.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtEncloseAdvancedReport.ImageOptions.ImageIndex = 7
        Me.cbtEncloseAdvancedReport.ImageOptions.ImageList = Me.imlIML
        Me.cbtEncloseAdvancedReport.Location = New System.Drawing.Point(3, 1)
        Me.cbtEncloseAdvancedReport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtEncloseAdvancedReport.Name = "cbtEncloseAdvancedReport"
        Me.cbtEncloseAdvancedReport.Size = New System.Drawing.Size(185, 28)
        Me.cbtEncloseAdvancedReport.TabIndex = 0
        Me.cbtEncloseAdvancedReport.Text = "Enclosed advanced report"
        '
        'cbtViewAdvancedReport
        '
        Me.cbtViewAdvancedReport.ImageOptions.Image = My.Resources.Resources.Info_16
        Me.cbtViewAdvancedReport.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.cbtViewAdvancedReport.Location = New System.Drawing.Point(193, 1)
        Me.cbtViewAdvancedReport.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtViewAdvancedReport.Name = "cbtViewAdvancedReport"
        Me.cbtViewAdvancedReport.Size = New System.Drawing.Size(27, 28)
        Me.cbtViewAdvancedReport.TabIndex = 1
        Me.cbtViewAdvancedReport.ToolTip = "View advanced report details"
        Me.cbtViewAdvancedReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtEditAdvancedReport
        '
        Me.cbtEditAdvancedReport.ImageOptions.Image = My.Resources.Resources.Wheel_16
        Me.cbtEditAdvancedReport.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.cbtEditAdvancedReport.Location = New System.Drawing.Point(224, 1)
        Me.cbtEditAdvancedReport.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtEditAdvancedReport.Name = "cbtEditAdvancedReport"
        Me.cbtEditAdvancedReport.Size = New System.Drawing.Size(27, 28)
        Me.cbtEditAdvancedReport.TabIndex = 2
        Me.cbtEditAdvancedReport.ToolTip = "Edit advanced report details"
        Me.cbtEditAdvancedReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'lblAdvancedReportInfo
        '
        Me.lblAdvancedReportInfo.Appearance.Options.UseTextOptions = True
        Me.lblAdvancedReportInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblAdvancedReportInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblAdvancedReportInfo.Location = New System.Drawing.Point(257, 7)
        Me.lblAdvancedReportInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.lblAdvancedReportInfo.Name = "lblAdvancedReportInfo"
        Me.lblAdvancedReportInfo.Size = New System.Drawing.Size(163, 16)
        Me.lblAdvancedReportInfo.TabIndex = 147
        Me.lblAdvancedReportInfo.Text = "Not enclosed:"
        '
        'gboxConfirm
        '
        Me.gboxConfirm.CaptionImageOptions.Image = My.Resources.Resources.UserGreen_16
        Me.TablePanel1.SetColumn(Me.gboxConfirm, 0)
        Me.gboxConfirm.Controls.Add(Me.LabelControl10)
        Me.gboxConfirm.Controls.Add(Me.chkConfirmReport)
        Me.gboxConfirm.Controls.Add(Me.txtlblConfirmedBy)
        Me.gboxConfirm.Location = New System.Drawing.Point(4, 525)
        Me.gboxConfirm.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxConfirm.Name = "gboxConfirm"
        Me.TablePanel1.SetRow(Me.gboxConfirm, 2)
        Me.gboxConfirm.Size = New System.Drawing.Size(750, 72)
        Me.gboxConfirm.TabIndex = 1
        Me.gboxConfirm.Text = "Report confirmation"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl10.Location = New System.Drawing.Point(152, 45)
        Me.LabelControl10.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(40, 16)
        Me.LabelControl10.TabIndex = 151
        Me.LabelControl10.Text = "by:"
        '
        'chkConfirmReport
        '
        Me.chkConfirmReport.Location = New System.Drawing.Point(8, 41)
        Me.chkConfirmReport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkConfirmReport.Name = "chkConfirmReport"
        Me.chkConfirmReport.Properties.Appearance.Options.UseTextOptions = True
        Me.chkConfirmReport.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkConfirmReport.Properties.Caption = "Confirm report"
        Me.chkConfirmReport.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.chkConfirmReport.Size = New System.Drawing.Size(119, 24)
        Me.chkConfirmReport.TabIndex = 0
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(578, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(670, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'cbtReportLog
        '
        Me.cbtReportLog.Appearance.Options.UseTextOptions = True
        Me.cbtReportLog.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtReportLog.ImageOptions.ImageIndex = 9
        Me.cbtReportLog.ImageOptions.ImageList = Me.imlIML
        Me.cbtReportLog.Location = New System.Drawing.Point(168, 11)
        Me.cbtReportLog.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtReportLog.Name = "cbtReportLog"
        Me.cbtReportLog.Size = New System.Drawing.Size(155, 28)
        Me.cbtReportLog.TabIndex = 2
        Me.cbtReportLog.Text = "Report changes log"
        Me.cbtReportLog.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtPrintReport
        '
        Me.cbtPrintReport.Appearance.Options.UseTextOptions = True
        Me.cbtPrintReport.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtPrintReport.ImageOptions.ImageIndex = 0
        Me.cbtPrintReport.ImageOptions.ImageList = Me.imlIML
        Me.cbtPrintReport.Location = New System.Drawing.Point(329, 11)
        Me.cbtPrintReport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtPrintReport.Name = "cbtPrintReport"
        Me.cbtPrintReport.Size = New System.Drawing.Size(155, 28)
        Me.cbtPrintReport.TabIndex = 3
        Me.cbtPrintReport.Text = "Print report"
        Me.cbtPrintReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'dlgEncloseFile
        '
        Me.dlgEncloseFile.FileName = "Enclose external report file"
        Me.dlgEncloseFile.Filter = "External report file (*.*)|*.*"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.tlpanBaseBoth)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(765, 717)
        Me.tabpanBase.TabIndex = 13
        '
        'tlpanBaseBoth
        '
        Me.tabpanBase.SetColumn(Me.tlpanBaseBoth, 0)
        Me.tlpanBaseBoth.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 757.9597!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 27.64!)})
        Me.tlpanBaseBoth.Controls.Add(Me.gboxAdvancedReportEdit)
        Me.tlpanBaseBoth.Controls.Add(Me.TablePanel1)
        Me.tlpanBaseBoth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpanBaseBoth.Location = New System.Drawing.Point(3, 63)
        Me.tlpanBaseBoth.Name = "tlpanBaseBoth"
        Me.tabpanBase.SetRow(Me.tlpanBaseBoth, 1)
        Me.tlpanBaseBoth.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.tlpanBaseBoth.Size = New System.Drawing.Size(759, 601)
        Me.tlpanBaseBoth.TabIndex = 14
        '
        'gboxAdvancedReportEdit
        '
        Me.gboxAdvancedReportEdit.CaptionImageOptions.Image = My.Resources.Resources.DocAdvanced_16
        Me.tlpanBaseBoth.SetColumn(Me.gboxAdvancedReportEdit, 1)
        Me.gboxAdvancedReportEdit.Controls.Add(Me.tabpanAdvancedReportInternal)
        Me.gboxAdvancedReportEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxAdvancedReportEdit.Location = New System.Drawing.Point(0, 0)
        Me.gboxAdvancedReportEdit.Name = "gboxAdvancedReportEdit"
        Me.tlpanBaseBoth.SetRow(Me.gboxAdvancedReportEdit, 0)
        Me.gboxAdvancedReportEdit.Size = New System.Drawing.Size(0, 0)
        Me.gboxAdvancedReportEdit.TabIndex = 14
        Me.gboxAdvancedReportEdit.Text = "Advanced report edit"
        '
        'tabpanAdvancedReportInternal
        '
        Me.tabpanAdvancedReportInternal.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanAdvancedReportInternal.Controls.Add(Me.docviewAdvancedReportEdit)
        Me.tabpanAdvancedReportInternal.Controls.Add(Me.StackPanel4)
        Me.tabpanAdvancedReportInternal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanAdvancedReportInternal.Location = New System.Drawing.Point(0, 27)
        Me.tabpanAdvancedReportInternal.Margin = New System.Windows.Forms.Padding(0)
        Me.tabpanAdvancedReportInternal.Name = "tabpanAdvancedReportInternal"
        Me.tabpanAdvancedReportInternal.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 522.7997!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 37.99999!)})
        Me.tabpanAdvancedReportInternal.Size = New System.Drawing.Size(0, 0)
        Me.tabpanAdvancedReportInternal.TabIndex = 0
        '
        'docviewAdvancedReportEdit
        '
        Me.docviewAdvancedReportEdit.AutoScroll = True
        Me.tabpanAdvancedReportInternal.SetColumn(Me.docviewAdvancedReportEdit, 0)
        Me.docviewAdvancedReportEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.docviewAdvancedReportEdit.IsMetric = True
        Me.docviewAdvancedReportEdit.Location = New System.Drawing.Point(0, 0)
        Me.docviewAdvancedReportEdit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.docviewAdvancedReportEdit.Name = "docviewAdvancedReportEdit"
        Me.tabpanAdvancedReportInternal.SetRow(Me.docviewAdvancedReportEdit, 0)
        Me.docviewAdvancedReportEdit.ShowPageMargins = False
        Me.docviewAdvancedReportEdit.Size = New System.Drawing.Size(0, 0)
        Me.docviewAdvancedReportEdit.TabIndex = 3
        '
        'StackPanel4
        '
        Me.tabpanAdvancedReportInternal.SetColumn(Me.StackPanel4, 0)
        Me.StackPanel4.Controls.Add(Me.cbtExportAdvancedReport)
        Me.StackPanel4.Controls.Add(Me.cbtPrintAdvancedReport)
        Me.StackPanel4.Controls.Add(Me.SeparatorControl2)
        Me.StackPanel4.Controls.Add(Me.cbtZoomReset)
        Me.StackPanel4.Controls.Add(Me.cbtZoomOut)
        Me.StackPanel4.Controls.Add(Me.cbtZoomIn)
        Me.StackPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel4.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel4.Location = New System.Drawing.Point(0, 0)
        Me.StackPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel4.Name = "StackPanel4"
        Me.tabpanAdvancedReportInternal.SetRow(Me.StackPanel4, 1)
        Me.StackPanel4.Size = New System.Drawing.Size(0, 0)
        Me.StackPanel4.TabIndex = 0
        '
        'cbtExportAdvancedReport
        '
        Me.cbtExportAdvancedReport.ImageOptions.SvgImage = CType(resources.GetObject("cbtExportAdvancedReport.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtExportAdvancedReport.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtExportAdvancedReport.Location = New System.Drawing.Point(-86, -13)
        Me.cbtExportAdvancedReport.Margin = New System.Windows.Forms.Padding(3, 2, 0, 2)
        Me.cbtExportAdvancedReport.Name = "cbtExportAdvancedReport"
        Me.cbtExportAdvancedReport.Size = New System.Drawing.Size(86, 27)
        Me.cbtExportAdvancedReport.TabIndex = 4
        Me.cbtExportAdvancedReport.Text = "Export"
        Me.cbtExportAdvancedReport.ToolTip = "Shows export advanced report dialog"
        '
        'cbtPrintAdvancedReport
        '
        Me.cbtPrintAdvancedReport.Appearance.Options.UseTextOptions = True
        Me.cbtPrintAdvancedReport.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cbtPrintAdvancedReport.ImageOptions.ImageIndex = 0
        Me.cbtPrintAdvancedReport.ImageOptions.ImageList = Me.imlIML
        Me.cbtPrintAdvancedReport.Location = New System.Drawing.Point(-178, -13)
        Me.cbtPrintAdvancedReport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtPrintAdvancedReport.Name = "cbtPrintAdvancedReport"
        Me.cbtPrintAdvancedReport.Size = New System.Drawing.Size(86, 27)
        Me.cbtPrintAdvancedReport.TabIndex = 3
        Me.cbtPrintAdvancedReport.Text = "Print"
        Me.cbtPrintAdvancedReport.ToolTipTitle = "Shows print advanced report dialog"
        '
        'SeparatorControl2
        '
        Me.SeparatorControl2.Location = New System.Drawing.Point(-266, -11)
        Me.SeparatorControl2.Name = "SeparatorControl2"
        Me.SeparatorControl2.Size = New System.Drawing.Size(82, 23)
        Me.SeparatorControl2.TabIndex = 11
        '
        'cbtZoomReset
        '
        Me.cbtZoomReset.Appearance.Options.UseTextOptions = True
        Me.cbtZoomReset.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cbtZoomReset.ImageOptions.ImageIndex = 0
        Me.cbtZoomReset.ImageOptions.ImageList = Me.imlIML
        Me.cbtZoomReset.ImageOptions.SvgImage = CType(resources.GetObject("cbtZoomReset.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtZoomReset.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtZoomReset.Location = New System.Drawing.Point(-299, -13)
        Me.cbtZoomReset.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtZoomReset.Name = "cbtZoomReset"
        Me.cbtZoomReset.Size = New System.Drawing.Size(27, 27)
        Me.cbtZoomReset.TabIndex = 2
        Me.cbtZoomReset.ToolTipTitle = "Reset zoom to oryginal size"
        '
        'cbtZoomOut
        '
        Me.cbtZoomOut.Appearance.Options.UseTextOptions = True
        Me.cbtZoomOut.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cbtZoomOut.ImageOptions.ImageIndex = 0
        Me.cbtZoomOut.ImageOptions.ImageList = Me.imlIML
        Me.cbtZoomOut.ImageOptions.SvgImage = CType(resources.GetObject("cbtZoomOut.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtZoomOut.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtZoomOut.Location = New System.Drawing.Point(-332, -13)
        Me.cbtZoomOut.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtZoomOut.Name = "cbtZoomOut"
        Me.cbtZoomOut.Size = New System.Drawing.Size(27, 27)
        Me.cbtZoomOut.TabIndex = 1
        Me.cbtZoomOut.ToolTipTitle = "Zoom out advanced report"
        '
        'cbtZoomIn
        '
        Me.cbtZoomIn.Appearance.Options.UseTextOptions = True
        Me.cbtZoomIn.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cbtZoomIn.ImageOptions.ImageIndex = 0
        Me.cbtZoomIn.ImageOptions.ImageList = Me.imlIML
        Me.cbtZoomIn.ImageOptions.SvgImage = CType(resources.GetObject("cbtZoomIn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtZoomIn.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtZoomIn.Location = New System.Drawing.Point(-365, -13)
        Me.cbtZoomIn.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtZoomIn.Name = "cbtZoomIn"
        Me.cbtZoomIn.Size = New System.Drawing.Size(27, 27)
        Me.cbtZoomIn.TabIndex = 0
        Me.cbtZoomIn.ToolTipTitle = "Zoom in advanced report"
        '
        'TablePanel1
        '
        Me.tlpanBaseBoth.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxAdvancedReport)
        Me.TablePanel1.Controls.Add(Me.gboxReport)
        Me.TablePanel1.Controls.Add(Me.gboxConfirm)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.MinimumSize = New System.Drawing.Size(758, 491)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tlpanBaseBoth.SetRow(Me.TablePanel1, 0)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 408.3994!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 112.3988!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 80.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(758, 601)
        Me.TablePanel1.TabIndex = 13
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel1.Controls.Add(Me.cbtPrintReport)
        Me.StackPanel1.Controls.Add(Me.cbtReportLog)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 667)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(765, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(490, 13)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(82, 23)
        Me.SeparatorControl1.TabIndex = 4
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgExportAdvancedReport
        '
        Me.dlgExportAdvancedReport.Filter = "CSV format|*.csv|DOCX Word format|*.docx|HTML format|*.html|JPG image|*.jpg|MHT f" &
    "ormat|*.mht|PDF format|*.pdf|RTF format|*.rtf|XSLX Excel format|*.xslx"
        Me.dlgExportAdvancedReport.FilterIndex = 6
        Me.dlgExportAdvancedReport.Title = "Export advanced report"
        '
        'dlgJobReportNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(765, 717)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("dlgJobReportNewEdit.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(767, 757)
        Me.Name = "dlgJobReportNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "dlgJobReportNewEdit"
        CType(Me.txtlblNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblReportedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblConfirmedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblAPNCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxReport.ResumeLayout(False)
        CType(Me.TablePanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel4.ResumeLayout(False)
        CType(Me.TablePanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel5.ResumeLayout(False)
        CType(Me.StackPanel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel7.ResumeLayout(False)
        Me.StackPanel7.PerformLayout()
        CType(Me.StackPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel6.ResumeLayout(False)
        Me.StackPanel6.PerformLayout()
        CType(Me.StackPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel5.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.dtpDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinRunHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinPercentCompleted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxAutomation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAutomation.ResumeLayout(False)
        CType(Me.spinAPNValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAPNResult.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxAdvancedReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAdvancedReport.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.TablePanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel3.ResumeLayout(False)
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel3.ResumeLayout(False)
        CType(Me.chkExchangeAdvancedReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        Me.StackPanel2.PerformLayout()
        CType(Me.gboxConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxConfirm.ResumeLayout(False)
        CType(Me.chkConfirmReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.tlpanBaseBoth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpanBaseBoth.ResumeLayout(False)
        CType(Me.gboxAdvancedReportEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAdvancedReportEdit.ResumeLayout(False)
        CType(Me.tabpanAdvancedReportInternal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanAdvancedReportInternal.ResumeLayout(False)
        CType(Me.StackPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel4.ResumeLayout(False)
        CType(Me.SeparatorControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
