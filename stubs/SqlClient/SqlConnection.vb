' Stands in for System.Data.SqlClient.SqlConnection (SQL Server): the members the program calls. The connection
' string's database (Initial Catalog or Database) names a SQLite file DBNAME.sqlite in the folder given by the
' environment variable IXNOVO_SQL_DATA, or else in a "data" folder beside the program; Mono.Data.Sqlite does the work.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.SqlClient

    Public NotInheritable Class SqlConnection
        Implements IDisposable

        Private _ConnectionString As String = ""
        Friend Inner As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            _ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String
            Get
                Return _ConnectionString
            End Get
            Set(value As String)
                _ConnectionString = value
            End Set
        End Property

        ''' <summary>The database named by the connection string.</summary>
        Public ReadOnly Property Database As String
            Get
                Dim b As New DbConnectionStringBuilder()
                b.ConnectionString = _ConnectionString
                For Each key As String In {"Initial Catalog", "Database"}
                    If b.ContainsKey(key) Then Return CStr(b(key))
                Next
                Return "master"
            End Get
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return Inner.State
            End Get
        End Property

        ''' <summary>The folder holding the database files.</summary>
        Friend Shared Function DataFolder() As String
            Dim folder As String = Environment.GetEnvironmentVariable("IXNOVO_SQL_DATA")
            If String.IsNullOrEmpty(folder) Then folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
            Return folder
        End Function

        Friend Shared Function DatabaseFile(name As String) As String
            Return Path.Combine(DataFolder(), name & ".sqlite")
        End Function

        Public Sub Open()
            If State = ConnectionState.Open Then
                Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            End If
            Dim file As String = DatabaseFile(Database)
            ' The server's own database, master, which a connection naming no database opens, is always there.
            If Not IO.File.Exists(file) AndAlso Database <> "master" Then
                Throw New SqlException("Cannot open database """ & Database & """ requested by the login. The login failed.", 4060)
            End If
            Inner = OpenFile(file)
        End Sub

        ''' <summary>An open SQLite connection to a database file. Write-ahead logging lets one connection write
        ''' while another reads, as SQL Server does.</summary>
        Friend Shared Function OpenFile(file As String) As SqliteConnection
            Dim cn As New SqliteConnection("Data Source=" & file & ";Version=3;Default Timeout=30;Journal Mode=Wal")
            cn.Open()
            Return cn
        End Function

        ''' <summary>A local transaction, in which the commands given it run until Commit.</summary>
        Public Function BeginTransaction() As SqlTransaction
            If Inner Is Nothing Then Throw New InvalidOperationException("Invalid operation. The connection is closed.")
            Return New SqlTransaction(Me)
        End Function

        Public Sub Close()
            If Inner IsNot Nothing Then
                Inner.Dispose()
                Inner = Nothing
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

    End Class

End Namespace
