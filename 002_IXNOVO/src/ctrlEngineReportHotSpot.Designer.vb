<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlEngineReportHotSpot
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlEngineReportHotSpot))
        Me.IMLHS = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cbtHotSpot = New DevExpress.XtraEditors.SimpleButton()
        Me.popmnuHS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.popmnuHSBlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuHSCommon = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.popmnuArrowUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuArrowRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuArrowDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.popmnuArrowLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.popmnuXcoordinate = New System.Windows.Forms.ToolStripTextBox()
        Me.popmnuYcoordinate = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.popmnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.IMLHS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuHS.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IMLHS
        '
        Me.IMLHS.ImageSize = New System.Drawing.Size(17, 17)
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
        '
        'cbtHotSpot
        '
        Me.cbtHotSpot.AllowFocus = False
        Me.cbtHotSpot.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cbtHotSpot.ContextMenuStrip = Me.popmnuHS
        Me.cbtHotSpot.ImageIndex = 0
        Me.cbtHotSpot.ImageList = Me.IMLHS
        Me.cbtHotSpot.Location = New System.Drawing.Point(-4, 0)
        Me.cbtHotSpot.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtHotSpot.Name = "cbtHotSpot"
        Me.cbtHotSpot.Size = New System.Drawing.Size(22, 17)
        Me.cbtHotSpot.TabIndex = 0
        Me.cbtHotSpot.TabStop = False
        '
        'popmnuHS
        '
        Me.popmnuHS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.popmnuHSBlock, Me.popmnuHSCommon, Me.ToolStripSeparator1, Me.popmnuArrowUp, Me.popmnuArrowRight, Me.popmnuArrowDown, Me.popmnuArrowLeft, Me.ToolStripSeparator2, Me.popmnuXcoordinate, Me.popmnuYcoordinate, Me.ToolStripSeparator3, Me.popmnuDelete})
        Me.popmnuHS.Name = "popmnuHS"
        Me.popmnuHS.ShowCheckMargin = True
        Me.popmnuHS.Size = New System.Drawing.Size(252, 226)
        '
        'popmnuHSBlock
        '
        Me.popmnuHSBlock.CheckOnClick = True
        Me.popmnuHSBlock.Name = "popmnuHSBlock"
        Me.popmnuHSBlock.Size = New System.Drawing.Size(251, 22)
        Me.popmnuHSBlock.Text = "Hot spot for single block"
        Me.popmnuHSBlock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'popmnuHSCommon
        '
        Me.popmnuHSCommon.CheckOnClick = True
        Me.popmnuHSCommon.Image = My.Resources.Resources.Engine_16_Blue
        Me.popmnuHSCommon.Name = "popmnuHSCommon"
        Me.popmnuHSCommon.Size = New System.Drawing.Size(251, 22)
        Me.popmnuHSCommon.Text = "Hot spot common for engine"
        Me.popmnuHSCommon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(248, 6)
        '
        'popmnuArrowUp
        '
        Me.popmnuArrowUp.CheckOnClick = True
        Me.popmnuArrowUp.Image = My.Resources.Resources.Arr_B_11
        Me.popmnuArrowUp.Name = "popmnuArrowUp"
        Me.popmnuArrowUp.Size = New System.Drawing.Size(251, 22)
        Me.popmnuArrowUp.Text = "Arrow up"
        Me.popmnuArrowUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'popmnuArrowRight
        '
        Me.popmnuArrowRight.CheckOnClick = True
        Me.popmnuArrowRight.Image = My.Resources.Resources.Arr_B_21
        Me.popmnuArrowRight.Name = "popmnuArrowRight"
        Me.popmnuArrowRight.Size = New System.Drawing.Size(251, 22)
        Me.popmnuArrowRight.Text = "Arrow right"
        Me.popmnuArrowRight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'popmnuArrowDown
        '
        Me.popmnuArrowDown.CheckOnClick = True
        Me.popmnuArrowDown.Image = My.Resources.Resources.Arr_B_31
        Me.popmnuArrowDown.Name = "popmnuArrowDown"
        Me.popmnuArrowDown.Size = New System.Drawing.Size(251, 22)
        Me.popmnuArrowDown.Text = "Arrow down"
        Me.popmnuArrowDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'popmnuArrowLeft
        '
        Me.popmnuArrowLeft.CheckOnClick = True
        Me.popmnuArrowLeft.Image = My.Resources.Resources.Arr_B_41
        Me.popmnuArrowLeft.Name = "popmnuArrowLeft"
        Me.popmnuArrowLeft.Size = New System.Drawing.Size(251, 22)
        Me.popmnuArrowLeft.Text = "Arrow left"
        Me.popmnuArrowLeft.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(248, 6)
        '
        'popmnuXcoordinate
        '
        Me.popmnuXcoordinate.AcceptsReturn = True
        Me.popmnuXcoordinate.MaxLength = 4
        Me.popmnuXcoordinate.Name = "popmnuXcoordinate"
        Me.popmnuXcoordinate.Size = New System.Drawing.Size(100, 23)
        Me.popmnuXcoordinate.ToolTipText = "X - coordinate for hot spot"
        '
        'popmnuYcoordinate
        '
        Me.popmnuYcoordinate.AcceptsReturn = True
        Me.popmnuYcoordinate.MaxLength = 4
        Me.popmnuYcoordinate.Name = "popmnuYcoordinate"
        Me.popmnuYcoordinate.Size = New System.Drawing.Size(100, 23)
        Me.popmnuYcoordinate.ToolTipText = "Y - coordinate for hot spot"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(248, 6)
        '
        'popmnuDelete
        '
        Me.popmnuDelete.Image = My.Resources.Resources.Cross_32
        Me.popmnuDelete.Name = "popmnuDelete"
        Me.popmnuDelete.Size = New System.Drawing.Size(251, 22)
        Me.popmnuDelete.Text = "Delete hot spot"
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'ctrlEngineReportHotSpot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cbtHotSpot)
        Me.Name = "ctrlEngineReportHotSpot"
        Me.Size = New System.Drawing.Size(17, 17)
        Me.Tag = "HS"
        CType(Me.IMLHS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuHS.ResumeLayout(False)
        Me.popmnuHS.PerformLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents IMLHS As DevExpress.Utils.ImageCollection
    Friend WithEvents cbtHotSpot As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents popmnuHS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents popmnuHSBlock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents popmnuHSCommon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents popmnuArrowUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents popmnuArrowRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents popmnuArrowDown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents popmnuXcoordinate As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents popmnuYcoordinate As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents popmnuArrowLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents provErrEntry As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents popmnuDelete As System.Windows.Forms.ToolStripMenuItem

End Class
