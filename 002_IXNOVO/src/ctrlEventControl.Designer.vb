<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrlEventControl
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlEventControl))
        Dim GroupBoxButton1 As DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton = New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton()
        Me.imlBase = New DevExpress.Utils.ImageCollection(Me.components)
        Me.gboxEventHeader = New DevExpress.XtraEditors.GroupControl()
        Me.tabpanEventBase = New DevExpress.Utils.Layout.TablePanel()
        Me.hyplinkEventDescription = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.stpanEventFooter = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtPrintEvents = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditEventSource = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancelEvent = New DevExpress.XtraEditors.SimpleButton()
        Me.chkApproveEventSource = New DevExpress.XtraEditors.CheckEdit()
        Me.lblNumberTitle = New DevExpress.XtraEditors.LabelControl()
        CType(Me.imlBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxEventHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxEventHeader.SuspendLayout()
        CType(Me.tabpanEventBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanEventBase.SuspendLayout()
        CType(Me.stpanEventFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stpanEventFooter.SuspendLayout()
        CType(Me.chkApproveEventSource.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imlBase
        '
        Me.imlBase.ImageStream = CType(resources.GetObject("imlBase.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlBase.InsertImage(Global.IXNOVO.My.Resources.Resources.Empty_16, "Empty_16", GetType(Global.IXNOVO.My.Resources.Resources), 0)
        Me.imlBase.Images.SetKeyName(0, "Empty_16")
        Me.imlBase.InsertImage(Global.IXNOVO.My.Resources.Resources.ROrders_16, "ROrders_16", GetType(Global.IXNOVO.My.Resources.Resources), 1)
        Me.imlBase.Images.SetKeyName(1, "ROrders_16")
        Me.imlBase.InsertImage(Global.IXNOVO.My.Resources.Resources.WOrders_16, "WOrders_16", GetType(Global.IXNOVO.My.Resources.Resources), 2)
        Me.imlBase.Images.SetKeyName(2, "WOrders_16")
        Me.imlBase.InsertImage(Global.IXNOVO.My.Resources.Resources.Jobs_16, "Jobs_16", GetType(Global.IXNOVO.My.Resources.Resources), 3)
        Me.imlBase.Images.SetKeyName(3, "Jobs_16")
        Me.imlBase.InsertImage(Global.IXNOVO.My.Resources.Resources.ReportPreiodicConfirm_16, "ReportPreiodicConfirm_16", GetType(Global.IXNOVO.My.Resources.Resources), 4)
        Me.imlBase.Images.SetKeyName(4, "ReportPreiodicConfirm_16")
        Me.imlBase.InsertImage(Global.IXNOVO.My.Resources.Resources.Doc_16_New, "Doc_16_New", GetType(Global.IXNOVO.My.Resources.Resources), 5)
        Me.imlBase.Images.SetKeyName(5, "Doc_16_New")
        Me.imlBase.InsertImage(Global.IXNOVO.My.Resources.Resources.EventAnim_16_new, "EventAnim_16_new", GetType(Global.IXNOVO.My.Resources.Resources), 6)
        Me.imlBase.Images.SetKeyName(6, "EventAnim_16_new")
        Me.imlBase.InsertImage(Global.IXNOVO.My.Resources.Resources.Exclamation_16, "Exclamation_16", GetType(Global.IXNOVO.My.Resources.Resources), 7)
        Me.imlBase.Images.SetKeyName(7, "Exclamation_16")
        Me.imlBase.InsertImage(Global.IXNOVO.My.Resources.Resources.eye_16, "eye_16", GetType(Global.IXNOVO.My.Resources.Resources), 8)
        Me.imlBase.Images.SetKeyName(8, "eye_16")
        Me.imlBase.InsertImage(Global.IXNOVO.My.Resources.Resources.Info_16, "Info_16", GetType(Global.IXNOVO.My.Resources.Resources), 9)
        Me.imlBase.Images.SetKeyName(9, "Info_16")
        Me.imlBase.InsertImage(Global.IXNOVO.My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(Global.IXNOVO.My.Resources.Resources), 10)
        Me.imlBase.Images.SetKeyName(10, "Printer_16_1")
        Me.imlBase.Images.SetKeyName(11, "preview_16x16.png")
        Me.imlBase.InsertImage(Global.IXNOVO.My.Resources.Resources.Stoper_32, "Stoper_32", GetType(Global.IXNOVO.My.Resources.Resources), 12)
        Me.imlBase.Images.SetKeyName(12, "Stoper_32")
        Me.imlBase.InsertImage(Global.IXNOVO.My.Resources.Resources.Tasks_16, "Tasks_16", GetType(Global.IXNOVO.My.Resources.Resources), 13)
        Me.imlBase.Images.SetKeyName(13, "Tasks_16")
        Me.imlBase.InsertImage(Global.IXNOVO.My.Resources.Resources.TransRet_16, "TransRet_16", GetType(Global.IXNOVO.My.Resources.Resources), 14)
        Me.imlBase.Images.SetKeyName(14, "TransRet_16")
        '
        'gboxEventHeader
        '
        Me.gboxEventHeader.CaptionImageOptions.ImageIndex = 6
        Me.gboxEventHeader.CaptionImageOptions.Location = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxEventHeader.CaptionImageOptions.Padding = New System.Windows.Forms.Padding(-10, 0, 0, 0)
        Me.gboxEventHeader.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.gboxEventHeader.Controls.Add(Me.tabpanEventBase)
        Me.gboxEventHeader.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Events", True, Nothing, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Open events notification list", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxEventHeader.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxEventHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxEventHeader.HtmlImages = Me.imlBase
        Me.gboxEventHeader.Images = Me.imlBase
        Me.gboxEventHeader.Location = New System.Drawing.Point(0, 0)
        Me.gboxEventHeader.Margin = New System.Windows.Forms.Padding(0)
        Me.gboxEventHeader.Name = "gboxEventHeader"
        Me.gboxEventHeader.Size = New System.Drawing.Size(230, 150)
        Me.gboxEventHeader.TabIndex = 0
        Me.gboxEventHeader.Text = "Event header"
        '
        'tabpanEventBase
        '
        Me.tabpanEventBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanEventBase.Controls.Add(Me.lblNumberTitle)
        Me.tabpanEventBase.Controls.Add(Me.hyplinkEventDescription)
        Me.tabpanEventBase.Controls.Add(Me.stpanEventFooter)
        Me.tabpanEventBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanEventBase.Location = New System.Drawing.Point(2, 28)
        Me.tabpanEventBase.Margin = New System.Windows.Forms.Padding(0)
        Me.tabpanEventBase.Name = "tabpanEventBase"
        Me.tabpanEventBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 32.80001!)})
        Me.tabpanEventBase.Size = New System.Drawing.Size(226, 120)
        Me.tabpanEventBase.TabIndex = 2
        '
        'hyplinkEventDescription
        '
        Me.hyplinkEventDescription.Appearance.Options.UseTextOptions = True
        Me.hyplinkEventDescription.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.hyplinkEventDescription.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.hyplinkEventDescription.AutoEllipsis = True
        Me.hyplinkEventDescription.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.tabpanEventBase.SetColumn(Me.hyplinkEventDescription, 0)
        Me.hyplinkEventDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hyplinkEventDescription.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.hyplinkEventDescription.ImageOptions.ImageIndex = 11
        Me.hyplinkEventDescription.ImageOptions.Images = Me.imlBase
        Me.hyplinkEventDescription.LinkVisited = True
        Me.hyplinkEventDescription.Location = New System.Drawing.Point(3, 29)
        Me.hyplinkEventDescription.Name = "hyplinkEventDescription"
        Me.tabpanEventBase.SetRow(Me.hyplinkEventDescription, 1)
        Me.hyplinkEventDescription.Size = New System.Drawing.Size(220, 55)
        Me.hyplinkEventDescription.TabIndex = 1
        Me.hyplinkEventDescription.Text = "HyperlinkLabelControl1 HyperlinkLabelControl1 HyperlinkLabelControl1 HyperlinkLa" &
    "belControl1 HyperlinkLabelControl1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.hyplinkEventDescription.ToolTip = "Review element in print preview - if available"
        '
        'stpanEventFooter
        '
        Me.tabpanEventBase.SetColumn(Me.stpanEventFooter, 0)
        Me.stpanEventFooter.Controls.Add(Me.cbtPrintEvents)
        Me.stpanEventFooter.Controls.Add(Me.cbtEditEventSource)
        Me.stpanEventFooter.Controls.Add(Me.cbtCancelEvent)
        Me.stpanEventFooter.Controls.Add(Me.chkApproveEventSource)
        Me.stpanEventFooter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stpanEventFooter.Location = New System.Drawing.Point(0, 87)
        Me.stpanEventFooter.Margin = New System.Windows.Forms.Padding(0)
        Me.stpanEventFooter.Name = "stpanEventFooter"
        Me.tabpanEventBase.SetRow(Me.stpanEventFooter, 2)
        Me.stpanEventFooter.Size = New System.Drawing.Size(226, 33)
        Me.stpanEventFooter.TabIndex = 0
        '
        'cbtPrintEvents
        '
        Me.cbtPrintEvents.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtPrintEvents.ImageOptions.SvgImage = CType(resources.GetObject("cbtPrintEvents.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtPrintEvents.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtPrintEvents.Location = New System.Drawing.Point(3, 2)
        Me.cbtPrintEvents.Name = "cbtPrintEvents"
        Me.cbtPrintEvents.Size = New System.Drawing.Size(29, 29)
        Me.cbtPrintEvents.TabIndex = 1
        Me.cbtPrintEvents.TabStop = False
        Me.cbtPrintEvents.ToolTip = "Printing active events list"
        '
        'cbtEditEventSource
        '
        Me.cbtEditEventSource.ImageOptions.Image = CType(resources.GetObject("cbtEditEventSource.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtEditEventSource.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtEditEventSource.ImageOptions.SvgImage = CType(resources.GetObject("cbtEditEventSource.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtEditEventSource.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtEditEventSource.Location = New System.Drawing.Point(38, 2)
        Me.cbtEditEventSource.Name = "cbtEditEventSource"
        Me.cbtEditEventSource.Size = New System.Drawing.Size(29, 29)
        Me.cbtEditEventSource.TabIndex = 0
        Me.cbtEditEventSource.TabStop = False
        Me.cbtEditEventSource.ToolTip = "Open edit dialog window"
        '
        'cbtCancelEvent
        '
        Me.cbtCancelEvent.ImageOptions.SvgImage = CType(resources.GetObject("cbtCancelEvent.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtCancelEvent.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtCancelEvent.Location = New System.Drawing.Point(73, 2)
        Me.cbtCancelEvent.Name = "cbtCancelEvent"
        Me.cbtCancelEvent.Size = New System.Drawing.Size(29, 29)
        Me.cbtCancelEvent.TabIndex = 3
        Me.cbtCancelEvent.TabStop = False
        Me.cbtCancelEvent.ToolTip = "Cancel event notification"
        '
        'chkApproveEventSource
        '
        Me.chkApproveEventSource.Location = New System.Drawing.Point(108, 4)
        Me.chkApproveEventSource.Name = "chkApproveEventSource"
        Me.chkApproveEventSource.Properties.Caption = "Approve order"
        Me.chkApproveEventSource.Size = New System.Drawing.Size(123, 24)
        Me.chkApproveEventSource.TabIndex = 2
        Me.chkApproveEventSource.TabStop = False
        Me.chkApproveEventSource.ToolTip = "Instantly approve order without opening dialog window"
        '
        'lblNumberTitle
        '
        Me.lblNumberTitle.AutoEllipsis = True
        Me.lblNumberTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.tabpanEventBase.SetColumn(Me.lblNumberTitle, 0)
        Me.lblNumberTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNumberTitle.Location = New System.Drawing.Point(3, 3)
        Me.lblNumberTitle.Name = "lblNumberTitle"
        Me.tabpanEventBase.SetRow(Me.lblNumberTitle, 0)
        Me.lblNumberTitle.Size = New System.Drawing.Size(220, 20)
        Me.lblNumberTitle.TabIndex = 2
        Me.lblNumberTitle.Text = "Name"
        '
        'ctrlEventControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gboxEventHeader)
        Me.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Name = "ctrlEventControl"
        Me.Size = New System.Drawing.Size(230, 150)
        CType(Me.imlBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxEventHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxEventHeader.ResumeLayout(False)
        CType(Me.tabpanEventBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanEventBase.ResumeLayout(False)
        Me.tabpanEventBase.PerformLayout()
        CType(Me.stpanEventFooter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stpanEventFooter.ResumeLayout(False)
        CType(Me.chkApproveEventSource.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboxEventHeader As DevExpress.XtraEditors.GroupControl
    Friend WithEvents imlBase As DevExpress.Utils.ImageCollection
    Friend WithEvents tabpanEventBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents stpanEventFooter As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtPrintEvents As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEditEventSource As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkApproveEventSource As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents hyplinkEventDescription As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents cbtCancelEvent As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblNumberTitle As DevExpress.XtraEditors.LabelControl
End Class
