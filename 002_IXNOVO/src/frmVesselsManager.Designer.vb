<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVesselsManager
    Inherits DevExpress.XtraEditors.XtraForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVesselsManager))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.lstVessels = New System.Windows.Forms.ListView()
        Me.Opened = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ItemStamp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VesselNo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VesselName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VesselPrefix = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VesselIMONo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VesselFlag = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VesselDatabase = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.IsSynchronized = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.popmnuVessels = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewVessel = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditVessel = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteVessel = New System.Windows.Forms.ToolStripMenuItem()
        Me.imlIML = New System.Windows.Forms.ImageList(Me.components)
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.DatabaseStatus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.popmnuVessels.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstVessels
        '
        Me.lstVessels.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Opened, Me.ItemStamp, Me.VesselNo, Me.VesselName, Me.VesselPrefix, Me.VesselIMONo, Me.VesselFlag, Me.VesselDatabase, Me.IsSynchronized, Me.DatabaseStatus})
        Me.lstVessels.ContextMenuStrip = Me.popmnuVessels
        Me.lstVessels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstVessels.FullRowSelect = True
        Me.lstVessels.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstVessels.HideSelection = False
        Me.lstVessels.Location = New System.Drawing.Point(2, 28)
        Me.lstVessels.Margin = New System.Windows.Forms.Padding(4)
        Me.lstVessels.MultiSelect = False
        Me.lstVessels.Name = "lstVessels"
        Me.lstVessels.Size = New System.Drawing.Size(926, 469)
        Me.lstVessels.SmallImageList = Me.imlIML
        Me.lstVessels.TabIndex = 0
        Me.lstVessels.UseCompatibleStateImageBehavior = False
        Me.lstVessels.View = System.Windows.Forms.View.Details
        '
        'Opened
        '
        Me.Opened.Text = "Opened"
        Me.Opened.Width = 62
        '
        'ItemStamp
        '
        Me.ItemStamp.Text = "Item Stamp"
        Me.ItemStamp.Width = 0
        '
        'VesselNo
        '
        Me.VesselNo.Text = "Owner No"
        Me.VesselNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.VesselNo.Width = 79
        '
        'VesselName
        '
        Me.VesselName.Text = "Vessel Name"
        Me.VesselName.Width = 150
        '
        'VesselPrefix
        '
        Me.VesselPrefix.Text = "Vessel prefix"
        Me.VesselPrefix.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.VesselPrefix.Width = 97
        '
        'VesselIMONo
        '
        Me.VesselIMONo.Text = "IMO No"
        Me.VesselIMONo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.VesselIMONo.Width = 80
        '
        'VesselFlag
        '
        Me.VesselFlag.Text = "Flag"
        Me.VesselFlag.Width = 120
        '
        'VesselDatabase
        '
        Me.VesselDatabase.Text = "Vessel database"
        Me.VesselDatabase.Width = 90
        '
        'IsSynchronized
        '
        Me.IsSynchronized.Text = "Autosynchronized"
        Me.IsSynchronized.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.IsSynchronized.Width = 120
        '
        'popmnuVessels
        '
        Me.popmnuVessels.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuVessels.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewVessel, Me.EditVessel, Me.DeleteVessel})
        Me.popmnuVessels.Name = "popmnuPositions"
        Me.popmnuVessels.Size = New System.Drawing.Size(127, 82)
        '
        'NewVessel
        '
        Me.NewVessel.Image = My.Resources.Resources.Form_32
        Me.NewVessel.Name = "NewVessel"
        Me.NewVessel.Size = New System.Drawing.Size(126, 26)
        Me.NewVessel.Text = "New"
        '
        'EditVessel
        '
        Me.EditVessel.Image = My.Resources.Resources.Wheel_24
        Me.EditVessel.Name = "EditVessel"
        Me.EditVessel.Size = New System.Drawing.Size(126, 26)
        Me.EditVessel.Text = "Edit"
        '
        'DeleteVessel
        '
        Me.DeleteVessel.Image = My.Resources.Resources.Cross_32
        Me.DeleteVessel.Name = "DeleteVessel"
        Me.DeleteVessel.Size = New System.Drawing.Size(126, 26)
        Me.DeleteVessel.Text = "Delete"
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIML.TransparentColor = System.Drawing.Color.Transparent
        Me.imlIML.Images.SetKeyName(0, "AccessKey_32.ico")
        '
        'cbtOK
        '
        Me.cbtOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtOK.Location = New System.Drawing.Point(848, 3)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(78, 28)
        Me.cbtOK.TabIndex = 3
        Me.cbtOK.Text = "Close"
        '
        'cbtDelete
        '
        Me.cbtDelete.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtDelete.Location = New System.Drawing.Point(681, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 2
        Me.cbtDelete.Text = "Delete"
        '
        'cbtEdit
        '
        Me.cbtEdit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtEdit.Location = New System.Drawing.Point(595, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 1
        Me.cbtEdit.Text = "Edit"
        '
        'cbtNew
        '
        Me.cbtNew.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtNew.Location = New System.Drawing.Point(509, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 0
        Me.cbtNew.Text = "New"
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
        Me.tabpanBase.Size = New System.Drawing.Size(936, 545)
        Me.tabpanBase.TabIndex = 5
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.lstVessels)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(3, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(930, 499)
        Me.gboxX.TabIndex = 6
        Me.gboxX.Text = "Vessels"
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
        Me.StackPanel2.Location = New System.Drawing.Point(3, 508)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(930, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(766, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 4
        '
        'DatabaseStatus
        '
        Me.DatabaseStatus.Text = "Database status"
        Me.DatabaseStatus.Width = 120
        '
        'frmVesselsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(936, 545)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmVesselsManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(845, 272)
        Me.Name = "frmVesselsManager"
        Me.Text = "Vessels Manager"
        Me.popmnuVessels.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstVessels As System.Windows.Forms.ListView
    Friend WithEvents Opened As System.Windows.Forms.ColumnHeader
    Friend WithEvents ItemStamp As System.Windows.Forms.ColumnHeader
    Friend WithEvents VesselNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents VesselName As System.Windows.Forms.ColumnHeader
    Friend WithEvents VesselIMONo As System.Windows.Forms.ColumnHeader
    Friend WithEvents VesselFlag As System.Windows.Forms.ColumnHeader
    Friend WithEvents imlIML As System.Windows.Forms.ImageList
    Friend WithEvents popmnuVessels As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewVessel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditVessel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteVessel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VesselDatabase As System.Windows.Forms.ColumnHeader
    Friend WithEvents VesselPrefix As System.Windows.Forms.ColumnHeader
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents IsSynchronized As System.Windows.Forms.ColumnHeader
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DatabaseStatus As System.Windows.Forms.ColumnHeader
End Class
