<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSynchronizationArchive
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
        Me.components = New System.ComponentModel.Container()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.chklstArchiveFiles = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.cbtExportDatabase = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.ClsExportLoggerBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        CType(Me.chklstArchiveFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.ClsExportLoggerBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(156, 7)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(250, 7)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'chklstArchiveFiles
        '
        Me.chklstArchiveFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chklstArchiveFiles.Location = New System.Drawing.Point(2, 28)
        Me.chklstArchiveFiles.Margin = New System.Windows.Forms.Padding(4)
        Me.chklstArchiveFiles.Name = "chklstArchiveFiles"
        Me.chklstArchiveFiles.Size = New System.Drawing.Size(334, 435)
        Me.chklstArchiveFiles.TabIndex = 0
        '
        'gboxGeneral
        '
        Me.tabpanBase.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.chklstArchiveFiles)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBase.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(338, 465)
        Me.gboxGeneral.TabIndex = 0
        Me.gboxGeneral.Text = "Available archive synchronization files"
        '
        'cbtExportDatabase
        '
        Me.cbtExportDatabase.Location = New System.Drawing.Point(5, 7)
        Me.cbtExportDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtExportDatabase.Name = "cbtExportDatabase"
        Me.cbtExportDatabase.Size = New System.Drawing.Size(120, 28)
        Me.cbtExportDatabase.TabIndex = 2
        Me.cbtExportDatabase.Text = "Export database"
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
        Me.tabpanBase.Size = New System.Drawing.Size(346, 523)
        Me.tabpanBase.TabIndex = 3
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.StackPanel2)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 473)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(346, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'StackPanel2
        '
        Me.StackPanel2.Controls.Add(Me.cbtCancel)
        Me.StackPanel2.Controls.Add(Me.cbtOK)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtExportDatabase)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 4)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Size = New System.Drawing.Size(340, 42)
        Me.StackPanel2.TabIndex = 2
        '
        'ClsExportLoggerBindingSource
        '
        Me.ClsExportLoggerBindingSource.DataSource = GetType(IXNOVO.clsExportLogger)
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(132, 9)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(17, 23)
        Me.SeparatorControl1.TabIndex = 3
        '
        'dlgSynchronizationArchive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(346, 523)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSynchronizationArchive"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Archive synchronization files"
        CType(Me.chklstArchiveFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.ClsExportLoggerBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chklstArchiveFiles As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ClsExportLoggerBindingSource As BindingSource
    Friend WithEvents cbtExportDatabase As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
End Class
