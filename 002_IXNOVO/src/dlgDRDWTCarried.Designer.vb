<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDRDWTCarried
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.lblComments = New DevExpress.XtraEditors.LabelControl()
        Me.lblDWTCarriedCaption = New DevExpress.XtraEditors.LabelControl()
        Me.lblDWTCarried = New DevExpress.XtraEditors.LabelControl()
        Me.lblFuelOnDeparture = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.lblEmptyVessel = New DevExpress.XtraEditors.LabelControl()
        Me.lblDisplacement = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.lblWaterDensity = New DevExpress.XtraEditors.LabelControl()
        Me.lblBuoyancy = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.lblDraft = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gboxGeneral
        '
        Me.tabpanBase.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.lblComments)
        Me.gboxGeneral.Controls.Add(Me.lblDWTCarriedCaption)
        Me.gboxGeneral.Controls.Add(Me.lblDWTCarried)
        Me.gboxGeneral.Controls.Add(Me.lblFuelOnDeparture)
        Me.gboxGeneral.Controls.Add(Me.LabelControl6)
        Me.gboxGeneral.Controls.Add(Me.lblEmptyVessel)
        Me.gboxGeneral.Controls.Add(Me.lblDisplacement)
        Me.gboxGeneral.Controls.Add(Me.LabelControl5)
        Me.gboxGeneral.Controls.Add(Me.lblWaterDensity)
        Me.gboxGeneral.Controls.Add(Me.lblBuoyancy)
        Me.gboxGeneral.Controls.Add(Me.LabelControl4)
        Me.gboxGeneral.Controls.Add(Me.lblDraft)
        Me.gboxGeneral.Controls.Add(Me.LabelControl3)
        Me.gboxGeneral.Controls.Add(Me.LabelControl2)
        Me.gboxGeneral.Controls.Add(Me.LabelControl1)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBase.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(444, 220)
        Me.gboxGeneral.TabIndex = 11
        Me.gboxGeneral.Text = "DWT carried data"
        '
        'lblComments
        '
        Me.lblComments.Appearance.Options.UseTextOptions = True
        Me.lblComments.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblComments.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblComments.Location = New System.Drawing.Point(170, 188)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(262, 16)
        Me.lblComments.TabIndex = 65
        Me.lblComments.Text = "DWT carried 0 [t] because cargo carried 0 [t]"
        '
        'lblDWTCarriedCaption
        '
        Me.lblDWTCarriedCaption.Appearance.Options.UseTextOptions = True
        Me.lblDWTCarriedCaption.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblDWTCarriedCaption.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDWTCarriedCaption.Location = New System.Drawing.Point(11, 166)
        Me.lblDWTCarriedCaption.Name = "lblDWTCarriedCaption"
        Me.lblDWTCarriedCaption.Size = New System.Drawing.Size(150, 16)
        Me.lblDWTCarriedCaption.TabIndex = 64
        Me.lblDWTCarriedCaption.Text = "DWT carried [t]:"
        '
        'lblDWTCarried
        '
        Me.lblDWTCarried.Appearance.Options.UseTextOptions = True
        Me.lblDWTCarried.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblDWTCarried.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDWTCarried.Location = New System.Drawing.Point(170, 166)
        Me.lblDWTCarried.Name = "lblDWTCarried"
        Me.lblDWTCarried.Size = New System.Drawing.Size(91, 16)
        Me.lblDWTCarried.TabIndex = 64
        Me.lblDWTCarried.Text = "0"
        '
        'lblFuelOnDeparture
        '
        Me.lblFuelOnDeparture.Appearance.Options.UseTextOptions = True
        Me.lblFuelOnDeparture.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblFuelOnDeparture.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblFuelOnDeparture.Location = New System.Drawing.Point(170, 144)
        Me.lblFuelOnDeparture.Name = "lblFuelOnDeparture"
        Me.lblFuelOnDeparture.Size = New System.Drawing.Size(91, 16)
        Me.lblFuelOnDeparture.TabIndex = 63
        Me.lblFuelOnDeparture.Text = "0"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(11, 144)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(150, 16)
        Me.LabelControl6.TabIndex = 63
        Me.LabelControl6.Text = "Fuel on departure [t]:"
        '
        'lblEmptyVessel
        '
        Me.lblEmptyVessel.Appearance.Options.UseTextOptions = True
        Me.lblEmptyVessel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblEmptyVessel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblEmptyVessel.Location = New System.Drawing.Point(170, 122)
        Me.lblEmptyVessel.Name = "lblEmptyVessel"
        Me.lblEmptyVessel.Size = New System.Drawing.Size(91, 16)
        Me.lblEmptyVessel.TabIndex = 62
        Me.lblEmptyVessel.Text = "0"
        '
        'lblDisplacement
        '
        Me.lblDisplacement.Appearance.Options.UseTextOptions = True
        Me.lblDisplacement.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblDisplacement.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDisplacement.Location = New System.Drawing.Point(170, 100)
        Me.lblDisplacement.Name = "lblDisplacement"
        Me.lblDisplacement.Size = New System.Drawing.Size(91, 16)
        Me.lblDisplacement.TabIndex = 61
        Me.lblDisplacement.Text = "0"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(11, 122)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(150, 16)
        Me.LabelControl5.TabIndex = 62
        Me.LabelControl5.Text = "Vessel lightweight [t]:"
        '
        'lblWaterDensity
        '
        Me.lblWaterDensity.Appearance.Options.UseTextOptions = True
        Me.lblWaterDensity.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblWaterDensity.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblWaterDensity.Location = New System.Drawing.Point(170, 78)
        Me.lblWaterDensity.Name = "lblWaterDensity"
        Me.lblWaterDensity.Size = New System.Drawing.Size(91, 16)
        Me.lblWaterDensity.TabIndex = 60
        Me.lblWaterDensity.Text = "0"
        '
        'lblBuoyancy
        '
        Me.lblBuoyancy.Appearance.Options.UseTextOptions = True
        Me.lblBuoyancy.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblBuoyancy.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblBuoyancy.Location = New System.Drawing.Point(170, 56)
        Me.lblBuoyancy.Name = "lblBuoyancy"
        Me.lblBuoyancy.Size = New System.Drawing.Size(91, 16)
        Me.lblBuoyancy.TabIndex = 59
        Me.lblBuoyancy.Text = "0"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(11, 100)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(150, 16)
        Me.LabelControl4.TabIndex = 61
        Me.LabelControl4.Text = "Displacement [t]:"
        '
        'lblDraft
        '
        Me.lblDraft.Appearance.Options.UseTextOptions = True
        Me.lblDraft.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblDraft.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDraft.Location = New System.Drawing.Point(170, 34)
        Me.lblDraft.Name = "lblDraft"
        Me.lblDraft.Size = New System.Drawing.Size(91, 16)
        Me.lblDraft.TabIndex = 58
        Me.lblDraft.Text = "0"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(11, 78)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(150, 16)
        Me.LabelControl3.TabIndex = 60
        Me.LabelControl3.Text = "Water density [t/m3]:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(11, 56)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(150, 16)
        Me.LabelControl2.TabIndex = 59
        Me.LabelControl2.Text = "Buoyancy (V) [m3]:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(11, 34)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(150, 16)
        Me.LabelControl1.TabIndex = 58
        Me.LabelControl1.Text = "Mid draft [m]:"
        '
        'cbtClose
        '
        Me.cbtClose.Location = New System.Drawing.Point(351, 8)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(86, 27)
        Me.cbtClose.TabIndex = 12
        Me.cbtClose.Text = "Close"
        '
        'cbtPrint
        '
        Me.cbtPrint.ImageOptions.Image = Global.IXNOVO.My.Resources.Resources.Printer_16_1
        Me.cbtPrint.Location = New System.Drawing.Point(259, 8)
        Me.cbtPrint.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtPrint.Name = "cbtPrint"
        Me.cbtPrint.Size = New System.Drawing.Size(86, 27)
        Me.cbtPrint.TabIndex = 13
        Me.cbtPrint.Text = "Print"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.gboxGeneral)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(452, 278)
        Me.tabpanBase.TabIndex = 14
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtClose)
        Me.StackPanel1.Controls.Add(Me.cbtPrint)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 231)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(446, 44)
        Me.StackPanel1.TabIndex = 0
        '
        'dlgDRDWTCarried
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(452, 278)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDRDWTCarried"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DWT carried"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents lblDWTCarriedCaption As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblComments As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDWTCarried As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFuelOnDeparture As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEmptyVessel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDisplacement As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblWaterDensity As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBuoyancy As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDraft As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
