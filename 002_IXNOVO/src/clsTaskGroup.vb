' Represents one row of the TasksGroups table: a GUID-string ItemStamp together with a task
' number, name and description. An instance gets its connection string either from the current
' user's registry, through the parameterless constructor, or from the caller. It can then be
' filled from the table by ItemStamp, through the second constructor or Load. UpdateNew,
' UpdateEdit and UpdateDelete each open their own connection, run a SELECT check first, then
' insert, update or delete, and return the affected row count or a negative code.
Imports Microsoft.Win32

Public Class clsTaskGroup
    Implements IDisposable

    Private _ItemStamp As String
    Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property

    Private _TaskNo As String
    Property TaskNo As String
        Get
            Return _TaskNo
        End Get
        Set(value As String)
            _TaskNo = value
        End Set
    End Property

    Private _TaskName As String
    Property TaskName As String
        Get
            Return _TaskName
        End Get
        Set(value As String)
            _TaskName = value
        End Set
    End Property

    Private _TaskDescription As String
    Property TaskDescription As String
        Get
            Return _TaskDescription
        End Get
        Set(value As String)
            _TaskDescription = value
        End Set
    End Property
    Private _ConnectionString As String
    Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the connection string before filling the other fields. The stamp is a new GUID, so the
    ''' object describes a new group until Load is called.
    ''' </summary>
    Public Sub New()

        RegistryLoad()

        _ItemStamp = Guid.NewGuid.ToString
        _TaskNo = ""
        _TaskName = ""
        _TaskDescription = ""

    End Sub
    ''' <summary>
    ''' Calls RegistryCheck before opening the ConnectionStrings subkey read-only. The CS_VESSELSDB
    ''' value, or an empty string when it is absent, is passed through funUnCode and stored in
    ''' ConnectionString.
    ''' </summary>
    Private Sub RegistryLoad()
        Dim RegKey As RegistryKey

        Call RegistryCheck()
        RegKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\ConnectionStrings")
        ConnectionString = funUnCode(RegKey.GetValue("CS_VESSELSDB", ""))
        RegKey.Close()

    End Sub
    ''' <summary>
    ''' An empty ItemStamp creates a fresh group with a new GUID and blank fields; otherwise the row
    ''' with that stamp is read. When a stamp is given but the connection string is empty, no query
    ''' runs and TaskNo, TaskName and TaskDescription stay Nothing rather than empty strings.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselsConnectionString As String, Optional ByVal IsFromExport As Boolean = False)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselsConnectionString

            If ConnectionString <> "" Then
                Dim SqlConn As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConnectionString)
                Dim SqlComm As SqlClient.SqlCommand
                Dim SqlText As String = "SELECT * FROM TasksGroups WHERE ItemStamp=@ItemStamp"
                SqlComm = New SqlClient.SqlCommand(SqlText, SqlConn)
                SqlComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    SqlConn.Open()
                    Dim DataReader As SqlClient.SqlDataReader = SqlComm.ExecuteReader()
                    If DataReader.Read = True Then
                        ' NULL columns are mapped explicitly to empty strings.
                        If DataReader.Item("TaskNo") Is DBNull.Value Then
                            _TaskNo = ""
                        Else
                            _TaskNo = DataReader.Item("TaskNo").ToString()
                        End If

                        If DataReader.Item("TaskName") Is DBNull.Value Then
                            _TaskName = ""
                        Else
                            _TaskName = DataReader.Item("TaskName").ToString()
                        End If
                        If DataReader.Item("TaskDescription") Is DBNull.Value Then
                            _TaskDescription = ""
                        Else
                            _TaskDescription = DataReader.Item("TaskDescription").ToString()
                        End If
                    Else
                        ' With no matching row, the fields are blanked but the requested stamp is
                        ' kept. UpdateNew would then insert under that stamp, and UpdateEdit would
                        ' return -2.
                        _TaskNo = ""
                        _TaskName = ""
                        _TaskDescription = ""

                        _ConnectionString = VesselsConnectionString
                    End If

                    DataReader.Close()
                    SqlConn.Close()
                Catch ex As Exception
                    ' Errors are shown to the user and not rethrown, leaving whatever fields had
                    ' been set before the failure.
                    SqlConn.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString
            _TaskNo = ""
            _TaskName = ""
            _TaskDescription = ""

            _ConnectionString = VesselsConnectionString

        End If
    End Sub
    ''' <summary>
    ''' Performs the same lookup as the constructor but reuses the ConnectionString already on the
    ''' object. The parameterless constructor followed by Load therefore reads from the
    ''' registry-configured database.
    ''' </summary>
    Public Sub Load(ByVal ItemStamp As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp

            If ConnectionString <> "" Then
                Dim SqlConn As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConnectionString)
                Dim SqlComm As SqlClient.SqlCommand
                Dim SqlText As String = "SELECT * FROM TasksGroups WHERE ItemStamp=@ItemStamp"
                SqlComm = New SqlClient.SqlCommand(SqlText, SqlConn)
                SqlComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    SqlConn.Open()
                    Dim DataReader As SqlClient.SqlDataReader = SqlComm.ExecuteReader()
                    If DataReader.Read = True Then
                        If DataReader.Item("TaskNo") Is DBNull.Value Then
                            _TaskNo = ""
                        Else
                            _TaskNo = DataReader.Item("TaskNo").ToString()
                        End If

                        If DataReader.Item("TaskName") Is DBNull.Value Then
                            _TaskName = ""
                        Else
                            _TaskName = DataReader.Item("TaskName").ToString()
                        End If
                        If DataReader.Item("TaskDescription") Is DBNull.Value Then
                            _TaskDescription = ""
                        Else
                            _TaskDescription = DataReader.Item("TaskDescription").ToString()
                        End If
                    Else
                        _TaskNo = ""
                        _TaskName = ""
                        _TaskDescription = ""
                    End If
                    DataReader.Close()
                    SqlConn.Close()
                Catch ex As Exception
                    SqlConn.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString
            _TaskNo = ""
            _TaskName = ""
            _TaskDescription = ""
        End If
    End Sub
    ''' <summary>
    ''' Uniqueness is checked by TaskNo, not ItemStamp: if any row already has this task number,
    ''' nothing is inserted and -1 is returned. On success it returns the number of rows inserted.
    ''' It returns -4 with no connection string, and 0 when an exception is caught, because the
    ''' function then ends without a Return.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim SqlConn As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConnectionString)
            Dim SqlComm As SqlClient.SqlCommand
            Dim SqlText As String = "SELECT * FROM TasksGroups WHERE TaskNo=@TaskNo"
            SqlComm = New SqlClient.SqlCommand(SqlText, SqlConn)
            SqlComm.Parameters.AddWithValue("@TaskNo", _TaskNo)
            Try
                SqlConn.Open()
                Dim DataReader As SqlClient.SqlDataReader = SqlComm.ExecuteReader()
                If DataReader.Read = False Then
                    ' The reader must be closed before a second command runs on the same
                    ' connection, since SqlConnection allows only one open reader unless multiple
                    ' active result sets are enabled.
                    DataReader.Close()
                    ' VALUES without a column list depends on the table having exactly these four
                    ' columns in this order.
                    SqlText = "INSERT INTO TasksGroups VALUES (@ItemStamp, @TaskNo, @TaskName, @TaskDescription)"
                    Dim SqlComm2 As New SqlClient.SqlCommand(SqlText, SqlConn)
                    SqlComm2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    SqlComm2.Parameters.AddWithValue("@TaskNo", _TaskNo)
                    SqlComm2.Parameters.AddWithValue("@TaskName", _TaskName)
                    SqlComm2.Parameters.AddWithValue("@TaskDescription", _TaskDescription)
                    Dim res As Integer = SqlComm2.ExecuteNonQuery()
                    SqlConn.Close()
                    Return res
                Else
                    DataReader.Close()
                    SqlConn.Close()
                    Return -1
                End If
            Catch ex As Exception
                SqlConn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Finds the row by ItemStamp and overwrites all of its fields. It returns the affected row
    ''' count, -2 when no row has this stamp, -4 with no connection string, and 0 after a caught
    ''' exception. Unlike UpdateNew, it does not check TaskNo for duplicates.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim SqlConn As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConnectionString)
            Dim SqlComm As SqlClient.SqlCommand
            Dim SqlText As String = "SELECT * FROM TasksGroups WHERE ItemStamp=@ItemStamp"
            SqlComm = New SqlClient.SqlCommand(SqlText, SqlConn)
            SqlComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                SqlConn.Open()
                Dim DataReader As SqlClient.SqlDataReader = SqlComm.ExecuteReader()
                If DataReader.Read = True Then
                    DataReader.Close()
                    ' ItemStamp is set to its own value, so the row keeps its identity.
                    SqlText = "UPDATE TasksGroups SET ItemStamp=@ItemStamp, TaskNo=@TaskNo, TaskName=@TaskName, TaskDescription=@TaskDescription WHERE ItemStamp=@ItemStamp"
                    Dim SqlComm2 As New SqlClient.SqlCommand(SqlText, SqlConn)
                    SqlComm2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    SqlComm2.Parameters.AddWithValue("@TaskNo", _TaskNo)
                    SqlComm2.Parameters.AddWithValue("@TaskName", _TaskName)
                    SqlComm2.Parameters.AddWithValue("@TaskDescription", _TaskDescription)
                    Dim res As Integer = SqlComm2.ExecuteNonQuery()
                    SqlConn.Close()
                    Return res
                Else
                    DataReader.Close()
                    SqlConn.Close()
                    Return -2
                End If
            Catch ex As Exception
                SqlConn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Deletes the row with this ItemStamp and leaves the in-memory fields unchanged. It returns
    ''' the row count, -3 when the row is absent, -4 with no connection string, and 0 after a caught
    ''' exception.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim SqlConn As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConnectionString)
            Dim SqlComm As SqlClient.SqlCommand
            Dim SqlText As String = "SELECT * FROM TasksGroups WHERE ItemStamp=@ItemStamp"
            SqlComm = New SqlClient.SqlCommand(SqlText, SqlConn)
            SqlComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                SqlConn.Open()
                Dim DataReader As SqlClient.SqlDataReader = SqlComm.ExecuteReader()
                If DataReader.Read = True Then
                    DataReader.Close()
                    ' DELETE without FROM is accepted by T-SQL.
                    SqlText = "DELETE TasksGroups WHERE ItemStamp=@ItemStamp"
                    Dim SqlComm2 As New SqlClient.SqlCommand(SqlText, SqlConn)
                    SqlComm2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    Dim res As Integer = SqlComm2.ExecuteNonQuery()
                    SqlConn.Close()
                    Return res
                Else
                    DataReader.Close()
                    SqlConn.Close()
                    Return -3
                End If
            Catch ex As Exception
                SqlConn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

#Region " IDisposable Support "
    Private disposedValue As Boolean

    ''' <summary>
    ''' Only marks the object disposed; each database method opens and closes its own connection, so
    ''' nothing is held between calls.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
