''' <summary>
''' The wait form shown while the maintenance summaries are built or sent by mail.
''' </summary>
Public Class WaitSummary
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        Me.SetDescription("Preparing summary ...")
    End Sub
End Class
