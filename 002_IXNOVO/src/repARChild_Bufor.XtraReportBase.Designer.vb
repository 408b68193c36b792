Partial Class repARChild_Bufor
    Inherits DevExpress.XtraReports.UI.XtraReport

End Class
