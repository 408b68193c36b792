<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPrintPreview
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintPreview))
        Me.tsPrintMenu = New System.Windows.Forms.ToolStrip()
        Me.tsbtnPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnZoom = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtn1c = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn2c = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnBack = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnForward = New System.Windows.Forms.ToolStripButton()
        Me.ssPrintStatus = New System.Windows.Forms.StatusStrip()
        Me.ssPrintStatusPageNoCaption = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssPrintStatusPageNo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssPrintStatusPageOf = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssPrintStatusPageNoTotal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.prevPreview = New System.Windows.Forms.PrintPreviewControl()
        Me.imlNewEvents = New System.Windows.Forms.ImageList(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tsPrintMenu.SuspendLayout()
        Me.ssPrintStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsPrintMenu
        '
        Me.tsPrintMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsPrintMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnPrint, Me.ToolStripSeparator2, Me.tsbtnZoom, Me.ToolStripSeparator1, Me.tsbtn1c, Me.tsbtn2c, Me.tsbtnBack, Me.tsbtnForward})
        Me.tsPrintMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.tsPrintMenu.Location = New System.Drawing.Point(0, 0)
        Me.tsPrintMenu.Name = "tsPrintMenu"
        Me.tsPrintMenu.Size = New System.Drawing.Size(1045, 28)
        Me.tsPrintMenu.TabIndex = 1
        '
        'tsbtnPrint
        '
        Me.tsbtnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnPrint.Image = CType(resources.GetObject("tsbtnPrint.Image"), System.Drawing.Image)
        Me.tsbtnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnPrint.Name = "tsbtnPrint"
        Me.tsbtnPrint.Size = New System.Drawing.Size(29, 24)
        Me.tsbtnPrint.Text = "Print"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 23)
        '
        'tsbtnZoom
        '
        Me.tsbtnZoom.AutoCompleteCustomSource.AddRange(New String() {"25%", "50%", "75%", "100%", "200%"})
        Me.tsbtnZoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsbtnZoom.Items.AddRange(New Object() {"Auto", "25%", "50%", "75%", "100%", "200%"})
        Me.tsbtnZoom.Name = "tsbtnZoom"
        Me.tsbtnZoom.Size = New System.Drawing.Size(87, 28)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'tsbtn1c
        '
        Me.tsbtn1c.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn1c.Image = CType(resources.GetObject("tsbtn1c.Image"), System.Drawing.Image)
        Me.tsbtn1c.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn1c.Name = "tsbtn1c"
        Me.tsbtn1c.Size = New System.Drawing.Size(29, 24)
        Me.tsbtn1c.ToolTipText = "One page preview"
        '
        'tsbtn2c
        '
        Me.tsbtn2c.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn2c.Image = CType(resources.GetObject("tsbtn2c.Image"), System.Drawing.Image)
        Me.tsbtn2c.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn2c.Name = "tsbtn2c"
        Me.tsbtn2c.Size = New System.Drawing.Size(29, 24)
        Me.tsbtn2c.ToolTipText = "2 pages preview"
        '
        'tsbtnBack
        '
        Me.tsbtnBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnBack.Image = CType(resources.GetObject("tsbtnBack.Image"), System.Drawing.Image)
        Me.tsbtnBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnBack.Name = "tsbtnBack"
        Me.tsbtnBack.Size = New System.Drawing.Size(29, 24)
        Me.tsbtnBack.ToolTipText = "Previous page"
        '
        'tsbtnForward
        '
        Me.tsbtnForward.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnForward.Image = CType(resources.GetObject("tsbtnForward.Image"), System.Drawing.Image)
        Me.tsbtnForward.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnForward.Name = "tsbtnForward"
        Me.tsbtnForward.Size = New System.Drawing.Size(29, 24)
        Me.tsbtnForward.ToolTipText = "Next page"
        '
        'ssPrintStatus
        '
        Me.ssPrintStatus.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ssPrintStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssPrintStatusPageNoCaption, Me.ssPrintStatusPageNo, Me.ssPrintStatusPageOf, Me.ssPrintStatusPageNoTotal})
        Me.ssPrintStatus.Location = New System.Drawing.Point(0, 543)
        Me.ssPrintStatus.Name = "ssPrintStatus"
        Me.ssPrintStatus.Padding = New System.Windows.Forms.Padding(1, 0, 17, 0)
        Me.ssPrintStatus.Size = New System.Drawing.Size(1045, 26)
        Me.ssPrintStatus.TabIndex = 2
        Me.ssPrintStatus.Text = "StatusStrip1"
        '
        'ssPrintStatusPageNoCaption
        '
        Me.ssPrintStatusPageNoCaption.Name = "ssPrintStatusPageNoCaption"
        Me.ssPrintStatusPageNoCaption.Size = New System.Drawing.Size(44, 20)
        Me.ssPrintStatusPageNoCaption.Text = "Page:"
        '
        'ssPrintStatusPageNo
        '
        Me.ssPrintStatusPageNo.Name = "ssPrintStatusPageNo"
        Me.ssPrintStatusPageNo.Size = New System.Drawing.Size(17, 20)
        Me.ssPrintStatusPageNo.Text = "0"
        '
        'ssPrintStatusPageOf
        '
        Me.ssPrintStatusPageOf.Name = "ssPrintStatusPageOf"
        Me.ssPrintStatusPageOf.Size = New System.Drawing.Size(26, 20)
        Me.ssPrintStatusPageOf.Text = "of:"
        '
        'ssPrintStatusPageNoTotal
        '
        Me.ssPrintStatusPageNoTotal.Name = "ssPrintStatusPageNoTotal"
        Me.ssPrintStatusPageNoTotal.Size = New System.Drawing.Size(17, 20)
        Me.ssPrintStatusPageNoTotal.Text = "0"
        '
        'prevPreview
        '
        Me.prevPreview.AutoZoom = False
        Me.prevPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prevPreview.Location = New System.Drawing.Point(0, 28)
        Me.prevPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.prevPreview.Name = "prevPreview"
        Me.prevPreview.Size = New System.Drawing.Size(1045, 515)
        Me.prevPreview.TabIndex = 9
        Me.prevPreview.UseAntiAlias = True
        '
        'imlNewEvents
        '
        Me.imlNewEvents.ImageStream = CType(resources.GetObject("imlNewEvents.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlNewEvents.TransparentColor = System.Drawing.Color.Transparent
        Me.imlNewEvents.Images.SetKeyName(0, "Printer_48.png")
        Me.imlNewEvents.Images.SetKeyName(1, "Doc_32_New.png")
        Me.imlNewEvents.Images.SetKeyName(2, "DR_32.png")
        Me.imlNewEvents.Images.SetKeyName(3, "Waves_32.png")
        Me.imlNewEvents.Images.SetKeyName(4, "Propeller_32_2.png")
        Me.imlNewEvents.Images.SetKeyName(5, "Anchor_32.png")
        Me.imlNewEvents.Images.SetKeyName(6, "Forklift_32.png")
        Me.imlNewEvents.Images.SetKeyName(7, "Tasks_32.ico")
        Me.imlNewEvents.Images.SetKeyName(8, "Info_16.png")
        '
        'frmPrintPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1045, 569)
        Me.Controls.Add(Me.prevPreview)
        Me.Controls.Add(Me.ssPrintStatus)
        Me.Controls.Add(Me.tsPrintMenu)
        Me.IconOptions.Icon = CType(resources.GetObject("frmPrintPreview.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1047, 605)
        Me.Name = "frmPrintPreview"
        Me.Text = "Print preview"
        Me.tsPrintMenu.ResumeLayout(False)
        Me.tsPrintMenu.PerformLayout()
        Me.ssPrintStatus.ResumeLayout(False)
        Me.ssPrintStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsPrintMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtn1c As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtn2c As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ssPrintStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tsbtnZoom As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ssPrintStatusPageNoCaption As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssPrintStatusPageNo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssPrintStatusPageOf As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssPrintStatusPageNoTotal As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents prevPreview As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents imlNewEvents As System.Windows.Forms.ImageList
    Friend WithEvents tsbtnBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnForward As System.Windows.Forms.ToolStripButton
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
