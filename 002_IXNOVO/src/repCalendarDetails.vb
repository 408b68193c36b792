' A DevExpress report class whose constructor only runs InitializeComponent.
Partial Class repCalendarDetails
	Inherits DevExpress.XtraReports.UI.XtraReport

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
