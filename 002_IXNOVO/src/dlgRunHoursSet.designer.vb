<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgRunHoursSet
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
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxActualRunHours = New DevExpress.XtraEditors.GroupControl()
        Me.chkIncludeTreeActualRunHours = New DevExpress.XtraEditors.CheckEdit()
        Me.spinRunHoursActual = New DevExpress.XtraEditors.SpinEdit()
        Me.gboxDefineNewActualRunHours = New DevExpress.XtraEditors.GroupControl()
        Me.chkResetJobsDefineRunHours = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIncludeTreeDefineRunHours = New DevExpress.XtraEditors.CheckEdit()
        Me.spinRunHoursDefineNew = New DevExpress.XtraEditors.SpinEdit()
        Me.chkDefineNewActualRunHours = New DevExpress.XtraEditors.CheckEdit()
        Me.chkUpdateRunHours = New DevExpress.XtraEditors.CheckEdit()
        Me.gboxUpdateRunHours = New DevExpress.XtraEditors.GroupControl()
        Me.chkUpdateReportsJobs = New DevExpress.XtraEditors.CheckEdit()
        Me.spinRunHoursUpdate = New DevExpress.XtraEditors.SpinEdit()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxActualRunHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxActualRunHours.SuspendLayout()
        CType(Me.chkIncludeTreeActualRunHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinRunHoursActual.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDefineNewActualRunHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDefineNewActualRunHours.SuspendLayout()
        CType(Me.chkResetJobsDefineRunHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIncludeTreeDefineRunHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinRunHoursDefineNew.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDefineNewActualRunHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUpdateRunHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxUpdateRunHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxUpdateRunHours.SuspendLayout()
        CType(Me.chkUpdateReportsJobs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinRunHoursUpdate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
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
        Me.panHeader.Size = New System.Drawing.Size(419, 56)
        Me.panHeader.TabIndex = 8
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
        Me.panCaptions.Size = New System.Drawing.Size(326, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(318, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Input actual run hours for device or define new"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(318, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Run hours settings"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Counter_32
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
        Me.btnHelp.Location = New System.Drawing.Point(382, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(235, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(329, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'gboxActualRunHours
        '
        Me.TablePanel1.SetColumn(Me.gboxActualRunHours, 0)
        Me.gboxActualRunHours.Controls.Add(Me.chkIncludeTreeActualRunHours)
        Me.gboxActualRunHours.Controls.Add(Me.spinRunHoursActual)
        Me.gboxActualRunHours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxActualRunHours.Location = New System.Drawing.Point(4, 4)
        Me.gboxActualRunHours.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxActualRunHours.Name = "gboxActualRunHours"
        Me.TablePanel1.SetRow(Me.gboxActualRunHours, 0)
        Me.gboxActualRunHours.Size = New System.Drawing.Size(417, 98)
        Me.gboxActualRunHours.TabIndex = 0
        Me.gboxActualRunHours.Text = "Actual run hours for component"
        '
        'chkIncludeTreeActualRunHours
        '
        Me.chkIncludeTreeActualRunHours.EditValue = True
        Me.chkIncludeTreeActualRunHours.Location = New System.Drawing.Point(10, 70)
        Me.chkIncludeTreeActualRunHours.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIncludeTreeActualRunHours.Name = "chkIncludeTreeActualRunHours"
        Me.chkIncludeTreeActualRunHours.Properties.Caption = "Include all subcomponents"
        Me.chkIncludeTreeActualRunHours.Size = New System.Drawing.Size(185, 24)
        Me.chkIncludeTreeActualRunHours.TabIndex = 1
        '
        'spinRunHoursActual
        '
        Me.spinRunHoursActual.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinRunHoursActual.Location = New System.Drawing.Point(11, 39)
        Me.spinRunHoursActual.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinRunHoursActual.Name = "spinRunHoursActual"
        Me.spinRunHoursActual.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinRunHoursActual.Properties.IsFloatValue = False
        Me.spinRunHoursActual.Properties.Mask.EditMask = "N00"
        Me.spinRunHoursActual.Properties.MaxLength = 6
        Me.spinRunHoursActual.Properties.MaxValue = New Decimal(New Integer() {300000, 0, 0, 0})
        Me.spinRunHoursActual.Size = New System.Drawing.Size(105, 24)
        Me.spinRunHoursActual.TabIndex = 0
        '
        'gboxDefineNewActualRunHours
        '
        Me.TablePanel1.SetColumn(Me.gboxDefineNewActualRunHours, 0)
        Me.gboxDefineNewActualRunHours.Controls.Add(Me.chkResetJobsDefineRunHours)
        Me.gboxDefineNewActualRunHours.Controls.Add(Me.chkIncludeTreeDefineRunHours)
        Me.gboxDefineNewActualRunHours.Controls.Add(Me.spinRunHoursDefineNew)
        Me.gboxDefineNewActualRunHours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDefineNewActualRunHours.Location = New System.Drawing.Point(4, 140)
        Me.gboxDefineNewActualRunHours.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDefineNewActualRunHours.Name = "gboxDefineNewActualRunHours"
        Me.TablePanel1.SetRow(Me.gboxDefineNewActualRunHours, 2)
        Me.gboxDefineNewActualRunHours.Size = New System.Drawing.Size(417, 125)
        Me.gboxDefineNewActualRunHours.TabIndex = 2
        Me.gboxDefineNewActualRunHours.Text = "Define new actual run hours for component and subcomponents"
        '
        'chkResetJobsDefineRunHours
        '
        Me.chkResetJobsDefineRunHours.Location = New System.Drawing.Point(10, 97)
        Me.chkResetJobsDefineRunHours.Margin = New System.Windows.Forms.Padding(4)
        Me.chkResetJobsDefineRunHours.Name = "chkResetJobsDefineRunHours"
        Me.chkResetJobsDefineRunHours.Properties.Caption = "Reset jobs to not reported"
        Me.chkResetJobsDefineRunHours.Size = New System.Drawing.Size(307, 24)
        Me.chkResetJobsDefineRunHours.TabIndex = 2
        '
        'chkIncludeTreeDefineRunHours
        '
        Me.chkIncludeTreeDefineRunHours.EditValue = True
        Me.chkIncludeTreeDefineRunHours.Location = New System.Drawing.Point(10, 71)
        Me.chkIncludeTreeDefineRunHours.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIncludeTreeDefineRunHours.Name = "chkIncludeTreeDefineRunHours"
        Me.chkIncludeTreeDefineRunHours.Properties.Caption = "Include all subcomponents"
        Me.chkIncludeTreeDefineRunHours.Size = New System.Drawing.Size(307, 24)
        Me.chkIncludeTreeDefineRunHours.TabIndex = 1
        '
        'spinRunHoursDefineNew
        '
        Me.spinRunHoursDefineNew.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinRunHoursDefineNew.Location = New System.Drawing.Point(11, 41)
        Me.spinRunHoursDefineNew.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinRunHoursDefineNew.Name = "spinRunHoursDefineNew"
        Me.spinRunHoursDefineNew.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinRunHoursDefineNew.Properties.IsFloatValue = False
        Me.spinRunHoursDefineNew.Properties.Mask.EditMask = "N00"
        Me.spinRunHoursDefineNew.Properties.MaxLength = 6
        Me.spinRunHoursDefineNew.Properties.MaxValue = New Decimal(New Integer() {300000, 0, 0, 0})
        Me.spinRunHoursDefineNew.Size = New System.Drawing.Size(105, 24)
        Me.spinRunHoursDefineNew.TabIndex = 0
        '
        'chkDefineNewActualRunHours
        '
        Me.TablePanel1.SetColumn(Me.chkDefineNewActualRunHours, 0)
        Me.chkDefineNewActualRunHours.Location = New System.Drawing.Point(4, 110)
        Me.chkDefineNewActualRunHours.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDefineNewActualRunHours.Name = "chkDefineNewActualRunHours"
        Me.chkDefineNewActualRunHours.Properties.Caption = "Define new actual run hours (e.g. component exchange)"
        Me.TablePanel1.SetRow(Me.chkDefineNewActualRunHours, 1)
        Me.chkDefineNewActualRunHours.Size = New System.Drawing.Size(417, 24)
        Me.chkDefineNewActualRunHours.TabIndex = 1
        '
        'chkUpdateRunHours
        '
        Me.TablePanel1.SetColumn(Me.chkUpdateRunHours, 0)
        Me.chkUpdateRunHours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkUpdateRunHours.Location = New System.Drawing.Point(4, 273)
        Me.chkUpdateRunHours.Margin = New System.Windows.Forms.Padding(4)
        Me.chkUpdateRunHours.Name = "chkUpdateRunHours"
        Me.chkUpdateRunHours.Properties.Caption = "Update run hours (e.g. run hours offset update)"
        Me.TablePanel1.SetRow(Me.chkUpdateRunHours, 3)
        Me.chkUpdateRunHours.Size = New System.Drawing.Size(417, 22)
        Me.chkUpdateRunHours.TabIndex = 3
        '
        'gboxUpdateRunHours
        '
        Me.TablePanel1.SetColumn(Me.gboxUpdateRunHours, 0)
        Me.gboxUpdateRunHours.Controls.Add(Me.chkUpdateReportsJobs)
        Me.gboxUpdateRunHours.Controls.Add(Me.spinRunHoursUpdate)
        Me.gboxUpdateRunHours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxUpdateRunHours.Location = New System.Drawing.Point(4, 303)
        Me.gboxUpdateRunHours.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxUpdateRunHours.Name = "gboxUpdateRunHours"
        Me.TablePanel1.SetRow(Me.gboxUpdateRunHours, 4)
        Me.gboxUpdateRunHours.Size = New System.Drawing.Size(417, 101)
        Me.gboxUpdateRunHours.TabIndex = 4
        Me.gboxUpdateRunHours.Text = "Update run hours for component and subcomponents"
        '
        'chkUpdateReportsJobs
        '
        Me.chkUpdateReportsJobs.EditValue = True
        Me.chkUpdateReportsJobs.Location = New System.Drawing.Point(10, 71)
        Me.chkUpdateReportsJobs.Margin = New System.Windows.Forms.Padding(4)
        Me.chkUpdateReportsJobs.Name = "chkUpdateReportsJobs"
        Me.chkUpdateReportsJobs.Properties.Caption = "Update reports and jobs run hours data"
        Me.chkUpdateReportsJobs.Size = New System.Drawing.Size(307, 24)
        Me.chkUpdateReportsJobs.TabIndex = 1
        '
        'spinRunHoursUpdate
        '
        Me.spinRunHoursUpdate.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinRunHoursUpdate.Location = New System.Drawing.Point(11, 41)
        Me.spinRunHoursUpdate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinRunHoursUpdate.Name = "spinRunHoursUpdate"
        Me.spinRunHoursUpdate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinRunHoursUpdate.Properties.IsFloatValue = False
        Me.spinRunHoursUpdate.Properties.Mask.EditMask = "N00"
        Me.spinRunHoursUpdate.Properties.MaxLength = 6
        Me.spinRunHoursUpdate.Properties.MaxValue = New Decimal(New Integer() {300000, 0, 0, 0})
        Me.spinRunHoursUpdate.Size = New System.Drawing.Size(105, 24)
        Me.spinRunHoursUpdate.TabIndex = 0
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(425, 518)
        Me.tabpanBase.TabIndex = 9
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxUpdateRunHours)
        Me.TablePanel1.Controls.Add(Me.gboxActualRunHours)
        Me.TablePanel1.Controls.Add(Me.chkDefineNewActualRunHours)
        Me.TablePanel1.Controls.Add(Me.chkUpdateRunHours)
        Me.TablePanel1.Controls.Add(Me.gboxDefineNewActualRunHours)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 106.0001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 30.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 133.1998!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 30.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(425, 408)
        Me.TablePanel1.TabIndex = 9
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 468)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(425, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgRunHoursSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(425, 518)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgRunHoursSet"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Run hours"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxActualRunHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxActualRunHours.ResumeLayout(False)
        CType(Me.chkIncludeTreeActualRunHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinRunHoursActual.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDefineNewActualRunHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDefineNewActualRunHours.ResumeLayout(False)
        CType(Me.chkResetJobsDefineRunHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIncludeTreeDefineRunHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinRunHoursDefineNew.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDefineNewActualRunHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUpdateRunHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxUpdateRunHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxUpdateRunHours.ResumeLayout(False)
        CType(Me.chkUpdateReportsJobs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinRunHoursUpdate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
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
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxActualRunHours As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxDefineNewActualRunHours As DevExpress.XtraEditors.GroupControl
    Friend WithEvents spinRunHoursActual As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents chkIncludeTreeActualRunHours As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDefineNewActualRunHours As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents spinRunHoursDefineNew As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents chkIncludeTreeDefineRunHours As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkUpdateRunHours As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents gboxUpdateRunHours As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkUpdateReportsJobs As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents spinRunHoursUpdate As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents chkResetJobsDefineRunHours As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
