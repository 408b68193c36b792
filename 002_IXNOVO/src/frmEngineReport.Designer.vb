<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEngineReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEngineReport))
        Me.scrBaseEngine = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.scrBaseEngineDetails = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cbtHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPrintEngine = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtUpdate = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.chkAE4 = New DevExpress.XtraEditors.CheckButton()
        Me.chkAE3 = New DevExpress.XtraEditors.CheckButton()
        Me.chkAE2 = New DevExpress.XtraEditors.CheckButton()
        Me.chkAE1 = New DevExpress.XtraEditors.CheckButton()
        Me.chkME4 = New DevExpress.XtraEditors.CheckButton()
        Me.chkME3 = New DevExpress.XtraEditors.CheckButton()
        Me.chkME2 = New DevExpress.XtraEditors.CheckButton()
        Me.chkME1 = New DevExpress.XtraEditors.CheckButton()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.StackPanel3 = New DevExpress.Utils.Layout.StackPanel()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel3.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        Me.SuspendLayout()
        '
        'scrBaseEngine
        '
        Me.tabpanBase.SetColumn(Me.scrBaseEngine, 0)
        Me.scrBaseEngine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scrBaseEngine.Location = New System.Drawing.Point(4, 4)
        Me.scrBaseEngine.Margin = New System.Windows.Forms.Padding(4)
        Me.scrBaseEngine.Name = "scrBaseEngine"
        Me.tabpanBase.SetRow(Me.scrBaseEngine, 0)
        Me.scrBaseEngine.Size = New System.Drawing.Size(512, 724)
        Me.scrBaseEngine.TabIndex = 0
        '
        'scrBaseEngineDetails
        '
        Me.TablePanel1.SetColumn(Me.scrBaseEngineDetails, 0)
        Me.scrBaseEngineDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scrBaseEngineDetails.Location = New System.Drawing.Point(0, 82)
        Me.scrBaseEngineDetails.Margin = New System.Windows.Forms.Padding(0)
        Me.scrBaseEngineDetails.Name = "scrBaseEngineDetails"
        Me.TablePanel1.SetRow(Me.scrBaseEngineDetails, 1)
        Me.scrBaseEngineDetails.Size = New System.Drawing.Size(653, 644)
        Me.scrBaseEngineDetails.TabIndex = 0
        '
        'cbtHelp
        '
        Me.cbtHelp.AllowFocus = False
        Me.cbtHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtHelp.ImageOptions.Image = My.Resources.Resources.Help_16_1
        Me.cbtHelp.Location = New System.Drawing.Point(517, 1)
        Me.cbtHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtHelp.Name = "cbtHelp"
        Me.cbtHelp.Size = New System.Drawing.Size(62, 28)
        Me.cbtHelp.TabIndex = 13
        Me.cbtHelp.TabStop = False
        Me.cbtHelp.Text = "Help"
        Me.cbtHelp.ToolTip = "Display context help"
        '
        'cbtCancel
        '
        Me.cbtCancel.AllowFocus = False
        Me.cbtCancel.Location = New System.Drawing.Point(238, 1)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(46, 28)
        Me.cbtCancel.TabIndex = 12
        Me.cbtCancel.TabStop = False
        Me.cbtCancel.Text = "Cancel"
        Me.cbtCancel.ToolTip = "Cancel updates Engine Report hot spots"
        Me.cbtCancel.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.cbtCancel.ToolTipTitle = "Engine Report edit mode"
        '
        'cbtPrintEngine
        '
        Me.cbtPrintEngine.AllowFocus = False
        Me.cbtPrintEngine.ImageOptions.Image = My.Resources.Resources.Printer_16_1
        Me.cbtPrintEngine.Location = New System.Drawing.Point(4, 1)
        Me.cbtPrintEngine.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrintEngine.Name = "cbtPrintEngine"
        Me.cbtPrintEngine.Size = New System.Drawing.Size(101, 28)
        Me.cbtPrintEngine.TabIndex = 11
        Me.cbtPrintEngine.TabStop = False
        Me.cbtPrintEngine.Text = "Print Engine"
        Me.cbtPrintEngine.ToolTip = "Prints selected Engine"
        Me.cbtPrintEngine.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.cbtPrintEngine.ToolTipTitle = "Engine printing"
        '
        'cbtUpdate
        '
        Me.cbtUpdate.AllowFocus = False
        Me.cbtUpdate.Location = New System.Drawing.Point(167, 1)
        Me.cbtUpdate.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtUpdate.Name = "cbtUpdate"
        Me.cbtUpdate.Size = New System.Drawing.Size(63, 28)
        Me.cbtUpdate.TabIndex = 10
        Me.cbtUpdate.TabStop = False
        Me.cbtUpdate.Text = "Update"
        Me.cbtUpdate.ToolTip = "Updates Engine Report hot spots"
        Me.cbtUpdate.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.cbtUpdate.ToolTipTitle = "Engine Report edit mode"
        '
        'cbtEdit
        '
        Me.cbtEdit.AllowFocus = False
        Me.cbtEdit.Location = New System.Drawing.Point(113, 1)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(46, 28)
        Me.cbtEdit.TabIndex = 9
        Me.cbtEdit.TabStop = False
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Runs Engine Report edit mode to setup hot spots"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.cbtEdit.ToolTipTitle = "Engine Report view mode"
        '
        'chkAE4
        '
        Me.chkAE4.AllowFocus = False
        Me.chkAE4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkAE4.Appearance.Options.UseFont = True
        Me.chkAE4.GroupIndex = 1
        Me.chkAE4.Location = New System.Drawing.Point(463, 1)
        Me.chkAE4.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAE4.Name = "chkAE4"
        Me.chkAE4.Size = New System.Drawing.Size(46, 28)
        Me.chkAE4.TabIndex = 7
        Me.chkAE4.TabStop = False
        Me.chkAE4.Tag = "EngineButton"
        Me.chkAE4.Text = "AE 4"
        Me.chkAE4.ToolTip = "Select engine to display information"
        Me.chkAE4.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.chkAE4.ToolTipTitle = "Engine selector"
        '
        'chkAE3
        '
        Me.chkAE3.AllowFocus = False
        Me.chkAE3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkAE3.Appearance.Options.UseFont = True
        Me.chkAE3.GroupIndex = 1
        Me.chkAE3.Location = New System.Drawing.Point(409, 1)
        Me.chkAE3.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAE3.Name = "chkAE3"
        Me.chkAE3.Size = New System.Drawing.Size(46, 28)
        Me.chkAE3.TabIndex = 6
        Me.chkAE3.TabStop = False
        Me.chkAE3.Tag = "EngineButton"
        Me.chkAE3.Text = "AE 3"
        Me.chkAE3.ToolTip = "Select engine to display information"
        Me.chkAE3.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.chkAE3.ToolTipTitle = "Engine selector"
        '
        'chkAE2
        '
        Me.chkAE2.AllowFocus = False
        Me.chkAE2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkAE2.Appearance.Options.UseFont = True
        Me.chkAE2.GroupIndex = 1
        Me.chkAE2.Location = New System.Drawing.Point(355, 1)
        Me.chkAE2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAE2.Name = "chkAE2"
        Me.chkAE2.Size = New System.Drawing.Size(46, 28)
        Me.chkAE2.TabIndex = 5
        Me.chkAE2.TabStop = False
        Me.chkAE2.Tag = "EngineButton"
        Me.chkAE2.Text = "AE 2"
        Me.chkAE2.ToolTip = "Select engine to display information"
        Me.chkAE2.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.chkAE2.ToolTipTitle = "Engine selector"
        '
        'chkAE1
        '
        Me.chkAE1.AllowFocus = False
        Me.chkAE1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkAE1.Appearance.Options.UseFont = True
        Me.chkAE1.GroupIndex = 1
        Me.chkAE1.Location = New System.Drawing.Point(301, 1)
        Me.chkAE1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAE1.Name = "chkAE1"
        Me.chkAE1.Size = New System.Drawing.Size(46, 28)
        Me.chkAE1.TabIndex = 4
        Me.chkAE1.TabStop = False
        Me.chkAE1.Tag = "EngineButton"
        Me.chkAE1.Text = "AE 1"
        Me.chkAE1.ToolTip = "Select engine to display information"
        Me.chkAE1.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.chkAE1.ToolTipTitle = "Engine selector"
        '
        'chkME4
        '
        Me.chkME4.AllowFocus = False
        Me.chkME4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkME4.Appearance.Options.UseFont = True
        Me.chkME4.GroupIndex = 1
        Me.chkME4.Location = New System.Drawing.Point(166, 1)
        Me.chkME4.Margin = New System.Windows.Forms.Padding(4)
        Me.chkME4.Name = "chkME4"
        Me.chkME4.Size = New System.Drawing.Size(46, 28)
        Me.chkME4.TabIndex = 3
        Me.chkME4.TabStop = False
        Me.chkME4.Tag = "EngineButton"
        Me.chkME4.Text = "ME 4"
        Me.chkME4.ToolTip = "Select engine to display information"
        Me.chkME4.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.chkME4.ToolTipTitle = "Engine selector"
        '
        'chkME3
        '
        Me.chkME3.AllowFocus = False
        Me.chkME3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkME3.Appearance.Options.UseFont = True
        Me.chkME3.GroupIndex = 1
        Me.chkME3.Location = New System.Drawing.Point(112, 1)
        Me.chkME3.Margin = New System.Windows.Forms.Padding(4)
        Me.chkME3.Name = "chkME3"
        Me.chkME3.Size = New System.Drawing.Size(46, 28)
        Me.chkME3.TabIndex = 2
        Me.chkME3.TabStop = False
        Me.chkME3.Tag = "EngineButton"
        Me.chkME3.Text = "ME 3"
        Me.chkME3.ToolTip = "Select engine to display information"
        Me.chkME3.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.chkME3.ToolTipTitle = "Engine selector"
        '
        'chkME2
        '
        Me.chkME2.AllowFocus = False
        Me.chkME2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkME2.Appearance.Options.UseFont = True
        Me.chkME2.GroupIndex = 1
        Me.chkME2.Location = New System.Drawing.Point(58, 1)
        Me.chkME2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkME2.Name = "chkME2"
        Me.chkME2.Size = New System.Drawing.Size(46, 28)
        Me.chkME2.TabIndex = 1
        Me.chkME2.TabStop = False
        Me.chkME2.Tag = "EngineButton"
        Me.chkME2.Text = "ME 2"
        Me.chkME2.ToolTip = "Select engine to display information"
        Me.chkME2.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.chkME2.ToolTipTitle = "Engine selector"
        '
        'chkME1
        '
        Me.chkME1.AllowFocus = False
        Me.chkME1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkME1.Appearance.Options.UseFont = True
        Me.chkME1.Checked = True
        Me.chkME1.GroupIndex = 1
        Me.chkME1.Location = New System.Drawing.Point(4, 1)
        Me.chkME1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkME1.Name = "chkME1"
        Me.chkME1.Size = New System.Drawing.Size(46, 28)
        Me.chkME1.TabIndex = 0
        Me.chkME1.Tag = "EngineButton"
        Me.chkME1.Text = "ME 1"
        Me.chkME1.ToolTip = "Select engine to display information"
        Me.chkME1.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.chkME1.ToolTipTitle = "Engine selector"
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 1)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.scrBaseEngineDetails)
        Me.TablePanel1.Controls.Add(Me.TablePanel2)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(523, 3)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 0)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 82.39991!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(653, 726)
        Me.TablePanel1.TabIndex = 2
        '
        'TablePanel2
        '
        Me.TablePanel1.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel2.Controls.Add(Me.StackPanel3)
        Me.TablePanel2.Controls.Add(Me.StackPanel2)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(3, 3)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel1.SetRow(Me.TablePanel2, 0)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(647, 76)
        Me.TablePanel2.TabIndex = 1
        '
        'StackPanel2
        '
        Me.StackPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TablePanel2.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.chkME1)
        Me.StackPanel2.Controls.Add(Me.chkME2)
        Me.StackPanel2.Controls.Add(Me.chkME3)
        Me.StackPanel2.Controls.Add(Me.chkME4)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.chkAE1)
        Me.StackPanel2.Controls.Add(Me.chkAE2)
        Me.StackPanel2.Controls.Add(Me.chkAE3)
        Me.StackPanel2.Controls.Add(Me.chkAE4)
        Me.StackPanel2.Controls.Add(Me.cbtHelp)
        Me.StackPanel2.Location = New System.Drawing.Point(3, 4)
        Me.StackPanel2.Name = "StackPanel2"
        Me.TablePanel2.SetRow(Me.StackPanel2, 0)
        Me.StackPanel2.Size = New System.Drawing.Size(641, 30)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(219, 3)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 4
        '
        'StackPanel3
        '
        Me.TablePanel2.SetColumn(Me.StackPanel3, 0)
        Me.StackPanel3.Controls.Add(Me.cbtPrintEngine)
        Me.StackPanel3.Controls.Add(Me.cbtEdit)
        Me.StackPanel3.Controls.Add(Me.cbtUpdate)
        Me.StackPanel3.Controls.Add(Me.cbtCancel)
        Me.StackPanel3.Location = New System.Drawing.Point(3, 42)
        Me.StackPanel3.Name = "StackPanel3"
        Me.TablePanel2.SetRow(Me.StackPanel3, 1)
        Me.StackPanel3.Size = New System.Drawing.Size(641, 30)
        Me.StackPanel3.TabIndex = 1
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 520.0!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.scrBaseEngine)
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1179, 732)
        Me.tabpanBase.TabIndex = 3
        '
        'frmEngineReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1179, 732)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmEngineReport.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1181, 728)
        Me.Name = "frmEngineReport"
        Me.Text = "Engine Report"
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel3.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents scrBaseEngine As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents chkME1 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkAE4 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkAE3 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkAE2 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkAE1 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkME4 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkME3 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkME2 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents cbtUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtPrintEngine As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents scrBaseEngineDetails As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel3 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
End Class
