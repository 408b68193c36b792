<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAdvancedReportEnclose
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
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbAdvancedReportTitle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtViewAdvancedReport = New DevExpress.XtraEditors.SimpleButton()
        Me.txtAdvancedReportFile = New DevExpress.XtraEditors.TextEdit()
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.cmbAdvancedReportTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdvancedReportFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gboxGeneral
        '
        Me.gboxGeneral.CaptionImageOptions.Image = My.Resources.Resources.DocAdvanced_16
        Me.tabpanBase.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.LabelControl3)
        Me.gboxGeneral.Controls.Add(Me.LabelControl2)
        Me.gboxGeneral.Controls.Add(Me.LabelControl1)
        Me.gboxGeneral.Controls.Add(Me.cmbAdvancedReportTitle)
        Me.gboxGeneral.Controls.Add(Me.cbtViewAdvancedReport)
        Me.gboxGeneral.Controls.Add(Me.txtAdvancedReportFile)
        Me.gboxGeneral.Controls.Add(Me.txtRemarks)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBase.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(620, 282)
        Me.gboxGeneral.TabIndex = 0
        Me.gboxGeneral.Text = "General"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(7, 107)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl3.TabIndex = 57
        Me.LabelControl3.Text = "Description:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(7, 72)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl2.TabIndex = 56
        Me.LabelControl2.Text = "File:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(7, 41)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl1.TabIndex = 55
        Me.LabelControl1.Text = "Title:"
        '
        'cmbAdvancedReportTitle
        '
        Me.cmbAdvancedReportTitle.Location = New System.Drawing.Point(87, 38)
        Me.cmbAdvancedReportTitle.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbAdvancedReportTitle.Name = "cmbAdvancedReportTitle"
        Me.cmbAdvancedReportTitle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAdvancedReportTitle.Properties.DropDownRows = 8
        Me.cmbAdvancedReportTitle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbAdvancedReportTitle.Size = New System.Drawing.Size(493, 22)
        Me.cmbAdvancedReportTitle.TabIndex = 0
        '
        'cbtViewAdvancedReport
        '
        Me.cbtViewAdvancedReport.ImageOptions.Image = My.Resources.Resources.Info_16
        Me.cbtViewAdvancedReport.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtViewAdvancedReport.Location = New System.Drawing.Point(584, 36)
        Me.cbtViewAdvancedReport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtViewAdvancedReport.Name = "cbtViewAdvancedReport"
        Me.cbtViewAdvancedReport.Size = New System.Drawing.Size(27, 27)
        Me.cbtViewAdvancedReport.TabIndex = 1
        Me.cbtViewAdvancedReport.ToolTip = "View advanced report details"
        Me.cbtViewAdvancedReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtAdvancedReportFile
        '
        Me.txtAdvancedReportFile.EditValue = ""
        Me.txtAdvancedReportFile.Location = New System.Drawing.Point(87, 69)
        Me.txtAdvancedReportFile.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtAdvancedReportFile.Name = "txtAdvancedReportFile"
        Me.txtAdvancedReportFile.Properties.MaxLength = 255
        Me.txtAdvancedReportFile.Properties.ReadOnly = True
        Me.txtAdvancedReportFile.Size = New System.Drawing.Size(519, 22)
        Me.txtAdvancedReportFile.TabIndex = 2
        Me.txtAdvancedReportFile.ToolTip = "Advanced report file"
        '
        'txtRemarks
        '
        Me.txtRemarks.EditValue = ""
        Me.txtRemarks.Location = New System.Drawing.Point(87, 105)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Properties.MaxLength = 200
        Me.txtRemarks.Properties.ReadOnly = True
        Me.txtRemarks.Size = New System.Drawing.Size(519, 164)
        Me.txtRemarks.TabIndex = 3
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(435, 8)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(527, 8)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.gboxGeneral)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 206.8002!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(628, 340)
        Me.tabpanBase.TabIndex = 2
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 293)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(622, 44)
        Me.StackPanel1.TabIndex = 0
        '
        'dlgAdvancedReportEnclose
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 340)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAdvancedReportEnclose"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Enclose advanced report"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.cmbAdvancedReportTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdvancedReportFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtViewAdvancedReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtAdvancedReportFile As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbAdvancedReportTitle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
