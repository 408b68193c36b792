<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgVoyageView
    Inherits DevExpress.XtraEditors.XtraForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificato in Progettazione Windows Form.  
    'Non modificarlo mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgVoyageView))
        Me.gboxVoyage = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.VOwner = New DevExpress.XtraEditors.LabelControl()
        Me.VDateBegin = New DevExpress.XtraEditors.LabelControl()
        Me.VDateEnd = New DevExpress.XtraEditors.LabelControl()
        Me.VHourBegin = New DevExpress.XtraEditors.LabelControl()
        Me.VHourEnd = New DevExpress.XtraEditors.LabelControl()
        Me.VComments = New DevExpress.XtraEditors.MemoEdit()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.gboxVoyage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxVoyage.SuspendLayout()
        CType(Me.VComments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxVoyage
        '
        Me.gboxVoyage.Controls.Add(Me.VComments)
        Me.gboxVoyage.Controls.Add(Me.VHourEnd)
        Me.gboxVoyage.Controls.Add(Me.VHourBegin)
        Me.gboxVoyage.Controls.Add(Me.VDateEnd)
        Me.gboxVoyage.Controls.Add(Me.VDateBegin)
        Me.gboxVoyage.Controls.Add(Me.VOwner)
        Me.gboxVoyage.Controls.Add(Me.LabelControl6)
        Me.gboxVoyage.Controls.Add(Me.LabelControl5)
        Me.gboxVoyage.Controls.Add(Me.LabelControl4)
        Me.gboxVoyage.Controls.Add(Me.LabelControl3)
        Me.gboxVoyage.Controls.Add(Me.LabelControl2)
        Me.gboxVoyage.Controls.Add(Me.LabelControl1)
        Me.gboxVoyage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxVoyage.Location = New System.Drawing.Point(0, 0)
        Me.gboxVoyage.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gboxVoyage.Name = "gboxVoyage"
        Me.gboxVoyage.Size = New System.Drawing.Size(649, 288)
        Me.gboxVoyage.TabIndex = 15
        Me.gboxVoyage.Text = "Voyage details"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(6, 44)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl1.TabIndex = 59
        Me.LabelControl1.Text = "Voyage for:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(6, 72)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl2.TabIndex = 60
        Me.LabelControl2.Text = "Date begin:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(6, 101)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl3.TabIndex = 61
        Me.LabelControl3.Text = "Date end:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(6, 128)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl4.TabIndex = 62
        Me.LabelControl4.Text = "Hour begin:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(6, 156)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl5.TabIndex = 63
        Me.LabelControl5.Text = "Hour end:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(6, 181)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl6.TabIndex = 64
        Me.LabelControl6.Text = "Comments:"
        '
        'VOwner
        '
        Me.VOwner.Appearance.Options.UseTextOptions = True
        Me.VOwner.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.VOwner.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.VOwner.Location = New System.Drawing.Point(124, 44)
        Me.VOwner.Margin = New System.Windows.Forms.Padding(4)
        Me.VOwner.Name = "VOwner"
        Me.VOwner.Size = New System.Drawing.Size(126, 16)
        Me.VOwner.TabIndex = 65
        Me.VOwner.Text = "-"
        '
        'VDateBegin
        '
        Me.VDateBegin.Appearance.Options.UseTextOptions = True
        Me.VDateBegin.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.VDateBegin.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.VDateBegin.Location = New System.Drawing.Point(124, 72)
        Me.VDateBegin.Margin = New System.Windows.Forms.Padding(4)
        Me.VDateBegin.Name = "VDateBegin"
        Me.VDateBegin.Size = New System.Drawing.Size(126, 16)
        Me.VDateBegin.TabIndex = 66
        Me.VDateBegin.Text = "-"
        '
        'VDateEnd
        '
        Me.VDateEnd.Appearance.Options.UseTextOptions = True
        Me.VDateEnd.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.VDateEnd.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.VDateEnd.Location = New System.Drawing.Point(124, 101)
        Me.VDateEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.VDateEnd.Name = "VDateEnd"
        Me.VDateEnd.Size = New System.Drawing.Size(126, 16)
        Me.VDateEnd.TabIndex = 67
        Me.VDateEnd.Text = "-"
        '
        'VHourBegin
        '
        Me.VHourBegin.Appearance.Options.UseTextOptions = True
        Me.VHourBegin.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.VHourBegin.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.VHourBegin.Location = New System.Drawing.Point(124, 128)
        Me.VHourBegin.Margin = New System.Windows.Forms.Padding(4)
        Me.VHourBegin.Name = "VHourBegin"
        Me.VHourBegin.Size = New System.Drawing.Size(126, 16)
        Me.VHourBegin.TabIndex = 68
        Me.VHourBegin.Text = "-"
        '
        'VHourEnd
        '
        Me.VHourEnd.Appearance.Options.UseTextOptions = True
        Me.VHourEnd.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.VHourEnd.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.VHourEnd.Location = New System.Drawing.Point(124, 156)
        Me.VHourEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.VHourEnd.Name = "VHourEnd"
        Me.VHourEnd.Size = New System.Drawing.Size(126, 16)
        Me.VHourEnd.TabIndex = 69
        Me.VHourEnd.Text = "-"
        '
        'VComments
        '
        Me.VComments.EditValue = ""
        Me.VComments.Location = New System.Drawing.Point(124, 180)
        Me.VComments.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.VComments.Name = "VComments"
        Me.VComments.Properties.MaxLength = 30000
        Me.VComments.Properties.ReadOnly = True
        Me.VComments.Size = New System.Drawing.Size(508, 95)
        Me.VComments.TabIndex = 70
        '
        'dlgVoyageView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(649, 288)
        Me.Controls.Add(Me.gboxVoyage)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.Name = "dlgVoyageView"
        Me.Text = "Voyage view"
        CType(Me.gboxVoyage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxVoyage.ResumeLayout(False)
        CType(Me.VComments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gboxVoyage As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents VHourEnd As DevExpress.XtraEditors.LabelControl
    Friend WithEvents VHourBegin As DevExpress.XtraEditors.LabelControl
    Friend WithEvents VDateEnd As DevExpress.XtraEditors.LabelControl
    Friend WithEvents VDateBegin As DevExpress.XtraEditors.LabelControl
    Friend WithEvents VOwner As DevExpress.XtraEditors.LabelControl
    Friend WithEvents VComments As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
