<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfoConvertInfo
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
        Me.lblInformation = New System.Windows.Forms.Label()
        Me.pbarMarque = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblConverted = New System.Windows.Forms.Label()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.SuspendLayout()
        '
        'lblInformation
        '
        Me.lblInformation.AutoSize = True
        Me.lblInformation.Location = New System.Drawing.Point(16, 11)
        Me.lblInformation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInformation.MaximumSize = New System.Drawing.Size(600, 0)
        Me.lblInformation.Name = "lblInformation"
        Me.lblInformation.Size = New System.Drawing.Size(139, 17)
        Me.lblInformation.TabIndex = 0
        Me.lblInformation.Text = "Database convertion"
        '
        'pbarMarque
        '
        Me.pbarMarque.Location = New System.Drawing.Point(20, 71)
        Me.pbarMarque.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pbarMarque.MarqueeAnimationSpeed = 1000
        Me.pbarMarque.Name = "pbarMarque"
        Me.pbarMarque.Size = New System.Drawing.Size(571, 22)
        Me.pbarMarque.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pbarMarque.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 47)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Converted:"
        '
        'lblConverted
        '
        Me.lblConverted.AutoSize = True
        Me.lblConverted.Location = New System.Drawing.Point(103, 47)
        Me.lblConverted.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblConverted.Name = "lblConverted"
        Me.lblConverted.Size = New System.Drawing.Size(16, 17)
        Me.lblConverted.TabIndex = 3
        Me.lblConverted.Text = "0"
        '
        'frmInfoConvertInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 108)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblConverted)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pbarMarque)
        Me.Controls.Add(Me.lblInformation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MinimizeBox = False
        Me.Name = "frmInfoConvertInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Caption"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInformation As Label
    Friend WithEvents pbarMarque As ProgressBar
    Friend WithEvents Label1 As Label
    Friend WithEvents lblConverted As Label
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
