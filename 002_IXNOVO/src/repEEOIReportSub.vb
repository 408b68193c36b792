''' <summary>
''' Layout is in tenths of a millimetre on A4. The 1843-wide table fits the 1846 left between the
''' side margins (2100 − 159 − 95). "Date range" spans From and To because its weight 0.77114 equals
''' 0.38557 + 0.38557, so keep both rows' weights in step.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class repEEOIReportSub
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer adds no container items.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposes the designer's container; the If skips this when finalizing and when the
            ' designer added no container items.
            components.Dispose()
        End If
        ' Stays outside the If so the base report also runs its own cleanup when called from the
        ' finalizer.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Report Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Detail = New DevExpress.XtraReports.UI.DetailBand()
        dettabEEOIDetails = New DevExpress.XtraReports.UI.XRTable()
        XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
        XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
        XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
        XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell()
        XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell()
        XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell()
        XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell()
        XrTableCell11 = New DevExpress.XtraReports.UI.XRTableCell()
        XrTableCell15 = New DevExpress.XtraReports.UI.XRTableCell()
        XrTableCell12 = New DevExpress.XtraReports.UI.XRTableCell()
        XrTableCell13 = New DevExpress.XtraReports.UI.XRTableCell()
        XrTableCell14 = New DevExpress.XtraReports.UI.XRTableCell()
        XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(dettabEEOIDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        ' 
        ' Detail
        ' 
        Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {dettabEEOIDetails, XrLabel1})
        Detail.Dpi = 254.0F
        Detail.HeightF = 275.1667F
        Detail.Name = "Detail"
        Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0F)
        Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        ' 
        ' dettabEEOIDetails
        ' 
        dettabEEOIDetails.Dpi = 254.0F
        dettabEEOIDetails.Font = New DevExpress.Drawing.DXFont("Arial", 9.75F, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CByte(238))})
        dettabEEOIDetails.LocationFloat = New DevExpress.Utils.PointFloat(0.0F, 84.66666F)
        dettabEEOIDetails.Name = "dettabEEOIDetails"
        dettabEEOIDetails.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {XrTableRow1, XrTableRow2})
        dettabEEOIDetails.SizeF = New System.Drawing.SizeF(1843.0F, 178.7292F)
        dettabEEOIDetails.StylePriority.UseFont = False
        ' 
        ' XrTableRow1
        ' 
        XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {XrTableCell1, XrTableCell6, XrTableCell5, XrTableCell2, XrTableCell3, XrTableCell4, XrTableCell7})
        XrTableRow1.Dpi = 254.0F
        XrTableRow1.Name = "XrTableRow1"
        XrTableRow1.Weight = 1.0R
        ' 
        ' XrTableCell1
        ' 
        XrTableCell1.BackColor = System.Drawing.Color.FromArgb(CByte(224), CByte(224), CByte(224))
        XrTableCell1.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        XrTableCell1.Dpi = 254.0F
        XrTableCell1.Font = New DevExpress.Drawing.DXFont("Arial", 9.75F, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CByte(238))})
        XrTableCell1.Name = "XrTableCell1"
        XrTableCell1.StylePriority.UseBackColor = False
        XrTableCell1.StylePriority.UseBorders = False
        XrTableCell1.StylePriority.UseFont = False
        XrTableCell1.StylePriority.UseTextAlignment = False
        XrTableCell1.Text = "Range"
        XrTableCell1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        XrTableCell1.Weight = 0.3627936101429914R
        ' 
        ' XrTableCell6
        ' 
        XrTableCell6.BackColor = System.Drawing.Color.FromArgb(CByte(224), CByte(224), CByte(224))
        XrTableCell6.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        XrTableCell6.Dpi = 254.0F
        XrTableCell6.Font = New DevExpress.Drawing.DXFont("Arial", 9.75F, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CByte(238))})
        XrTableCell6.Name = "XrTableCell6"
        XrTableCell6.StylePriority.UseBackColor = False
        XrTableCell6.StylePriority.UseBorders = False
        XrTableCell6.StylePriority.UseFont = False
        XrTableCell6.StylePriority.UseTextAlignment = False
        XrTableCell6.Text = "Date range"
        XrTableCell6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        XrTableCell6.Weight = 0.7711397804199099R
        ' 
        ' XrTableCell5
        ' 
        XrTableCell5.BackColor = System.Drawing.Color.FromArgb(CByte(224), CByte(224), CByte(224))
        XrTableCell5.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        XrTableCell5.Dpi = 254.0F
        XrTableCell5.Font = New DevExpress.Drawing.DXFont("Arial", 9.75F, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CByte(238))})
        XrTableCell5.Name = "XrTableCell5"
        XrTableCell5.StylePriority.UseBackColor = False
        XrTableCell5.StylePriority.UseBorders = False
        XrTableCell5.StylePriority.UseFont = False
        XrTableCell5.StylePriority.UseTextAlignment = False
        XrTableCell5.Text = "Distance"
        XrTableCell5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        XrTableCell5.Weight = 0.3335098334375158R
        ' 
        ' XrTableCell2
        ' 
        XrTableCell2.BackColor = System.Drawing.Color.FromArgb(CByte(224), CByte(224), CByte(224))
        XrTableCell2.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        XrTableCell2.Dpi = 254.0F
        XrTableCell2.Font = New DevExpress.Drawing.DXFont("Arial", 9.75F, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CByte(238))})
        XrTableCell2.Name = "XrTableCell2"
        XrTableCell2.StylePriority.UseBackColor = False
        XrTableCell2.StylePriority.UseBorders = False
        XrTableCell2.StylePriority.UseFont = False
        XrTableCell2.StylePriority.UseTextAlignment = False
        XrTableCell2.Text = "CO2"
        XrTableCell2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        XrTableCell2.Weight = 0.33188295624784503R
        ' 
        ' XrTableCell3
        ' 
        XrTableCell3.BackColor = System.Drawing.Color.FromArgb(CByte(224), CByte(224), CByte(224))
        XrTableCell3.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        XrTableCell3.Dpi = 254.0F
        XrTableCell3.Font = New DevExpress.Drawing.DXFont("Arial", 9.75F, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CByte(238))})
        XrTableCell3.Name = "XrTableCell3"
        XrTableCell3.StylePriority.UseBackColor = False
        XrTableCell3.StylePriority.UseBorders = False
        XrTableCell3.StylePriority.UseFont = False
        XrTableCell3.StylePriority.UseTextAlignment = False
        XrTableCell3.Text = "t*NM"
        XrTableCell3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        XrTableCell3.Weight = 0.4490180885903737R
        ' 
        ' XrTableCell4
        ' 
        XrTableCell4.BackColor = System.Drawing.Color.FromArgb(CByte(224), CByte(224), CByte(224))
        XrTableCell4.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        XrTableCell4.Dpi = 254.0F
        XrTableCell4.Font = New DevExpress.Drawing.DXFont("Arial", 9.75F, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CByte(238))})
        XrTableCell4.Name = "XrTableCell4"
        XrTableCell4.StylePriority.UseBackColor = False
        XrTableCell4.StylePriority.UseBorders = False
        XrTableCell4.StylePriority.UseFont = False
        XrTableCell4.StylePriority.UseTextAlignment = False
        XrTableCell4.Text = "Weather factor"
        XrTableCell4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        XrTableCell4.Weight = 0.33350982043240884R
        ' 
        ' XrTableCell7
        ' 
        XrTableCell7.BackColor = System.Drawing.Color.FromArgb(CByte(224), CByte(224), CByte(224))
        XrTableCell7.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        XrTableCell7.Dpi = 254.0F
        XrTableCell7.Font = New DevExpress.Drawing.DXFont("Arial", 9.75F, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CByte(238))})
        XrTableCell7.Multiline = True
        XrTableCell7.Name = "XrTableCell7"
        XrTableCell7.StylePriority.UseBackColor = False
        XrTableCell7.StylePriority.UseBorders = False
        XrTableCell7.StylePriority.UseFont = False
        XrTableCell7.StylePriority.UseTextAlignment = False
        XrTableCell7.Text = "EEOI"
        XrTableCell7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        XrTableCell7.Weight = 0.41648057129217075R
        ' 
        ' XrTableRow2
        ' 
        XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {XrTableCell8, XrTableCell9, XrTableCell10, XrTableCell11, XrTableCell15, XrTableCell12, XrTableCell13, XrTableCell14})
        XrTableRow2.Dpi = 254.0F
        XrTableRow2.Name = "XrTableRow2"
        XrTableRow2.Weight = 1.0R
        ' 
        ' XrTableCell8
        ' 
        XrTableCell8.BackColor = System.Drawing.Color.FromArgb(CByte(224), CByte(224), CByte(224))
        XrTableCell8.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        XrTableCell8.CanShrink = True
        XrTableCell8.Dpi = 254.0F
        XrTableCell8.Name = "XrTableCell8"
        XrTableCell8.StylePriority.UseBackColor = False
        XrTableCell8.StylePriority.UseBorders = False
        XrTableCell8.StylePriority.UseTextAlignment = False
        XrTableCell8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        XrTableCell8.Weight = 0.3627936101429914R
        ' 
        ' XrTableCell9
        ' 
        XrTableCell9.BackColor = System.Drawing.Color.FromArgb(CByte(224), CByte(224), CByte(224))
        XrTableCell9.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        XrTableCell9.CanShrink = True
        XrTableCell9.Dpi = 254.0F
        XrTableCell9.Name = "XrTableCell9"
        XrTableCell9.StylePriority.UseBackColor = False
        XrTableCell9.StylePriority.UseBorders = False
        XrTableCell9.StylePriority.UseTextAlignment = False
        XrTableCell9.Text = "From"
        XrTableCell9.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        XrTableCell9.Weight = 0.38556989355662385R
        ' 
        ' XrTableCell10
        ' 
        XrTableCell10.BackColor = System.Drawing.Color.FromArgb(CByte(224), CByte(224), CByte(224))
        XrTableCell10.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        XrTableCell10.CanShrink = True
        XrTableCell10.Dpi = 254.0F
        XrTableCell10.Name = "XrTableCell10"
        XrTableCell10.StylePriority.UseBackColor = False
        XrTableCell10.StylePriority.UseBorders = False
        XrTableCell10.StylePriority.UseTextAlignment = False
        XrTableCell10.Text = "To"
        XrTableCell10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        XrTableCell10.Weight = 0.38556989414964415R
        ' 
        ' XrTableCell11
        ' 
        XrTableCell11.BackColor = System.Drawing.Color.FromArgb(CByte(224), CByte(224), CByte(224))
        XrTableCell11.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        XrTableCell11.CanShrink = True
        XrTableCell11.Dpi = 254.0F
        XrTableCell11.Name = "XrTableCell11"
        XrTableCell11.StylePriority.UseBackColor = False
        XrTableCell11.StylePriority.UseBorders = False
        XrTableCell11.StylePriority.UseTextAlignment = False
        XrTableCell11.Text = "[NM]"
        XrTableCell11.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        XrTableCell11.Weight = 0.33350981708573857R
        ' 
        ' XrTableCell15
        ' 
        XrTableCell15.BackColor = System.Drawing.Color.FromArgb(CByte(224), CByte(224), CByte(224))
        XrTableCell15.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        XrTableCell15.Dpi = 254.0F
        XrTableCell15.Name = "XrTableCell15"
        XrTableCell15.StylePriority.UseBackColor = False
        XrTableCell15.StylePriority.UseBorders = False
        XrTableCell15.StylePriority.UseTextAlignment = False
        XrTableCell15.Text = "[t CO2]"
        XrTableCell15.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        XrTableCell15.Weight = 0.3319189845994278R
        ' 
        ' XrTableCell12
        ' 
        XrTableCell12.BackColor = System.Drawing.Color.FromArgb(CByte(224), CByte(224), CByte(224))
        XrTableCell12.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        XrTableCell12.CanShrink = True
        XrTableCell12.Dpi = 254.0F
        XrTableCell12.Name = "XrTableCell12"
        XrTableCell12.StylePriority.UseBackColor = False
        XrTableCell12.StylePriority.UseBorders = False
        XrTableCell12.StylePriority.UseTextAlignment = False
        XrTableCell12.Text = "[tNM]"
        XrTableCell12.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        XrTableCell12.Weight = 0.44901811282152926R
        ' 
        ' XrTableCell13
        ' 
        XrTableCell13.BackColor = System.Drawing.Color.FromArgb(CByte(224), CByte(224), CByte(224))
        XrTableCell13.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        XrTableCell13.CanShrink = True
        XrTableCell13.Dpi = 254.0F
        XrTableCell13.Name = "XrTableCell13"
        XrTableCell13.StylePriority.UseBackColor = False
        XrTableCell13.StylePriority.UseBorders = False
        XrTableCell13.StylePriority.UseTextAlignment = False
        XrTableCell13.Text = " [-]"
        XrTableCell13.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        XrTableCell13.Weight = 0.33350982920131644R
        ' 
        ' XrTableCell14
        ' 
        XrTableCell14.BackColor = System.Drawing.Color.FromArgb(CByte(224), CByte(224), CByte(224))
        XrTableCell14.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        XrTableCell14.CanShrink = True
        XrTableCell14.Dpi = 254.0F
        XrTableCell14.Name = "XrTableCell14"
        XrTableCell14.StylePriority.UseBackColor = False
        XrTableCell14.StylePriority.UseBorders = False
        XrTableCell14.StylePriority.UseTextAlignment = False
        XrTableCell14.Text = "[g CO2/t*NM]"
        XrTableCell14.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        XrTableCell14.Weight = 0.4164445190059438R
        ' 
        ' XrLabel1
        ' 
        XrLabel1.Dpi = 254.0F
        XrLabel1.Font = New DevExpress.Drawing.DXFont("Arial", 9.75F, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CByte(238))})
        XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(0.0F, 10.58333F)
        XrLabel1.Name = "XrLabel1"
        XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0F)
        XrLabel1.SizeF = New System.Drawing.SizeF(584.7292F, 50.27083F)
        XrLabel1.StylePriority.UseFont = False
        XrLabel1.Text = "EEOI calculations details"
        ' 
        ' TopMargin
        ' 
        TopMargin.Dpi = 254.0F
        TopMargin.HeightF = 254.0F
        TopMargin.Name = "TopMargin"
        TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0F)
        TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        ' 
        ' BottomMargin
        ' 
        BottomMargin.Dpi = 254.0F
        BottomMargin.HeightF = 127.0F
        BottomMargin.Name = "BottomMargin"
        BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0F)
        BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        ' 
        ' repEEOIReportSub
        ' 
        Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Detail, TopMargin, BottomMargin})
        DisplayName = "EEOIReportSub"
        Dpi = 254.0F
        Margins = New DevExpress.Drawing.DXMargins(159.0F, 95.0F, 254.0F, 127.0F)
        PageHeight = 2970
        PageWidth = 2100
        PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        ShowPreviewMarginLines = False
        SnapGridSize = 31.75F
        Version = "12.1"
        CType(dettabEEOIDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    ''' <summary>
    ''' Declaration order here is free; column order comes from the Cells.AddRange calls.
    ''' </summary>
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' Header table 1843 wide; each row divides that width by cell weight, so Range gets 0.36279 of
    ''' 2.99833, about 223.
    ''' </summary>
    Friend WithEvents dettabEEOIDetails As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    ''' <summary>
    ''' Heads the Range column; Cell8 below it has no text and the same weight 0.36279, so both
    ''' column edges line up.
    ''' </summary>
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    ''' <summary>
    ''' In row 1 only this cell has a bottom border, which separates it from the From and To cells
    ''' below.
    ''' </summary>
    Friend WithEvents XrTableCell6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    ''' <summary>
    ''' Has eight cells to row 1's seven; both rows total 2.99833, so each unit cell sits under its
    ''' heading.
    ''' </summary>
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell11 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell12 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell13 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell14 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell8 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    ''' <summary>
    ''' Unit cell under CO2. Its weight is 0.00004 more than the cell above, and Cell14 is 0.00004
    ''' less than Cell7, so the row total holds.
    ''' </summary>
    Friend WithEvents XrTableCell15 As DevExpress.XtraReports.UI.XRTableCell
End Class
