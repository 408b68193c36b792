<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repMegatestTestMetod
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides Dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the designer
    'It can be modified using the designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(repMegatestTestMetod))
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.WinControlContainer2 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.gridMegatestCodes = New DevExpress.XtraGrid.GridControl()
        Me.gviewMainViewMegatestCodes = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAutomationCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAutomationCodeDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVesselsConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.WinControlContainer1 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.gridJobLayouts = New DevExpress.XtraGrid.GridControl()
        Me.gviewMainViewJobLayouts = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLayoutCodeName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLayoutTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.mycolPeriodType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPeriod = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAPNCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDepartment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIncharged = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPeriodType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRunHoursAlert = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdvancedReport = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.detlblHeader = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageBreak3 = New DevExpress.XtraReports.UI.XRPageBreak()
        Me.detrtfReportingProcedure = New DevExpress.XtraReports.UI.XRRichText()
        Me.XrPageBreak1 = New DevExpress.XtraReports.UI.XRPageBreak()
        Me.detlblPrintDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblVesselName = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.headlblVesselName = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPictureBox1 = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.XrPageInfo2 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.fotlblCreatedBy = New DevExpress.XtraReports.UI.XRLabel()
        CType(Me.gridMegatestCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainViewMegatestCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridJobLayouts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainViewJobLayouts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detrtfReportingProcedure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.WinControlContainer2, Me.XrLabel2, Me.WinControlContainer1, Me.detlblHeader, Me.XrPageBreak3, Me.detrtfReportingProcedure, Me.XrPageBreak1, Me.detlblPrintDate, Me.detlblVesselName, Me.XrLabel1})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 2858.358!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'WinControlContainer2
        '
        Me.WinControlContainer2.Dpi = 254.0!
        Me.WinControlContainer2.LocationFloat = New DevExpress.Utils.PointFloat(0.0007266998!, 2690.0!)
        Me.WinControlContainer2.Name = "WinControlContainer2"
        Me.WinControlContainer2.SizeF = New System.Drawing.SizeF(2710.999!, 168.3579!)
        Me.WinControlContainer2.WinControl = Me.gridMegatestCodes
        '
        'gridMegatestCodes
        '
        Me.gridMegatestCodes.Location = New System.Drawing.Point(0, 0)
        Me.gridMegatestCodes.MainView = Me.gviewMainViewMegatestCodes
        Me.gridMegatestCodes.Name = "gridMegatestCodes"
        Me.gridMegatestCodes.Size = New System.Drawing.Size(1025, 64)
        Me.gridMegatestCodes.TabIndex = 1
        Me.gridMegatestCodes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewMegatestCodes})
        '
        'gviewMainViewMegatestCodes
        '
        Me.gviewMainViewMegatestCodes.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainViewMegatestCodes.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainViewMegatestCodes.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainViewMegatestCodes.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainViewMegatestCodes.AppearancePrint.HeaderPanel.Font = New System.Drawing.Font(New System.Drawing.FontFamily("Tahoma"), 8.25!, System.Drawing.FontStyle.Bold)
        Me.gviewMainViewMegatestCodes.AppearancePrint.HeaderPanel.Options.UseFont = True
        Me.gviewMainViewMegatestCodes.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.colAutomationCode, Me.colAutomationCodeDescription, Me.colVesselsConnectionString})
        Me.gviewMainViewMegatestCodes.GridControl = Me.gridMegatestCodes
        Me.gviewMainViewMegatestCodes.Name = "gviewMainViewMegatestCodes"
        Me.gviewMainViewMegatestCodes.OptionsBehavior.Editable = False
        Me.gviewMainViewMegatestCodes.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewMegatestCodes.OptionsFind.AlwaysVisible = True
        Me.gviewMainViewMegatestCodes.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainViewMegatestCodes.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainViewMegatestCodes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewMegatestCodes.OptionsSelection.UseIndicatorForSelection = False
        Me.gviewMainViewMegatestCodes.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewMegatestCodes.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewMegatestCodes.OptionsView.ShowIndicator = False
        '
        'GridColumn1
        '
        Me.GridColumn1.FieldName = "ItemStamp"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.FieldName = "IsDeleted"
        Me.GridColumn2.Name = "GridColumn2"
        '
        'colAutomationCode
        '
        Me.colAutomationCode.AppearanceCell.Options.UseTextOptions = True
        Me.colAutomationCode.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAutomationCode.AppearanceHeader.Options.UseTextOptions = True
        Me.colAutomationCode.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAutomationCode.Caption = "Megatest code"
        Me.colAutomationCode.FieldName = "AutomationCode"
        Me.colAutomationCode.MaxWidth = 200
        Me.colAutomationCode.MinWidth = 100
        Me.colAutomationCode.Name = "colAutomationCode"
        Me.colAutomationCode.OptionsColumn.AllowEdit = False
        Me.colAutomationCode.OptionsColumn.AllowFocus = False
        Me.colAutomationCode.OptionsColumn.AllowMove = False
        Me.colAutomationCode.OptionsColumn.FixedWidth = True
        Me.colAutomationCode.OptionsColumn.ReadOnly = True
        Me.colAutomationCode.Visible = True
        Me.colAutomationCode.VisibleIndex = 0
        Me.colAutomationCode.Width = 100
        '
        'colAutomationCodeDescription
        '
        Me.colAutomationCodeDescription.Caption = "Megatest code description"
        Me.colAutomationCodeDescription.FieldName = "AutomationCodeDescription"
        Me.colAutomationCodeDescription.Name = "colAutomationCodeDescription"
        Me.colAutomationCodeDescription.OptionsColumn.AllowEdit = False
        Me.colAutomationCodeDescription.OptionsColumn.AllowFocus = False
        Me.colAutomationCodeDescription.OptionsColumn.AllowMove = False
        Me.colAutomationCodeDescription.OptionsColumn.AllowSize = False
        Me.colAutomationCodeDescription.OptionsColumn.ReadOnly = True
        Me.colAutomationCodeDescription.Visible = True
        Me.colAutomationCodeDescription.VisibleIndex = 1
        Me.colAutomationCodeDescription.Width = 580
        '
        'colVesselsConnectionString
        '
        Me.colVesselsConnectionString.FieldName = "VesselsConnectionString"
        Me.colVesselsConnectionString.Name = "colVesselsConnectionString"
        '
        'XrLabel2
        '
        Me.XrLabel2.Dpi = 254.0!
        Me.XrLabel2.Font = New DevExpress.Drawing.DXFont("Arial", 14.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 2613.271!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(1018.646!, 58.42!)
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.Text = "AUTOMATION/MEGATEST codes"
        '
        'WinControlContainer1
        '
        Me.WinControlContainer1.Dpi = 254.0!
        Me.WinControlContainer1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 2420.125!)
        Me.WinControlContainer1.Name = "WinControlContainer1"
        Me.WinControlContainer1.SizeF = New System.Drawing.SizeF(2711.0!, 174.8364!)
        Me.WinControlContainer1.WinControl = Me.gridJobLayouts
        '
        'gridJobLayouts
        '
        Me.gridJobLayouts.Location = New System.Drawing.Point(0, 0)
        Me.gridJobLayouts.MainView = Me.gviewMainViewJobLayouts
        Me.gridJobLayouts.Name = "gridJobLayouts"
        Me.gridJobLayouts.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1})
        Me.gridJobLayouts.Size = New System.Drawing.Size(1025, 66)
        Me.gridJobLayouts.TabIndex = 0
        Me.gridJobLayouts.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewJobLayouts})
        '
        'gviewMainViewJobLayouts
        '
        Me.gviewMainViewJobLayouts.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainViewJobLayouts.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainViewJobLayouts.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainViewJobLayouts.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainViewJobLayouts.AppearancePrint.HeaderPanel.Font = New System.Drawing.Font(New System.Drawing.FontFamily("Tahoma"), 8.25!, System.Drawing.FontStyle.Bold)
        Me.gviewMainViewJobLayouts.AppearancePrint.HeaderPanel.Options.UseFont = True
        Me.gviewMainViewJobLayouts.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colLayoutCodeName, Me.colLayoutTitle, Me.colDescription, Me.mycolPeriodType, Me.colPeriod, Me.colAPNCode, Me.colDepartment, Me.colIncharged, Me.colIsDeleted, Me.colCount, Me.colPeriodType, Me.colRunHoursAlert, Me.colAdvancedReport, Me.colConnectionString})
        Me.gviewMainViewJobLayouts.GridControl = Me.gridJobLayouts
        Me.gviewMainViewJobLayouts.Name = "gviewMainViewJobLayouts"
        Me.gviewMainViewJobLayouts.OptionsBehavior.Editable = False
        Me.gviewMainViewJobLayouts.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewJobLayouts.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainViewJobLayouts.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewJobLayouts.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewJobLayouts.OptionsView.RowAutoHeight = True
        Me.gviewMainViewJobLayouts.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewJobLayouts.OptionsView.ShowIndicator = False
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.Name = "colItemStamp"
        '
        'colLayoutCodeName
        '
        Me.colLayoutCodeName.AppearanceCell.Options.UseTextOptions = True
        Me.colLayoutCodeName.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLayoutCodeName.AppearanceHeader.Options.UseTextOptions = True
        Me.colLayoutCodeName.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLayoutCodeName.Caption = "Number"
        Me.colLayoutCodeName.FieldName = "LayoutCodeName"
        Me.colLayoutCodeName.MaxWidth = 80
        Me.colLayoutCodeName.MinWidth = 80
        Me.colLayoutCodeName.Name = "colLayoutCodeName"
        Me.colLayoutCodeName.OptionsColumn.AllowEdit = False
        Me.colLayoutCodeName.OptionsColumn.AllowFocus = False
        Me.colLayoutCodeName.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLayoutCodeName.OptionsColumn.AllowMove = False
        Me.colLayoutCodeName.OptionsColumn.AllowSize = False
        Me.colLayoutCodeName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLayoutCodeName.OptionsColumn.FixedWidth = True
        Me.colLayoutCodeName.OptionsColumn.ReadOnly = True
        Me.colLayoutCodeName.Visible = True
        Me.colLayoutCodeName.VisibleIndex = 0
        Me.colLayoutCodeName.Width = 80
        '
        'colLayoutTitle
        '
        Me.colLayoutTitle.Caption = "Title"
        Me.colLayoutTitle.FieldName = "LayoutTitle"
        Me.colLayoutTitle.MinWidth = 400
        Me.colLayoutTitle.Name = "colLayoutTitle"
        Me.colLayoutTitle.OptionsColumn.AllowEdit = False
        Me.colLayoutTitle.OptionsColumn.AllowFocus = False
        Me.colLayoutTitle.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.colLayoutTitle.OptionsColumn.AllowMove = False
        Me.colLayoutTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLayoutTitle.OptionsColumn.ReadOnly = True
        Me.colLayoutTitle.Visible = True
        Me.colLayoutTitle.VisibleIndex = 1
        Me.colLayoutTitle.Width = 438
        '
        'colDescription
        '
        Me.colDescription.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.colDescription.FieldName = "Description"
        Me.colDescription.MinWidth = 400
        Me.colDescription.Name = "colDescription"
        Me.colDescription.OptionsColumn.AllowEdit = False
        Me.colDescription.OptionsColumn.AllowFocus = False
        Me.colDescription.OptionsColumn.AllowMove = False
        Me.colDescription.OptionsColumn.ReadOnly = True
        Me.colDescription.Visible = True
        Me.colDescription.VisibleIndex = 2
        Me.colDescription.Width = 400
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'mycolPeriodType
        '
        Me.mycolPeriodType.AppearanceCell.Options.UseTextOptions = True
        Me.mycolPeriodType.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolPeriodType.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolPeriodType.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolPeriodType.Caption = "Period type"
        Me.mycolPeriodType.FieldName = "mycolPeriodType"
        Me.mycolPeriodType.MinWidth = 65
        Me.mycolPeriodType.Name = "mycolPeriodType"
        Me.mycolPeriodType.OptionsColumn.AllowEdit = False
        Me.mycolPeriodType.OptionsColumn.AllowFocus = False
        Me.mycolPeriodType.OptionsColumn.AllowMove = False
        Me.mycolPeriodType.OptionsColumn.ReadOnly = True
        Me.mycolPeriodType.UnboundType = DevExpress.Data.UnboundColumnType.String
        Me.mycolPeriodType.Visible = True
        Me.mycolPeriodType.VisibleIndex = 3
        Me.mycolPeriodType.Width = 65
        '
        'colPeriod
        '
        Me.colPeriod.AppearanceCell.Options.UseTextOptions = True
        Me.colPeriod.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPeriod.AppearanceHeader.Options.UseTextOptions = True
        Me.colPeriod.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPeriod.FieldName = "Period"
        Me.colPeriod.MinWidth = 40
        Me.colPeriod.Name = "colPeriod"
        Me.colPeriod.OptionsColumn.AllowEdit = False
        Me.colPeriod.OptionsColumn.AllowFocus = False
        Me.colPeriod.OptionsColumn.AllowMove = False
        Me.colPeriod.OptionsColumn.ReadOnly = True
        Me.colPeriod.Visible = True
        Me.colPeriod.VisibleIndex = 4
        Me.colPeriod.Width = 40
        '
        'colAPNCode
        '
        Me.colAPNCode.AppearanceCell.Options.UseTextOptions = True
        Me.colAPNCode.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAPNCode.AppearanceHeader.Options.UseTextOptions = True
        Me.colAPNCode.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAPNCode.Caption = "Code"
        Me.colAPNCode.FieldName = "APNCode"
        Me.colAPNCode.MinWidth = 35
        Me.colAPNCode.Name = "colAPNCode"
        Me.colAPNCode.OptionsColumn.AllowEdit = False
        Me.colAPNCode.OptionsColumn.AllowFocus = False
        Me.colAPNCode.OptionsColumn.AllowMove = False
        Me.colAPNCode.OptionsColumn.ReadOnly = True
        Me.colAPNCode.Visible = True
        Me.colAPNCode.VisibleIndex = 5
        Me.colAPNCode.Width = 35
        '
        'colDepartment
        '
        Me.colDepartment.Caption = "Department"
        Me.colDepartment.FieldName = "Department"
        Me.colDepartment.MaxWidth = 90
        Me.colDepartment.MinWidth = 90
        Me.colDepartment.Name = "colDepartment"
        Me.colDepartment.OptionsColumn.AllowEdit = False
        Me.colDepartment.OptionsColumn.AllowFocus = False
        Me.colDepartment.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDepartment.OptionsColumn.AllowMove = False
        Me.colDepartment.OptionsColumn.AllowSize = False
        Me.colDepartment.OptionsColumn.FixedWidth = True
        Me.colDepartment.OptionsColumn.ReadOnly = True
        Me.colDepartment.Width = 90
        '
        'colIncharged
        '
        Me.colIncharged.Caption = "Incharged"
        Me.colIncharged.FieldName = "Incharged"
        Me.colIncharged.MaxWidth = 100
        Me.colIncharged.MinWidth = 100
        Me.colIncharged.Name = "colIncharged"
        Me.colIncharged.OptionsColumn.AllowEdit = False
        Me.colIncharged.OptionsColumn.AllowFocus = False
        Me.colIncharged.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colIncharged.OptionsColumn.AllowMove = False
        Me.colIncharged.OptionsColumn.AllowSize = False
        Me.colIncharged.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colIncharged.OptionsColumn.FixedWidth = True
        Me.colIncharged.OptionsColumn.ReadOnly = True
        Me.colIncharged.Width = 100
        '
        'colIsDeleted
        '
        Me.colIsDeleted.FieldName = "IsDeleted"
        Me.colIsDeleted.Name = "colIsDeleted"
        '
        'colCount
        '
        Me.colCount.FieldName = "Count"
        Me.colCount.Name = "colCount"
        '
        'colPeriodType
        '
        Me.colPeriodType.FieldName = "PeriodType"
        Me.colPeriodType.Name = "colPeriodType"
        '
        'colRunHoursAlert
        '
        Me.colRunHoursAlert.FieldName = "RunHoursAlert"
        Me.colRunHoursAlert.Name = "colRunHoursAlert"
        '
        'colAdvancedReport
        '
        Me.colAdvancedReport.FieldName = "AdvancedReportItemStamp"
        Me.colAdvancedReport.Name = "colAdvancedReport"
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.Name = "colConnectionString"
        '
        'detlblHeader
        '
        Me.detlblHeader.Dpi = 254.0!
        Me.detlblHeader.Font = New DevExpress.Drawing.DXFont("Arial", 14.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.detlblHeader.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 2348.042!)
        Me.detlblHeader.Name = "detlblHeader"
        Me.detlblHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblHeader.SizeF = New System.Drawing.SizeF(1018.646!, 58.42!)
        Me.detlblHeader.StylePriority.UseFont = False
        Me.detlblHeader.Text = "MEGATEST test metods"
        '
        'XrPageBreak3
        '
        Me.XrPageBreak3.Dpi = 254.0!
        Me.XrPageBreak3.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 2317.75!)
        Me.XrPageBreak3.Name = "XrPageBreak3"
        '
        'detrtfReportingProcedure
        '
        Me.detrtfReportingProcedure.AnchorVertical = DevExpress.XtraReports.UI.VerticalAnchorStyles.Top
        Me.detrtfReportingProcedure.Dpi = 254.0!
        Me.detrtfReportingProcedure.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!)
        Me.detrtfReportingProcedure.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 756.7083!)
        Me.detrtfReportingProcedure.Name = "detrtfReportingProcedure"
        Me.detrtfReportingProcedure.SerializableRtfString = resources.GetString("detrtfReportingProcedure.SerializableRtfString")
        Me.detrtfReportingProcedure.SizeF = New System.Drawing.SizeF(2711.0!, 1534.795!)
        '
        'XrPageBreak1
        '
        Me.XrPageBreak1.Dpi = 254.0!
        Me.XrPageBreak1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 730.25!)
        Me.XrPageBreak1.Name = "XrPageBreak1"
        '
        'detlblPrintDate
        '
        Me.detlblPrintDate.Dpi = 254.0!
        Me.detlblPrintDate.Font = New DevExpress.Drawing.DXFont("Arial", 12.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblPrintDate.LocationFloat = New DevExpress.Utils.PointFloat(210.6877!, 644.1547!)
        Me.detlblPrintDate.Name = "detlblPrintDate"
        Me.detlblPrintDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblPrintDate.SizeF = New System.Drawing.SizeF(2375.958!, 58.42004!)
        Me.detlblPrintDate.StylePriority.UseFont = False
        Me.detlblPrintDate.StylePriority.UseTextAlignment = False
        Me.detlblPrintDate.Text = "Printed: 0000-00-00"
        Me.detlblPrintDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'detlblVesselName
        '
        Me.detlblVesselName.Dpi = 254.0!
        Me.detlblVesselName.Font = New DevExpress.Drawing.DXFont("Arial", 14.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.detlblVesselName.LocationFloat = New DevExpress.Utils.PointFloat(210.6877!, 540.9672!)
        Me.detlblVesselName.Name = "detlblVesselName"
        Me.detlblVesselName.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblVesselName.SizeF = New System.Drawing.SizeF(2375.958!, 58.42004!)
        Me.detlblVesselName.StylePriority.UseFont = False
        Me.detlblVesselName.StylePriority.UseTextAlignment = False
        Me.detlblVesselName.Text = "Vessel name"
        Me.detlblVesselName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel1
        '
        Me.XrLabel1.Dpi = 254.0!
        Me.XrLabel1.Font = New DevExpress.Drawing.DXFont("Arial", 26.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(210.6877!, 249.9255!)
        Me.XrLabel1.Multiline = True
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(2375.958!, 246.2742!)
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "MEGATEST" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tests"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'TopMargin
        '
        Me.TopMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.headlblVesselName, Me.XrPictureBox1})
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 150.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'headlblVesselName
        '
        Me.headlblVesselName.Dpi = 254.0!
        Me.headlblVesselName.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.headlblVesselName.LocationFloat = New DevExpress.Utils.PointFloat(2015.146!, 80.0!)
        Me.headlblVesselName.Name = "headlblVesselName"
        Me.headlblVesselName.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblVesselName.SizeF = New System.Drawing.SizeF(695.8542!, 47.625!)
        Me.headlblVesselName.StylePriority.UseFont = False
        Me.headlblVesselName.StylePriority.UseTextAlignment = False
        Me.headlblVesselName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrPictureBox1
        '
        Me.XrPictureBox1.Dpi = 254.0!
        Me.XrPictureBox1.Image = CType(resources.GetObject("XrPictureBox1.Image"), System.Drawing.Image)
        Me.XrPictureBox1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 80.0!)
        Me.XrPictureBox1.Name = "XrPictureBox1"
        Me.XrPictureBox1.SizeF = New System.Drawing.SizeF(185.0!, 37.00001!)
        Me.XrPictureBox1.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo1, Me.XrPageInfo2, Me.XrLabel4, Me.fotlblCreatedBy})
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 124.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.Dpi = 254.0!
        Me.XrPageInfo1.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrPageInfo1.Format = "{0:yyyy-MM-dd HH:mm}"
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(2234.75!, 10.90623!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrPageInfo1.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(322.7916!, 44.97916!)
        Me.XrPageInfo1.StylePriority.UseFont = False
        Me.XrPageInfo1.StylePriority.UseTextAlignment = False
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrPageInfo2
        '
        Me.XrPageInfo2.Dpi = 254.0!
        Me.XrPageInfo2.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrPageInfo2.LocationFloat = New DevExpress.Utils.PointFloat(2557.542!, 10.90623!)
        Me.XrPageInfo2.Name = "XrPageInfo2"
        Me.XrPageInfo2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrPageInfo2.SizeF = New System.Drawing.SizeF(153.4584!, 44.97917!)
        Me.XrPageInfo2.StylePriority.UseFont = False
        Me.XrPageInfo2.StylePriority.UseTextAlignment = False
        Me.XrPageInfo2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'XrLabel4
        '
        Me.XrLabel4.Dpi = 254.0!
        Me.XrLabel4.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 10.90623!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(215.0!, 47.62!)
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        Me.XrLabel4.Text = "Generated by:"
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'fotlblCreatedBy
        '
        Me.fotlblCreatedBy.Dpi = 254.0!
        Me.fotlblCreatedBy.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.fotlblCreatedBy.LocationFloat = New DevExpress.Utils.PointFloat(220.0!, 10.91!)
        Me.fotlblCreatedBy.Name = "fotlblCreatedBy"
        Me.fotlblCreatedBy.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.fotlblCreatedBy.SizeF = New System.Drawing.SizeF(1000.0!, 47.62!)
        Me.fotlblCreatedBy.StylePriority.UseFont = False
        Me.fotlblCreatedBy.StylePriority.UseTextAlignment = False
        Me.fotlblCreatedBy.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'repMegatestTestMetod
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Bookmark = "Megatest test metod"
        Me.DisplayName = "Megatest test metod"
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!)
        Me.Landscape = True
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 150.0!, 124.0!)
        Me.PageHeight = 2100
        Me.PageWidth = 2970
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.ShowPreviewMarginLines = False
        Me.SnapGridSize = 31.75!
        Me.Version = "12.1"
        CType(Me.gridMegatestCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainViewMegatestCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridJobLayouts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainViewJobLayouts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detrtfReportingProcedure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents XrPictureBox1 As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents fotlblCreatedBy As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents XrPageInfo2 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents headlblVesselName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblPrintDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblVesselName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageBreak1 As DevExpress.XtraReports.UI.XRPageBreak
    Friend WithEvents detrtfReportingProcedure As DevExpress.XtraReports.UI.XRRichText
    Friend WithEvents XrPageBreak3 As DevExpress.XtraReports.UI.XRPageBreak
    Friend WithEvents detlblHeader As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents WinControlContainer1 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents gridJobLayouts As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainViewJobLayouts As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLayoutCodeName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLayoutTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolPeriodType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPeriod As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAPNCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDepartment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIncharged As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPeriodType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRunHoursAlert As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAdvancedReport As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents WinControlContainer2 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents gridMegatestCodes As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainViewMegatestCodes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAutomationCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAutomationCodeDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVesselsConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
End Class
