<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class A_Templates
    Inherits DevExpress.XtraEditors.XtraForm

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Utilisé par le Concepteur Windows Form. Ne peut pas être modifié à l'aide de l'éditeur de code.
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(A_Templates))
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.tabpanBaseH = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        CType(Me.tabpanBaseH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBaseH.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabpanBaseH
        '
        Me.tabpanBaseH.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBaseH.Controls.Add(Me.StackPanel1)
        Me.tabpanBaseH.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBaseH.Name = "tabpanBaseH"
        Me.tabpanBaseH.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBaseH.Size = New System.Drawing.Size(525, 173)
        Me.tabpanBaseH.TabIndex = 0
        '
        'StackPanel1
        '
        Me.tabpanBaseH.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.LayoutControl1)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 123)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.tabpanBaseH.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(525, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Location = New System.Drawing.Point(322, -1)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(839, 157, 812, 500)
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(200, 53)
        Me.LayoutControl1.TabIndex = 1
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(200, 53)
        Me.Root.TextVisible = False
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Location = New System.Drawing.Point(12, 294)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(513, 242)
        Me.tabpanBase.TabIndex = 1
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 205)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(507, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'cbtHelp
        '
        Me.cbtHelp.AllowFocus = False
        Me.cbtHelp.ImageOptions.Image = CType(resources.GetObject("cbtHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtHelp.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.cbtHelp.Location = New System.Drawing.Point(428, 236)
        Me.cbtHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtHelp.Name = "cbtHelp"
        Me.cbtHelp.Size = New System.Drawing.Size(29, 29)
        Me.cbtHelp.TabIndex = 2
        '
        'gboxX
        '
        ButtonImageOptions4.Image = Global.IXNOVO.My.Resources.Resources.Help_16_1
        ButtonImageOptions5.Image = Global.IXNOVO.My.Resources.Resources.Printer_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Location = New System.Drawing.Point(649, 0)
        Me.gboxX.Name = "gboxX"
        Me.gboxX.Size = New System.Drawing.Size(412, 392)
        Me.gboxX.TabIndex = 3
        Me.gboxX.Text = "Caption"
        '
        'A_Templates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1138, 690)
        Me.Controls.Add(Me.gboxX)
        Me.Controls.Add(Me.cbtHelp)
        Me.Controls.Add(Me.tabpanBase)
        Me.Controls.Add(Me.tabpanBaseH)
        Me.Name = "A_Templates"
        Me.Text = "A_Templates"
        CType(Me.tabpanBaseH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBaseH.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabpanBaseH As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
End Class
