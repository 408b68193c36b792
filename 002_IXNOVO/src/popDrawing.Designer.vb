<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class popDrawing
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picDrawing = New DevExpress.XtraEditors.PictureEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDrawingTitle = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDrawingDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.picDrawing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDrawingTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDrawingDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxGeneral
        '
        Me.gboxGeneral.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxGeneral.AppearanceCaption.Options.UseFont = True
        Me.gboxGeneral.Controls.Add(Me.Label1)
        Me.gboxGeneral.Controls.Add(Me.picDrawing)
        Me.gboxGeneral.Controls.Add(Me.Label11)
        Me.gboxGeneral.Controls.Add(Me.txtDrawingTitle)
        Me.gboxGeneral.Controls.Add(Me.Label3)
        Me.gboxGeneral.Controls.Add(Me.txtDrawingDescription)
        Me.gboxGeneral.Location = New System.Drawing.Point(3, 3)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.gboxGeneral.Size = New System.Drawing.Size(514, 407)
        Me.gboxGeneral.TabIndex = 11
        Me.gboxGeneral.Text = "Drawing details"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 193)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Preview:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'picDrawing
        '
        Me.picDrawing.Location = New System.Drawing.Point(73, 193)
        Me.picDrawing.Name = "picDrawing"
        Me.picDrawing.Properties.ErrorImage = My.Resources.Resources.No_preview_128
        Me.picDrawing.Properties.ReadOnly = True
        Me.picDrawing.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.picDrawing.Size = New System.Drawing.Size(404, 207)
        Me.picDrawing.TabIndex = 2
        Me.picDrawing.ToolTip = "Double click to open drawing"
        Me.picDrawing.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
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
        'txtDrawingTitle
        '
        Me.txtDrawingTitle.EditValue = ""
        Me.txtDrawingTitle.Location = New System.Drawing.Point(73, 31)
        Me.txtDrawingTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDrawingTitle.Name = "txtDrawingTitle"
        Me.txtDrawingTitle.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtDrawingTitle.Properties.MaxLength = 200
        Me.txtDrawingTitle.Properties.NullValuePrompt = "Input drawing title"
        Me.txtDrawingTitle.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtDrawingTitle.Size = New System.Drawing.Size(404, 20)
        Me.txtDrawingTitle.TabIndex = 0
        Me.txtDrawingTitle.ToolTip = "Drawing title for management in system"
        Me.txtDrawingTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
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
        'txtDrawingDescription
        '
        Me.txtDrawingDescription.EditValue = ""
        Me.txtDrawingDescription.Location = New System.Drawing.Point(73, 55)
        Me.txtDrawingDescription.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDrawingDescription.Name = "txtDrawingDescription"
        Me.txtDrawingDescription.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtDrawingDescription.Size = New System.Drawing.Size(404, 133)
        Me.txtDrawingDescription.TabIndex = 1
        Me.txtDrawingDescription.ToolTip = "Drawing description form management in the system"
        Me.txtDrawingDescription.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'popDrawing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(521, 414)
        Me.Controls.Add(Me.gboxGeneral)
        Me.Name = "popDrawing"
        Me.Opacity = 0.9R
        Me.Text = "popDrawing"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.picDrawing.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDrawingTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDrawingDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label1 As Label
    Friend WithEvents picDrawing As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents Label11 As Label
    Friend WithEvents txtDrawingTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As Label
    Friend WithEvents txtDrawingDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents provErrEntry As ErrorProvider
End Class
