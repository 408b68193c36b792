<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrlEngineReportItemPadCaption
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlEngineReportItemPadCaption))
        Me.imlCaption = New System.Windows.Forms.ImageList(Me.components)
        Me.picCaption = New System.Windows.Forms.PictureBox()
        Me.lblNo = New DevExpress.XtraEditors.LabelControl()
        Me.lblLastReport = New DevExpress.XtraEditors.LabelControl()
        Me.lblActualRunHours = New DevExpress.XtraEditors.LabelControl()
        Me.lblRemainRunHours = New DevExpress.XtraEditors.LabelControl()
        CType(Me.picCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imlCaption
        '
        Me.imlCaption.ImageStream = CType(resources.GetObject("imlCaption.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlCaption.TransparentColor = System.Drawing.Color.Transparent
        Me.imlCaption.Images.SetKeyName(0, "FB.png")
        Me.imlCaption.Images.SetKeyName(1, "TB.png")
        Me.imlCaption.Images.SetKeyName(2, "CC.png")
        Me.imlCaption.Images.SetKeyName(3, "CL.png")
        Me.imlCaption.Images.SetKeyName(4, "IV.png")
        Me.imlCaption.Images.SetKeyName(5, "PC.png")
        Me.imlCaption.Images.SetKeyName(6, "CH.png")
        Me.imlCaption.Images.SetKeyName(7, "CP.png")
        Me.imlCaption.Images.SetKeyName(8, "MB.png")
        Me.imlCaption.Images.SetKeyName(9, "FP.png")
        Me.imlCaption.Images.SetKeyName(10, "TC1.png")
        Me.imlCaption.Images.SetKeyName(11, "TC2.png")
        Me.imlCaption.Images.SetKeyName(12, "AC1.png")
        Me.imlCaption.Images.SetKeyName(13, "AC2.png")
        Me.imlCaption.Images.SetKeyName(14, "EV.png")
        Me.imlCaption.Images.SetKeyName(15, "SG.png")
        '
        'picCaption
        '
        Me.picCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picCaption.Location = New System.Drawing.Point(0, 0)
        Me.picCaption.Margin = New System.Windows.Forms.Padding(0)
        Me.picCaption.Name = "picCaption"
        Me.picCaption.Size = New System.Drawing.Size(17, 80)
        Me.picCaption.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCaption.TabIndex = 0
        Me.picCaption.TabStop = False
        '
        'lblNo
        '
        Me.lblNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblNo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblNo.Location = New System.Drawing.Point(16, 0)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(89, 16)
        Me.lblNo.TabIndex = 1
        Me.lblNo.Text = "No"
        '
        'lblLastReport
        '
        Me.lblLastReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLastReport.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblLastReport.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblLastReport.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLastReport.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblLastReport.Location = New System.Drawing.Point(16, 15)
        Me.lblLastReport.Name = "lblLastReport"
        Me.lblLastReport.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblLastReport.Size = New System.Drawing.Size(89, 29)
        Me.lblLastReport.TabIndex = 2
        Me.lblLastReport.Text = "Last report date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with run hours"
        '
        'lblActualRunHours
        '
        Me.lblActualRunHours.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblActualRunHours.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblActualRunHours.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblActualRunHours.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblActualRunHours.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblActualRunHours.Location = New System.Drawing.Point(16, 43)
        Me.lblActualRunHours.Name = "lblActualRunHours"
        Me.lblActualRunHours.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblActualRunHours.Size = New System.Drawing.Size(89, 19)
        Me.lblActualRunHours.TabIndex = 3
        Me.lblActualRunHours.Text = "Actual run hours"
        '
        'lblRemainRunHours
        '
        Me.lblRemainRunHours.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRemainRunHours.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblRemainRunHours.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblRemainRunHours.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblRemainRunHours.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblRemainRunHours.Location = New System.Drawing.Point(16, 61)
        Me.lblRemainRunHours.Name = "lblRemainRunHours"
        Me.lblRemainRunHours.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblRemainRunHours.Size = New System.Drawing.Size(89, 19)
        Me.lblRemainRunHours.TabIndex = 4
        Me.lblRemainRunHours.Text = "Remain run hours"
        '
        'ctrlEngineReportItemPadCaption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblRemainRunHours)
        Me.Controls.Add(Me.lblActualRunHours)
        Me.Controls.Add(Me.lblLastReport)
        Me.Controls.Add(Me.lblNo)
        Me.Controls.Add(Me.picCaption)
        Me.Name = "ctrlEngineReportItemPadCaption"
        Me.Size = New System.Drawing.Size(105, 80)
        Me.Tag = "HSPadC"
        CType(Me.picCaption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imlCaption As ImageList
    Friend WithEvents picCaption As PictureBox
    Friend WithEvents lblNo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLastReport As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblActualRunHours As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRemainRunHours As DevExpress.XtraEditors.LabelControl
End Class
