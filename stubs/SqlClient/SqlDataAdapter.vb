' Stands in for System.Data.SqlClient.SqlDataAdapter (SQL Server): fills a DataSet's table from the command's rows.

Namespace Global.System.Data.SqlClient

    Public NotInheritable Class SqlDataAdapter
        Implements IDisposable

        Private ReadOnly _Command As SqlCommand

        Public Sub New(selectCommand As SqlCommand)
            _Command = selectCommand
        End Sub

        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            ' Added rows stay in the Added state here, unlike SqlDataAdapter, whose Fill leaves
            ' them Unchanged.
            Dim table As DataTable = If(dataSet.Tables.Contains(srcTable), dataSet.Tables(srcTable), dataSet.Tables.Add(srcTable))
            Using reader As SqlDataReader = _Command.ExecuteReader()
                Return reader.LoadInto(table)
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
