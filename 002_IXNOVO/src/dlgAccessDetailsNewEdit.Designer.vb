<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAccessDetailsNewEdit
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
        Me.panHeader = New System.Windows.Forms.Panel()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.gboxAccessPoint = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDescription = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFrameName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtControlName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAccessKey = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.chkL0 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkL1 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkL2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkL3 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkL4 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkL5 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkL6 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkL7 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkL8 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkL9 = New DevExpress.XtraEditors.CheckEdit()
        Me.panButtons = New System.Windows.Forms.Panel()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panHeader.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxAccessPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAccessPoint.SuspendLayout()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFrameName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtControlName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccessKey.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkL0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkL1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkL2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkL3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkL4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkL5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkL6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkL7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkL8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkL9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panButtons.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panHeader
        '
        Me.panHeader.Controls.Add(Me.picHeader)
        Me.panHeader.Controls.Add(Me.lblHeader)
        Me.panHeader.Controls.Add(Me.lblSubheader)
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.panHeader.Location = New System.Drawing.Point(0, 0)
        Me.panHeader.Size = New System.Drawing.Size(440, 55)
        Me.panHeader.TabIndex = 20
        Me.panHeader.Name = "panHeader"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.AccessSetUp_32
        Me.picHeader.Location = New System.Drawing.Point(8, 8)
        Me.picHeader.Size = New System.Drawing.Size(39, 42)
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        Me.picHeader.Name = "picHeader"
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(56, 8)
        Me.lblHeader.Size = New System.Drawing.Size(376, 17)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage access point"
        Me.lblHeader.Name = "lblHeader"
        '
        'lblSubheader
        '
        Me.lblSubheader.Location = New System.Drawing.Point(56, 28)
        Me.lblSubheader.Size = New System.Drawing.Size(376, 22)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Frame and control guarded, and the access levels allowed to use it"
        Me.lblSubheader.Name = "lblSubheader"
        '
        'gboxAccessPoint
        '
        Me.gboxAccessPoint.Controls.Add(Me.LabelControl1)
        Me.gboxAccessPoint.Controls.Add(Me.txtDescription)
        Me.gboxAccessPoint.Controls.Add(Me.LabelControl2)
        Me.gboxAccessPoint.Controls.Add(Me.txtFrameName)
        Me.gboxAccessPoint.Controls.Add(Me.LabelControl3)
        Me.gboxAccessPoint.Controls.Add(Me.txtControlName)
        Me.gboxAccessPoint.Controls.Add(Me.LabelControl4)
        Me.gboxAccessPoint.Controls.Add(Me.txtAccessKey)
        Me.gboxAccessPoint.Controls.Add(Me.LabelControl5)
        Me.gboxAccessPoint.Controls.Add(Me.chkL0)
        Me.gboxAccessPoint.Controls.Add(Me.chkL1)
        Me.gboxAccessPoint.Controls.Add(Me.chkL2)
        Me.gboxAccessPoint.Controls.Add(Me.chkL3)
        Me.gboxAccessPoint.Controls.Add(Me.chkL4)
        Me.gboxAccessPoint.Controls.Add(Me.chkL5)
        Me.gboxAccessPoint.Controls.Add(Me.chkL6)
        Me.gboxAccessPoint.Controls.Add(Me.chkL7)
        Me.gboxAccessPoint.Controls.Add(Me.chkL8)
        Me.gboxAccessPoint.Controls.Add(Me.chkL9)
        Me.gboxAccessPoint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxAccessPoint.Location = New System.Drawing.Point(0, 55)
        Me.gboxAccessPoint.Size = New System.Drawing.Size(440, 291)
        Me.gboxAccessPoint.TabIndex = 0
        Me.gboxAccessPoint.Text = "Access point details"
        Me.gboxAccessPoint.Name = "gboxAccessPoint"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(6, 33)
        Me.LabelControl1.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl1.TabIndex = 101
        Me.LabelControl1.Text = "Description:"
        Me.LabelControl1.Name = "LabelControl1"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(122, 30)
        Me.txtDescription.Size = New System.Drawing.Size(290, 22)
        Me.txtDescription.TabIndex = 0
        Me.txtDescription.Properties.MaxLength = 200
        Me.txtDescription.Name = "txtDescription"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(6, 61)
        Me.LabelControl2.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl2.TabIndex = 102
        Me.LabelControl2.Text = "Frame name:"
        Me.LabelControl2.Name = "LabelControl2"
        '
        'txtFrameName
        '
        Me.txtFrameName.Location = New System.Drawing.Point(122, 58)
        Me.txtFrameName.Size = New System.Drawing.Size(290, 22)
        Me.txtFrameName.TabIndex = 1
        Me.txtFrameName.Properties.MaxLength = 100
        Me.txtFrameName.Name = "txtFrameName"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(6, 89)
        Me.LabelControl3.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl3.TabIndex = 103
        Me.LabelControl3.Text = "Control name:"
        Me.LabelControl3.Name = "LabelControl3"
        '
        'txtControlName
        '
        Me.txtControlName.Location = New System.Drawing.Point(122, 86)
        Me.txtControlName.Size = New System.Drawing.Size(290, 22)
        Me.txtControlName.TabIndex = 2
        Me.txtControlName.Properties.MaxLength = 100
        Me.txtControlName.Name = "txtControlName"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(6, 117)
        Me.LabelControl4.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl4.TabIndex = 104
        Me.LabelControl4.Text = "Access key:"
        Me.LabelControl4.Name = "LabelControl4"
        '
        'txtAccessKey
        '
        Me.txtAccessKey.Location = New System.Drawing.Point(122, 114)
        Me.txtAccessKey.Size = New System.Drawing.Size(290, 22)
        Me.txtAccessKey.TabIndex = 3
        Me.txtAccessKey.Properties.MaxLength = 100
        Me.txtAccessKey.Name = "txtAccessKey"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(6, 145)
        Me.LabelControl5.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl5.TabIndex = 105
        Me.LabelControl5.Text = "Access levels:"
        Me.LabelControl5.Name = "LabelControl5"
        '
        'chkL0
        '
        Me.chkL0.Location = New System.Drawing.Point(122, 142)
        Me.chkL0.Size = New System.Drawing.Size(100, 20)
        Me.chkL0.TabIndex = 4
        Me.chkL0.Properties.Caption = "Level 0"
        Me.chkL0.Name = "chkL0"
        '
        'chkL1
        '
        Me.chkL1.Location = New System.Drawing.Point(232, 142)
        Me.chkL1.Size = New System.Drawing.Size(100, 20)
        Me.chkL1.TabIndex = 5
        Me.chkL1.Properties.Caption = "Level 1"
        Me.chkL1.Name = "chkL1"
        '
        'chkL2
        '
        Me.chkL2.Location = New System.Drawing.Point(342, 142)
        Me.chkL2.Size = New System.Drawing.Size(100, 20)
        Me.chkL2.TabIndex = 6
        Me.chkL2.Properties.Caption = "Level 2"
        Me.chkL2.Name = "chkL2"
        '
        'chkL3
        '
        Me.chkL3.Location = New System.Drawing.Point(122, 166)
        Me.chkL3.Size = New System.Drawing.Size(100, 20)
        Me.chkL3.TabIndex = 7
        Me.chkL3.Properties.Caption = "Level 3"
        Me.chkL3.Name = "chkL3"
        '
        'chkL4
        '
        Me.chkL4.Location = New System.Drawing.Point(232, 166)
        Me.chkL4.Size = New System.Drawing.Size(100, 20)
        Me.chkL4.TabIndex = 8
        Me.chkL4.Properties.Caption = "Level 4"
        Me.chkL4.Name = "chkL4"
        '
        'chkL5
        '
        Me.chkL5.Location = New System.Drawing.Point(342, 166)
        Me.chkL5.Size = New System.Drawing.Size(100, 20)
        Me.chkL5.TabIndex = 9
        Me.chkL5.Properties.Caption = "Level 5"
        Me.chkL5.Name = "chkL5"
        '
        'chkL6
        '
        Me.chkL6.Location = New System.Drawing.Point(122, 190)
        Me.chkL6.Size = New System.Drawing.Size(100, 20)
        Me.chkL6.TabIndex = 10
        Me.chkL6.Properties.Caption = "Level 6"
        Me.chkL6.Name = "chkL6"
        '
        'chkL7
        '
        Me.chkL7.Location = New System.Drawing.Point(232, 190)
        Me.chkL7.Size = New System.Drawing.Size(100, 20)
        Me.chkL7.TabIndex = 11
        Me.chkL7.Properties.Caption = "Level 7"
        Me.chkL7.Name = "chkL7"
        '
        'chkL8
        '
        Me.chkL8.Location = New System.Drawing.Point(342, 190)
        Me.chkL8.Size = New System.Drawing.Size(100, 20)
        Me.chkL8.TabIndex = 12
        Me.chkL8.Properties.Caption = "Level 8"
        Me.chkL8.Name = "chkL8"
        '
        'chkL9
        '
        Me.chkL9.Location = New System.Drawing.Point(122, 214)
        Me.chkL9.Size = New System.Drawing.Size(100, 20)
        Me.chkL9.TabIndex = 13
        Me.chkL9.Properties.Caption = "Level 9"
        Me.chkL9.Name = "chkL9"
        '
        'panButtons
        '
        Me.panButtons.Controls.Add(Me.cbtOK)
        Me.panButtons.Controls.Add(Me.cbtCancel)
        Me.panButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panButtons.Location = New System.Drawing.Point(0, 0)
        Me.panButtons.Size = New System.Drawing.Size(440, 44)
        Me.panButtons.TabIndex = 18
        Me.panButtons.Name = "panButtons"
        '
        'cbtOK
        '
        Me.cbtOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtOK.Location = New System.Drawing.Point(250, 9)
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        Me.cbtOK.Name = "cbtOK"
        '
        'cbtCancel
        '
        Me.cbtCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(344, 9)
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        Me.cbtCancel.Name = "cbtCancel"
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgAccessDetailsNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cbtCancel
        Me.ClientSize = New System.Drawing.Size(440, 390)
        Me.Controls.Add(Me.gboxAccessPoint)
        Me.Controls.Add(Me.panButtons)
        Me.Controls.Add(Me.panHeader)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAccessDetailsNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage access point"
        Me.panHeader.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxAccessPoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAccessPoint.ResumeLayout(False)
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFrameName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtControlName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccessKey.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkL0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkL1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkL2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkL3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkL4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkL5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkL6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkL7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkL8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkL9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panButtons.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panHeader As System.Windows.Forms.Panel
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents gboxAccessPoint As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDescription As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFrameName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtControlName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAccessKey As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkL0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkL1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkL2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkL3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkL4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkL5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkL6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkL7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkL8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkL9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents panButtons As System.Windows.Forms.Panel
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
