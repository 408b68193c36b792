<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class popVoyage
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
        Me.gboxVoyage = New DevExpress.XtraEditors.GroupControl()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.VComments = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.VHourEnd = New System.Windows.Forms.Label()
        Me.VHourBegin = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.VOwner = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.VDateBegin = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.VDateEnd = New System.Windows.Forms.Label()
        CType(Me.gboxVoyage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxVoyage.SuspendLayout()
        Me.SuspendLayout()
        '
        'gboxVoyage
        '
        Me.gboxVoyage.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxVoyage.AppearanceCaption.Options.UseFont = True
        Me.gboxVoyage.Controls.Add(Me.Label13)
        Me.gboxVoyage.Controls.Add(Me.Label10)
        Me.gboxVoyage.Controls.Add(Me.VComments)
        Me.gboxVoyage.Controls.Add(Me.Label11)
        Me.gboxVoyage.Controls.Add(Me.VHourEnd)
        Me.gboxVoyage.Controls.Add(Me.VHourBegin)
        Me.gboxVoyage.Controls.Add(Me.Label5)
        Me.gboxVoyage.Controls.Add(Me.VOwner)
        Me.gboxVoyage.Controls.Add(Me.Label6)
        Me.gboxVoyage.Controls.Add(Me.VDateBegin)
        Me.gboxVoyage.Controls.Add(Me.lbl2)
        Me.gboxVoyage.Controls.Add(Me.VDateEnd)
        Me.gboxVoyage.Location = New System.Drawing.Point(5, 4)
        Me.gboxVoyage.Name = "gboxVoyage"
        Me.gboxVoyage.Size = New System.Drawing.Size(478, 226)
        Me.gboxVoyage.TabIndex = 16
        Me.gboxVoyage.Text = "Voyage details"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(7, 143)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 21)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Comments:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(7, 123)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 21)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Hour end:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VComments
        '
        Me.VComments.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.VComments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.VComments.Location = New System.Drawing.Point(91, 147)
        Me.VComments.Multiline = True
        Me.VComments.Name = "VComments"
        Me.VComments.ReadOnly = True
        Me.VComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.VComments.Size = New System.Drawing.Size(381, 74)
        Me.VComments.TabIndex = 14
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(7, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 21)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Hour begin:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VHourEnd
        '
        Me.VHourEnd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.VHourEnd.Location = New System.Drawing.Point(91, 123)
        Me.VHourEnd.Name = "VHourEnd"
        Me.VHourEnd.Size = New System.Drawing.Size(97, 21)
        Me.VHourEnd.TabIndex = 12
        Me.VHourEnd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VHourBegin
        '
        Me.VHourBegin.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.VHourBegin.Location = New System.Drawing.Point(91, 100)
        Me.VHourBegin.Name = "VHourBegin"
        Me.VHourBegin.Size = New System.Drawing.Size(97, 21)
        Me.VHourBegin.TabIndex = 11
        Me.VHourBegin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(7, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 21)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Date end:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VOwner
        '
        Me.VOwner.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.VOwner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VOwner.Location = New System.Drawing.Point(91, 31)
        Me.VOwner.Name = "VOwner"
        Me.VOwner.Size = New System.Drawing.Size(97, 21)
        Me.VOwner.TabIndex = 3
        Me.VOwner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(7, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 21)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Date begin:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VDateBegin
        '
        Me.VDateBegin.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.VDateBegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VDateBegin.Location = New System.Drawing.Point(91, 54)
        Me.VDateBegin.Name = "VDateBegin"
        Me.VDateBegin.Size = New System.Drawing.Size(97, 21)
        Me.VDateBegin.TabIndex = 6
        Me.VDateBegin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2
        '
        Me.lbl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lbl2.Location = New System.Drawing.Point(7, 31)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(78, 21)
        Me.lbl2.TabIndex = 1
        Me.lbl2.Text = "Voyage for:"
        Me.lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VDateEnd
        '
        Me.VDateEnd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.VDateEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VDateEnd.Location = New System.Drawing.Point(91, 77)
        Me.VDateEnd.Name = "VDateEnd"
        Me.VDateEnd.Size = New System.Drawing.Size(97, 21)
        Me.VDateEnd.TabIndex = 7
        Me.VDateEnd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'popVoyage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(488, 234)
        Me.Controls.Add(Me.gboxVoyage)
        Me.Name = "popVoyage"
        Me.Opacity = 0.9R
        Me.Text = "popVoyage"
        CType(Me.gboxVoyage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxVoyage.ResumeLayout(False)
        Me.gboxVoyage.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboxVoyage As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents VComments As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents VHourEnd As System.Windows.Forms.Label
    Friend WithEvents VHourBegin As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents VOwner As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents VDateBegin As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents VDateEnd As System.Windows.Forms.Label
End Class
