<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlEngineReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlEngineReport))
        Me.IMLBlock = New DevExpress.Utils.ImageCollection(Me.components)
        Me.btnEngineBlock1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEngineBlock2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEngineBlock3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEngineBlock4 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEngineBlock5 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEngineBlock6 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEngineBlock7 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEngineBlock8 = New DevExpress.XtraEditors.SimpleButton()
        Me.IMLEngineL = New System.Windows.Forms.ImageList(Me.components)
        Me.lblEngineL = New System.Windows.Forms.Label()
        Me.IMLEngineR = New System.Windows.Forms.ImageList(Me.components)
        Me.lblEngineR = New System.Windows.Forms.Label()
        Me.lblEngineCross = New System.Windows.Forms.Label()
        Me.IMLEngineCross = New DevExpress.Utils.ImageCollection(Me.components)
        Me.lblBlock1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblBlock2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblBlock3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblBlock4 = New DevExpress.XtraEditors.LabelControl()
        Me.lblBlock5 = New DevExpress.XtraEditors.LabelControl()
        Me.lblBlock6 = New DevExpress.XtraEditors.LabelControl()
        Me.lblBlock7 = New DevExpress.XtraEditors.LabelControl()
        Me.lblBlock8 = New DevExpress.XtraEditors.LabelControl()
        Me.lblEngineName = New DevExpress.XtraEditors.LabelControl()
        Me.lblEdit2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblEdit1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblEdit3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblEdit4 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.IMLBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMLEngineCross, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IMLBlock
        '
        Me.IMLBlock.ImageSize = New System.Drawing.Size(28, 161)
        Me.IMLBlock.ImageStream = CType(resources.GetObject("IMLBlock.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.IMLBlock.Images.SetKeyName(0, "ME_Block_Medium.gif")
        Me.IMLBlock.Images.SetKeyName(1, "ME_Module_V.gif")
        Me.IMLBlock.Images.SetKeyName(2, "ME_Module_I_Slow.gif")
        '
        'btnEngineBlock1
        '
        Me.btnEngineBlock1.AllowFocus = False
        Me.btnEngineBlock1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEngineBlock1.ImageIndex = 0
        Me.btnEngineBlock1.ImageList = Me.IMLBlock
        Me.btnEngineBlock1.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnEngineBlock1.Location = New System.Drawing.Point(98, 40)
        Me.btnEngineBlock1.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEngineBlock1.Name = "btnEngineBlock1"
        Me.btnEngineBlock1.Size = New System.Drawing.Size(28, 161)
        Me.btnEngineBlock1.TabIndex = 1
        Me.btnEngineBlock1.TabStop = False
        Me.btnEngineBlock1.Tag = "1"
        '
        'btnEngineBlock2
        '
        Me.btnEngineBlock2.AllowFocus = False
        Me.btnEngineBlock2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEngineBlock2.ImageIndex = 0
        Me.btnEngineBlock2.ImageList = Me.IMLBlock
        Me.btnEngineBlock2.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnEngineBlock2.Location = New System.Drawing.Point(127, 40)
        Me.btnEngineBlock2.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEngineBlock2.Name = "btnEngineBlock2"
        Me.btnEngineBlock2.Size = New System.Drawing.Size(28, 161)
        Me.btnEngineBlock2.TabIndex = 2
        Me.btnEngineBlock2.TabStop = False
        Me.btnEngineBlock2.Tag = "2"
        '
        'btnEngineBlock3
        '
        Me.btnEngineBlock3.AllowFocus = False
        Me.btnEngineBlock3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEngineBlock3.ImageIndex = 0
        Me.btnEngineBlock3.ImageList = Me.IMLBlock
        Me.btnEngineBlock3.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnEngineBlock3.Location = New System.Drawing.Point(156, 40)
        Me.btnEngineBlock3.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEngineBlock3.Name = "btnEngineBlock3"
        Me.btnEngineBlock3.Size = New System.Drawing.Size(28, 161)
        Me.btnEngineBlock3.TabIndex = 3
        Me.btnEngineBlock3.TabStop = False
        Me.btnEngineBlock3.Tag = "3"
        '
        'btnEngineBlock4
        '
        Me.btnEngineBlock4.AllowFocus = False
        Me.btnEngineBlock4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEngineBlock4.ImageIndex = 0
        Me.btnEngineBlock4.ImageList = Me.IMLBlock
        Me.btnEngineBlock4.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnEngineBlock4.Location = New System.Drawing.Point(185, 40)
        Me.btnEngineBlock4.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEngineBlock4.Name = "btnEngineBlock4"
        Me.btnEngineBlock4.Size = New System.Drawing.Size(28, 161)
        Me.btnEngineBlock4.TabIndex = 4
        Me.btnEngineBlock4.TabStop = False
        Me.btnEngineBlock4.Tag = "4"
        '
        'btnEngineBlock5
        '
        Me.btnEngineBlock5.AllowFocus = False
        Me.btnEngineBlock5.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEngineBlock5.ImageIndex = 0
        Me.btnEngineBlock5.ImageList = Me.IMLBlock
        Me.btnEngineBlock5.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnEngineBlock5.Location = New System.Drawing.Point(214, 40)
        Me.btnEngineBlock5.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEngineBlock5.Name = "btnEngineBlock5"
        Me.btnEngineBlock5.Size = New System.Drawing.Size(28, 161)
        Me.btnEngineBlock5.TabIndex = 5
        Me.btnEngineBlock5.TabStop = False
        Me.btnEngineBlock5.Tag = "5"
        '
        'btnEngineBlock6
        '
        Me.btnEngineBlock6.AllowFocus = False
        Me.btnEngineBlock6.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEngineBlock6.ImageIndex = 0
        Me.btnEngineBlock6.ImageList = Me.IMLBlock
        Me.btnEngineBlock6.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnEngineBlock6.Location = New System.Drawing.Point(243, 40)
        Me.btnEngineBlock6.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEngineBlock6.Name = "btnEngineBlock6"
        Me.btnEngineBlock6.Size = New System.Drawing.Size(28, 161)
        Me.btnEngineBlock6.TabIndex = 6
        Me.btnEngineBlock6.TabStop = False
        Me.btnEngineBlock6.Tag = "6"
        '
        'btnEngineBlock7
        '
        Me.btnEngineBlock7.AllowFocus = False
        Me.btnEngineBlock7.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEngineBlock7.ImageIndex = 0
        Me.btnEngineBlock7.ImageList = Me.IMLBlock
        Me.btnEngineBlock7.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnEngineBlock7.Location = New System.Drawing.Point(272, 40)
        Me.btnEngineBlock7.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEngineBlock7.Name = "btnEngineBlock7"
        Me.btnEngineBlock7.Size = New System.Drawing.Size(28, 161)
        Me.btnEngineBlock7.TabIndex = 7
        Me.btnEngineBlock7.TabStop = False
        Me.btnEngineBlock7.Tag = "7"
        '
        'btnEngineBlock8
        '
        Me.btnEngineBlock8.AllowFocus = False
        Me.btnEngineBlock8.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEngineBlock8.ImageIndex = 0
        Me.btnEngineBlock8.ImageList = Me.IMLBlock
        Me.btnEngineBlock8.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnEngineBlock8.Location = New System.Drawing.Point(301, 40)
        Me.btnEngineBlock8.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEngineBlock8.Name = "btnEngineBlock8"
        Me.btnEngineBlock8.Size = New System.Drawing.Size(28, 161)
        Me.btnEngineBlock8.TabIndex = 8
        Me.btnEngineBlock8.TabStop = False
        Me.btnEngineBlock8.Tag = "8"
        '
        'IMLEngineL
        '
        Me.IMLEngineL.ImageStream = CType(resources.GetObject("IMLEngineL.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IMLEngineL.TransparentColor = System.Drawing.Color.Transparent
        Me.IMLEngineL.Images.SetKeyName(0, "ME_LSide.gif")
        '
        'lblEngineL
        '
        Me.lblEngineL.ImageIndex = 0
        Me.lblEngineL.ImageList = Me.IMLEngineL
        Me.lblEngineL.Location = New System.Drawing.Point(0, 40)
        Me.lblEngineL.Name = "lblEngineL"
        Me.lblEngineL.Size = New System.Drawing.Size(97, 161)
        Me.lblEngineL.TabIndex = 19
        '
        'IMLEngineR
        '
        Me.IMLEngineR.ImageStream = CType(resources.GetObject("IMLEngineR.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IMLEngineR.TransparentColor = System.Drawing.Color.Transparent
        Me.IMLEngineR.Images.SetKeyName(0, "ME_RSide.gif")
        '
        'lblEngineR
        '
        Me.lblEngineR.ImageIndex = 0
        Me.lblEngineR.ImageList = Me.IMLEngineR
        Me.lblEngineR.Location = New System.Drawing.Point(330, 40)
        Me.lblEngineR.Name = "lblEngineR"
        Me.lblEngineR.Size = New System.Drawing.Size(57, 161)
        Me.lblEngineR.TabIndex = 20
        '
        'lblEngineCross
        '
        Me.lblEngineCross.AllowDrop = True
        Me.lblEngineCross.ImageIndex = 0
        Me.lblEngineCross.Location = New System.Drawing.Point(72, 233)
        Me.lblEngineCross.Name = "lblEngineCross"
        Me.lblEngineCross.Size = New System.Drawing.Size(193, 275)
        Me.lblEngineCross.TabIndex = 21
        '
        'IMLEngineCross
        '
        Me.IMLEngineCross.ImageSize = New System.Drawing.Size(193, 275)
        Me.IMLEngineCross.ImageStream = CType(resources.GetObject("IMLEngineCross.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.IMLEngineCross.Images.SetKeyName(0, "I_cross_section_medium.gif")
        Me.IMLEngineCross.Images.SetKeyName(1, "V_cross_section_medium.gif")
        Me.IMLEngineCross.Images.SetKeyName(2, "I_cross_section_slow.gif")
        '
        'lblBlock1
        '
        Me.lblBlock1.AllowHtmlString = True
        Me.lblBlock1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblBlock1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblBlock1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblBlock1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.lblBlock1.Location = New System.Drawing.Point(98, 3)
        Me.lblBlock1.Name = "lblBlock1"
        Me.lblBlock1.Size = New System.Drawing.Size(28, 26)
        Me.lblBlock1.TabIndex = 22
        Me.lblBlock1.Tag = "BlockNumberLabel"
        Me.lblBlock1.Text = "1"
        Me.lblBlock1.ToolTip = "Engine selected block for crosssection"
        Me.lblBlock1.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.lblBlock1.ToolTipTitle = "Engine block"
        '
        'lblBlock2
        '
        Me.lblBlock2.AllowHtmlString = True
        Me.lblBlock2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblBlock2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblBlock2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblBlock2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.lblBlock2.Location = New System.Drawing.Point(127, 3)
        Me.lblBlock2.Name = "lblBlock2"
        Me.lblBlock2.Size = New System.Drawing.Size(28, 26)
        Me.lblBlock2.TabIndex = 23
        Me.lblBlock2.Tag = "BlockNumberLabel"
        Me.lblBlock2.Text = "2"
        Me.lblBlock2.ToolTip = "Engine selected block for crosssection"
        Me.lblBlock2.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.lblBlock2.ToolTipTitle = "Engine block"
        '
        'lblBlock3
        '
        Me.lblBlock3.AllowHtmlString = True
        Me.lblBlock3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblBlock3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblBlock3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblBlock3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.lblBlock3.Location = New System.Drawing.Point(156, 3)
        Me.lblBlock3.Name = "lblBlock3"
        Me.lblBlock3.Size = New System.Drawing.Size(28, 26)
        Me.lblBlock3.TabIndex = 24
        Me.lblBlock3.Tag = "BlockNumberLabel"
        Me.lblBlock3.Text = "3"
        Me.lblBlock3.ToolTip = "Engine selected block for crosssection"
        Me.lblBlock3.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.lblBlock3.ToolTipTitle = "Engine block"
        '
        'lblBlock4
        '
        Me.lblBlock4.AllowHtmlString = True
        Me.lblBlock4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblBlock4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblBlock4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblBlock4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.lblBlock4.Location = New System.Drawing.Point(185, 3)
        Me.lblBlock4.Name = "lblBlock4"
        Me.lblBlock4.Size = New System.Drawing.Size(28, 26)
        Me.lblBlock4.TabIndex = 25
        Me.lblBlock4.Tag = "BlockNumberLabel"
        Me.lblBlock4.Text = "4"
        Me.lblBlock4.ToolTip = "Engine selected block for crosssection"
        Me.lblBlock4.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.lblBlock4.ToolTipTitle = "Engine block"
        '
        'lblBlock5
        '
        Me.lblBlock5.AllowHtmlString = True
        Me.lblBlock5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblBlock5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblBlock5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblBlock5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.lblBlock5.Location = New System.Drawing.Point(214, 3)
        Me.lblBlock5.Name = "lblBlock5"
        Me.lblBlock5.Size = New System.Drawing.Size(28, 26)
        Me.lblBlock5.TabIndex = 26
        Me.lblBlock5.Tag = "BlockNumberLabel"
        Me.lblBlock5.Text = "5"
        Me.lblBlock5.ToolTip = "Engine selected block for crosssection"
        Me.lblBlock5.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.lblBlock5.ToolTipTitle = "Engine block"
        '
        'lblBlock6
        '
        Me.lblBlock6.AllowHtmlString = True
        Me.lblBlock6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblBlock6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblBlock6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblBlock6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.lblBlock6.Location = New System.Drawing.Point(243, 3)
        Me.lblBlock6.Name = "lblBlock6"
        Me.lblBlock6.Size = New System.Drawing.Size(28, 26)
        Me.lblBlock6.TabIndex = 27
        Me.lblBlock6.Tag = "BlockNumberLabel"
        Me.lblBlock6.Text = "6"
        Me.lblBlock6.ToolTip = "Engine selected block for crosssection"
        Me.lblBlock6.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.lblBlock6.ToolTipTitle = "Engine block"
        '
        'lblBlock7
        '
        Me.lblBlock7.AllowHtmlString = True
        Me.lblBlock7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblBlock7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblBlock7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblBlock7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.lblBlock7.Location = New System.Drawing.Point(272, 3)
        Me.lblBlock7.Name = "lblBlock7"
        Me.lblBlock7.Size = New System.Drawing.Size(28, 26)
        Me.lblBlock7.TabIndex = 28
        Me.lblBlock7.Tag = "BlockNumberLabel"
        Me.lblBlock7.Text = "7"
        Me.lblBlock7.ToolTip = "Engine selected block for crosssection"
        Me.lblBlock7.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.lblBlock7.ToolTipTitle = "Engine block"
        '
        'lblBlock8
        '
        Me.lblBlock8.AllowHtmlString = True
        Me.lblBlock8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblBlock8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblBlock8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblBlock8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.lblBlock8.Location = New System.Drawing.Point(301, 3)
        Me.lblBlock8.Name = "lblBlock8"
        Me.lblBlock8.Size = New System.Drawing.Size(28, 26)
        Me.lblBlock8.TabIndex = 29
        Me.lblBlock8.Tag = "BlockNumberLabel"
        Me.lblBlock8.Text = "8"
        Me.lblBlock8.ToolTip = "Engine selected block for crosssection"
        Me.lblBlock8.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.lblBlock8.ToolTipTitle = "Engine block"
        '
        'lblEngineName
        '
        Me.lblEngineName.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblEngineName.Location = New System.Drawing.Point(9, 3)
        Me.lblEngineName.Name = "lblEngineName"
        Me.lblEngineName.Size = New System.Drawing.Size(47, 23)
        Me.lblEngineName.TabIndex = 30
        Me.lblEngineName.Text = "ME 1"
        '
        'lblEdit2
        '
        Me.lblEdit2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lblEdit2.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblEdit2.Location = New System.Drawing.Point(355, 252)
        Me.lblEdit2.Name = "lblEdit2"
        Me.lblEdit2.Size = New System.Drawing.Size(72, 19)
        Me.lblEdit2.TabIndex = 31
        Me.lblEdit2.Text = "Edit mode"
        '
        'lblEdit1
        '
        Me.lblEdit1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lblEdit1.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblEdit1.Location = New System.Drawing.Point(3, 252)
        Me.lblEdit1.Name = "lblEdit1"
        Me.lblEdit1.Size = New System.Drawing.Size(72, 19)
        Me.lblEdit1.TabIndex = 32
        Me.lblEdit1.Text = "Edit mode"
        '
        'lblEdit3
        '
        Me.lblEdit3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lblEdit3.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblEdit3.Location = New System.Drawing.Point(3, 489)
        Me.lblEdit3.Name = "lblEdit3"
        Me.lblEdit3.Size = New System.Drawing.Size(72, 19)
        Me.lblEdit3.TabIndex = 33
        Me.lblEdit3.Text = "Edit mode"
        '
        'lblEdit4
        '
        Me.lblEdit4.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lblEdit4.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblEdit4.Location = New System.Drawing.Point(355, 489)
        Me.lblEdit4.Name = "lblEdit4"
        Me.lblEdit4.Size = New System.Drawing.Size(72, 19)
        Me.lblEdit4.TabIndex = 34
        Me.lblEdit4.Text = "Edit mode"
        '
        'ctrlEngineReport
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblEdit4)
        Me.Controls.Add(Me.lblEdit3)
        Me.Controls.Add(Me.lblEdit1)
        Me.Controls.Add(Me.lblEdit2)
        Me.Controls.Add(Me.lblEngineName)
        Me.Controls.Add(Me.lblEngineCross)
        Me.Controls.Add(Me.lblBlock8)
        Me.Controls.Add(Me.lblBlock7)
        Me.Controls.Add(Me.lblBlock6)
        Me.Controls.Add(Me.lblBlock5)
        Me.Controls.Add(Me.lblBlock4)
        Me.Controls.Add(Me.lblBlock3)
        Me.Controls.Add(Me.lblBlock2)
        Me.Controls.Add(Me.lblBlock1)
        Me.Controls.Add(Me.lblEngineR)
        Me.Controls.Add(Me.lblEngineL)
        Me.Controls.Add(Me.btnEngineBlock8)
        Me.Controls.Add(Me.btnEngineBlock7)
        Me.Controls.Add(Me.btnEngineBlock6)
        Me.Controls.Add(Me.btnEngineBlock5)
        Me.Controls.Add(Me.btnEngineBlock4)
        Me.Controls.Add(Me.btnEngineBlock3)
        Me.Controls.Add(Me.btnEngineBlock2)
        Me.Controls.Add(Me.btnEngineBlock1)
        Me.Name = "ctrlEngineReport"
        Me.Size = New System.Drawing.Size(430, 530)
        CType(Me.IMLBlock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMLEngineCross, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents IMLBlock As DevExpress.Utils.ImageCollection
    Friend WithEvents btnEngineBlock1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEngineBlock2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEngineBlock3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEngineBlock4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEngineBlock5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEngineBlock6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEngineBlock7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEngineBlock8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents IMLEngineL As System.Windows.Forms.ImageList
    Friend WithEvents lblEngineL As System.Windows.Forms.Label
    Friend WithEvents IMLEngineR As System.Windows.Forms.ImageList
    Friend WithEvents lblEngineR As System.Windows.Forms.Label
    Friend WithEvents lblEngineCross As System.Windows.Forms.Label
    Friend WithEvents IMLEngineCross As DevExpress.Utils.ImageCollection
    Friend WithEvents lblBlock1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBlock2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBlock3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBlock4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBlock5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBlock6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBlock7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBlock8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEngineName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEdit2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEdit1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEdit3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEdit4 As DevExpress.XtraEditors.LabelControl

End Class
