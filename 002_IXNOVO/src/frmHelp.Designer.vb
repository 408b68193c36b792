<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelp))
        Me.webHelp = New System.Windows.Forms.WebBrowser()
        Me.stripNavigator = New System.Windows.Forms.ToolStrip()
        Me.strbutGoBack = New System.Windows.Forms.ToolStripButton()
        Me.strbutGoForward = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.strbutPrint = New System.Windows.Forms.ToolStripButton()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.stripNavigator.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        Me.SuspendLayout()
        '
        'webHelp
        '
        Me.webHelp.AllowWebBrowserDrop = False
        Me.tabpanBase.SetColumn(Me.webHelp, 0)
        Me.webHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webHelp.Location = New System.Drawing.Point(4, 39)
        Me.webHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.webHelp.MinimumSize = New System.Drawing.Size(24, 25)
        Me.webHelp.Name = "webHelp"
        Me.tabpanBase.SetRow(Me.webHelp, 1)
        Me.webHelp.ScriptErrorsSuppressed = True
        Me.webHelp.Size = New System.Drawing.Size(909, 552)
        Me.webHelp.TabIndex = 0
        '
        'stripNavigator
        '
        Me.tabpanBase.SetColumn(Me.stripNavigator, 0)
        Me.stripNavigator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stripNavigator.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.stripNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.strbutGoBack, Me.strbutGoForward, Me.ToolStripSeparator1, Me.strbutPrint})
        Me.stripNavigator.Location = New System.Drawing.Point(0, 0)
        Me.stripNavigator.Name = "stripNavigator"
        Me.tabpanBase.SetRow(Me.stripNavigator, 0)
        Me.stripNavigator.Size = New System.Drawing.Size(917, 35)
        Me.stripNavigator.TabIndex = 1
        Me.stripNavigator.Text = "ToolStrip1"
        '
        'strbutGoBack
        '
        Me.strbutGoBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.strbutGoBack.Image = CType(resources.GetObject("strbutGoBack.Image"), System.Drawing.Image)
        Me.strbutGoBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.strbutGoBack.Name = "strbutGoBack"
        Me.strbutGoBack.Size = New System.Drawing.Size(29, 32)
        Me.strbutGoBack.Text = "Go previous page"
        '
        'strbutGoForward
        '
        Me.strbutGoForward.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.strbutGoForward.Image = CType(resources.GetObject("strbutGoForward.Image"), System.Drawing.Image)
        Me.strbutGoForward.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.strbutGoForward.Name = "strbutGoForward"
        Me.strbutGoForward.Size = New System.Drawing.Size(29, 32)
        Me.strbutGoForward.Text = "Go next page"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 35)
        '
        'strbutPrint
        '
        Me.strbutPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.strbutPrint.Image = My.Resources.Resources.Printer_16_1
        Me.strbutPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.strbutPrint.Name = "strbutPrint"
        Me.strbutPrint.Size = New System.Drawing.Size(29, 32)
        Me.strbutPrint.Text = "Print this page"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.stripNavigator)
        Me.tabpanBase.Controls.Add(Me.webHelp)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 35.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(917, 595)
        Me.tabpanBase.TabIndex = 2
        '
        'frmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(917, 595)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmHelp.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1114, 1220)
        Me.MinimumSize = New System.Drawing.Size(661, 358)
        Me.Name = "frmHelp"
        Me.Text = "VOYAGER Help - loading..."
        Me.TopMost = True
        Me.stripNavigator.ResumeLayout(False)
        Me.stripNavigator.PerformLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        Me.tabpanBase.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents webHelp As System.Windows.Forms.WebBrowser
    Friend WithEvents stripNavigator As System.Windows.Forms.ToolStrip
    Friend WithEvents strbutGoBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents strbutGoForward As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents strbutPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
End Class
