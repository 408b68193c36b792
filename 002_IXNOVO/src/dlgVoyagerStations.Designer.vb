<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class dlgVoyagerStations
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
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gridVoyagerStations = New DevExpress.XtraGrid.GridControl()
        Me.ClsVoyagerStationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gviewVoyagerStations = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTimeStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStationNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVersionMajor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVersionMinor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVersionNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVesselsConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.gridVoyagerStations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsVoyagerStationBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewVoyagerStations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbtCancel
        '
        Me.cbtCancel.Location = New System.Drawing.Point(622, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 3
        Me.cbtCancel.Text = "Close"
        '
        'gridVoyagerStations
        '
        Me.tabpanBase.SetColumn(Me.gridVoyagerStations, 0)
        Me.gridVoyagerStations.DataSource = Me.ClsVoyagerStationBindingSource
        Me.gridVoyagerStations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVoyagerStations.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridVoyagerStations.Location = New System.Drawing.Point(4, 4)
        Me.gridVoyagerStations.MainView = Me.gviewVoyagerStations
        Me.gridVoyagerStations.Margin = New System.Windows.Forms.Padding(4)
        Me.gridVoyagerStations.Name = "gridVoyagerStations"
        Me.tabpanBase.SetRow(Me.gridVoyagerStations, 0)
        Me.gridVoyagerStations.Size = New System.Drawing.Size(709, 556)
        Me.gridVoyagerStations.TabIndex = 4
        Me.gridVoyagerStations.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewVoyagerStations})
        '
        'ClsVoyagerStationBindingSource
        '
        Me.ClsVoyagerStationBindingSource.DataSource = GetType(IXNOVO.clsVoyagerStation)
        '
        'gviewVoyagerStations
        '
        Me.gviewVoyagerStations.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colTimeStamp, Me.colStationNumber, Me.colVersionMajor, Me.colVersionMinor, Me.colVersionNumber, Me.colVesselsConnectionString})
        Me.gviewVoyagerStations.DetailHeight = 431
        Me.gviewVoyagerStations.GridControl = Me.gridVoyagerStations
        Me.gviewVoyagerStations.Name = "gviewVoyagerStations"
        Me.gviewVoyagerStations.OptionsView.ShowIndicator = False
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MaxWidth = 87
        Me.colItemStamp.MinWidth = 87
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 87
        '
        'colTimeStamp
        '
        Me.colTimeStamp.Caption = "Last logged in"
        Me.colTimeStamp.FieldName = "TimeStamp"
        Me.colTimeStamp.MaxWidth = 140
        Me.colTimeStamp.MinWidth = 140
        Me.colTimeStamp.Name = "colTimeStamp"
        Me.colTimeStamp.OptionsColumn.AllowEdit = False
        Me.colTimeStamp.OptionsColumn.AllowFocus = False
        Me.colTimeStamp.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTimeStamp.OptionsColumn.AllowMove = False
        Me.colTimeStamp.OptionsColumn.AllowSize = False
        Me.colTimeStamp.OptionsColumn.ReadOnly = True
        Me.colTimeStamp.Visible = True
        Me.colTimeStamp.VisibleIndex = 0
        Me.colTimeStamp.Width = 140
        '
        'colStationNumber
        '
        Me.colStationNumber.Caption = "Voyager station"
        Me.colStationNumber.FieldName = "StationNumber"
        Me.colStationNumber.MinWidth = 140
        Me.colStationNumber.Name = "colStationNumber"
        Me.colStationNumber.OptionsColumn.AllowEdit = False
        Me.colStationNumber.OptionsColumn.AllowFocus = False
        Me.colStationNumber.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colStationNumber.OptionsColumn.AllowMove = False
        Me.colStationNumber.OptionsColumn.AllowSize = False
        Me.colStationNumber.OptionsColumn.ReadOnly = True
        Me.colStationNumber.Visible = True
        Me.colStationNumber.VisibleIndex = 1
        Me.colStationNumber.Width = 140
        '
        'colVersionMajor
        '
        Me.colVersionMajor.AppearanceCell.Options.UseTextOptions = True
        Me.colVersionMajor.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colVersionMajor.AppearanceHeader.Options.UseTextOptions = True
        Me.colVersionMajor.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colVersionMajor.Caption = "Version"
        Me.colVersionMajor.FieldName = "VersionMajor"
        Me.colVersionMajor.MaxWidth = 87
        Me.colVersionMajor.MinWidth = 87
        Me.colVersionMajor.Name = "colVersionMajor"
        Me.colVersionMajor.OptionsColumn.AllowEdit = False
        Me.colVersionMajor.OptionsColumn.AllowFocus = False
        Me.colVersionMajor.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colVersionMajor.OptionsColumn.AllowMove = False
        Me.colVersionMajor.OptionsColumn.AllowSize = False
        Me.colVersionMajor.OptionsColumn.ReadOnly = True
        Me.colVersionMajor.Visible = True
        Me.colVersionMajor.VisibleIndex = 2
        Me.colVersionMajor.Width = 87
        '
        'colVersionMinor
        '
        Me.colVersionMinor.AppearanceCell.Options.UseTextOptions = True
        Me.colVersionMinor.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colVersionMinor.AppearanceHeader.Options.UseTextOptions = True
        Me.colVersionMinor.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colVersionMinor.Caption = "Revision"
        Me.colVersionMinor.FieldName = "VersionMinor"
        Me.colVersionMinor.MaxWidth = 87
        Me.colVersionMinor.MinWidth = 87
        Me.colVersionMinor.Name = "colVersionMinor"
        Me.colVersionMinor.OptionsColumn.AllowEdit = False
        Me.colVersionMinor.OptionsColumn.AllowFocus = False
        Me.colVersionMinor.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colVersionMinor.OptionsColumn.AllowMove = False
        Me.colVersionMinor.OptionsColumn.AllowSize = False
        Me.colVersionMinor.OptionsColumn.ReadOnly = True
        Me.colVersionMinor.Visible = True
        Me.colVersionMinor.VisibleIndex = 3
        Me.colVersionMinor.Width = 87
        '
        'colVersionNumber
        '
        Me.colVersionNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colVersionNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colVersionNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colVersionNumber.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colVersionNumber.Caption = "Version count"
        Me.colVersionNumber.FieldName = "VersionNumber"
        Me.colVersionNumber.MaxWidth = 87
        Me.colVersionNumber.MinWidth = 87
        Me.colVersionNumber.Name = "colVersionNumber"
        Me.colVersionNumber.OptionsColumn.AllowEdit = False
        Me.colVersionNumber.OptionsColumn.AllowFocus = False
        Me.colVersionNumber.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colVersionNumber.OptionsColumn.AllowMove = False
        Me.colVersionNumber.OptionsColumn.AllowSize = False
        Me.colVersionNumber.OptionsColumn.ReadOnly = True
        Me.colVersionNumber.Visible = True
        Me.colVersionNumber.VisibleIndex = 4
        Me.colVersionNumber.Width = 87
        '
        'colVesselsConnectionString
        '
        Me.colVesselsConnectionString.FieldName = "VesselsConnectionString"
        Me.colVesselsConnectionString.MinWidth = 24
        Me.colVesselsConnectionString.Name = "colVesselsConnectionString"
        Me.colVesselsConnectionString.Width = 87
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.gridVoyagerStations)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(717, 614)
        Me.tabpanBase.TabIndex = 5
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 564)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(717, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'dlgVoyagerStations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(717, 614)
        Me.Controls.Add(Me.tabpanBase)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgVoyagerStations"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Voyager stations"
        CType(Me.gridVoyagerStations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsVoyagerStationBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewVoyagerStations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gridVoyagerStations As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewVoyagerStations As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ClsVoyagerStationBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTimeStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStationNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVersionMajor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVersionMinor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVersionNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVesselsConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
