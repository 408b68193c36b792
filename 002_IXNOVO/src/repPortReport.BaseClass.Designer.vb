Partial Class repPortReport
    Inherits DevExpress.XtraReports.UI.XtraReport

End Class
