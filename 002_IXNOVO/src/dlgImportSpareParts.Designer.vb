<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgImportSpareParts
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
        Me.dlgLoadSpareParts = New System.Windows.Forms.OpenFileDialog()
        Me.txtImportFile = New DevExpress.XtraEditors.TextEdit()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSelectFile = New DevExpress.XtraEditors.SimpleButton()
        Me.txtSparePartsPage = New DevExpress.XtraEditors.TextEdit()
        Me.txtFromRow = New DevExpress.XtraEditors.TextEdit()
        Me.txtToRow = New DevExpress.XtraEditors.TextEdit()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.dtpDateInventarisation = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.txtImportFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSparePartsPage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFromRow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtToRow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.dtpDateInventarisation.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDateInventarisation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dlgLoadSpareParts
        '
        Me.dlgLoadSpareParts.Filter = "Spare parts file (*.xls)|*.xls"
        Me.dlgLoadSpareParts.Title = "Import Spare Parts"
        '
        'txtImportFile
        '
        Me.txtImportFile.EditValue = ""
        Me.txtImportFile.Location = New System.Drawing.Point(172, 39)
        Me.txtImportFile.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtImportFile.Name = "txtImportFile"
        Me.txtImportFile.Properties.MaxLength = 255
        Me.txtImportFile.Properties.NullValuePrompt = "Input trend title"
        Me.txtImportFile.Size = New System.Drawing.Size(608, 22)
        Me.txtImportFile.TabIndex = 56
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(643, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Import"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(735, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'cbtSelectFile
        '
        Me.cbtSelectFile.ImageOptions.Image = My.Resources.Resources.Wheel_16
        Me.cbtSelectFile.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtSelectFile.Location = New System.Drawing.Point(786, 36)
        Me.cbtSelectFile.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtSelectFile.Name = "cbtSelectFile"
        Me.cbtSelectFile.Size = New System.Drawing.Size(27, 28)
        Me.cbtSelectFile.TabIndex = 58
        '
        'txtSparePartsPage
        '
        Me.txtSparePartsPage.EditValue = ""
        Me.txtSparePartsPage.Location = New System.Drawing.Point(172, 64)
        Me.txtSparePartsPage.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtSparePartsPage.Name = "txtSparePartsPage"
        Me.txtSparePartsPage.Properties.MaxLength = 50
        Me.txtSparePartsPage.Size = New System.Drawing.Size(352, 22)
        Me.txtSparePartsPage.TabIndex = 60
        '
        'txtFromRow
        '
        Me.txtFromRow.EditValue = ""
        Me.txtFromRow.Location = New System.Drawing.Point(172, 91)
        Me.txtFromRow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtFromRow.Name = "txtFromRow"
        Me.txtFromRow.Properties.MaxLength = 50
        Me.txtFromRow.Size = New System.Drawing.Size(116, 22)
        Me.txtFromRow.TabIndex = 62
        '
        'txtToRow
        '
        Me.txtToRow.EditValue = ""
        Me.txtToRow.Location = New System.Drawing.Point(172, 117)
        Me.txtToRow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtToRow.Name = "txtToRow"
        Me.txtToRow.Properties.MaxLength = 50
        Me.txtToRow.Size = New System.Drawing.Size(116, 22)
        Me.txtToRow.TabIndex = 64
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
        Me.tabpanBase.Size = New System.Drawing.Size(830, 236)
        Me.tabpanBase.TabIndex = 68
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 186)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(830, 50)
        Me.StackPanel1.TabIndex = 1
        '
        'gboxGeneral
        '
        Me.tabpanBase.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.dtpDateInventarisation)
        Me.gboxGeneral.Controls.Add(Me.LabelControl5)
        Me.gboxGeneral.Controls.Add(Me.LabelControl4)
        Me.gboxGeneral.Controls.Add(Me.LabelControl3)
        Me.gboxGeneral.Controls.Add(Me.txtToRow)
        Me.gboxGeneral.Controls.Add(Me.LabelControl2)
        Me.gboxGeneral.Controls.Add(Me.LabelControl1)
        Me.gboxGeneral.Controls.Add(Me.txtFromRow)
        Me.gboxGeneral.Controls.Add(Me.txtImportFile)
        Me.gboxGeneral.Controls.Add(Me.cbtSelectFile)
        Me.gboxGeneral.Controls.Add(Me.txtSparePartsPage)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(3, 3)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBase.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(824, 180)
        Me.gboxGeneral.TabIndex = 0
        Me.gboxGeneral.Text = "Import file details"
        '
        'dtpDateInventarisation
        '
        Me.dtpDateInventarisation.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpDateInventarisation.Location = New System.Drawing.Point(172, 143)
        Me.dtpDateInventarisation.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDateInventarisation.Name = "dtpDateInventarisation"
        Me.dtpDateInventarisation.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDateInventarisation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDateInventarisation.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDateInventarisation.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpDateInventarisation.Size = New System.Drawing.Size(116, 22)
        Me.dtpDateInventarisation.TabIndex = 69
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(26, 146)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(139, 16)
        Me.LabelControl5.TabIndex = 142
        Me.LabelControl5.Text = "Inventarisation date:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(26, 120)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(139, 16)
        Me.LabelControl4.TabIndex = 141
        Me.LabelControl4.Text = "To row no:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(26, 94)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(139, 16)
        Me.LabelControl3.TabIndex = 140
        Me.LabelControl3.Text = "From row no:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(10, 67)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(155, 16)
        Me.LabelControl2.TabIndex = 139
        Me.LabelControl2.Text = "Spare parts page name:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(128, 42)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(37, 16)
        Me.LabelControl1.TabIndex = 138
        Me.LabelControl1.Text = "File:"
        '
        'dlgImportSpareParts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(830, 236)
        Me.Controls.Add(Me.tabpanBase)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgImportSpareParts"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Spare Parts"
        CType(Me.txtImportFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSparePartsPage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFromRow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtToRow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.dtpDateInventarisation.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDateInventarisation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dlgLoadSpareParts As OpenFileDialog
    Friend WithEvents txtImportFile As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSelectFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtSparePartsPage As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFromRow As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtToRow As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtpDateInventarisation As DevExpress.XtraEditors.DateEdit
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
