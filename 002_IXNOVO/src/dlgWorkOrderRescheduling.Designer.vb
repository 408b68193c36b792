<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgWorkOrderRescheduling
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
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxDueDates = New DevExpress.XtraEditors.GroupControl()
        Me.dtpDueDateEnd = New DevExpress.XtraEditors.DateEdit()
        Me.dtpDeuDateBegin = New DevExpress.XtraEditors.DateEdit()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gboxDueDatesRes = New DevExpress.XtraEditors.GroupControl()
        Me.spinReschedulingValueDateEnd = New DevExpress.XtraEditors.SpinEdit()
        Me.dtpResheduledDateEnd = New DevExpress.XtraEditors.DateEdit()
        Me.spinReschedulingValueDateBegin = New DevExpress.XtraEditors.SpinEdit()
        Me.dtpRescheduledDateBegin = New DevExpress.XtraEditors.DateEdit()
        Me.memtxtReschedulingReason = New DevExpress.XtraEditors.MemoEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.cmbWorkOrderGroup = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkApplyReasonForGroup = New DevExpress.XtraEditors.CheckEdit()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.gboxDueDates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDueDates.SuspendLayout()
        CType(Me.dtpDueDateEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDueDateEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDeuDateBegin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDeuDateBegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDueDatesRes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDueDatesRes.SuspendLayout()
        CType(Me.spinReschedulingValueDateEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpResheduledDateEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpResheduledDateEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinReschedulingValueDateBegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpRescheduledDateBegin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpRescheduledDateBegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memtxtReschedulingReason.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.cmbWorkOrderGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkApplyReasonForGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(402, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(494, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'gboxDueDates
        '
        Me.TablePanel2.SetColumn(Me.gboxDueDates, 0)
        Me.gboxDueDates.Controls.Add(Me.dtpDueDateEnd)
        Me.gboxDueDates.Controls.Add(Me.dtpDeuDateBegin)
        Me.gboxDueDates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDueDates.Location = New System.Drawing.Point(4, 4)
        Me.gboxDueDates.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDueDates.Name = "gboxDueDates"
        Me.TablePanel2.SetRow(Me.gboxDueDates, 0)
        Me.gboxDueDates.Size = New System.Drawing.Size(228, 121)
        Me.gboxDueDates.TabIndex = 1
        Me.gboxDueDates.Text = "Work order due dates"
        '
        'dtpDueDateEnd
        '
        Me.dtpDueDateEnd.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpDueDateEnd.Location = New System.Drawing.Point(5, 74)
        Me.dtpDueDateEnd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDueDateEnd.Name = "dtpDueDateEnd"
        Me.dtpDueDateEnd.Properties.AdvancedModeOptions.Label = "Due date end"
        Me.dtpDueDateEnd.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDueDateEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDueDateEnd.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDueDateEnd.Properties.ReadOnly = True
        Me.dtpDueDateEnd.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpDueDateEnd.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpDueDateEnd.Size = New System.Drawing.Size(128, 40)
        Me.dtpDueDateEnd.TabIndex = 1
        '
        'dtpDeuDateBegin
        '
        Me.dtpDeuDateBegin.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpDeuDateBegin.Location = New System.Drawing.Point(5, 30)
        Me.dtpDeuDateBegin.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDeuDateBegin.Name = "dtpDeuDateBegin"
        Me.dtpDeuDateBegin.Properties.AdvancedModeOptions.Label = "Due date begin"
        Me.dtpDeuDateBegin.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDeuDateBegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDeuDateBegin.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDeuDateBegin.Properties.ReadOnly = True
        Me.dtpDeuDateBegin.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpDeuDateBegin.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpDeuDateBegin.Size = New System.Drawing.Size(128, 40)
        Me.dtpDeuDateBegin.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Silver
        Me.tabpanBase.SetColumn(Me.TableLayoutPanel1, 0)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnHelp, 2, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 2)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.tabpanBase.SetRow(Me.TableLayoutPanel1, 0)
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(583, 56)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblSubheader, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblHeader, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(50, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(497, 56)
        Me.TableLayoutPanel2.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(491, 28)
        Me.lblSubheader.TabIndex = 6
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(489, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage work order basic schedule"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.DifferAdvance_32
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(39, 42)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Image = My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(551, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'gboxDueDatesRes
        '
        Me.TablePanel2.SetColumn(Me.gboxDueDatesRes, 1)
        Me.gboxDueDatesRes.Controls.Add(Me.spinReschedulingValueDateEnd)
        Me.gboxDueDatesRes.Controls.Add(Me.dtpResheduledDateEnd)
        Me.gboxDueDatesRes.Controls.Add(Me.spinReschedulingValueDateBegin)
        Me.gboxDueDatesRes.Controls.Add(Me.dtpRescheduledDateBegin)
        Me.gboxDueDatesRes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDueDatesRes.Location = New System.Drawing.Point(240, 4)
        Me.gboxDueDatesRes.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDueDatesRes.Name = "gboxDueDatesRes"
        Me.TablePanel2.SetRow(Me.gboxDueDatesRes, 0)
        Me.gboxDueDatesRes.Size = New System.Drawing.Size(345, 121)
        Me.gboxDueDatesRes.TabIndex = 2
        Me.gboxDueDatesRes.Text = "Work order rescheduled due dates"
        '
        'spinReschedulingValueDateEnd
        '
        Me.spinReschedulingValueDateEnd.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinReschedulingValueDateEnd.Location = New System.Drawing.Point(140, 74)
        Me.spinReschedulingValueDateEnd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinReschedulingValueDateEnd.Name = "spinReschedulingValueDateEnd"
        Me.spinReschedulingValueDateEnd.Properties.AdvancedModeOptions.Label = "Days"
        Me.spinReschedulingValueDateEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinReschedulingValueDateEnd.Properties.IsFloatValue = False
        Me.spinReschedulingValueDateEnd.Properties.MaskSettings.Set("mask", "N00")
        Me.spinReschedulingValueDateEnd.Properties.ReadOnly = True
        Me.spinReschedulingValueDateEnd.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinReschedulingValueDateEnd.Size = New System.Drawing.Size(80, 40)
        Me.spinReschedulingValueDateEnd.TabIndex = 3
        '
        'dtpResheduledDateEnd
        '
        Me.dtpResheduledDateEnd.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpResheduledDateEnd.Location = New System.Drawing.Point(6, 74)
        Me.dtpResheduledDateEnd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpResheduledDateEnd.Name = "dtpResheduledDateEnd"
        Me.dtpResheduledDateEnd.Properties.AdvancedModeOptions.Label = "Due date end"
        Me.dtpResheduledDateEnd.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpResheduledDateEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpResheduledDateEnd.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpResheduledDateEnd.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpResheduledDateEnd.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpResheduledDateEnd.Size = New System.Drawing.Size(128, 40)
        Me.dtpResheduledDateEnd.TabIndex = 1
        '
        'spinReschedulingValueDateBegin
        '
        Me.spinReschedulingValueDateBegin.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinReschedulingValueDateBegin.Location = New System.Drawing.Point(140, 30)
        Me.spinReschedulingValueDateBegin.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinReschedulingValueDateBegin.Name = "spinReschedulingValueDateBegin"
        Me.spinReschedulingValueDateBegin.Properties.AdvancedModeOptions.Label = "Days"
        Me.spinReschedulingValueDateBegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinReschedulingValueDateBegin.Properties.IsFloatValue = False
        Me.spinReschedulingValueDateBegin.Properties.MaskSettings.Set("mask", "N00")
        Me.spinReschedulingValueDateBegin.Properties.ReadOnly = True
        Me.spinReschedulingValueDateBegin.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinReschedulingValueDateBegin.Size = New System.Drawing.Size(80, 40)
        Me.spinReschedulingValueDateBegin.TabIndex = 2
        '
        'dtpRescheduledDateBegin
        '
        Me.dtpRescheduledDateBegin.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpRescheduledDateBegin.Location = New System.Drawing.Point(6, 30)
        Me.dtpRescheduledDateBegin.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpRescheduledDateBegin.Name = "dtpRescheduledDateBegin"
        Me.dtpRescheduledDateBegin.Properties.AdvancedModeOptions.Label = "Due date begin"
        Me.dtpRescheduledDateBegin.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpRescheduledDateBegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpRescheduledDateBegin.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpRescheduledDateBegin.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpRescheduledDateBegin.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpRescheduledDateBegin.Size = New System.Drawing.Size(128, 40)
        Me.dtpRescheduledDateBegin.TabIndex = 0
        '
        'memtxtReschedulingReason
        '
        Me.memtxtReschedulingReason.EditValue = ""
        Me.memtxtReschedulingReason.Location = New System.Drawing.Point(5, 4)
        Me.memtxtReschedulingReason.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.memtxtReschedulingReason.Name = "memtxtReschedulingReason"
        Me.memtxtReschedulingReason.Properties.AdvancedModeOptions.Label = "Rescheduling reason"
        Me.memtxtReschedulingReason.Properties.MaxLength = 255
        Me.memtxtReschedulingReason.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.memtxtReschedulingReason.Size = New System.Drawing.Size(572, 95)
        Me.memtxtReschedulingReason.TabIndex = 0
        '
        'PanelControl1
        '
        Me.TablePanel1.SetColumn(Me.PanelControl1, 0)
        Me.PanelControl1.Controls.Add(Me.cmbWorkOrderGroup)
        Me.PanelControl1.Controls.Add(Me.chkApplyReasonForGroup)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(4, 244)
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.TablePanel1.SetRow(Me.PanelControl1, 2)
        Me.PanelControl1.Size = New System.Drawing.Size(581, 64)
        Me.PanelControl1.TabIndex = 4
        '
        'cmbWorkOrderGroup
        '
        Me.cmbWorkOrderGroup.EditValue = ""
        Me.cmbWorkOrderGroup.Enabled = False
        Me.cmbWorkOrderGroup.Location = New System.Drawing.Point(4, 33)
        Me.cmbWorkOrderGroup.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbWorkOrderGroup.Name = "cmbWorkOrderGroup"
        Me.cmbWorkOrderGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWorkOrderGroup.Properties.DropDownRows = 10
        Me.cmbWorkOrderGroup.Properties.ImmediatePopup = True
        Me.cmbWorkOrderGroup.Properties.PopupFormMinSize = New System.Drawing.Size(0, 160)
        Me.cmbWorkOrderGroup.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbWorkOrderGroup.Properties.Sorted = True
        Me.cmbWorkOrderGroup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbWorkOrderGroup.Size = New System.Drawing.Size(572, 22)
        Me.cmbWorkOrderGroup.TabIndex = 1
        Me.cmbWorkOrderGroup.ToolTip = "Work order group"
        Me.cmbWorkOrderGroup.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'chkApplyReasonForGroup
        '
        Me.chkApplyReasonForGroup.Location = New System.Drawing.Point(8, 5)
        Me.chkApplyReasonForGroup.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkApplyReasonForGroup.Name = "chkApplyReasonForGroup"
        Me.chkApplyReasonForGroup.Properties.Caption = "Apply rescheduling to all work orders of the group:"
        Me.chkApplyReasonForGroup.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.chkApplyReasonForGroup.Size = New System.Drawing.Size(331, 24)
        Me.chkApplyReasonForGroup.TabIndex = 0
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.TableLayoutPanel1)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(589, 422)
        Me.tabpanBase.TabIndex = 97
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.TablePanel2)
        Me.TablePanel1.Controls.Add(Me.PanelControl2)
        Me.TablePanel1.Controls.Add(Me.PanelControl1)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 129.2001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 110.8001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(589, 312)
        Me.TablePanel1.TabIndex = 1
        '
        'TablePanel2
        '
        Me.TablePanel1.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 24.08!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 35.92!)})
        Me.TablePanel2.Controls.Add(Me.gboxDueDates)
        Me.TablePanel2.Controls.Add(Me.gboxDueDatesRes)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel1.SetRow(Me.TablePanel2, 0)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(589, 129)
        Me.TablePanel2.TabIndex = 6
        '
        'PanelControl2
        '
        Me.TablePanel1.SetColumn(Me.PanelControl2, 0)
        Me.PanelControl2.Controls.Add(Me.memtxtReschedulingReason)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(3, 132)
        Me.PanelControl2.Name = "PanelControl2"
        Me.TablePanel1.SetRow(Me.PanelControl2, 1)
        Me.PanelControl2.Size = New System.Drawing.Size(583, 105)
        Me.PanelControl2.TabIndex = 5
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 372)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(589, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgWorkOrderRescheduling
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 422)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgWorkOrderRescheduling"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change work order schedule"
        CType(Me.gboxDueDates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDueDates.ResumeLayout(False)
        CType(Me.dtpDueDateEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDueDateEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDeuDateBegin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDeuDateBegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDueDatesRes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDueDatesRes.ResumeLayout(False)
        CType(Me.spinReschedulingValueDateEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpResheduledDateEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpResheduledDateEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinReschedulingValueDateBegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpRescheduledDateBegin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpRescheduledDateBegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memtxtReschedulingReason.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.cmbWorkOrderGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkApplyReasonForGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxDueDates As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents gboxDueDatesRes As DevExpress.XtraEditors.GroupControl
    Friend WithEvents memtxtReschedulingReason As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents dtpRescheduledDateBegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpDeuDateBegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents spinReschedulingValueDateBegin As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents dtpDueDateEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents spinReschedulingValueDateEnd As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents dtpResheduledDateEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkApplyReasonForGroup As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbWorkOrderGroup As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
