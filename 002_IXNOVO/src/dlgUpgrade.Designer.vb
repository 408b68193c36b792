<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgUpgrade
    Inherits DevExpress.XtraEditors.XtraForm

    'XtraForm overrides dispose to clean up the component list.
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
        Me.gboxUpgrade = New DevExpress.XtraEditors.GroupControl()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.panProgress = New DevExpress.XtraEditors.PanelControl()
        Me.lblDownloadSize = New DevExpress.XtraEditors.LabelControl()
        Me.pbarDownloadProgress = New DevExpress.XtraEditors.ProgressBarControl()
        Me.gboxDownload = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblDownloadNow = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.gboxRecommended = New DevExpress.XtraEditors.GroupControl()
        Me.lblUpgradeNow = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblNewVersion = New DevExpress.XtraEditors.LabelControl()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.ftpDownload = New Evvotra.EvvotraFTP()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel3 = New DevExpress.Utils.Layout.StackPanel()
        CType(Me.gboxUpgrade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxUpgrade.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.panProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panProgress.SuspendLayout()
        CType(Me.pbarDownloadProgress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDownload, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDownload.SuspendLayout()
        CType(Me.gboxRecommended, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxRecommended.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'gboxUpgrade
        '
        Me.tabpanBase.SetColumn(Me.gboxUpgrade, 0)
        Me.gboxUpgrade.Controls.Add(Me.TablePanel1)
        Me.gboxUpgrade.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxUpgrade.Location = New System.Drawing.Point(4, 4)
        Me.gboxUpgrade.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxUpgrade.Name = "gboxUpgrade"
        Me.tabpanBase.SetRow(Me.gboxUpgrade, 0)
        Me.gboxUpgrade.Size = New System.Drawing.Size(578, 457)
        Me.gboxUpgrade.TabIndex = 0
        Me.gboxUpgrade.Text = "Upgrade options"
        '
        'TablePanel1
        '
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.StackPanel2)
        Me.TablePanel1.Controls.Add(Me.panProgress)
        Me.TablePanel1.Controls.Add(Me.gboxRecommended)
        Me.TablePanel1.Controls.Add(Me.gboxDownload)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(2, 28)
        Me.TablePanel1.Name = "TablePanel1"
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 31.59999!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 107.5999!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 171.5999!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(574, 427)
        Me.TablePanel1.TabIndex = 62
        Me.TablePanel1.UseSkinIndents = True
        '
        'panProgress
        '
        Me.TablePanel1.SetColumn(Me.panProgress, 0)
        Me.panProgress.Controls.Add(Me.StackPanel3)
        Me.panProgress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panProgress.Location = New System.Drawing.Point(15, 326)
        Me.panProgress.Name = "panProgress"
        Me.TablePanel1.SetRow(Me.panProgress, 3)
        Me.panProgress.Size = New System.Drawing.Size(544, 86)
        Me.panProgress.TabIndex = 61
        '
        'lblDownloadSize
        '
        Me.lblDownloadSize.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDownloadSize.Location = New System.Drawing.Point(23, 16)
        Me.lblDownloadSize.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDownloadSize.Name = "lblDownloadSize"
        Me.lblDownloadSize.Size = New System.Drawing.Size(493, 16)
        Me.lblDownloadSize.TabIndex = 60
        Me.lblDownloadSize.Text = "Download size:"
        '
        'pbarDownloadProgress
        '
        Me.pbarDownloadProgress.Location = New System.Drawing.Point(23, 40)
        Me.pbarDownloadProgress.Margin = New System.Windows.Forms.Padding(4)
        Me.pbarDownloadProgress.Name = "pbarDownloadProgress"
        Me.pbarDownloadProgress.Properties.EndColor = System.Drawing.Color.Green
        Me.pbarDownloadProgress.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.pbarDownloadProgress.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.pbarDownloadProgress.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pbarDownloadProgress.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.pbarDownloadProgress.Properties.ShowTitle = True
        Me.pbarDownloadProgress.Properties.StartColor = System.Drawing.Color.Green
        Me.pbarDownloadProgress.Properties.Step = 1
        Me.pbarDownloadProgress.Size = New System.Drawing.Size(494, 22)
        Me.pbarDownloadProgress.TabIndex = 6
        '
        'gboxDownload
        '
        Me.TablePanel1.SetColumn(Me.gboxDownload, 0)
        Me.gboxDownload.Controls.Add(Me.LabelControl5)
        Me.gboxDownload.Controls.Add(Me.LabelControl4)
        Me.gboxDownload.Controls.Add(Me.LabelControl3)
        Me.gboxDownload.Controls.Add(Me.lblDownloadNow)
        Me.gboxDownload.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDownload.Location = New System.Drawing.Point(17, 156)
        Me.gboxDownload.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDownload.Name = "gboxDownload"
        Me.TablePanel1.SetRow(Me.gboxDownload, 2)
        Me.gboxDownload.Size = New System.Drawing.Size(540, 164)
        Me.gboxDownload.TabIndex = 11
        Me.gboxDownload.Text = "Download"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Underline)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(9, 107)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(118, 16)
        Me.LabelControl5.TabIndex = 59
        Me.LabelControl5.Text = "Information:"
        '
        'LabelControl4
        '
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(9, 131)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(469, 16)
        Me.LabelControl4.TabIndex = 59
        Me.LabelControl4.Text = "By default downloaded latest version file is stored on Desktop"
        '
        'LabelControl3
        '
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(9, 45)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(478, 16)
        Me.LabelControl3.TabIndex = 58
        Me.LabelControl3.Text = "Click link below to download latest version only"
        '
        'lblDownloadNow
        '
        Me.lblDownloadNow.Location = New System.Drawing.Point(9, 68)
        Me.lblDownloadNow.Name = "lblDownloadNow"
        Me.lblDownloadNow.Size = New System.Drawing.Size(296, 16)
        Me.lblDownloadNow.TabIndex = 5
        Me.lblDownloadNow.Text = "Download VOYAGER latest version for later upgrade"
        '
        'gboxRecommended
        '
        Me.TablePanel1.SetColumn(Me.gboxRecommended, 0)
        Me.gboxRecommended.Controls.Add(Me.lblUpgradeNow)
        Me.gboxRecommended.Controls.Add(Me.LabelControl2)
        Me.gboxRecommended.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxRecommended.Location = New System.Drawing.Point(17, 48)
        Me.gboxRecommended.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxRecommended.Name = "gboxRecommended"
        Me.TablePanel1.SetRow(Me.gboxRecommended, 1)
        Me.gboxRecommended.Size = New System.Drawing.Size(540, 100)
        Me.gboxRecommended.TabIndex = 10
        Me.gboxRecommended.Text = "Upgrade (recommended)"
        '
        'lblUpgradeNow
        '
        Me.lblUpgradeNow.Location = New System.Drawing.Point(9, 71)
        Me.lblUpgradeNow.Name = "lblUpgradeNow"
        Me.lblUpgradeNow.Size = New System.Drawing.Size(327, 16)
        Me.lblUpgradeNow.TabIndex = 4
        Me.lblUpgradeNow.Text = "Upgrade VOYAGER to lates version NOW (recommended)"
        '
        'LabelControl2
        '
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(9, 48)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(478, 16)
        Me.LabelControl2.TabIndex = 57
        Me.LabelControl2.Text = "Click link below to download and upgrage VOYAGER now"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(4, 6)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(243, 16)
        Me.LabelControl1.TabIndex = 56
        Me.LabelControl1.Text = "New version of the VOYAGER available:"
        '
        'lblNewVersion
        '
        Me.lblNewVersion.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNewVersion.Appearance.Options.UseFont = True
        Me.lblNewVersion.Appearance.Options.UseTextOptions = True
        Me.lblNewVersion.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblNewVersion.Location = New System.Drawing.Point(255, 6)
        Me.lblNewVersion.Margin = New System.Windows.Forms.Padding(4)
        Me.lblNewVersion.Name = "lblNewVersion"
        Me.lblNewVersion.Size = New System.Drawing.Size(31, 16)
        Me.lblNewVersion.TabIndex = 57
        Me.lblNewVersion.Text = "8.XX"
        '
        'cbtCancel
        '
        Me.cbtCancel.Location = New System.Drawing.Point(491, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 2
        Me.cbtCancel.Text = "Exit"
        '
        'ftpDownload
        '
        Me.ftpDownload.CurrentWorkingDirectory = Nothing
        Me.ftpDownload.Timeout = 30000
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.gboxUpgrade)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 54.79985!)})
        Me.tabpanBase.Size = New System.Drawing.Size(586, 520)
        Me.tabpanBase.TabIndex = 3
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 467)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(586, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'StackPanel2
        '
        Me.TablePanel1.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.LabelControl1)
        Me.StackPanel2.Controls.Add(Me.lblNewVersion)
        Me.StackPanel2.Location = New System.Drawing.Point(15, 14)
        Me.StackPanel2.Name = "StackPanel2"
        Me.TablePanel1.SetRow(Me.StackPanel2, 0)
        Me.StackPanel2.Size = New System.Drawing.Size(544, 28)
        Me.StackPanel2.TabIndex = 62
        '
        'StackPanel3
        '
        Me.StackPanel3.Controls.Add(Me.lblDownloadSize)
        Me.StackPanel3.Controls.Add(Me.pbarDownloadProgress)
        Me.StackPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel3.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.TopDown
        Me.StackPanel3.Location = New System.Drawing.Point(2, 2)
        Me.StackPanel3.Name = "StackPanel3"
        Me.StackPanel3.Size = New System.Drawing.Size(540, 82)
        Me.StackPanel3.TabIndex = 0
        Me.StackPanel3.UseSkinIndents = True
        '
        'dlgUpgrade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(586, 520)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.ShowIcon = False
        Me.Location = New System.Drawing.Point(50, 50)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgUpgrade"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "VOYAGER upgrade"
        CType(Me.gboxUpgrade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxUpgrade.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.panProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panProgress.ResumeLayout(False)
        CType(Me.pbarDownloadProgress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDownload, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDownload.ResumeLayout(False)
        Me.gboxDownload.PerformLayout()
        CType(Me.gboxRecommended, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxRecommended.ResumeLayout(False)
        Me.gboxRecommended.PerformLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        Me.StackPanel2.PerformLayout()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel3.ResumeLayout(False)
        Me.StackPanel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboxUpgrade As DevExpress.XtraEditors.GroupControl
    Friend WithEvents pbarDownloadProgress As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ftpDownload As Evvotra.EvvotraFTP
    Friend WithEvents gboxDownload As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxRecommended As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents lblNewVersion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUpgradeNow As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lblDownloadNow As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lblDownloadSize As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents panProgress As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel3 As DevExpress.Utils.Layout.StackPanel
End Class
