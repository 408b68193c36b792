' Maps one row of the Positions table, keyed by the GUID string ItemStamp, onto an object holding
' a Polish name, an English name and a prefix, and saves it back. The parameterless constructor
' reads the connection string from the current user's registry and starts a blank record with a
' new GUID. The other constructor and the Load methods fill the fields from the database. Callers
' then set properties and call UpdateNew, UpdateEdit or UpdateDelete. Each of these opens its own
' SqlConnection, checks first for a matching row, and returns either the affected row count or a
' negative code: -1 for a duplicate name, -2 or -3 for a missing row, and -4 for no connection
' string. Database errors are shown in a message box instead of being thrown, so after a failure
' the caller usually gets 0 back.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports Microsoft.Win32

Public Class clsPosition : Implements IDisposable
    ''' <summary>
    ''' Only Dispose sets this flag, and only Dispose reads it.
    ''' </summary>
    Private disposedValue As Boolean = False

#Region " PROPERTIES "
    ''' <summary>
    ''' Row key. Every path that has no key to load assigns a new GUID string here, so UpdateNew
    ''' always has a key to insert.
    ''' </summary>
    Private _ItemStamp As String
    Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    Private _PositionPolish As String
    Property PositionPolish() As String
        Get
            Return _PositionPolish
        End Get
        Set(ByVal value As String)
            _PositionPolish = value
        End Set
    End Property
    Private _PositionEnglish As String
    Property PositionEnglish() As String
        Get
            Return _PositionEnglish
        End Get
        Set(ByVal value As String)
            _PositionEnglish = value
        End Set
    End Property
    Private _Prefix As String
    Property Prefix() As String
        Get
            Return _Prefix
        End Get
        Set(ByVal value As String)
            _Prefix = value
        End Set
    End Property
    ''' <summary>
    ''' When this is empty, every database method stops before connecting: the Load methods keep
    ''' only their input value, and the Update methods return -4.
    ''' </summary>
    Private _ConnectionString As String
    Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

#End Region

#Region " METHODS "

    ''' <summary>
    ''' RegistryLoad runs first so the connection string is in place before the blank record is
    ''' built and any Load call is made.
    ''' </summary>
    Public Sub New()
        RegistryLoad()
        _ItemStamp = Guid.NewGuid.ToString
        _PositionPolish = ""
        _PositionEnglish = ""
        _Prefix = ""
    End Sub

    Private Sub RegistryLoad()
        Dim reg As RegistryKey
        RegistryCheck()
        reg = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\ConnectionStrings")
        ' A missing CS_VESSELSDB value is read as an empty string before it is passed through
        ' funUnCode.
        ConnectionString = funUnCode(CStr(reg.GetValue("CS_VESSELSDB", "")))
        reg.Close()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one takes the connection string from the caller
    ''' and does not read the registry. An empty ItemStamp gives a blank record with a new GUID and
    ''' no database query.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselsConnectionString As String, Optional ByVal IsFromExport As Boolean = False)
        If ItemStamp = "" Then
            _ItemStamp = Guid.NewGuid.ToString
            _PositionPolish = ""
            _PositionEnglish = ""
            _Prefix = ""
            _ConnectionString = VesselsConnectionString
            Exit Sub
        End If
        _ItemStamp = ItemStamp
        _ConnectionString = VesselsConnectionString

        ' With a key but no connection string, the text fields are never assigned and stay
        ' Nothing, not empty strings.
        If ConnectionString = "" Then Exit Sub
        Dim sConnection As String = ConnectionString

        Dim MyConnection As New SqlConnection(sConnection)
        Dim sSQL As String = "SELECT * FROM Positions WHERE ItemStamp=@ItemStamp"
        Dim MyCommand As New SqlCommand(sSQL, MyConnection)
        MyCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
        Try
            MyConnection.Open()
            Dim myReader As SqlDataReader = MyCommand.ExecuteReader
            ' Only the first row is read. If no row matches, the supplied key is kept and the
            ' fields are blanked, so a later UpdateNew would insert under that key.
            If myReader.Read Then
                ' DBNull columns become empty strings, so the properties never return DBNull.
                If myReader.Item("PositionPolish") Is DBNull.Value Then _PositionPolish = "" Else _PositionPolish = myReader.Item("PositionPolish").ToString
                If myReader.Item("PositionEnglish") Is DBNull.Value Then _PositionEnglish = "" Else _PositionEnglish = myReader.Item("PositionEnglish").ToString
                If myReader.Item("Prefix") Is DBNull.Value Then _Prefix = "" Else _Prefix = myReader.Item("Prefix").ToString
            Else
                _PositionPolish = ""
                _PositionEnglish = ""
                _Prefix = ""
                _ConnectionString = VesselsConnectionString
            End If
            myReader.Close()
            MyConnection.Close()
        Catch ex As Exception
            ' The error is shown and swallowed. The object keeps whatever fields were set before
            ' the failure, and the caller gets no exception.
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Closing again here also covers the exception path. Calling Close on an already
            ' closed SqlConnection does nothing.
            MyConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as the keyed constructor, but it reuses the ConnectionString already held by the
    ''' object and leaves it unchanged on a miss.
    ''' </summary>
    Public Sub Load(ByVal ItemStamp As String)
        If ItemStamp = "" Then
            _ItemStamp = Guid.NewGuid.ToString
            _PositionPolish = ""
            _PositionEnglish = ""
            _Prefix = ""
            Exit Sub
        End If
        _ItemStamp = ItemStamp

        If ConnectionString = "" Then Exit Sub
        Dim sConnection As String = ConnectionString

        Dim MyConnection As New SqlConnection(sConnection)
        Dim sSQL As String = "SELECT * FROM Positions WHERE ItemStamp=@ItemStamp"
        Dim MyCommand As New SqlCommand(sSQL, MyConnection)
        MyCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
        Try
            MyConnection.Open()
            Dim myReader As SqlDataReader = MyCommand.ExecuteReader
            If myReader.Read Then
                If myReader.Item("PositionPolish") Is DBNull.Value Then _PositionPolish = "" Else _PositionPolish = myReader.Item("PositionPolish").ToString
                If myReader.Item("PositionEnglish") Is DBNull.Value Then _PositionEnglish = "" Else _PositionEnglish = myReader.Item("PositionEnglish").ToString
                If myReader.Item("Prefix") Is DBNull.Value Then _Prefix = "" Else _Prefix = myReader.Item("Prefix").ToString
            Else
                _PositionPolish = ""
                _PositionEnglish = ""
                _Prefix = ""
            End If
            myReader.Close()
            MyConnection.Close()
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks the record up by its Polish name. On a match, ItemStamp is replaced by the row's key,
    ''' so UpdateEdit and UpdateDelete then target that row.
    ''' </summary>
    Public Sub LoadByPositionPOL(ByVal Position As String)
        If Position = "" Then
            _ItemStamp = Guid.NewGuid.ToString
            _PositionPolish = ""
            _PositionEnglish = ""
            _Prefix = ""
            Exit Sub
        End If
        ' The name is stored before the query because the query parameter is read from this field.
        _PositionPolish = Position

        If ConnectionString = "" Then Exit Sub
        Dim sConnection As String = ConnectionString

        Dim MyConnection As New SqlConnection(sConnection)
        Dim sSQL As String = "SELECT * FROM Positions WHERE PositionPolish=@PositionPolish"
        Dim MyCommand As New SqlCommand(sSQL, MyConnection)
        MyCommand.Parameters.AddWithValue("@PositionPolish", _PositionPolish)
        Try
            MyConnection.Open()
            Dim myReader As SqlDataReader = MyCommand.ExecuteReader
            ' If several rows share the same Polish name, only the first one the server returns is
            ' used.
            If myReader.Read Then
                If myReader.Item("ItemStamp") Is DBNull.Value Then _ItemStamp = "" Else _ItemStamp = myReader.Item("ItemStamp").ToString
                If myReader.Item("PositionPolish") Is DBNull.Value Then _PositionPolish = "" Else _PositionPolish = myReader.Item("PositionPolish").ToString
                If myReader.Item("PositionEnglish") Is DBNull.Value Then _PositionEnglish = "" Else _PositionEnglish = myReader.Item("PositionEnglish").ToString
                If myReader.Item("Prefix") Is DBNull.Value Then _Prefix = "" Else _Prefix = myReader.Item("Prefix").ToString
            Else
                _ItemStamp = Guid.NewGuid.ToString
                _PositionPolish = ""
                _PositionEnglish = ""
                _Prefix = ""
            End If
            myReader.Close()
            MyConnection.Close()
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message.ToString, "clsPosition_LoadByPosition", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Duplicate detection is by PositionPolish, not by ItemStamp. If the name already exists,
    ''' nothing is inserted and -1 is returned. Otherwise the return value is the INSERT row count,
    ''' which is 1 on success.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Dim Result As Integer
        If ConnectionString = "" Then Return -4
        Dim sConnection As String = ConnectionString

        Dim MyConnection As New SqlConnection(sConnection)
        Dim sSQL As String = "SELECT * FROM Positions WHERE PositionPolish=@PositionPolish"
        Dim MyCommand As New SqlCommand(sSQL, MyConnection)
        MyCommand.Parameters.AddWithValue("@PositionPolish", _PositionPolish)
        Try
            MyConnection.Open()
            Dim myReader As SqlDataReader = MyCommand.ExecuteReader
            If myReader.Read Then
                ' The reader is closed before anything else happens on this connection, because a
                ' second command cannot run on a connection while a reader is still open.
                myReader.Close()
                MyConnection.Close()
                Result = -1
            Else
                myReader.Close()
                ' Values are listed by position with no column list, so the table must have
                ' exactly these four columns in this order.
                sSQL = "INSERT INTO Positions VALUES (@ItemStamp, @PositionPolish, @PositionEnglish, @Prefix)"
                Dim cmdInsert As New SqlCommand(sSQL, MyConnection)
                cmdInsert.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                cmdInsert.Parameters.AddWithValue("@PositionPolish", _PositionPolish)
                cmdInsert.Parameters.AddWithValue("@PositionEnglish", _PositionEnglish)
                cmdInsert.Parameters.AddWithValue("@Prefix", _Prefix)

                Result = cmdInsert.ExecuteNonQuery
                MyConnection.Close()
            End If
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyConnection.Close()
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Finds the row by ItemStamp and overwrites all three text fields. Unlike UpdateNew, it does
    ''' not check whether the new Polish name already exists. Returns -2 when no row has this key.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Dim Result As Integer
        If ConnectionString = "" Then Return -4
        Dim sConnection As String = ConnectionString

        Dim MyConnection As New SqlConnection(sConnection)
        Dim sSQL As String = "SELECT * FROM Positions WHERE ItemStamp=@ItemStamp"
        Dim MyCommand As New SqlCommand(sSQL, MyConnection)
        MyCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
        Try
            MyConnection.Open()
            Dim myReader As SqlDataReader = MyCommand.ExecuteReader
            If myReader.Read Then
                myReader.Close()
                ' ItemStamp is set to its own value, so the key never changes through this
                ' statement.
                sSQL = "UPDATE Positions SET ItemStamp=@ItemStamp, PositionPolish=@PositionPolish, PositionEnglish=@PositionEnglish, Prefix=@Prefix WHERE ItemStamp=@ItemStamp"

                Dim MySaveCommand As New SqlCommand(sSQL, MyConnection)
                MySaveCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                MySaveCommand.Parameters.AddWithValue("@PositionPolish", _PositionPolish)
                MySaveCommand.Parameters.AddWithValue("@PositionEnglish", _PositionEnglish)
                MySaveCommand.Parameters.AddWithValue("@Prefix", _Prefix)
                ' The count of updated rows is normally 1 for a unique key, but it is more if
                ' several rows share the ItemStamp.
                Result = MySaveCommand.ExecuteNonQuery()
                MyConnection.Close()
            Else
                myReader.Close()
                MyConnection.Close()
                Result = -2
            End If
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyConnection.Close()
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Removes the row with this object's ItemStamp. Returns the number of rows deleted, or -3 when
    ''' no row has the key. The in-memory fields stay as they were.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Dim Result As Integer
        If ConnectionString = "" Then Return -4
        Dim sConnection As String = ConnectionString

        Dim MyConnection As New SqlConnection(sConnection)
        Dim sSQL As String = "SELECT * FROM Positions WHERE ItemStamp=@ItemStamp"
        Dim MyCommand As New SqlCommand(sSQL, MyConnection)
        MyCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
        Try
            MyConnection.Open()
            Dim myReader As SqlDataReader = MyCommand.ExecuteReader
            If myReader.Read Then
                myReader.Close()
                ' DELETE without FROM is valid T-SQL.
                sSQL = "DELETE Positions WHERE ItemStamp=@ItemStamp"
                Dim cmdInsert As New SqlCommand(sSQL, MyConnection)
                cmdInsert.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Result = cmdInsert.ExecuteNonQuery
                MyConnection.Close()
            Else
                myReader.Close()
                MyConnection.Close()
                Result = -3
            End If
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyConnection.Close()
        End Try
        Return Result
    End Function

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' No resources are released here. Each database method opens and closes its own
        ' connection, so nothing is held between calls.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
