''' <summary>
''' Caption card at the left of each part group in the engine report: the group name in the top
''' cell, then the names of the rows that the item cards (repEngineReportDetail) beside it show.
''' </summary>
Public Class repEngineReportDetailCaption

    Public Sub New(ByVal relCaption As String)

        ' This call is required by the designer.
        InitializeComponent()

        Me.lblCaption.Text = relCaption

    End Sub
End Class
