' Stands in for System.Data.SqlClient.SqlDataReader (SQL Server): reads the rows of a statement through Mono.Data.Sqlite,
' giving each column the .NET type SQL Server gives its declared type (int -> Integer, real -> Single, bit -> Boolean,
' datetime -> Date, ...).
Imports Mono.Data.Sqlite

Namespace Global.System.Data.SqlClient

    Public NotInheritable Class SqlDataReader
        Implements IDisposable

        Private ReadOnly _Inner As SqliteDataReader

        Friend Sub New(inner As SqliteDataReader)
            _Inner = inner
        End Sub

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return Item(_Inner.GetOrdinal(name))
            End Get
        End Property

        Default Public ReadOnly Property Item(i As Integer) As Object
            Get
                Dim value As Object = _Inner.GetValue(i)
                Dim type As Type = ClrType(_Inner.GetDataTypeName(i))
                If value Is DBNull.Value OrElse type Is Nothing OrElse type.IsInstanceOfType(value) Then Return value
                Return Convert.ChangeType(value, type, Globalization.CultureInfo.InvariantCulture)
            End Get
        End Property

        ''' <summary>The .NET type SQL Server gives a column of the declared type; Nothing where the value stays as read.</summary>
        Private Shared Function ClrType(declared As String) As Type
            If declared Is Nothing Then Return Nothing
            Select Case declared.ToLowerInvariant().Split("("c)(0).Trim()
                Case "int", "integer" : Return GetType(Integer)
                Case "smallint" : Return GetType(Short)
                Case "tinyint" : Return GetType(Byte)
                Case "bigint" : Return GetType(Long)
                Case "real" : Return GetType(Single)
                Case "float" : Return GetType(Double)
                Case "bit" : Return GetType(Boolean)
                Case "decimal", "numeric", "money", "smallmoney" : Return GetType(Decimal)
                Case "date", "datetime", "datetime2", "smalldatetime" : Return GetType(DateTime)
                Case "nvarchar", "varchar", "nchar", "char", "ntext", "text" : Return GetType(String)
                Case Else : Return Nothing
            End Select
        End Function

        ''' <summary>Adds the rows (and any missing columns) to a table; returns the count of rows.</summary>
        Friend Function LoadInto(table As DataTable) As Integer
            For i As Integer = 0 To _Inner.FieldCount - 1
                If Not table.Columns.Contains(_Inner.GetName(i)) Then
                    table.Columns.Add(_Inner.GetName(i), If(ClrType(_Inner.GetDataTypeName(i)), GetType(Object)))
                End If
            Next
            Dim count As Integer = 0
            While Read()
                Dim row As DataRow = table.NewRow()
                For i As Integer = 0 To _Inner.FieldCount - 1
                    row(_Inner.GetName(i)) = Item(i)
                Next
                table.Rows.Add(row)
                count += 1
            End While
            Return count
        End Function

        Public Function Read() As Boolean
            Return _Inner.Read()
        End Function

        Public Sub Close()
            _Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _Inner.Dispose()
        End Sub

    End Class

End Namespace
