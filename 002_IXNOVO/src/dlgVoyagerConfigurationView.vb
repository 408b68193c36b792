''' <summary>
''' Shows server settings in labels. The constructor stores the vessels connection string and then
''' fills every label from a clsServersConfiguration built with that string, so the values are
''' loaded once, when the form is created. The cancel button only closes the form.
''' </summary>
Public Class dlgVoyagerConfigurationView
    Private VesselsConnectionString As String

    Sub New(ByVal nVesselsConnectionString As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        VesselsConnectionString = nVesselsConnectionString
        ' This call has to come after InitializeComponent and after the field is set, because
        ' GetData writes to the labels and reads the connection string.
        GetData()
    End Sub

    Private Sub GetData()

        Dim tVoyagerConfiguration As New clsServersConfiguration(VesselsConnectionString)

        With tVoyagerConfiguration
            lblMsSQLSeverName.Text = .MsSQLServerName
            lblMsSQLSeverLogin.Text = .MsSQLServerLogin
            lblMsSQLVesselsDatabaseName.Text = .MsSQLVesselsDatabaseName
            lblFTPSeverName.Text = .FTPServerName
            lblFTPSeverLogin.Text = .FTPServerLogin
            lblFTPUsersRoot.Text = .FTPUsersRoot
            lblFTPUpgradeRoot.Text = .FTPUpgradeRoot
            lblMySQLSeverName.Text = .MySQLSeverName
            lblMySQLSeverLogin.Text = .MySQLSeverLogin
            ' The timeout and port number are not strings, so they are converted with ToString
            ' before being shown.
            lblMySQLTimeout.Text = .MySQLTimeout.ToString
            lblMySQLPortNumber.Text = .MySQLPortNumber.ToString
            lblMySQLDatabaseName.Text = .MySQLDatabaseName
        End With
        tVoyagerConfiguration = Nothing
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

End Class
