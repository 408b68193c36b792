<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEventsManager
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
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEventsManager))
        Me.colIsReadedByMe = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridEvents = New DevExpress.XtraGrid.GridControl()
        Me.advgridvMainView = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.gridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.colMyTimeGroup = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colTimeStamp = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colVesselName = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colEventType = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colEventDescription = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemHyperLinkEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colItemStamp = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colUsersInterested = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colReadedBy = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colVesselIMONo = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colEventItemStamp = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.cbtPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtShowAll = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtShowMy = New DevExpress.XtraEditors.SimpleButton()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.printsysEvents = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkEvents = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        CType(Me.gridEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.advgridvMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkEvents.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'colIsReadedByMe
        '
        Me.colIsReadedByMe.Caption = "BandedGridColumn1"
        Me.colIsReadedByMe.FieldName = "IsReadedByMe"
        Me.colIsReadedByMe.MinWidth = 24
        Me.colIsReadedByMe.Name = "colIsReadedByMe"
        Me.colIsReadedByMe.Width = 87
        '
        'gridEvents
        '
        Me.gridEvents.AllowRestoreSelectionAndFocusedRow = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabpanBase.SetColumn(Me.gridEvents, 0)
        Me.gridEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridEvents.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridEvents.Location = New System.Drawing.Point(4, 44)
        Me.gridEvents.MainView = Me.advgridvMainView
        Me.gridEvents.Margin = New System.Windows.Forms.Padding(4)
        Me.gridEvents.Name = "gridEvents"
        Me.gridEvents.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemHyperLinkEdit1})
        Me.tabpanBase.SetRow(Me.gridEvents, 1)
        Me.gridEvents.Size = New System.Drawing.Size(1071, 644)
        Me.gridEvents.TabIndex = 1
        Me.gridEvents.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.advgridvMainView})
        '
        'advgridvMainView
        '
        Me.advgridvMainView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.advgridvMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.advgridvMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.advgridvMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.advgridvMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.advgridvMainView.Appearance.Row.Options.UseBackColor = True
        Me.advgridvMainView.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.gridBand1})
        Me.advgridvMainView.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.colItemStamp, Me.colMyTimeGroup, Me.colTimeStamp, Me.colVesselName, Me.colEventType, Me.colEventDescription, Me.colEventItemStamp, Me.colVesselIMONo, Me.colUsersInterested, Me.colReadedBy, Me.colIsReadedByMe})
        Me.advgridvMainView.DetailHeight = 431
        Me.advgridvMainView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        StyleFormatCondition1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.colIsReadedByMe
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = False
        StyleFormatCondition1.Value2 = True
        Me.advgridvMainView.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1})
        Me.advgridvMainView.GridControl = Me.gridEvents
        Me.advgridvMainView.GroupCount = 1
        Me.advgridvMainView.Name = "advgridvMainView"
        Me.advgridvMainView.OptionsBehavior.AutoExpandAllGroups = True
        Me.advgridvMainView.OptionsBehavior.Editable = False
        Me.advgridvMainView.OptionsBehavior.ReadOnly = True
        Me.advgridvMainView.OptionsCustomization.AllowBandMoving = False
        Me.advgridvMainView.OptionsCustomization.AllowColumnMoving = False
        Me.advgridvMainView.OptionsCustomization.AllowGroup = False
        Me.advgridvMainView.OptionsCustomization.AllowQuickHideColumns = False
        Me.advgridvMainView.OptionsFind.AlwaysVisible = True
        Me.advgridvMainView.OptionsMenu.EnableColumnMenu = False
        Me.advgridvMainView.OptionsPrint.PrintPreview = True
        Me.advgridvMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.advgridvMainView.OptionsSelection.UseIndicatorForSelection = False
        Me.advgridvMainView.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        Me.advgridvMainView.OptionsView.ColumnAutoWidth = True
        Me.advgridvMainView.OptionsView.EnableAppearanceOddRow = True
        Me.advgridvMainView.OptionsView.ShowGroupPanel = False
        Me.advgridvMainView.OptionsView.ShowIndicator = False
        Me.advgridvMainView.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.advgridvMainView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colMyTimeGroup, DevExpress.Data.ColumnSortOrder.Descending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colTimeStamp, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'gridBand1
        '
        Me.gridBand1.Caption = "Events"
        Me.gridBand1.Columns.Add(Me.colMyTimeGroup)
        Me.gridBand1.Columns.Add(Me.colTimeStamp)
        Me.gridBand1.Columns.Add(Me.colVesselName)
        Me.gridBand1.Columns.Add(Me.colEventType)
        Me.gridBand1.Columns.Add(Me.colEventDescription)
        Me.gridBand1.Columns.Add(Me.colItemStamp)
        Me.gridBand1.Columns.Add(Me.colUsersInterested)
        Me.gridBand1.Columns.Add(Me.colReadedBy)
        Me.gridBand1.Columns.Add(Me.colVesselIMONo)
        Me.gridBand1.Columns.Add(Me.colEventItemStamp)
        Me.gridBand1.MinWidth = 1166
        Me.gridBand1.Name = "gridBand1"
        Me.gridBand1.VisibleIndex = 0
        Me.gridBand1.Width = 1255
        '
        'colMyTimeGroup
        '
        Me.colMyTimeGroup.Caption = "Time"
        Me.colMyTimeGroup.FieldName = "colMyTimeGroup"
        Me.colMyTimeGroup.MinWidth = 59
        Me.colMyTimeGroup.Name = "colMyTimeGroup"
        Me.colMyTimeGroup.OptionsColumn.FixedWidth = True
        Me.colMyTimeGroup.UnboundExpression = "Iif(GetDate([TimeStamp]) =LocalDateTimeToday(),'Today', Iif(IsThisWeek([TimeStamp"& _ 
            "]),'This week', 'Earlier'))"
        Me.colMyTimeGroup.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.colMyTimeGroup.Visible = True
        Me.colMyTimeGroup.Width = 87
        '
        'colTimeStamp
        '
        Me.colTimeStamp.AppearanceCell.Options.UseTextOptions = True
        Me.colTimeStamp.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTimeStamp.Caption = "Event date"
        Me.colTimeStamp.FieldName = "TimeStamp"
        Me.colTimeStamp.MinWidth = 105
        Me.colTimeStamp.Name = "colTimeStamp"
        Me.colTimeStamp.OptionsColumn.FixedWidth = True
        Me.colTimeStamp.Visible = True
        Me.colTimeStamp.Width = 105
        '
        'colVesselName
        '
        Me.colVesselName.Caption = "Vessel"
        Me.colVesselName.FieldName = "VesselName"
        Me.colVesselName.MinWidth = 234
        Me.colVesselName.Name = "colVesselName"
        Me.colVesselName.OptionsColumn.FixedWidth = True
        Me.colVesselName.Visible = True
        Me.colVesselName.Width = 234
        '
        'colEventType
        '
        Me.colEventType.Caption = "Event"
        Me.colEventType.FieldName = "EventName"
        Me.colEventType.MinWidth = 140
        Me.colEventType.Name = "colEventType"
        Me.colEventType.OptionsColumn.FixedWidth = True
        Me.colEventType.Visible = True
        Me.colEventType.Width = 140
        '
        'colEventDescription
        '
        Me.colEventDescription.Caption = "Event description"
        Me.colEventDescription.ColumnEdit = Me.RepositoryItemHyperLinkEdit1
        Me.colEventDescription.FieldName = "EventDescription"
        Me.colEventDescription.MinWidth = 122
        Me.colEventDescription.Name = "colEventDescription"
        Me.colEventDescription.Visible = True
        Me.colEventDescription.Width = 689
        '
        'RepositoryItemHyperLinkEdit1
        '
        Me.RepositoryItemHyperLinkEdit1.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit1.Name = "RepositoryItemHyperLinkEdit1"
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.RowIndex = 1
        Me.colItemStamp.Width = 87
        '
        'colUsersInterested
        '
        Me.colUsersInterested.Caption = "UsersInterested"
        Me.colUsersInterested.FieldName = "UsersInterested"
        Me.colUsersInterested.MinWidth = 24
        Me.colUsersInterested.Name = "colUsersInterested"
        Me.colUsersInterested.RowIndex = 1
        Me.colUsersInterested.Width = 132
        '
        'colReadedBy
        '
        Me.colReadedBy.Caption = "ReadedBy"
        Me.colReadedBy.FieldName = "ReadedBy"
        Me.colReadedBy.MinWidth = 24
        Me.colReadedBy.Name = "colReadedBy"
        Me.colReadedBy.RowIndex = 1
        Me.colReadedBy.Width = 90
        '
        'colVesselIMONo
        '
        Me.colVesselIMONo.Caption = "VesselIMONo"
        Me.colVesselIMONo.FieldName = "VesselIMONo"
        Me.colVesselIMONo.MinWidth = 234
        Me.colVesselIMONo.Name = "colVesselIMONo"
        Me.colVesselIMONo.RowIndex = 1
        Me.colVesselIMONo.Width = 368
        '
        'colEventItemStamp
        '
        Me.colEventItemStamp.Caption = "EventItemStamp"
        Me.colEventItemStamp.FieldName = "EventItemStamp"
        Me.colEventItemStamp.MinWidth = 875
        Me.colEventItemStamp.Name = "colEventItemStamp"
        Me.colEventItemStamp.RowIndex = 2
        Me.colEventItemStamp.Width = 1191
        '
        'cbtPrint
        '
        Me.cbtPrint.ImageOptions.Image = CType(resources.GetObject("cbtPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtPrint.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtPrint.Location = New System.Drawing.Point(200, 3)
        Me.cbtPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrint.Name = "cbtPrint"
        Me.cbtPrint.Size = New System.Drawing.Size(29, 27)
        Me.cbtPrint.TabIndex = 4
        Me.cbtPrint.ToolTip = "Print events list"
        Me.cbtPrint.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtHelp
        '
        Me.cbtHelp.AllowFocus = False
        Me.cbtHelp.ImageOptions.Image = CType(resources.GetObject("cbtHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtHelp.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtHelp.Location = New System.Drawing.Point(237, 3)
        Me.cbtHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtHelp.Name = "cbtHelp"
        Me.cbtHelp.Size = New System.Drawing.Size(29, 27)
        Me.cbtHelp.TabIndex = 3
        Me.cbtHelp.ToolTip = "Display context help"
        '
        'cbtShowAll
        '
        Me.cbtShowAll.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtShowAll.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtShowAll.Location = New System.Drawing.Point(4, 3)
        Me.cbtShowAll.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowAll.Name = "cbtShowAll"
        Me.cbtShowAll.Size = New System.Drawing.Size(90, 27)
        Me.cbtShowAll.TabIndex = 22
        Me.cbtShowAll.Text = "Show all"
        Me.cbtShowAll.ToolTip = "Show all events for all users"
        Me.cbtShowAll.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtShowMy
        '
        Me.cbtShowMy.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtShowMy.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtShowMy.Location = New System.Drawing.Point(102, 3)
        Me.cbtShowMy.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowMy.Name = "cbtShowMy"
        Me.cbtShowMy.Size = New System.Drawing.Size(90, 27)
        Me.cbtShowMy.TabIndex = 23
        Me.cbtShowMy.Text = "Show my"
        Me.cbtShowMy.ToolTip = "Show events for current user"
        Me.cbtShowMy.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'ttInfo
        '
        Me.ttInfo.AutoPopDelay = 5000
        Me.ttInfo.InitialDelay = 2000
        Me.ttInfo.ReshowDelay = 100
        Me.ttInfo.ShowAlways = True
        '
        'printsysEvents
        '
        Me.printsysEvents.Links.AddRange(New Object() {Me.PrintableComponentLinkEvents})
        '
        'PrintableComponentLinkEvents
        '
        Me.PrintableComponentLinkEvents.Component = Me.gridEvents
        '
        '
        '
        Me.PrintableComponentLinkEvents.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkEvents.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkEvents.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_120x24, "VOYAGER_120x24", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkEvents.ImageCollection.Images.SetKeyName(0, "VOYAGER_120x24")
        Me.PrintableComponentLinkEvents.Landscape = True
        Me.PrintableComponentLinkEvents.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkEvents.PrintingSystemBase = Me.printsysEvents
        Me.PrintableComponentLinkEvents.RtfReportHeader = resources.GetString("PrintableComponentLinkEvents.RtfReportHeader")
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Controls.Add(Me.gridEvents)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1079, 692)
        Me.tabpanBase.TabIndex = 24
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtShowAll)
        Me.StackPanel2.Controls.Add(Me.cbtShowMy)
        Me.StackPanel2.Controls.Add(Me.cbtPrint)
        Me.StackPanel2.Controls.Add(Me.cbtHelp)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.Location = New System.Drawing.Point(3, 3)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 0)
        Me.StackPanel2.Size = New System.Drawing.Size(1073, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'frmEventsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1079, 692)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmEventsManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1081, 605)
        Me.Name = "frmEventsManager"
        Me.Text = "Events"
        CType(Me.gridEvents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.advgridvMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysEvents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkEvents.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gridEvents As DevExpress.XtraGrid.GridControl
    Friend WithEvents advgridvMainView As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
    Friend WithEvents colVesselName As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colEventType As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colUsersInterested As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colTimeStamp As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colReadedBy As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colEventDescription As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colVesselIMONo As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colEventItemStamp As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Private WithEvents cbtPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtShowAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtShowMy As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents printsysEvents As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkEvents As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents colMyTimeGroup As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents gridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents RepositoryItemHyperLinkEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents colIsReadedByMe As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
End Class
