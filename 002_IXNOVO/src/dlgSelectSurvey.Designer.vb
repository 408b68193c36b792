<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSelectSurvey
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgSelectSurvey))
        Me.imlSurveys = New System.Windows.Forms.ImageList(Me.components)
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
        'imlSurveys
        '
        Me.imlSurveys.ImageStream = CType(resources.GetObject("imlSurveys.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlSurveys.TransparentColor = System.Drawing.Color.Transparent
        Me.imlSurveys.Images.SetKeyName(0, "FuelSu_32.png")
        Me.imlSurveys.Images.SetKeyName(1, "OilSu_32.png")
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
        Me.gboxSelection.Size = New System.Drawing.Size(282, 102)
        Me.gboxSelection.TabIndex = 0
        Me.gboxSelection.Text = "Survey selection"
        '
        'rbtgroupSelection
        '
        Me.rbtgroupSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbtgroupSelection.Location = New System.Drawing.Point(2, 28)
        Me.rbtgroupSelection.Name = "rbtgroupSelection"
        Me.rbtgroupSelection.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Fuel survey"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Oil survey")})
        Me.rbtgroupSelection.Size = New System.Drawing.Size(278, 72)
        Me.rbtgroupSelection.TabIndex = 0
        '
        'cbtOK
        '
        Me.cbtOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtOK.Location = New System.Drawing.Point(100, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "OK"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(194, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.gboxSelection)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 57.99999!)})
        Me.tabpanBase.Size = New System.Drawing.Size(290, 168)
        Me.tabpanBase.TabIndex = 2
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 114)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(290, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'dlgSelectSurvey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(290, 168)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSelectSurvey"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Survey selection"
        CType(Me.gboxSelection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSelection.ResumeLayout(False)
        CType(Me.rbtgroupSelection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imlSurveys As System.Windows.Forms.ImageList
    Friend WithEvents gboxSelection As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents rbtgroupSelection As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
