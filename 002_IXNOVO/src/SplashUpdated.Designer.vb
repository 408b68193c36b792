<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SplashUpdated
    Inherits System.Windows.Forms.Form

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
        Me.lblUpdated = New System.Windows.Forms.Label()
        Me.timClose = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblUpdated
        '
        Me.lblUpdated.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUpdated.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblUpdated.Location = New System.Drawing.Point(0, 0)
        Me.lblUpdated.Name = "lblUpdated"
        Me.lblUpdated.Size = New System.Drawing.Size(220, 70)
        Me.lblUpdated.TabIndex = 0
        Me.lblUpdated.Text = "Updated"
        Me.lblUpdated.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timClose
        '
        Me.timClose.Interval = 700
        '
        'SplashUpdated
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(220, 70)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblUpdated)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SplashUpdated"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblUpdated As System.Windows.Forms.Label
    Friend WithEvents timClose As System.Windows.Forms.Timer
End Class
