<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class popUnit
    Inherits System.Windows.Forms.Form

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
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.txtUnitTitleEng = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtUnitTitle = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.txtUnitTitleEng.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'gboxGeneral
        '
        Me.gboxGeneral.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxGeneral.AppearanceCaption.Options.UseFont = True
        Me.gboxGeneral.CaptionImage = Global.IXNOVO.My.Resources.Resources.Unit_16
        Me.gboxGeneral.Controls.Add(Me.txtUnitTitleEng)
        Me.gboxGeneral.Controls.Add(Me.Label1)
        Me.gboxGeneral.Controls.Add(Me.Label11)
        Me.gboxGeneral.Controls.Add(Me.txtUnitTitle)
        Me.gboxGeneral.Controls.Add(Me.Label3)
        Me.gboxGeneral.Controls.Add(Me.txtRemarks)
        Me.gboxGeneral.Location = New System.Drawing.Point(3, 3)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.gboxGeneral.Size = New System.Drawing.Size(438, 220)
        Me.gboxGeneral.TabIndex = 1
        Me.gboxGeneral.Text = "General"
        '
        'txtUnitTitleEng
        '
        Me.txtUnitTitleEng.EditValue = ""
        Me.txtUnitTitleEng.Location = New System.Drawing.Point(73, 55)
        Me.txtUnitTitleEng.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUnitTitleEng.Name = "txtUnitTitleEng"
        Me.txtUnitTitleEng.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtUnitTitleEng.Properties.MaxLength = 100
        Me.txtUnitTitleEng.Properties.NullValuePrompt = "Input unit title"
        Me.txtUnitTitleEng.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtUnitTitleEng.Size = New System.Drawing.Size(342, 20)
        Me.txtUnitTitleEng.TabIndex = 1
        Me.txtUnitTitleEng.ToolTip = "Unit title"
        Me.txtUnitTitleEng.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 58)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 17)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Title english:"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 81)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "Description:"
        '
        'txtUnitTitle
        '
        Me.txtUnitTitle.EditValue = ""
        Me.txtUnitTitle.Location = New System.Drawing.Point(73, 31)
        Me.txtUnitTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUnitTitle.Name = "txtUnitTitle"
        Me.txtUnitTitle.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtUnitTitle.Properties.MaxLength = 100
        Me.txtUnitTitle.Properties.NullValuePrompt = "Input unit title"
        Me.txtUnitTitle.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtUnitTitle.Size = New System.Drawing.Size(342, 20)
        Me.txtUnitTitle.TabIndex = 0
        Me.txtUnitTitle.ToolTip = "Unit title"
        Me.txtUnitTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(39, 34)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Title:"
        '
        'txtRemarks
        '
        Me.txtRemarks.EditValue = ""
        Me.txtRemarks.Location = New System.Drawing.Point(73, 79)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtRemarks.Properties.MaxLength = 200
        Me.txtRemarks.Size = New System.Drawing.Size(342, 133)
        Me.txtRemarks.TabIndex = 2
        Me.txtRemarks.ToolTip = "Unit description"
        Me.txtRemarks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'popUnit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 226)
        Me.Controls.Add(Me.gboxGeneral)
        Me.Name = "popUnit"
        Me.Opacity = 0.9R
        Me.Text = "popUnit"
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.txtUnitTitleEng.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents provErrEntry As System.Windows.Forms.ErrorProvider
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtUnitTitleEng As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents Label11 As Windows.Forms.Label
    Friend WithEvents txtUnitTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
End Class
