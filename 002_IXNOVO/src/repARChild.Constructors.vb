' Builds this DevExpress report: both constructors run InitializeComponent first, and the second
' then assigns the passed job report item to JobLastReport.
Partial Public Class repARChild
    Inherits DevExpress.XtraReports.UI.XtraReport

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal rOpenMode As String, ByVal rJobReport As clsMALogReportItem)
        InitializeComponent()
        JobLastReport = rJobReport
    End Sub
End Class
