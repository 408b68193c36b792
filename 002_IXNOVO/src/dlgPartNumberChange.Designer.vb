<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgPartNumberChange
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
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.spinComponentNumberSufix = New DevExpress.XtraEditors.SpinEdit()
        Me.txtComponentNumberPrefix = New DevExpress.XtraEditors.TextEdit()
        Me.txtOLDComponentNumber = New DevExpress.XtraEditors.TextEdit()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.spinComponentNumberSufix.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComponentNumberPrefix.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOLDComponentNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxGeneral
        '
        Me.tabpanBase.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.spinComponentNumberSufix)
        Me.gboxGeneral.Controls.Add(Me.txtComponentNumberPrefix)
        Me.gboxGeneral.Controls.Add(Me.txtOLDComponentNumber)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBase.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(300, 123)
        Me.gboxGeneral.TabIndex = 0
        Me.gboxGeneral.Text = "Part numbers"
        '
        'spinComponentNumberSufix
        '
        Me.spinComponentNumberSufix.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinComponentNumberSufix.Location = New System.Drawing.Point(214, 76)
        Me.spinComponentNumberSufix.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinComponentNumberSufix.Name = "spinComponentNumberSufix"
        Me.spinComponentNumberSufix.Properties.AdvancedModeOptions.Label = "Sufix"
        Me.spinComponentNumberSufix.Properties.Appearance.Options.UseTextOptions = True
        Me.spinComponentNumberSufix.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.spinComponentNumberSufix.Properties.IsFloatValue = False
        Me.spinComponentNumberSufix.Properties.MaskSettings.Set("mask", "N00")
        Me.spinComponentNumberSufix.Properties.MaxLength = 4
        Me.spinComponentNumberSufix.Properties.MaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.spinComponentNumberSufix.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinComponentNumberSufix.Size = New System.Drawing.Size(79, 40)
        Me.spinComponentNumberSufix.TabIndex = 0
        Me.spinComponentNumberSufix.ToolTip = "New part sufix numer in database"
        '
        'txtComponentNumberPrefix
        '
        Me.txtComponentNumberPrefix.Location = New System.Drawing.Point(8, 76)
        Me.txtComponentNumberPrefix.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComponentNumberPrefix.Name = "txtComponentNumberPrefix"
        Me.txtComponentNumberPrefix.Properties.AdvancedModeOptions.Label = "New part number prefix"
        Me.txtComponentNumberPrefix.Properties.Appearance.Options.UseTextOptions = True
        Me.txtComponentNumberPrefix.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtComponentNumberPrefix.Properties.ReadOnly = True
        Me.txtComponentNumberPrefix.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtComponentNumberPrefix.Size = New System.Drawing.Size(199, 40)
        Me.txtComponentNumberPrefix.TabIndex = 1
        '
        'txtOLDComponentNumber
        '
        Me.txtOLDComponentNumber.EditValue = ""
        Me.txtOLDComponentNumber.Location = New System.Drawing.Point(8, 30)
        Me.txtOLDComponentNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtOLDComponentNumber.Name = "txtOLDComponentNumber"
        Me.txtOLDComponentNumber.Properties.AdvancedModeOptions.Label = "Present part number"
        Me.txtOLDComponentNumber.Properties.MaxLength = 50
        Me.txtOLDComponentNumber.Properties.ReadOnly = True
        Me.txtOLDComponentNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtOLDComponentNumber.Size = New System.Drawing.Size(285, 40)
        Me.txtOLDComponentNumber.TabIndex = 2
        Me.txtOLDComponentNumber.TabStop = False
        Me.txtOLDComponentNumber.ToolTip = "Present part number in database"
        Me.txtOLDComponentNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(121, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(213, 11)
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
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(308, 181)
        Me.tabpanBase.TabIndex = 2
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 131)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(308, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgPartNumberChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(308, 181)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgPartNumberChange"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Part number change"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.spinComponentNumberSufix.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComponentNumberPrefix.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOLDComponentNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtOLDComponentNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents spinComponentNumberSufix As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtComponentNumberPrefix As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
