' Maps one row of the DocumentsSingle table, keyed by a GUID string in ItemStamp, to an object and
' writes it back while logging each write. A constructor either starts a new document with a fresh
' GUID or loads the row for a given stamp through SqlClient. UpdateNew, UpdateEdit and
' UpdateDelete then insert, overwrite or soft-delete that row. Every outcome, success or error
' code, is recorded through the shared ExportLogger under the caller's SyncFileName. Each method
' opens and closes its own connection, so the object holds only the connection string between
' calls.
Imports DevExpress.XtraEditors

Public Class _clsExDocumentSingle
    Implements IDisposable

    ''' <summary>
    ''' Backing field for DocumentFilePath; the loader and the SQL parameters read and write it
    ''' directly under the database column name DocumentPathFile.
    ''' </summary>
    Private _DocumentPathFile As String

    ''' <summary>
    ''' Each auto-property gets a hidden field named with a leading underscore, such as _ItemStamp,
    ''' and the constructors and SQL code use those fields rather than the properties.
    ''' </summary>
    Public Property ExportLoggerItemStamp As String
    Public Property ItemStamp As String
    Public Property OwnerItemStamp As String
    Public Property GenerationDateTime As DateTime
    Public Property VersionNumber As String
    Public Property VersionCount As String
    Public Property VersionDate As DateTime
    Public Property DocumentDescription As String
    Public Property AddedBy As String
    Public Property DocumentFile As String
    ''' <summary>
    ''' Written out in full only so that it can use the differently named field _DocumentPathFile;
    ''' it adds no logic of its own.
    ''' </summary>
    Public Property DocumentFilePath As String
        Get
            Return _DocumentPathFile
        End Get
        Set(value As String)
            _DocumentPathFile = value
        End Set
    End Property
    Public Property DocumentPath As String
    Public Property IsExpiryDate As Boolean
    Public Property ExpiryDate As DateTime
    Public Property IsDeleted As Boolean
    ''' <summary>
    ''' True for an object that was created fresh or whose stamp was not found in the table; set
    ''' False only after a row has been loaded.
    ''' </summary>
    Public Property IsNew As Boolean

    ''' <summary>
    ''' When this is empty, each Update method skips the database, logs "Err" with -4 and returns
    ''' -4.
    ''' </summary>
    Public Property ConnectionString As String

    ''' <summary>
    ''' Created in both constructors with the same stamp and connection string. Each Update method
    ''' sets its Synchronized, SyncFileName and, on failure, SyncError before calling
    ''' UpdateEditEntry(False), so those properties must be set first.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Builds a new, unsaved document without touching the database. It gets a new GUID key, empty
    ''' strings and today's dates, ready for UpdateNew.
    ''' </summary>
    Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)

        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' The GUID string becomes the row key that UpdateNew later inserts and that the other
        ' methods search for.
        _ItemStamp = Guid.NewGuid.ToString
        _OwnerItemStamp = ""
        ' GenerationDateTime keeps the time of day, while VersionDate and ExpiryDate use Today,
        ' which is midnight.
        _GenerationDateTime = Now
        _VersionNumber = ""
        _VersionCount = ""
        _VersionDate = Today
        _DocumentDescription = ""
        _AddedBy = ""
        _DocumentFile = ""
        _DocumentPathFile = ""
        _DocumentPath = ""
        _IsExpiryDate = False
        _ExpiryDate = Today
        _IsDeleted = False
        _IsNew = True

        _ConnectionString = VesselConnectionString

    End Sub

    ''' <summary>
    ''' Loads the row whose ItemStamp matches. If no row matches, the given stamp is kept with
    ''' default values. An empty stamp behaves like the other constructor and gets a new GUID.
    ''' </summary>
    Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String)

        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        If ItemStamp <> "" Then

            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' This tests the property, which reads _ConnectionString, so the assignment just above
            ' must come first or the load would be skipped.
            If ConnectionString <> "" Then
                Dim SQLconnection = New SqlClient.SqlConnection(_ConnectionString)
                ' The stamp is passed as a parameter rather than joined into the SQL text.
                Dim SQLquery As String = "SELECT * FROM DocumentsSingle WHERE ItemStamp=@ItemStamp"
                Dim SQLcommand As New SqlClient.SqlCommand(SQLquery, SQLconnection)
                SQLcommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    SQLconnection.Open()
                    Dim SQLreader As SqlClient.SqlDataReader = SQLcommand.ExecuteReader
                    ' Only the first matching row is read; any further rows with the same stamp
                    ' are ignored.
                    If SQLreader.Read Then
                        ' Every column is checked for DBNull first, because CDate and the Boolean
                        ' assignments would throw on a database null. Nulls fall back to the same
                        ' defaults a new document gets.
                        If SQLreader.Item("OwnerItemStamp") Is DBNull.Value Then
                            _OwnerItemStamp = ""
                        Else
                            _OwnerItemStamp = SQLreader.Item("OwnerItemStamp").ToString
                        End If
                        If SQLreader.Item("GenerationDateTime") Is DBNull.Value Then
                            _GenerationDateTime = Now
                        Else
                            _GenerationDateTime = CDate(SQLreader.Item("GenerationDateTime"))
                        End If
                        If SQLreader.Item("VersionNumber") Is DBNull.Value Then
                            _VersionNumber = ""
                        Else
                            _VersionNumber = SQLreader.Item("VersionNumber").ToString
                        End If
                        If SQLreader.Item("VersionCount") Is DBNull.Value Then
                            _VersionCount = ""
                        Else
                            _VersionCount = SQLreader.Item("VersionCount").ToString
                        End If
                        If SQLreader.Item("VersionDate") Is DBNull.Value Then
                            _VersionDate = Today
                        Else
                            _VersionDate = CDate(SQLreader.Item("VersionDate"))
                        End If
                        If SQLreader.Item("DocumentDescription") Is DBNull.Value Then
                            _DocumentDescription = ""
                        Else
                            _DocumentDescription = SQLreader.Item("DocumentDescription").ToString
                        End If
                        If SQLreader.Item("AddedBy") Is DBNull.Value Then
                            _AddedBy = ""
                        Else
                            _AddedBy = SQLreader.Item("AddedBy").ToString
                        End If
                        If SQLreader.Item("DocumentFile") Is DBNull.Value Then
                            _DocumentFile = ""
                        Else
                            _DocumentFile = SQLreader.Item("DocumentFile").ToString
                        End If
                        If SQLreader.Item("DocumentPathFile") Is DBNull.Value Then
                            _DocumentPathFile = ""
                        Else
                            _DocumentPathFile = SQLreader.Item("DocumentPathFile").ToString
                        End If
                        If SQLreader.Item("DocumentPath") Is DBNull.Value Then
                            _DocumentPath = ""
                        Else
                            _DocumentPath = SQLreader.Item("DocumentPath").ToString
                        End If
                        If SQLreader.Item("IsExpiryDate") Is DBNull.Value Then
                            _IsExpiryDate = False
                        Else
                            ' This relies on implicit conversion from Object to Boolean; a SQL bit
                            ' value of 1 becomes True.
                            _IsExpiryDate = SQLreader.Item("IsExpiryDate")
                        End If
                        If SQLreader.Item("ExpiryDate") Is DBNull.Value Then
                            ' A null ExpiryDate here becomes Now, with the current time, not Today
                            ' as in the other default paths.
                            _ExpiryDate = Now
                        Else
                            _ExpiryDate = CDate(SQLreader.Item("ExpiryDate"))
                        End If
                        If SQLreader.Item("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = SQLreader.Item("IsDeleted")
                        End If

                        ' Marks the object as loaded, so it describes an existing row.
                        IsNew = False
                    Else
                        ' Not found: the caller's ItemStamp is kept, so a later UpdateNew inserts
                        ' the row under that stamp instead of a new GUID.
                        _OwnerItemStamp = ""
                        _GenerationDateTime = Now
                        _VersionNumber = ""
                        _VersionCount = ""
                        _VersionDate = Today
                        _DocumentDescription = ""
                        _AddedBy = ""
                        _DocumentFile = ""
                        _DocumentPathFile = ""
                        _DocumentPath = ""
                        _IsExpiryDate = False
                        _ExpiryDate = Today
                        _IsDeleted = False
                        _IsNew = True
                        _ConnectionString = VesselConnectionString
                    End If
                    ' The reader is closed before the connection. The Finally block closes the
                    ' connection again, and SqlConnection.Close on an already closed connection
                    ' does nothing.
                    SQLreader.Close()
                    SQLconnection.Close()

                Catch ex As Exception
                    ' The error is shown in a message box and not rethrown, so the constructor
                    ' returns normally with the fields that were set before the failure.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExDocumentSingle_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SQLconnection.Close()
                End Try
            End If
        Else
            ' An empty stamp means no row to look up, so the same defaults as the first
            ' constructor apply with a fresh GUID.
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = Guid.NewGuid.ToString
            _OwnerItemStamp = ""
            _GenerationDateTime = Now
            _VersionNumber = ""
            _VersionCount = ""
            _VersionDate = Today
            _DocumentDescription = ""
            _AddedBy = ""
            _DocumentFile = ""
            _DocumentPathFile = ""
            _DocumentPath = ""
            _IsExpiryDate = False
            _ExpiryDate = Today
            _IsDeleted = False
            _IsNew = True
            _ConnectionString = VesselConnectionString

        End If

    End Sub

    ''' <summary>
    ''' Inserts the row only when no row with this ItemStamp exists yet. Returns the rows affected,
    ''' 1 on success, and logs "Y". An existing row returns -1 and an empty connection string
    ''' returns -4; both are logged as "Err". A caught exception shows its message, logs "Err" with
    ''' that message and returns 0, the Integer default.
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Integer

        ' Each of the three Update methods follows the same shape. It checks the connection
        ' string, looks the stamp up, and then either writes or logs an error code. The codes are
        ' -1 when the insert finds an existing row, -2 when the edit finds no row, -3 when the
        ' delete finds no row and -4 when there is no connection string.
        If ConnectionString <> "" Then
            Dim SQLconnection = New SqlClient.SqlConnection(ConnectionString)
            Dim SQLquery As String = "SELECT * FROM DocumentsSingle WHERE ItemStamp=@ItemStamp"
            Dim SQLcommand As New SqlClient.SqlCommand(SQLquery, SQLconnection)
            SQLcommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                SQLconnection.Open()
                Dim SQLreader As SqlClient.SqlDataReader = SQLcommand.ExecuteReader
                ' The existence check and the insert are two separate commands on one open
                ' connection.
                If SQLreader.Read = False Then
                    ' The reader has to be closed before the INSERT runs, because the connection
                    ' will not run a second command while a reader is still open on it.
                    SQLreader.Close()
                    ' No column list is given, so these 14 values must match the table's column
                    ' order exactly. Adding or reordering a table column breaks this insert.
                    SQLquery = "INSERT INTO DocumentsSingle " &
                               "VALUES (@ItemStamp, @OwnerItemStamp, @GenerationDateTime, @VersionNumber, @VersionCount, @VersionDate, @DocumentDescription, @AddedBy, @DocumentFile, @DocumentPathFile, @DocumentPath, @IsExpiryDate, @ExpiryDate, @IsDeleted)"
                    Dim SQLcommandINSERT As New SqlClient.SqlCommand(SQLquery, SQLconnection)
                    SQLcommandINSERT.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    SQLcommandINSERT.Parameters.AddWithValue("@OwnerItemStamp", _OwnerItemStamp)
                    SQLcommandINSERT.Parameters.AddWithValue("@GenerationDateTime", _GenerationDateTime)
                    SQLcommandINSERT.Parameters.AddWithValue("@VersionNumber", _VersionNumber)
                    SQLcommandINSERT.Parameters.AddWithValue("@VersionCount", _VersionCount)
                    SQLcommandINSERT.Parameters.AddWithValue("@VersionDate", _VersionDate)
                    SQLcommandINSERT.Parameters.AddWithValue("@DocumentDescription", _DocumentDescription)
                    SQLcommandINSERT.Parameters.AddWithValue("@AddedBy", _AddedBy)
                    SQLcommandINSERT.Parameters.AddWithValue("@DocumentFile", _DocumentFile)
                    SQLcommandINSERT.Parameters.AddWithValue("@DocumentPathFile", _DocumentPathFile)
                    SQLcommandINSERT.Parameters.AddWithValue("@DocumentPath", _DocumentPath)
                    SQLcommandINSERT.Parameters.AddWithValue("@IsExpiryDate", _IsExpiryDate)
                    SQLcommandINSERT.Parameters.AddWithValue("@ExpiryDate", _ExpiryDate)
                    SQLcommandINSERT.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    ' The rows affected are returned as is, so 1 means the row was written.
                    Dim iResult As Integer = SQLcommandINSERT.ExecuteNonQuery
                    SQLconnection.Close()
                    ' The log entry is written only after the insert has succeeded, and it is
                    ' marked "Y".
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return iResult
                Else

                    SQLreader.Close()
                    SQLconnection.Close()
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -1
                End If

            Catch ex As Exception
                ' No Return is reached on this path, so the function ends with the Integer default
                ' of 0. If UpdateEditEntry throws here, that exception leaves the method after
                ' Finally runs.
                XtraMessageBox.Show(ex.Message.ToString, "_clsExDocumentSingle_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                ' Finally runs after every Return inside the Try as well, closing the connection a
                ' second time, which is harmless.
                SQLconnection.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If

    End Function

    ''' <summary>
    ''' Updates every column except IsDeleted on the row with this ItemStamp. Returns the rows
    ''' affected and logs "Y". A missing row returns -2 and an empty connection string returns -4;
    ''' both are logged as "Err". A caught exception shows its message, logs "Err" with that
    ''' message and returns 0.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer

        If ConnectionString <> "" Then
            Dim SQLconnection = New SqlClient.SqlConnection(ConnectionString)
            Dim SQLquery As String = "SELECT * FROM DocumentsSingle WHERE ItemStamp=@ItemStamp"
            Dim SQLcommand As New SqlClient.SqlCommand(SQLquery, SQLconnection)
            SQLcommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                SQLconnection.Open()
                Dim SQLreader As SqlClient.SqlDataReader = SQLcommand.ExecuteReader
                ' An edit only proceeds when the row already exists. Without this check the UPDATE
                ' would simply affect 0 rows with no error code.
                If SQLreader.Read Then
                    SQLreader.Close()
                    ' ItemStamp is set to its own value, so the key never changes. IsDeleted is
                    ' left out, so an edit cannot undelete a row or mark one deleted.
                    SQLquery = "UPDATE DocumentsSingle " &
                               "SET ItemStamp=@ItemStamp, OwnerItemStamp=@OwnerItemStamp, GenerationDateTime=@GenerationDateTime, VersionNumber=@VersionNumber, VersionCount=@VersionCount, VersionDate=@VersionDate, DocumentDescription=@DocumentDescription, " &
                                   "AddedBy=@AddedBy, DocumentFile=@DocumentFile, DocumentPathFile=@DocumentPathFile, DocumentPath=@DocumentPath, IsExpiryDate=@IsExpiryDate, ExpiryDate=@ExpiryDate " &
                               "WHERE ItemStamp=@ItemStamp"
                    Dim SQLcommandUPDATE As New SqlClient.SqlCommand(SQLquery, SQLconnection)
                    SQLcommandUPDATE.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    SQLcommandUPDATE.Parameters.AddWithValue("@OwnerItemStamp", _OwnerItemStamp)
                    SQLcommandUPDATE.Parameters.AddWithValue("@GenerationDateTime", _GenerationDateTime)
                    SQLcommandUPDATE.Parameters.AddWithValue("@VersionNumber", _VersionNumber)
                    SQLcommandUPDATE.Parameters.AddWithValue("@VersionCount", _VersionCount)
                    SQLcommandUPDATE.Parameters.AddWithValue("@VersionDate", _VersionDate)
                    SQLcommandUPDATE.Parameters.AddWithValue("@DocumentDescription", _DocumentDescription)
                    SQLcommandUPDATE.Parameters.AddWithValue("@AddedBy", _AddedBy)
                    SQLcommandUPDATE.Parameters.AddWithValue("@DocumentFile", _DocumentFile)
                    SQLcommandUPDATE.Parameters.AddWithValue("@DocumentPathFile", _DocumentPathFile)
                    SQLcommandUPDATE.Parameters.AddWithValue("@DocumentPath", _DocumentPath)
                    SQLcommandUPDATE.Parameters.AddWithValue("@IsExpiryDate", _IsExpiryDate)
                    SQLcommandUPDATE.Parameters.AddWithValue("@ExpiryDate", _ExpiryDate)
                    ' This counts every row whose ItemStamp matches.
                    Dim iResult As Integer = SQLcommandUPDATE.ExecuteNonQuery
                    SQLconnection.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return iResult
                Else
                    SQLreader.Close()
                    SQLconnection.Close()
                    ExportLogger.Synchronized = "Err"
                    ' -2 identifies a missing row on edit, separate from the -3 that UpdateDelete
                    ' uses, so the log shows which operation failed.
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -2
                End If

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExDocumentSingle_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                SQLconnection.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If

    End Function

    ''' <summary>
    ''' Soft delete: the row stays and only IsDeleted is set to True. Returns the rows affected and
    ''' logs "Y". A missing row returns -3 and an empty connection string returns -4. A caught
    ''' exception shows its message, logs "Err" with that message and returns 0.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer

        If ConnectionString <> "" Then
            Dim SQLconnection = New SqlClient.SqlConnection(ConnectionString)
            Dim SQLquery As String = "SELECT * FROM DocumentsSingle WHERE ItemStamp=@ItemStamp"
            Dim SQLcommand As New SqlClient.SqlCommand(SQLquery, SQLconnection)
            SQLcommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                SQLconnection.Open()
                Dim SQLreader As SqlClient.SqlDataReader = SQLcommand.ExecuteReader
                ' As in UpdateEdit, the row must exist first; otherwise -3 is logged and returned.
                If SQLreader.Read Then
                    SQLreader.Close()
                    SQLquery = "UPDATE DocumentsSingle " &
                               "SET IsDeleted=@IsDeleted " &
                               "WHERE ItemStamp=@ItemStamp"
                    Dim SQLcommandDELETE As New SqlClient.SqlCommand(SQLquery, SQLconnection)
                    ' The flag is set on this object only after the command runs, so it keeps its
                    ' old value if ExecuteNonQuery throws.
                    SQLcommandDELETE.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    ' Only True is ever written here. Nothing in this class sets IsDeleted back to
                    ' False in the database.
                    SQLcommandDELETE.Parameters.AddWithValue("@IsDeleted", True)
                    Dim iResult As Integer = SQLcommandDELETE.ExecuteNonQuery
                    _IsDeleted = True
                    SQLconnection.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return iResult
                Else
                    SQLreader.Close()
                    SQLconnection.Close()
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -3

                End If

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExDocumentSingle_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                SQLconnection.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If

    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only records that Dispose ran; no connection or reader is held between calls, since each
        ' method closes its own.
        If Not Me.disposedValue Then
            If disposing Then
            End If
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
