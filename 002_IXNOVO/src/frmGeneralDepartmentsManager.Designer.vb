<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeneralDepartmentsManager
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

    'Wymagane przez Projektanta formularzy systemu Windows
    Private components As System.ComponentModel.IContainer

    'UWAGA: następująca procedura jest wymagana przez Projektanta formularzy systemu Windows
    'Możesz to zmodyfikować, używając Projektanta formularzy systemu Windows.  
    'Nie należy modyfikować za pomocą edytora kodu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGeneralDepartmentsManager))
        Me.gboxGeneralDepartments = New DevExpress.XtraEditors.GroupControl()
        Me.gridGD = New DevExpress.XtraGrid.GridControl()
        Me.popmnuGeneralDepartments = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDepartment = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewDepartment = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditDepartment = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteDepartment = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGeneralDepartmentTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colGeneralDepartmentLeter = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCompanyDepartment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGeneralDepartmentDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEditDescription = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colVesselsConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.ClsMAGeneralDepartmentBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.printsysGeneralDepartments = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkGeneralDepartments = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.gboxGeneralDepartments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneralDepartments.SuspendLayout()
        CType(Me.gridGD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuGeneralDepartments.SuspendLayout()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEditDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMAGeneralDepartmentBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysGeneralDepartments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkGeneralDepartments.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxGeneralDepartments
        '
        Me.gboxGeneralDepartments.CaptionImageOptions.Image = My.Resources.Resources.GeneralDep_16
        Me.tabpanBase.SetColumn(Me.gboxGeneralDepartments, 0)
        Me.gboxGeneralDepartments.Controls.Add(Me.gridGD)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        ButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        Me.gboxGeneralDepartments.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Print list", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxGeneralDepartments.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxGeneralDepartments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneralDepartments.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneralDepartments.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneralDepartments.Name = "gboxGeneralDepartments"
        Me.tabpanBase.SetRow(Me.gboxGeneralDepartments, 0)
        Me.gboxGeneralDepartments.Size = New System.Drawing.Size(846, 583)
        Me.gboxGeneralDepartments.TabIndex = 0
        Me.gboxGeneralDepartments.Text = "General departments"
        '
        'gridGD
        '
        Me.gridGD.ContextMenuStrip = Me.popmnuGeneralDepartments
        Me.gridGD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridGD.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridGD.Location = New System.Drawing.Point(2, 28)
        Me.gridGD.MainView = Me.gviewMainView
        Me.gridGD.Margin = New System.Windows.Forms.Padding(4)
        Me.gridGD.Name = "gridGD"
        Me.gridGD.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEditDescription, Me.RepositoryItemHyperLinkEdit})
        Me.gridGD.Size = New System.Drawing.Size(842, 553)
        Me.gridGD.TabIndex = 0
        Me.gridGD.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuGeneralDepartments
        '
        Me.popmnuGeneralDepartments.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuGeneralDepartments.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewDepartment, Me.ToolStripSeparator1, Me.NewDepartment, Me.EditDepartment, Me.DeleteDepartment})
        Me.popmnuGeneralDepartments.Name = "popmnuConsumables"
        Me.popmnuGeneralDepartments.Size = New System.Drawing.Size(209, 114)
        '
        'ViewDepartment
        '
        Me.ViewDepartment.Image = My.Resources.Resources.Info_16
        Me.ViewDepartment.Name = "ViewDepartment"
        Me.ViewDepartment.Size = New System.Drawing.Size(208, 26)
        Me.ViewDepartment.Text = "View department"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(205, 6)
        '
        'NewDepartment
        '
        Me.NewDepartment.Image = My.Resources.Resources.GeneralDep_16
        Me.NewDepartment.Name = "NewDepartment"
        Me.NewDepartment.Size = New System.Drawing.Size(208, 26)
        Me.NewDepartment.Text = "New department"
        '
        'EditDepartment
        '
        Me.EditDepartment.Image = My.Resources.Resources.Wheel_24
        Me.EditDepartment.Name = "EditDepartment"
        Me.EditDepartment.Size = New System.Drawing.Size(208, 26)
        Me.EditDepartment.Text = "Edit department"
        '
        'DeleteDepartment
        '
        Me.DeleteDepartment.Image = My.Resources.Resources.Cross_32
        Me.DeleteDepartment.Name = "DeleteDepartment"
        Me.DeleteDepartment.Size = New System.Drawing.Size(208, 26)
        Me.DeleteDepartment.Text = "Delete department"
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colGeneralDepartmentTitle, Me.colGeneralDepartmentLeter, Me.colCompanyDepartment, Me.colGeneralDepartmentDescription, Me.colVesselsConnectionString})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridGD
        Me.gviewMainView.Images = Me.imlIML
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainView.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainView.OptionsSelection.UseIndicatorForSelection = False
        Me.gviewMainView.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainView.OptionsView.RowAutoHeight = True
        Me.gviewMainView.OptionsView.ShowGroupPanel = False
        Me.gviewMainView.OptionsView.ShowIndicator = False
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 87
        '
        'colGeneralDepartmentTitle
        '
        Me.colGeneralDepartmentTitle.Caption = "Title"
        Me.colGeneralDepartmentTitle.ColumnEdit = Me.RepositoryItemHyperLinkEdit
        Me.colGeneralDepartmentTitle.FieldName = "GeneralDepartmentTitle"
        Me.colGeneralDepartmentTitle.MinWidth = 256
        Me.colGeneralDepartmentTitle.Name = "colGeneralDepartmentTitle"
        Me.colGeneralDepartmentTitle.OptionsColumn.AllowEdit = False
        Me.colGeneralDepartmentTitle.OptionsColumn.AllowFocus = False
        Me.colGeneralDepartmentTitle.OptionsColumn.AllowMove = False
        Me.colGeneralDepartmentTitle.OptionsColumn.AllowSize = False
        Me.colGeneralDepartmentTitle.OptionsColumn.FixedWidth = True
        Me.colGeneralDepartmentTitle.OptionsColumn.ReadOnly = True
        Me.colGeneralDepartmentTitle.Visible = True
        Me.colGeneralDepartmentTitle.VisibleIndex = 0
        Me.colGeneralDepartmentTitle.Width = 256
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
        '
        'colGeneralDepartmentLeter
        '
        Me.colGeneralDepartmentLeter.AppearanceCell.Options.UseTextOptions = True
        Me.colGeneralDepartmentLeter.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGeneralDepartmentLeter.AppearanceHeader.Options.UseTextOptions = True
        Me.colGeneralDepartmentLeter.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGeneralDepartmentLeter.Caption = "Letter"
        Me.colGeneralDepartmentLeter.FieldName = "GeneralDepartmentLeter"
        Me.colGeneralDepartmentLeter.MinWidth = 52
        Me.colGeneralDepartmentLeter.Name = "colGeneralDepartmentLeter"
        Me.colGeneralDepartmentLeter.OptionsColumn.AllowEdit = False
        Me.colGeneralDepartmentLeter.OptionsColumn.AllowFocus = False
        Me.colGeneralDepartmentLeter.OptionsColumn.AllowMove = False
        Me.colGeneralDepartmentLeter.OptionsColumn.AllowSize = False
        Me.colGeneralDepartmentLeter.OptionsColumn.FixedWidth = True
        Me.colGeneralDepartmentLeter.OptionsColumn.ReadOnly = True
        Me.colGeneralDepartmentLeter.Visible = True
        Me.colGeneralDepartmentLeter.VisibleIndex = 1
        Me.colGeneralDepartmentLeter.Width = 52
        '
        'colCompanyDepartment
        '
        Me.colCompanyDepartment.AppearanceCell.Options.UseTextOptions = True
        Me.colCompanyDepartment.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCompanyDepartment.AppearanceHeader.Options.UseTextOptions = True
        Me.colCompanyDepartment.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCompanyDepartment.Caption = "Company department"
        Me.colCompanyDepartment.FieldName = "CompanyDepartment"
        Me.colCompanyDepartment.MinWidth = 140
        Me.colCompanyDepartment.Name = "colCompanyDepartment"
        Me.colCompanyDepartment.OptionsColumn.AllowEdit = False
        Me.colCompanyDepartment.OptionsColumn.AllowFocus = False
        Me.colCompanyDepartment.OptionsColumn.AllowMove = False
        Me.colCompanyDepartment.OptionsColumn.AllowSize = False
        Me.colCompanyDepartment.OptionsColumn.FixedWidth = True
        Me.colCompanyDepartment.OptionsColumn.ReadOnly = True
        Me.colCompanyDepartment.Visible = True
        Me.colCompanyDepartment.VisibleIndex = 2
        Me.colCompanyDepartment.Width = 140
        '
        'colGeneralDepartmentDescription
        '
        Me.colGeneralDepartmentDescription.Caption = "Description"
        Me.colGeneralDepartmentDescription.ColumnEdit = Me.RepositoryItemMemoEditDescription
        Me.colGeneralDepartmentDescription.FieldName = "GeneralDepartmentDescription"
        Me.colGeneralDepartmentDescription.MinWidth = 344
        Me.colGeneralDepartmentDescription.Name = "colGeneralDepartmentDescription"
        Me.colGeneralDepartmentDescription.OptionsColumn.AllowEdit = False
        Me.colGeneralDepartmentDescription.OptionsColumn.AllowFocus = False
        Me.colGeneralDepartmentDescription.OptionsColumn.AllowMove = False
        Me.colGeneralDepartmentDescription.OptionsColumn.AllowSize = False
        Me.colGeneralDepartmentDescription.OptionsColumn.ReadOnly = True
        Me.colGeneralDepartmentDescription.Visible = True
        Me.colGeneralDepartmentDescription.VisibleIndex = 3
        Me.colGeneralDepartmentDescription.Width = 344
        '
        'RepositoryItemMemoEditDescription
        '
        Me.RepositoryItemMemoEditDescription.Name = "RepositoryItemMemoEditDescription"
        '
        'colVesselsConnectionString
        '
        Me.colVesselsConnectionString.FieldName = "VesselsConnectionString"
        Me.colVesselsConnectionString.MinWidth = 24
        Me.colVesselsConnectionString.Name = "colVesselsConnectionString"
        Me.colVesselsConnectionString.Width = 87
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
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtView.Location = New System.Drawing.Point(341, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected department"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtClose
        '
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(766, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 4
        Me.cbtClose.Text = "Close"
        '
        'cbtNew
        '
        Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtNew.Location = New System.Drawing.Point(427, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 1
        Me.cbtNew.Text = "New"
        Me.cbtNew.ToolTip = "Create new department"
        Me.cbtNew.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtDelete.Location = New System.Drawing.Point(599, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 3
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected department"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtEdit.Location = New System.Drawing.Point(513, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 2
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected department"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'ClsMAGeneralDepartmentBindingSource
        '
        Me.ClsMAGeneralDepartmentBindingSource.DataSource = GetType(IXNOVO.clsMAGeneralDepartment)
        '
        'printsysGeneralDepartments
        '
        Me.printsysGeneralDepartments.Links.AddRange(New Object() {Me.PrintableComponentLinkGeneralDepartments})
        '
        'PrintableComponentLinkGeneralDepartments
        '
        Me.PrintableComponentLinkGeneralDepartments.Component = Me.gridGD
        Me.PrintableComponentLinkGeneralDepartments.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkGeneralDepartments.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkGeneralDepartments.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkGeneralDepartments.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkGeneralDepartments.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkGeneralDepartments.PrintingSystemBase = Me.printsysGeneralDepartments
        Me.PrintableComponentLinkGeneralDepartments.RtfReportHeader = resources.GetString("PrintableComponentLinkGeneralDepartments.RtfReportHeader")
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxGeneralDepartments)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(854, 631)
        Me.tabpanBase.TabIndex = 2
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtClose)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtDelete)
        Me.StackPanel2.Controls.Add(Me.cbtEdit)
        Me.StackPanel2.Controls.Add(Me.cbtNew)
        Me.StackPanel2.Controls.Add(Me.cbtView)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 594)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(848, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(684, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 5
        '
        'frmGeneralDepartmentsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(854, 631)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmGeneralDepartmentsManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(847, 358)
        Me.Name = "frmGeneralDepartmentsManager"
        Me.Text = "General departments manager"
        CType(Me.gboxGeneralDepartments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneralDepartments.ResumeLayout(False)
        CType(Me.gridGD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuGeneralDepartments.ResumeLayout(False)
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEditDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMAGeneralDepartmentBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysGeneralDepartments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkGeneralDepartments.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents gboxGeneralDepartments As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridGD As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ClsMAGeneralDepartmentBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGeneralDepartmentTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGeneralDepartmentLeter As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGeneralDepartmentDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVesselsConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents popmnuGeneralDepartments As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewDepartment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewDepartment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditDepartment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteDepartment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents printsysGeneralDepartments As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkGeneralDepartments As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RepositoryItemMemoEditDescription As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents colCompanyDepartment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
End Class
