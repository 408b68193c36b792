' Stands in for System.Data.SqlClient.SqlCommand (SQL Server): runs the program's statement, translated where SQLite
' lacks what it uses, on the connection's SQLite database; BACKUP DATABASE ... TO DISK copies the database's file. A
' failing statement raises SqlException with the message.
Imports System.Collections.Generic
Imports System.Data.SqlTypes
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.SqlClient

    Public NotInheritable Class SqlCommand
        Implements IDisposable

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As SqlConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Sub New(cmdText As String, connection As SqlConnection, transaction As SqlTransaction)
            Me.New(cmdText, connection)
            Me.Transaction = transaction
        End Sub

        Public Property CommandText As String = ""
        Public Property Connection As SqlConnection
        ''' <summary>The transaction the command runs in. SQLite runs every command of a connection in the connection's
        ''' transaction, so it is only kept.</summary>
        Public Property Transaction As SqlTransaction
        Public ReadOnly Property Parameters As New SqlParameterCollection()

        Public Function ExecuteNonQuery() As Integer
            Dim inner As SqliteConnection = OpenInner("ExecuteNonQuery")
            Try
                Dim backup As Text.RegularExpressions.Match = SqlTranslator.Backup.Match(CommandText)
                If backup.Success Then
                    BackupDatabase(ValueOf(backup.Groups(1).Value), ValueOf(backup.Groups(2).Value))
                    Return -1
                End If
                Dim statements As String() = SqlTranslator.Translate(CommandText)
                If statements.Length = 1 Then Return RunNonQuery(inner, statements(0))
                ' Several statements stand for one: all or none take effect.
                Using tx As SqliteTransaction = inner.BeginTransaction()
                    For Each statement As String In statements
                        RunNonQuery(inner, statement)
                    Next
                    tx.Commit()
                End Using
                ' With several statements this returns -1 even when they insert, update or delete
                ' rows, whereas the real SqlCommand returns the number of rows affected across the
                ' batch.
                Return -1
            Catch ex As SqliteException
                Throw SqlTranslator.ToSqlException(ex)
            End Try
        End Function

        Public Function ExecuteReader() As SqlDataReader
            Dim inner As SqliteConnection = OpenInner("ExecuteReader")
            Dim statements As String() = SqlTranslator.Translate(CommandText)
            If statements.Length > 1 OrElse SqlTranslator.Backup.IsMatch(CommandText) Then
                ExecuteNonQuery()
                statements = {"SELECT NULL LIMIT 0"}
            End If
            Try
                Return New SqlDataReader(Bind(inner, statements(0)).ExecuteReader())
            Catch ex As SqliteException
                Throw SqlTranslator.ToSqlException(ex)
            End Try
        End Function

        ''' <summary>The first column of the first row; Nothing when there is no row.</summary>
        Public Function ExecuteScalar() As Object
            Using reader As SqlDataReader = ExecuteReader()
                If reader.Read() Then Return reader(0)
                Return Nothing
            End Using
        End Function

        Private Function OpenInner(method As String) As SqliteConnection
            ' When Connection is Nothing, the real SqlCommand's message says the Connection
            ' property has not been initialized; here both cases give the closed-connection
            ' message.
            If Connection Is Nothing OrElse Connection.Inner Is Nothing Then
                Throw New InvalidOperationException(method & " requires an open and available Connection. The connection's current state is closed.")
            End If
            Return Connection.Inner
        End Function

        Private Function RunNonQuery(inner As SqliteConnection, statement As String) As Integer
            Using cmd As SqliteCommand = Bind(inner, statement)
                Dim count As Integer = cmd.ExecuteNonQuery()
                Return If(SqlTranslator.ChangesRows(statement), count, -1)
            End Using
        End Function

        Private Function Bind(inner As SqliteConnection, statement As String) As SqliteCommand
            Dim cmd As New SqliteCommand(statement, inner)
            Dim numbers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each p As SqlParameter In Parameters
                Dim value As Object = ToSqlite(p.Value)
                cmd.Parameters.Add(New SqliteParameter(p.ParameterName, value))
                Select Case Type.GetTypeCode(value.GetType())
                    Case TypeCode.SByte To TypeCode.UInt64 : numbers(p.ParameterName) = "INTEGER"
                    Case TypeCode.Single, TypeCode.Double : numbers(p.ParameterName) = "REAL"
                End Select
            Next
            cmd.CommandText = SqlTranslator.TypeNumbers(statement, numbers)
            Return cmd
        End Function

        ''' <summary>A parameter's value as SQL Server would store it: dates in one sortable text form, within
        ''' SQL Server's datetime range; bits as 1 and 0.</summary>
        Private Shared Function ToSqlite(value As Object) As Object
            ' A parameter left at Nothing is sent as NULL here, whereas the real SqlCommand treats
            ' it as not supplied and the statement fails.
            If value Is Nothing Then Return DBNull.Value
            If TypeOf value Is DateTime Then
                Dim d As DateTime = DirectCast(value, DateTime)
                If d < SqlDateTime.MinValue.Value Then
                    Throw New SqlTypeException("SqlDateTime overflow. Must be between 1/1/1753 12:00:00 AM and 12/31/9999 11:59:59 PM.")
                End If
                Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Globalization.CultureInfo.InvariantCulture)
            End If
            If TypeOf value Is Boolean Then Return If(CBool(value), 1, 0)
            If TypeOf value Is [Enum] Then Return Convert.ToInt64(value)
            If TypeOf value Is Char Then Return value.ToString()
            If TypeOf value Is Decimal Then Return CDbl(value)
            Return value
        End Function

        ''' <summary>The text of a name or path given as a parameter (@name) or as it stands.</summary>
        Private Function ValueOf(token As String) As String
            If token.StartsWith("@") Then
                For Each p As SqlParameter In Parameters
                    If String.Equals(p.ParameterName, token, StringComparison.OrdinalIgnoreCase) Then Return CStr(p.Value)
                Next
                Throw New SqlException("Must declare the scalar variable """ & token & """.", 137)
            End If
            Return token.Trim("'"c, "["c, "]"c)
        End Function

        ''' <summary>BACKUP DATABASE name TO DISK = file: a consistent copy of the database's file.</summary>
        Private Shared Sub BackupDatabase(name As String, file As String)
            Dim source As String = SqlConnection.DatabaseFile(name)
            If Not IO.File.Exists(source) Then
                Throw New SqlException("Database '" & name & "' does not exist. Make sure that the name is entered correctly.", 911)
            End If
            ' An existing file is replaced here, whereas SQL Server's BACKUP by default appends
            ' the backup set to an existing file.
            If IO.File.Exists(file) Then IO.File.Delete(file)
            Using cn As SqliteConnection = SqlConnection.OpenFile(source)
                Using cmd As New SqliteCommand("VACUUM INTO @file", cn)
                    cmd.Parameters.Add(New SqliteParameter("@file", file))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        ''' <summary>
        ''' This does nothing here, whereas the real SqlCommand, being a Component, raises its
        ''' Disposed event when disposed.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
