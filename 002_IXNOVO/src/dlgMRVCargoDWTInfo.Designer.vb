<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgMRVCargoDWTInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgMRVCargoDWTInfo))
        Me.cbtPrintFile = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSaveFile = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtLoadEN = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtLoadPL = New DevExpress.XtraEditors.SimpleButton()
        Me.rtfMRVCargoDWTInfo = New DevExpress.XtraRichEdit.RichEditControl()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbtPrintFile
        '
        Me.TablePanel1.SetColumn(Me.cbtPrintFile, 0)
        Me.cbtPrintFile.ImageOptions.Image = My.Resources.Resources.Printer_16_1
        Me.cbtPrintFile.ImageOptions.ImageIndex = 0
        Me.cbtPrintFile.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtPrintFile.Location = New System.Drawing.Point(4, 120)
        Me.cbtPrintFile.Margin = New System.Windows.Forms.Padding(4, 7, 4, 4)
        Me.cbtPrintFile.Name = "cbtPrintFile"
        Me.TablePanel1.SetRow(Me.cbtPrintFile, 3)
        Me.cbtPrintFile.Size = New System.Drawing.Size(35, 28)
        Me.cbtPrintFile.TabIndex = 5
        Me.cbtPrintFile.ToolTip = "Print information file"
        '
        'cbtSaveFile
        '
        Me.TablePanel1.SetColumn(Me.cbtSaveFile, 0)
        Me.cbtSaveFile.ImageOptions.Image = My.Resources.Resources.Disc35_16
        Me.cbtSaveFile.ImageOptions.ImageIndex = 0
        Me.cbtSaveFile.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtSaveFile.Location = New System.Drawing.Point(4, 80)
        Me.cbtSaveFile.Margin = New System.Windows.Forms.Padding(4, 7, 4, 4)
        Me.cbtSaveFile.Name = "cbtSaveFile"
        Me.TablePanel1.SetRow(Me.cbtSaveFile, 2)
        Me.cbtSaveFile.Size = New System.Drawing.Size(35, 28)
        Me.cbtSaveFile.TabIndex = 4
        Me.cbtSaveFile.ToolTip = "Save information to file"
        '
        'cbtLoadEN
        '
        Me.cbtLoadEN.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbtLoadEN.Appearance.Options.UseFont = True
        Me.TablePanel1.SetColumn(Me.cbtLoadEN, 0)
        Me.cbtLoadEN.ImageOptions.ImageIndex = 0
        Me.cbtLoadEN.Location = New System.Drawing.Point(3, 3)
        Me.cbtLoadEN.Name = "cbtLoadEN"
        Me.TablePanel1.SetRow(Me.cbtLoadEN, 0)
        Me.cbtLoadEN.Size = New System.Drawing.Size(36, 28)
        Me.cbtLoadEN.TabIndex = 6
        Me.cbtLoadEN.Text = "EN"
        Me.cbtLoadEN.ToolTip = "Load information file english language version"
        '
        'cbtLoadPL
        '
        Me.cbtLoadPL.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbtLoadPL.Appearance.Options.UseFont = True
        Me.TablePanel1.SetColumn(Me.cbtLoadPL, 0)
        Me.cbtLoadPL.ImageOptions.ImageIndex = 0
        Me.cbtLoadPL.Location = New System.Drawing.Point(4, 41)
        Me.cbtLoadPL.Margin = New System.Windows.Forms.Padding(4, 7, 4, 4)
        Me.cbtLoadPL.Name = "cbtLoadPL"
        Me.TablePanel1.SetRow(Me.cbtLoadPL, 1)
        Me.cbtLoadPL.Size = New System.Drawing.Size(35, 28)
        Me.cbtLoadPL.TabIndex = 7
        Me.cbtLoadPL.Text = "PL"
        Me.cbtLoadPL.ToolTip = "Load information file polish language version"
        '
        'rtfMRVCargoDWTInfo
        '
        Me.rtfMRVCargoDWTInfo.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.tabpanBase.SetColumn(Me.rtfMRVCargoDWTInfo, 1)
        Me.rtfMRVCargoDWTInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfMRVCargoDWTInfo.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.rtfMRVCargoDWTInfo.Location = New System.Drawing.Point(53, 4)
        Me.rtfMRVCargoDWTInfo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rtfMRVCargoDWTInfo.Name = "rtfMRVCargoDWTInfo"
        Me.rtfMRVCargoDWTInfo.ReadOnly = True
        Me.tabpanBase.SetRow(Me.rtfMRVCargoDWTInfo, 0)
        Me.rtfMRVCargoDWTInfo.Size = New System.Drawing.Size(855, 542)
        Me.rtfMRVCargoDWTInfo.TabIndex = 8
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 3.74!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 56.26!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.rtfMRVCargoDWTInfo)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(912, 550)
        Me.tabpanBase.TabIndex = 1
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 5.0!)})
        Me.TablePanel1.Controls.Add(Me.cbtLoadPL)
        Me.TablePanel1.Controls.Add(Me.cbtPrintFile)
        Me.TablePanel1.Controls.Add(Me.cbtLoadEN)
        Me.TablePanel1.Controls.Add(Me.cbtSaveFile)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TablePanel1.Location = New System.Drawing.Point(3, 3)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 0)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 28.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 28.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 28.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 28.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(43, 154)
        Me.TablePanel1.TabIndex = 6
        '
        'dlgMRVCargoDWTInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(912, 550)
        Me.Controls.Add(Me.tabpanBase)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(527, 358)
        Me.Name = "dlgMRVCargoDWTInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cbtPrintFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSaveFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtLoadEN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtLoadPL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rtfMRVCargoDWTInfo As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
