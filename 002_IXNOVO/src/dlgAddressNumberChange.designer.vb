<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAddressNumberChange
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
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtNEWAddressNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtOLDAddressNumber = New DevExpress.XtraEditors.TextEdit()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.txtNEWAddressNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOLDAddressNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.gboxGeneral.Controls.Add(Me.LabelControl2)
        Me.gboxGeneral.Controls.Add(Me.LabelControl1)
        Me.gboxGeneral.Controls.Add(Me.txtNEWAddressNumber)
        Me.gboxGeneral.Controls.Add(Me.txtOLDAddressNumber)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBase.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(363, 122)
        Me.gboxGeneral.TabIndex = 2
        Me.gboxGeneral.Text = "Address numbers"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(8, 72)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(155, 16)
        Me.LabelControl2.TabIndex = 50
        Me.LabelControl2.Text = "New address number:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(8, 42)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(155, 16)
        Me.LabelControl1.TabIndex = 49
        Me.LabelControl1.Text = "Actual address number:"
        '
        'txtNEWAddressNumber
        '
        Me.txtNEWAddressNumber.EditValue = ""
        Me.txtNEWAddressNumber.Location = New System.Drawing.Point(169, 69)
        Me.txtNEWAddressNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtNEWAddressNumber.Name = "txtNEWAddressNumber"
        Me.txtNEWAddressNumber.Properties.MaxLength = 5
        Me.txtNEWAddressNumber.Size = New System.Drawing.Size(94, 22)
        Me.txtNEWAddressNumber.TabIndex = 0
        Me.txtNEWAddressNumber.ToolTip = "New address number"
        Me.txtNEWAddressNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtOLDAddressNumber
        '
        Me.txtOLDAddressNumber.EditValue = ""
        Me.txtOLDAddressNumber.Location = New System.Drawing.Point(169, 39)
        Me.txtOLDAddressNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtOLDAddressNumber.Name = "txtOLDAddressNumber"
        Me.txtOLDAddressNumber.Properties.MaxLength = 5
        Me.txtOLDAddressNumber.Properties.ReadOnly = True
        Me.txtOLDAddressNumber.Size = New System.Drawing.Size(94, 22)
        Me.txtOLDAddressNumber.TabIndex = 1
        Me.txtOLDAddressNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(12, 12)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.StyleController = Me.LayoutControl1
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.cbtCancel)
        Me.LayoutControl1.Controls.Add(Me.cbtOK)
        Me.LayoutControl1.Location = New System.Drawing.Point(162, -4)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1263, 0, 812, 500)
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(200, 53)
        Me.LayoutControl1.TabIndex = 5
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(102, 12)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.StyleController = Me.LayoutControl1
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem1})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(200, 53)
        Me.Root.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.cbtCancel
        Me.LayoutControlItem2.Location = New System.Drawing.Point(90, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(90, 33)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.cbtOK
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(90, 33)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.gboxGeneral)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 102.0001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(371, 180)
        Me.tabpanBase.TabIndex = 4
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.LayoutControl1)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 133)
        Me.StackPanel1.Name = "StackPanel1"
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(365, 44)
        Me.StackPanel1.TabIndex = 0
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgAddressNumberChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(371, 180)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAddressNumberChange"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Address number change"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.txtNEWAddressNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOLDAddressNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtNEWAddressNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOLDAddressNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
