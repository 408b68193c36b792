<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentsGroupsManager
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
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocumentsGroupsManager))
        Me.lstDocumentsGroups = New System.Windows.Forms.ListView()
        Me.ItemStamp = New System.Windows.Forms.ColumnHeader()
        Me.GroupName = New System.Windows.Forms.ColumnHeader()
        Me.GroupPrefix = New System.Windows.Forms.ColumnHeader()
        Me.GroupDescription = New System.Windows.Forms.ColumnHeader()
        Me.popmnuDocumentsGroups = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewDocumentsGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditDocumentsGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteDocumentsGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.popmnuDocumentsGroups.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstDocumentsGroups
        '
        Me.lstDocumentsGroups.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ItemStamp, Me.GroupName, Me.GroupPrefix, Me.GroupDescription})
        Me.lstDocumentsGroups.ContextMenuStrip = Me.popmnuDocumentsGroups
        Me.lstDocumentsGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstDocumentsGroups.FullRowSelect = True
        Me.lstDocumentsGroups.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstDocumentsGroups.HideSelection = False
        Me.lstDocumentsGroups.Location = New System.Drawing.Point(2, 28)
        Me.lstDocumentsGroups.Margin = New System.Windows.Forms.Padding(4)
        Me.lstDocumentsGroups.MultiSelect = False
        Me.lstDocumentsGroups.Name = "lstDocumentsGroups"
        Me.lstDocumentsGroups.Size = New System.Drawing.Size(762, 424)
        Me.lstDocumentsGroups.TabIndex = 0
        Me.lstDocumentsGroups.UseCompatibleStateImageBehavior = False
        Me.lstDocumentsGroups.View = System.Windows.Forms.View.Details
        '
        'ItemStamp
        '
        Me.ItemStamp.Text = "Item Stamp"
        Me.ItemStamp.Width = 0
        '
        'GroupName
        '
        Me.GroupName.Text = "Group name"
        Me.GroupName.Width = 250
        '
        'GroupPrefix
        '
        Me.GroupPrefix.Text = "Prefix"
        Me.GroupPrefix.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.GroupPrefix.Width = 50
        '
        'GroupDescription
        '
        Me.GroupDescription.Text = "Description"
        Me.GroupDescription.Width = 250
        '
        'popmnuDocumentsGroups
        '
        Me.popmnuDocumentsGroups.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuDocumentsGroups.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewDocumentsGroup, Me.EditDocumentsGroup, Me.DeleteDocumentsGroup})
        Me.popmnuDocumentsGroups.Name = "popmnuPositions"
        Me.popmnuDocumentsGroups.Size = New System.Drawing.Size(127, 82)
        '
        'NewDocumentsGroup
        '
        Me.NewDocumentsGroup.Image = My.Resources.Resources.DocGroup_32_New
        Me.NewDocumentsGroup.Name = "NewDocumentsGroup"
        Me.NewDocumentsGroup.Size = New System.Drawing.Size(126, 26)
        Me.NewDocumentsGroup.Text = "New"
        '
        'EditDocumentsGroup
        '
        Me.EditDocumentsGroup.Image = My.Resources.Resources.Wheel_24
        Me.EditDocumentsGroup.Name = "EditDocumentsGroup"
        Me.EditDocumentsGroup.Size = New System.Drawing.Size(126, 26)
        Me.EditDocumentsGroup.Text = "Edit"
        '
        'DeleteDocumentsGroup
        '
        Me.DeleteDocumentsGroup.Image = My.Resources.Resources.Cross_32
        Me.DeleteDocumentsGroup.Name = "DeleteDocumentsGroup"
        Me.DeleteDocumentsGroup.Size = New System.Drawing.Size(126, 26)
        Me.DeleteDocumentsGroup.Text = "Delete"
        '
        'cbtDelete
        '
        Me.cbtDelete.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtDelete.Location = New System.Drawing.Point(517, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 2
        Me.cbtDelete.Text = "Delete"
        '
        'cbtEdit
        '
        Me.cbtEdit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtEdit.Location = New System.Drawing.Point(431, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 1
        Me.cbtEdit.Text = "Edit"
        '
        'cbtNew
        '
        Me.cbtNew.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtNew.Location = New System.Drawing.Point(345, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 0
        Me.cbtNew.Text = "New"
        '
        'cbtOK
        '
        Me.cbtOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtOK.Location = New System.Drawing.Point(684, 3)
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
        Me.tabpanBase.Size = New System.Drawing.Size(772, 500)
        Me.tabpanBase.TabIndex = 13
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.lstDocumentsGroups)
        ButtonImageOptions2.Image = My.Resources.Resources.Help_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(3, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(766, 454)
        Me.gboxX.TabIndex = 14
        Me.gboxX.Text = "Document groups"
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
        Me.StackPanel2.Location = New System.Drawing.Point(3, 463)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(766, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(602, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 4
        '
        'frmDocumentsGroupsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 500)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmDocumentsGroupsManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(774, 518)
        Me.Name = "frmDocumentsGroupsManager"
        Me.Text = "Documents groups manager"
        Me.popmnuDocumentsGroups.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstDocumentsGroups As ListView
    Friend WithEvents ItemStamp As ColumnHeader
    Friend WithEvents GroupName As ColumnHeader
    Friend WithEvents GroupPrefix As ColumnHeader
    Friend WithEvents GroupDescription As ColumnHeader
    Friend WithEvents popmnuDocumentsGroups As ContextMenuStrip
    Friend WithEvents NewDocumentsGroup As ToolStripMenuItem
    Friend WithEvents EditDocumentsGroup As ToolStripMenuItem
    Friend WithEvents DeleteDocumentsGroup As ToolStripMenuItem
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
