''' <summary>
''' Table of optimal trims in the optimizer report. repOPTIReport appends one row per Tm range to
''' dettabData in the Detail band, under the header row made here.
''' </summary>
Public Class repOPTIReportSub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub
End Class
