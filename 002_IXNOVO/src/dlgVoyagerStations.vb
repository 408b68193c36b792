Public Class dlgVoyagerStations

    Dim VesselsConnectionString As String

    Public Sub New(ByVal nVesselsConnectionString As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        VesselsConnectionString = nVesselsConnectionString
        ' Runs in New, so load errors throw before showing.
        Call GetData()

    End Sub

    Private Sub GetData()

        Dim cls As New clsVoyagerStations(VesselsConnectionString)

        ' Replaces the designer binding source; columns still bind by FieldName.
        Me.gridVoyagerStations.DataSource = cls
        Call Me.gridVoyagerStations.MainView.RefreshData()

    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click

        Me.Close()

    End Sub
End Class
