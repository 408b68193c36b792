<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAdvancedReporInternalEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgAdvancedReporInternalEdit))
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxBase = New DevExpress.XtraEditors.GroupControl()
        Me.docviewAdvancedReportOverview = New DevExpress.XtraPrinting.Preview.DocumentViewer()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.cbtPrintReport = New DevExpress.XtraEditors.SimpleButton()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxBase)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(679, 518)
        Me.tabpanBase.TabIndex = 2
        '
        'gboxBase
        '
        Me.tabpanBase.SetColumn(Me.gboxBase, 0)
        Me.gboxBase.Controls.Add(Me.docviewAdvancedReportOverview)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.gboxBase.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxBase.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxBase.Location = New System.Drawing.Point(3, 3)
        Me.gboxBase.Name = "gboxBase"
        Me.tabpanBase.SetRow(Me.gboxBase, 0)
        Me.gboxBase.Size = New System.Drawing.Size(673, 472)
        Me.gboxBase.TabIndex = 4
        Me.gboxBase.Text = "Internal advanced report"
        '
        'docviewAdvancedReportOverview
        '
        Me.docviewAdvancedReportOverview.AutoScroll = True
        Me.docviewAdvancedReportOverview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.docviewAdvancedReportOverview.IsMetric = True
        Me.docviewAdvancedReportOverview.Location = New System.Drawing.Point(2, 28)
        Me.docviewAdvancedReportOverview.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.docviewAdvancedReportOverview.Name = "docviewAdvancedReportOverview"
        Me.docviewAdvancedReportOverview.ShowPageMargins = False
        Me.docviewAdvancedReportOverview.Size = New System.Drawing.Size(669, 442)
        Me.docviewAdvancedReportOverview.TabIndex = 4
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtCancel)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtPrintReport)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 481)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(673, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(584, 3)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 6
        Me.cbtCancel.Text = "Close"
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(496, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(82, 23)
        Me.SeparatorControl1.TabIndex = 8
        '
        'cbtPrintReport
        '
        Me.cbtPrintReport.Appearance.Options.UseTextOptions = True
        Me.cbtPrintReport.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtPrintReport.ImageOptions.ImageIndex = 0
        Me.cbtPrintReport.ImageOptions.ImageList = Me.imlIML
        Me.cbtPrintReport.Location = New System.Drawing.Point(404, 3)
        Me.cbtPrintReport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtPrintReport.Name = "cbtPrintReport"
        Me.cbtPrintReport.Size = New System.Drawing.Size(86, 28)
        Me.cbtPrintReport.TabIndex = 7
        Me.cbtPrintReport.Text = "Print"
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "Printer_16_1")
        Me.imlIML.InsertImage(My.Resources.Resources.Info_16, "Info_16", GetType(My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Info_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Loope_16, "Loope_16", GetType(My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Loope_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ReportPreiodic_16, "ReportPreiodic_16", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "ReportPreiodic_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ReportPreiodicConfirm_16, "ReportPreiodicConfirm_16", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "ReportPreiodicConfirm_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ReportUnexpected_16, "ReportUnexpected_16", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "ReportUnexpected_16")
        Me.imlIML.InsertImage(My.Resources.Resources.WOReport_16, "WOReport_16", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "WOReport_16")
        Me.imlIML.InsertImage(My.Resources.Resources.DocAdvanced_16, "DocAdvanced_16", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "DocAdvanced_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogChanges_32, "LogChanges_32", GetType(My.Resources.Resources), 8)
        Me.imlIML.Images.SetKeyName(8, "LogChanges_32")
        Me.imlIML.InsertImage(My.Resources.Resources.LogComponents_16, "LogComponents_16", GetType(My.Resources.Resources), 9)
        Me.imlIML.Images.SetKeyName(9, "LogComponents_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogReports_16, "LogReports_16", GetType(My.Resources.Resources), 10)
        Me.imlIML.Images.SetKeyName(10, "LogReports_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogRequisitionOrders_16, "LogRequisitionOrders_16", GetType(My.Resources.Resources), 11)
        Me.imlIML.Images.SetKeyName(11, "LogRequisitionOrders_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogTransactions_16, "LogTransactions_16", GetType(My.Resources.Resources), 12)
        Me.imlIML.Images.SetKeyName(12, "LogTransactions_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogWorkOrders_16, "LogWorkOrders_16", GetType(My.Resources.Resources), 13)
        Me.imlIML.Images.SetKeyName(13, "LogWorkOrders_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Clip_16, "Clip_16", GetType(My.Resources.Resources), 14)
        Me.imlIML.Images.SetKeyName(14, "Clip_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Cross_16, "Cross_16", GetType(My.Resources.Resources), 15)
        Me.imlIML.Images.SetKeyName(15, "Cross_16")
        '
        'dlgAdvancedReporInternalEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(679, 518)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Image = My.Resources.Resources.DocAdvanced_32
        Me.Name = "dlgAdvancedReporInternalEdit"
        Me.Text = "dlgAdvancedReporInternalEdit"
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents cbtPrintReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents gboxBase As DevExpress.XtraEditors.GroupControl
    Friend WithEvents docviewAdvancedReportOverview As DevExpress.XtraPrinting.Preview.DocumentViewer
End Class
