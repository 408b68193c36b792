<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOilsManager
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
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Engine oils", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Gearbox oils", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Turbocharger oils", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Hydraulic oils", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup5 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Compressor oils", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup6 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Cooling systems oils", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup7 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Trermo oils", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup8 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Greases", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOilsManager))
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.lstOils = New System.Windows.Forms.ListView()
        Me.ItemStamp = New System.Windows.Forms.ColumnHeader()
        Me.OilName = New System.Windows.Forms.ColumnHeader()
        Me.OilDescription = New System.Windows.Forms.ColumnHeader()
        Me.popmnuOils = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewOil = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditOil = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteOil = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxOilCodes = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.popmnuOils.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxOilCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOilCodes.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbtDelete
        '
        Me.cbtDelete.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtDelete.Location = New System.Drawing.Point(323, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 2
        Me.cbtDelete.Text = "Delete"
        '
        'cbtEdit
        '
        Me.cbtEdit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtEdit.Location = New System.Drawing.Point(237, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 1
        Me.cbtEdit.Text = "Edit"
        '
        'cbtNew
        '
        Me.cbtNew.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtNew.Location = New System.Drawing.Point(151, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 0
        Me.cbtNew.Text = "New"
        '
        'cbtOK
        '
        Me.cbtOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtOK.Location = New System.Drawing.Point(490, 3)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(78, 28)
        Me.cbtOK.TabIndex = 3
        Me.cbtOK.Text = "Close"
        '
        'lstOils
        '
        Me.lstOils.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ItemStamp, Me.OilName, Me.OilDescription})
        Me.lstOils.ContextMenuStrip = Me.popmnuOils
        Me.lstOils.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstOils.FullRowSelect = True
        ListViewGroup1.Header = "Engine oils"
        ListViewGroup1.Name = "ivgrEngineOils"
        ListViewGroup2.Header = "Gearbox oils"
        ListViewGroup2.Name = "ivgrGearboxOils"
        ListViewGroup3.Header = "Turbocharger oils"
        ListViewGroup3.Name = "ivgrTurbochargerOils"
        ListViewGroup4.Header = "Hydraulic oils"
        ListViewGroup4.Name = "ivgrHydraulicOils"
        ListViewGroup5.Header = "Compressor oils"
        ListViewGroup5.Name = "ivgrCompressorOils"
        ListViewGroup6.Header = "Cooling systems oils"
        ListViewGroup6.Name = "ivgrCoolingSystemOils"
        ListViewGroup7.Header = "Trermo oils"
        ListViewGroup7.Name = "ivgrThermoOils"
        ListViewGroup8.Header = "Greases"
        ListViewGroup8.Name = "ivgrGreases"
        Me.lstOils.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3, ListViewGroup4, ListViewGroup5, ListViewGroup6, ListViewGroup7, ListViewGroup8})
        Me.lstOils.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstOils.HideSelection = False
        Me.lstOils.Location = New System.Drawing.Point(2, 28)
        Me.lstOils.Margin = New System.Windows.Forms.Padding(4)
        Me.lstOils.MultiSelect = False
        Me.lstOils.Name = "lstOils"
        Me.lstOils.Size = New System.Drawing.Size(568, 399)
        Me.lstOils.TabIndex = 0
        Me.lstOils.UseCompatibleStateImageBehavior = False
        Me.lstOils.View = System.Windows.Forms.View.Details
        '
        'ItemStamp
        '
        Me.ItemStamp.Text = "Item Stamp"
        Me.ItemStamp.Width = 0
        '
        'OilName
        '
        Me.OilName.Text = "Oil code"
        Me.OilName.Width = 110
        '
        'OilDescription
        '
        Me.OilDescription.Text = "Oil description/usage"
        Me.OilDescription.Width = 280
        '
        'popmnuOils
        '
        Me.popmnuOils.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuOils.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewOil, Me.EditOil, Me.DeleteOil})
        Me.popmnuOils.Name = "popmnuPositions"
        Me.popmnuOils.Size = New System.Drawing.Size(127, 82)
        '
        'NewOil
        '
        Me.NewOil.Image = My.Resources.Resources.Oil_32
        Me.NewOil.Name = "NewOil"
        Me.NewOil.Size = New System.Drawing.Size(126, 26)
        Me.NewOil.Text = "New"
        '
        'EditOil
        '
        Me.EditOil.Image = My.Resources.Resources.Wheel_24
        Me.EditOil.Name = "EditOil"
        Me.EditOil.Size = New System.Drawing.Size(126, 26)
        Me.EditOil.Text = "Edit"
        '
        'DeleteOil
        '
        Me.DeleteOil.Image = My.Resources.Resources.Cross_32
        Me.DeleteOil.Name = "DeleteOil"
        Me.DeleteOil.Size = New System.Drawing.Size(126, 26)
        Me.DeleteOil.Text = "Delete"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxOilCodes)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(578, 475)
        Me.tabpanBase.TabIndex = 12
        '
        'gboxOilCodes
        '
        Me.gboxOilCodes.CaptionImageOptions.Image = My.Resources.Resources.Oil_16
        Me.tabpanBase.SetColumn(Me.gboxOilCodes, 0)
        Me.gboxOilCodes.Controls.Add(Me.lstOils)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.gboxOilCodes.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxOilCodes.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxOilCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxOilCodes.Location = New System.Drawing.Point(3, 3)
        Me.gboxOilCodes.Name = "gboxOilCodes"
        Me.tabpanBase.SetRow(Me.gboxOilCodes, 0)
        Me.gboxOilCodes.Size = New System.Drawing.Size(572, 429)
        Me.gboxOilCodes.TabIndex = 13
        Me.gboxOilCodes.Text = "Oils codes"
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
        Me.StackPanel2.Location = New System.Drawing.Point(3, 438)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(572, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(408, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 4
        '
        'frmOilsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(578, 475)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmOilsManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(561, 272)
        Me.Name = "frmOilsManager"
        Me.Text = "Oils manager"
        Me.popmnuOils.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxOilCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOilCodes.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstOils As ListView
    Friend WithEvents ItemStamp As ColumnHeader
    Friend WithEvents OilName As ColumnHeader
    Friend WithEvents OilDescription As ColumnHeader
    Friend WithEvents popmnuOils As ContextMenuStrip
    Friend WithEvents NewOil As ToolStripMenuItem
    Friend WithEvents EditOil As ToolStripMenuItem
    Friend WithEvents DeleteOil As ToolStripMenuItem
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents gboxOilCodes As DevExpress.XtraEditors.GroupControl
End Class
