<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgJobReschedule
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        panHeader = New TableLayoutPanel()
        picHeader = New PictureBox()
        btnHelp = New Button()
        TableLayoutPanel2 = New TableLayoutPanel()
        lblSubheader = New Label()
        lblHeader = New Label()
        gboxTimeInterval = New DevExpress.XtraEditors.GroupControl()
        gboxRunHoursDependent = New DevExpress.XtraEditors.GroupControl()
        spinReschedulingValueHours = New DevExpress.XtraEditors.SpinEdit()
        spinDueHoursRescheduled = New DevExpress.XtraEditors.SpinEdit()
        gboxDateDependent = New DevExpress.XtraEditors.GroupControl()
        radgroupPeriod = New DevExpress.XtraEditors.RadioGroup()
        dtpRescheduledDate = New DevExpress.XtraEditors.DateEdit()
        spinReschedulingValueDate = New DevExpress.XtraEditors.SpinEdit()
        cbtReset = New DevExpress.XtraEditors.SimpleButton()
        cbtOK = New DevExpress.XtraEditors.SimpleButton()
        cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(components)
        panHeader.SuspendLayout()
        CType(picHeader, ComponentModel.ISupportInitialize).BeginInit()
        TableLayoutPanel2.SuspendLayout()
        CType(gboxTimeInterval, ComponentModel.ISupportInitialize).BeginInit()
        gboxTimeInterval.SuspendLayout()
        CType(gboxRunHoursDependent, ComponentModel.ISupportInitialize).BeginInit()
        gboxRunHoursDependent.SuspendLayout()
        CType(spinReschedulingValueHours.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(spinDueHoursRescheduled.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(gboxDateDependent, ComponentModel.ISupportInitialize).BeginInit()
        gboxDateDependent.SuspendLayout()
        CType(radgroupPeriod.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(dtpRescheduledDate.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(dtpRescheduledDate.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(spinReschedulingValueDate.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(tabpanBase, ComponentModel.ISupportInitialize).BeginInit()
        tabpanBase.SuspendLayout()
        CType(StackPanel1, ComponentModel.ISupportInitialize).BeginInit()
        StackPanel1.SuspendLayout()
        CType(provErrEntry, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' panHeader
        ' 
        panHeader.BackColor = Color.Silver
        tabpanBase.SetColumn(panHeader, 0)
        panHeader.ColumnCount = 3
        panHeader.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50F))
        panHeader.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100F))
        panHeader.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 36F))
        panHeader.Controls.Add(picHeader, 0, 0)
        panHeader.Controls.Add(btnHelp, 2, 0)
        panHeader.Controls.Add(TableLayoutPanel2, 1, 0)
        panHeader.Location = New Point(3, 2)
        panHeader.Margin = New Padding(3, 2, 3, 2)
        panHeader.Name = "panHeader"
        tabpanBase.SetRow(panHeader, 0)
        panHeader.RowCount = 1
        panHeader.RowStyles.Add(New RowStyle(SizeType.Percent, 100F))
        panHeader.Size = New Size(516, 55)
        panHeader.TabIndex = 12
        ' 
        ' picHeader
        ' 
        picHeader.Image = My.Resources.Resources.DifferAdvance_32
        picHeader.InitialImage = Nothing
        picHeader.Location = New Point(4, 4)
        picHeader.Margin = New Padding(4)
        picHeader.Name = "picHeader"
        picHeader.Size = New Size(39, 42)
        picHeader.TabIndex = 1
        picHeader.TabStop = False
        ' 
        ' btnHelp
        ' 
        btnHelp.FlatAppearance.BorderSize = 0
        btnHelp.FlatStyle = FlatStyle.Flat
        btnHelp.Image = My.Resources.Resources.Help_24
        btnHelp.Location = New Point(484, 4)
        btnHelp.Margin = New Padding(4)
        btnHelp.Name = "btnHelp"
        btnHelp.Size = New Size(28, 33)
        btnHelp.TabIndex = 10
        btnHelp.TabStop = False
        btnHelp.UseVisualStyleBackColor = True
        ' 
        ' TableLayoutPanel2
        ' 
        TableLayoutPanel2.ColumnCount = 1
        TableLayoutPanel2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TableLayoutPanel2.Controls.Add(lblSubheader, 0, 1)
        TableLayoutPanel2.Controls.Add(lblHeader, 0, 0)
        TableLayoutPanel2.Dock = DockStyle.Fill
        TableLayoutPanel2.Location = New Point(50, 0)
        TableLayoutPanel2.Margin = New Padding(0)
        TableLayoutPanel2.Name = "TableLayoutPanel2"
        TableLayoutPanel2.RowCount = 2
        TableLayoutPanel2.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel2.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel2.Size = New Size(430, 55)
        TableLayoutPanel2.TabIndex = 7
        ' 
        ' lblSubheader
        ' 
        lblSubheader.Dock = DockStyle.Fill
        lblSubheader.Location = New Point(3, 27)
        lblSubheader.Name = "lblSubheader"
        lblSubheader.Size = New Size(424, 28)
        lblSubheader.TabIndex = 6
        lblSubheader.Text = "Differ (extention period) or Advance (shortage period) planned job"
        ' 
        ' lblHeader
        ' 
        lblHeader.Dock = DockStyle.Fill
        lblHeader.Font = New Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lblHeader.Location = New Point(4, 4)
        lblHeader.Margin = New Padding(4)
        lblHeader.Name = "lblHeader"
        lblHeader.Size = New Size(422, 19)
        lblHeader.TabIndex = 5
        lblHeader.Text = "Manage job basic schedule"
        ' 
        ' gboxTimeInterval
        ' 
        tabpanBase.SetColumn(gboxTimeInterval, 0)
        gboxTimeInterval.Controls.Add(gboxRunHoursDependent)
        gboxTimeInterval.Controls.Add(gboxDateDependent)
        gboxTimeInterval.Controls.Add(cbtReset)
        gboxTimeInterval.Dock = DockStyle.Fill
        gboxTimeInterval.Location = New Point(4, 64)
        gboxTimeInterval.Margin = New Padding(4)
        gboxTimeInterval.Name = "gboxTimeInterval"
        tabpanBase.SetRow(gboxTimeInterval, 1)
        gboxTimeInterval.Size = New Size(514, 278)
        gboxTimeInterval.TabIndex = 0
        gboxTimeInterval.Text = "Time/Run hours interval"
        ' 
        ' gboxRunHoursDependent
        ' 
        gboxRunHoursDependent.Controls.Add(spinReschedulingValueHours)
        gboxRunHoursDependent.Controls.Add(spinDueHoursRescheduled)
        gboxRunHoursDependent.Location = New Point(333, 32)
        gboxRunHoursDependent.Margin = New Padding(4)
        gboxRunHoursDependent.Name = "gboxRunHoursDependent"
        gboxRunHoursDependent.Size = New Size(178, 208)
        gboxRunHoursDependent.TabIndex = 1
        gboxRunHoursDependent.Text = "Run hours dependent"
        ' 
        ' spinReschedulingValueHours
        ' 
        spinReschedulingValueHours.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        spinReschedulingValueHours.Location = New Point(5, 36)
        spinReschedulingValueHours.Margin = New Padding(3, 2, 3, 2)
        spinReschedulingValueHours.Name = "spinReschedulingValueHours"
        spinReschedulingValueHours.Properties.AdvancedModeOptions.Label = "Run hours"
        spinReschedulingValueHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        spinReschedulingValueHours.Properties.IsFloatValue = False
        spinReschedulingValueHours.Properties.MaskSettings.Set("mask", "N00")
        spinReschedulingValueHours.Properties.MaxLength = 5
        spinReschedulingValueHours.Properties.MaxValue = New Decimal(New Integer() {48000, 0, 0, 0})
        spinReschedulingValueHours.Properties.MinValue = New Decimal(New Integer() {48000, 0, 0, Integer.MinValue})
        spinReschedulingValueHours.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        spinReschedulingValueHours.Size = New Size(165, 40)
        spinReschedulingValueHours.TabIndex = 0
        ' 
        ' spinDueHoursRescheduled
        ' 
        spinDueHoursRescheduled.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        spinDueHoursRescheduled.Location = New Point(5, 80)
        spinDueHoursRescheduled.Margin = New Padding(3, 2, 3, 2)
        spinDueHoursRescheduled.Name = "spinDueHoursRescheduled"
        spinDueHoursRescheduled.Properties.AdvancedModeOptions.Label = "Rescheduled due hours"
        spinDueHoursRescheduled.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        spinDueHoursRescheduled.Properties.IsFloatValue = False
        spinDueHoursRescheduled.Properties.MaskSettings.Set("mask", "N00")
        spinDueHoursRescheduled.Properties.MaxLength = 6
        spinDueHoursRescheduled.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        spinDueHoursRescheduled.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        spinDueHoursRescheduled.Size = New Size(165, 40)
        spinDueHoursRescheduled.TabIndex = 1
        ' 
        ' gboxDateDependent
        ' 
        gboxDateDependent.Controls.Add(radgroupPeriod)
        gboxDateDependent.Controls.Add(dtpRescheduledDate)
        gboxDateDependent.Controls.Add(spinReschedulingValueDate)
        gboxDateDependent.Location = New Point(3, 32)
        gboxDateDependent.Margin = New Padding(4)
        gboxDateDependent.Name = "gboxDateDependent"
        gboxDateDependent.Size = New Size(322, 208)
        gboxDateDependent.TabIndex = 0
        gboxDateDependent.Text = "Date dependent"
        ' 
        ' radgroupPeriod
        ' 
        radgroupPeriod.Location = New Point(5, 35)
        radgroupPeriod.Name = "radgroupPeriod"
        radgroupPeriod.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Days"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Weeks"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Months"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Years"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "To date")})
        radgroupPeriod.Size = New Size(119, 162)
        radgroupPeriod.TabIndex = 0
        ' 
        ' dtpRescheduledDate
        ' 
        dtpRescheduledDate.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        dtpRescheduledDate.Location = New Point(130, 157)
        dtpRescheduledDate.Margin = New Padding(3, 2, 3, 2)
        dtpRescheduledDate.Name = "dtpRescheduledDate"
        dtpRescheduledDate.Properties.AdvancedModeOptions.Label = "Rescheduled due date"
        dtpRescheduledDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        dtpRescheduledDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        dtpRescheduledDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        dtpRescheduledDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        dtpRescheduledDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        dtpRescheduledDate.Size = New Size(187, 40)
        dtpRescheduledDate.TabIndex = 2
        ' 
        ' spinReschedulingValueDate
        ' 
        spinReschedulingValueDate.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        spinReschedulingValueDate.Location = New Point(130, 36)
        spinReschedulingValueDate.Margin = New Padding(3, 2, 3, 2)
        spinReschedulingValueDate.Name = "spinReschedulingValueDate"
        spinReschedulingValueDate.Properties.AdvancedModeOptions.Label = "Rescheduling period value"
        spinReschedulingValueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        spinReschedulingValueDate.Properties.IsFloatValue = False
        spinReschedulingValueDate.Properties.MaskSettings.Set("mask", "N00")
        spinReschedulingValueDate.Properties.MaxLength = 3
        spinReschedulingValueDate.Properties.MaxValue = New Decimal(New Integer() {365, 0, 0, 0})
        spinReschedulingValueDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        spinReschedulingValueDate.Size = New Size(187, 40)
        spinReschedulingValueDate.TabIndex = 1
        ' 
        ' cbtReset
        ' 
        cbtReset.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        cbtReset.Location = New Point(333, 245)
        cbtReset.Margin = New Padding(3, 2, 3, 2)
        cbtReset.Name = "cbtReset"
        cbtReset.Size = New Size(176, 28)
        cbtReset.TabIndex = 2
        cbtReset.Text = "Reset rescheduling"
        ' 
        ' cbtOK
        ' 
        cbtOK.Location = New Point(335, 11)
        cbtOK.Margin = New Padding(3, 2, 3, 2)
        cbtOK.Name = "cbtOK"
        cbtOK.Size = New Size(86, 27)
        cbtOK.TabIndex = 0
        cbtOK.Text = "Update"
        ' 
        ' cbtCancel
        ' 
        cbtCancel.DialogResult = DialogResult.Cancel
        cbtCancel.Location = New Point(427, 11)
        cbtCancel.Margin = New Padding(3, 2, 3, 2)
        cbtCancel.Name = "cbtCancel"
        cbtCancel.Size = New Size(86, 27)
        cbtCancel.TabIndex = 1
        cbtCancel.Text = "Cancel"
        ' 
        ' tabpanBase
        ' 
        tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55F)})
        tabpanBase.Controls.Add(StackPanel1)
        tabpanBase.Controls.Add(gboxTimeInterval)
        tabpanBase.Controls.Add(panHeader)
        tabpanBase.Dock = DockStyle.Fill
        tabpanBase.Location = New Point(0, 0)
        tabpanBase.Name = "tabpanBase"
        tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60F), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26F), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50F)})
        tabpanBase.Size = New Size(522, 396)
        tabpanBase.TabIndex = 13
        ' 
        ' StackPanel1
        ' 
        tabpanBase.SetColumn(StackPanel1, 0)
        StackPanel1.Controls.Add(cbtCancel)
        StackPanel1.Controls.Add(cbtOK)
        StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        StackPanel1.Location = New Point(0, 346)
        StackPanel1.Margin = New Padding(0)
        StackPanel1.Name = "StackPanel1"
        StackPanel1.Padding = New Padding(0, 0, 6, 0)
        tabpanBase.SetRow(StackPanel1, 2)
        StackPanel1.Size = New Size(522, 50)
        StackPanel1.TabIndex = 0
        ' 
        ' provErrEntry
        ' 
        provErrEntry.ContainerControl = Me
        ' 
        ' dlgJobReschedule
        ' 
        AutoScaleDimensions = New SizeF(7F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(522, 396)
        Controls.Add(tabpanBase)
        Margin = New Padding(4)
        MaximizeBox = False
        MinimizeBox = False
        Name = "dlgJobReschedule"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Text = "Change job schedule"
        panHeader.ResumeLayout(False)
        CType(picHeader, ComponentModel.ISupportInitialize).EndInit()
        TableLayoutPanel2.ResumeLayout(False)
        CType(gboxTimeInterval, ComponentModel.ISupportInitialize).EndInit()
        gboxTimeInterval.ResumeLayout(False)
        CType(gboxRunHoursDependent, ComponentModel.ISupportInitialize).EndInit()
        gboxRunHoursDependent.ResumeLayout(False)
        CType(spinReschedulingValueHours.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(spinDueHoursRescheduled.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(gboxDateDependent, ComponentModel.ISupportInitialize).EndInit()
        gboxDateDependent.ResumeLayout(False)
        CType(radgroupPeriod.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtpRescheduledDate.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtpRescheduledDate.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(spinReschedulingValueDate.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(tabpanBase, ComponentModel.ISupportInitialize).EndInit()
        tabpanBase.ResumeLayout(False)
        CType(StackPanel1, ComponentModel.ISupportInitialize).EndInit()
        StackPanel1.ResumeLayout(False)
        CType(provErrEntry, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    Friend WithEvents gboxTimeInterval As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents spinReschedulingValueDate As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents dtpRescheduledDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cbtReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxRunHoursDependent As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxDateDependent As DevExpress.XtraEditors.GroupControl
    Friend WithEvents spinReschedulingValueHours As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinDueHoursRescheduled As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents radgroupPeriod As DevExpress.XtraEditors.RadioGroup

    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
