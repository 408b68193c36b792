<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repWorkOrderPrintout
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Microsoft Report Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Microsoft Report Designer
    'It can be modified using the Microsoft Report Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(repWorkOrderPrintout))
    Dim XrWaterMark1 As DevExpress.XtraReports.UI.XRWatermark = New DevExpress.XtraReports.UI.XRWatermark()
    Me.XrPageInfo2 = New DevExpress.XtraReports.UI.XRPageInfo()
    Me.topheadOwnerName = New DevExpress.XtraReports.UI.XRLabel()
    Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
    Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
    Me.detlblShipIMONo = New DevExpress.XtraReports.UI.XRLabel()
    Me.WinControlContainer1 = New DevExpress.XtraReports.UI.WinControlContainer()
    Me.detgridPictures = New DevExpress.XtraGrid.GridControl()
    Me.GridViewPictures = New DevExpress.XtraGrid.Views.Grid.GridView()
    Me.colCount = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colPictureFileName = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.mycolPicture = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
    Me.dettabHeader1 = New DevExpress.XtraReports.UI.XRTable()
    Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellTitle = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellGroup = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellSource = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow4 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow5 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellGeneralDepartment = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableCell17 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellIncharged = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableCell16 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow6 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellCreatedBy = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellApprovedStamp = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow16 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell15 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellApprovedBySignature = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableCell09 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow7 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellDueDateBegin = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellDateIssue = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableCell11 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow8 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell12 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellDueDateEnd = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableCell21 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellPriority = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableCell13 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow9 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell25 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellComponentTree = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow10 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell27 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableCell28 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow11 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.dettabcellMachineryDescription = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellManufacturerCard = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow12 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell31 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableCell32 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow13 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.dettabcellContractorCard = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellTechnicalManagerCard = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow20 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell19 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow19 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell20 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellWorkDescription = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow14 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell35 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellLocalisationCard = New DevExpress.XtraReports.UI.XRTableCell()
    Me.x1 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow15 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell37 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellBreakdownReason = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellRequisionOrders = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow18 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.XrTableCell14 = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellRemarks = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
    Me.detlblWorkOrderNumber = New DevExpress.XtraReports.UI.XRLabel()
    Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
    Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
    Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
    Me.topheadOwnerLogo = New DevExpress.XtraReports.UI.XRPictureBox()
    Me.headlblVesselName = New DevExpress.XtraReports.UI.XRLabel()
    Me.XrPictureBox1 = New DevExpress.XtraReports.UI.XRPictureBox()
    Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
    Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
    Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
    Me.footlblOrderNumber = New DevExpress.XtraReports.UI.XRLabel()
    Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
    Me.footlblPrintedBy = New DevExpress.XtraReports.UI.XRLabel()
    CType(Me.detgridPictures, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GridViewPictures, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dettabHeader1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'XrPageInfo2
    '
    Me.XrPageInfo2.Dpi = 254.0!
    Me.XrPageInfo2.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!)
    Me.XrPageInfo2.LocationFloat = New DevExpress.Utils.PointFloat(1686.541!, 82.34381!)
    Me.XrPageInfo2.Name = "XrPageInfo2"
    Me.XrPageInfo2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
    Me.XrPageInfo2.SizeF = New System.Drawing.SizeF(153.4584!, 44.97917!)
    Me.XrPageInfo2.StylePriority.UseFont = False
    Me.XrPageInfo2.StylePriority.UseTextAlignment = False
    Me.XrPageInfo2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
    '
    'topheadOwnerName
    '
    Me.topheadOwnerName.Dpi = 254.0!
    Me.topheadOwnerName.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Bold)
    Me.topheadOwnerName.LocationFloat = New DevExpress.Utils.PointFloat(220.0!, 140.2292!)
    Me.topheadOwnerName.Name = "topheadOwnerName"
    Me.topheadOwnerName.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
    Me.topheadOwnerName.SizeF = New System.Drawing.SizeF(1620.0!, 47.625!)
    Me.topheadOwnerName.StylePriority.UseFont = False
    Me.topheadOwnerName.StylePriority.UseTextAlignment = False
    Me.topheadOwnerName.Text = "Northwind Shipping Ltd"
    Me.topheadOwnerName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
    '
    'Detail
    '
    Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel5, Me.detlblShipIMONo, Me.WinControlContainer1, Me.dettabHeader1, Me.XrLabel2, Me.detlblWorkOrderNumber, Me.XrLabel1})
    Me.Detail.Dpi = 254.0!
    Me.Detail.HeightF = 1487.571!
    Me.Detail.Name = "Detail"
    Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
    Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
    '
    'XrLabel5
    '
    Me.XrLabel5.Dpi = 254.0!
    Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(1361.104!, 114.9583!)
    Me.XrLabel5.Name = "XrLabel5"
    Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
    Me.XrLabel5.SizeF = New System.Drawing.SizeF(249.8958!, 42.33334!)
    Me.XrLabel5.StylePriority.UseTextAlignment = False
    Me.XrLabel5.Text = "Ship IMO No."
    Me.XrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
    '
    'detlblShipIMONo
    '
    Me.detlblShipIMONo.Dpi = 254.0!
    Me.detlblShipIMONo.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.detlblShipIMONo.LocationFloat = New DevExpress.Utils.PointFloat(1611.0!, 114.9583!)
    Me.detlblShipIMONo.Name = "detlblShipIMONo"
    Me.detlblShipIMONo.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
    Me.detlblShipIMONo.SizeF = New System.Drawing.SizeF(230.0!, 42.33!)
    Me.detlblShipIMONo.StylePriority.UseFont = False
    Me.detlblShipIMONo.StylePriority.UseTextAlignment = False
    Me.detlblShipIMONo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
    '
    'WinControlContainer1
    '
    Me.WinControlContainer1.Dpi = 254.0!
    Me.WinControlContainer1.LocationFloat = New DevExpress.Utils.PointFloat(1.001037!, 1226.88!)
    Me.WinControlContainer1.Name = "WinControlContainer1"
    Me.WinControlContainer1.SizeF = New System.Drawing.SizeF(1839.999!, 235.6908!)
    Me.WinControlContainer1.WinControl = Me.detgridPictures
    '
    'detgridPictures
    '
    Me.detgridPictures.Location = New System.Drawing.Point(0, 0)
    Me.detgridPictures.MainView = Me.GridViewPictures
    Me.detgridPictures.Name = "detgridPictures"
    Me.detgridPictures.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit1})
    Me.detgridPictures.Size = New System.Drawing.Size(695, 89)
    Me.detgridPictures.TabIndex = 0
    Me.detgridPictures.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewPictures})
    '
    'GridViewPictures
    '
    Me.GridViewPictures.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCount, Me.colPictureFileName, Me.mycolPicture})
    Me.GridViewPictures.GridControl = Me.detgridPictures
    Me.GridViewPictures.Name = "GridViewPictures"
    Me.GridViewPictures.OptionsPrint.PrintFooter = False
    Me.GridViewPictures.OptionsPrint.PrintGroupFooter = False
    Me.GridViewPictures.OptionsPrint.PrintVertLines = False
    Me.GridViewPictures.OptionsView.RowAutoHeight = True
    Me.GridViewPictures.OptionsView.ShowGroupPanel = False
    Me.GridViewPictures.OptionsView.ShowIndicator = False
    '
    'colCount
    '
    Me.colCount.AppearanceCell.Options.UseTextOptions = True
    Me.colCount.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    Me.colCount.AppearanceHeader.Options.UseTextOptions = True
    Me.colCount.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    Me.colCount.Caption = "Number"
    Me.colCount.FieldName = "Count"
    Me.colCount.MaxWidth = 75
    Me.colCount.MinWidth = 75
    Me.colCount.Name = "colCount"
    Me.colCount.OptionsColumn.FixedWidth = True
    Me.colCount.Visible = True
    Me.colCount.VisibleIndex = 0
    '
    'colPictureFileName
    '
    Me.colPictureFileName.FieldName = "PictureFileName"
    Me.colPictureFileName.Name = "colPictureFileName"
    '
    'mycolPicture
    '
    Me.mycolPicture.AppearanceHeader.Options.UseTextOptions = True
    Me.mycolPicture.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    Me.mycolPicture.Caption = "Enclosed pictures"
    Me.mycolPicture.ColumnEdit = Me.RepositoryItemPictureEdit1
    Me.mycolPicture.FieldName = "mycolPicture"
    Me.mycolPicture.MaxWidth = 600
    Me.mycolPicture.Name = "mycolPicture"
    Me.mycolPicture.UnboundType = DevExpress.Data.UnboundColumnType.Object
    Me.mycolPicture.Visible = True
    Me.mycolPicture.VisibleIndex = 1
    Me.mycolPicture.Width = 600
    '
    'RepositoryItemPictureEdit1
    '
    Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
    Me.RepositoryItemPictureEdit1.ReadOnly = True
    Me.RepositoryItemPictureEdit1.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
    '
    'dettabHeader1
    '
    Me.dettabHeader1.Dpi = 254.0!
    Me.dettabHeader1.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabHeader1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 187.8542!)
    Me.dettabHeader1.Name = "dettabHeader1"
    Me.dettabHeader1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1, Me.XrTableRow2, Me.XrTableRow3, Me.XrTableRow4, Me.XrTableRow5, Me.XrTableRow6, Me.XrTableRow16, Me.XrTableRow7, Me.XrTableRow8, Me.XrTableRow9, Me.XrTableRow10, Me.XrTableRow11, Me.XrTableRow12, Me.XrTableRow13, Me.XrTableRow20, Me.XrTableRow19, Me.XrTableRow14, Me.XrTableRow15, Me.XrTableRow18})
    Me.dettabHeader1.SizeF = New System.Drawing.SizeF(1840.0!, 1022.174!)
    Me.dettabHeader1.StylePriority.UseFont = False
    '
    'XrTableRow1
    '
    Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.dettabcellTitle})
    Me.XrTableRow1.Dpi = 254.0!
    Me.XrTableRow1.Name = "XrTableRow1"
    Me.XrTableRow1.Weight = 1.0R
    '
    'XrTableCell1
    '
    Me.XrTableCell1.Dpi = 254.0!
    Me.XrTableCell1.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell1.Name = "XrTableCell1"
    Me.XrTableCell1.StylePriority.UseFont = False
    Me.XrTableCell1.StylePriority.UseTextAlignment = False
    Me.XrTableCell1.Text = "Title:"
    Me.XrTableCell1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
    Me.XrTableCell1.Weight = 0.40947695879270321R
    '
    'dettabcellTitle
    '
    Me.dettabcellTitle.Dpi = 254.0!
    Me.dettabcellTitle.Font = New DevExpress.Drawing.DXFont("Arial", 12.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellTitle.Name = "dettabcellTitle"
    Me.dettabcellTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(20, 0, 0, 0, 254.0!)
    Me.dettabcellTitle.StylePriority.UseFont = False
    Me.dettabcellTitle.StylePriority.UsePadding = False
    Me.dettabcellTitle.StylePriority.UseTextAlignment = False
    Me.dettabcellTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
    Me.dettabcellTitle.Weight = 2.5905230412072972R
    '
    'XrTableRow2
    '
    Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell4, Me.dettabcellGroup})
    Me.XrTableRow2.Dpi = 254.0!
    Me.XrTableRow2.Name = "XrTableRow2"
    Me.XrTableRow2.Weight = 1.0R
    '
    'XrTableCell4
    '
    Me.XrTableCell4.Dpi = 254.0!
    Me.XrTableCell4.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell4.Name = "XrTableCell4"
    Me.XrTableCell4.StylePriority.UseFont = False
    Me.XrTableCell4.StylePriority.UseTextAlignment = False
    Me.XrTableCell4.Text = "Order group:"
    Me.XrTableCell4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
    Me.XrTableCell4.Weight = 0.40947695879270321R
    '
    'dettabcellGroup
    '
    Me.dettabcellGroup.Dpi = 254.0!
    Me.dettabcellGroup.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellGroup.Name = "dettabcellGroup"
    Me.dettabcellGroup.Padding = New DevExpress.XtraPrinting.PaddingInfo(20, 0, 0, 0, 254.0!)
    Me.dettabcellGroup.StylePriority.UseFont = False
    Me.dettabcellGroup.StylePriority.UsePadding = False
    Me.dettabcellGroup.StylePriority.UseTextAlignment = False
    Me.dettabcellGroup.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
    Me.dettabcellGroup.Weight = 2.5905230412072972R
    '
    'XrTableRow3
    '
    Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell3, Me.dettabcellSource})
    Me.XrTableRow3.Dpi = 254.0!
    Me.XrTableRow3.Name = "XrTableRow3"
    Me.XrTableRow3.Weight = 1.0R
    '
    'XrTableCell3
    '
    Me.XrTableCell3.Dpi = 254.0!
    Me.XrTableCell3.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell3.Name = "XrTableCell3"
    Me.XrTableCell3.StylePriority.UseFont = False
    Me.XrTableCell3.StylePriority.UseTextAlignment = False
    Me.XrTableCell3.Text = "Job source:"
    Me.XrTableCell3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
    Me.XrTableCell3.Weight = 0.40947695879270321R
    '
    'dettabcellSource
    '
    Me.dettabcellSource.Dpi = 254.0!
    Me.dettabcellSource.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellSource.Name = "dettabcellSource"
    Me.dettabcellSource.Padding = New DevExpress.XtraPrinting.PaddingInfo(20, 0, 0, 0, 254.0!)
    Me.dettabcellSource.StylePriority.UseFont = False
    Me.dettabcellSource.StylePriority.UsePadding = False
    Me.dettabcellSource.StylePriority.UseTextAlignment = False
    Me.dettabcellSource.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
    Me.dettabcellSource.Weight = 2.5905230412072972R
    '
    'XrTableRow4
    '
    Me.XrTableRow4.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell2, Me.XrTableCell5})
    Me.XrTableRow4.Dpi = 254.0!
    Me.XrTableRow4.Name = "XrTableRow4"
    Me.XrTableRow4.Weight = 1.0R
    '
    'XrTableCell2
    '
    Me.XrTableCell2.Dpi = 254.0!
    Me.XrTableCell2.Name = "XrTableCell2"
    Me.XrTableCell2.Weight = 0.40947695879270326R
    '
    'XrTableCell5
    '
    Me.XrTableCell5.Dpi = 254.0!
    Me.XrTableCell5.Name = "XrTableCell5"
    Me.XrTableCell5.Weight = 2.5905230412072972R
    '
    'XrTableRow5
    '
    Me.XrTableRow5.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell6, Me.dettabcellGeneralDepartment, Me.XrTableCell17, Me.dettabcellIncharged, Me.XrTableCell16})
    Me.XrTableRow5.Dpi = 254.0!
    Me.XrTableRow5.Name = "XrTableRow5"
    Me.XrTableRow5.Weight = 1.0R
    '
    'XrTableCell6
    '
    Me.XrTableCell6.Dpi = 254.0!
    Me.XrTableCell6.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell6.Name = "XrTableCell6"
    Me.XrTableCell6.StylePriority.UseFont = False
    Me.XrTableCell6.StylePriority.UseTextAlignment = False
    Me.XrTableCell6.Text = "Department:"
    Me.XrTableCell6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
    Me.XrTableCell6.Weight = 0.40947695879270326R
    '
    'dettabcellGeneralDepartment
    '
    Me.dettabcellGeneralDepartment.Dpi = 254.0!
    Me.dettabcellGeneralDepartment.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellGeneralDepartment.Name = "dettabcellGeneralDepartment"
    Me.dettabcellGeneralDepartment.Padding = New DevExpress.XtraPrinting.PaddingInfo(20, 0, 0, 0, 254.0!)
    Me.dettabcellGeneralDepartment.StylePriority.UseFont = False
    Me.dettabcellGeneralDepartment.StylePriority.UsePadding = False
    Me.dettabcellGeneralDepartment.StylePriority.UseTextAlignment = False
    Me.dettabcellGeneralDepartment.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
    Me.dettabcellGeneralDepartment.Weight = 0.7258322584730581R
    '
    'XrTableCell17
    '
    Me.XrTableCell17.Dpi = 254.0!
    Me.XrTableCell17.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell17.Name = "XrTableCell17"
    Me.XrTableCell17.StylePriority.UseFont = False
    Me.XrTableCell17.StylePriority.UseTextAlignment = False
    Me.XrTableCell17.Text = "Incharged:"
    Me.XrTableCell17.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
    Me.XrTableCell17.Weight = 0.36667784131313978R
    '
    'dettabcellIncharged
    '
    Me.dettabcellIncharged.Dpi = 254.0!
    Me.dettabcellIncharged.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellIncharged.Name = "dettabcellIncharged"
    Me.dettabcellIncharged.Padding = New DevExpress.XtraPrinting.PaddingInfo(20, 0, 0, 0, 254.0!)
    Me.dettabcellIncharged.StylePriority.UseFont = False
    Me.dettabcellIncharged.StylePriority.UsePadding = False
    Me.dettabcellIncharged.StylePriority.UseTextAlignment = False
    Me.dettabcellIncharged.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
    Me.dettabcellIncharged.Weight = 0.56566755005397957R
    '
    'XrTableCell16
    '
    Me.XrTableCell16.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
    Me.XrTableCell16.Dpi = 254.0!
    Me.XrTableCell16.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell16.Name = "XrTableCell16"
    Me.XrTableCell16.StylePriority.UseBorders = False
    Me.XrTableCell16.StylePriority.UseFont = False
    Me.XrTableCell16.Text = "Stamp and signature:"
    Me.XrTableCell16.Weight = 0.93234539136711943R
    '
    'XrTableRow6
    '
    Me.XrTableRow6.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell8, Me.dettabcellCreatedBy, Me.dettabcellApprovedStamp})
    Me.XrTableRow6.Dpi = 254.0!
    Me.XrTableRow6.Name = "XrTableRow6"
    Me.XrTableRow6.Weight = 1.0R
    '
    'XrTableCell8
    '
    Me.XrTableCell8.Dpi = 254.0!
    Me.XrTableCell8.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell8.Name = "XrTableCell8"
    Me.XrTableCell8.StylePriority.UseFont = False
    Me.XrTableCell8.StylePriority.UseTextAlignment = False
    Me.XrTableCell8.Text = "Created by:"
    Me.XrTableCell8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
    Me.XrTableCell8.Weight = 0.40947695879270326R
    '
    'dettabcellCreatedBy
    '
    Me.dettabcellCreatedBy.Dpi = 254.0!
    Me.dettabcellCreatedBy.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellCreatedBy.Name = "dettabcellCreatedBy"
    Me.dettabcellCreatedBy.Padding = New DevExpress.XtraPrinting.PaddingInfo(20, 0, 0, 0, 254.0!)
    Me.dettabcellCreatedBy.StylePriority.UseFont = False
    Me.dettabcellCreatedBy.StylePriority.UsePadding = False
    Me.dettabcellCreatedBy.StylePriority.UseTextAlignment = False
    Me.dettabcellCreatedBy.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
    Me.dettabcellCreatedBy.Weight = 1.6581776539865882R
    '
    'dettabcellApprovedStamp
    '
    Me.dettabcellApprovedStamp.Angle = 30.0!
    Me.dettabcellApprovedStamp.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
    Me.dettabcellApprovedStamp.Dpi = 254.0!
    Me.dettabcellApprovedStamp.Font = New DevExpress.Drawing.DXFont("Arial", 13.8!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellApprovedStamp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.dettabcellApprovedStamp.Name = "dettabcellApprovedStamp"
    Me.dettabcellApprovedStamp.RowSpan = 3
    Me.dettabcellApprovedStamp.StylePriority.UseBorders = False
    Me.dettabcellApprovedStamp.StylePriority.UseFont = False
    Me.dettabcellApprovedStamp.StylePriority.UseForeColor = False
    Me.dettabcellApprovedStamp.StylePriority.UseTextAlignment = False
    Me.dettabcellApprovedStamp.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
    Me.dettabcellApprovedStamp.Weight = 0.93234538722070857R
    '
    'XrTableRow16
    '
    Me.XrTableRow16.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell15, Me.dettabcellApprovedBySignature, Me.XrTableCell09})
    Me.XrTableRow16.Dpi = 254.0!
    Me.XrTableRow16.Name = "XrTableRow16"
    Me.XrTableRow16.Weight = 1.0R
    '
    'XrTableCell15
    '
    Me.XrTableCell15.Dpi = 254.0!
    Me.XrTableCell15.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell15.Multiline = True
    Me.XrTableCell15.Name = "XrTableCell15"
    Me.XrTableCell15.StylePriority.UseFont = False
    Me.XrTableCell15.StylePriority.UseTextAlignment = False
    Me.XrTableCell15.Text = "Approved by:"
    Me.XrTableCell15.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
    Me.XrTableCell15.Weight = 0.40947695879270326R
    '
    'dettabcellApprovedBySignature
    '
    Me.dettabcellApprovedBySignature.Dpi = 254.0!
    Me.dettabcellApprovedBySignature.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellApprovedBySignature.Multiline = True
    Me.dettabcellApprovedBySignature.Name = "dettabcellApprovedBySignature"
    Me.dettabcellApprovedBySignature.Padding = New DevExpress.XtraPrinting.PaddingInfo(20, 0, 0, 0, 254.0!)
    Me.dettabcellApprovedBySignature.StylePriority.UseFont = False
    Me.dettabcellApprovedBySignature.StylePriority.UsePadding = False
    Me.dettabcellApprovedBySignature.StylePriority.UseTextAlignment = False
    Me.dettabcellApprovedBySignature.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
    Me.dettabcellApprovedBySignature.Weight = 1.6581776539865883R
    '
    'XrTableCell09
    '
    Me.XrTableCell09.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
    Me.XrTableCell09.Dpi = 254.0!
    Me.XrTableCell09.Font = New DevExpress.Drawing.DXFont("Arial", 13.8!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell09.ForeColor = System.Drawing.Color.Black
    Me.XrTableCell09.Multiline = True
    Me.XrTableCell09.Name = "XrTableCell09"
    Me.XrTableCell09.StylePriority.UseBorders = False
    Me.XrTableCell09.StylePriority.UseFont = False
    Me.XrTableCell09.StylePriority.UseForeColor = False
    Me.XrTableCell09.StylePriority.UseTextAlignment = False
    Me.XrTableCell09.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
    Me.XrTableCell09.Weight = 0.93234538722070857R
    '
    'XrTableRow7
    '
    Me.XrTableRow7.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell10, Me.dettabcellDueDateBegin, Me.XrTableCell7, Me.dettabcellDateIssue, Me.XrTableCell11})
    Me.XrTableRow7.Dpi = 254.0!
    Me.XrTableRow7.Name = "XrTableRow7"
    Me.XrTableRow7.Weight = 1.0R
    '
    'XrTableCell10
    '
    Me.XrTableCell10.Dpi = 254.0!
    Me.XrTableCell10.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell10.Name = "XrTableCell10"
    Me.XrTableCell10.StylePriority.UseFont = False
    Me.XrTableCell10.StylePriority.UseTextAlignment = False
    Me.XrTableCell10.Text = "Due date begin:"
    Me.XrTableCell10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
    Me.XrTableCell10.Weight = 0.40947695879270326R
    '
    'dettabcellDueDateBegin
    '
    Me.dettabcellDueDateBegin.Dpi = 254.0!
    Me.dettabcellDueDateBegin.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellDueDateBegin.Name = "dettabcellDueDateBegin"
    Me.dettabcellDueDateBegin.Padding = New DevExpress.XtraPrinting.PaddingInfo(20, 0, 0, 0, 254.0!)
    Me.dettabcellDueDateBegin.StylePriority.UseFont = False
    Me.dettabcellDueDateBegin.StylePriority.UsePadding = False
    Me.dettabcellDueDateBegin.StylePriority.UseTextAlignment = False
    Me.dettabcellDueDateBegin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
    Me.dettabcellDueDateBegin.Weight = 0.72583233518165965R
    '
    'XrTableCell7
    '
    Me.XrTableCell7.Dpi = 254.0!
    Me.XrTableCell7.Name = "XrTableCell7"
    Me.XrTableCell7.StylePriority.UseTextAlignment = False
    Me.XrTableCell7.Text = "Date of issue:"
    Me.XrTableCell7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
    Me.XrTableCell7.Weight = 0.36667785271576975R
    '
    'dettabcellDateIssue
    '
    Me.dettabcellDateIssue.Dpi = 254.0!
    Me.dettabcellDateIssue.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellDateIssue.Name = "dettabcellDateIssue"
    Me.dettabcellDateIssue.Padding = New DevExpress.XtraPrinting.PaddingInfo(20, 0, 0, 0, 254.0!)
    Me.dettabcellDateIssue.StylePriority.UseFont = False
    Me.dettabcellDateIssue.StylePriority.UsePadding = False
    Me.dettabcellDateIssue.StylePriority.UseTextAlignment = False
    Me.dettabcellDateIssue.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
    Me.dettabcellDateIssue.Weight = 0.56566785999819407R
    '
    'XrTableCell11
    '
    Me.XrTableCell11.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
    Me.XrTableCell11.Dpi = 254.0!
    Me.XrTableCell11.Name = "XrTableCell11"
    Me.XrTableCell11.StylePriority.UseBorders = False
    Me.XrTableCell11.Weight = 0.93234499331167343R
    '
    'XrTableRow8
    '
    Me.XrTableRow8.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell12, Me.dettabcellDueDateEnd, Me.XrTableCell21, Me.dettabcellPriority, Me.XrTableCell13})
    Me.XrTableRow8.Dpi = 254.0!
    Me.XrTableRow8.Name = "XrTableRow8"
    Me.XrTableRow8.Weight = 1.0R
    '
    'XrTableCell12
    '
    Me.XrTableCell12.Dpi = 254.0!
    Me.XrTableCell12.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell12.Name = "XrTableCell12"
    Me.XrTableCell12.StylePriority.UseFont = False
    Me.XrTableCell12.StylePriority.UseTextAlignment = False
    Me.XrTableCell12.Text = "Due date end:"
    Me.XrTableCell12.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
    Me.XrTableCell12.Weight = 0.40947695879270326R
    '
    'dettabcellDueDateEnd
    '
    Me.dettabcellDueDateEnd.Dpi = 254.0!
    Me.dettabcellDueDateEnd.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellDueDateEnd.Name = "dettabcellDueDateEnd"
    Me.dettabcellDueDateEnd.Padding = New DevExpress.XtraPrinting.PaddingInfo(20, 0, 0, 0, 254.0!)
    Me.dettabcellDueDateEnd.StylePriority.UseFont = False
    Me.dettabcellDueDateEnd.StylePriority.UsePadding = False
    Me.dettabcellDueDateEnd.StylePriority.UseTextAlignment = False
    Me.dettabcellDueDateEnd.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
    Me.dettabcellDueDateEnd.Weight = 0.72583223566779796R
    '
    'XrTableCell21
    '
    Me.XrTableCell21.Dpi = 254.0!
    Me.XrTableCell21.Name = "XrTableCell21"
    Me.XrTableCell21.StylePriority.UseTextAlignment = False
    Me.XrTableCell21.Text = "Priority:"
    Me.XrTableCell21.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
    Me.XrTableCell21.Weight = 0.36667805174349292R
    '
    'dettabcellPriority
    '
    Me.dettabcellPriority.Dpi = 254.0!
    Me.dettabcellPriority.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellPriority.Name = "dettabcellPriority"
    Me.dettabcellPriority.Padding = New DevExpress.XtraPrinting.PaddingInfo(20, 0, 0, 0, 254.0!)
    Me.dettabcellPriority.StylePriority.UseFont = False
    Me.dettabcellPriority.StylePriority.UsePadding = False
    Me.dettabcellPriority.StylePriority.UseTextAlignment = False
    Me.dettabcellPriority.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
    Me.dettabcellPriority.Weight = 0.56566781024126328R
    '
    'XrTableCell13
    '
    Me.XrTableCell13.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
    Me.XrTableCell13.Dpi = 254.0!
    Me.XrTableCell13.Name = "XrTableCell13"
    Me.XrTableCell13.StylePriority.UseBorders = False
    Me.XrTableCell13.Weight = 0.93234494355474258R
    '
    'XrTableRow9
    '
    Me.XrTableRow9.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell25, Me.dettabcellComponentTree})
    Me.XrTableRow9.Dpi = 254.0!
    Me.XrTableRow9.Name = "XrTableRow9"
    Me.XrTableRow9.Weight = 1.0R
    '
    'XrTableCell25
    '
    Me.XrTableCell25.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
    Me.XrTableCell25.Dpi = 254.0!
    Me.XrTableCell25.Name = "XrTableCell25"
    Me.XrTableCell25.StylePriority.UseBorders = False
    Me.XrTableCell25.StylePriority.UseTextAlignment = False
    Me.XrTableCell25.Text = "Component:"
    Me.XrTableCell25.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
    Me.XrTableCell25.Weight = 0.40947695879270326R
    '
    'dettabcellComponentTree
    '
    Me.dettabcellComponentTree.Borders = CType((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
    Me.dettabcellComponentTree.Dpi = 254.0!
    Me.dettabcellComponentTree.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellComponentTree.Multiline = True
    Me.dettabcellComponentTree.Name = "dettabcellComponentTree"
    Me.dettabcellComponentTree.Padding = New DevExpress.XtraPrinting.PaddingInfo(20, 0, 0, 0, 254.0!)
    Me.dettabcellComponentTree.StylePriority.UseBorders = False
    Me.dettabcellComponentTree.StylePriority.UseFont = False
    Me.dettabcellComponentTree.StylePriority.UsePadding = False
    Me.dettabcellComponentTree.Weight = 2.5905230412072972R
    '
    'XrTableRow10
    '
    Me.XrTableRow10.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell27, Me.XrTableCell28})
    Me.XrTableRow10.Dpi = 254.0!
    Me.XrTableRow10.Name = "XrTableRow10"
    Me.XrTableRow10.Weight = 1.0R
    '
    'XrTableCell27
    '
    Me.XrTableCell27.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
    Me.XrTableCell27.Dpi = 254.0!
    Me.XrTableCell27.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell27.Name = "XrTableCell27"
    Me.XrTableCell27.StylePriority.UseBorders = False
    Me.XrTableCell27.StylePriority.UseFont = False
    Me.XrTableCell27.Text = "Machinery description:"
    Me.XrTableCell27.Weight = 1.5019876981627818R
    '
    'XrTableCell28
    '
    Me.XrTableCell28.Borders = DevExpress.XtraPrinting.BorderSide.Right
    Me.XrTableCell28.Dpi = 254.0!
    Me.XrTableCell28.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell28.Name = "XrTableCell28"
    Me.XrTableCell28.StylePriority.UseBorders = False
    Me.XrTableCell28.StylePriority.UseFont = False
    Me.XrTableCell28.Text = "Manufacturer:"
    Me.XrTableCell28.Weight = 1.4980123018372182R
    '
    'XrTableRow11
    '
    Me.XrTableRow11.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.dettabcellMachineryDescription, Me.dettabcellManufacturerCard})
    Me.XrTableRow11.Dpi = 254.0!
    Me.XrTableRow11.Name = "XrTableRow11"
    Me.XrTableRow11.Weight = 1.0R
    '
    'dettabcellMachineryDescription
    '
    Me.dettabcellMachineryDescription.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
    Me.dettabcellMachineryDescription.Dpi = 254.0!
    Me.dettabcellMachineryDescription.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellMachineryDescription.Multiline = True
    Me.dettabcellMachineryDescription.Name = "dettabcellMachineryDescription"
    Me.dettabcellMachineryDescription.StylePriority.UseBorders = False
    Me.dettabcellMachineryDescription.StylePriority.UseFont = False
    Me.dettabcellMachineryDescription.Weight = 1.5019876981627818R
    '
    'dettabcellManufacturerCard
    '
    Me.dettabcellManufacturerCard.Borders = CType((DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
    Me.dettabcellManufacturerCard.Dpi = 254.0!
    Me.dettabcellManufacturerCard.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellManufacturerCard.Multiline = True
    Me.dettabcellManufacturerCard.Name = "dettabcellManufacturerCard"
    Me.dettabcellManufacturerCard.StylePriority.UseBorders = False
    Me.dettabcellManufacturerCard.StylePriority.UseFont = False
    Me.dettabcellManufacturerCard.Weight = 1.4980123018372182R
    '
    'XrTableRow12
    '
    Me.XrTableRow12.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell31, Me.XrTableCell32})
    Me.XrTableRow12.Dpi = 254.0!
    Me.XrTableRow12.Name = "XrTableRow12"
    Me.XrTableRow12.Weight = 1.0R
    '
    'XrTableCell31
    '
    Me.XrTableCell31.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
    Me.XrTableCell31.Dpi = 254.0!
    Me.XrTableCell31.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell31.Name = "XrTableCell31"
    Me.XrTableCell31.StylePriority.UseBorders = False
    Me.XrTableCell31.StylePriority.UseFont = False
    Me.XrTableCell31.Text = "Contractor:"
    Me.XrTableCell31.Weight = 1.5019876981627818R
    '
    'XrTableCell32
    '
    Me.XrTableCell32.Borders = DevExpress.XtraPrinting.BorderSide.Right
    Me.XrTableCell32.Dpi = 254.0!
    Me.XrTableCell32.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell32.Name = "XrTableCell32"
    Me.XrTableCell32.StylePriority.UseBorders = False
    Me.XrTableCell32.StylePriority.UseFont = False
    Me.XrTableCell32.Text = "Technical manager:"
    Me.XrTableCell32.Weight = 1.4980123018372182R
    '
    'XrTableRow13
    '
    Me.XrTableRow13.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.dettabcellContractorCard, Me.dettabcellTechnicalManagerCard})
    Me.XrTableRow13.Dpi = 254.0!
    Me.XrTableRow13.Name = "XrTableRow13"
    Me.XrTableRow13.Weight = 1.0R
    '
    'dettabcellContractorCard
    '
    Me.dettabcellContractorCard.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
    Me.dettabcellContractorCard.Dpi = 254.0!
    Me.dettabcellContractorCard.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellContractorCard.Multiline = True
    Me.dettabcellContractorCard.Name = "dettabcellContractorCard"
    Me.dettabcellContractorCard.StylePriority.UseBorders = False
    Me.dettabcellContractorCard.StylePriority.UseFont = False
    Me.dettabcellContractorCard.Weight = 1.5019876981627818R
    '
    'dettabcellTechnicalManagerCard
    '
    Me.dettabcellTechnicalManagerCard.Borders = CType((DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
    Me.dettabcellTechnicalManagerCard.Dpi = 254.0!
    Me.dettabcellTechnicalManagerCard.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellTechnicalManagerCard.Multiline = True
    Me.dettabcellTechnicalManagerCard.Name = "dettabcellTechnicalManagerCard"
    Me.dettabcellTechnicalManagerCard.StylePriority.UseBorders = False
    Me.dettabcellTechnicalManagerCard.StylePriority.UseFont = False
    Me.dettabcellTechnicalManagerCard.Weight = 1.4980123018372182R
    '
    'XrTableRow20
    '
    Me.XrTableRow20.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell19})
    Me.XrTableRow20.Dpi = 254.0!
    Me.XrTableRow20.Name = "XrTableRow20"
    Me.XrTableRow20.Weight = 1.0R
    '
    'XrTableCell19
    '
    Me.XrTableCell19.Dpi = 254.0!
    Me.XrTableCell19.Name = "XrTableCell19"
    Me.XrTableCell19.Weight = 3.0R
    '
    'XrTableRow19
    '
    Me.XrTableRow19.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell20, Me.dettabcellWorkDescription})
    Me.XrTableRow19.Dpi = 254.0!
    Me.XrTableRow19.Name = "XrTableRow19"
    Me.XrTableRow19.Weight = 1.0R
    '
    'XrTableCell20
    '
    Me.XrTableCell20.Dpi = 254.0!
    Me.XrTableCell20.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Underline, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrTableCell20.Name = "XrTableCell20"
    Me.XrTableCell20.StylePriority.UseFont = False
    Me.XrTableCell20.StylePriority.UseTextAlignment = False
    Me.XrTableCell20.Text = "Work description:"
    Me.XrTableCell20.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
    Me.XrTableCell20.Weight = 0.46124322310737953R
    '
    'dettabcellWorkDescription
    '
    Me.dettabcellWorkDescription.Dpi = 254.0!
    Me.dettabcellWorkDescription.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellWorkDescription.KeepTogether = True
    Me.dettabcellWorkDescription.Multiline = True
    Me.dettabcellWorkDescription.Name = "dettabcellWorkDescription"
    Me.dettabcellWorkDescription.Padding = New DevExpress.XtraPrinting.PaddingInfo(21, 0, 0, 0, 254.0!)
    Me.dettabcellWorkDescription.StylePriority.UseFont = False
    Me.dettabcellWorkDescription.StylePriority.UsePadding = False
    Me.dettabcellWorkDescription.Weight = 2.5387567768926202R
    '
    'XrTableRow14
    '
    Me.XrTableRow14.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell35, Me.dettabcellLocalisationCard, Me.x1})
    Me.XrTableRow14.Dpi = 254.0!
    Me.XrTableRow14.Name = "XrTableRow14"
    Me.XrTableRow14.Weight = 1.0R
    '
    'XrTableCell35
    '
    Me.XrTableCell35.Dpi = 254.0!
    Me.XrTableCell35.Name = "XrTableCell35"
    Me.XrTableCell35.StylePriority.UseTextAlignment = False
    Me.XrTableCell35.Text = "Localisation:"
    Me.XrTableCell35.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
    Me.XrTableCell35.Weight = 0.46124316753422583R
    '
    'dettabcellLocalisationCard
    '
    Me.dettabcellLocalisationCard.Dpi = 254.0!
    Me.dettabcellLocalisationCard.Multiline = True
    Me.dettabcellLocalisationCard.Name = "dettabcellLocalisationCard"
    Me.dettabcellLocalisationCard.Padding = New DevExpress.XtraPrinting.PaddingInfo(21, 0, 0, 0, 254.0!)
    Me.dettabcellLocalisationCard.StylePriority.UsePadding = False
    Me.dettabcellLocalisationCard.Weight = 1.7579485880866574R
    '
    'x1
    '
    Me.x1.Dpi = 254.0!
    Me.x1.Multiline = True
    Me.x1.Name = "x1"
    Me.x1.Padding = New DevExpress.XtraPrinting.PaddingInfo(20, 0, 0, 0, 254.0!)
    Me.x1.StylePriority.UsePadding = False
    Me.x1.Text = "Required spare parts/materials:"
    Me.x1.Weight = 0.78080824437911672R
    '
    'XrTableRow15
    '
    Me.XrTableRow15.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell37, Me.dettabcellBreakdownReason, Me.dettabcellRequisionOrders})
    Me.XrTableRow15.Dpi = 254.0!
    Me.XrTableRow15.Name = "XrTableRow15"
    Me.XrTableRow15.Weight = 1.0R
    '
    'XrTableCell37
    '
    Me.XrTableCell37.Dpi = 254.0!
    Me.XrTableCell37.Name = "XrTableCell37"
    Me.XrTableCell37.StylePriority.UseTextAlignment = False
    Me.XrTableCell37.Text = "Brakdown reason:"
    Me.XrTableCell37.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
    Me.XrTableCell37.Weight = 0.46124321729114659R
    '
    'dettabcellBreakdownReason
    '
    Me.dettabcellBreakdownReason.Dpi = 254.0!
    Me.dettabcellBreakdownReason.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellBreakdownReason.Multiline = True
    Me.dettabcellBreakdownReason.Name = "dettabcellBreakdownReason"
    Me.dettabcellBreakdownReason.Padding = New DevExpress.XtraPrinting.PaddingInfo(21, 0, 0, 0, 254.0!)
    Me.dettabcellBreakdownReason.StylePriority.UseFont = False
    Me.dettabcellBreakdownReason.StylePriority.UsePadding = False
    Me.dettabcellBreakdownReason.Weight = 1.7579489612635639R
    '
    'dettabcellRequisionOrders
    '
    Me.dettabcellRequisionOrders.Dpi = 254.0!
    Me.dettabcellRequisionOrders.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellRequisionOrders.Multiline = True
    Me.dettabcellRequisionOrders.Name = "dettabcellRequisionOrders"
    Me.dettabcellRequisionOrders.Padding = New DevExpress.XtraPrinting.PaddingInfo(21, 0, 0, 0, 254.0!)
    Me.dettabcellRequisionOrders.StylePriority.UseFont = False
    Me.dettabcellRequisionOrders.StylePriority.UsePadding = False
    Me.dettabcellRequisionOrders.Weight = 0.78080782144528961R
    '
    'XrTableRow18
    '
    Me.XrTableRow18.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell14, Me.dettabcellRemarks})
    Me.XrTableRow18.Dpi = 254.0!
    Me.XrTableRow18.Name = "XrTableRow18"
    Me.XrTableRow18.Weight = 1.0R
    '
    'XrTableCell14
    '
    Me.XrTableCell14.Dpi = 254.0!
    Me.XrTableCell14.Name = "XrTableCell14"
    Me.XrTableCell14.StylePriority.UseTextAlignment = False
    Me.XrTableCell14.Text = "Remarks:"
    Me.XrTableCell14.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
    Me.XrTableCell14.Weight = 0.46124317335045871R
    '
    'dettabcellRemarks
    '
    Me.dettabcellRemarks.Dpi = 254.0!
    Me.dettabcellRemarks.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellRemarks.Multiline = True
    Me.dettabcellRemarks.Name = "dettabcellRemarks"
    Me.dettabcellRemarks.Padding = New DevExpress.XtraPrinting.PaddingInfo(21, 0, 0, 0, 254.0!)
    Me.dettabcellRemarks.StylePriority.UseFont = False
    Me.dettabcellRemarks.StylePriority.UsePadding = False
    Me.dettabcellRemarks.Weight = 2.5387568266495415R
    '
    'XrLabel2
    '
    Me.XrLabel2.Dpi = 254.0!
    Me.XrLabel2.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 114.9583!)
    Me.XrLabel2.Name = "XrLabel2"
    Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
    Me.XrLabel2.SizeF = New System.Drawing.SizeF(1172.104!, 42.33333!)
    Me.XrLabel2.StylePriority.UseFont = False
    Me.XrLabel2.StylePriority.UseTextAlignment = False
    Me.XrLabel2.Text = "Please refer Work Order number on all correspondence"
    Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
    '
    'detlblWorkOrderNumber
    '
    Me.detlblWorkOrderNumber.Dpi = 254.0!
    Me.detlblWorkOrderNumber.Font = New DevExpress.Drawing.DXFont("Arial", 18.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.detlblWorkOrderNumber.LocationFloat = New DevExpress.Utils.PointFloat(513.2915!, 38.22918!)
    Me.detlblWorkOrderNumber.Name = "detlblWorkOrderNumber"
    Me.detlblWorkOrderNumber.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
    Me.detlblWorkOrderNumber.SizeF = New System.Drawing.SizeF(658.8125!, 66.14583!)
    Me.detlblWorkOrderNumber.StylePriority.UseFont = False
    Me.detlblWorkOrderNumber.StylePriority.UseTextAlignment = False
    Me.detlblWorkOrderNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
    '
    'XrLabel1
    '
    Me.XrLabel1.Dpi = 254.0!
    Me.XrLabel1.Font = New DevExpress.Drawing.DXFont("Arial", 18.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 38.22918!)
    Me.XrLabel1.Name = "XrLabel1"
    Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
    Me.XrLabel1.SizeF = New System.Drawing.SizeF(497.4166!, 66.14583!)
    Me.XrLabel1.StylePriority.UseFont = False
    Me.XrLabel1.StylePriority.UseTextAlignment = False
    Me.XrLabel1.Text = "Work Order No."
    Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
    '
    'BindingSource1
    '
    Me.BindingSource1.DataSource = GetType(clsMAPicture)
    '
    'TopMargin
    '
    Me.TopMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.topheadOwnerLogo, Me.topheadOwnerName, Me.headlblVesselName, Me.XrPictureBox1})
    Me.TopMargin.Dpi = 254.0!
    Me.TopMargin.HeightF = 201.0!
    Me.TopMargin.Name = "TopMargin"
    Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
    Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
    '
    'topheadOwnerLogo
    '
    Me.topheadOwnerLogo.Dpi = 254.0!
    Me.topheadOwnerLogo.ImageSource = New DevExpress.XtraPrinting.Drawing.ImageSource(My.Resources.Resources.DalmeBex_logo_Granat_200, True)
    Me.topheadOwnerLogo.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 140.0!)
    Me.topheadOwnerLogo.Name = "topheadOwnerLogo"
    Me.topheadOwnerLogo.SizeF = New System.Drawing.SizeF(185.2082!, 58.93752!)
    Me.topheadOwnerLogo.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
    '
    'headlblVesselName
    '
    Me.headlblVesselName.Dpi = 254.0!
    Me.headlblVesselName.Font = New DevExpress.Drawing.DXFont("Arial", 12.0!, DevExpress.Drawing.DXFontStyle.Bold)
    Me.headlblVesselName.LocationFloat = New DevExpress.Utils.PointFloat(1144.145!, 80.0!)
    Me.headlblVesselName.Name = "headlblVesselName"
    Me.headlblVesselName.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
    Me.headlblVesselName.SizeF = New System.Drawing.SizeF(695.8542!, 47.625!)
    Me.headlblVesselName.StylePriority.UseFont = False
    Me.headlblVesselName.StylePriority.UseTextAlignment = False
    Me.headlblVesselName.Text = "SEA STAR"
    Me.headlblVesselName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
    '
    'XrPictureBox1
    '
    Me.XrPictureBox1.Dpi = 254.0!
    Me.XrPictureBox1.ImageSource = New DevExpress.XtraPrinting.Drawing.ImageSource("img", resources.GetString("XrPictureBox1.ImageSource"))
    Me.XrPictureBox1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 80.0!)
    Me.XrPictureBox1.Name = "XrPictureBox1"
    Me.XrPictureBox1.SizeF = New System.Drawing.SizeF(185.0!, 37.00001!)
    Me.XrPictureBox1.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
    '
    'XrLabel4
    '
    Me.XrLabel4.Dpi = 254.0!
    Me.XrLabel4.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!)
    Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 24.99993!)
    Me.XrLabel4.Name = "XrLabel4"
    Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
    Me.XrLabel4.SizeF = New System.Drawing.SizeF(215.0!, 47.62!)
    Me.XrLabel4.StylePriority.UseFont = False
    Me.XrLabel4.StylePriority.UseTextAlignment = False
    Me.XrLabel4.Text = "Generated by:"
    Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
    '
    'BottomMargin
    '
    Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel3, Me.footlblOrderNumber, Me.XrPageInfo1, Me.XrPageInfo2, Me.XrLabel4, Me.footlblPrintedBy})
    Me.BottomMargin.Dpi = 254.0!
    Me.BottomMargin.HeightF = 180.0!
    Me.BottomMargin.Name = "BottomMargin"
    Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
    Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
    '
    'XrLabel3
    '
    Me.XrLabel3.Dpi = 254.0!
    Me.XrLabel3.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!)
    Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 82.34381!)
    Me.XrLabel3.Name = "XrLabel3"
    Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
    Me.XrLabel3.SizeF = New System.Drawing.SizeF(215.0!, 47.62!)
    Me.XrLabel3.StylePriority.UseFont = False
    Me.XrLabel3.StylePriority.UseTextAlignment = False
    Me.XrLabel3.Text = "Generated:"
    Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
    '
    'footlblOrderNumber
    '
    Me.footlblOrderNumber.Dpi = 254.0!
    Me.footlblOrderNumber.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.footlblOrderNumber.LocationFloat = New DevExpress.Utils.PointFloat(1335.646!, 24.99993!)
    Me.footlblOrderNumber.Name = "footlblOrderNumber"
    Me.footlblOrderNumber.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
    Me.footlblOrderNumber.SizeF = New System.Drawing.SizeF(504.3535!, 42.33333!)
    Me.footlblOrderNumber.StylePriority.UseFont = False
    Me.footlblOrderNumber.StylePriority.UseTextAlignment = False
    Me.footlblOrderNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
    '
    'XrPageInfo1
    '
    Me.XrPageInfo1.Dpi = 254.0!
    Me.XrPageInfo1.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!)
    Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(220.0!, 82.34!)
    Me.XrPageInfo1.Name = "XrPageInfo1"
    Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
    Me.XrPageInfo1.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime
    Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(322.7916!, 44.97916!)
    Me.XrPageInfo1.StylePriority.UseFont = False
    Me.XrPageInfo1.StylePriority.UseTextAlignment = False
    Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
    Me.XrPageInfo1.TextFormatString = "{0:yyyy-MM-dd HH:mm}"
    '
    'footlblPrintedBy
    '
    Me.footlblPrintedBy.Dpi = 254.0!
    Me.footlblPrintedBy.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!)
    Me.footlblPrintedBy.LocationFloat = New DevExpress.Utils.PointFloat(220.0!, 25.0!)
    Me.footlblPrintedBy.Name = "footlblPrintedBy"
    Me.footlblPrintedBy.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
    Me.footlblPrintedBy.SizeF = New System.Drawing.SizeF(1000.0!, 47.62!)
    Me.footlblPrintedBy.StylePriority.UseFont = False
    Me.footlblPrintedBy.StylePriority.UseTextAlignment = False
    Me.footlblPrintedBy.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
    '
    'repWorkOrderPrintout
    '
    Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
    Me.DisplayName = "Work order printout"
    Me.Dpi = 254.0!
    Me.ExportOptions.Html.EmbedImagesInHTML = True
    Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!)
    Me.Margins = New DevExpress.Drawing.DXMargins(156.0!, 103.0!, 201.0!, 180.0!)
    Me.PageHeight = 2970
    Me.PageWidth = 2100
    Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
    Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
    Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
    Me.ShowPreviewMarginLines = False
    Me.SnapGridSize = 31.75!
    Me.Version = "23.2"
    XrWaterMark1.Id = "Watermark1"
    XrWaterMark1.ImagePosition = DevExpress.XtraPrinting.Drawing.WatermarkPosition.Behind
    XrWaterMark1.TextPosition = DevExpress.XtraPrinting.Drawing.WatermarkPosition.Behind
    XrWaterMark1.TextTransparency = 150
    Me.Watermarks.Add(XrWaterMark1)
    CType(Me.detgridPictures, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GridViewPictures, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dettabHeader1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub

    Friend WithEvents XrPageInfo2 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents topheadOwnerName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents headlblVesselName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPictureBox1 As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents footlblPrintedBy As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents topheadOwnerLogo As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents detlblWorkOrderNumber As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents dettabHeader1 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellTitle As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellGroup As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellSource As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow4 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow5 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow6 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell8 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellApprovedStamp As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow7 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell11 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow8 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell12 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell13 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellGeneralDepartment As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell17 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellIncharged As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell16 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellCreatedBy As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellDueDateBegin As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellDateIssue As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellDueDateEnd As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell21 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellPriority As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents footlblOrderNumber As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTableRow9 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell25 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellComponentTree As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow10 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell27 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell28 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow11 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents dettabcellMachineryDescription As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellManufacturerCard As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow12 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell31 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell32 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow13 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents dettabcellContractorCard As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellTechnicalManagerCard As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow14 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell35 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents x1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow15 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell37 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellRequisionOrders As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow18 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents dettabcellRemarks As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents WinControlContainer1 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents detgridPictures As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewPictures As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemPictureEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents XrTableCell14 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow19 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents dettabcellWorkDescription As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow20 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell19 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell20 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellLocalisationCard As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellBreakdownReason As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents colCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPictureFileName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolPicture As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblShipIMONo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTableRow16 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell15 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabcellApprovedBySignature As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell09 As DevExpress.XtraReports.UI.XRTableCell
End Class
