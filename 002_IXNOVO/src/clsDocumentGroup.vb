' Holds one row of the DocumentsGroups table (stamp, name, prefix, description) and moves it
' between the object and SQL Server. An instance is built empty, with its connection string read
' from the registry through RegistryLoad, or from a stamp and a connection string, which reads the
' matching row at once. LoadByItemStamp repeats that read later against the stored
' ConnectionString. UpdateNew, UpdateEdit and UpdateDelete then each check the table before
' writing and report the outcome as an Integer: the affected row count or a negative code.
' Database errors are shown in a message box instead of being raised to the caller.
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports DevExpress.XtraEditors

Public Class clsDocumentGroup
    Implements IDisposable

    ''' <summary>
    ''' Set by Dispose(Boolean) so that a second Dispose call skips the cleanup branch.
    ''' </summary>
    Private disposedValue As Boolean

    ''' <summary>
    ''' Key that the stamp-based load, UpdateEdit and UpdateDelete match against the ItemStamp
    ''' column; when no stamp is supplied a new GUID string is used.
    ''' </summary>
    Private _ItemStamp As String
    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property
    ''' <summary>
    ''' UpdateNew tests this value for uniqueness, so two groups with different stamps but the same
    ''' name cannot both be inserted through this class.
    ''' </summary>
    Private _GroupName As String
    Public Property GroupName As String
        Get
            Return _GroupName
        End Get
        Set(value As String)
            _GroupName = value
        End Set
    End Property
    Private _GroupPrefix As String
    Public Property GroupPrefix As String
        Get
            Return _GroupPrefix
        End Get
        Set(value As String)
            _GroupPrefix = value
        End Set
    End Property
    Private _GroupDescription As String
    Public Property GroupDescription As String
        Get
            Return _GroupDescription
        End Get
        Set(value As String)
            _GroupDescription = value
        End Set
    End Property
    ''' <summary>
    ''' When this is an empty string, every Update method returns -4 and LoadByItemStamp skips its
    ''' query.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property
    ''' <summary>
    ''' The connection string comes from the registry, and the instance starts as an unsaved group
    ''' with a fresh stamp and empty text fields, ready for UpdateNew.
    ''' </summary>
    Public Sub New()
        RegistryLoad()
        _ItemStamp = System.Guid.NewGuid.ToString
        _GroupName = ""
        _GroupPrefix = ""
        _GroupDescription = ""
    End Sub
    ''' <summary>
    ''' Loads an existing group when ItemStamp is non-empty, otherwise starts a new one with a fresh
    ''' GUID. The registry is not read on this path, so the caller's connection string is the only
    ''' one used.
    ''' </summary>
    Public Sub New(ItemStamp As String, VesselsConnectionString As String, Optional IsFromExport As Boolean = False)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselsConnectionString

            ' With an empty connection string and a non-empty stamp, the query is skipped and the
            ' name, prefix and description fields are not assigned at all.
            If VesselsConnectionString <> "" Then
                Dim sqlConnectionSuppliers As New SqlConnection(VesselsConnectionString)
                Dim sqlCommandSuppliers As New SqlCommand("SELECT * FROM DocumentsGroups WHERE ItemStamp=@ItemStamp", sqlConnectionSuppliers)
                sqlCommandSuppliers.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConnectionSuppliers.Open()
                    Dim Reader As SqlDataReader = sqlCommandSuppliers.ExecuteReader
                    ' Only the first matching row is read; each NULL column becomes an empty
                    ' string, so callers never see DBNull in the properties.
                    If Reader.Read Then

                        If Reader("GroupName") Is DBNull.Value Then
                            _GroupName = ""
                        Else
                            _GroupName = Reader("GroupName").ToString
                        End If
                        If Reader("GroupPrefix") Is DBNull.Value Then
                            _GroupPrefix = ""
                        Else
                            _GroupPrefix = Reader("GroupPrefix").ToString
                        End If
                        If Reader("GroupDescription") Is DBNull.Value Then
                            _GroupDescription = ""
                        Else
                            _GroupDescription = Reader("GroupDescription").ToString
                        End If
                    Else
                        ' No row for this stamp: the instance keeps the given stamp with empty
                        ' text, so a later UpdateNew would insert a row under that stamp.
                        _GroupName = ""
                        _GroupPrefix = ""
                        _GroupDescription = ""
                        _ConnectionString = VesselsConnectionString
                    End If
                    Reader.Close()
                    sqlConnectionSuppliers.Close()
                Catch ex As Exception
                    ' Errors from opening or reading are shown to the user and not rethrown;
                    ' construction still completes with whatever fields were set before the
                    ' failure.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Runs on every path; closing a SqlConnection that is already closed has no
                    ' effect, so the earlier Close calls do not conflict with it.
                    sqlConnectionSuppliers.Close()
                End Try
            End If
        Else
            ' Empty stamp is treated as a new group, e.g. New("", cs) gives a GUID stamp, empty
            ' text fields and ConnectionString = cs.
            _ItemStamp = System.Guid.NewGuid.ToString
            _GroupName = ""
            _GroupPrefix = ""
            _GroupDescription = ""
            _ConnectionString = VesselsConnectionString
        End If

    End Sub

    ''' <summary>
    ''' Re-reads the row for ItemStamp through the ConnectionString already on the instance, so that
    ''' property must be set first. Unlike the constructor, a missing row clears the text fields and
    ''' leaves ConnectionString untouched.
    ''' </summary>
    Public Sub LoadByItemStamp(ItemStamp As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp

            ' With an empty ConnectionString the stamp is replaced but the previous name, prefix
            ' and description stay in place.
            If ConnectionString <> "" Then
                Dim sqlConnectionSuppliers As New SqlConnection(ConnectionString)
                Dim sqlCommandSuppliers As New SqlCommand("SELECT * FROM DocumentsGroups WHERE ItemStamp=@ItemStamp", sqlConnectionSuppliers)
                sqlCommandSuppliers.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConnectionSuppliers.Open()
                    Dim Reader As SqlDataReader = sqlCommandSuppliers.ExecuteReader
                    If Reader.Read Then

                        If Reader("GroupName") Is DBNull.Value Then
                            _GroupName = ""
                        Else
                            _GroupName = Reader("GroupName").ToString
                        End If
                        If Reader("GroupPrefix") Is DBNull.Value Then
                            _GroupPrefix = ""
                        Else
                            _GroupPrefix = Reader("GroupPrefix").ToString
                        End If
                        If Reader("GroupDescription") Is DBNull.Value Then
                            _GroupDescription = ""
                        Else
                            _GroupDescription = Reader("GroupDescription").ToString
                        End If
                    Else
                        _GroupName = ""
                        _GroupPrefix = ""
                        _GroupDescription = ""
                    End If
                    Reader.Close()
                    sqlConnectionSuppliers.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConnectionSuppliers.Close()
                End Try
            End If
        Else
            ' An empty stamp resets the instance to a new group with a fresh GUID while keeping
            ' the connection string.
            _ItemStamp = System.Guid.NewGuid.ToString
            _GroupName = ""
            _GroupPrefix = ""
            _GroupDescription = ""
        End If

    End Sub

    ''' <summary>
    ''' Inserts the current values as a new row. Returns the inserted row count (1 on success), -1
    ''' if any row already has this GroupName, -4 with no connection string. After a shown exception
    ''' the function ends without a Return, so the caller receives Integer's default of 0.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim sqlConnectionSuppliers As New SqlConnection(ConnectionString)
            ' Uniqueness is checked by name, not stamp: with a row named Contracts already stored,
            ' a new group also named Contracts returns -1 even though its GUID is new.
            Dim sqlCommandSuppliers As New SqlCommand("SELECT * FROM DocumentsGroups WHERE GroupName=@GroupName", sqlConnectionSuppliers)
            sqlCommandSuppliers.Parameters.AddWithValue("@GroupName", _GroupName)
            Try
                sqlConnectionSuppliers.Open()
                Dim Records As Integer
                Dim Reader As SqlDataReader = sqlCommandSuppliers.ExecuteReader
                If Not Reader.Read Then
                    ' The reader has to be closed before another command runs on the same
                    ' connection, because an open SqlDataReader keeps the connection busy.
                    Reader.Close()
                    ' VALUES without a column list is positional, so the table must have exactly
                    ' these four columns in this order: ItemStamp, GroupName, GroupPrefix,
                    ' GroupDescription.
                    sqlCommandSuppliers = New SqlCommand("INSERT INTO DocumentsGroups VALUES (@ItemStamp, @GroupName, @GroupPrefix, @GroupDescription)", sqlConnectionSuppliers)
                    sqlCommandSuppliers.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    sqlCommandSuppliers.Parameters.AddWithValue("@GroupName", _GroupName)
                    sqlCommandSuppliers.Parameters.AddWithValue("@GroupPrefix", _GroupPrefix)
                    sqlCommandSuppliers.Parameters.AddWithValue("@GroupDescription", _GroupDescription)
                    Records = sqlCommandSuppliers.ExecuteNonQuery
                    sqlConnectionSuppliers.Close()
                    Return Records
                Else
                    Reader.Close()
                    sqlConnectionSuppliers.Close()
                    Return -1
                End If

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                sqlConnectionSuppliers.Close()
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Overwrites the row whose ItemStamp matches this instance. Returns the updated row count, -2
    ''' if the stamp has no row, -4 with no connection string, and 0 after a shown exception.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim sqlConnectionSuppliers As New SqlConnection(ConnectionString)
            Dim sqlCommandSuppliers As New SqlCommand("SELECT * FROM DocumentsGroups WHERE ItemStamp=@ItemStamp", sqlConnectionSuppliers)
            sqlCommandSuppliers.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                sqlConnectionSuppliers.Open()
                Dim Records As Integer
                Dim Reader As SqlDataReader = sqlCommandSuppliers.ExecuteReader
                If Reader.Read Then
                    Reader.Close()
                    ' ItemStamp is set to the same value it is matched on, so the key never
                    ' changes; only the other three columns take new values. No name-uniqueness
                    ' test is made here, unlike UpdateNew.
                    sqlCommandSuppliers = New SqlCommand("UPDATE DocumentsGroups SET ItemStamp=@ItemStamp, GroupName=@GroupName, GroupPrefix=@GroupPrefix, GroupDescription=@GroupDescription WHERE ItemStamp=@ItemStamp", sqlConnectionSuppliers)
                    sqlCommandSuppliers.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    sqlCommandSuppliers.Parameters.AddWithValue("@GroupName", _GroupName)
                    sqlCommandSuppliers.Parameters.AddWithValue("@GroupPrefix", _GroupPrefix)
                    sqlCommandSuppliers.Parameters.AddWithValue("@GroupDescription", _GroupDescription)
                    Records = sqlCommandSuppliers.ExecuteNonQuery
                    sqlConnectionSuppliers.Close()
                    Return Records
                Else
                    Reader.Close()
                    sqlConnectionSuppliers.Close()
                    Return -2
                End If

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                sqlConnectionSuppliers.Close()
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Deletes the row for this ItemStamp. Returns the deleted row count, -3 if no row has the
    ''' stamp, -4 with no connection string, and 0 after a shown exception. The object's fields stay
    ''' as they were, so UpdateNew afterwards can insert the same group again.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim sqlConnectionSuppliers As New SqlConnection(ConnectionString)
            Dim sqlCommandSuppliers As New SqlCommand("SELECT * FROM DocumentsGroups WHERE ItemStamp=@ItemStamp", sqlConnectionSuppliers)
            sqlCommandSuppliers.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                sqlConnectionSuppliers.Open()
                Dim Records As Integer
                Dim Reader As SqlDataReader = sqlCommandSuppliers.ExecuteReader
                If Reader.Read Then
                    Reader.Close()
                    ' DELETE without FROM is valid T-SQL; every row with this stamp is removed, so
                    ' the returned count is above 1 if the stamp occurs more than once.
                    sqlCommandSuppliers = New SqlCommand("DELETE DocumentsGroups WHERE ItemStamp=@ItemStamp", sqlConnectionSuppliers)
                    sqlCommandSuppliers.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    Records = sqlCommandSuppliers.ExecuteNonQuery
                    sqlConnectionSuppliers.Close()
                    Return Records
                Else
                    Reader.Close()
                    sqlConnectionSuppliers.Close()
                    Return -3
                End If

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                sqlConnectionSuppliers.Close()
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Used only by the parameterless constructor. RegistryCheck runs first, then the CS_VESSELSDB
    ''' value under the current user's ConnectionStrings key is passed through funUnCode and stored;
    ''' a missing value is read as an empty string.
    ''' </summary>
    Private Sub RegistryLoad()
        RegistryCheck()
        Dim regKey As RegistryKey
        regKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\ConnectionStrings")
        ConnectionString = funUnCode(CStr(regKey.GetValue("CS_VESSELSDB", "")))
        regKey.Close()
    End Sub

    ''' <summary>
    ''' Nothing is held between calls, since each method opens and closes its own connection, so
    ''' disposing only records that it has happened.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in "Dispose(disposing As Boolean)" method
        Dispose(disposing:=True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
