<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class popGeneralDepartment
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbCompanyDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtGeneralDepartmentLetter = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtGeneralDepartmentTitle = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.cmbCompanyDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGeneralDepartmentLetter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGeneralDepartmentTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxGeneral
        '
        Me.gboxGeneral.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxGeneral.AppearanceCaption.Options.UseFont = True
        Me.gboxGeneral.CaptionImage = My.Resources.Resources.ConsumGroups_16
        Me.gboxGeneral.Controls.Add(Me.Label2)
        Me.gboxGeneral.Controls.Add(Me.cmbCompanyDepartment)
        Me.gboxGeneral.Controls.Add(Me.Label11)
        Me.gboxGeneral.Controls.Add(Me.txtGeneralDepartmentLetter)
        Me.gboxGeneral.Controls.Add(Me.Label1)
        Me.gboxGeneral.Controls.Add(Me.txtGeneralDepartmentTitle)
        Me.gboxGeneral.Controls.Add(Me.Label3)
        Me.gboxGeneral.Controls.Add(Me.txtRemarks)
        Me.gboxGeneral.Location = New System.Drawing.Point(3, 3)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.gboxGeneral.Size = New System.Drawing.Size(578, 218)
        Me.gboxGeneral.TabIndex = 1
        Me.gboxGeneral.Text = "General"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(336, 59)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Company department:"
        '
        'cmbCompanyDepartment
        '
        Me.cmbCompanyDepartment.Location = New System.Drawing.Point(449, 56)
        Me.cmbCompanyDepartment.Name = "cmbCompanyDepartment"
        Me.cmbCompanyDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbCompanyDepartment.Properties.Items.AddRange(New Object() {"Office", "Ship"})
        Me.cmbCompanyDepartment.Properties.Sorted = True
        Me.cmbCompanyDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCompanyDepartment.Size = New System.Drawing.Size(106, 20)
        Me.cmbCompanyDepartment.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 83)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "Description:"
        '
        'txtGeneralDepartmentLetter
        '
        Me.txtGeneralDepartmentLetter.EditValue = ""
        Me.txtGeneralDepartmentLetter.Location = New System.Drawing.Point(449, 31)
        Me.txtGeneralDepartmentLetter.Margin = New System.Windows.Forms.Padding(2)
        Me.txtGeneralDepartmentLetter.Name = "txtGeneralDepartmentLetter"
        Me.txtGeneralDepartmentLetter.Properties.Appearance.Options.UseTextOptions = True
        Me.txtGeneralDepartmentLetter.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtGeneralDepartmentLetter.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtGeneralDepartmentLetter.Properties.MaxLength = 1
        Me.txtGeneralDepartmentLetter.Size = New System.Drawing.Size(48, 20)
        Me.txtGeneralDepartmentLetter.TabIndex = 1
        Me.txtGeneralDepartmentLetter.ToolTip = "General department letter"
        Me.txtGeneralDepartmentLetter.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(409, 34)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Letter:"
        '
        'txtGeneralDepartmentTitle
        '
        Me.txtGeneralDepartmentTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGeneralDepartmentTitle.EditValue = ""
        Me.txtGeneralDepartmentTitle.Location = New System.Drawing.Point(73, 31)
        Me.txtGeneralDepartmentTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.txtGeneralDepartmentTitle.Name = "txtGeneralDepartmentTitle"
        Me.txtGeneralDepartmentTitle.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtGeneralDepartmentTitle.Properties.MaxLength = 50
        Me.txtGeneralDepartmentTitle.Properties.NullValuePrompt = "Input general department title"
        Me.txtGeneralDepartmentTitle.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtGeneralDepartmentTitle.Size = New System.Drawing.Size(322, 20)
        Me.txtGeneralDepartmentTitle.TabIndex = 0
        Me.txtGeneralDepartmentTitle.ToolTip = "General department title"
        Me.txtGeneralDepartmentTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(31, 34)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 17)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Title:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRemarks
        '
        Me.txtRemarks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRemarks.EditValue = ""
        Me.txtRemarks.Location = New System.Drawing.Point(73, 81)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtRemarks.Properties.MaxLength = 255
        Me.txtRemarks.Size = New System.Drawing.Size(482, 133)
        Me.txtRemarks.TabIndex = 3
        Me.txtRemarks.ToolTip = "General department remarks"
        Me.txtRemarks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'popGeneralDepartment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 223)
        Me.Controls.Add(Me.gboxGeneral)
        Me.Name = "popGeneralDepartment"
        Me.Opacity = 0.9R
        Me.Text = "popGeneralDepartment"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.cmbCompanyDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGeneralDepartmentLetter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGeneralDepartmentTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbCompanyDepartment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtGeneralDepartmentLetter As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtGeneralDepartmentTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents provErrEntry As System.Windows.Forms.ErrorProvider
End Class
