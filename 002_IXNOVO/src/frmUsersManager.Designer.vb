Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsersManager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUsersManager))
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Not activated users", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Activated users", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.cbtImportUser = New DevExpress.XtraEditors.SimpleButton()
        Me.imlIML = New System.Windows.Forms.ImageList(Me.components)
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.lstUsers = New System.Windows.Forms.ListView()
        Me.Logged = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ItemStamp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FirstName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LastName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Position = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Login = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AccessLevel = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Verified = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.popmnuUsers = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.dlgLoadImportUser = New System.Windows.Forms.OpenFileDialog()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.popmnuUsers.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbtImportUser
        '
        Me.cbtImportUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtImportUser.ImageOptions.ImageIndex = 3
        Me.cbtImportUser.ImageOptions.ImageList = Me.imlIML
        Me.cbtImportUser.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtImportUser.Location = New System.Drawing.Point(492, 3)
        Me.cbtImportUser.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtImportUser.Name = "cbtImportUser"
        Me.cbtImportUser.Size = New System.Drawing.Size(106, 28)
        Me.cbtImportUser.TabIndex = 3
        Me.cbtImportUser.Text = "Import user"
        Me.cbtImportUser.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIML.TransparentColor = System.Drawing.Color.Transparent
        Me.imlIML.Images.SetKeyName(0, "AccessKey_16.png")
        Me.imlIML.Images.SetKeyName(1, "StopRed_16_1.png")
        Me.imlIML.Images.SetKeyName(2, "VMarkGreen_16_1.png")
        Me.imlIML.Images.SetKeyName(3, "EnvBlueOpen.png")
        Me.imlIML.Images.SetKeyName(4, "Stoper_32.png")
        '
        'cbtOK
        '
        Me.cbtOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtOK.Location = New System.Drawing.Point(687, 3)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(78, 28)
        Me.cbtOK.TabIndex = 4
        Me.cbtOK.Text = "Close"
        '
        'cbtDelete
        '
        Me.cbtDelete.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtDelete.Location = New System.Drawing.Point(406, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 2
        Me.cbtDelete.Text = "Delete"
        '
        'cbtEdit
        '
        Me.cbtEdit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtEdit.Location = New System.Drawing.Point(320, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 1
        Me.cbtEdit.Text = "Edit"
        '
        'cbtNew
        '
        Me.cbtNew.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtNew.Location = New System.Drawing.Point(234, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 0
        Me.cbtNew.Text = "New"
        '
        'lstUsers
        '
        Me.lstUsers.BackColor = System.Drawing.SystemColors.Window
        Me.lstUsers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Logged, Me.ItemStamp, Me.FirstName, Me.LastName, Me.Position, Me.Login, Me.AccessLevel, Me.Verified})
        Me.lstUsers.ContextMenuStrip = Me.popmnuUsers
        Me.lstUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstUsers.FullRowSelect = True
        ListViewGroup1.Header = "Not activated users"
        ListViewGroup1.Name = "lvgrNotActivated"
        ListViewGroup2.Header = "Activated users"
        ListViewGroup2.Name = "lvgrActivated"
        Me.lstUsers.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2})
        Me.lstUsers.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstUsers.HideSelection = False
        Me.lstUsers.Location = New System.Drawing.Point(2, 28)
        Me.lstUsers.Margin = New System.Windows.Forms.Padding(4)
        Me.lstUsers.MultiSelect = False
        Me.lstUsers.Name = "lstUsers"
        Me.lstUsers.Size = New System.Drawing.Size(765, 489)
        Me.lstUsers.SmallImageList = Me.imlIML
        Me.lstUsers.StateImageList = Me.imlIML
        Me.lstUsers.TabIndex = 0
        Me.lstUsers.UseCompatibleStateImageBehavior = False
        Me.lstUsers.View = System.Windows.Forms.View.Details
        '
        'Logged
        '
        Me.Logged.Text = "Logged"
        Me.Logged.Width = 65
        '
        'ItemStamp
        '
        Me.ItemStamp.Text = "Item Stamp"
        Me.ItemStamp.Width = 0
        '
        'FirstName
        '
        Me.FirstName.Text = "First Name"
        Me.FirstName.Width = 147
        '
        'LastName
        '
        Me.LastName.Text = "Last Name"
        Me.LastName.Width = 139
        '
        'Position
        '
        Me.Position.Text = "Position"
        Me.Position.Width = 100
        '
        'Login
        '
        Me.Login.Text = "Login"
        Me.Login.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AccessLevel
        '
        Me.AccessLevel.Text = "Access level"
        Me.AccessLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AccessLevel.Width = 96
        '
        'Verified
        '
        Me.Verified.Text = "Activated"
        Me.Verified.Width = 85
        '
        'popmnuUsers
        '
        Me.popmnuUsers.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuUsers.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewUser, Me.EditUser, Me.DeleteUser})
        Me.popmnuUsers.Name = "popmnuPositions"
        Me.popmnuUsers.Size = New System.Drawing.Size(127, 82)
        '
        'NewUser
        '
        Me.NewUser.Image = My.Resources.Resources.Visit_32
        Me.NewUser.Name = "NewUser"
        Me.NewUser.Size = New System.Drawing.Size(126, 26)
        Me.NewUser.Text = "New"
        '
        'EditUser
        '
        Me.EditUser.Image = My.Resources.Resources.Wheel_24
        Me.EditUser.Name = "EditUser"
        Me.EditUser.Size = New System.Drawing.Size(126, 26)
        Me.EditUser.Text = "Edit"
        '
        'DeleteUser
        '
        Me.DeleteUser.Image = My.Resources.Resources.Cross_32
        Me.DeleteUser.Name = "DeleteUser"
        Me.DeleteUser.Size = New System.Drawing.Size(126, 26)
        Me.DeleteUser.Text = "Delete"
        '
        'dlgLoadImportUser
        '
        Me.dlgLoadImportUser.Filter = "Voyager user (*.ucfg)|*.ucfg"
        Me.dlgLoadImportUser.Title = "Import voyager user"
        '
        'FormAssistant1
        '
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxX)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(775, 565)
        Me.tabpanBase.TabIndex = 4
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.lstUsers)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(3, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(769, 519)
        Me.gboxX.TabIndex = 5
        Me.gboxX.Text = "Users"
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtOK)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtImportUser)
        Me.StackPanel2.Controls.Add(Me.cbtDelete)
        Me.StackPanel2.Controls.Add(Me.cbtEdit)
        Me.StackPanel2.Controls.Add(Me.cbtNew)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 528)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(769, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(605, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 5
        '
        'frmUsersManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 565)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmUsersManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(754, 272)
        Me.Name = "frmUsersManager"
        Me.Text = "Users manager"
        Me.popmnuUsers.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lstUsers As ListView
    Friend WithEvents FirstName As ColumnHeader
    Friend WithEvents ItemStamp As ColumnHeader
    Friend WithEvents LastName As ColumnHeader
    Friend WithEvents Position As ColumnHeader
    Friend WithEvents AccessLevel As ColumnHeader
    Friend WithEvents Logged As ColumnHeader
    Friend WithEvents imlIML As ImageList
    Friend WithEvents popmnuUsers As ContextMenuStrip
    Friend WithEvents NewUser As ToolStripMenuItem
    Friend WithEvents EditUser As ToolStripMenuItem
    Friend WithEvents DeleteUser As ToolStripMenuItem
    Friend WithEvents Verified As ColumnHeader
    Friend WithEvents dlgLoadImportUser As OpenFileDialog
    Friend WithEvents cbtDelete As SimpleButton
    Friend WithEvents cbtEdit As SimpleButton
    Friend WithEvents cbtNew As SimpleButton
    Friend WithEvents cbtOK As SimpleButton
    Friend WithEvents cbtImportUser As SimpleButton
    Friend WithEvents Login As ColumnHeader
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As SeparatorControl
    Friend WithEvents gboxX As GroupControl
End Class
