<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class popDevice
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
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDeviceTitle = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.txtDeviceTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxGeneral
        '
        Me.gboxGeneral.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxGeneral.AppearanceCaption.Options.UseFont = True
        Me.gboxGeneral.CaptionImage = My.Resources.Resources.Devices_16
        Me.gboxGeneral.Controls.Add(Me.Label11)
        Me.gboxGeneral.Controls.Add(Me.txtDeviceTitle)
        Me.gboxGeneral.Controls.Add(Me.Label3)
        Me.gboxGeneral.Controls.Add(Me.txtRemarks)
        Me.gboxGeneral.Location = New System.Drawing.Point(3, 3)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.gboxGeneral.Size = New System.Drawing.Size(438, 197)
        Me.gboxGeneral.TabIndex = 1
        Me.gboxGeneral.Text = "General"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 57)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "Description:"
        '
        'txtDeviceTitle
        '
        Me.txtDeviceTitle.EditValue = ""
        Me.txtDeviceTitle.Location = New System.Drawing.Point(73, 31)
        Me.txtDeviceTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDeviceTitle.Name = "txtDeviceTitle"
        Me.txtDeviceTitle.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtDeviceTitle.Properties.MaxLength = 100
        Me.txtDeviceTitle.Properties.NullValuePrompt = "Input device title"
        Me.txtDeviceTitle.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtDeviceTitle.Size = New System.Drawing.Size(342, 20)
        Me.txtDeviceTitle.TabIndex = 0
        Me.txtDeviceTitle.ToolTip = "Device title"
        Me.txtDeviceTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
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
        Me.txtRemarks.Location = New System.Drawing.Point(73, 55)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtRemarks.Properties.MaxLength = 200
        Me.txtRemarks.Size = New System.Drawing.Size(342, 133)
        Me.txtRemarks.TabIndex = 1
        Me.txtRemarks.ToolTip = "Device description"
        Me.txtRemarks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'popDevice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 202)
        Me.Controls.Add(Me.gboxGeneral)
        Me.Name = "popDevice"
        Me.Opacity = 0.9R
        Me.Text = "popDevice"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.txtDeviceTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDeviceTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents provErrEntry As System.Windows.Forms.ErrorProvider
End Class
