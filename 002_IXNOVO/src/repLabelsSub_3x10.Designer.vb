Imports DevExpress.Drawing
Imports DevExpress.XtraReports.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class repLabelsSub_3x10
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Report Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim QrCodeGeneratorFirst As DevExpress.XtraPrinting.BarCode.QRCodeGenerator = New DevExpress.XtraPrinting.BarCode.QRCodeGenerator()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.panBase = New DevExpress.XtraReports.UI.XRPanel()
        Me.lblLocation = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblVoyNo = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblRefNo = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblLocationCaption = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTitleCaption = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblVoyNoCaption = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblRefNoCaption = New DevExpress.XtraReports.UI.XRLabel()
        Me.qrRefNo = New DevExpress.XtraReports.UI.XRBarCode()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 0.0!
        Me.TopMargin.Name = "TopMargin"
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 0.0!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.panBase})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 288.0!
        Me.Detail.HierarchyPrintOptions.Indent = 50.8!
        Me.Detail.Name = "Detail"
        '
        'panBase
        '
        Me.panBase.AnchorHorizontal = DevExpress.XtraReports.UI.HorizontalAnchorStyles.Left
        Me.panBase.AnchorVertical = DevExpress.XtraReports.UI.VerticalAnchorStyles.Top
        Me.panBase.BorderColor = System.Drawing.Color.Gainsboro
        Me.panBase.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.panBase.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.qrRefNo, Me.lblLocation, Me.lblTitle, Me.lblVoyNo, Me.lblRefNo, Me.lblLocationCaption, Me.lblTitleCaption, Me.lblVoyNoCaption, Me.lblRefNoCaption})
        Me.panBase.Dpi = 254.0!
        Me.panBase.LocationFloat = New DevExpress.Utils.PointFloat(10.0!, 10.0!)
        Me.panBase.Name = "panBase"
        Me.panBase.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.panBase.SizeF = New System.Drawing.SizeF(653.0!, 269.0!)
        Me.panBase.StylePriority.UseBorderColor = False
        Me.panBase.StylePriority.UseBorders = False
        Me.panBase.StylePriority.UsePadding = False
        '
        'lblLocation
        '
        Me.lblLocation.AnchorHorizontal = CType((DevExpress.XtraReports.UI.HorizontalAnchorStyles.Right Or DevExpress.XtraReports.UI.HorizontalAnchorStyles.Left), DevExpress.XtraReports.UI.HorizontalAnchorStyles)
        Me.lblLocation.AnchorVertical = DevExpress.XtraReports.UI.VerticalAnchorStyles.Bottom
        Me.lblLocation.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblLocation.CanGrow = False
        Me.lblLocation.Dpi = 254.0!
        Me.lblLocation.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!)
        Me.lblLocation.LocationFloat = New DevExpress.Utils.PointFloat(152.3345!, 223.9624!)
        Me.lblLocation.Multiline = True
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.lblLocation.SizeF = New System.Drawing.SizeF(488.7925!, 34.99995!)
        Me.lblLocation.StylePriority.UseBorders = False
        Me.lblLocation.StylePriority.UseFont = False
        Me.lblLocation.StylePriority.UseTextAlignment = False
        Me.lblLocation.Text = "ABCD"
        Me.lblLocation.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.lblLocation.TextTrimming = DevExpress.Drawing.DXStringTrimming.EllipsisCharacter
        '
        'lblTitle
        '
        Me.lblTitle.AnchorHorizontal = CType((DevExpress.XtraReports.UI.HorizontalAnchorStyles.Right Or DevExpress.XtraReports.UI.HorizontalAnchorStyles.Left), DevExpress.XtraReports.UI.HorizontalAnchorStyles)
        Me.lblTitle.AnchorVertical = CType((DevExpress.XtraReports.UI.VerticalAnchorStyles.Top Or DevExpress.XtraReports.UI.VerticalAnchorStyles.Bottom), DevExpress.XtraReports.UI.VerticalAnchorStyles)
        Me.lblTitle.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblTitle.CanGrow = False
        Me.lblTitle.Dpi = 254.0!
        Me.lblTitle.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!)
        Me.lblTitle.LocationFloat = New DevExpress.Utils.PointFloat(152.3345!, 80.00007!)
        Me.lblTitle.Multiline = True
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 3, 0, 254.0!)
        Me.lblTitle.SizeF = New System.Drawing.SizeF(488.7925!, 143.9624!)
        Me.lblTitle.StylePriority.UseBorders = False
        Me.lblTitle.StylePriority.UseFont = False
        Me.lblTitle.StylePriority.UsePadding = False
        Me.lblTitle.StylePriority.UseTextAlignment = False
        Me.lblTitle.Text = "ABCD"
        Me.lblTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        Me.lblTitle.TextTrimming = DevExpress.Drawing.DXStringTrimming.EllipsisCharacter
        '
        'lblVoyNo
        '
        Me.lblVoyNo.AnchorHorizontal = CType((DevExpress.XtraReports.UI.HorizontalAnchorStyles.Right Or DevExpress.XtraReports.UI.HorizontalAnchorStyles.Left), DevExpress.XtraReports.UI.HorizontalAnchorStyles)
        Me.lblVoyNo.AnchorVertical = DevExpress.XtraReports.UI.VerticalAnchorStyles.Top
        Me.lblVoyNo.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblVoyNo.Dpi = 254.0!
        Me.lblVoyNo.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!)
        Me.lblVoyNo.LocationFloat = New DevExpress.Utils.PointFloat(152.3345!, 44.99999!)
        Me.lblVoyNo.Multiline = True
        Me.lblVoyNo.Name = "lblVoyNo"
        Me.lblVoyNo.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.lblVoyNo.SizeF = New System.Drawing.SizeF(488.7925!, 34.99999!)
        Me.lblVoyNo.StylePriority.UseBorders = False
        Me.lblVoyNo.StylePriority.UseFont = False
        Me.lblVoyNo.StylePriority.UseTextAlignment = False
        Me.lblVoyNo.Text = "0000"
        Me.lblVoyNo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblRefNo
        '
        Me.lblRefNo.AnchorHorizontal = CType((DevExpress.XtraReports.UI.HorizontalAnchorStyles.Right Or DevExpress.XtraReports.UI.HorizontalAnchorStyles.Left), DevExpress.XtraReports.UI.HorizontalAnchorStyles)
        Me.lblRefNo.AnchorVertical = DevExpress.XtraReports.UI.VerticalAnchorStyles.Top
        Me.lblRefNo.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblRefNo.Dpi = 254.0!
        Me.lblRefNo.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblRefNo.LocationFloat = New DevExpress.Utils.PointFloat(152.3345!, 9.999992!)
        Me.lblRefNo.Multiline = True
        Me.lblRefNo.Name = "lblRefNo"
        Me.lblRefNo.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.lblRefNo.SizeF = New System.Drawing.SizeF(488.7925!, 35.0!)
        Me.lblRefNo.StylePriority.UseBorders = False
        Me.lblRefNo.StylePriority.UseFont = False
        Me.lblRefNo.StylePriority.UseTextAlignment = False
        Me.lblRefNo.Text = "0000"
        Me.lblRefNo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblLocationCaption
        '
        Me.lblLocationCaption.AnchorHorizontal = DevExpress.XtraReports.UI.HorizontalAnchorStyles.Left
        Me.lblLocationCaption.AnchorVertical = DevExpress.XtraReports.UI.VerticalAnchorStyles.Bottom
        Me.lblLocationCaption.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblLocationCaption.CanGrow = False
        Me.lblLocationCaption.Dpi = 254.0!
        Me.lblLocationCaption.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!)
        Me.lblLocationCaption.LocationFloat = New DevExpress.Utils.PointFloat(9.999992!, 223.9624!)
        Me.lblLocationCaption.Multiline = True
        Me.lblLocationCaption.Name = "lblLocationCaption"
        Me.lblLocationCaption.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.lblLocationCaption.SizeF = New System.Drawing.SizeF(142.3346!, 34.99998!)
        Me.lblLocationCaption.StylePriority.UseBorders = False
        Me.lblLocationCaption.StylePriority.UseFont = False
        Me.lblLocationCaption.StylePriority.UseTextAlignment = False
        Me.lblLocationCaption.Text = "Location:"
        Me.lblLocationCaption.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'lblTitleCaption
        '
        Me.lblTitleCaption.AnchorHorizontal = DevExpress.XtraReports.UI.HorizontalAnchorStyles.Left
        Me.lblTitleCaption.AnchorVertical = DevExpress.XtraReports.UI.VerticalAnchorStyles.Top
        Me.lblTitleCaption.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblTitleCaption.Dpi = 254.0!
        Me.lblTitleCaption.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!)
        Me.lblTitleCaption.LocationFloat = New DevExpress.Utils.PointFloat(9.999992!, 79.99998!)
        Me.lblTitleCaption.Multiline = True
        Me.lblTitleCaption.Name = "lblTitleCaption"
        Me.lblTitleCaption.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.lblTitleCaption.SizeF = New System.Drawing.SizeF(142.3346!, 39.11151!)
        Me.lblTitleCaption.StylePriority.UseBorders = False
        Me.lblTitleCaption.StylePriority.UseFont = False
        Me.lblTitleCaption.StylePriority.UseTextAlignment = False
        Me.lblTitleCaption.Text = "Title:"
        Me.lblTitleCaption.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomRight
        '
        'lblVoyNoCaption
        '
        Me.lblVoyNoCaption.AnchorHorizontal = DevExpress.XtraReports.UI.HorizontalAnchorStyles.Left
        Me.lblVoyNoCaption.AnchorVertical = DevExpress.XtraReports.UI.VerticalAnchorStyles.Top
        Me.lblVoyNoCaption.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblVoyNoCaption.Dpi = 254.0!
        Me.lblVoyNoCaption.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!)
        Me.lblVoyNoCaption.LocationFloat = New DevExpress.Utils.PointFloat(9.999992!, 44.99999!)
        Me.lblVoyNoCaption.Multiline = True
        Me.lblVoyNoCaption.Name = "lblVoyNoCaption"
        Me.lblVoyNoCaption.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.lblVoyNoCaption.SizeF = New System.Drawing.SizeF(142.3346!, 34.99999!)
        Me.lblVoyNoCaption.StylePriority.UseBorders = False
        Me.lblVoyNoCaption.StylePriority.UseFont = False
        Me.lblVoyNoCaption.StylePriority.UseTextAlignment = False
        Me.lblVoyNoCaption.Text = "Voy. no:"
        Me.lblVoyNoCaption.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'lblRefNoCaption
        '
        Me.lblRefNoCaption.AnchorHorizontal = DevExpress.XtraReports.UI.HorizontalAnchorStyles.Left
        Me.lblRefNoCaption.AnchorVertical = DevExpress.XtraReports.UI.VerticalAnchorStyles.Top
        Me.lblRefNoCaption.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.lblRefNoCaption.Dpi = 254.0!
        Me.lblRefNoCaption.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblRefNoCaption.LocationFloat = New DevExpress.Utils.PointFloat(9.999992!, 9.999992!)
        Me.lblRefNoCaption.Multiline = True
        Me.lblRefNoCaption.Name = "lblRefNoCaption"
        Me.lblRefNoCaption.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.lblRefNoCaption.SizeF = New System.Drawing.SizeF(142.3346!, 35.0!)
        Me.lblRefNoCaption.StylePriority.UseBorders = False
        Me.lblRefNoCaption.StylePriority.UseFont = False
        Me.lblRefNoCaption.StylePriority.UseTextAlignment = False
        Me.lblRefNoCaption.Text = "Ref. no:"
        Me.lblRefNoCaption.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'qrRefNo
        '
        Me.qrRefNo.Alignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.qrRefNo.AnchorHorizontal = DevExpress.XtraReports.UI.HorizontalAnchorStyles.Left
        Me.qrRefNo.AnchorVertical = DevExpress.XtraReports.UI.VerticalAnchorStyles.Top
        Me.qrRefNo.AutoModule = True
        Me.qrRefNo.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.qrRefNo.Dpi = 254.0!
        Me.qrRefNo.Font = New DevExpress.Drawing.DXFont("Arial", 7.0!)
        Me.qrRefNo.LocationFloat = New DevExpress.Utils.PointFloat(9.999992!, 119.1115!)
        Me.qrRefNo.Module = 5.08!
        Me.qrRefNo.Name = "qrRefNo"
        Me.qrRefNo.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.qrRefNo.ShowText = False
        Me.qrRefNo.SizeF = New System.Drawing.SizeF(142.3346!, 104.8509!)
        Me.qrRefNo.StylePriority.UseBorders = False
        Me.qrRefNo.StylePriority.UseFont = False
        Me.qrRefNo.StylePriority.UsePadding = False
        Me.qrRefNo.StylePriority.UseTextAlignment = False
        Me.qrRefNo.Symbology = QrCodeGeneratorFirst
        Me.qrRefNo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'repLabelsSub_3x10
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.Detail})
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!)
        Me.Margins = New DevExpress.Drawing.DXMargins(0.0!, 0.0!, 0.0!, 0.0!)
        Me.PageHeight = 288
        Me.PageWidth = 673
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.Custom
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.SnapGridSize = 25.0!
        Me.Version = "22.2"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents panBase As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents lblLocation As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblVoyNo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblRefNo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblLocationCaption As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTitleCaption As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblVoyNoCaption As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblRefNoCaption As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents qrRefNo As DevExpress.XtraReports.UI.XRBarCode
End Class
