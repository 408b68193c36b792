' Holds one user record from the Users table reached through the vessels connection string, and
' writes new, changed or deleted users back to that table while logging each outcome on an export
' logger. ItemStamp is the key every query here matches on. A constructor either fills defaults
' or, given a stamp, loads the matching row. UpdateNew, UpdateEdit and UpdateDelete each first
' select the row by that stamp, then insert, update or set the delete flag only when the row's
' presence fits the operation, and otherwise return a negative code. Every path through them
' writes Synchronized, SyncError and SyncFileName to ExportLogger and then calls
' UpdateEditEntry(False), so ExportLogger must be set before any of them runs.
Imports System
Imports System.Linq
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors


Public Class _clsExUser
    Implements IDisposable

    ''' <summary>
    ''' Set by Dispose(Boolean) on the first call, so later calls skip its body.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls
    ''' <summary>
    ''' Passed to the clsExportLogger constructor by the second and third constructors. The first
    ''' constructor leaves this Nothing.
    ''' </summary>
    Private _ExportLoggerItemStamp As String

    Property ExportLoggerItemStamp() As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' A GUID string generated by the constructors unless one is supplied. Every SELECT, UPDATE and
    ''' INSERT here uses this value as the row key.
    ''' </summary>
    Private _ItemStamp As String
    Private _IsNew As Boolean
    Private _IsDeleted As Boolean
    Private _FirstName As String
    Private _LastName As String
    Private _UserSignature As String
    Private _Position As String
    Private _Login As String
    Private _Password As String
    Private _AccessLevel As String
    ''' <summary>
    ''' Stored as an Integer and read from the database with CInt. It defaults to 0 when the column
    ''' is null or no row is loaded.
    ''' </summary>
    Private _Verified As Integer
    Private _VerificationString As String
    ''' <summary>
    ''' True after the first two constructors. The third constructor sets it True only when a Users
    ''' row was actually read for the given stamp.
    ''' </summary>
    Private _ValidUser As Boolean
    Private _MailAddress As String
    Private _RemindMePassword As String
    Private _Suspended As Boolean
    Private _DateModified As Date
    Private _Department As String
    ''' <summary>
    ''' When empty or Nothing, the three Update methods do no database work and return -4. VB treats
    ''' Nothing as equal to "" in the &lt;&gt; test.
    ''' </summary>
    Private _VesselsConnectionString As String

    ''' <summary>
    ''' Public and created only by the second and third constructors. The Update methods dereference
    ''' it on every path, so an object built with the first constructor needs it assigned first.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    Property IsNew() As Boolean
        Get
            Return _IsNew
        End Get
        Set(ByVal value As Boolean)
            _IsNew = value
        End Set
    End Property
    Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property
    Property FirstName() As String
        Get
            Return _FirstName
        End Get
        Set(ByVal value As String)
            _FirstName = value
        End Set
    End Property
    Property LastName() As String
        Get
            Return _LastName
        End Get
        Set(ByVal value As String)
            _LastName = value
        End Set
    End Property
    Property UserSignature() As String
        Get
            Return _UserSignature
        End Get
        Set(ByVal value As String)
            _UserSignature = value
        End Set
    End Property
    Property Position() As String
        Get
            Return _Position
        End Get
        Set(ByVal value As String)
            _Position = value
        End Set
    End Property
    Property Login() As String
        Get
            Return _Login
        End Get
        Set(ByVal value As String)
            _Login = value
        End Set
    End Property
    Property Password() As String
        Get
            Return _Password
        End Get
        Set(ByVal value As String)
            _Password = value
        End Set
    End Property
    Property AccessLevel() As String
        Get
            Return _AccessLevel
        End Get
        Set(ByVal value As String)
            _AccessLevel = value
        End Set
    End Property

    Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    Property Verified() As Integer
        Get
            Return _Verified
        End Get
        Set(ByVal value As Integer)
            _Verified = value
        End Set
    End Property
    Property VerificationString() As String
        Get
            Return _VerificationString
        End Get
        Set(ByVal value As String)
            _VerificationString = value
        End Set
    End Property
    Property MailAddress() As String
        Get
            Return _MailAddress
        End Get
        Set(ByVal value As String)
            _MailAddress = value
        End Set
    End Property
    Property RemindMePassword() As String
        Get
            Return _RemindMePassword
        End Get
        Set(ByVal value As String)
            _RemindMePassword = value
        End Set
    End Property
    Property Suspended() As Boolean
        Get
            Return _Suspended
        End Get
        Set(ByVal value As Boolean)
            _Suspended = value
        End Set
    End Property

    ''' <summary>
    ''' The Update methods write this value exactly as it is and never refresh it. A caller that
    ''' wants the save time recorded must set it before calling them.
    ''' </summary>
    Property DateModified() As Date
        Get
            Return _DateModified
        End Get
        Set(ByVal value As Date)
            _DateModified = value
        End Set
    End Property

    Property Department() As String
        Get
            Return _Department
        End Get
        Set(ByVal value As String)
            _Department = value
        End Set
    End Property

    Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(ByVal value As String)
            _VesselsConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Fills every field with defaults and a fresh GUID stamp without touching the database.
    ''' ExportLogger and ExportLoggerItemStamp are not set here.
    ''' </summary>
    Sub New(ByVal VesselsConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _IsNew = False
        _IsDeleted = False
        _FirstName = ""
        _LastName = ""
        _UserSignature = ""
        _Position = ""
        _Login = ""
        _Password = ""
        _AccessLevel = ""
        _Verified = 0
        _VerificationString = ""
        _ValidUser = True
        _MailAddress = ""
        _RemindMePassword = ""
        _Suspended = False
        _DateModified = Date.Now
        ' Subtracts the millisecond component so the stored time has whole seconds. For example,
        ' 10:15:30.457 becomes 10:15:30.000, although ticks finer than a millisecond are not
        ' removed.
        _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
        _Department = ""
        _VesselsConnectionString = VesselsConnectionString
    End Sub

    ''' <summary>
    ''' Same defaults as the first constructor, but it also creates the export logger from the given
    ''' stamp and database connection string. That makes the Update methods usable on the result.
    ''' </summary>
    Sub New(ByVal ExportLoggerItemStamp As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, DatabaseConnectionString)
        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _ItemStamp = System.Guid.NewGuid.ToString
        _IsNew = False
        _IsDeleted = False
        _FirstName = ""
        _LastName = ""
        _UserSignature = ""
        _Position = ""
        _Login = ""
        _Password = ""
        _AccessLevel = ""
        _Verified = 0
        _VerificationString = ""
        _ValidUser = True
        _MailAddress = ""
        _RemindMePassword = ""
        _Suspended = False
        _DateModified = Date.Now
        _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
        _Department = ""
        _VesselsConnectionString = VesselsConnectionString
    End Sub


    ''' <summary>
    ''' Creates the logger first, then either returns defaults or loads the Users row whose
    ''' ItemStamp matches. AccessLevel defaults to "0" in every branch here, unlike the "" used by
    ''' the other constructors.
    ''' </summary>
    Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, DatabaseConnectionString)

        ' A Nothing ItemStamp also takes this branch, because VB compares Nothing equal to "". The
        ' object then gets a new GUID and _ValidUser stays False.
        If ItemStamp = "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _VesselsConnectionString = VesselsConnectionString
            _IsNew = False
            _IsDeleted = False
            _Login = ""
            _Password = ""
            _ItemStamp = System.Guid.NewGuid.ToString
            _AccessLevel = "0"
            _Position = ""
            _FirstName = ""
            _LastName = ""
            _UserSignature = ""
            _Verified = 0
            _VerificationString = ""
            _MailAddress = ""
            _RemindMePassword = ""
            _Suspended = False
            _ValidUser = False
            _DateModified = Date.Now
            _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
            _Department = ""
            Exit Sub
        End If


        ' In this branch neither _ItemStamp nor _VesselsConnectionString is assigned, so both stay
        ' Nothing. A later Update call therefore returns -4.
        If VesselsConnectionString = "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _IsNew = False
            _IsDeleted = False
            _Login = ""
            _Password = ""
            _AccessLevel = "0"
            _Position = ""
            _FirstName = ""
            _LastName = ""
            _UserSignature = ""
            _Verified = 0
            _VerificationString = ""
            _MailAddress = ""
            _RemindMePassword = ""
            _Suspended = False
            _ValidUser = False
            _DateModified = Date.Now
            _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
            _Department = ""
            Exit Sub
        Else
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _VesselsConnectionString = VesselsConnectionString
        End If

        _ItemStamp = ItemStamp
        ' Reset before the query so that only a successful read inside the Try can turn it True. A
        ' failure or a missing row leaves it False.
        _ValidUser = False

        Dim ConnectionString As String = VesselsConnectionString
        Dim Connection As New SqlConnection(ConnectionString)
        Dim SqlString As String = "SELECT * FROM Users WHERE ItemStamp=@ItemStamp"
        Dim Command As New SqlCommand(SqlString, Connection)
        ' The stamp is sent as a parameter rather than built into the SQL text.
        Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

        Try
            Connection.Open()
            Dim Reader As SqlDataReader = Command.ExecuteReader
            ' Only the first returned row is used. Each column maps DBNull to the same default the
            ' constructors use, so no field is left Nothing after a successful read.
            If Reader.Read Then
                If Reader("Login") Is System.DBNull.Value Then
                    _Login = ""
                Else
                    _Login = Reader("Login").ToString
                End If
                If Reader("Password") Is System.DBNull.Value Then
                    _Password = ""
                Else
                    _Password = Reader("Password").ToString
                End If
                If Reader("AccessLevel") Is System.DBNull.Value Then
                    _AccessLevel = "0"
                Else
                    _AccessLevel = Reader("AccessLevel").ToString
                End If
                If Reader("Position") Is System.DBNull.Value Then
                    _Position = ""
                Else
                    _Position = Reader("Position").ToString
                End If
                If Reader("FirstName") Is System.DBNull.Value Then
                    _FirstName = ""
                Else
                    _FirstName = Reader("FirstName").ToString
                End If
                If Reader("LastName") Is System.DBNull.Value Then
                    _LastName = ""
                Else
                    _LastName = Reader("LastName").ToString
                End If
                If Reader("UserSignature") Is System.DBNull.Value Then
                    _UserSignature = ""
                Else
                    _UserSignature = Reader("UserSignature").ToString
                End If
                If Reader("Verified") Is System.DBNull.Value Then
                    _Verified = 0
                Else
                    ' CInt converts whatever numeric type the column returns. A non-numeric value
                    ' would throw and land in the Catch below.
                    _Verified = CInt(Reader("Verified"))
                End If
                If Reader("VerificationString") Is System.DBNull.Value Then
                    _VerificationString = ""
                Else
                    _VerificationString = Reader("VerificationString").ToString
                End If
                If Reader("MailAddress") Is System.DBNull.Value Then
                    _MailAddress = ""
                Else
                    _MailAddress = Reader("MailAddress").ToString
                End If
                If Reader("RemindMePassword") Is System.DBNull.Value Then
                    _RemindMePassword = ""
                Else
                    _RemindMePassword = Reader("RemindMePassword").ToString
                End If
                If Reader("Suspended") Is System.DBNull.Value Then
                    _Suspended = False
                Else
                    _Suspended = CBool(Reader("Suspended"))
                End If
                If Reader("IsDeleted") Is System.DBNull.Value Then
                    _IsDeleted = False
                Else
                    _IsDeleted = CBool(Reader("IsDeleted"))
                End If
                If Reader("DateModified") Is System.DBNull.Value Then
                    _DateModified = Date.Now
                    _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
                Else
                    ' A non-null database value is kept as read. The millisecond truncation
                    ' applies only to the Date.Now fallback.
                    _DateModified = CDate(Reader("DateModified"))
                End If
                If Reader("Department") Is System.DBNull.Value Then
                    _Department = ""
                Else
                    _Department = Reader("Department").ToString
                End If
                ' Set only after every column above has been read without throwing.
                _ValidUser = True
                _IsNew = False
            Else
                ' No row has this stamp. The fields return to defaults but _ItemStamp keeps the
                ' requested value, so a later UpdateNew would insert under that stamp.
                _IsNew = False
                _IsDeleted = False
                _Login = ""
                _Password = ""
                _AccessLevel = "0"
                _Position = ""
                _FirstName = ""
                _LastName = ""
                _UserSignature = ""
                _Verified = 0
                _VerificationString = ""
                _MailAddress = ""
                _RemindMePassword = ""
                _Suspended = False
                _ValidUser = False
                _DateModified = Date.Now
                _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
                _Department = ""
            End If
            Reader.Close()
            Connection.Close()
        Catch ex As Exception
            ' Errors are only shown in a message box and the constructor still completes. Fields
            ' assigned before the failing column keep their loaded values, and _ValidUser stays
            ' False.
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExUser_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Closing an already closed SqlConnection does nothing, so this repeat after the Close
            ' above is harmless.
            Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts this user only if no row has its stamp yet. It returns the ExecuteNonQuery count on
    ''' insert, -1 if the stamp already exists, -4 without a connection string, and 0 after an
    ''' exception. The exception path reaches End Function without a Return.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        Dim UpdateNewRes As Integer
        If _VesselsConnectionString <> "" Then

            Dim ConnectionString As String = _VesselsConnectionString
            Dim Connection As New SqlConnection(ConnectionString)
            Dim SqlString As String = "SELECT * FROM Users WHERE ItemStamp=@ItemStamp"
            Dim Command As New SqlCommand(SqlString, Connection)
            Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader
                ' Read returning False means the stamp is unused. The reader is closed before the
                ' insert because the same connection cannot run a second command while a reader is
                ' open.
                If Reader.Read = False Then
                    'Insert record
                    Reader.Close()
                    ' The INSERT names no columns, so the sixteen values must follow the table's
                    ' column order exactly: ItemStamp first, then the fields through Department,
                    ' and IsDeleted last.
                    SqlString = "INSERT INTO Users VALUES (@ItemStamp, @FirstName, @LastName, @UserSignature, @Position, @Login, @Password, @AccessLevel, @Verified, @VerificationString, @MailAddress, @RemindMePassword, @Suspended, @DateModified, @Department, @IsDeleted)"
                    Command = New SqlCommand(SqlString, Connection)
                    Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    Command.Parameters.AddWithValue("@FirstName", _FirstName)
                    Command.Parameters.AddWithValue("@LastName", _LastName)
                    Command.Parameters.AddWithValue("@UserSignature", _UserSignature)
                    Command.Parameters.AddWithValue("@Position", _Position)
                    Command.Parameters.AddWithValue("@Login", _Login)
                    Command.Parameters.AddWithValue("@Password", _Password)
                    Command.Parameters.AddWithValue("@AccessLevel", _AccessLevel)
                    Command.Parameters.AddWithValue("@Verified", _Verified)
                    Command.Parameters.AddWithValue("@VerificationString", _VerificationString)
                    Command.Parameters.AddWithValue("@MailAddress", _MailAddress)
                    Command.Parameters.AddWithValue("@RemindMePassword", _RemindMePassword)
                    Command.Parameters.AddWithValue("@Suspended", _Suspended)
                    Command.Parameters.AddWithValue("@DateModified", _DateModified)
                    Command.Parameters.AddWithValue("@Department", _Department)
                    Command.Parameters.AddWithValue("@IsDeleted", _IsDeleted)

                    ' Holds the number of rows inserted, which is 1 when the statement succeeds.
                    UpdateNewRes = Command.ExecuteNonQuery
                    Connection.Close()

                    ' A successful sync is logged as "Y" with the file name the data came from.
                    ' SyncError is not touched on this path.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return UpdateNewRes
                Else
                    Reader.Close()
                    Connection.Close()

                    ' The stamp already exists, so nothing is written and the logged error is the
                    ' same -1 that the method returns.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = CStr(-1)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -1
                End If
            Catch ex As Exception
                ' The message box appears before the logger is updated. SyncError gets the
                ' exception text instead of a numeric code.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExUser_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                Connection.Close()
            End Try
        Else
            ' Without a vessels connection string the logger still records the failure as "-4".
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function


    ''' <summary>
    ''' Overwrites every editable column of the existing row with this object's values. It returns
    ''' the affected row count, -2 if no row has the stamp, -4 without a connection string, and 0
    ''' after an exception.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        Dim UpdateEditRes As Integer
        If VesselsConnectionString <> "" Then

            Dim ConnectionString As String = VesselsConnectionString
            Dim Connection As New SqlConnection(ConnectionString)
            Dim SqlString As String = "SELECT * FROM Users WHERE ItemStamp=@ItemStamp"
            Dim Command As New SqlCommand(SqlString, Connection)
            Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader
                If Reader.Read = True Then
                    'Edit record
                    Reader.Close()
                    ' IsDeleted is not in the SET list, so an edit leaves the row's deletion flag
                    ' unchanged. UpdateDelete is the method here that writes it.
                    SqlString = "UPDATE Users SET ItemStamp=@NewItemStamp, FirstName=@FirstName, LastName=@LastName, UserSignature=@UserSignature, Position=@Position, Login=@Login, Password=@Password, AccessLevel=@AccessLevel,Verified=@Verified ,VerificationString=@VerificationString, MailAddress=@MailAddress, RemindMePassword=@RemindMePassword, Suspended=@Suspended, DateModified=@DateModified, Department=@Department WHERE ItemStamp=@ItemStamp"
                    Command = New SqlCommand(SqlString, Connection)
                    Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    ' Bound to the same value as @ItemStamp, so the key column is rewritten with
                    ' its current value and the row keeps its stamp.
                    Command.Parameters.AddWithValue("@NewItemStamp", _ItemStamp)
                    Command.Parameters.AddWithValue("@FirstName", _FirstName)
                    Command.Parameters.AddWithValue("@LastName", _LastName)
                    Command.Parameters.AddWithValue("@UserSignature", _UserSignature)
                    Command.Parameters.AddWithValue("@Position", _Position)
                    Command.Parameters.AddWithValue("@Login", _Login)
                    Command.Parameters.AddWithValue("@Password", _Password)
                    Command.Parameters.AddWithValue("@AccessLevel", _AccessLevel)
                    Command.Parameters.AddWithValue("@Verified", _Verified)
                    Command.Parameters.AddWithValue("@VerificationString", _VerificationString)
                    Command.Parameters.AddWithValue("@MailAddress", _MailAddress)
                    Command.Parameters.AddWithValue("@RemindMePassword", _RemindMePassword)
                    Command.Parameters.AddWithValue("@Suspended", _Suspended)
                    Command.Parameters.AddWithValue("@DateModified", _DateModified)
                    Command.Parameters.AddWithValue("@Department", _Department)

                    UpdateEditRes = Command.ExecuteNonQuery
                    Connection.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return UpdateEditRes
                Else
                    Reader.Close()
                    Connection.Close()

                    ExportLogger.Synchronized = "Err"
                    ' No row matched the stamp, so nothing is updated and "-2" is logged.
                    ExportLogger.SyncError = CStr(-2)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -2
                End If
            Catch ex As Exception
                ' Same handling as UpdateNew: show the message, log the exception text, and return
                ' 0 because no Return statement is reached.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                Connection.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Marks the row deleted instead of removing it, by setting IsDeleted and DateModified. It
    ''' returns the affected row count, -3 if no row has the stamp, -4 without a connection string,
    ''' and 0 after an exception.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        Dim UpdateDeleteRes As Integer
        If VesselsConnectionString <> "" Then
            Dim ConnectionString As String = VesselsConnectionString
            Dim Connection As New SqlConnection(ConnectionString)
            Dim SqlString As String = "SELECT * FROM Users WHERE ItemStamp=@ItemStamp"
            Dim Command As New SqlCommand(SqlString, Connection)
            Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader
                If Reader.Read = True Then
                    'Delete record 
                    Reader.Close()
                    SqlString = "UPDATE Users SET IsDeleted=@IsDeleted, DateModified=@DateModified WHERE ItemStamp=@ItemStamp"
                    Command = New SqlCommand(SqlString, Connection)
                    Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    Command.Parameters.AddWithValue("@IsDeleted", True)
                    ' Uses the object's current _DateModified. If it has not been set since
                    ' loading, the row keeps the time it already had.
                    Command.Parameters.AddWithValue("@DateModified", _DateModified)
                    UpdateDeleteRes = Command.ExecuteNonQuery
                    ' The flag is set on the object once the update has run, so the instance
                    ' reflects the deleted state after a successful call.
                    _IsDeleted = True
                    Connection.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return UpdateDeleteRes
                Else
                    Reader.Close()
                    Connection.Close()

                    ExportLogger.Synchronized = "Err"
                    ' No row with this stamp exists, so nothing is flagged and "-3" is logged and
                    ' returned.
                    ExportLogger.SyncError = CStr(-3)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -3
                End If
            Catch ex As Exception
                ' The in-memory _IsDeleted is left unchanged here if the UPDATE threw before
                ' reaching the assignment above.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                Connection.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Only records that disposal happened. Each Update method opens and closes its own connection,
    ''' so the object holds no connection between calls.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub


    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Tells the runtime not to run a finalizer for this instance after an explicit Dispose.
        GC.SuppressFinalize(Me)
    End Sub


End Class
