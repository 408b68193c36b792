<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlAutosizableTextBox
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lblCommentsGhost = New System.Windows.Forms.Label()
        Me.TEXTBODY = New System.Windows.Forms.TextBox()
        Me.tlpanLBL = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpanLBL.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCommentsGhost
        '
        Me.lblCommentsGhost.AutoSize = True
        Me.lblCommentsGhost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCommentsGhost.Location = New System.Drawing.Point(1, 1)
        Me.lblCommentsGhost.Margin = New System.Windows.Forms.Padding(1)
        Me.lblCommentsGhost.Name = "lblCommentsGhost"
        Me.lblCommentsGhost.Padding = New System.Windows.Forms.Padding(1)
        Me.lblCommentsGhost.Size = New System.Drawing.Size(2, 15)
        Me.lblCommentsGhost.TabIndex = 19
        '
        'TEXTBODY
        '
        Me.TEXTBODY.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TEXTBODY.Location = New System.Drawing.Point(0, 0)
        Me.TEXTBODY.MaxLength = 8000
        Me.TEXTBODY.Multiline = True
        Me.TEXTBODY.Name = "TEXTBODY"
        Me.TEXTBODY.Size = New System.Drawing.Size(199, 167)
        Me.TEXTBODY.TabIndex = 22
        '
        'tlpanLBL
        '
        Me.tlpanLBL.AutoSize = True
        Me.tlpanLBL.ColumnCount = 1
        Me.tlpanLBL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpanLBL.Controls.Add(Me.lblCommentsGhost, 0, 0)
        Me.tlpanLBL.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlpanLBL.Location = New System.Drawing.Point(1, 1)
        Me.tlpanLBL.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpanLBL.Name = "tlpanLBL"
        Me.tlpanLBL.RowCount = 1
        Me.tlpanLBL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpanLBL.Size = New System.Drawing.Size(198, 17)
        Me.tlpanLBL.TabIndex = 23
        '
        'ctrlAutosizableTextBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TEXTBODY)
        Me.Controls.Add(Me.tlpanLBL)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "ctrlAutosizableTextBox"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.Size = New System.Drawing.Size(200, 168)
        Me.tlpanLBL.ResumeLayout(False)
        Me.tlpanLBL.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblCommentsGhost As Label
    Friend WithEvents TEXTBODY As TextBox
    Friend WithEvents tlpanLBL As TableLayoutPanel
End Class
