' Stands in for System.Data.SqlClient.SqlTransaction (SQL Server): a local transaction on its connection's SQLite
' database. What it has done takes effect at Commit; closing the connection before Commit rolls it back, as SQL Server
' does.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.SqlClient

    Public NotInheritable Class SqlTransaction

        Private ReadOnly _Inner As SqliteTransaction

        Friend Sub New(connection As SqlConnection)
            _Inner = connection.Inner.BeginTransaction()
        End Sub

        Public Sub Commit()
            _Inner.Commit()
        End Sub

    End Class

End Namespace
