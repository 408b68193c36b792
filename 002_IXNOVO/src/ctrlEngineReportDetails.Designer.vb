<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrlEngineReportDetails
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            Select Case flagOwner
                Case "OwnerHotSpot"

                Case "OwnerEngineReportItemPad"
                    OwnerEngineReportItemPad.IsSelected = False
            End Select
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlEngineReportDetails))
        Me.panHeader = New DevExpress.XtraEditors.PanelControl()
        Me.lblItemName = New DevExpress.XtraEditors.LabelControl()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.IMLImages = New DevExpress.Utils.ImageCollection(Me.components)
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.hlinkJobCode = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.hlinkJobLayoutCode = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.lblJobTitle = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.hlinkComponentNumber = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPeriod = New DevExpress.XtraEditors.LabelControl()
        Me.lblPeriodType = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.lblRunHoursAlert = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.lblActualRunHoursPeriod = New DevExpress.XtraEditors.LabelControl()
        Me.lblActualRunHours = New DevExpress.XtraEditors.LabelControl()
        Me.lblActualRunHoursCaption = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.lblDueDate = New DevExpress.XtraEditors.LabelControl()
        Me.lblDueDateCaption = New DevExpress.XtraEditors.LabelControl()
        Me.lblDifferOrAdvance = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.lblDifferOrAvancePeriod = New DevExpress.XtraEditors.LabelControl()
        Me.hlinkLastReport = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.lblRemain = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.lblAlreadyGone = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.lblRemainPeriod = New DevExpress.XtraEditors.LabelControl()
        Me.panRunHours = New DevExpress.XtraEditors.PanelControl()
        CType(Me.panHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panHeader.SuspendLayout()
        CType(Me.IMLImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hlinkJobCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hlinkJobLayoutCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hlinkComponentNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hlinkLastReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panRunHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panRunHours.SuspendLayout()
        Me.SuspendLayout()
        '
        'panHeader
        '
        Me.panHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panHeader.Controls.Add(Me.lblItemName)
        Me.panHeader.Controls.Add(Me.cbtClose)
        Me.panHeader.Controls.Add(Me.LabelControl2)
        Me.panHeader.Location = New System.Drawing.Point(0, 0)
        Me.panHeader.Name = "panHeader"
        Me.panHeader.Size = New System.Drawing.Size(330, 21)
        Me.panHeader.TabIndex = 0
        '
        'lblItemName
        '
        Me.lblItemName.Appearance.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblItemName.Appearance.Options.UseFont = True
        Me.lblItemName.AutoEllipsis = True
        Me.lblItemName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblItemName.Location = New System.Drawing.Point(54, 4)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.Size = New System.Drawing.Size(256, 13)
        Me.lblItemName.TabIndex = 2
        Me.lblItemName.Text = "Name"
        '
        'cbtClose
        '
        Me.cbtClose.AllowFocus = False
        Me.cbtClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtClose.ImageOptions.ImageIndex = 0
        Me.cbtClose.ImageOptions.ImageList = Me.IMLImages
        Me.cbtClose.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtClose.Location = New System.Drawing.Point(311, 1)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(18, 18)
        Me.cbtClose.TabIndex = 1
        Me.cbtClose.TabStop = False
        '
        'IMLImages
        '
        Me.IMLImages.ImageStream = CType(resources.GetObject("IMLImages.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.IMLImages.InsertImage(My.Resources.Resources.Cross_32, "Cross_32", GetType(My.Resources.Resources), 0)
        Me.IMLImages.Images.SetKeyName(0, "Cross_32")
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(19, 5)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Item:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(24, 27)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(21, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Job:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(119, 27)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Job layout:"
        '
        'hlinkJobCode
        '
        Me.hlinkJobCode.EditValue = "XX 00000"
        Me.hlinkJobCode.Location = New System.Drawing.Point(51, 24)
        Me.hlinkJobCode.Name = "hlinkJobCode"
        Me.hlinkJobCode.Properties.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.hlinkJobCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.hlinkJobCode.Properties.Appearance.Options.UseBackColor = True
        Me.hlinkJobCode.Properties.Appearance.Options.UseFont = True
        Me.hlinkJobCode.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.hlinkJobCode.Size = New System.Drawing.Size(62, 20)
        Me.hlinkJobCode.TabIndex = 4
        Me.hlinkJobCode.ToolTip = "Shows Job details"
        Me.hlinkJobCode.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'hlinkJobLayoutCode
        '
        Me.hlinkJobLayoutCode.EditValue = "X 0000"
        Me.hlinkJobLayoutCode.Location = New System.Drawing.Point(194, 24)
        Me.hlinkJobLayoutCode.Name = "hlinkJobLayoutCode"
        Me.hlinkJobLayoutCode.Properties.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.hlinkJobLayoutCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.hlinkJobLayoutCode.Properties.Appearance.Options.UseBackColor = True
        Me.hlinkJobLayoutCode.Properties.Appearance.Options.UseFont = True
        Me.hlinkJobLayoutCode.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.hlinkJobLayoutCode.Size = New System.Drawing.Size(63, 20)
        Me.hlinkJobLayoutCode.TabIndex = 5
        Me.hlinkJobLayoutCode.ToolTip = "Show Job layout details"
        Me.hlinkJobLayoutCode.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(3, 46)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Job title:"
        '
        'lblJobTitle
        '
        Me.lblJobTitle.Appearance.Options.UseTextOptions = True
        Me.lblJobTitle.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblJobTitle.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblJobTitle.AutoEllipsis = True
        Me.lblJobTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblJobTitle.Location = New System.Drawing.Point(54, 46)
        Me.lblJobTitle.Name = "lblJobTitle"
        Me.lblJobTitle.Size = New System.Drawing.Size(273, 38)
        Me.lblJobTitle.TabIndex = 7
        Me.lblJobTitle.Text = "Name"
        '
        'LabelControl5
        '
        Me.LabelControl5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl5.Location = New System.Drawing.Point(34, 190)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl5.TabIndex = 8
        Me.LabelControl5.Text = "Component:"
        '
        'hlinkComponentNumber
        '
        Me.hlinkComponentNumber.EditValue = "XX 0000"
        Me.hlinkComponentNumber.Location = New System.Drawing.Point(99, 187)
        Me.hlinkComponentNumber.Name = "hlinkComponentNumber"
        Me.hlinkComponentNumber.Properties.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.hlinkComponentNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.hlinkComponentNumber.Properties.Appearance.Options.UseBackColor = True
        Me.hlinkComponentNumber.Properties.Appearance.Options.UseFont = True
        Me.hlinkComponentNumber.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.hlinkComponentNumber.Size = New System.Drawing.Size(214, 20)
        Me.hlinkComponentNumber.TabIndex = 9
        Me.hlinkComponentNumber.ToolTip = "Select component to find it in component manager"
        Me.hlinkComponentNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl6
        '
        Me.LabelControl6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl6.Location = New System.Drawing.Point(60, 85)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl6.TabIndex = 10
        Me.LabelControl6.Text = "Period:"
        '
        'lblPeriod
        '
        Me.lblPeriod.Location = New System.Drawing.Point(100, 85)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(30, 13)
        Me.lblPeriod.TabIndex = 11
        Me.lblPeriod.Text = "99000"
        '
        'lblPeriodType
        '
        Me.lblPeriodType.Location = New System.Drawing.Point(145, 85)
        Me.lblPeriodType.Name = "lblPeriodType"
        Me.lblPeriodType.Size = New System.Drawing.Size(28, 13)
        Me.lblPeriodType.TabIndex = 12
        Me.lblPeriodType.Text = "Hours"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(297, 5)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(11, 13)
        Me.LabelControl7.TabIndex = 15
        Me.LabelControl7.Text = "%"
        '
        'lblRunHoursAlert
        '
        Me.lblRunHoursAlert.Location = New System.Drawing.Point(273, 5)
        Me.lblRunHoursAlert.Name = "lblRunHoursAlert"
        Me.lblRunHoursAlert.Size = New System.Drawing.Size(18, 13)
        Me.lblRunHoursAlert.TabIndex = 14
        Me.lblRunHoursAlert.Text = "100"
        '
        'LabelControl9
        '
        Me.LabelControl9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl9.Location = New System.Drawing.Point(189, 5)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl9.TabIndex = 13
        Me.LabelControl9.Text = "Run hours alert:"
        '
        'lblActualRunHoursPeriod
        '
        Me.lblActualRunHoursPeriod.Location = New System.Drawing.Point(140, 5)
        Me.lblActualRunHoursPeriod.Name = "lblActualRunHoursPeriod"
        Me.lblActualRunHoursPeriod.Size = New System.Drawing.Size(28, 13)
        Me.lblActualRunHoursPeriod.TabIndex = 18
        Me.lblActualRunHoursPeriod.Text = "Hours"
        '
        'lblActualRunHours
        '
        Me.lblActualRunHours.Location = New System.Drawing.Point(95, 5)
        Me.lblActualRunHours.Name = "lblActualRunHours"
        Me.lblActualRunHours.Size = New System.Drawing.Size(30, 13)
        Me.lblActualRunHours.TabIndex = 17
        Me.lblActualRunHours.Text = "99000"
        '
        'lblActualRunHoursCaption
        '
        Me.lblActualRunHoursCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblActualRunHoursCaption.Location = New System.Drawing.Point(5, 5)
        Me.lblActualRunHoursCaption.Name = "lblActualRunHoursCaption"
        Me.lblActualRunHoursCaption.Size = New System.Drawing.Size(83, 13)
        Me.lblActualRunHoursCaption.TabIndex = 16
        Me.lblActualRunHoursCaption.Text = "Actual run hours:"
        '
        'LabelControl13
        '
        Me.LabelControl13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl13.Location = New System.Drawing.Point(37, 123)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl13.TabIndex = 19
        Me.LabelControl13.Text = "Last report:"
        '
        'lblDueDate
        '
        Me.lblDueDate.Location = New System.Drawing.Point(248, 123)
        Me.lblDueDate.Name = "lblDueDate"
        Me.lblDueDate.Size = New System.Drawing.Size(4, 13)
        Me.lblDueDate.TabIndex = 22
        Me.lblDueDate.Text = "-"
        '
        'lblDueDateCaption
        '
        Me.lblDueDateCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDueDateCaption.Location = New System.Drawing.Point(194, 123)
        Me.lblDueDateCaption.Name = "lblDueDateCaption"
        Me.lblDueDateCaption.Size = New System.Drawing.Size(48, 13)
        Me.lblDueDateCaption.TabIndex = 21
        Me.lblDueDateCaption.Text = "Due date:"
        '
        'lblDifferOrAdvance
        '
        Me.lblDifferOrAdvance.Location = New System.Drawing.Point(100, 142)
        Me.lblDifferOrAdvance.Name = "lblDifferOrAdvance"
        Me.lblDifferOrAdvance.Size = New System.Drawing.Size(30, 13)
        Me.lblDifferOrAdvance.TabIndex = 24
        Me.lblDifferOrAdvance.Text = "99000"
        '
        'LabelControl12
        '
        Me.LabelControl12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl12.Location = New System.Drawing.Point(6, 142)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl12.TabIndex = 23
        Me.LabelControl12.Text = "Differ or advance:"
        '
        'lblDifferOrAvancePeriod
        '
        Me.lblDifferOrAvancePeriod.Location = New System.Drawing.Point(145, 142)
        Me.lblDifferOrAvancePeriod.Name = "lblDifferOrAvancePeriod"
        Me.lblDifferOrAvancePeriod.Size = New System.Drawing.Size(28, 13)
        Me.lblDifferOrAvancePeriod.TabIndex = 25
        Me.lblDifferOrAvancePeriod.Text = "Hours"
        '
        'hlinkLastReport
        '
        Me.hlinkLastReport.EditValue = "000000"
        Me.hlinkLastReport.Location = New System.Drawing.Point(100, 120)
        Me.hlinkLastReport.Name = "hlinkLastReport"
        Me.hlinkLastReport.Properties.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.hlinkLastReport.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.hlinkLastReport.Properties.Appearance.Options.UseBackColor = True
        Me.hlinkLastReport.Properties.Appearance.Options.UseFont = True
        Me.hlinkLastReport.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.hlinkLastReport.Size = New System.Drawing.Size(88, 20)
        Me.hlinkLastReport.TabIndex = 26
        Me.hlinkLastReport.ToolTip = "Show last report for Job"
        Me.hlinkLastReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'lblRemain
        '
        Me.lblRemain.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRemain.Appearance.Options.UseFont = True
        Me.lblRemain.Location = New System.Drawing.Point(100, 161)
        Me.lblRemain.Name = "lblRemain"
        Me.lblRemain.Size = New System.Drawing.Size(35, 13)
        Me.lblRemain.TabIndex = 28
        Me.lblRemain.Text = "99000"
        '
        'LabelControl15
        '
        Me.LabelControl15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl15.Location = New System.Drawing.Point(54, 161)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl15.TabIndex = 27
        Me.LabelControl15.Text = "Remain:"
        '
        'lblAlreadyGone
        '
        Me.lblAlreadyGone.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAlreadyGone.Appearance.Options.UseFont = True
        Me.lblAlreadyGone.Location = New System.Drawing.Point(248, 161)
        Me.lblAlreadyGone.Name = "lblAlreadyGone"
        Me.lblAlreadyGone.Size = New System.Drawing.Size(21, 13)
        Me.lblAlreadyGone.TabIndex = 30
        Me.lblAlreadyGone.Text = "100"
        '
        'LabelControl16
        '
        Me.LabelControl16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl16.Location = New System.Drawing.Point(213, 161)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl16.TabIndex = 29
        Me.LabelControl16.Text = "Gone:"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(278, 161)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(11, 13)
        Me.LabelControl10.TabIndex = 31
        Me.LabelControl10.Text = "%"
        '
        'lblRemainPeriod
        '
        Me.lblRemainPeriod.Location = New System.Drawing.Point(145, 161)
        Me.lblRemainPeriod.Name = "lblRemainPeriod"
        Me.lblRemainPeriod.Size = New System.Drawing.Size(28, 13)
        Me.lblRemainPeriod.TabIndex = 32
        Me.lblRemainPeriod.Text = "Hours"
        '
        'panRunHours
        '
        Me.panRunHours.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.panRunHours.Controls.Add(Me.lblActualRunHoursCaption)
        Me.panRunHours.Controls.Add(Me.LabelControl9)
        Me.panRunHours.Controls.Add(Me.lblRunHoursAlert)
        Me.panRunHours.Controls.Add(Me.LabelControl7)
        Me.panRunHours.Controls.Add(Me.lblActualRunHours)
        Me.panRunHours.Controls.Add(Me.lblActualRunHoursPeriod)
        Me.panRunHours.Location = New System.Drawing.Point(5, 97)
        Me.panRunHours.Name = "panRunHours"
        Me.panRunHours.Size = New System.Drawing.Size(324, 21)
        Me.panRunHours.TabIndex = 33
        '
        'ctrlEngineReportDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.panRunHours)
        Me.Controls.Add(Me.lblRemainPeriod)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.lblAlreadyGone)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.lblRemain)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.hlinkLastReport)
        Me.Controls.Add(Me.lblDifferOrAvancePeriod)
        Me.Controls.Add(Me.lblDifferOrAdvance)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.lblDueDate)
        Me.Controls.Add(Me.lblDueDateCaption)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.lblPeriodType)
        Me.Controls.Add(Me.lblPeriod)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.hlinkComponentNumber)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.lblJobTitle)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.hlinkJobLayoutCode)
        Me.Controls.Add(Me.hlinkJobCode)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.panHeader)
        Me.Name = "ctrlEngineReportDetails"
        Me.Size = New System.Drawing.Size(330, 213)
        Me.Tag = "HSDetails"
        CType(Me.panHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panHeader.ResumeLayout(False)
        Me.panHeader.PerformLayout()
        CType(Me.IMLImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hlinkJobCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hlinkJobLayoutCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hlinkComponentNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hlinkLastReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panRunHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panRunHours.ResumeLayout(False)
        Me.panRunHours.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents panHeader As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents IMLImages As DevExpress.Utils.ImageCollection
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblItemName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents hlinkJobCode As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents hlinkJobLayoutCode As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblJobTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents hlinkComponentNumber As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPeriod As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPeriodType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRunHoursAlert As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblActualRunHoursPeriod As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblActualRunHours As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblActualRunHoursCaption As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDueDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDueDateCaption As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDifferOrAdvance As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDifferOrAvancePeriod As DevExpress.XtraEditors.LabelControl
    Friend WithEvents hlinkLastReport As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents lblRemain As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAlreadyGone As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRemainPeriod As DevExpress.XtraEditors.LabelControl
    Friend WithEvents panRunHours As DevExpress.XtraEditors.PanelControl
End Class
