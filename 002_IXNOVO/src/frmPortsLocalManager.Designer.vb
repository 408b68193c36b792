<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPortsLocalManager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPortsLocalManager))
        Me.gboxPorts = New DevExpress.XtraEditors.GroupControl()
        Me.gridPortsCommon = New DevExpress.XtraGrid.GridControl()
        Me.gviewMainViewCommon = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolIsEUPortCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolIsEUPortToDateCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPortNameCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPortCountryCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPrefixCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsEUPortCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsEUPortToDateCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEUPortToDateCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionStringCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cbtRemoveFromLocal = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtAddToLocal = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxPortsLocal = New DevExpress.XtraEditors.GroupControl()
        Me.gridPortsLocal = New DevExpress.XtraGrid.GridControl()
        Me.gviewMainViewLocal = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStampLocal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolIsEUPortLocal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolIsEUPortToDateLocal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPortNameLocal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPortCountryLocal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPrefixLocal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsEUPortLocal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsEUPortToDateLocal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEUPortToDateLocal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionStringLocal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.cbtHelp = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.gboxPorts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxPorts.SuspendLayout()
        CType(Me.gridPortsCommon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainViewCommon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxPortsLocal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxPortsLocal.SuspendLayout()
        CType(Me.gridPortsLocal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainViewLocal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxPorts
        '
        Me.gboxPorts.CaptionImageOptions.Image = My.Resources.Resources.Forklift_16
        Me.TablePanel1.SetColumn(Me.gboxPorts, 0)
        Me.gboxPorts.Controls.Add(Me.gridPortsCommon)
        Me.gboxPorts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxPorts.Location = New System.Drawing.Point(4, 4)
        Me.gboxPorts.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxPorts.Name = "gboxPorts"
        Me.TablePanel1.SetRow(Me.gboxPorts, 0)
        Me.gboxPorts.Size = New System.Drawing.Size(436, 582)
        Me.gboxPorts.TabIndex = 4
        Me.gboxPorts.Text = "Ports - common database"
        '
        'gridPortsCommon
        '
        Me.gridPortsCommon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridPortsCommon.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridPortsCommon.Location = New System.Drawing.Point(2, 28)
        Me.gridPortsCommon.MainView = Me.gviewMainViewCommon
        Me.gridPortsCommon.Margin = New System.Windows.Forms.Padding(4)
        Me.gridPortsCommon.Name = "gridPortsCommon"
        Me.gridPortsCommon.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEditIcon})
        Me.gridPortsCommon.Size = New System.Drawing.Size(432, 552)
        Me.gridPortsCommon.TabIndex = 0
        Me.gridPortsCommon.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewCommon})
        '
        'gviewMainViewCommon
        '
        Me.gviewMainViewCommon.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainViewCommon.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainViewCommon.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainViewCommon.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainViewCommon.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.mycolIsEUPortCommon, Me.mycolIsEUPortToDateCommon, Me.colPortNameCommon, Me.colPortCountryCommon, Me.colPrefixCommon, Me.colIsEUPortCommon, Me.colIsEUPortToDateCommon, Me.colEUPortToDateCommon, Me.colConnectionStringCommon})
        Me.gviewMainViewCommon.DetailHeight = 431
        Me.gviewMainViewCommon.GridControl = Me.gridPortsCommon
        Me.gviewMainViewCommon.Images = Me.imlIML
        Me.gviewMainViewCommon.Name = "gviewMainViewCommon"
        Me.gviewMainViewCommon.OptionsBehavior.Editable = False
        Me.gviewMainViewCommon.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewCommon.OptionsFind.AlwaysVisible = True
        Me.gviewMainViewCommon.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainViewCommon.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewCommon.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewCommon.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewCommon.OptionsView.ShowIndicator = False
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
        'colConnectionStringCommon
        '
        Me.colConnectionStringCommon.FieldName = "ConnectionString"
        Me.colConnectionStringCommon.MinWidth = 24
        Me.colConnectionStringCommon.Name = "colConnectionStringCommon"
        Me.colConnectionStringCommon.Width = 87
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
        Me.imlIML.InsertImage(My.Resources.Resources.Arr_Green_Right_16, "Arr_Green_Right_16", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "Arr_Green_Right_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Arr_Red_Left_16, "Arr_Red_Left_16", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "Arr_Red_Left_16")
        '
        'cbtRemoveFromLocal
        '
        Me.TablePanel2.SetColumn(Me.cbtRemoveFromLocal, 0)
        Me.cbtRemoveFromLocal.ImageOptions.ImageIndex = 7
        Me.cbtRemoveFromLocal.ImageOptions.ImageList = Me.imlIML
        Me.cbtRemoveFromLocal.Location = New System.Drawing.Point(3, 294)
        Me.cbtRemoveFromLocal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtRemoveFromLocal.Name = "cbtRemoveFromLocal"
        Me.TablePanel2.SetRow(Me.cbtRemoveFromLocal, 2)
        Me.cbtRemoveFromLocal.Size = New System.Drawing.Size(120, 26)
        Me.cbtRemoveFromLocal.TabIndex = 2
        Me.cbtRemoveFromLocal.Text = "Remove port"
        '
        'cbtAddToLocal
        '
        Me.TablePanel2.SetColumn(Me.cbtAddToLocal, 0)
        Me.cbtAddToLocal.ImageOptions.ImageIndex = 6
        Me.cbtAddToLocal.ImageOptions.ImageList = Me.imlIML
        Me.cbtAddToLocal.Location = New System.Drawing.Point(3, 264)
        Me.cbtAddToLocal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtAddToLocal.Name = "cbtAddToLocal"
        Me.TablePanel2.SetRow(Me.cbtAddToLocal, 1)
        Me.cbtAddToLocal.Size = New System.Drawing.Size(120, 26)
        Me.cbtAddToLocal.TabIndex = 1
        Me.cbtAddToLocal.Text = "Add port"
        '
        'gboxPortsLocal
        '
        Me.gboxPortsLocal.CaptionImageOptions.Image = My.Resources.Resources.Forklift_16
        Me.TablePanel1.SetColumn(Me.gboxPortsLocal, 2)
        Me.gboxPortsLocal.Controls.Add(Me.gridPortsLocal)
        Me.gboxPortsLocal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxPortsLocal.Location = New System.Drawing.Point(579, 4)
        Me.gboxPortsLocal.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxPortsLocal.Name = "gboxPortsLocal"
        Me.TablePanel1.SetRow(Me.gboxPortsLocal, 0)
        Me.gboxPortsLocal.Size = New System.Drawing.Size(436, 582)
        Me.gboxPortsLocal.TabIndex = 5
        Me.gboxPortsLocal.Text = "Ports - local database"
        '
        'gridPortsLocal
        '
        Me.gridPortsLocal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridPortsLocal.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridPortsLocal.Location = New System.Drawing.Point(2, 28)
        Me.gridPortsLocal.MainView = Me.gviewMainViewLocal
        Me.gridPortsLocal.Margin = New System.Windows.Forms.Padding(4)
        Me.gridPortsLocal.Name = "gridPortsLocal"
        Me.gridPortsLocal.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit1})
        Me.gridPortsLocal.Size = New System.Drawing.Size(432, 552)
        Me.gridPortsLocal.TabIndex = 0
        Me.gridPortsLocal.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewLocal})
        '
        'gviewMainViewLocal
        '
        Me.gviewMainViewLocal.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainViewLocal.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainViewLocal.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainViewLocal.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainViewLocal.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStampLocal, Me.mycolIsEUPortLocal, Me.mycolIsEUPortToDateLocal, Me.colPortNameLocal, Me.colPortCountryLocal, Me.colPrefixLocal, Me.colIsEUPortLocal, Me.colIsEUPortToDateLocal, Me.colEUPortToDateLocal, Me.colConnectionStringLocal})
        Me.gviewMainViewLocal.DetailHeight = 431
        Me.gviewMainViewLocal.GridControl = Me.gridPortsLocal
        Me.gviewMainViewLocal.Images = Me.imlIML
        Me.gviewMainViewLocal.Name = "gviewMainViewLocal"
        Me.gviewMainViewLocal.OptionsBehavior.Editable = False
        Me.gviewMainViewLocal.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewLocal.OptionsFind.AlwaysVisible = True
        Me.gviewMainViewLocal.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainViewLocal.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewLocal.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewLocal.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewLocal.OptionsView.ShowIndicator = False
        '
        'colItemStampLocal
        '
        Me.colItemStampLocal.FieldName = "ItemStamp"
        Me.colItemStampLocal.MinWidth = 24
        Me.colItemStampLocal.Name = "colItemStampLocal"
        Me.colItemStampLocal.Width = 87
        '
        'mycolIsEUPortLocal
        '
        Me.mycolIsEUPortLocal.Caption = " "
        Me.mycolIsEUPortLocal.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolIsEUPortLocal.FieldName = "mycolIsEUPortLocal"
        Me.mycolIsEUPortLocal.ImageOptions.ImageIndex = 4
        Me.mycolIsEUPortLocal.MaxWidth = 35
        Me.mycolIsEUPortLocal.MinWidth = 35
        Me.mycolIsEUPortLocal.Name = "mycolIsEUPortLocal"
        Me.mycolIsEUPortLocal.OptionsColumn.AllowEdit = False
        Me.mycolIsEUPortLocal.OptionsColumn.AllowFocus = False
        Me.mycolIsEUPortLocal.OptionsColumn.AllowMove = False
        Me.mycolIsEUPortLocal.OptionsColumn.AllowShowHide = False
        Me.mycolIsEUPortLocal.OptionsColumn.AllowSize = False
        Me.mycolIsEUPortLocal.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsEUPortLocal.OptionsColumn.FixedWidth = True
        Me.mycolIsEUPortLocal.OptionsColumn.ReadOnly = True
        Me.mycolIsEUPortLocal.OptionsColumn.TabStop = False
        Me.mycolIsEUPortLocal.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsEUPortLocal.OptionsFilter.AllowFilter = False
        Me.mycolIsEUPortLocal.ToolTip = "EU member port"
        Me.mycolIsEUPortLocal.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsEUPortLocal.Visible = True
        Me.mycolIsEUPortLocal.VisibleIndex = 0
        Me.mycolIsEUPortLocal.Width = 35
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        '
        'mycolIsEUPortToDateLocal
        '
        Me.mycolIsEUPortToDateLocal.Caption = " "
        Me.mycolIsEUPortToDateLocal.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolIsEUPortToDateLocal.FieldName = "mycolIsEUPortToDateLocal"
        Me.mycolIsEUPortToDateLocal.ImageOptions.ImageIndex = 5
        Me.mycolIsEUPortToDateLocal.MaxWidth = 35
        Me.mycolIsEUPortToDateLocal.MinWidth = 35
        Me.mycolIsEUPortToDateLocal.Name = "mycolIsEUPortToDateLocal"
        Me.mycolIsEUPortToDateLocal.OptionsColumn.AllowEdit = False
        Me.mycolIsEUPortToDateLocal.OptionsColumn.AllowFocus = False
        Me.mycolIsEUPortToDateLocal.OptionsColumn.AllowMove = False
        Me.mycolIsEUPortToDateLocal.OptionsColumn.AllowShowHide = False
        Me.mycolIsEUPortToDateLocal.OptionsColumn.AllowSize = False
        Me.mycolIsEUPortToDateLocal.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsEUPortToDateLocal.OptionsColumn.FixedWidth = True
        Me.mycolIsEUPortToDateLocal.OptionsColumn.ReadOnly = True
        Me.mycolIsEUPortToDateLocal.OptionsColumn.TabStop = False
        Me.mycolIsEUPortToDateLocal.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsEUPortToDateLocal.OptionsFilter.AllowFilter = False
        Me.mycolIsEUPortToDateLocal.ToolTip = "EU member port status changed"
        Me.mycolIsEUPortToDateLocal.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsEUPortToDateLocal.Visible = True
        Me.mycolIsEUPortToDateLocal.VisibleIndex = 1
        Me.mycolIsEUPortToDateLocal.Width = 35
        '
        'colPortNameLocal
        '
        Me.colPortNameLocal.Caption = "Port name"
        Me.colPortNameLocal.FieldName = "PortNameLocal"
        Me.colPortNameLocal.MinWidth = 291
        Me.colPortNameLocal.Name = "colPortNameLocal"
        Me.colPortNameLocal.OptionsColumn.AllowEdit = False
        Me.colPortNameLocal.OptionsColumn.AllowFocus = False
        Me.colPortNameLocal.OptionsColumn.AllowMove = False
        Me.colPortNameLocal.OptionsColumn.AllowShowHide = False
        Me.colPortNameLocal.OptionsColumn.ReadOnly = True
        Me.colPortNameLocal.OptionsColumn.TabStop = False
        Me.colPortNameLocal.Visible = True
        Me.colPortNameLocal.VisibleIndex = 2
        Me.colPortNameLocal.Width = 503
        '
        'colPortCountryLocal
        '
        Me.colPortCountryLocal.Caption = "Port country"
        Me.colPortCountryLocal.FieldName = "PortCountryLocal"
        Me.colPortCountryLocal.MaxWidth = 291
        Me.colPortCountryLocal.MinWidth = 291
        Me.colPortCountryLocal.Name = "colPortCountryLocal"
        Me.colPortCountryLocal.OptionsColumn.AllowEdit = False
        Me.colPortCountryLocal.OptionsColumn.AllowFocus = False
        Me.colPortCountryLocal.OptionsColumn.AllowMove = False
        Me.colPortCountryLocal.OptionsColumn.AllowShowHide = False
        Me.colPortCountryLocal.OptionsColumn.AllowSize = False
        Me.colPortCountryLocal.OptionsColumn.FixedWidth = True
        Me.colPortCountryLocal.OptionsColumn.ReadOnly = True
        Me.colPortCountryLocal.OptionsColumn.TabStop = False
        Me.colPortCountryLocal.Visible = True
        Me.colPortCountryLocal.VisibleIndex = 3
        Me.colPortCountryLocal.Width = 291
        '
        'colPrefixLocal
        '
        Me.colPrefixLocal.Caption = "Code"
        Me.colPrefixLocal.FieldName = "PortPrefixLocal"
        Me.colPrefixLocal.MaxWidth = 116
        Me.colPrefixLocal.MinWidth = 116
        Me.colPrefixLocal.Name = "colPrefixLocal"
        Me.colPrefixLocal.OptionsColumn.AllowEdit = False
        Me.colPrefixLocal.OptionsColumn.AllowFocus = False
        Me.colPrefixLocal.OptionsColumn.AllowMove = False
        Me.colPrefixLocal.OptionsColumn.AllowShowHide = False
        Me.colPrefixLocal.OptionsColumn.AllowSize = False
        Me.colPrefixLocal.OptionsColumn.FixedWidth = True
        Me.colPrefixLocal.OptionsColumn.ReadOnly = True
        Me.colPrefixLocal.OptionsColumn.TabStop = False
        Me.colPrefixLocal.Visible = True
        Me.colPrefixLocal.VisibleIndex = 4
        Me.colPrefixLocal.Width = 116
        '
        'colIsEUPortLocal
        '
        Me.colIsEUPortLocal.FieldName = "IsEUPortLocal"
        Me.colIsEUPortLocal.MinWidth = 24
        Me.colIsEUPortLocal.Name = "colIsEUPortLocal"
        Me.colIsEUPortLocal.Width = 87
        '
        'colIsEUPortToDateLocal
        '
        Me.colIsEUPortToDateLocal.FieldName = "IsEUPortToDateLocal"
        Me.colIsEUPortToDateLocal.MinWidth = 24
        Me.colIsEUPortToDateLocal.Name = "colIsEUPortToDateLocal"
        Me.colIsEUPortToDateLocal.Width = 87
        '
        'colEUPortToDateLocal
        '
        Me.colEUPortToDateLocal.FieldName = "EUPortToDateLocal"
        Me.colEUPortToDateLocal.MinWidth = 24
        Me.colEUPortToDateLocal.Name = "colEUPortToDateLocal"
        Me.colEUPortToDateLocal.Width = 87
        '
        'colConnectionStringLocal
        '
        Me.colConnectionStringLocal.FieldName = "ConnectionString"
        Me.colConnectionStringLocal.MinWidth = 24
        Me.colConnectionStringLocal.Name = "colConnectionStringLocal"
        Me.colConnectionStringLocal.Width = 87
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(854, 3)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(78, 28)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(938, 3)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(78, 28)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1025, 636)
        Me.tabpanBase.TabIndex = 12
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 131.8001!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxPortsLocal)
        Me.TablePanel1.Controls.Add(Me.gboxPorts)
        Me.TablePanel1.Controls.Add(Me.TablePanel2)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(3, 3)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 0)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(1019, 590)
        Me.TablePanel1.TabIndex = 1
        '
        'TablePanel2
        '
        Me.TablePanel1.SetColumn(Me.TablePanel2, 1)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel2.Controls.Add(Me.cbtRemoveFromLocal)
        Me.TablePanel2.Controls.Add(Me.cbtAddToLocal)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(447, 3)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel1.SetRow(Me.TablePanel2, 0)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 30.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 30.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(126, 584)
        Me.TablePanel2.TabIndex = 0
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtCancel)
        Me.StackPanel2.Controls.Add(Me.cbtOK)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtHelp)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 599)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(1019, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(773, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 2
        '
        'cbtHelp
        '
        Me.cbtHelp.AllowFocus = False
        Me.cbtHelp.ImageOptions.Image = CType(resources.GetObject("cbtHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtHelp.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtHelp.Location = New System.Drawing.Point(737, 2)
        Me.cbtHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtHelp.Name = "cbtHelp"
        Me.cbtHelp.Size = New System.Drawing.Size(29, 29)
        Me.cbtHelp.TabIndex = 13
        Me.cbtHelp.ToolTip = "Display context help"
        '
        'frmPortsLocalManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1025, 636)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmPortsLocalManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(861, 481)
        Me.Name = "frmPortsLocalManager"
        Me.Text = "Ports manager - vessel's database"
        CType(Me.gboxPorts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxPorts.ResumeLayout(False)
        CType(Me.gridPortsCommon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainViewCommon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxPortsLocal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxPortsLocal.ResumeLayout(False)
        CType(Me.gridPortsLocal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainViewLocal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxPorts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridPortsCommon As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainViewCommon As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsEUPortCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEditIcon As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents mycolIsEUPortToDateCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPortNameCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPortCountryCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPrefixCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsEUPortCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsEUPortToDateCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEUPortToDateCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionStringCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gboxPortsLocal As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridPortsLocal As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainViewLocal As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colItemStampLocal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsEUPortLocal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents mycolIsEUPortToDateLocal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPortNameLocal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPortCountryLocal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPrefixLocal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsEUPortLocal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsEUPortToDateLocal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEUPortToDateLocal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionStringLocal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents cbtRemoveFromLocal As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtAddToLocal As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents cbtHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
End Class
