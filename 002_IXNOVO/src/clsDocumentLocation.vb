' Holds one row of the DocumentsLocations table (stamp, name, person in charge, description) and
' copies it between the object and SQL Server. A parameterless instance takes its connection
' string from the registry through RegistryLoad and starts unsaved; the two-argument constructor
' uses the given connection string and immediately fills the fields from the row with that stamp.
' Load re-reads a stamp later through the stored ConnectionString. The three Update methods first
' query the table, then insert, update or delete, returning a row count or a negative code, and
' any database error is reported in a message box rather than passed to the caller.
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports DevExpress.XtraEditors

Public Class clsDocumentLocation
    Implements IDisposable

    ''' <summary>
    ''' Flag checked and set by Dispose(Boolean) so the cleanup branch is entered at most once.
    ''' </summary>
    Private disposedValue As Boolean

    ''' <summary>
    ''' Matched against the ItemStamp column by the constructor, Load, UpdateEdit and UpdateDelete;
    ''' a new GUID string is generated whenever no stamp is given.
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
    ''' UpdateNew refuses to insert when any stored row already has this name, whatever its stamp.
    ''' </summary>
    Private _LocationName As String
    Public Property LocationName As String
        Get
            Return _LocationName
        End Get
        Set(value As String)
            _LocationName = value
        End Set
    End Property
    ''' <summary>
    ''' Stored in the LocationIncharged column; it takes part in insert and update but in no lookup.
    ''' </summary>
    Private _LocationIncharged As String
    Public Property LocationIncharged As String
        Get
            Return _LocationIncharged
        End Get
        Set(value As String)
            _LocationIncharged = value
        End Set
    End Property
    Private _LocationDescription As String
    Public Property LocationDescription As String
        Get
            Return _LocationDescription
        End Get
        Set(value As String)
            _LocationDescription = value
        End Set
    End Property
    ''' <summary>
    ''' An empty value makes each Update method return -4 and makes Load skip the database.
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
    ''' New, unsaved location: connection string from the registry, fresh GUID stamp, and empty
    ''' strings for all text fields so UpdateNew can run directly.
    ''' </summary>
    Public Sub New()
        RegistryLoad()
        _ItemStamp = System.Guid.NewGuid.ToString
        _LocationName = ""
        _LocationIncharged = ""
        _LocationDescription = ""
    End Sub
    ''' <summary>
    ''' A non-empty stamp loads the matching row; an empty one starts a new location with a GUID
    ''' stamp. The registry is never consulted here, so the connection string argument decides which
    ''' database is used.
    ''' </summary>
    Public Sub New(ItemStamp As String, VesselsConnectionString As String, Optional IsFromExport As Boolean = False)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselsConnectionString

            ' When the connection string is empty but the stamp is not, no query runs and the
            ' three text fields are left unassigned.
            If VesselsConnectionString <> "" Then
                Dim sqlConnectionSuppliers As New SqlConnection(VesselsConnectionString)
                Dim sqlCommandSuppliers As New SqlCommand("SELECT * FROM DocumentsLocations WHERE ItemStamp=@ItemStamp", sqlConnectionSuppliers)
                sqlCommandSuppliers.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConnectionSuppliers.Open()
                    Dim Reader As SqlDataReader = sqlCommandSuppliers.ExecuteReader
                    ' Only the first returned row is used; NULL columns are turned into empty
                    ' strings so the properties always hold text after a successful read.
                    If Reader.Read Then

                        If Reader("LocationName") Is DBNull.Value Then
                            _LocationName = ""
                        Else
                            _LocationName = Reader("LocationName").ToString
                        End If
                        If Reader("LocationIncharged") Is DBNull.Value Then
                            _LocationIncharged = ""
                        Else
                            _LocationIncharged = Reader("LocationIncharged").ToString
                        End If
                        If Reader("LocationDescription") Is DBNull.Value Then
                            _LocationDescription = ""
                        Else
                            _LocationDescription = Reader("LocationDescription").ToString
                        End If
                    Else
                        ' Stamp not found: the given stamp is kept with blank fields, so a
                        ' following UpdateNew inserts the location under that same stamp.
                        _LocationName = ""
                        _LocationIncharged = ""
                        _LocationDescription = ""
                        _ConnectionString = VesselsConnectionString
                    End If
                    Reader.Close()
                    sqlConnectionSuppliers.Close()
                Catch ex As Exception
                    ' A failure while opening or reading shows the message and is not rethrown, so
                    ' the object is still created, possibly with only some fields filled.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Executes whether or not an exception occurred; calling Close on an already
                    ' closed SqlConnection does nothing, so the double close is allowed.
                    sqlConnectionSuppliers.Close()
                End Try
            End If
        Else
            ' Example: New("", cs) yields a GUID stamp, three empty text fields and
            ' ConnectionString = cs, the same state UpdateNew expects for a new location.
            _ItemStamp = System.Guid.NewGuid.ToString
            _LocationName = ""
            _LocationIncharged = ""
            _LocationDescription = ""
            _ConnectionString = VesselsConnectionString
        End If

    End Sub

    ''' <summary>
    ''' Reads the row for ItemStamp using the instance's own ConnectionString, which must already be
    ''' set. If no row matches, the text fields are cleared but ConnectionString is kept.
    ''' </summary>
    Public Sub Load(ItemStamp As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp

            ' Empty ConnectionString: the new stamp is stored, yet name, person in charge and
            ' description keep their earlier values.
            If ConnectionString <> "" Then
                Dim sqlConnectionSuppliers As New SqlConnection(ConnectionString)
                Dim sqlCommandSuppliers As New SqlCommand("SELECT * FROM DocumentsLocations WHERE ItemStamp=@ItemStamp", sqlConnectionSuppliers)
                sqlCommandSuppliers.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConnectionSuppliers.Open()
                    Dim Reader As SqlDataReader = sqlCommandSuppliers.ExecuteReader
                    If Reader.Read Then

                        If Reader("LocationName") Is DBNull.Value Then
                            _LocationName = ""
                        Else
                            _LocationName = Reader("LocationName").ToString
                        End If
                        If Reader("LocationIncharged") Is DBNull.Value Then
                            _LocationIncharged = ""
                        Else
                            _LocationIncharged = Reader("LocationIncharged").ToString
                        End If
                        If Reader("LocationDescription") Is DBNull.Value Then
                            _LocationDescription = ""
                        Else
                            _LocationDescription = Reader("LocationDescription").ToString
                        End If
                    Else
                        _LocationName = ""
                        _LocationIncharged = ""
                        _LocationDescription = ""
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
            ' Passing an empty stamp turns the instance into a new location with a fresh GUID and
            ' blank fields; the connection string is retained.
            _ItemStamp = System.Guid.NewGuid.ToString
            _LocationName = ""
            _LocationIncharged = ""
            _LocationDescription = ""
        End If

    End Sub

    ''' <summary>
    ''' Inserts the current values as a new row. Result: rows inserted (1 normally), -1 when the
    ''' LocationName already exists, -4 with no connection string, or 0 when an exception was shown,
    ''' since that path reaches End Function without a Return.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim sqlConnectionSuppliers As New SqlConnection(ConnectionString)
            ' Existence is tested by name: if Archive is already stored, a second location called
            ' Archive returns -1 even with a different stamp.
            Dim sqlCommandSuppliers As New SqlCommand("SELECT * FROM DocumentsLocations WHERE LocationName=@LocationName", sqlConnectionSuppliers)
            sqlCommandSuppliers.Parameters.AddWithValue("@LocationName", _LocationName)
            Try
                sqlConnectionSuppliers.Open()
                Dim Records As Integer
                Dim Reader As SqlDataReader = sqlCommandSuppliers.ExecuteReader
                If Not Reader.Read Then
                    ' Closing the reader first frees the connection for the INSERT; a single
                    ' connection cannot run a new command while a SqlDataReader on it is open.
                    Reader.Close()
                    ' Positional VALUES list: the table must have exactly four columns, in the
                    ' order ItemStamp, LocationName, LocationIncharged, LocationDescription.
                    sqlCommandSuppliers = New SqlCommand("INSERT INTO DocumentsLocations VALUES (@ItemStamp, @LocationName, @LocationIncharged, @LocationDescription)", sqlConnectionSuppliers)
                    sqlCommandSuppliers.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    sqlCommandSuppliers.Parameters.AddWithValue("@LocationName", _LocationName)
                    sqlCommandSuppliers.Parameters.AddWithValue("@LocationIncharged", _LocationIncharged)
                    sqlCommandSuppliers.Parameters.AddWithValue("@LocationDescription", _LocationDescription)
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
    ''' Writes the current name, person in charge and description over the row with this stamp.
    ''' Returns rows updated, -2 if the stamp is absent, -4 with no connection string, 0 after a
    ''' shown exception.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim sqlConnectionSuppliers As New SqlConnection(ConnectionString)
            Dim sqlCommandSuppliers As New SqlCommand("SELECT * FROM DocumentsLocations WHERE ItemStamp=@ItemStamp", sqlConnectionSuppliers)
            sqlCommandSuppliers.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                sqlConnectionSuppliers.Open()
                Dim Records As Integer
                Dim Reader As SqlDataReader = sqlCommandSuppliers.ExecuteReader
                If Reader.Read Then
                    Reader.Close()
                    ' Assigning ItemStamp its own matched value leaves the key unchanged.
                    ' Duplicate names are not checked here, so an edit can give two locations the
                    ' same name.
                    sqlCommandSuppliers = New SqlCommand("UPDATE DocumentsLocations SET ItemStamp=@ItemStamp, LocationName=@LocationName, LocationIncharged=@LocationIncharged, LocationDescription=@LocationDescription WHERE ItemStamp=@ItemStamp", sqlConnectionSuppliers)
                    sqlCommandSuppliers.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    sqlCommandSuppliers.Parameters.AddWithValue("@LocationName", _LocationName)
                    sqlCommandSuppliers.Parameters.AddWithValue("@LocationIncharged", _LocationIncharged)
                    sqlCommandSuppliers.Parameters.AddWithValue("@LocationDescription", _LocationDescription)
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
    ''' Removes the row with this stamp. Returns rows deleted, -3 if the stamp is absent, -4 with no
    ''' connection string, 0 after a shown exception. The object's fields are not cleared, so
    ''' UpdateNew could re-insert the location.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim sqlConnectionSuppliers As New SqlConnection(ConnectionString)
            Dim sqlCommandSuppliers As New SqlCommand("SELECT * FROM DocumentsLocations WHERE ItemStamp=@ItemStamp", sqlConnectionSuppliers)
            sqlCommandSuppliers.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                sqlConnectionSuppliers.Open()
                Dim Records As Integer
                Dim Reader As SqlDataReader = sqlCommandSuppliers.ExecuteReader
                If Reader.Read Then
                    Reader.Close()
                    ' T-SQL accepts DELETE without FROM; all rows carrying this stamp are deleted,
                    ' so the count exceeds 1 only when the stamp is duplicated.
                    sqlCommandSuppliers = New SqlCommand("DELETE DocumentsLocations WHERE ItemStamp=@ItemStamp", sqlConnectionSuppliers)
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
    ''' Reached only from the parameterless constructor. After RegistryCheck, the CS_VESSELSDB value
    ''' from the current user's ConnectionStrings key goes through funUnCode into ConnectionString;
    ''' an absent value is read as an empty string.
    ''' </summary>
    Private Sub RegistryLoad()
        RegistryCheck()
        Dim regKey As RegistryKey
        regKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\ConnectionStrings")
        ConnectionString = funUnCode(CStr(regKey.GetValue("CS_VESSELSDB", "")))
        regKey.Close()
    End Sub

    ''' <summary>
    ''' Every connection lives only inside a single method call, so there is nothing to release and
    ''' this only marks the object as disposed.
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
