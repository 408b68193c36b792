<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgCIIOnDate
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
        Me.tabpanBaseH = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.tabpanDateSettings = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblCIIForSelctedDate = New DevExpress.XtraEditors.LabelControl()
        Me.datCIIDate = New DevExpress.XtraEditors.Controls.CalendarControl()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.StackPanel3 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.tabpanBaseH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBaseH.SuspendLayout()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.tabpanDateSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanDateSettings.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.datCIIDate.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panHeader.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabpanBaseH
        '
        Me.tabpanBaseH.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBaseH.Controls.Add(Me.gboxGeneral)
        Me.tabpanBaseH.Controls.Add(Me.panHeader)
        Me.tabpanBaseH.Controls.Add(Me.StackPanel1)
        Me.tabpanBaseH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBaseH.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBaseH.Name = "tabpanBaseH"
        Me.tabpanBaseH.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBaseH.Size = New System.Drawing.Size(441, 520)
        Me.tabpanBaseH.TabIndex = 1
        '
        'gboxGeneral
        '
        Me.tabpanBaseH.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.tabpanDateSettings)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(3, 63)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBaseH.SetRow(Me.gboxGeneral, 1)
        Me.gboxGeneral.Size = New System.Drawing.Size(435, 404)
        Me.gboxGeneral.TabIndex = 17
        Me.gboxGeneral.Text = "Date settings"
        '
        'tabpanDateSettings
        '
        Me.tabpanDateSettings.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 303.8801!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 18.52!)})
        Me.tabpanDateSettings.Controls.Add(Me.StackPanel3)
        Me.tabpanDateSettings.Controls.Add(Me.StackPanel2)
        Me.tabpanDateSettings.Controls.Add(Me.datCIIDate)
        Me.tabpanDateSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanDateSettings.Location = New System.Drawing.Point(2, 28)
        Me.tabpanDateSettings.Name = "tabpanDateSettings"
        Me.tabpanDateSettings.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 300.4003!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.tabpanDateSettings.Size = New System.Drawing.Size(431, 374)
        Me.tabpanDateSettings.TabIndex = 0
        '
        'StackPanel2
        '
        Me.tabpanDateSettings.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.LabelControl1)
        Me.StackPanel2.Controls.Add(Me.lblCIIForSelctedDate)
        Me.StackPanel2.Location = New System.Drawing.Point(3, 303)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanDateSettings.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(298, 68)
        Me.StackPanel2.TabIndex = 1
        Me.StackPanel2.UseSkinIndents = True
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(15, 25)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(125, 16)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "CII for selected date: "
        '
        'lblCIIForSelctedDate
        '
        Me.lblCIIForSelctedDate.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        Me.lblCIIForSelctedDate.Appearance.Options.UseFont = True
        Me.lblCIIForSelctedDate.Location = New System.Drawing.Point(144, 25)
        Me.lblCIIForSelctedDate.Name = "lblCIIForSelctedDate"
        Me.lblCIIForSelctedDate.Size = New System.Drawing.Size(8, 16)
        Me.lblCIIForSelctedDate.TabIndex = 1
        Me.lblCIIForSelctedDate.Text = "0"
        '
        'datCIIDate
        '
        Me.datCIIDate.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.tabpanDateSettings.SetColumn(Me.datCIIDate, 0)
        Me.datCIIDate.Location = New System.Drawing.Point(3, 9)
        Me.datCIIDate.Name = "datCIIDate"
        Me.tabpanDateSettings.SetRow(Me.datCIIDate, 0)
        Me.datCIIDate.Size = New System.Drawing.Size(292, 282)
        Me.datCIIDate.TabIndex = 0
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.tabpanBaseH.SetColumn(Me.panHeader, 0)
        Me.panHeader.ColumnCount = 3
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.panHeader.Controls.Add(Me.TableLayoutPanel1, 1, 0)
        Me.panHeader.Controls.Add(Me.picHeader, 0, 0)
        Me.panHeader.Controls.Add(Me.btnHelp, 2, 0)
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHeader.Location = New System.Drawing.Point(3, 2)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.tabpanBaseH.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(435, 56)
        Me.panHeader.TabIndex = 16
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(52, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(342, 56)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(4, 28)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(334, 28)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Select date to calculate CII for selected date"
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 5)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(334, 18)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "CII for date"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.CIISimulation_32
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
        Me.btnHelp.Location = New System.Drawing.Point(398, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'StackPanel1
        '
        Me.tabpanBaseH.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 470)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.tabpanBaseH.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(441, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'cbtCancel
        '
        Me.cbtCancel.Location = New System.Drawing.Point(351, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 2
        Me.cbtCancel.Text = "Close"
        '
        'panCaptions
        '
        Me.panCaptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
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
        Me.panCaptions.Size = New System.Drawing.Size(359, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(351, 28)
        Me.lblSubheader.TabIndex = 6
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(351, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "CII simulation"
        '
        'StackPanel3
        '
        Me.tabpanDateSettings.SetColumn(Me.StackPanel3, 1)
        Me.StackPanel3.Controls.Add(Me.LabelControl2)
        Me.StackPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel3.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.TopDown
        Me.StackPanel3.Location = New System.Drawing.Point(307, 3)
        Me.StackPanel3.Name = "StackPanel3"
        Me.tabpanDateSettings.SetRow(Me.StackPanel3, 0)
        Me.StackPanel3.Size = New System.Drawing.Size(121, 294)
        Me.StackPanel3.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl2.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl2.Location = New System.Drawing.Point(13, 3)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(94, 219)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "CII calculator. Select date for calculation. CII calculation is performed for sel" &
    "ected date and year. CII contains correction factors if applicable."
        '
        'dlgCIIOnDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(441, 520)
        Me.Controls.Add(Me.tabpanBaseH)
        Me.IconOptions.ShowIcon = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgCIIOnDate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CII for date"
        CType(Me.tabpanBaseH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBaseH.ResumeLayout(False)
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.tabpanDateSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanDateSettings.ResumeLayout(False)
        Me.tabpanDateSettings.PerformLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        Me.StackPanel2.PerformLayout()
        CType(Me.datCIIDate.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panHeader.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel3.ResumeLayout(False)
        Me.StackPanel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabpanBaseH As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabpanDateSettings As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents datCIIDate As DevExpress.XtraEditors.Controls.CalendarControl
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCIIForSelctedDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents StackPanel3 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
End Class
