Partial Class repPortReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    Private WithEvents RepOperatingReportSub1 As repOperatingReportSub
    Private WithEvents RepOperatingReportSub2 As repOperatingReportSub

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
