<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgFuelDeliveryNewEdit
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
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.cbtHelp = New System.Windows.Forms.Button()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.dtpDeliveryDate = New DevExpress.XtraEditors.DateEdit()
        Me.lblDailyReport = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblDeliveredBy = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxDetails = New DevExpress.XtraEditors.GroupControl()
        Me.txtDeliverer = New DevExpress.XtraEditors.MemoEdit()
        Me.txtComments = New DevExpress.XtraEditors.MemoEdit()
        Me.txtQuantity = New DevExpress.XtraEditors.TextEdit()
        Me.txtDeliveryNote = New DevExpress.XtraEditors.TextEdit()
        Me.cmbDeliveryPlace = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFuel = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panCaptions.SuspendLayout()
        Me.panHeader.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.dtpDeliveryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDeliveryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDetails.SuspendLayout()
        CType(Me.txtDeliverer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeliveryNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDeliveryPlace.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFuel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.panCaptions.Size = New System.Drawing.Size(424, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(416, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "All changes are logged."
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(416, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Fuel delivery"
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
        Me.panHeader.Controls.Add(Me.cbtHelp, 2, 0)
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHeader.Location = New System.Drawing.Point(3, 2)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.tabpanBase.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(517, 56)
        Me.panHeader.TabIndex = 26
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.FuelOp_32
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(4, 5)
        Me.picHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(39, 42)
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        '
        'cbtHelp
        '
        Me.cbtHelp.FlatAppearance.BorderSize = 0
        Me.cbtHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbtHelp.Image = My.Resources.Resources.Help_24
        Me.cbtHelp.Location = New System.Drawing.Point(480, 5)
        Me.cbtHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbtHelp.Name = "cbtHelp"
        Me.cbtHelp.Size = New System.Drawing.Size(32, 33)
        Me.cbtHelp.TabIndex = 10
        Me.cbtHelp.TabStop = False
        Me.cbtHelp.UseVisualStyleBackColor = True
        '
        'gboxGeneral
        '
        Me.TablePanel1.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.dtpDeliveryDate)
        Me.gboxGeneral.Controls.Add(Me.lblDailyReport)
        Me.gboxGeneral.Controls.Add(Me.LabelControl1)
        Me.gboxGeneral.Controls.Add(Me.lblDeliveredBy)
        Me.gboxGeneral.Controls.Add(Me.LabelControl2)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.TablePanel1.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(515, 98)
        Me.gboxGeneral.TabIndex = 0
        Me.gboxGeneral.Text = "Delivery date"
        '
        'dtpDeliveryDate
        '
        Me.dtpDeliveryDate.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpDeliveryDate.Location = New System.Drawing.Point(386, 30)
        Me.dtpDeliveryDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDeliveryDate.Name = "dtpDeliveryDate"
        Me.dtpDeliveryDate.Properties.AdvancedModeOptions.Label = "Delivery date"
        Me.dtpDeliveryDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDeliveryDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDeliveryDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDeliveryDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpDeliveryDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpDeliveryDate.Size = New System.Drawing.Size(121, 40)
        Me.dtpDeliveryDate.TabIndex = 0
        '
        'lblDailyReport
        '
        Me.lblDailyReport.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.lblDailyReport.Appearance.Options.UseBackColor = True
        Me.lblDailyReport.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDailyReport.Location = New System.Drawing.Point(158, 52)
        Me.lblDailyReport.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDailyReport.Name = "lblDailyReport"
        Me.lblDailyReport.Size = New System.Drawing.Size(131, 16)
        Me.lblDailyReport.TabIndex = 44
        Me.lblDailyReport.Text = "08COPE-0000"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(31, 52)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(119, 16)
        Me.LabelControl1.TabIndex = 45
        Me.LabelControl1.Text = "Daily report:"
        '
        'lblDeliveredBy
        '
        Me.lblDeliveredBy.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.lblDeliveredBy.Appearance.Options.UseBackColor = True
        Me.lblDeliveredBy.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDeliveredBy.Location = New System.Drawing.Point(158, 76)
        Me.lblDeliveredBy.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDeliveredBy.Name = "lblDeliveredBy"
        Me.lblDeliveredBy.Size = New System.Drawing.Size(349, 16)
        Me.lblDeliveredBy.TabIndex = 42
        Me.lblDeliveredBy.Text = "User name"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(7, 76)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(143, 16)
        Me.LabelControl2.TabIndex = 43
        Me.LabelControl2.Text = "Delivery supervised by:"
        '
        'gboxDetails
        '
        Me.TablePanel1.SetColumn(Me.gboxDetails, 0)
        Me.gboxDetails.Controls.Add(Me.txtDeliverer)
        Me.gboxDetails.Controls.Add(Me.txtComments)
        Me.gboxDetails.Controls.Add(Me.txtQuantity)
        Me.gboxDetails.Controls.Add(Me.txtDeliveryNote)
        Me.gboxDetails.Controls.Add(Me.cmbDeliveryPlace)
        Me.gboxDetails.Controls.Add(Me.cmbFuel)
        Me.gboxDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDetails.Location = New System.Drawing.Point(4, 110)
        Me.gboxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDetails.Name = "gboxDetails"
        Me.TablePanel1.SetRow(Me.gboxDetails, 1)
        Me.gboxDetails.Size = New System.Drawing.Size(515, 382)
        Me.gboxDetails.TabIndex = 1
        Me.gboxDetails.Text = "Delivery details"
        '
        'txtDeliverer
        '
        Me.txtDeliverer.EditValue = ""
        Me.txtDeliverer.Location = New System.Drawing.Point(9, 277)
        Me.txtDeliverer.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDeliverer.Name = "txtDeliverer"
        Me.txtDeliverer.Properties.AdvancedModeOptions.Label = "Deliverer name, (address if requred) etc."
        Me.txtDeliverer.Properties.MaxLength = 200
        Me.txtDeliverer.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtDeliverer.Size = New System.Drawing.Size(498, 100)
        Me.txtDeliverer.TabIndex = 5
        '
        'txtComments
        '
        Me.txtComments.EditValue = ""
        Me.txtComments.Location = New System.Drawing.Point(9, 125)
        Me.txtComments.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtComments.Name = "txtComments"
        Me.txtComments.Properties.AdvancedModeOptions.Label = "Comments"
        Me.txtComments.Properties.MaxLength = 8000
        Me.txtComments.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtComments.Size = New System.Drawing.Size(498, 100)
        Me.txtComments.TabIndex = 3
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(345, 33)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Properties.AdvancedModeOptions.Label = "Delivered quantity [kg]"
        Me.txtQuantity.Properties.Appearance.Options.UseTextOptions = True
        Me.txtQuantity.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtQuantity.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.txtQuantity.Properties.MaxLength = 10
        Me.txtQuantity.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtQuantity.Size = New System.Drawing.Size(162, 40)
        Me.txtQuantity.TabIndex = 2
        '
        'txtDeliveryNote
        '
        Me.txtDeliveryNote.Location = New System.Drawing.Point(177, 33)
        Me.txtDeliveryNote.Name = "txtDeliveryNote"
        Me.txtDeliveryNote.Properties.AdvancedModeOptions.Label = "Delivery note (BDN)"
        Me.txtDeliveryNote.Properties.MaxLength = 30
        Me.txtDeliveryNote.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtDeliveryNote.Size = New System.Drawing.Size(162, 40)
        Me.txtDeliveryNote.TabIndex = 1
        '
        'cmbDeliveryPlace
        '
        Me.cmbDeliveryPlace.Location = New System.Drawing.Point(9, 231)
        Me.cmbDeliveryPlace.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDeliveryPlace.Name = "cmbDeliveryPlace"
        Me.cmbDeliveryPlace.Properties.AdvancedModeOptions.Label = "Delivery place"
        Me.cmbDeliveryPlace.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDeliveryPlace.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDeliveryPlace.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbDeliveryPlace.Size = New System.Drawing.Size(498, 40)
        Me.cmbDeliveryPlace.TabIndex = 4
        '
        'cmbFuel
        '
        Me.cmbFuel.Location = New System.Drawing.Point(9, 33)
        Me.cmbFuel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFuel.Name = "cmbFuel"
        Me.cmbFuel.Properties.AdvancedModeOptions.Label = "Fuel"
        Me.cmbFuel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFuel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFuel.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbFuel.Size = New System.Drawing.Size(162, 40)
        Me.cmbFuel.TabIndex = 0
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(333, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(427, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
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
        Me.tabpanBase.Size = New System.Drawing.Size(523, 606)
        Me.tabpanBase.TabIndex = 27
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxGeneral)
        Me.TablePanel1.Controls.Add(Me.gboxDetails)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 106.4!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(523, 496)
        Me.TablePanel1.TabIndex = 27
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 556)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(523, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgFuelDeliveryNewEdit
        '
        Me.AcceptButton = Me.cbtOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(523, 606)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgFuelDeliveryNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage fuel delivery"
        Me.panCaptions.ResumeLayout(False)
        Me.panHeader.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.dtpDeliveryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDeliveryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDetails.ResumeLayout(False)
        CType(Me.txtDeliverer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeliveryNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDeliveryPlace.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFuel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents cbtHelp As System.Windows.Forms.Button
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxDetails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbFuel As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDeliveryPlace As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents lblDailyReport As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDeliveredBy As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtpDeliveryDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtQuantity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDeliveryNote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtComments As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtDeliverer As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
