Partial Class repCalendarDetails

    Inherits DevExpress.XtraReports.UI.XtraReport

End Class
