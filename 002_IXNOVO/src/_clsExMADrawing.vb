' Maps one row of the MADrawings table onto an object and writes it back, reporting each write's
' outcome through a clsExportLogger that every instance creates for itself. A constructor either
' starts a new record with a fresh GUID stamp or loads an existing row by its stamp, using empty
' strings and False for null or missing values. UpdateNew inserts the record unless a row with the
' same title already exists. UpdateEdit overwrites the descriptive columns of the row with the
' same stamp, and UpdateDelete flags that row as deleted instead of removing it. Each update opens
' its own connection, checks whether the target row exists, runs one command, and returns the rows
' affected, a negative code or 0.
Imports System.Data.SqlClient
Public Class _clsExMADrawing
    Implements IDisposable

    Private _ExportLoggerItemStamp As String
    ''' <summary>
    ''' Key of the record, matched against MAD_ItemStamp by the second constructor, UpdateEdit and
    ''' UpdateDelete; the constructors fill it with a GUID string when no stamp is supplied.
    ''' </summary>
    Private _ItemStamp As String
    Private _IsDeleted As Boolean
    Private _DrawingTitle As String
    Private _ComponentItemStamp As String
    Private _DrawingDescription As String
    Private _DrawingFileName As String
    ''' <summary>
    ''' An empty value turns off all database access: the second constructor skips the lookup, and
    ''' every Update method logs an error and returns -4.
    ''' </summary>
    Private _ConnectionString As String

    ''' <summary>
    ''' Each constructor creates a fresh logger from the export logger stamp and connection string.
    ''' Every outcome of the three Update methods is written through it, with Synchronized set to
    ''' "Y" or "Err" and then UpdateEditEntry(False) called.
    ''' </summary>
    Public ExportLogger As clsExportLogger

#Region " Properties "
    Public Property ExportLoggerItemStamp() As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal Value As String)
            _ExportLoggerItemStamp = Value
        End Set
    End Property
    ''' <summary>
    ''' Changing the stamp after construction changes which row UpdateEdit and UpdateDelete look
    ''' for, and which key UpdateNew inserts.
    ''' </summary>
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal Value As String)
            _ItemStamp = Value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            _IsDeleted = Value
        End Set
    End Property
    ''' <summary>
    ''' UpdateNew checks this value against existing titles, so it decides whether an insert is
    ''' allowed.
    ''' </summary>
    Public Property DrawingTitle() As String
        Get
            Return _DrawingTitle
        End Get
        Set(ByVal Value As String)
            _DrawingTitle = Value
        End Set
    End Property
    Public Property ComponentItemStamp() As String
        Get
            Return _ComponentItemStamp
        End Get
        Set(ByVal Value As String)
            _ComponentItemStamp = Value
        End Set
    End Property
    Public Property DrawingDescription() As String
        Get
            Return _DrawingDescription
        End Get
        Set(ByVal Value As String)
            _DrawingDescription = Value
        End Set
    End Property
    Public Property DrawingFileName() As String
        Get
            Return _DrawingFileName
        End Get
        Set(ByVal Value As String)
            _DrawingFileName = Value
        End Set
    End Property


    ''' <summary>
    ''' Setting this to an empty string after construction makes every Update method return -4
    ''' without touching the database.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal Value As String)
            _ConnectionString = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Starts a new drawing that is not yet stored: no database access happens here, and the fresh
    ''' GUID stamp is the key that UpdateNew will insert.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)

        'create export logger
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _ItemStamp = System.Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString
        _IsDeleted = False
        _DrawingTitle = ""
        _ComponentItemStamp = ""
        _DrawingDescription = ""
        _DrawingFileName = ""
    End Sub

    ''' <summary>
    ''' Loads an existing drawing by stamp when both the stamp and the connection string are
    ''' non-empty; otherwise it falls back to default values.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)

        'create export logger
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' In Visual Basic, Nothing compares equal to "", so a Nothing stamp also takes the
        ' new-GUID branch at the bottom.
        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            If _ConnectionString <> "" Then
                Dim MyAdoConnectionString As String = _ConnectionString
                Dim MyAdoConnection As SqlConnection = New SqlConnection(MyAdoConnectionString)
                Dim MyAdoSqlString As String = "SELECT * FROM MADrawings WHERE MAD_ItemStamp=@MAD_ItemStamp"
                Dim MyAdoSqlCommand As SqlCommand = New SqlCommand(MyAdoSqlString, MyAdoConnection)
                MyAdoSqlCommand.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
                Try
                    MyAdoConnection.Open()
                    Dim MyAdoSqlDataReader As SqlDataReader
                    MyAdoSqlDataReader = MyAdoSqlCommand.ExecuteReader
                    ' Only the first matching row is read; any further rows with the same stamp
                    ' are ignored.
                    If MyAdoSqlDataReader.Read Then
                        ' Every column is checked for DBNull first, so a null in the row becomes
                        ' False or an empty string instead of failing the assignment.
                        If MyAdoSqlDataReader("MAD_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' The column value is returned as Object and converted to Boolean on
                            ' assignment.
                            _IsDeleted = MyAdoSqlDataReader("MAD_IsDeleted")
                        End If
                        If MyAdoSqlDataReader("MAD_DrawingTitle") Is DBNull.Value Then
                            _DrawingTitle = ""
                        Else
                            _DrawingTitle = MyAdoSqlDataReader("MAD_DrawingTitle").ToString
                        End If
                        If MyAdoSqlDataReader("MAD_ComponentItemStamp") Is DBNull.Value Then
                            _ComponentItemStamp = ""
                        Else
                            _ComponentItemStamp = MyAdoSqlDataReader("MAD_ComponentItemStamp").ToString
                        End If
                        If MyAdoSqlDataReader("MAD_DrawingDescription") Is DBNull.Value Then
                            _DrawingDescription = ""
                        Else
                            _DrawingDescription = MyAdoSqlDataReader("MAD_DrawingDescription").ToString
                        End If
                        If MyAdoSqlDataReader("MAD_DrawingFileName") Is DBNull.Value Then
                            _DrawingFileName = ""
                        Else
                            _DrawingFileName = MyAdoSqlDataReader("MAD_DrawingFileName").ToString
                        End If
                    Else
                        _ConnectionString = VesselConnectionString
                        _IsDeleted = False
                        _DrawingTitle = ""
                        _ComponentItemStamp = ""
                        _DrawingDescription = ""
                        _DrawingFileName = ""
                    End If
                    MyAdoSqlDataReader.Close()
                    MyAdoConnection.Close()
                Catch ex As Exception
                    ' The error is shown but not rethrown, so construction still completes. Any
                    ' field not yet read keeps its type default: False for IsDeleted and Nothing
                    ' for the strings.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMADrawing_New_2", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    MyAdoConnection.Close()
                End Try
            Else : _ExportLoggerItemStamp = ExportLoggerItemStamp
                _ConnectionString = VesselConnectionString
                _IsDeleted = False
                _DrawingTitle = ""
                _ComponentItemStamp = ""
                _DrawingDescription = ""
                _DrawingFileName = ""
            End If
        Else : _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = System.Guid.NewGuid.ToString
            _ConnectionString = VesselConnectionString
            _IsDeleted = False
            _DrawingTitle = ""
            _ComponentItemStamp = ""
            _DrawingDescription = ""
            _DrawingFileName = ""
        End If
    End Sub

    ''' <summary>
    ''' Inserts this drawing. It returns the rows inserted (normally 1), -1 if a row already has the
    ''' same title, -4 with no connection string, or 0 after an exception.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        If _ConnectionString <> "" Then
            Dim MyAdoConnectionString As String = _ConnectionString
            Dim MyAdoConnection As SqlConnection = New SqlConnection(MyAdoConnectionString)
            ' Duplicates are detected by title rather than by stamp, and the query does not filter
            ' on MAD_IsDeleted, so a row flagged as deleted with the same title still blocks the
            ' insert.
            Dim MyAdoSqlString As String = "SELECT * FROM MADrawings WHERE MAD_DrawingTitle=@MAD_DrawingTitle"
            Dim MyAdoSqlCommand As SqlCommand = New SqlCommand(MyAdoSqlString, MyAdoConnection)
            MyAdoSqlCommand.Parameters.AddWithValue("@MAD_DrawingTitle", _DrawingTitle)
            Try
                MyAdoConnection.Open()
                Dim MyAdoSqlDataReader As SqlDataReader
                MyAdoSqlDataReader = MyAdoSqlCommand.ExecuteReader
                ' The reader must be closed before the next command runs on the same connection,
                ' because a SqlConnection without multiple active result sets allows only one open
                ' reader.
                If MyAdoSqlDataReader.Read = False Then
                    MyAdoSqlDataReader.Close()
                    ' VALUES lists no column names, so the table's column order must match this
                    ' sequence. The parameters are bound by name, so the order of the AddWithValue
                    ' calls below does not matter.
                    MyAdoSqlString = "INSERT INTO MADrawings VALUES (@MAD_ItemStamp, @MAD_IsDeleted, @MAD_DrawingTitle, @MAD_DrawingDescription, @MAD_DrawingFileName, @MAD_ComponentItemStamp)"
                    MyAdoSqlCommand = New SqlCommand(MyAdoSqlString, MyAdoConnection)
                    MyAdoSqlCommand.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
                    ' The current in-memory flag is stored, which is False unless it was loaded or
                    ' set otherwise.
                    MyAdoSqlCommand.Parameters.AddWithValue("@MAD_IsDeleted", _IsDeleted)
                    MyAdoSqlCommand.Parameters.AddWithValue("@MAD_DrawingTitle", _DrawingTitle)
                    MyAdoSqlCommand.Parameters.AddWithValue("@MAD_ComponentItemStamp", _ComponentItemStamp)
                    MyAdoSqlCommand.Parameters.AddWithValue("@MAD_DrawingDescription", _DrawingDescription)
                    MyAdoSqlCommand.Parameters.AddWithValue("@MAD_DrawingFileName", _DrawingFileName)
                    Dim rowsAffected As Integer = MyAdoSqlCommand.ExecuteNonQuery()
                    MyAdoConnection.Close()
                    ' A successful insert is logged with "Y" and the sync file name before the row
                    ' count is returned.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return rowsAffected
                Else
                    MyAdoSqlDataReader.Close()
                    MyAdoConnection.Close()
                    ' A title clash is logged as an error with code -1, and nothing is written.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -1
                End If
            Catch ex As Exception
                ' After an exception the error is shown and logged as an error, and the function
                ' ends without a Return, so the caller receives 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMADrawing_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                ' Runs on every path; on the success and not-found paths the connection was
                ' already closed above, and closing a closed SqlConnection does not throw.
                MyAdoConnection.Close()
            End Try
        Else
            ' Without a connection string, no query is attempted; the error code -4 is logged and
            ' returned.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites the stored row that has this stamp. It returns the rows updated, -2 if no row has
    ''' the stamp, -4 with no connection string, or 0 after an exception.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        If _ConnectionString <> "" Then
            Dim MyAdoConnectionString As String = _ConnectionString
            Dim MyAdoConnection As SqlConnection = New SqlConnection(MyAdoConnectionString)
            Dim MyAdoSqlString As String = "SELECT * FROM MADrawings WHERE MAD_ItemStamp=@MAD_ItemStamp"
            Dim MyAdoSqlCommand As SqlCommand = New SqlCommand(MyAdoSqlString, MyAdoConnection)
            MyAdoSqlCommand.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
            Try
                MyAdoConnection.Open()
                Dim MyAdoSqlDataReader As SqlDataReader
                MyAdoSqlDataReader = MyAdoSqlCommand.ExecuteReader
                If MyAdoSqlDataReader.Read Then
                    MyAdoSqlDataReader.Close()
                    ' MAD_IsDeleted is not written here, so an edit neither sets nor clears the
                    ' deleted flag; only UpdateDelete changes it. Setting MAD_ItemStamp to the
                    ' value it is matched on leaves the key unchanged.
                    MyAdoSqlString = "UPDATE MADrawings SET MAD_ItemStamp=@MAD_ItemStamp, MAD_DrawingTitle=@MAD_DrawingTitle, MAD_DrawingDescription=@MAD_DrawingDescription, MAD_DrawingFileName=@MAD_DrawingFileName, MAD_ComponentItemStamp=@MAD_ComponentItemStamp WHERE MAD_ItemStamp=@MAD_ItemStamp"
                    MyAdoSqlCommand = New SqlCommand(MyAdoSqlString, MyAdoConnection)
                    MyAdoSqlCommand.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
                    MyAdoSqlCommand.Parameters.AddWithValue("@MAD_DrawingTitle", _DrawingTitle)
                    MyAdoSqlCommand.Parameters.AddWithValue("@MAD_ComponentItemStamp", _ComponentItemStamp)
                    MyAdoSqlCommand.Parameters.AddWithValue("@MAD_DrawingDescription", _DrawingDescription)
                    MyAdoSqlCommand.Parameters.AddWithValue("@MAD_DrawingFileName", _DrawingFileName)
                    Dim rowsAffected As Integer = MyAdoSqlCommand.ExecuteNonQuery()
                    MyAdoConnection.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return rowsAffected
                Else
                    MyAdoSqlDataReader.Close()
                    MyAdoConnection.Close()
                    ' A missing row is logged with code -2 instead of being inserted; new rows go
                    ' through UpdateNew.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -2
                End If
            Catch ex As Exception
                ' Same as in UpdateNew: after an exception the error is logged and the caller
                ' receives 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMADrawing_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                MyAdoConnection.Close()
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
    ''' Marks the row with this stamp as deleted. It returns the rows updated, -3 if no row has the
    ''' stamp, -4 with no connection string, or 0 after an exception.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        If _ConnectionString <> "" Then
            Dim MyAdoConnectionString As String = _ConnectionString
            Dim MyAdoConnection As SqlConnection = New SqlConnection(MyAdoConnectionString)
            Dim MyAdoSqlString As String = "SELECT * FROM MADrawings WHERE MAD_ItemStamp=@MAD_ItemStamp"
            Dim MyAdoSqlCommand As SqlCommand = New SqlCommand(MyAdoSqlString, MyAdoConnection)
            MyAdoSqlCommand.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
            Try
                MyAdoConnection.Open()
                Dim MyAdoSqlDataReader As SqlDataReader
                MyAdoSqlDataReader = MyAdoSqlCommand.ExecuteReader
                If MyAdoSqlDataReader.Read Then
                    MyAdoSqlDataReader.Close()
                    ' A soft delete: the row stays in the table, and only its MAD_IsDeleted column
                    ' is set.
                    MyAdoSqlString = "UPDATE MADrawings SET MAD_IsDeleted=@MAD_IsDeleted WHERE MAD_ItemStamp=@MAD_ItemStamp"
                    MyAdoSqlCommand = New SqlCommand(MyAdoSqlString, MyAdoConnection)
                    MyAdoSqlCommand.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
                    ' The literal True is written whatever the current in-memory flag is.
                    MyAdoSqlCommand.Parameters.AddWithValue("@MAD_IsDeleted", True)
                    Dim rowsAffected As Integer = MyAdoSqlCommand.ExecuteNonQuery()
                    ' The in-memory flag is set only after the update ran, so it never reads as
                    ' deleted while the row does not.
                    _IsDeleted = True
                    MyAdoConnection.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return rowsAffected
                Else
                    MyAdoSqlDataReader.Close()
                    MyAdoConnection.Close()
                    ' A missing row is logged with code -3, and the in-memory flag is left as it
                    ' was.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -3
                End If
            Catch ex As Exception
                ' After an exception the error is logged and the caller receives 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMADrawing_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                MyAdoConnection.Close()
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
    Private disposedValue As Boolean = False ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Dispose only records that the instance is disposed. Every database connection in this
        ' class is opened and closed inside a single method, so none stays open between calls.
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
