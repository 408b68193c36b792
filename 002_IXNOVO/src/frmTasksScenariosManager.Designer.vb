<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTasksScenariosManager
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
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTasksScenariosManager))
        Me.dbgTasksScenarios = New System.Windows.Forms.DataGridView()
        Me.ItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaskScenarioName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaskScenarioDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.popmnuTasksScenarios = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditTaskScenario = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTaskScenario = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        CType(Me.dbgTasksScenarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuTasksScenarios.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dbgTasksScenarios
        '
        Me.dbgTasksScenarios.AllowUserToAddRows = False
        Me.dbgTasksScenarios.AllowUserToDeleteRows = False
        Me.dbgTasksScenarios.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgTasksScenarios.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgTasksScenarios.ColumnHeadersHeight = 29
        Me.dbgTasksScenarios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemStamp, Me.TaskScenarioName, Me.TaskScenarioDescription})
        Me.dbgTasksScenarios.ContextMenuStrip = Me.popmnuTasksScenarios
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgTasksScenarios.DefaultCellStyle = DataGridViewCellStyle12
        Me.dbgTasksScenarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgTasksScenarios.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dbgTasksScenarios.Location = New System.Drawing.Point(2, 28)
        Me.dbgTasksScenarios.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgTasksScenarios.MultiSelect = False
        Me.dbgTasksScenarios.Name = "dbgTasksScenarios"
        Me.dbgTasksScenarios.RowHeadersVisible = False
        Me.dbgTasksScenarios.RowHeadersWidth = 51
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgTasksScenarios.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dbgTasksScenarios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgTasksScenarios.Size = New System.Drawing.Size(969, 389)
        Me.dbgTasksScenarios.TabIndex = 9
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
        'TaskScenarioName
        '
        Me.TaskScenarioName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TaskScenarioName.DefaultCellStyle = DataGridViewCellStyle14
        Me.TaskScenarioName.FillWeight = 300.0!
        Me.TaskScenarioName.HeaderText = "Task scenario name"
        Me.TaskScenarioName.MaxInputLength = 200
        Me.TaskScenarioName.MinimumWidth = 300
        Me.TaskScenarioName.Name = "TaskScenarioName"
        Me.TaskScenarioName.ReadOnly = True
        Me.TaskScenarioName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TaskScenarioName.Width = 300
        '
        'TaskScenarioDescription
        '
        Me.TaskScenarioDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TaskScenarioDescription.DefaultCellStyle = DataGridViewCellStyle15
        Me.TaskScenarioDescription.FillWeight = 200.0!
        Me.TaskScenarioDescription.HeaderText = "Task scenario description"
        Me.TaskScenarioDescription.MaxInputLength = 8000
        Me.TaskScenarioDescription.MinimumWidth = 200
        Me.TaskScenarioDescription.Name = "TaskScenarioDescription"
        Me.TaskScenarioDescription.ReadOnly = True
        '
        'popmnuTasksScenarios
        '
        Me.popmnuTasksScenarios.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuTasksScenarios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditTaskScenario, Me.DeleteTaskScenario})
        Me.popmnuTasksScenarios.Name = "popmnuPositions"
        Me.popmnuTasksScenarios.Size = New System.Drawing.Size(127, 56)
        '
        'EditTaskScenario
        '
        Me.EditTaskScenario.Image = My.Resources.Resources.Wheel_24
        Me.EditTaskScenario.Name = "EditTaskScenario"
        Me.EditTaskScenario.Size = New System.Drawing.Size(126, 26)
        Me.EditTaskScenario.Text = "Edit"
        '
        'DeleteTaskScenario
        '
        Me.DeleteTaskScenario.Image = My.Resources.Resources.Cross_32
        Me.DeleteTaskScenario.Name = "DeleteTaskScenario"
        Me.DeleteTaskScenario.Size = New System.Drawing.Size(126, 26)
        Me.DeleteTaskScenario.Text = "Delete"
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
        'cbtOK
        '
        Me.cbtOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtOK.Location = New System.Drawing.Point(891, 3)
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
        Me.tabpanBase.Size = New System.Drawing.Size(979, 465)
        Me.tabpanBase.TabIndex = 12
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.dbgTasksScenarios)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(3, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(973, 419)
        Me.gboxX.TabIndex = 13
        Me.gboxX.Text = "Task scenarios"
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtOK)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtDelete)
        Me.StackPanel2.Controls.Add(Me.cbtEdit)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 428)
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
        'frmTasksScenariosManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(979, 465)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmTasksScenariosManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(981, 272)
        Me.Name = "frmTasksScenariosManager"
        Me.Text = "Task scenario manager"
        CType(Me.dbgTasksScenarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuTasksScenarios.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dbgTasksScenarios As DataGridView
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ItemStamp As DataGridViewTextBoxColumn
    Friend WithEvents TaskScenarioName As DataGridViewTextBoxColumn
    Friend WithEvents TaskScenarioDescription As DataGridViewTextBoxColumn
    Friend WithEvents popmnuTasksScenarios As ContextMenuStrip
    Friend WithEvents EditTaskScenario As ToolStripMenuItem
    Friend WithEvents DeleteTaskScenario As ToolStripMenuItem
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
End Class
