<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskLayoutManager
    Inherits DevExpress.XtraEditors.XtraForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskLayoutManager))
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.popmnuTasksLayouts = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewTaskLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTaskLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTaskLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.dbgTasksLayouts = New System.Windows.Forms.DataGridView()
        Me.ItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaskLayoutNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaskLayoutName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaskLayoutDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.popmnuTasksLayouts.SuspendLayout()
        CType(Me.dbgTasksLayouts, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.cbtDelete.Location = New System.Drawing.Point(724, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 2
        Me.cbtDelete.Text = "Delete"
        '
        'cbtEdit
        '
        Me.cbtEdit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtEdit.Location = New System.Drawing.Point(638, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 1
        Me.cbtEdit.Text = "Edit"
        '
        'cbtNew
        '
        Me.cbtNew.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtNew.Location = New System.Drawing.Point(552, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 0
        Me.cbtNew.Text = "New"
        '
        'cbtOK
        '
        Me.cbtOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtOK.Location = New System.Drawing.Point(891, 3)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(78, 28)
        Me.cbtOK.TabIndex = 3
        Me.cbtOK.Text = "Close"
        '
        'popmnuTasksLayouts
        '
        Me.popmnuTasksLayouts.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuTasksLayouts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewTaskLayout, Me.EditTaskLayout, Me.DeleteTaskLayout})
        Me.popmnuTasksLayouts.Name = "popmnuPositions"
        Me.popmnuTasksLayouts.Size = New System.Drawing.Size(127, 82)
        '
        'NewTaskLayout
        '
        Me.NewTaskLayout.Image = My.Resources.Resources.WorkflowSetup_32
        Me.NewTaskLayout.Name = "NewTaskLayout"
        Me.NewTaskLayout.Size = New System.Drawing.Size(126, 26)
        Me.NewTaskLayout.Text = "New"
        '
        'EditTaskLayout
        '
        Me.EditTaskLayout.Image = My.Resources.Resources.Wheel_24
        Me.EditTaskLayout.Name = "EditTaskLayout"
        Me.EditTaskLayout.Size = New System.Drawing.Size(126, 26)
        Me.EditTaskLayout.Text = "Edit"
        '
        'DeleteTaskLayout
        '
        Me.DeleteTaskLayout.Image = My.Resources.Resources.Cross_32
        Me.DeleteTaskLayout.Name = "DeleteTaskLayout"
        Me.DeleteTaskLayout.Size = New System.Drawing.Size(126, 26)
        Me.DeleteTaskLayout.Text = "Delete"
        '
        'dbgTasksLayouts
        '
        Me.dbgTasksLayouts.AllowUserToAddRows = False
        Me.dbgTasksLayouts.AllowUserToDeleteRows = False
        Me.dbgTasksLayouts.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgTasksLayouts.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgTasksLayouts.ColumnHeadersHeight = 29
        Me.dbgTasksLayouts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemStamp, Me.TaskLayoutNumber, Me.TaskLayoutName, Me.TaskLayoutDescription})
        Me.dbgTasksLayouts.ContextMenuStrip = Me.popmnuTasksLayouts
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgTasksLayouts.DefaultCellStyle = DataGridViewCellStyle1
        Me.dbgTasksLayouts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgTasksLayouts.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dbgTasksLayouts.Location = New System.Drawing.Point(2, 28)
        Me.dbgTasksLayouts.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgTasksLayouts.MultiSelect = False
        Me.dbgTasksLayouts.Name = "dbgTasksLayouts"
        Me.dbgTasksLayouts.RowHeadersVisible = False
        Me.dbgTasksLayouts.RowHeadersWidth = 51
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgTasksLayouts.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dbgTasksLayouts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgTasksLayouts.Size = New System.Drawing.Size(969, 431)
        Me.dbgTasksLayouts.TabIndex = 0
        '
        'ItemStamp
        '
        Me.ItemStamp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
        Me.ItemStamp.Frozen = True
        Me.ItemStamp.HeaderText = "ItemStamp"
        Me.ItemStamp.MaxInputLength = 100
        Me.ItemStamp.MinimumWidth = 100
        Me.ItemStamp.Name = "ItemStamp"
        Me.ItemStamp.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ItemStamp.Visible = False
        Me.ItemStamp.Width = 125
        '
        'TaskLayoutNumber
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.TaskLayoutNumber.DefaultCellStyle = DataGridViewCellStyle3
        Me.TaskLayoutNumber.FillWeight = 90.0!
        Me.TaskLayoutNumber.HeaderText = "Layout number"
        Me.TaskLayoutNumber.MinimumWidth = 90
        Me.TaskLayoutNumber.Name = "TaskLayoutNumber"
        Me.TaskLayoutNumber.Width = 90
        '
        'TaskLayoutName
        '
        Me.TaskLayoutName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TaskLayoutName.DefaultCellStyle = DataGridViewCellStyle4
        Me.TaskLayoutName.FillWeight = 250.0!
        Me.TaskLayoutName.HeaderText = "Task layout name"
        Me.TaskLayoutName.MaxInputLength = 200
        Me.TaskLayoutName.MinimumWidth = 200
        Me.TaskLayoutName.Name = "TaskLayoutName"
        Me.TaskLayoutName.ReadOnly = True
        Me.TaskLayoutName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TaskLayoutName.Width = 200
        '
        'TaskLayoutDescription
        '
        Me.TaskLayoutDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TaskLayoutDescription.DefaultCellStyle = DataGridViewCellStyle5
        Me.TaskLayoutDescription.FillWeight = 200.0!
        Me.TaskLayoutDescription.HeaderText = "Task layout description"
        Me.TaskLayoutDescription.MaxInputLength = 8000
        Me.TaskLayoutDescription.MinimumWidth = 200
        Me.TaskLayoutDescription.Name = "TaskLayoutDescription"
        Me.TaskLayoutDescription.ReadOnly = True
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
        Me.tabpanBase.Size = New System.Drawing.Size(979, 507)
        Me.tabpanBase.TabIndex = 9
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.dbgTasksLayouts)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(3, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(973, 461)
        Me.gboxX.TabIndex = 10
        Me.gboxX.Text = "Task layouts"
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
        Me.StackPanel2.Location = New System.Drawing.Point(3, 470)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(973, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(809, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 4
        '
        'frmTaskLayoutManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(979, 507)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmTaskLayoutManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(981, 272)
        Me.Name = "frmTaskLayoutManager"
        Me.Text = "Task layout manager"
        Me.popmnuTasksLayouts.ResumeLayout(False)
        CType(Me.dbgTasksLayouts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents popmnuTasksLayouts As ContextMenuStrip
    Friend WithEvents NewTaskLayout As ToolStripMenuItem
    Friend WithEvents EditTaskLayout As ToolStripMenuItem
    Friend WithEvents DeleteTaskLayout As ToolStripMenuItem
    Friend WithEvents dbgTasksLayouts As DataGridView
    Friend WithEvents ItemStamp As DataGridViewTextBoxColumn
    Friend WithEvents TaskLayoutNumber As DataGridViewTextBoxColumn
    Friend WithEvents TaskLayoutName As DataGridViewTextBoxColumn
    Friend WithEvents TaskLayoutDescription As DataGridViewTextBoxColumn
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
