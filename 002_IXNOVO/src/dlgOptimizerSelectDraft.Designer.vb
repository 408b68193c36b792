<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgOptimizerSelectDraft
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgOptimizerSelectDraft))
        Me.imlImages = New DevExpress.Utils.ImageCollection(Me.components)
        Me.dlgLoadConfiguration = New System.Windows.Forms.OpenFileDialog()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.txtComments = New DevExpress.XtraEditors.MemoEdit()
        Me.txtTrim = New DevExpress.XtraEditors.TextEdit()
        Me.txtTm = New DevExpress.XtraEditors.TextEdit()
        Me.cbtImportOptimizationResults = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOptimizationReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOptimalTrim = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        CType(Me.imlImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.txtComments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTrim.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imlImages
        '
        Me.imlImages.ImageStream = CType(resources.GetObject("imlImages.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlImages.Images.SetKeyName(0, "printer.png")
        Me.imlImages.Images.SetKeyName(1, "stock_paste.png")
        Me.imlImages.Images.SetKeyName(2, "network-server-database.png")
        Me.imlImages.Images.SetKeyName(3, "old-go-next.png")
        '
        'dlgLoadConfiguration
        '
        Me.dlgLoadConfiguration.DefaultExt = "vopt"
        Me.dlgLoadConfiguration.Filter = "Voyager optimization export file (*.vopt)|*.vopt"
        Me.dlgLoadConfiguration.Title = "Import optimization results"
        '
        'gboxGeneral
        '
        Me.tabpanBase.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.txtComments)
        Me.gboxGeneral.Controls.Add(Me.txtTrim)
        Me.gboxGeneral.Controls.Add(Me.txtTm)
        Me.gboxGeneral.Controls.Add(Me.cbtImportOptimizationResults)
        Me.gboxGeneral.Controls.Add(Me.cbtOptimizationReport)
        Me.gboxGeneral.Controls.Add(Me.cbtOptimalTrim)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBase.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(484, 199)
        Me.gboxGeneral.TabIndex = 0
        Me.gboxGeneral.Text = "Optimal trim selection"
        '
        'txtComments
        '
        Me.txtComments.EditValue = ""
        Me.txtComments.Location = New System.Drawing.Point(7, 76)
        Me.txtComments.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtComments.Name = "txtComments"
        Me.txtComments.Properties.AdvancedModeOptions.Label = "Comments"
        Me.txtComments.Properties.MaxLength = 50
        Me.txtComments.Properties.ReadOnly = True
        Me.txtComments.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtComments.Size = New System.Drawing.Size(470, 79)
        Me.txtComments.TabIndex = 3
        '
        'txtTrim
        '
        Me.txtTrim.Location = New System.Drawing.Point(362, 31)
        Me.txtTrim.Name = "txtTrim"
        Me.txtTrim.Properties.AdvancedModeOptions.Label = "Optimal trim [m]"
        Me.txtTrim.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTrim.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTrim.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.txtTrim.Properties.MaxLength = 10
        Me.txtTrim.Properties.ReadOnly = True
        Me.txtTrim.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtTrim.Size = New System.Drawing.Size(115, 40)
        Me.txtTrim.TabIndex = 2
        '
        'txtTm
        '
        Me.txtTm.Location = New System.Drawing.Point(8, 31)
        Me.txtTm.Name = "txtTm"
        Me.txtTm.Properties.AdvancedModeOptions.Label = "Mid draft [m]"
        Me.txtTm.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTm.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTm.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.txtTm.Properties.MaxLength = 10
        Me.txtTm.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtTm.Size = New System.Drawing.Size(103, 40)
        Me.txtTm.TabIndex = 0
        '
        'cbtImportOptimizationResults
        '
        Me.cbtImportOptimizationResults.ImageOptions.ImageIndex = 2
        Me.cbtImportOptimizationResults.ImageOptions.ImageList = Me.imlImages
        Me.cbtImportOptimizationResults.Location = New System.Drawing.Point(132, 161)
        Me.cbtImportOptimizationResults.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtImportOptimizationResults.Name = "cbtImportOptimizationResults"
        Me.cbtImportOptimizationResults.Size = New System.Drawing.Size(205, 31)
        Me.cbtImportOptimizationResults.TabIndex = 4
        Me.cbtImportOptimizationResults.Text = "Import optimization results"
        Me.cbtImportOptimizationResults.ToolTip = "Import optimization data from external file"
        Me.cbtImportOptimizationResults.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.cbtImportOptimizationResults.ToolTipTitle = "Optimizer"
        '
        'cbtOptimizationReport
        '
        Me.cbtOptimizationReport.ImageOptions.ImageIndex = 1
        Me.cbtOptimizationReport.ImageOptions.ImageList = Me.imlImages
        Me.cbtOptimizationReport.Location = New System.Drawing.Point(345, 161)
        Me.cbtOptimizationReport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOptimizationReport.Name = "cbtOptimizationReport"
        Me.cbtOptimizationReport.Size = New System.Drawing.Size(131, 31)
        Me.cbtOptimizationReport.TabIndex = 5
        Me.cbtOptimizationReport.Text = "Open report"
        Me.cbtOptimizationReport.ToolTip = "Open optimization report"
        Me.cbtOptimizationReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.cbtOptimizationReport.ToolTipTitle = "Optimizer"
        '
        'cbtOptimalTrim
        '
        Me.cbtOptimalTrim.ImageOptions.ImageIndex = 3
        Me.cbtOptimalTrim.ImageOptions.ImageList = Me.imlImages
        Me.cbtOptimalTrim.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtOptimalTrim.Location = New System.Drawing.Point(118, 38)
        Me.cbtOptimalTrim.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOptimalTrim.Name = "cbtOptimalTrim"
        Me.cbtOptimalTrim.Size = New System.Drawing.Size(237, 26)
        Me.cbtOptimalTrim.TabIndex = 1
        Me.cbtOptimalTrim.Text = "Optimal trim [m] (-) stern trim"
        Me.cbtOptimalTrim.ToolTip = "Calculate optimal trim (less fuel consumption) for specified mid draft," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(-) stern trim."
        Me.cbtOptimalTrim.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.cbtOptimalTrim.ToolTipTitle = "Optimizer"
        '
        'cbtClose
        '
        Me.cbtClose.Location = New System.Drawing.Point(396, 11)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(86, 27)
        Me.cbtClose.TabIndex = 1
        Me.cbtClose.Text = "Close"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.gboxGeneral)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(492, 257)
        Me.tabpanBase.TabIndex = 2
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtClose)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 207)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(492, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgOptimizerSelectDraft
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 257)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("dlgOptimizerSelectDraft.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgOptimizerSelectDraft"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trim optimizer"
        CType(Me.imlImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.txtComments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTrim.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imlImages As DevExpress.Utils.ImageCollection
    Friend WithEvents dlgLoadConfiguration As OpenFileDialog
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtImportOptimizationResults As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOptimizationReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOptimalTrim As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents txtTm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTrim As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtComments As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
