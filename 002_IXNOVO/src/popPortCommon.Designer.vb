<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class popPortCommon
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
        Me.panEUPort = New DevExpress.XtraEditors.PanelControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkEUPortToDate = New System.Windows.Forms.CheckBox()
        Me.dtpEUPortToDate = New DevExpress.XtraEditors.DateEdit()
        Me.chkEUPort = New System.Windows.Forms.CheckBox()
        Me.txtPrefix = New System.Windows.Forms.TextBox()
        Me.txtPortName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPPcaption = New System.Windows.Forms.Label()
        Me.txtPortCountry = New System.Windows.Forms.TextBox()
        Me.lblPEcaption = New System.Windows.Forms.Label()
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.panEUPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panEUPort.SuspendLayout()
        CType(Me.dtpEUPortToDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpEUPortToDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxGeneral
        '
        Me.gboxGeneral.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxGeneral.AppearanceCaption.Options.UseFont = True
        Me.gboxGeneral.Controls.Add(Me.panEUPort)
        Me.gboxGeneral.Controls.Add(Me.chkEUPort)
        Me.gboxGeneral.Controls.Add(Me.txtPrefix)
        Me.gboxGeneral.Controls.Add(Me.txtPortName)
        Me.gboxGeneral.Controls.Add(Me.Label1)
        Me.gboxGeneral.Controls.Add(Me.lblPPcaption)
        Me.gboxGeneral.Controls.Add(Me.txtPortCountry)
        Me.gboxGeneral.Controls.Add(Me.lblPEcaption)
        Me.gboxGeneral.Location = New System.Drawing.Point(3, 3)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.gboxGeneral.Size = New System.Drawing.Size(388, 201)
        Me.gboxGeneral.TabIndex = 1
        Me.gboxGeneral.Text = "Port details"
        '
        'panEUPort
        '
        Me.panEUPort.Controls.Add(Me.Label2)
        Me.panEUPort.Controls.Add(Me.chkEUPortToDate)
        Me.panEUPort.Controls.Add(Me.dtpEUPortToDate)
        Me.panEUPort.Location = New System.Drawing.Point(5, 137)
        Me.panEUPort.Name = "panEUPort"
        Me.panEUPort.Size = New System.Drawing.Size(376, 54)
        Me.panEUPort.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(1, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 18)
        Me.Label2.TabIndex = 138
        Me.Label2.Text = "EU port to date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkEUPortToDate
        '
        Me.chkEUPortToDate.AutoSize = True
        Me.chkEUPortToDate.Location = New System.Drawing.Point(96, 5)
        Me.chkEUPortToDate.Name = "chkEUPortToDate"
        Me.chkEUPortToDate.Size = New System.Drawing.Size(98, 17)
        Me.chkEUPortToDate.TabIndex = 0
        Me.chkEUPortToDate.Text = "EU port to date"
        Me.chkEUPortToDate.UseVisualStyleBackColor = True
        '
        'dtpEUPortToDate
        '
        Me.dtpEUPortToDate.EditValue = Nothing
        Me.dtpEUPortToDate.Location = New System.Drawing.Point(96, 27)
        Me.dtpEUPortToDate.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpEUPortToDate.Name = "dtpEUPortToDate"
        Me.dtpEUPortToDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpEUPortToDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpEUPortToDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpEUPortToDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpEUPortToDate.Size = New System.Drawing.Size(114, 20)
        Me.dtpEUPortToDate.TabIndex = 1
        Me.dtpEUPortToDate.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'chkEUPort
        '
        Me.chkEUPort.AutoSize = True
        Me.chkEUPort.Location = New System.Drawing.Point(101, 114)
        Me.chkEUPort.Name = "chkEUPort"
        Me.chkEUPort.Size = New System.Drawing.Size(102, 17)
        Me.chkEUPort.TabIndex = 3
        Me.chkEUPort.Text = "EU member port"
        Me.chkEUPort.UseVisualStyleBackColor = True
        '
        'txtPrefix
        '
        Me.txtPrefix.Location = New System.Drawing.Point(101, 88)
        Me.txtPrefix.MaxLength = 5
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(69, 20)
        Me.txtPrefix.TabIndex = 2
        Me.txtPrefix.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPortName
        '
        Me.txtPortName.Location = New System.Drawing.Point(101, 33)
        Me.txtPortName.MaxLength = 100
        Me.txtPortName.Name = "txtPortName"
        Me.txtPortName.Size = New System.Drawing.Size(266, 20)
        Me.txtPortName.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Port prefix: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPPcaption
        '
        Me.lblPPcaption.Location = New System.Drawing.Point(6, 33)
        Me.lblPPcaption.Name = "lblPPcaption"
        Me.lblPPcaption.Size = New System.Drawing.Size(89, 18)
        Me.lblPPcaption.TabIndex = 0
        Me.lblPPcaption.Text = "Port name: "
        Me.lblPPcaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPortCountry
        '
        Me.txtPortCountry.Location = New System.Drawing.Point(101, 60)
        Me.txtPortCountry.MaxLength = 100
        Me.txtPortCountry.Name = "txtPortCountry"
        Me.txtPortCountry.Size = New System.Drawing.Size(266, 20)
        Me.txtPortCountry.TabIndex = 1
        '
        'lblPEcaption
        '
        Me.lblPEcaption.Location = New System.Drawing.Point(3, 60)
        Me.lblPEcaption.Name = "lblPEcaption"
        Me.lblPEcaption.Size = New System.Drawing.Size(92, 18)
        Me.lblPEcaption.TabIndex = 1
        Me.lblPEcaption.Text = "Port country: "
        Me.lblPEcaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'popPortCommon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(393, 206)
        Me.Controls.Add(Me.gboxGeneral)
        Me.Name = "popPortCommon"
        Me.Opacity = 0.9R
        Me.Text = "popPortCommon"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        Me.gboxGeneral.PerformLayout()
        CType(Me.panEUPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panEUPort.ResumeLayout(False)
        Me.panEUPort.PerformLayout()
        CType(Me.dtpEUPortToDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpEUPortToDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents panEUPort As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkEUPortToDate As System.Windows.Forms.CheckBox
    Friend WithEvents dtpEUPortToDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents chkEUPort As System.Windows.Forms.CheckBox
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents txtPortName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPPcaption As System.Windows.Forms.Label
    Friend WithEvents txtPortCountry As System.Windows.Forms.TextBox
    Friend WithEvents lblPEcaption As System.Windows.Forms.Label
    Friend WithEvents provErrEntry As System.Windows.Forms.ErrorProvider
End Class
