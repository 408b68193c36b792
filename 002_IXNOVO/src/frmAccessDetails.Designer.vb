<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAccessDetails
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccessDetails))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.popmnuAccessDetails = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewAccessDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditAccessDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAccessDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.imlIML = New System.Windows.Forms.ImageList(Me.components)
        Me.dbgAccessDetails = New System.Windows.Forms.DataGridView()
        Me.ItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.L0 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.L1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.L2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.L3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.L4 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.L5 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.L6 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.L7 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.L8 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.L9 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.dlgSaveConfiguration = New System.Windows.Forms.SaveFileDialog()
        Me.dlgLoadConfiguration = New System.Windows.Forms.OpenFileDialog()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.popmnuAccessDetails.SuspendLayout()
        CType(Me.dbgAccessDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbtDelete
        '
        Me.cbtDelete.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtDelete.Location = New System.Drawing.Point(711, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 2
        Me.cbtDelete.Text = "Delete"
        '
        'cbtEdit
        '
        Me.cbtEdit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtEdit.Location = New System.Drawing.Point(625, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 1
        Me.cbtEdit.Text = "Edit"
        '
        'cbtNew
        '
        Me.cbtNew.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtNew.Location = New System.Drawing.Point(539, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 0
        Me.cbtNew.Text = "New"
        '
        'cbtOK
        '
        Me.cbtOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtOK.Location = New System.Drawing.Point(878, 3)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(78, 28)
        Me.cbtOK.TabIndex = 3
        Me.cbtOK.Text = "Close"
        '
        'popmnuAccessDetails
        '
        Me.popmnuAccessDetails.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuAccessDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewAccessDetails, Me.EditAccessDetails, Me.DeleteAccessDetails})
        Me.popmnuAccessDetails.Name = "popmnuPositions"
        Me.popmnuAccessDetails.Size = New System.Drawing.Size(127, 82)
        '
        'NewAccessDetails
        '
        Me.NewAccessDetails.Image = My.Resources.Resources.AccessSetUp_32
        Me.NewAccessDetails.Name = "NewAccessDetails"
        Me.NewAccessDetails.Size = New System.Drawing.Size(126, 26)
        Me.NewAccessDetails.Text = "New"
        '
        'EditAccessDetails
        '
        Me.EditAccessDetails.Image = My.Resources.Resources.Wheel_24
        Me.EditAccessDetails.Name = "EditAccessDetails"
        Me.EditAccessDetails.Size = New System.Drawing.Size(126, 26)
        Me.EditAccessDetails.Text = "Edit"
        '
        'DeleteAccessDetails
        '
        Me.DeleteAccessDetails.Image = My.Resources.Resources.Cross_32
        Me.DeleteAccessDetails.Name = "DeleteAccessDetails"
        Me.DeleteAccessDetails.Size = New System.Drawing.Size(126, 26)
        Me.DeleteAccessDetails.Text = "Delete"
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIML.TransparentColor = System.Drawing.Color.Transparent
        Me.imlIML.Images.SetKeyName(0, "Ok_16.ico")
        Me.imlIML.Images.SetKeyName(1, "Cross_16.ico")
        '
        'dbgAccessDetails
        '
        Me.dbgAccessDetails.AllowUserToAddRows = False
        Me.dbgAccessDetails.AllowUserToDeleteRows = False
        Me.dbgAccessDetails.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgAccessDetails.ColumnHeadersHeight = 29
        Me.dbgAccessDetails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemStamp, Me.Description, Me.L0, Me.L1, Me.L2, Me.L3, Me.L4, Me.L5, Me.L6, Me.L7, Me.L8, Me.L9})
        Me.dbgAccessDetails.ContextMenuStrip = Me.popmnuAccessDetails
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgAccessDetails.DefaultCellStyle = DataGridViewCellStyle1
        Me.dbgAccessDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgAccessDetails.Location = New System.Drawing.Point(2, 28)
        Me.dbgAccessDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgAccessDetails.MultiSelect = False
        Me.dbgAccessDetails.Name = "dbgAccessDetails"
        Me.dbgAccessDetails.RowHeadersVisible = False
        Me.dbgAccessDetails.RowHeadersWidth = 51
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgAccessDetails.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dbgAccessDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgAccessDetails.Size = New System.Drawing.Size(956, 485)
        Me.dbgAccessDetails.TabIndex = 0
        '
        'ItemStamp
        '
        Me.ItemStamp.Frozen = True
        Me.ItemStamp.HeaderText = "ItemStamp"
        Me.ItemStamp.MaxInputLength = 100
        Me.ItemStamp.MinimumWidth = 100
        Me.ItemStamp.Name = "ItemStamp"
        Me.ItemStamp.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ItemStamp.Visible = False
        Me.ItemStamp.Width = 125
        '
        'Description
        '
        Me.Description.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Description.DefaultCellStyle = DataGridViewCellStyle3
        Me.Description.Frozen = True
        Me.Description.HeaderText = "Acces point description"
        Me.Description.MaxInputLength = 200
        Me.Description.MinimumWidth = 300
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        Me.Description.Width = 300
        '
        'L0
        '
        Me.L0.HeaderText = "Level 0"
        Me.L0.MinimumWidth = 6
        Me.L0.Name = "L0"
        Me.L0.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.L0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.L0.Width = 50
        '
        'L1
        '
        Me.L1.HeaderText = "Level 1"
        Me.L1.MinimumWidth = 6
        Me.L1.Name = "L1"
        Me.L1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.L1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.L1.Width = 50
        '
        'L2
        '
        Me.L2.HeaderText = "Level 2"
        Me.L2.MinimumWidth = 6
        Me.L2.Name = "L2"
        Me.L2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.L2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.L2.Width = 50
        '
        'L3
        '
        Me.L3.HeaderText = "Level 3"
        Me.L3.MinimumWidth = 6
        Me.L3.Name = "L3"
        Me.L3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.L3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.L3.Width = 50
        '
        'L4
        '
        Me.L4.HeaderText = "Level 4"
        Me.L4.MinimumWidth = 6
        Me.L4.Name = "L4"
        Me.L4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.L4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.L4.Width = 50
        '
        'L5
        '
        Me.L5.HeaderText = "Level 5"
        Me.L5.MinimumWidth = 6
        Me.L5.Name = "L5"
        Me.L5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.L5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.L5.Width = 50
        '
        'L6
        '
        Me.L6.HeaderText = "Level 6"
        Me.L6.MinimumWidth = 6
        Me.L6.Name = "L6"
        Me.L6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.L6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.L6.Width = 50
        '
        'L7
        '
        Me.L7.HeaderText = "Level 7"
        Me.L7.MinimumWidth = 6
        Me.L7.Name = "L7"
        Me.L7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.L7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.L7.Width = 50
        '
        'L8
        '
        Me.L8.HeaderText = "Level 8"
        Me.L8.MinimumWidth = 6
        Me.L8.Name = "L8"
        Me.L8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.L8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.L8.Width = 50
        '
        'L9
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle4.NullValue = CType(resources.GetObject("DataGridViewCellStyle2.NullValue"), Object)
        Me.L9.DefaultCellStyle = DataGridViewCellStyle4
        Me.L9.HeaderText = "Level 9"
        Me.L9.MinimumWidth = 6
        Me.L9.Name = "L9"
        Me.L9.ReadOnly = True
        Me.L9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.L9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.L9.Width = 50
        '
        'dlgSaveConfiguration
        '
        Me.dlgSaveConfiguration.Filter = "Access configuration file | *.acfg"
        Me.dlgSaveConfiguration.Title = "Voyager access configuration"
        '
        'dlgLoadConfiguration
        '
        Me.dlgLoadConfiguration.Filter = "Access configuration file (*.acfg)|*.acfg"
        Me.dlgLoadConfiguration.Title = "Load  voyager access configuration"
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
        Me.tabpanBase.Size = New System.Drawing.Size(966, 561)
        Me.tabpanBase.TabIndex = 8
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.dbgAccessDetails)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(3, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(960, 515)
        Me.gboxX.TabIndex = 9
        Me.gboxX.Text = "Access details"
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
        Me.StackPanel2.Location = New System.Drawing.Point(3, 524)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(960, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(796, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 4
        '
        'frmAccessDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(966, 561)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmAccessDetails.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(968, 272)
        Me.Name = "frmAccessDetails"
        Me.Text = "Access levels details"
        Me.popmnuAccessDetails.ResumeLayout(False)
        CType(Me.dbgAccessDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents popmnuAccessDetails As ContextMenuStrip
    Friend WithEvents NewAccessDetails As ToolStripMenuItem
    Friend WithEvents EditAccessDetails As ToolStripMenuItem
    Friend WithEvents DeleteAccessDetails As ToolStripMenuItem
    Friend WithEvents imlIML As ImageList
    Friend WithEvents dbgAccessDetails As DataGridView
    Friend WithEvents dlgSaveConfiguration As SaveFileDialog
    Friend WithEvents dlgLoadConfiguration As OpenFileDialog
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ItemStamp As DataGridViewTextBoxColumn
    Friend WithEvents Description As DataGridViewTextBoxColumn
    Friend WithEvents L0 As DataGridViewImageColumn
    Friend WithEvents L1 As DataGridViewImageColumn
    Friend WithEvents L2 As DataGridViewImageColumn
    Friend WithEvents L3 As DataGridViewImageColumn
    Friend WithEvents L4 As DataGridViewImageColumn
    Friend WithEvents L5 As DataGridViewImageColumn
    Friend WithEvents L6 As DataGridViewImageColumn
    Friend WithEvents L7 As DataGridViewImageColumn
    Friend WithEvents L8 As DataGridViewImageColumn
    Friend WithEvents L9 As DataGridViewImageColumn
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
End Class
