<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCargoesManager
    Inherits DevExpress.XtraEditors.XtraForm

    'Requis par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCargoesManager))
        Me.lstCargoes = New System.Windows.Forms.ListView()
        Me.ItemStamp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CargoName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CargoUnit = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Comments = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.popmnuCargoes = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewCargo = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditCargo = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteCargo = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.popmnuCargoes.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstCargoes
        '
        Me.lstCargoes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ItemStamp, Me.CargoName, Me.CargoUnit, Me.Comments})
        Me.lstCargoes.ContextMenuStrip = Me.popmnuCargoes
        Me.lstCargoes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstCargoes.FullRowSelect = True
        Me.lstCargoes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstCargoes.HideSelection = False
        Me.lstCargoes.Location = New System.Drawing.Point(2, 28)
        Me.lstCargoes.Margin = New System.Windows.Forms.Padding(4)
        Me.lstCargoes.MultiSelect = False
        Me.lstCargoes.Name = "lstCargoes"
        Me.lstCargoes.Size = New System.Drawing.Size(701, 421)
        Me.lstCargoes.TabIndex = 0
        Me.lstCargoes.UseCompatibleStateImageBehavior = False
        Me.lstCargoes.View = System.Windows.Forms.View.Details
        '
        'ItemStamp
        '
        Me.ItemStamp.Text = "Item Stamp"
        Me.ItemStamp.Width = 0
        '
        'CargoName
        '
        Me.CargoName.Text = "Cargo"
        Me.CargoName.Width = 150
        '
        'CargoUnit
        '
        Me.CargoUnit.Text = "Unit"
        Me.CargoUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CargoUnit.Width = 70
        '
        'Comments
        '
        Me.Comments.Text = "Comments"
        Me.Comments.Width = 170
        '
        'popmnuCargoes
        '
        Me.popmnuCargoes.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuCargoes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewCargo, Me.EditCargo, Me.DeleteCargo})
        Me.popmnuCargoes.Name = "popmnuPositions"
        Me.popmnuCargoes.Size = New System.Drawing.Size(127, 82)
        '
        'NewCargo
        '
        Me.NewCargo.Image = My.Resources.Resources.Cargo_32
        Me.NewCargo.Name = "NewCargo"
        Me.NewCargo.Size = New System.Drawing.Size(126, 26)
        Me.NewCargo.Text = "New"
        '
        'EditCargo
        '
        Me.EditCargo.Image = My.Resources.Resources.Wheel_24
        Me.EditCargo.Name = "EditCargo"
        Me.EditCargo.Size = New System.Drawing.Size(126, 26)
        Me.EditCargo.Text = "Edit"
        '
        'DeleteCargo
        '
        Me.DeleteCargo.Image = My.Resources.Resources.Cross_32
        Me.DeleteCargo.Name = "DeleteCargo"
        Me.DeleteCargo.Size = New System.Drawing.Size(126, 26)
        Me.DeleteCargo.Text = "Delete"
        '
        'cbtDelete
        '
        Me.cbtDelete.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtDelete.Location = New System.Drawing.Point(456, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 2
        Me.cbtDelete.Text = "Delete"
        '
        'cbtEdit
        '
        Me.cbtEdit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtEdit.Location = New System.Drawing.Point(370, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 1
        Me.cbtEdit.Text = "Edit"
        '
        'cbtNew
        '
        Me.cbtNew.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtNew.Location = New System.Drawing.Point(284, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 0
        Me.cbtNew.Text = "New"
        '
        'cbtOK
        '
        Me.cbtOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtOK.Location = New System.Drawing.Point(623, 3)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(78, 28)
        Me.cbtOK.TabIndex = 3
        Me.cbtOK.Text = "Close"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxX)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(711, 497)
        Me.tabpanBase.TabIndex = 13
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.lstCargoes)
        ButtonImageOptions2.Image = My.Resources.Resources.Help_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(3, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(705, 451)
        Me.gboxX.TabIndex = 14
        Me.gboxX.Text = "Cargoes"
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtOK)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtDelete)
        Me.StackPanel2.Controls.Add(Me.cbtEdit)
        Me.StackPanel2.Controls.Add(Me.cbtNew)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 460)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(705, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(541, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 4
        '
        'frmCargoesManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(711, 497)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmCargoesManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(561, 518)
        Me.Name = "frmCargoesManager"
        Me.Text = "Cargoes manager"
        Me.popmnuCargoes.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstCargoes As System.Windows.Forms.ListView
    Friend WithEvents ItemStamp As System.Windows.Forms.ColumnHeader
    Friend WithEvents CargoName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CargoUnit As System.Windows.Forms.ColumnHeader
    Friend WithEvents Comments As System.Windows.Forms.ColumnHeader
    Friend WithEvents popmnuCargoes As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewCargo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditCargo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteCargo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
End Class
