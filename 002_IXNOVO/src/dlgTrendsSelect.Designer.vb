<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgTrendsSelect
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
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.chkEncloseTable = New DevExpress.XtraEditors.CheckEdit()
        Me.chkListTrends = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.panDates = New DevExpress.XtraEditors.PanelControl()
        Me.cbtResetDateTime = New DevExpress.XtraEditors.SimpleButton()
        Me.dtpFinalDate = New DevExpress.XtraEditors.DateEdit()
        Me.dtpInitialDate = New DevExpress.XtraEditors.DateEdit()
        Me.ClsMATrendsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.chkEncloseTable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkListTrends, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panDates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDates.SuspendLayout()
        CType(Me.dtpFinalDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFinalDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInitialDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInitialDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMATrendsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(429, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(521, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'gboxGeneral
        '
        Me.tabpanBase.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.chkEncloseTable)
        Me.gboxGeneral.Controls.Add(Me.chkListTrends)
        Me.gboxGeneral.Controls.Add(Me.panDates)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBase.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(608, 367)
        Me.gboxGeneral.TabIndex = 6
        Me.gboxGeneral.Text = "Trends range"
        '
        'chkEncloseTable
        '
        Me.chkEncloseTable.Location = New System.Drawing.Point(369, 96)
        Me.chkEncloseTable.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkEncloseTable.Name = "chkEncloseTable"
        Me.chkEncloseTable.Properties.Caption = "Enclose data in table to trend graph"
        Me.chkEncloseTable.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.chkEncloseTable.Size = New System.Drawing.Size(234, 24)
        Me.chkEncloseTable.TabIndex = 1
        '
        'chkListTrends
        '
        Me.chkListTrends.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Standard
        Me.chkListTrends.Location = New System.Drawing.Point(6, 137)
        Me.chkListTrends.Margin = New System.Windows.Forms.Padding(4)
        Me.chkListTrends.MultiColumn = True
        Me.chkListTrends.Name = "chkListTrends"
        Me.chkListTrends.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.chkListTrends.Size = New System.Drawing.Size(597, 225)
        Me.chkListTrends.TabIndex = 2
        '
        'panDates
        '
        Me.panDates.Controls.Add(Me.cbtResetDateTime)
        Me.panDates.Controls.Add(Me.dtpFinalDate)
        Me.panDates.Controls.Add(Me.dtpInitialDate)
        Me.panDates.Location = New System.Drawing.Point(6, 30)
        Me.panDates.Margin = New System.Windows.Forms.Padding(4)
        Me.panDates.Name = "panDates"
        Me.panDates.Size = New System.Drawing.Size(360, 99)
        Me.panDates.TabIndex = 0
        '
        'cbtResetDateTime
        '
        Me.cbtResetDateTime.Location = New System.Drawing.Point(122, 34)
        Me.cbtResetDateTime.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtResetDateTime.Name = "cbtResetDateTime"
        Me.cbtResetDateTime.Size = New System.Drawing.Size(141, 28)
        Me.cbtResetDateTime.TabIndex = 2
        Me.cbtResetDateTime.Text = "Reset to max. ranges"
        '
        'dtpFinalDate
        '
        Me.dtpFinalDate.EditValue = New Date(2013, 12, 7, 20, 48, 56, 0)
        Me.dtpFinalDate.Location = New System.Drawing.Point(5, 50)
        Me.dtpFinalDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFinalDate.Name = "dtpFinalDate"
        Me.dtpFinalDate.Properties.AdvancedModeOptions.Label = "Final date"
        Me.dtpFinalDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpFinalDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.dtpFinalDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpFinalDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpFinalDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpFinalDate.Size = New System.Drawing.Size(110, 40)
        Me.dtpFinalDate.TabIndex = 1
        '
        'dtpInitialDate
        '
        Me.dtpInitialDate.EditValue = New Date(2013, 12, 7, 20, 48, 56, 0)
        Me.dtpInitialDate.Location = New System.Drawing.Point(5, 6)
        Me.dtpInitialDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpInitialDate.Name = "dtpInitialDate"
        Me.dtpInitialDate.Properties.AdvancedModeOptions.Label = "Initial date"
        Me.dtpInitialDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpInitialDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.dtpInitialDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpInitialDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpInitialDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpInitialDate.Size = New System.Drawing.Size(110, 40)
        Me.dtpInitialDate.TabIndex = 0
        '
        'ClsMATrendsBindingSource
        '
        Me.ClsMATrendsBindingSource.DataSource = GetType(IXNOVO.clsMATrends)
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
        Me.tabpanBase.Size = New System.Drawing.Size(616, 425)
        Me.tabpanBase.TabIndex = 7
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 375)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(616, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'dlgTrendsSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(616, 425)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgTrendsSelect"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select trends"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.chkEncloseTable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkListTrends, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panDates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDates.ResumeLayout(False)
        CType(Me.dtpFinalDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFinalDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInitialDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInitialDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMATrendsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ClsMATrendsBindingSource As BindingSource
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents panDates As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cbtResetDateTime As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkListTrends As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents chkEncloseTable As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents dtpInitialDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpFinalDate As DevExpress.XtraEditors.DateEdit
End Class
