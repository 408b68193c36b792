<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlEngineReportItemPad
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(ctrlEngineReportItemPad))
        Me.lblRemainRunHours = New DevExpress.XtraEditors.LabelControl()
        Me.popmnuHS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.popmnuLoadHS = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblActualRunHours = New DevExpress.XtraEditors.LabelControl()
        Me.pbarPercentGone = New DevExpress.XtraEditors.ProgressBarControl()
        Me.lblNo = New DevExpress.XtraEditors.LabelControl()
        Me.IMLHS = New DevExpress.Utils.ImageCollection(Me.components)
        Me.lblLastReport = New DevExpress.XtraEditors.LabelControl()
        Me.popmnuHS.SuspendLayout()
        CType(Me.pbarPercentGone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMLHS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRemainRunHours
        '
        Me.lblRemainRunHours.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRemainRunHours.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblRemainRunHours.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblRemainRunHours.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lblRemainRunHours.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblRemainRunHours.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblRemainRunHours.ContextMenuStrip = Me.popmnuHS
        Me.lblRemainRunHours.Location = New System.Drawing.Point(0, 61)
        Me.lblRemainRunHours.Name = "lblRemainRunHours"
        Me.lblRemainRunHours.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblRemainRunHours.Size = New System.Drawing.Size(75, 19)
        Me.lblRemainRunHours.TabIndex = 8
        '
        'popmnuHS
        '
        Me.popmnuHS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.popmnuLoadHS})
        Me.popmnuHS.Name = "popmnuHS"
        Me.popmnuHS.Size = New System.Drawing.Size(148, 26)
        '
        'popmnuLoadHS
        '
        Me.popmnuLoadHS.Image = My.Resources.Resources.EngineReportHotSpot_16
        Me.popmnuLoadHS.Name = "popmnuLoadHS"
        Me.popmnuLoadHS.Size = New System.Drawing.Size(147, 22)
        Me.popmnuLoadHS.Text = "Load hot spot"
        '
        'lblActualRunHours
        '
        Me.lblActualRunHours.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblActualRunHours.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblActualRunHours.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lblActualRunHours.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblActualRunHours.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblActualRunHours.ContextMenuStrip = Me.popmnuHS
        Me.lblActualRunHours.Location = New System.Drawing.Point(0, 43)
        Me.lblActualRunHours.Name = "lblActualRunHours"
        Me.lblActualRunHours.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblActualRunHours.Size = New System.Drawing.Size(75, 19)
        Me.lblActualRunHours.TabIndex = 7
        '
        'pbarPercentGone
        '
        Me.pbarPercentGone.EditValue = "40"
        Me.pbarPercentGone.Location = New System.Drawing.Point(75, 0)
        Me.pbarPercentGone.Margin = New System.Windows.Forms.Padding(0)
        Me.pbarPercentGone.Name = "pbarPercentGone"
        Me.pbarPercentGone.Properties.AllowFocused = False
        Me.pbarPercentGone.Properties.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.pbarPercentGone.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.pbarPercentGone.Properties.EndColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbarPercentGone.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.pbarPercentGone.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pbarPercentGone.Properties.PercentView = False
        Me.pbarPercentGone.Properties.ProgressKind = DevExpress.XtraEditors.Controls.ProgressKind.Vertical
        Me.pbarPercentGone.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.pbarPercentGone.Properties.ReadOnly = True
        Me.pbarPercentGone.Properties.StartColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbarPercentGone.Properties.Step = 1
        Me.pbarPercentGone.Properties.UseParentBackground = True
        Me.pbarPercentGone.Size = New System.Drawing.Size(7, 80)
        Me.pbarPercentGone.TabIndex = 9
        '
        'lblNo
        '
        Me.lblNo.AllowDrop = True
        Me.lblNo.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNo.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNo.Appearance.ImageList = Me.IMLHS
        Me.lblNo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblNo.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblNo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblNo.ContextMenuStrip = Me.popmnuHS
        Me.lblNo.Location = New System.Drawing.Point(0, 0)
        Me.lblNo.Margin = New System.Windows.Forms.Padding(0)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblNo.Size = New System.Drawing.Size(75, 16)
        Me.lblNo.TabIndex = 12
        Me.lblNo.Text = "1"
        '
        'IMLHS
        '
        Me.IMLHS.ImageSize = New System.Drawing.Size(13, 13)
        Me.IMLHS.ImageStream = CType(resources.GetObject("IMLHS.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.IMLHS.InsertImage(My.Resources.Resources.Cross_32, "Cross_32", GetType(My.Resources.Resources), 0)
        Me.IMLHS.Images.SetKeyName(0, "Cross_32")
        Me.IMLHS.Images.SetKeyName(1, "HS_G_1.png")
        Me.IMLHS.Images.SetKeyName(2, "HS_G_2.png")
        Me.IMLHS.Images.SetKeyName(3, "HS_G_3.png")
        Me.IMLHS.Images.SetKeyName(4, "HS_G_4.png")
        Me.IMLHS.Images.SetKeyName(5, "HS_O_1.png")
        Me.IMLHS.Images.SetKeyName(6, "HS_O_2.png")
        Me.IMLHS.Images.SetKeyName(7, "HS_O_3.png")
        Me.IMLHS.Images.SetKeyName(8, "HS_O_4.png")
        Me.IMLHS.Images.SetKeyName(9, "HS_R_1.png")
        Me.IMLHS.Images.SetKeyName(10, "HS_R_2.png")
        Me.IMLHS.Images.SetKeyName(11, "HS_R_3.png")
        Me.IMLHS.Images.SetKeyName(12, "HS_R_4.png")
        Me.IMLHS.Images.SetKeyName(13, "HS_D_1.png")
        Me.IMLHS.Images.SetKeyName(14, "HS_D_2.png")
        Me.IMLHS.Images.SetKeyName(15, "HS_D_3.png")
        Me.IMLHS.Images.SetKeyName(16, "HS_D_4.png")
        Me.IMLHS.Images.SetKeyName(17, "gtk-preferences.png")
        '
        'lblLastReport
        '
        Me.lblLastReport.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblLastReport.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblLastReport.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lblLastReport.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLastReport.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblLastReport.ContextMenuStrip = Me.popmnuHS
        Me.lblLastReport.Location = New System.Drawing.Point(0, 15)
        Me.lblLastReport.Margin = New System.Windows.Forms.Padding(0)
        Me.lblLastReport.Name = "lblLastReport"
        Me.lblLastReport.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblLastReport.Size = New System.Drawing.Size(75, 29)
        Me.lblLastReport.TabIndex = 13
        '
        'ctrlEngineReportItemPad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pbarPercentGone)
        Me.Controls.Add(Me.lblRemainRunHours)
        Me.Controls.Add(Me.lblActualRunHours)
        Me.Controls.Add(Me.lblNo)
        Me.Controls.Add(Me.lblLastReport)
        Me.Name = "ctrlEngineReportItemPad"
        Me.Size = New System.Drawing.Size(82, 80)
        Me.Tag = "HSPad"
        Me.popmnuHS.ResumeLayout(False)
        CType(Me.pbarPercentGone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMLHS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblRemainRunHours As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblActualRunHours As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pbarPercentGone As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents lblNo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLastReport As DevExpress.XtraEditors.LabelControl
    Friend WithEvents IMLHS As DevExpress.Utils.ImageCollection
    Friend WithEvents popmnuHS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents popmnuLoadHS As System.Windows.Forms.ToolStripMenuItem

End Class
