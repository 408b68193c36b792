<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgETSReport
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxDateSelector = New DevExpress.XtraEditors.GroupControl()
        Me.dtpFinalDate = New DevExpress.XtraEditors.DateEdit()
        Me.dtpInitialDate = New DevExpress.XtraEditors.DateEdit()
        Me.cbtLastMonth = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtThisYear = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtLastYear = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtResetDateTime = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxAdditionalSelector = New DevExpress.XtraEditors.GroupControl()
        Me.tabpanVoyageRange = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxChartererVoyageNumbers = New DevExpress.XtraEditors.GroupControl()
        Me.cmbToCVNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFromCVNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.chkACChartererVoyageNo = New DevExpress.XtraEditors.CheckEdit()
        Me.gboxOwnerVoyageNumbers = New DevExpress.XtraEditors.GroupControl()
        Me.cmbToOVNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFromOVNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.chkACOwnerVoyageNo = New DevExpress.XtraEditors.CheckEdit()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtShowReport = New DevExpress.XtraEditors.SimpleButton()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtmemHeader = New DevExpress.XtraEditors.MemoExEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtmemRemarks = New DevExpress.XtraEditors.MemoExEdit()
        Me.gboxComments = New DevExpress.XtraEditors.GroupControl()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.gboxDateSelector, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDateSelector.SuspendLayout()
        CType(Me.dtpFinalDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFinalDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInitialDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInitialDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxAdditionalSelector, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAdditionalSelector.SuspendLayout()
        CType(Me.tabpanVoyageRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanVoyageRange.SuspendLayout()
        CType(Me.gboxChartererVoyageNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxChartererVoyageNumbers.SuspendLayout()
        CType(Me.cmbToCVNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFromCVNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkACChartererVoyageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxOwnerVoyageNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOwnerVoyageNumbers.SuspendLayout()
        CType(Me.cmbToOVNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFromOVNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkACOwnerVoyageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtmemHeader.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtmemRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxComments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxComments.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel2)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 46.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(562, 689)
        Me.tabpanBase.TabIndex = 9
        '
        'TablePanel2
        '
        Me.tabpanBase.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel2.Controls.Add(Me.gboxComments)
        Me.TablePanel2.Controls.Add(Me.gboxDateSelector)
        Me.TablePanel2.Controls.Add(Me.gboxAdditionalSelector)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.tabpanBase.SetRow(Me.TablePanel2, 1)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 188.4002!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 294.7999!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(562, 583)
        Me.TablePanel2.TabIndex = 1
        '
        'gboxDateSelector
        '
        Me.gboxDateSelector.Controls.Add(Me.dtpFinalDate)
        Me.gboxDateSelector.Controls.Add(Me.dtpInitialDate)
        Me.gboxDateSelector.Controls.Add(Me.cbtLastMonth)
        Me.gboxDateSelector.Controls.Add(Me.cbtThisYear)
        Me.gboxDateSelector.Controls.Add(Me.cbtLastYear)
        Me.gboxDateSelector.Controls.Add(Me.cbtResetDateTime)
        Me.gboxDateSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDateSelector.Location = New System.Drawing.Point(4, 4)
        Me.gboxDateSelector.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDateSelector.Name = "gboxDateSelector"
        Me.gboxDateSelector.Size = New System.Drawing.Size(556, 180)
        Me.gboxDateSelector.TabIndex = 1
        Me.gboxDateSelector.Text = "Date range"
        '
        'dtpFinalDate
        '
        Me.dtpFinalDate.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpFinalDate.Location = New System.Drawing.Point(124, 30)
        Me.dtpFinalDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFinalDate.Name = "dtpFinalDate"
        Me.dtpFinalDate.Properties.AdvancedModeOptions.Label = "Final date"
        Me.dtpFinalDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpFinalDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtpFinalDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpFinalDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpFinalDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpFinalDate.Size = New System.Drawing.Size(112, 40)
        Me.dtpFinalDate.TabIndex = 1
        '
        'dtpInitialDate
        '
        Me.dtpInitialDate.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpInitialDate.Location = New System.Drawing.Point(6, 30)
        Me.dtpInitialDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpInitialDate.Name = "dtpInitialDate"
        Me.dtpInitialDate.Properties.AdvancedModeOptions.Label = "Initial date"
        Me.dtpInitialDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpInitialDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtpInitialDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpInitialDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpInitialDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpInitialDate.Size = New System.Drawing.Size(112, 40)
        Me.dtpInitialDate.TabIndex = 0
        '
        'cbtLastMonth
        '
        Me.cbtLastMonth.Location = New System.Drawing.Point(6, 76)
        Me.cbtLastMonth.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLastMonth.Name = "cbtLastMonth"
        Me.cbtLastMonth.Size = New System.Drawing.Size(108, 27)
        Me.cbtLastMonth.TabIndex = 3
        Me.cbtLastMonth.Text = "Last month"
        '
        'cbtThisYear
        '
        Me.cbtThisYear.Location = New System.Drawing.Point(6, 109)
        Me.cbtThisYear.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtThisYear.Name = "cbtThisYear"
        Me.cbtThisYear.Size = New System.Drawing.Size(108, 27)
        Me.cbtThisYear.TabIndex = 4
        Me.cbtThisYear.Text = "This year"
        '
        'cbtLastYear
        '
        Me.cbtLastYear.Location = New System.Drawing.Point(122, 109)
        Me.cbtLastYear.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLastYear.Name = "cbtLastYear"
        Me.cbtLastYear.Size = New System.Drawing.Size(108, 27)
        Me.cbtLastYear.TabIndex = 5
        Me.cbtLastYear.Text = "Last year"
        '
        'cbtResetDateTime
        '
        Me.cbtResetDateTime.Location = New System.Drawing.Point(6, 144)
        Me.cbtResetDateTime.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtResetDateTime.Name = "cbtResetDateTime"
        Me.cbtResetDateTime.Size = New System.Drawing.Size(224, 27)
        Me.cbtResetDateTime.TabIndex = 6
        Me.cbtResetDateTime.Text = "Reset to full date scope"
        '
        'gboxAdditionalSelector
        '
        Me.TablePanel2.SetColumn(Me.gboxAdditionalSelector, 0)
        Me.gboxAdditionalSelector.Controls.Add(Me.tabpanVoyageRange)
        Me.gboxAdditionalSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxAdditionalSelector.Location = New System.Drawing.Point(4, 192)
        Me.gboxAdditionalSelector.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxAdditionalSelector.Name = "gboxAdditionalSelector"
        Me.TablePanel2.SetRow(Me.gboxAdditionalSelector, 1)
        Me.gboxAdditionalSelector.Size = New System.Drawing.Size(554, 287)
        Me.gboxAdditionalSelector.TabIndex = 2
        Me.gboxAdditionalSelector.Text = "Voyage range"
        '
        'tabpanVoyageRange
        '
        Me.tabpanVoyageRange.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanVoyageRange.Controls.Add(Me.gboxChartererVoyageNumbers)
        Me.tabpanVoyageRange.Controls.Add(Me.chkACChartererVoyageNo)
        Me.tabpanVoyageRange.Controls.Add(Me.gboxOwnerVoyageNumbers)
        Me.tabpanVoyageRange.Controls.Add(Me.chkACOwnerVoyageNo)
        Me.tabpanVoyageRange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanVoyageRange.Location = New System.Drawing.Point(2, 28)
        Me.tabpanVoyageRange.Name = "tabpanVoyageRange"
        Me.tabpanVoyageRange.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 30.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 30.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.tabpanVoyageRange.Size = New System.Drawing.Size(550, 257)
        Me.tabpanVoyageRange.TabIndex = 0
        '
        'gboxChartererVoyageNumbers
        '
        Me.tabpanVoyageRange.SetColumn(Me.gboxChartererVoyageNumbers, 0)
        Me.gboxChartererVoyageNumbers.Controls.Add(Me.cmbToCVNumber)
        Me.gboxChartererVoyageNumbers.Controls.Add(Me.cmbFromCVNumber)
        Me.gboxChartererVoyageNumbers.Controls.Add(Me.LabelControl7)
        Me.gboxChartererVoyageNumbers.Controls.Add(Me.LabelControl8)
        Me.gboxChartererVoyageNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxChartererVoyageNumbers.Enabled = False
        Me.gboxChartererVoyageNumbers.Location = New System.Drawing.Point(4, 163)
        Me.gboxChartererVoyageNumbers.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxChartererVoyageNumbers.Name = "gboxChartererVoyageNumbers"
        Me.tabpanVoyageRange.SetRow(Me.gboxChartererVoyageNumbers, 3)
        Me.gboxChartererVoyageNumbers.Size = New System.Drawing.Size(542, 90)
        Me.gboxChartererVoyageNumbers.TabIndex = 7
        Me.gboxChartererVoyageNumbers.Text = "Charterer voyages numbers"
        '
        'cmbToCVNumber
        '
        Me.cmbToCVNumber.Location = New System.Drawing.Point(169, 61)
        Me.cmbToCVNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbToCVNumber.Name = "cmbToCVNumber"
        Me.cmbToCVNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cmbToCVNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbToCVNumber.Size = New System.Drawing.Size(140, 22)
        Me.cmbToCVNumber.TabIndex = 1
        '
        'cmbFromCVNumber
        '
        Me.cmbFromCVNumber.Location = New System.Drawing.Point(169, 32)
        Me.cmbFromCVNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFromCVNumber.Name = "cmbFromCVNumber"
        Me.cmbFromCVNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cmbFromCVNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbFromCVNumber.Size = New System.Drawing.Size(140, 22)
        Me.cmbFromCVNumber.TabIndex = 0
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(20, 64)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl7.TabIndex = 17
        Me.LabelControl7.Text = "To voyage number:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(18, 35)
        Me.LabelControl8.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl8.TabIndex = 16
        Me.LabelControl8.Text = "From voyage number:"
        '
        'chkACChartererVoyageNo
        '
        Me.tabpanVoyageRange.SetColumn(Me.chkACChartererVoyageNo, 0)
        Me.chkACChartererVoyageNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkACChartererVoyageNo.Location = New System.Drawing.Point(3, 132)
        Me.chkACChartererVoyageNo.Name = "chkACChartererVoyageNo"
        Me.chkACChartererVoyageNo.Properties.Caption = "Additional criteria Charterer voyage numbers"
        Me.tabpanVoyageRange.SetRow(Me.chkACChartererVoyageNo, 2)
        Me.chkACChartererVoyageNo.Size = New System.Drawing.Size(544, 24)
        Me.chkACChartererVoyageNo.TabIndex = 7
        '
        'gboxOwnerVoyageNumbers
        '
        Me.tabpanVoyageRange.SetColumn(Me.gboxOwnerVoyageNumbers, 0)
        Me.gboxOwnerVoyageNumbers.Controls.Add(Me.cmbToOVNumber)
        Me.gboxOwnerVoyageNumbers.Controls.Add(Me.cmbFromOVNumber)
        Me.gboxOwnerVoyageNumbers.Controls.Add(Me.LabelControl6)
        Me.gboxOwnerVoyageNumbers.Controls.Add(Me.LabelControl5)
        Me.gboxOwnerVoyageNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxOwnerVoyageNumbers.Enabled = False
        Me.gboxOwnerVoyageNumbers.Location = New System.Drawing.Point(4, 34)
        Me.gboxOwnerVoyageNumbers.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxOwnerVoyageNumbers.Name = "gboxOwnerVoyageNumbers"
        Me.tabpanVoyageRange.SetRow(Me.gboxOwnerVoyageNumbers, 1)
        Me.gboxOwnerVoyageNumbers.Size = New System.Drawing.Size(542, 91)
        Me.gboxOwnerVoyageNumbers.TabIndex = 7
        Me.gboxOwnerVoyageNumbers.Text = "Owner voyages numbers"
        '
        'cmbToOVNumber
        '
        Me.cmbToOVNumber.Location = New System.Drawing.Point(169, 60)
        Me.cmbToOVNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbToOVNumber.Name = "cmbToOVNumber"
        Me.cmbToOVNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cmbToOVNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbToOVNumber.Size = New System.Drawing.Size(141, 22)
        Me.cmbToOVNumber.TabIndex = 1
        '
        'cmbFromOVNumber
        '
        Me.cmbFromOVNumber.Location = New System.Drawing.Point(169, 31)
        Me.cmbFromOVNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFromOVNumber.Name = "cmbFromOVNumber"
        Me.cmbFromOVNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cmbFromOVNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbFromOVNumber.Size = New System.Drawing.Size(141, 22)
        Me.cmbFromOVNumber.TabIndex = 0
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(20, 63)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl6.TabIndex = 15
        Me.LabelControl6.Text = "To voyage number:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(18, 34)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl5.TabIndex = 14
        Me.LabelControl5.Text = "From voyage number:"
        '
        'chkACOwnerVoyageNo
        '
        Me.tabpanVoyageRange.SetColumn(Me.chkACOwnerVoyageNo, 0)
        Me.chkACOwnerVoyageNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkACOwnerVoyageNo.Location = New System.Drawing.Point(3, 3)
        Me.chkACOwnerVoyageNo.Name = "chkACOwnerVoyageNo"
        Me.chkACOwnerVoyageNo.Properties.Caption = "Additional criteria Owner voyage numbers"
        Me.tabpanVoyageRange.SetRow(Me.chkACOwnerVoyageNo, 0)
        Me.chkACOwnerVoyageNo.Size = New System.Drawing.Size(544, 24)
        Me.chkACOwnerVoyageNo.TabIndex = 7
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.StackPanel2)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 643)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(562, 46)
        Me.StackPanel1.TabIndex = 0
        '
        'StackPanel2
        '
        Me.StackPanel2.Controls.Add(Me.cbtCancel)
        Me.StackPanel2.Controls.Add(Me.cbtShowReport)
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(302, 6)
        Me.StackPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.StackPanel2.Size = New System.Drawing.Size(260, 34)
        Me.StackPanel2.TabIndex = 7
        '
        'cbtCancel
        '
        Me.cbtCancel.Location = New System.Drawing.Point(167, 3)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'cbtShowReport
        '
        Me.cbtShowReport.Location = New System.Drawing.Point(73, 3)
        Me.cbtShowReport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowReport.Name = "cbtShowReport"
        Me.cbtShowReport.Size = New System.Drawing.Size(86, 27)
        Me.cbtShowReport.TabIndex = 0
        Me.cbtShowReport.Text = "Show report"
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.panHeader.ColumnCount = 3
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.panHeader.Controls.Add(Me.panCaptions, 1, 0)
        Me.panHeader.Controls.Add(Me.picHeader, 0, 0)
        Me.panHeader.Controls.Add(Me.btnHelp, 2, 0)
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHeader.Location = New System.Drawing.Point(3, 2)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(558, 56)
        Me.panHeader.TabIndex = 0
        '
        'panCaptions
        '
        Me.panCaptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCaptions.ColumnCount = 1
        Me.panCaptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Controls.Add(Me.lblRemarks, 0, 1)
        Me.panCaptions.Controls.Add(Me.lblHeader, 0, 0)
        Me.panCaptions.Location = New System.Drawing.Point(52, 0)
        Me.panCaptions.Margin = New System.Windows.Forms.Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(465, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblRemarks
        '
        Me.lblRemarks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRemarks.Location = New System.Drawing.Point(4, 28)
        Me.lblRemarks.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRemarks.Name = "lblSubheader"
        Me.lblRemarks.Size = New System.Drawing.Size(457, 28)
        Me.lblRemarks.TabIndex = 6
        Me.lblRemarks.Text = "Select range of date for EUA raport"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(457, 18)
        Me.lblHeader.TabIndex = 1
        Me.lblHeader.Text = "EUA summary calculator"
        '
        'picHeader
        '
        Me.picHeader.Image = Global.IXNOVO.My.Resources.Resources.EU_ETS_32
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(4, 5)
        Me.picHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(39, 42)
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Image = Global.IXNOVO.My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(521, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(99, 39)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(69, 16)
        Me.LabelControl1.TabIndex = 30
        Me.LabelControl1.Text = "Header:"
        '
        'txtmemHeader
        '
        Me.txtmemHeader.Location = New System.Drawing.Point(176, 36)
        Me.txtmemHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.txtmemHeader.Name = "txtmemHeader"
        Me.txtmemHeader.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.txtmemHeader.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.LiveResize
        Me.txtmemHeader.Properties.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmemHeader.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtmemHeader.Size = New System.Drawing.Size(374, 22)
        Me.txtmemHeader.TabIndex = 27
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(99, 67)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(69, 16)
        Me.LabelControl4.TabIndex = 29
        Me.LabelControl4.Text = "Remarks:"
        '
        'txtmemRemarks
        '
        Me.txtmemRemarks.Location = New System.Drawing.Point(176, 63)
        Me.txtmemRemarks.Margin = New System.Windows.Forms.Padding(4)
        Me.txtmemRemarks.Name = "txtmemRemarks"
        Me.txtmemRemarks.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.txtmemRemarks.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.LiveResize
        Me.txtmemRemarks.Properties.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmemRemarks.Size = New System.Drawing.Size(374, 22)
        Me.txtmemRemarks.TabIndex = 28
        '
        'gboxComments
        '
        Me.TablePanel2.SetColumn(Me.gboxComments, 0)
        Me.gboxComments.Controls.Add(Me.LabelControl1)
        Me.gboxComments.Controls.Add(Me.txtmemRemarks)
        Me.gboxComments.Controls.Add(Me.txtmemHeader)
        Me.gboxComments.Controls.Add(Me.LabelControl4)
        Me.gboxComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxComments.Location = New System.Drawing.Point(3, 486)
        Me.gboxComments.Name = "gboxComments"
        Me.TablePanel2.SetRow(Me.gboxComments, 2)
        Me.gboxComments.Size = New System.Drawing.Size(556, 94)
        Me.gboxComments.TabIndex = 3
        Me.gboxComments.Text = "Comments"
        '
        'dlgETSReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(562, 689)
        Me.Controls.Add(Me.tabpanBase)
        Me.Name = "dlgETSReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ETS report wizard"
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.gboxDateSelector, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDateSelector.ResumeLayout(False)
        CType(Me.dtpFinalDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFinalDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInitialDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInitialDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxAdditionalSelector, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAdditionalSelector.ResumeLayout(False)
        CType(Me.tabpanVoyageRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanVoyageRange.ResumeLayout(False)
        CType(Me.gboxChartererVoyageNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxChartererVoyageNumbers.ResumeLayout(False)
        CType(Me.cmbToCVNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFromCVNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkACChartererVoyageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxOwnerVoyageNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOwnerVoyageNumbers.ResumeLayout(False)
        CType(Me.cmbToOVNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFromOVNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkACOwnerVoyageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtmemHeader.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtmemRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxComments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxComments.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gboxDateSelector As DevExpress.XtraEditors.GroupControl
    Friend WithEvents dtpFinalDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpInitialDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cbtLastMonth As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtThisYear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtLastYear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtResetDateTime As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxAdditionalSelector As DevExpress.XtraEditors.GroupControl
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtShowReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblRemarks As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    Friend WithEvents tabpanVoyageRange As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents chkACOwnerVoyageNo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents gboxOwnerVoyageNumbers As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbToOVNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFromOVNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkACChartererVoyageNo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents gboxChartererVoyageNumbers As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbToCVNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFromCVNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gboxComments As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtmemHeader As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtmemRemarks As DevExpress.XtraEditors.MemoExEdit
End Class
