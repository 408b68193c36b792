<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgVoyageNewEdit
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
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gboxBegin = New DevExpress.XtraEditors.GroupControl()
        Me.txtPlaceBegin = New DevExpress.XtraEditors.TextEdit()
        Me.dtpDateBegin = New DevExpress.XtraEditors.DateEdit()
        Me.txtHourBegin = New DevExpress.XtraEditors.TextEdit()
        Me.gboxEnd = New DevExpress.XtraEditors.GroupControl()
        Me.txtPlaceEnd = New DevExpress.XtraEditors.TextEdit()
        Me.dtpDateEnd = New DevExpress.XtraEditors.DateEdit()
        Me.txtHourEnd = New DevExpress.XtraEditors.TextEdit()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbVoyageOwner = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.txtVoyageNo = New DevExpress.XtraEditors.TextEdit()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxBegin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxBegin.SuspendLayout()
        CType(Me.txtPlaceBegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDateBegin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDateBegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHourBegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxEnd.SuspendLayout()
        CType(Me.txtPlaceEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDateEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDateEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHourEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVoyageOwner.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtVoyageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.tabpanBase.SetColumn(Me.panHeader, 0)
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
        Me.tabpanBase.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(429, 56)
        Me.panHeader.TabIndex = 5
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
        Me.panCaptions.Location = New System.Drawing.Point(52, 0)
        Me.panCaptions.Margin = New System.Windows.Forms.Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(336, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(328, 28)
        Me.lblSubheader.TabIndex = 6
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(328, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage voyage"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Compass_32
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
        Me.btnHelp.Image = My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(392, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'gboxBegin
        '
        Me.TablePanel1.SetColumn(Me.gboxBegin, 0)
        Me.gboxBegin.Controls.Add(Me.txtPlaceBegin)
        Me.gboxBegin.Controls.Add(Me.dtpDateBegin)
        Me.gboxBegin.Controls.Add(Me.txtHourBegin)
        Me.gboxBegin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxBegin.Location = New System.Drawing.Point(4, 56)
        Me.gboxBegin.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxBegin.Name = "gboxBegin"
        Me.TablePanel1.SetRow(Me.gboxBegin, 1)
        Me.gboxBegin.Size = New System.Drawing.Size(427, 122)
        Me.gboxBegin.TabIndex = 2
        Me.gboxBegin.Text = "Voyage begin"
        '
        'txtPlaceBegin
        '
        Me.txtPlaceBegin.Location = New System.Drawing.Point(3, 76)
        Me.txtPlaceBegin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPlaceBegin.Name = "txtPlaceBegin"
        Me.txtPlaceBegin.Properties.AdvancedModeOptions.Label = "Place begin"
        Me.txtPlaceBegin.Properties.MaxLength = 100
        Me.txtPlaceBegin.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtPlaceBegin.Size = New System.Drawing.Size(418, 40)
        Me.txtPlaceBegin.TabIndex = 2
        '
        'dtpDateBegin
        '
        Me.dtpDateBegin.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpDateBegin.Location = New System.Drawing.Point(3, 30)
        Me.dtpDateBegin.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDateBegin.Name = "dtpDateBegin"
        Me.dtpDateBegin.Properties.AdvancedModeOptions.Label = "Date begin"
        Me.dtpDateBegin.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDateBegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDateBegin.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDateBegin.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpDateBegin.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpDateBegin.Size = New System.Drawing.Size(119, 40)
        Me.dtpDateBegin.TabIndex = 0
        '
        'txtHourBegin
        '
        Me.txtHourBegin.EditValue = ""
        Me.txtHourBegin.Location = New System.Drawing.Point(130, 30)
        Me.txtHourBegin.Name = "txtHourBegin"
        Me.txtHourBegin.Properties.AdvancedModeOptions.Label = "Hour begin (LT)"
        Me.txtHourBegin.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHourBegin.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHourBegin.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtHourBegin.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtHourBegin.Properties.MaskSettings.Set("mask", "90:00")
        Me.txtHourBegin.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtHourBegin.Size = New System.Drawing.Size(119, 40)
        Me.txtHourBegin.TabIndex = 1
        '
        'gboxEnd
        '
        Me.TablePanel1.SetColumn(Me.gboxEnd, 0)
        Me.gboxEnd.Controls.Add(Me.txtPlaceEnd)
        Me.gboxEnd.Controls.Add(Me.dtpDateEnd)
        Me.gboxEnd.Controls.Add(Me.txtHourEnd)
        Me.gboxEnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxEnd.Location = New System.Drawing.Point(4, 186)
        Me.gboxEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxEnd.Name = "gboxEnd"
        Me.TablePanel1.SetRow(Me.gboxEnd, 2)
        Me.gboxEnd.Size = New System.Drawing.Size(427, 124)
        Me.gboxEnd.TabIndex = 3
        Me.gboxEnd.Text = "Voyage end"
        '
        'txtPlaceEnd
        '
        Me.txtPlaceEnd.Location = New System.Drawing.Point(3, 76)
        Me.txtPlaceEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPlaceEnd.Name = "txtPlaceEnd"
        Me.txtPlaceEnd.Properties.AdvancedModeOptions.Label = "Place end"
        Me.txtPlaceEnd.Properties.MaxLength = 100
        Me.txtPlaceEnd.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtPlaceEnd.Size = New System.Drawing.Size(418, 40)
        Me.txtPlaceEnd.TabIndex = 2
        '
        'dtpDateEnd
        '
        Me.dtpDateEnd.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpDateEnd.Location = New System.Drawing.Point(3, 30)
        Me.dtpDateEnd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDateEnd.Name = "dtpDateEnd"
        Me.dtpDateEnd.Properties.AdvancedModeOptions.Label = "Date end"
        Me.dtpDateEnd.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDateEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDateEnd.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDateEnd.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpDateEnd.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpDateEnd.Size = New System.Drawing.Size(119, 40)
        Me.dtpDateEnd.TabIndex = 0
        '
        'txtHourEnd
        '
        Me.txtHourEnd.EditValue = ""
        Me.txtHourEnd.Location = New System.Drawing.Point(130, 30)
        Me.txtHourEnd.Name = "txtHourEnd"
        Me.txtHourEnd.Properties.AdvancedModeOptions.Label = "Hour end (LT)"
        Me.txtHourEnd.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHourEnd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHourEnd.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtHourEnd.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtHourEnd.Properties.MaskSettings.Set("mask", "90:00")
        Me.txtHourEnd.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtHourEnd.Size = New System.Drawing.Size(119, 40)
        Me.txtHourEnd.TabIndex = 1
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(245, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(339, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'cmbVoyageOwner
        '
        Me.cmbVoyageOwner.Location = New System.Drawing.Point(131, 1)
        Me.cmbVoyageOwner.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbVoyageOwner.Name = "cmbVoyageOwner"
        Me.cmbVoyageOwner.Properties.AdvancedModeOptions.Label = "Voyage for"
        Me.cmbVoyageOwner.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbVoyageOwner.Properties.Items.AddRange(New Object() {"Owner", "Charterer"})
        Me.cmbVoyageOwner.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbVoyageOwner.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbVoyageOwner.Size = New System.Drawing.Size(119, 40)
        Me.cmbVoyageOwner.TabIndex = 1
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(435, 510)
        Me.tabpanBase.TabIndex = 26
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.PanelControl2)
        Me.TablePanel1.Controls.Add(Me.PanelControl1)
        Me.TablePanel1.Controls.Add(Me.gboxBegin)
        Me.TablePanel1.Controls.Add(Me.gboxEnd)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 52.3999!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 130.0001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 131.6002!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(435, 400)
        Me.TablePanel1.TabIndex = 6
        '
        'PanelControl2
        '
        Me.TablePanel1.SetColumn(Me.PanelControl2, 0)
        Me.PanelControl2.Controls.Add(Me.txtRemarks)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(3, 317)
        Me.PanelControl2.Name = "PanelControl2"
        Me.TablePanel1.SetRow(Me.PanelControl2, 3)
        Me.PanelControl2.Size = New System.Drawing.Size(429, 80)
        Me.PanelControl2.TabIndex = 4
        '
        'txtRemarks
        '
        Me.txtRemarks.EditValue = ""
        Me.txtRemarks.Location = New System.Drawing.Point(4, 4)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Properties.AdvancedModeOptions.Label = "Remarks"
        Me.txtRemarks.Properties.MaxLength = 30000
        Me.txtRemarks.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtRemarks.Size = New System.Drawing.Size(418, 72)
        Me.txtRemarks.TabIndex = 0
        '
        'PanelControl1
        '
        Me.TablePanel1.SetColumn(Me.PanelControl1, 0)
        Me.PanelControl1.Controls.Add(Me.txtVoyageNo)
        Me.PanelControl1.Controls.Add(Me.cmbVoyageOwner)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.TablePanel1.SetRow(Me.PanelControl1, 0)
        Me.PanelControl1.Size = New System.Drawing.Size(429, 46)
        Me.PanelControl1.TabIndex = 0
        '
        'txtVoyageNo
        '
        Me.txtVoyageNo.Location = New System.Drawing.Point(4, 1)
        Me.txtVoyageNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVoyageNo.Name = "txtVoyageNo"
        Me.txtVoyageNo.Properties.AdvancedModeOptions.Label = "Voyage number"
        Me.txtVoyageNo.Properties.MaxLength = 20
        Me.txtVoyageNo.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtVoyageNo.Size = New System.Drawing.Size(119, 40)
        Me.txtVoyageNo.TabIndex = 0
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 460)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(435, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgVoyageNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(435, 511)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgVoyageNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage Voyage"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxBegin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxBegin.ResumeLayout(False)
        CType(Me.txtPlaceBegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDateBegin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDateBegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHourBegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxEnd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxEnd.ResumeLayout(False)
        CType(Me.txtPlaceEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDateEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDateEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHourEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVoyageOwner.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.txtVoyageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    Friend WithEvents gboxEnd As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxBegin As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbVoyageOwner As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtVoyageNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtHourBegin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtHourEnd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents dtpDateBegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpDateEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtPlaceBegin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPlaceEnd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
