<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgVoyagerConfigurationView
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel3 = New DevExpress.Utils.Layout.StackPanel()
        Me.lblMsSQLSeverName = New DevExpress.XtraEditors.LabelControl()
        Me.lblMsSQLSeverLogin = New DevExpress.XtraEditors.LabelControl()
        Me.lblMsSQLSeverPassword = New DevExpress.XtraEditors.LabelControl()
        Me.lblMsSQLVesselsDatabaseName = New DevExpress.XtraEditors.LabelControl()
        Me.lblFTPSeverName = New DevExpress.XtraEditors.LabelControl()
        Me.lblFTPSeverLogin = New DevExpress.XtraEditors.LabelControl()
        Me.lblFTPSeverPassword = New DevExpress.XtraEditors.LabelControl()
        Me.lblFTPUsersRoot = New DevExpress.XtraEditors.LabelControl()
        Me.lblFTPUpgradeRoot = New DevExpress.XtraEditors.LabelControl()
        Me.lblMySQLSeverName = New DevExpress.XtraEditors.LabelControl()
        Me.lblMySQLSeverLogin = New DevExpress.XtraEditors.LabelControl()
        Me.lblMySQLSeverPassword = New DevExpress.XtraEditors.LabelControl()
        Me.lblMySQLTimeout = New DevExpress.XtraEditors.LabelControl()
        Me.lblMySQLPortNumber = New DevExpress.XtraEditors.LabelControl()
        Me.lblMySQLDatabaseName = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 200.0!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel3)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(621, 452)
        Me.tabpanBase.TabIndex = 2
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 1)
        Me.StackPanel2.Controls.Add(Me.cbtCancel)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(203, 415)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(415, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'cbtCancel
        '
        Me.cbtCancel.Location = New System.Drawing.Point(326, 3)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 4
        Me.cbtCancel.Text = "Close"
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.LabelControl1)
        Me.StackPanel1.Controls.Add(Me.LabelControl15)
        Me.StackPanel1.Controls.Add(Me.LabelControl14)
        Me.StackPanel1.Controls.Add(Me.LabelControl13)
        Me.StackPanel1.Controls.Add(Me.LabelControl12)
        Me.StackPanel1.Controls.Add(Me.LabelControl11)
        Me.StackPanel1.Controls.Add(Me.LabelControl10)
        Me.StackPanel1.Controls.Add(Me.LabelControl9)
        Me.StackPanel1.Controls.Add(Me.LabelControl8)
        Me.StackPanel1.Controls.Add(Me.LabelControl7)
        Me.StackPanel1.Controls.Add(Me.LabelControl6)
        Me.StackPanel1.Controls.Add(Me.LabelControl5)
        Me.StackPanel1.Controls.Add(Me.LabelControl4)
        Me.StackPanel1.Controls.Add(Me.LabelControl3)
        Me.StackPanel1.Controls.Add(Me.LabelControl2)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.TopDown
        Me.StackPanel1.Location = New System.Drawing.Point(3, 3)
        Me.StackPanel1.Name = "StackPanel1"
        Me.tabpanBase.SetRow(Me.StackPanel1, 0)
        Me.StackPanel1.Size = New System.Drawing.Size(194, 406)
        Me.StackPanel1.TabIndex = 1
        '
        'StackPanel3
        '
        Me.tabpanBase.SetColumn(Me.StackPanel3, 1)
        Me.StackPanel3.Controls.Add(Me.lblMsSQLSeverName)
        Me.StackPanel3.Controls.Add(Me.lblMsSQLSeverLogin)
        Me.StackPanel3.Controls.Add(Me.lblMsSQLSeverPassword)
        Me.StackPanel3.Controls.Add(Me.lblMsSQLVesselsDatabaseName)
        Me.StackPanel3.Controls.Add(Me.lblFTPSeverName)
        Me.StackPanel3.Controls.Add(Me.lblFTPSeverLogin)
        Me.StackPanel3.Controls.Add(Me.lblFTPSeverPassword)
        Me.StackPanel3.Controls.Add(Me.lblFTPUsersRoot)
        Me.StackPanel3.Controls.Add(Me.lblFTPUpgradeRoot)
        Me.StackPanel3.Controls.Add(Me.lblMySQLSeverName)
        Me.StackPanel3.Controls.Add(Me.lblMySQLSeverLogin)
        Me.StackPanel3.Controls.Add(Me.lblMySQLSeverPassword)
        Me.StackPanel3.Controls.Add(Me.lblMySQLTimeout)
        Me.StackPanel3.Controls.Add(Me.lblMySQLPortNumber)
        Me.StackPanel3.Controls.Add(Me.lblMySQLDatabaseName)
        Me.StackPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel3.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.TopDown
        Me.StackPanel3.Location = New System.Drawing.Point(203, 3)
        Me.StackPanel3.Name = "StackPanel3"
        Me.tabpanBase.SetRow(Me.StackPanel3, 0)
        Me.StackPanel3.Size = New System.Drawing.Size(415, 406)
        Me.StackPanel3.TabIndex = 2
        '
        'lblMsSQLSeverName
        '
        Me.lblMsSQLSeverName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMsSQLSeverName.Location = New System.Drawing.Point(11, 3)
        Me.lblMsSQLSeverName.Name = "lblMsSQLSeverName"
        Me.lblMsSQLSeverName.Size = New System.Drawing.Size(393, 16)
        Me.lblMsSQLSeverName.TabIndex = 0
        Me.lblMsSQLSeverName.Text = "no data"
        '
        'lblMsSQLSeverLogin
        '
        Me.lblMsSQLSeverLogin.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMsSQLSeverLogin.Location = New System.Drawing.Point(11, 25)
        Me.lblMsSQLSeverLogin.Name = "lblMsSQLSeverLogin"
        Me.lblMsSQLSeverLogin.Size = New System.Drawing.Size(393, 16)
        Me.lblMsSQLSeverLogin.TabIndex = 1
        Me.lblMsSQLSeverLogin.Text = "no data"
        '
        'lblMsSQLSeverPassword
        '
        Me.lblMsSQLSeverPassword.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMsSQLSeverPassword.Location = New System.Drawing.Point(11, 47)
        Me.lblMsSQLSeverPassword.Name = "lblMsSQLSeverPassword"
        Me.lblMsSQLSeverPassword.Size = New System.Drawing.Size(393, 16)
        Me.lblMsSQLSeverPassword.TabIndex = 2
        Me.lblMsSQLSeverPassword.Text = "*****"
        '
        'lblMsSQLVesselsDatabaseName
        '
        Me.lblMsSQLVesselsDatabaseName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMsSQLVesselsDatabaseName.Location = New System.Drawing.Point(11, 69)
        Me.lblMsSQLVesselsDatabaseName.Name = "lblMsSQLVesselsDatabaseName"
        Me.lblMsSQLVesselsDatabaseName.Size = New System.Drawing.Size(393, 16)
        Me.lblMsSQLVesselsDatabaseName.TabIndex = 3
        Me.lblMsSQLVesselsDatabaseName.Text = "no data"
        '
        'lblFTPSeverName
        '
        Me.lblFTPSeverName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFTPSeverName.Location = New System.Drawing.Point(11, 91)
        Me.lblFTPSeverName.Name = "lblFTPSeverName"
        Me.lblFTPSeverName.Size = New System.Drawing.Size(393, 16)
        Me.lblFTPSeverName.TabIndex = 4
        Me.lblFTPSeverName.Text = "no data"
        '
        'lblFTPSeverLogin
        '
        Me.lblFTPSeverLogin.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFTPSeverLogin.Location = New System.Drawing.Point(11, 113)
        Me.lblFTPSeverLogin.Name = "lblFTPSeverLogin"
        Me.lblFTPSeverLogin.Size = New System.Drawing.Size(393, 16)
        Me.lblFTPSeverLogin.TabIndex = 5
        Me.lblFTPSeverLogin.Text = "no data"
        '
        'lblFTPSeverPassword
        '
        Me.lblFTPSeverPassword.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFTPSeverPassword.Location = New System.Drawing.Point(11, 135)
        Me.lblFTPSeverPassword.Name = "lblFTPSeverPassword"
        Me.lblFTPSeverPassword.Size = New System.Drawing.Size(393, 16)
        Me.lblFTPSeverPassword.TabIndex = 6
        Me.lblFTPSeverPassword.Text = "*****"
        '
        'lblFTPUsersRoot
        '
        Me.lblFTPUsersRoot.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFTPUsersRoot.Location = New System.Drawing.Point(11, 157)
        Me.lblFTPUsersRoot.Name = "lblFTPUsersRoot"
        Me.lblFTPUsersRoot.Size = New System.Drawing.Size(393, 16)
        Me.lblFTPUsersRoot.TabIndex = 7
        Me.lblFTPUsersRoot.Text = "no data"
        '
        'lblFTPUpgradeRoot
        '
        Me.lblFTPUpgradeRoot.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFTPUpgradeRoot.Location = New System.Drawing.Point(11, 179)
        Me.lblFTPUpgradeRoot.Name = "lblFTPUpgradeRoot"
        Me.lblFTPUpgradeRoot.Size = New System.Drawing.Size(393, 16)
        Me.lblFTPUpgradeRoot.TabIndex = 8
        Me.lblFTPUpgradeRoot.Text = "no data"
        '
        'lblMySQLSeverName
        '
        Me.lblMySQLSeverName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMySQLSeverName.Location = New System.Drawing.Point(11, 201)
        Me.lblMySQLSeverName.Name = "lblMySQLSeverName"
        Me.lblMySQLSeverName.Size = New System.Drawing.Size(393, 16)
        Me.lblMySQLSeverName.TabIndex = 9
        Me.lblMySQLSeverName.Text = "no data"
        '
        'lblMySQLSeverLogin
        '
        Me.lblMySQLSeverLogin.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMySQLSeverLogin.Location = New System.Drawing.Point(11, 223)
        Me.lblMySQLSeverLogin.Name = "lblMySQLSeverLogin"
        Me.lblMySQLSeverLogin.Size = New System.Drawing.Size(393, 16)
        Me.lblMySQLSeverLogin.TabIndex = 10
        Me.lblMySQLSeverLogin.Text = "no data"
        '
        'lblMySQLSeverPassword
        '
        Me.lblMySQLSeverPassword.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMySQLSeverPassword.Location = New System.Drawing.Point(11, 245)
        Me.lblMySQLSeverPassword.Name = "lblMySQLSeverPassword"
        Me.lblMySQLSeverPassword.Size = New System.Drawing.Size(393, 16)
        Me.lblMySQLSeverPassword.TabIndex = 11
        Me.lblMySQLSeverPassword.Text = "*****"
        '
        'lblMySQLTimeout
        '
        Me.lblMySQLTimeout.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMySQLTimeout.Location = New System.Drawing.Point(11, 267)
        Me.lblMySQLTimeout.Name = "lblMySQLTimeout"
        Me.lblMySQLTimeout.Size = New System.Drawing.Size(393, 16)
        Me.lblMySQLTimeout.TabIndex = 12
        Me.lblMySQLTimeout.Text = "no data"
        '
        'lblMySQLPortNumber
        '
        Me.lblMySQLPortNumber.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMySQLPortNumber.Location = New System.Drawing.Point(11, 289)
        Me.lblMySQLPortNumber.Name = "lblMySQLPortNumber"
        Me.lblMySQLPortNumber.Size = New System.Drawing.Size(393, 16)
        Me.lblMySQLPortNumber.TabIndex = 13
        Me.lblMySQLPortNumber.Text = "no data"
        '
        'lblMySQLDatabaseName
        '
        Me.lblMySQLDatabaseName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMySQLDatabaseName.Location = New System.Drawing.Point(11, 311)
        Me.lblMySQLDatabaseName.Name = "lblMySQLDatabaseName"
        Me.lblMySQLDatabaseName.Size = New System.Drawing.Size(393, 16)
        Me.lblMySQLDatabaseName.TabIndex = 14
        Me.lblMySQLDatabaseName.Text = "no data"
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(5, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(184, 16)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "MsSQL sever name"
        '
        'LabelControl2
        '
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(5, 311)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(184, 16)
        Me.LabelControl2.TabIndex = 28
        Me.LabelControl2.Text = "MySQL database name"
        '
        'LabelControl3
        '
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(5, 289)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(184, 16)
        Me.LabelControl3.TabIndex = 27
        Me.LabelControl3.Text = "MySQL sever port number"
        '
        'LabelControl4
        '
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(5, 267)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(184, 16)
        Me.LabelControl4.TabIndex = 26
        Me.LabelControl4.Text = "MySQL sever timeout"
        '
        'LabelControl5
        '
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(5, 245)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(184, 16)
        Me.LabelControl5.TabIndex = 25
        Me.LabelControl5.Text = "MySQL sever password"
        '
        'LabelControl6
        '
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(5, 223)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(184, 16)
        Me.LabelControl6.TabIndex = 24
        Me.LabelControl6.Text = "MySQL sever login"
        '
        'LabelControl7
        '
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(5, 201)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(184, 16)
        Me.LabelControl7.TabIndex = 23
        Me.LabelControl7.Text = "MySQL sever name"
        '
        'LabelControl8
        '
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(5, 179)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(184, 16)
        Me.LabelControl8.TabIndex = 22
        Me.LabelControl8.Text = "FTP upgrade root"
        '
        'LabelControl9
        '
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(5, 157)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(184, 16)
        Me.LabelControl9.TabIndex = 21
        Me.LabelControl9.Text = "FTP users root"
        '
        'LabelControl10
        '
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(5, 135)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(184, 16)
        Me.LabelControl10.TabIndex = 20
        Me.LabelControl10.Text = "FTP sever password"
        '
        'LabelControl11
        '
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.Location = New System.Drawing.Point(5, 113)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(184, 16)
        Me.LabelControl11.TabIndex = 19
        Me.LabelControl11.Text = "FTP sever login"
        '
        'LabelControl12
        '
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.Location = New System.Drawing.Point(5, 91)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(184, 16)
        Me.LabelControl12.TabIndex = 18
        Me.LabelControl12.Text = "FTP sever name"
        '
        'LabelControl13
        '
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.Location = New System.Drawing.Point(5, 69)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(184, 16)
        Me.LabelControl13.TabIndex = 17
        Me.LabelControl13.Text = "MsSQL vessels database name"
        '
        'LabelControl14
        '
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(5, 47)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(184, 16)
        Me.LabelControl14.TabIndex = 16
        Me.LabelControl14.Text = "MsSQL sever password"
        '
        'LabelControl15
        '
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.Location = New System.Drawing.Point(5, 25)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(184, 16)
        Me.LabelControl15.TabIndex = 15
        Me.LabelControl15.Text = "MsSQL sever login"
        '
        'dlgVoyagerConfigurationView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(621, 452)
        Me.Controls.Add(Me.tabpanBase)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgVoyagerConfigurationView"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Servers configuration view"
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents StackPanel3 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents lblMsSQLSeverName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMsSQLSeverLogin As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMsSQLSeverPassword As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMsSQLVesselsDatabaseName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFTPSeverName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFTPSeverLogin As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFTPSeverPassword As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFTPUsersRoot As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFTPUpgradeRoot As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMySQLSeverName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMySQLSeverLogin As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMySQLSeverPassword As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMySQLTimeout As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMySQLPortNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMySQLDatabaseName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
End Class
