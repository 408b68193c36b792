<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class popComponentType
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
        Me.chkIsReportReqired = New DevExpress.XtraEditors.CheckEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtComponentTypeTitle = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.chkIsReportReqired.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComponentTypeTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxGeneral
        '
        Me.gboxGeneral.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxGeneral.AppearanceCaption.Options.UseFont = True
        Me.gboxGeneral.CaptionImage = My.Resources.Resources.ComponentTypes_16
        Me.gboxGeneral.Controls.Add(Me.chkIsReportReqired)
        Me.gboxGeneral.Controls.Add(Me.Label11)
        Me.gboxGeneral.Controls.Add(Me.txtComponentTypeTitle)
        Me.gboxGeneral.Controls.Add(Me.Label3)
        Me.gboxGeneral.Controls.Add(Me.txtRemarks)
        Me.gboxGeneral.Location = New System.Drawing.Point(3, 3)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.gboxGeneral.Size = New System.Drawing.Size(578, 222)
        Me.gboxGeneral.TabIndex = 1
        Me.gboxGeneral.Text = "General"
        '
        'chkIsReportReqired
        '
        Me.chkIsReportReqired.Location = New System.Drawing.Point(71, 193)
        Me.chkIsReportReqired.Name = "chkIsReportReqired"
        Me.chkIsReportReqired.Properties.Caption = "Report required for out of stock operation"
        Me.chkIsReportReqired.Size = New System.Drawing.Size(484, 19)
        Me.chkIsReportReqired.TabIndex = 2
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
        'txtComponentTypeTitle
        '
        Me.txtComponentTypeTitle.EditValue = ""
        Me.txtComponentTypeTitle.Location = New System.Drawing.Point(73, 31)
        Me.txtComponentTypeTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.txtComponentTypeTitle.Name = "txtComponentTypeTitle"
        Me.txtComponentTypeTitle.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtComponentTypeTitle.Properties.MaxLength = 50
        Me.txtComponentTypeTitle.Properties.NullValuePrompt = "Input component type title"
        Me.txtComponentTypeTitle.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtComponentTypeTitle.Size = New System.Drawing.Size(482, 20)
        Me.txtComponentTypeTitle.TabIndex = 0
        Me.txtComponentTypeTitle.ToolTip = "Component type title"
        Me.txtComponentTypeTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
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
        Me.txtRemarks.Properties.MaxLength = 255
        Me.txtRemarks.Size = New System.Drawing.Size(482, 133)
        Me.txtRemarks.TabIndex = 1
        Me.txtRemarks.ToolTip = "Component type remarks"
        Me.txtRemarks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'popComponentType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 229)
        Me.Controls.Add(Me.gboxGeneral)
        Me.Name = "popComponentType"
        Me.Opacity = 0.9R
        Me.Text = "popComponentType"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.chkIsReportReqired.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComponentTypeTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkIsReportReqired As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label11 As Label
    Friend WithEvents txtComponentTypeTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As Label
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents provErrEntry As ErrorProvider
End Class
