<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSelectDelivery
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgSelectDelivery))
        Me.imlDelivery = New System.Windows.Forms.ImageList(Me.components)
        Me.gboxSelection = New DevExpress.XtraEditors.GroupControl()
        Me.rbtgroupSelection = New DevExpress.XtraEditors.RadioGroup()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.gboxSelection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSelection.SuspendLayout()
        CType(Me.rbtgroupSelection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'imlDelivery
        '
        Me.imlDelivery.ImageStream = CType(resources.GetObject("imlDelivery.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlDelivery.TransparentColor = System.Drawing.Color.Transparent
        Me.imlDelivery.Images.SetKeyName(0, "FuelOp_32.png")
        Me.imlDelivery.Images.SetKeyName(1, "OilsOp_32.png")
        '
        'gboxSelection
        '
        Me.tabpanBase.SetColumn(Me.gboxSelection, 0)
        Me.gboxSelection.Controls.Add(Me.rbtgroupSelection)
        Me.gboxSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxSelection.Location = New System.Drawing.Point(4, 4)
        Me.gboxSelection.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxSelection.Name = "gboxSelection"
        Me.tabpanBase.SetRow(Me.gboxSelection, 0)
        Me.gboxSelection.Size = New System.Drawing.Size(285, 108)
        Me.gboxSelection.TabIndex = 0
        Me.gboxSelection.Text = "Delivery selection"
        '
        'rbtgroupSelection
        '
        Me.rbtgroupSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbtgroupSelection.Location = New System.Drawing.Point(2, 28)
        Me.rbtgroupSelection.Name = "rbtgroupSelection"
        Me.rbtgroupSelection.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Fuel delivery"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Oil delivery")})
        Me.rbtgroupSelection.Size = New System.Drawing.Size(281, 78)
        Me.rbtgroupSelection.TabIndex = 0
        '
        'cbtOK
        '
        Me.cbtOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtOK.Location = New System.Drawing.Point(103, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "OK"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(197, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.gboxSelection)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(293, 166)
        Me.tabpanBase.TabIndex = 2
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 116)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(293, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'dlgSelectDelivery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(293, 166)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSelectDelivery"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Delivery selection"
        CType(Me.gboxSelection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSelection.ResumeLayout(False)
        CType(Me.rbtgroupSelection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents imlDelivery As ImageList
    Friend WithEvents gboxSelection As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents rbtgroupSelection As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
