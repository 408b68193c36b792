<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPortsManager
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
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPortsManager))
        Me.popmnuPorts = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewPort = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditPort = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeletePort = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbtImportPorts = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxPorts = New DevExpress.XtraEditors.GroupControl()
        Me.gridPorts = New DevExpress.XtraGrid.GridControl()
        Me.ClsPortBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolIsEUPortCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolIsEUPortToDateCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPortNameCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colPortCountryCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPrefixCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsEUPortCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsEUPortToDateCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEUPortToDateCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.dlgLoadFilePortsList = New System.Windows.Forms.OpenFileDialog()
        Me.printsysPorts = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkPorts = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.popmnuPorts.SuspendLayout()
        CType(Me.gboxPorts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxPorts.SuspendLayout()
        CType(Me.gridPorts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsPortBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysPorts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkPorts.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'popmnuPorts
        '
        Me.popmnuPorts.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuPorts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewPort, Me.EditPort, Me.DeletePort})
        Me.popmnuPorts.Name = "popmnuPositions"
        Me.popmnuPorts.Size = New System.Drawing.Size(127, 82)
        '
        'NewPort
        '
        Me.NewPort.Image = My.Resources.Resources.Forklift_32
        Me.NewPort.Name = "NewPort"
        Me.NewPort.Size = New System.Drawing.Size(126, 26)
        Me.NewPort.Text = "New"
        '
        'EditPort
        '
        Me.EditPort.Image = My.Resources.Resources.Wheel_24
        Me.EditPort.Name = "EditPort"
        Me.EditPort.Size = New System.Drawing.Size(126, 26)
        Me.EditPort.Text = "Edit"
        '
        'DeletePort
        '
        Me.DeletePort.Image = My.Resources.Resources.Cross_32
        Me.DeletePort.Name = "DeletePort"
        Me.DeletePort.Size = New System.Drawing.Size(126, 26)
        Me.DeletePort.Text = "Delete"
        '
        'cbtImportPorts
        '
        Me.cbtImportPorts.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtImportPorts.Location = New System.Drawing.Point(766, 3)
        Me.cbtImportPorts.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtImportPorts.Name = "cbtImportPorts"
        Me.cbtImportPorts.Size = New System.Drawing.Size(78, 28)
        Me.cbtImportPorts.TabIndex = 4
        Me.cbtImportPorts.Text = "Import"
        '
        'cbtDelete
        '
        Me.cbtDelete.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtDelete.Location = New System.Drawing.Point(680, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 2
        Me.cbtDelete.Text = "Delete"
        '
        'cbtEdit
        '
        Me.cbtEdit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtEdit.Location = New System.Drawing.Point(594, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 1
        Me.cbtEdit.Text = "Edit"
        '
        'cbtNew
        '
        Me.cbtNew.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtNew.Location = New System.Drawing.Point(508, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 0
        Me.cbtNew.Text = "New"
        '
        'cbtOK
        '
        Me.cbtOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtOK.Location = New System.Drawing.Point(933, 3)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(78, 28)
        Me.cbtOK.TabIndex = 3
        Me.cbtOK.Text = "Close"
        '
        'gboxPorts
        '
        Me.gboxPorts.CaptionImageOptions.Image = My.Resources.Resources.Forklift_16
        Me.tabpanBase.SetColumn(Me.gboxPorts, 0)
        Me.gboxPorts.Controls.Add(Me.gridPorts)
        ButtonImageOptions1.Image = My.Resources.Resources.Printer_16_1
        ButtonImageOptions2.Image = My.Resources.Resources.Help_16_1
        Me.gboxPorts.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Print list", 1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxPorts.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxPorts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxPorts.Location = New System.Drawing.Point(4, 4)
        Me.gboxPorts.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxPorts.Name = "gboxPorts"
        Me.tabpanBase.SetRow(Me.gboxPorts, 0)
        Me.gboxPorts.Size = New System.Drawing.Size(1013, 589)
        Me.gboxPorts.TabIndex = 1
        Me.gboxPorts.Text = "Ports"
        '
        'gridPorts
        '
        Me.gridPorts.ContextMenuStrip = Me.popmnuPorts
        Me.gridPorts.DataSource = Me.ClsPortBindingSource
        Me.gridPorts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridPorts.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridPorts.Location = New System.Drawing.Point(2, 28)
        Me.gridPorts.MainView = Me.gviewMainView
        Me.gridPorts.Margin = New System.Windows.Forms.Padding(4)
        Me.gridPorts.Name = "gridPorts"
        Me.gridPorts.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEditIcon, Me.RepositoryItemHyperLinkEdit})
        Me.gridPorts.Size = New System.Drawing.Size(1009, 559)
        Me.gridPorts.TabIndex = 0
        Me.gridPorts.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'ClsPortBindingSource
        '
        Me.ClsPortBindingSource.DataSource = GetType(clsPort)
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.mycolIsEUPortCommon, Me.mycolIsEUPortToDateCommon, Me.colPortNameCommon, Me.colPortCountryCommon, Me.colPrefixCommon, Me.colIsEUPortCommon, Me.colIsEUPortToDateCommon, Me.colEUPortToDateCommon, Me.colConnectionString})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridPorts
        Me.gviewMainView.Images = Me.imlIML
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainView.OptionsView.EnableAppearanceOddRow = True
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
        'mycolIsEUPortCommon
        '
        Me.mycolIsEUPortCommon.Caption = " "
        Me.mycolIsEUPortCommon.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolIsEUPortCommon.FieldName = "mycolIsEUPortCommon"
        Me.mycolIsEUPortCommon.ImageOptions.ImageIndex = 4
        Me.mycolIsEUPortCommon.MaxWidth = 35
        Me.mycolIsEUPortCommon.MinWidth = 35
        Me.mycolIsEUPortCommon.Name = "mycolIsEUPortCommon"
        Me.mycolIsEUPortCommon.OptionsColumn.AllowEdit = False
        Me.mycolIsEUPortCommon.OptionsColumn.AllowFocus = False
        Me.mycolIsEUPortCommon.OptionsColumn.AllowMove = False
        Me.mycolIsEUPortCommon.OptionsColumn.AllowShowHide = False
        Me.mycolIsEUPortCommon.OptionsColumn.AllowSize = False
        Me.mycolIsEUPortCommon.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsEUPortCommon.OptionsColumn.FixedWidth = True
        Me.mycolIsEUPortCommon.OptionsColumn.ReadOnly = True
        Me.mycolIsEUPortCommon.OptionsColumn.TabStop = False
        Me.mycolIsEUPortCommon.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsEUPortCommon.OptionsFilter.AllowFilter = False
        Me.mycolIsEUPortCommon.ToolTip = "EU member port"
        Me.mycolIsEUPortCommon.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsEUPortCommon.Visible = True
        Me.mycolIsEUPortCommon.VisibleIndex = 0
        Me.mycolIsEUPortCommon.Width = 35
        '
        'RepositoryItemPictureEditIcon
        '
        Me.RepositoryItemPictureEditIcon.Name = "RepositoryItemPictureEditIcon"
        '
        'mycolIsEUPortToDateCommon
        '
        Me.mycolIsEUPortToDateCommon.Caption = " "
        Me.mycolIsEUPortToDateCommon.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolIsEUPortToDateCommon.FieldName = "mycolIsEUPortToDateCommon"
        Me.mycolIsEUPortToDateCommon.ImageOptions.ImageIndex = 5
        Me.mycolIsEUPortToDateCommon.MaxWidth = 35
        Me.mycolIsEUPortToDateCommon.MinWidth = 35
        Me.mycolIsEUPortToDateCommon.Name = "mycolIsEUPortToDateCommon"
        Me.mycolIsEUPortToDateCommon.OptionsColumn.AllowEdit = False
        Me.mycolIsEUPortToDateCommon.OptionsColumn.AllowFocus = False
        Me.mycolIsEUPortToDateCommon.OptionsColumn.AllowMove = False
        Me.mycolIsEUPortToDateCommon.OptionsColumn.AllowShowHide = False
        Me.mycolIsEUPortToDateCommon.OptionsColumn.AllowSize = False
        Me.mycolIsEUPortToDateCommon.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsEUPortToDateCommon.OptionsColumn.FixedWidth = True
        Me.mycolIsEUPortToDateCommon.OptionsColumn.ReadOnly = True
        Me.mycolIsEUPortToDateCommon.OptionsColumn.TabStop = False
        Me.mycolIsEUPortToDateCommon.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsEUPortToDateCommon.OptionsFilter.AllowFilter = False
        Me.mycolIsEUPortToDateCommon.ToolTip = "EU member port status changed"
        Me.mycolIsEUPortToDateCommon.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsEUPortToDateCommon.Visible = True
        Me.mycolIsEUPortToDateCommon.VisibleIndex = 1
        Me.mycolIsEUPortToDateCommon.Width = 35
        '
        'colPortNameCommon
        '
        Me.colPortNameCommon.Caption = "Port name"
        Me.colPortNameCommon.ColumnEdit = Me.RepositoryItemHyperLinkEdit
        Me.colPortNameCommon.FieldName = "PortNameCommon"
        Me.colPortNameCommon.MinWidth = 291
        Me.colPortNameCommon.Name = "colPortNameCommon"
        Me.colPortNameCommon.OptionsColumn.AllowEdit = False
        Me.colPortNameCommon.OptionsColumn.AllowFocus = False
        Me.colPortNameCommon.OptionsColumn.AllowMove = False
        Me.colPortNameCommon.OptionsColumn.AllowShowHide = False
        Me.colPortNameCommon.OptionsColumn.ReadOnly = True
        Me.colPortNameCommon.OptionsColumn.TabStop = False
        Me.colPortNameCommon.Visible = True
        Me.colPortNameCommon.VisibleIndex = 2
        Me.colPortNameCommon.Width = 503
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
        '
        'colPortCountryCommon
        '
        Me.colPortCountryCommon.Caption = "Port country"
        Me.colPortCountryCommon.FieldName = "PortCountryCommon"
        Me.colPortCountryCommon.MaxWidth = 291
        Me.colPortCountryCommon.MinWidth = 291
        Me.colPortCountryCommon.Name = "colPortCountryCommon"
        Me.colPortCountryCommon.OptionsColumn.AllowEdit = False
        Me.colPortCountryCommon.OptionsColumn.AllowFocus = False
        Me.colPortCountryCommon.OptionsColumn.AllowMove = False
        Me.colPortCountryCommon.OptionsColumn.AllowShowHide = False
        Me.colPortCountryCommon.OptionsColumn.AllowSize = False
        Me.colPortCountryCommon.OptionsColumn.FixedWidth = True
        Me.colPortCountryCommon.OptionsColumn.ReadOnly = True
        Me.colPortCountryCommon.OptionsColumn.TabStop = False
        Me.colPortCountryCommon.Visible = True
        Me.colPortCountryCommon.VisibleIndex = 3
        Me.colPortCountryCommon.Width = 291
        '
        'colPrefixCommon
        '
        Me.colPrefixCommon.Caption = "Code"
        Me.colPrefixCommon.FieldName = "PrefixCommon"
        Me.colPrefixCommon.MaxWidth = 116
        Me.colPrefixCommon.MinWidth = 116
        Me.colPrefixCommon.Name = "colPrefixCommon"
        Me.colPrefixCommon.OptionsColumn.AllowEdit = False
        Me.colPrefixCommon.OptionsColumn.AllowFocus = False
        Me.colPrefixCommon.OptionsColumn.AllowMove = False
        Me.colPrefixCommon.OptionsColumn.AllowShowHide = False
        Me.colPrefixCommon.OptionsColumn.AllowSize = False
        Me.colPrefixCommon.OptionsColumn.FixedWidth = True
        Me.colPrefixCommon.OptionsColumn.ReadOnly = True
        Me.colPrefixCommon.OptionsColumn.TabStop = False
        Me.colPrefixCommon.Visible = True
        Me.colPrefixCommon.VisibleIndex = 4
        Me.colPrefixCommon.Width = 116
        '
        'colIsEUPortCommon
        '
        Me.colIsEUPortCommon.FieldName = "IsEUPortCommon"
        Me.colIsEUPortCommon.MinWidth = 24
        Me.colIsEUPortCommon.Name = "colIsEUPortCommon"
        Me.colIsEUPortCommon.Width = 87
        '
        'colIsEUPortToDateCommon
        '
        Me.colIsEUPortToDateCommon.FieldName = "IsEUPortToDateCommon"
        Me.colIsEUPortToDateCommon.MinWidth = 24
        Me.colIsEUPortToDateCommon.Name = "colIsEUPortToDateCommon"
        Me.colIsEUPortToDateCommon.Width = 87
        '
        'colEUPortToDateCommon
        '
        Me.colEUPortToDateCommon.FieldName = "EUPortToDateCommon"
        Me.colEUPortToDateCommon.MinWidth = 24
        Me.colEUPortToDateCommon.Name = "colEUPortToDateCommon"
        Me.colEUPortToDateCommon.Width = 87
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 87
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "Printer_16_1")
        Me.imlIML.InsertImage(My.Resources.Resources.Loope_16, "Loope_16", GetType(My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Loope_16")
        Me.imlIML.Images.SetKeyName(2, "Info_32.png")
        Me.imlIML.Images.SetKeyName(3, "Empty_16.png")
        Me.imlIML.Images.SetKeyName(4, "EUFlag_16.png")
        Me.imlIML.InsertImage(My.Resources.Resources.CalendarBlue_16, "CalendarBlue_16", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "CalendarBlue_16")
        '
        'dlgLoadFilePortsList
        '
        Me.dlgLoadFilePortsList.Filter = "Ports list file (*.xls)|*.xls"
        Me.dlgLoadFilePortsList.Title = "Ports list import file"
        '
        'printsysPorts
        '
        Me.printsysPorts.Links.AddRange(New Object() {Me.PrintableComponentLinkPorts})
        '
        'PrintableComponentLinkPorts
        '
        Me.PrintableComponentLinkPorts.Component = Me.gridPorts
        Me.PrintableComponentLinkPorts.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkPorts.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkPorts.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkPorts.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkPorts.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkPorts.PrintingSystemBase = Me.printsysPorts
        Me.PrintableComponentLinkPorts.RtfReportHeader = resources.GetString("PrintableComponentLinkPorts.RtfReportHeader")
        '
        'FormAssistant1
        '
        Me.FormAssistant1.Form = Me
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxPorts)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1021, 637)
        Me.tabpanBase.TabIndex = 11
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtOK)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtImportPorts)
        Me.StackPanel2.Controls.Add(Me.cbtDelete)
        Me.StackPanel2.Controls.Add(Me.cbtEdit)
        Me.StackPanel2.Controls.Add(Me.cbtNew)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 600)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(1015, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(851, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 4
        '
        'frmPortsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1021, 637)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmPortsManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(574, 272)
        Me.Name = "frmPortsManager"
        Me.Text = "Ports manager - common database"
        Me.popmnuPorts.ResumeLayout(False)
        CType(Me.gboxPorts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxPorts.ResumeLayout(False)
        CType(Me.gridPorts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsPortBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysPorts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkPorts.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents popmnuPorts As ContextMenuStrip
    Friend WithEvents NewPort As ToolStripMenuItem
    Friend WithEvents EditPort As ToolStripMenuItem
    Friend WithEvents DeletePort As ToolStripMenuItem
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxPorts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridPorts As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemPictureEditIcon As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents ClsPortBindingSource As BindingSource
    Friend WithEvents cbtImportPorts As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dlgLoadFilePortsList As OpenFileDialog
    Friend WithEvents printsysPorts As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkPorts As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsEUPortCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsEUPortToDateCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPortNameCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPortCountryCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPrefixCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsEUPortCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsEUPortToDateCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEUPortToDateCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
End Class
