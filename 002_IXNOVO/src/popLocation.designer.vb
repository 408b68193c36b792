<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class popLocation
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbIncharged = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbGeneralDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtLocationTitle = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGeneralDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocationTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.gboxGeneral.CaptionImage = Global.IXNOVO.My.Resources.Resources.Locations_16
        Me.gboxGeneral.Controls.Add(Me.Label2)
        Me.gboxGeneral.Controls.Add(Me.Label1)
        Me.gboxGeneral.Controls.Add(Me.cmbIncharged)
        Me.gboxGeneral.Controls.Add(Me.cmbGeneralDepartment)
        Me.gboxGeneral.Controls.Add(Me.Label11)
        Me.gboxGeneral.Controls.Add(Me.txtLocationTitle)
        Me.gboxGeneral.Controls.Add(Me.Label3)
        Me.gboxGeneral.Controls.Add(Me.txtRemarks)
        Me.gboxGeneral.Location = New System.Drawing.Point(3, 3)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.gboxGeneral.Size = New System.Drawing.Size(438, 254)
        Me.gboxGeneral.TabIndex = 1
        Me.gboxGeneral.Text = "General"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(2, 59)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 17)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "General department:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(43, 85)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Incharged:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbIncharged
        '
        Me.cmbIncharged.Location = New System.Drawing.Point(112, 82)
        Me.cmbIncharged.Name = "cmbIncharged"
        Me.cmbIncharged.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbIncharged.Properties.Sorted = True
        Me.cmbIncharged.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbIncharged.Size = New System.Drawing.Size(143, 20)
        Me.cmbIncharged.TabIndex = 2
        '
        'cmbGeneralDepartment
        '
        Me.cmbGeneralDepartment.Location = New System.Drawing.Point(112, 56)
        Me.cmbGeneralDepartment.Name = "cmbGeneralDepartment"
        Me.cmbGeneralDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGeneralDepartment.Properties.Sorted = True
        Me.cmbGeneralDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbGeneralDepartment.Size = New System.Drawing.Size(143, 20)
        Me.cmbGeneralDepartment.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(43, 111)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "Description:"
        '
        'txtLocationTitle
        '
        Me.txtLocationTitle.EditValue = ""
        Me.txtLocationTitle.Location = New System.Drawing.Point(112, 31)
        Me.txtLocationTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.txtLocationTitle.Name = "txtLocationTitle"
        Me.txtLocationTitle.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtLocationTitle.Properties.MaxLength = 100
        Me.txtLocationTitle.Properties.NullValuePrompt = "Input location title"
        Me.txtLocationTitle.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtLocationTitle.Size = New System.Drawing.Size(303, 20)
        Me.txtLocationTitle.TabIndex = 0
        Me.txtLocationTitle.ToolTip = "Location title"
        Me.txtLocationTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(76, 34)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Title:"
        '
        'txtRemarks
        '
        Me.txtRemarks.EditValue = ""
        Me.txtRemarks.Location = New System.Drawing.Point(112, 108)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtRemarks.Properties.MaxLength = 200
        Me.txtRemarks.Size = New System.Drawing.Size(303, 133)
        Me.txtRemarks.TabIndex = 3
        Me.txtRemarks.ToolTip = "Location description"
        Me.txtRemarks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'popLocation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 260)
        Me.Controls.Add(Me.gboxGeneral)
        Me.Name = "popLocation"
        Me.Opacity = 0.9R
        Me.Text = "popLocation"
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGeneralDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocationTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents provErrEntry As System.Windows.Forms.ErrorProvider
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbIncharged As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbGeneralDepartment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtLocationTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
End Class
