<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentsLocationsManager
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
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocumentsLocationsManager))
        Me.lstDocumentsLocations = New System.Windows.Forms.ListView()
        Me.ItemStamp = New System.Windows.Forms.ColumnHeader()
        Me.LocationName = New System.Windows.Forms.ColumnHeader()
        Me.LocationIncharged = New System.Windows.Forms.ColumnHeader()
        Me.LocationDescription = New System.Windows.Forms.ColumnHeader()
        Me.popmnuDocumentsLocations = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewDocumentsLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditDocumentsLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteDocumentsLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.popmnuDocumentsLocations.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstDocumentsLocations
        '
        Me.lstDocumentsLocations.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ItemStamp, Me.LocationName, Me.LocationIncharged, Me.LocationDescription})
        Me.lstDocumentsLocations.ContextMenuStrip = Me.popmnuDocumentsLocations
        Me.lstDocumentsLocations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstDocumentsLocations.FullRowSelect = True
        Me.lstDocumentsLocations.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstDocumentsLocations.HideSelection = False
        Me.lstDocumentsLocations.Location = New System.Drawing.Point(2, 28)
        Me.lstDocumentsLocations.Margin = New System.Windows.Forms.Padding(4)
        Me.lstDocumentsLocations.MultiSelect = False
        Me.lstDocumentsLocations.Name = "lstDocumentsLocations"
        Me.lstDocumentsLocations.Size = New System.Drawing.Size(762, 454)
        Me.lstDocumentsLocations.TabIndex = 16
        Me.lstDocumentsLocations.UseCompatibleStateImageBehavior = False
        Me.lstDocumentsLocations.View = System.Windows.Forms.View.Details
        '
        'ItemStamp
        '
        Me.ItemStamp.Text = "Item Stamp"
        Me.ItemStamp.Width = 0
        '
        'LocationName
        '
        Me.LocationName.Text = "Location"
        Me.LocationName.Width = 150
        '
        'LocationIncharged
        '
        Me.LocationIncharged.Text = "Incharged"
        Me.LocationIncharged.Width = 100
        '
        'LocationDescription
        '
        Me.LocationDescription.Text = "Description"
        Me.LocationDescription.Width = 300
        '
        'popmnuDocumentsLocations
        '
        Me.popmnuDocumentsLocations.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuDocumentsLocations.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewDocumentsLocation, Me.EditDocumentsLocation, Me.DeleteDocumentsLocation})
        Me.popmnuDocumentsLocations.Name = "popmnuPositions"
        Me.popmnuDocumentsLocations.Size = New System.Drawing.Size(127, 82)
        '
        'NewDocumentsLocation
        '
        Me.NewDocumentsLocation.Image = My.Resources.Resources.DocLocation_32
        Me.NewDocumentsLocation.Name = "NewDocumentsLocation"
        Me.NewDocumentsLocation.Size = New System.Drawing.Size(126, 26)
        Me.NewDocumentsLocation.Text = "New"
        '
        'EditDocumentsLocation
        '
        Me.EditDocumentsLocation.Image = My.Resources.Resources.Wheel_24
        Me.EditDocumentsLocation.Name = "EditDocumentsLocation"
        Me.EditDocumentsLocation.Size = New System.Drawing.Size(126, 26)
        Me.EditDocumentsLocation.Text = "Edit"
        '
        'DeleteDocumentsLocation
        '
        Me.DeleteDocumentsLocation.Image = My.Resources.Resources.Cross_32
        Me.DeleteDocumentsLocation.Name = "DeleteDocumentsLocation"
        Me.DeleteDocumentsLocation.Size = New System.Drawing.Size(126, 26)
        Me.DeleteDocumentsLocation.Text = "Delete"
        '
        'cbtDelete
        '
        Me.cbtDelete.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cbtDelete.Location = New System.Drawing.Point(517, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 6
        Me.cbtDelete.Text = "Delete"
        '
        'cbtEdit
        '
        Me.cbtEdit.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cbtEdit.Location = New System.Drawing.Point(431, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 5
        Me.cbtEdit.Text = "Edit"
        '
        'cbtNew
        '
        Me.cbtNew.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cbtNew.Location = New System.Drawing.Point(345, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 4
        Me.cbtNew.Text = "New"
        '
        'cbtOK
        '
        Me.cbtOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtOK.Location = New System.Drawing.Point(684, 3)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(78, 28)
        Me.cbtOK.TabIndex = 7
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
        Me.tabpanBase.Size = New System.Drawing.Size(772, 530)
        Me.tabpanBase.TabIndex = 17
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.lstDocumentsLocations)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        ButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(3, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(766, 484)
        Me.gboxX.TabIndex = 18
        Me.gboxX.Text = "Document locations"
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
        Me.StackPanel2.Location = New System.Drawing.Point(3, 493)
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
        Me.SeparatorControl1.TabIndex = 8
        '
        'frmDocumentsLocationsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 530)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmDocumentsLocationsManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(774, 518)
        Me.Name = "frmDocumentsLocationsManager"
        Me.Text = "Documents locations manager"
        Me.popmnuDocumentsLocations.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstDocumentsLocations As System.Windows.Forms.ListView
    Friend WithEvents ItemStamp As System.Windows.Forms.ColumnHeader
    Friend WithEvents LocationName As System.Windows.Forms.ColumnHeader
    Friend WithEvents LocationDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents popmnuDocumentsLocations As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewDocumentsLocation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditDocumentsLocation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteDocumentsLocation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LocationIncharged As ColumnHeader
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
