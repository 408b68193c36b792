Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' One row of the Export table, keyed by ItemStamp. The constructors either build a new entry or
''' load an existing row. The Update methods insert, rewrite or delete that row and return the rows
''' affected or a negative code: -1 means the insert found an existing row, -2 means the edit found
''' no row, -3 means the delete found no row, and -4 means the connection string is empty.
''' </summary>
Public Class clsExportLogger
    Implements IDisposable


#Region "Fields"
    ''' <summary>
    ''' Every query in this class selects, updates or deletes by this value alone. New entries get
    ''' Guid.NewGuid.ToString, a 36-character string such as 8 hex digits, a dash, 4 hex digits and
    ''' so on.
    ''' </summary>
    Private _ItemStamp As String         'primary key
    Private _TimeStamp As Date           'time creating the item, end procedure - before exit
    Private _TableName As String         'source table of the edited object
    Private _TableItemStamp As String    'edited element stamp in the edited table
    Private _SupportData As String       'additional export information
    Private _Operation As String         'operation type: "I", "E" or "D" insert , edit , delete
    Private _DBSystem As String          'database or system issuing the command
    ''' <summary>
    ''' Only the constructor that takes the table name starts this at "N"; the other constructors
    ''' leave it "".
    ''' </summary>
    Private _Synchronized As String      'export item synchronization status, default = "N" or date of sync
    Private _SyncError As String         'optional information about a synchronization error with FTP
    Private _SyncFileName As String      'the name of the XML containing the export item for the FTP server
    ''' <summary>
    ''' Neither SyncFilePath nor SyncFilePathName is read from or written to the Export table, so
    ''' both are cleared on every load.
    ''' </summary>
    Private _SyncFilePath As String      'the path to the synchronization file on the local disk in the DOCS folder
    Private _SyncFilePathName As String   'the path to the synchronization file on a local disk
    ''' <summary>
    ''' An empty value makes the Update methods return -4 and makes Load skip the query.
    ''' </summary>
    Private _ConnectionString As String
    Private disposedValue As Boolean = False
#End Region

#Region "Properties"
    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property TimeStamp As Date
        Get
            Return _TimeStamp
        End Get
        Set(value As Date)
            _TimeStamp = value
        End Set
    End Property

    Public Property TableName As String
        Get
            Return _TableName
        End Get
        Set(value As String)
            _TableName = value
        End Set
    End Property

    Public Property TableItemStamp As String
        Get
            Return _TableItemStamp
        End Get
        Set(value As String)
            _TableItemStamp = value
        End Set
    End Property

    Public Property SupportData As String
        Get
            Return _SupportData
        End Get
        Set(value As String)
            _SupportData = value
        End Set
    End Property

    Public Property Operation As String
        Get
            Return _Operation
        End Get
        Set(value As String)
            _Operation = value
        End Set
    End Property

    Public Property DBSystem As String
        Get
            Return _DBSystem
        End Get
        Set(value As String)
            _DBSystem = value
        End Set
    End Property

    Public Property Synchronized As String
        Get
            Return _Synchronized
        End Get
        Set(value As String)
            _Synchronized = value
        End Set
    End Property

    Public Property SyncError As String
        Get
            Return _SyncError
        End Get
        Set(value As String)
            _SyncError = value
        End Set
    End Property

    Public Property SyncFileName As String
        Get
            Return _SyncFileName
        End Get
        Set(value As String)
            _SyncFileName = value
        End Set
    End Property

    Public Property SyncFilePath As String
        Get
            Return _SyncFilePath
        End Get
        Set(value As String)
            _SyncFilePath = value
        End Set
    End Property

    Public Property SyncFilePathName As String
        Get
            Return _SyncFilePathName
        End Get
        Set(value As String)
            _SyncFilePathName = value
        End Set
    End Property

    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Leaves both ItemStamp and ConnectionString empty, so ItemStamp must be assigned before any
    ''' Update call, and every Update returns -4 until ConnectionString is set.
    ''' </summary>
    Sub New()
        _ItemStamp = ""          'primary key
        _TimeStamp = Date.Now    'time creating the item, end procedure - before exit
        _TableName = ""          'source table of the edited object
        _TableItemStamp = ""     'edited element stamp in the edited table
        _SupportData = ""        'additional export information
        _Operation = ""          'operation type: "I", "E" or "D" insert , edit , delete
        _DBSystem = ""           'database or system issuing the command
        _Synchronized = ""       'export item synchronization status, default = "N" or date of sync
        _SyncError = ""          'optional information about a synchronization error with FTP
        _SyncFileName = ""       'the name of the XML containing the export item for the FTP server
        _SyncFilePath = ""       'the path to the synchronization file on the local disk in the DOCS folder
        _SyncFilePathName = ""   'the path to the synchronization file on a local disk
        _ConnectionString = ""
    End Sub

    ''' <summary>
    ''' New key and connection, everything else empty; Synchronized stays "" rather than "N".
    ''' </summary>
    Sub New(VesselConnectionString As String)
        _ItemStamp = Guid.NewGuid.ToString
        _TimeStamp = Date.Now    'time creating the item, end procedure - before exit
        _TableName = ""          'source table of the edited object
        _TableItemStamp = ""     'edited element stamp in the edited table
        _SupportData = ""        'additional export information
        _Operation = ""          'operation type: "I", "E" or "D" insert , edit , delete
        _DBSystem = ""           'database or system issuing the command
        _Synchronized = ""       'export item synchronization status, default = "N" or date of sync
        _SyncError = ""          'optional information about a synchronization error with FTP
        _SyncFileName = ""       'the name of the XML containing the export item for the FTP server
        _SyncFilePath = ""       'the path to the synchronization file on the local disk in the DOCS folder
        _SyncFilePathName = ""   'the path to the synchronization file on a local disk
        _ConnectionString = VesselConnectionString
    End Sub

    ''' <summary>
    ''' Builds a complete entry ready for UpdateNewEntry. TimeStamp is taken here, so it records
    ''' when the object was built, not when the row is inserted.
    ''' </summary>
    Sub New(TableName As String, TableItemStamp As String, Operation As String, DBSystem As String, VesselConnectionString As String, Optional SupportData As String = "", Optional SyncFileName As String = "", Optional SyncError As String = "")
        _ItemStamp = Guid.NewGuid.ToString
        _TimeStamp = Date.Now    'time creating the item, end procedure - before exit
        _TableName = TableName        'source table of the edited object
        _TableItemStamp = TableItemStamp   'edited element stamp in the edited table
        _SupportData = SupportData    'additional export information
        _Operation = Operation       'operation type: "I", "E" or "D" insert , edit , delete
        _DBSystem = DBSystem           'database or system issuing the command
        _Synchronized = "N"          'export item synchronization status, default = "N" or date of sync
        _SyncError = SyncError          'optional information about a synchronization error with FTP
        _SyncFileName = SyncFileName       'the name of the XML containing the export item for the FTP server
        _SyncFilePath = ""       'the path to the synchronization file on the local disk in the DOCS folder
        _SyncFilePathName = ""   'the path to the synchronization file on a local disk
        _ConnectionString = VesselConnectionString
    End Sub

    ''' <summary>
    ''' A non-empty ItemStamp loads that row; an empty one gets a fresh GUID and no query. With an
    ''' ItemStamp but an empty connection string, only the key and connection are set and the other
    ''' strings stay Nothing rather than "".
    ''' </summary>
    Sub New(ItemStamp As String, VesselConnectionString As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            If _ConnectionString <> "" Then
                Dim SqlConnStr As String = _ConnectionString
                Dim SqlConn As New SqlConnection(SqlConnStr)
                Dim Sql As String = "SELECT * FROM Export WHERE ItemStamp=@ItemStamp"
                Dim SqlCmd As New SqlCommand(Sql, SqlConn)
                SqlCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    SqlConn.Open()
                    Dim sqlReader As SqlDataReader = SqlCmd.ExecuteReader()
                    If sqlReader.Read() Then
                        ' A NULL time is replaced by the current time, so such a row looks newly
                        ' created once it is written back.
                        If sqlReader("TimeStamp") Is DBNull.Value Then
                            _TimeStamp = Date.Now
                        Else
                            ' Relies on an implicit conversion from the column value to Date; a
                            ' value that cannot convert raises an error that the handler below
                            ' catches.
                            _TimeStamp = sqlReader("TimeStamp")
                        End If
                        If sqlReader("TableName") Is DBNull.Value Then
                            _TableName = ""
                        Else
                            _TableName = sqlReader("TableName").ToString
                        End If
                        If sqlReader("TableItemStamp") Is DBNull.Value Then
                            _TableItemStamp = ""
                        Else
                            _TableItemStamp = sqlReader("TableItemStamp").ToString
                        End If
                        If sqlReader("SupportData") Is DBNull.Value Then
                            _SupportData = ""
                        Else
                            _SupportData = sqlReader("SupportData").ToString
                        End If
                        If sqlReader("Operation") Is DBNull.Value Then
                            _Operation = ""
                        Else
                            _Operation = sqlReader("Operation").ToString
                        End If
                        If sqlReader("DBSystem") Is DBNull.Value Then
                            _DBSystem = ""
                        Else
                            _DBSystem = sqlReader("DBSystem").ToString
                        End If
                        If sqlReader("Synchronized") Is DBNull.Value Then
                            _Synchronized = ""
                        Else
                            _Synchronized = sqlReader("Synchronized").ToString
                        End If
                        If sqlReader("SyncError") Is DBNull.Value Then
                            _SyncError = ""
                        Else
                            _SyncError = sqlReader("SyncError").ToString
                        End If
                        If sqlReader("SyncFileName") Is DBNull.Value Then
                            _SyncFileName = ""
                        Else
                            _SyncFileName = sqlReader("SyncFileName").ToString
                        End If
                        ' These two have no column in Export.
                        _SyncFilePath = ""
                        _SyncFilePathName = ""
                    Else
                        ' No row matches: the fields are reset but ItemStamp keeps the requested
                        ' value, so a later UpdateNewEntry inserts under that key.
                        _TimeStamp = DateTime.Now    'time creating the item, end procedure - before exit
                        _TableName = ""        'source table of the edited object
                        _TableItemStamp = ""   'edited element stamp in the edited table
                        _SupportData = ""    'additional export information
                        _Operation = ""       'operation type: "I", "E" or "D" insert , edit , delete
                        _DBSystem = ""           'database or system issuing the command
                        _Synchronized = ""       'export item synchronization status, default = "N" or date of sync
                        _SyncError = ""          'optional information about a synchronization error with FTP
                        _SyncFileName = ""       'the name of the XML containing the export item for the FTP server
                        _SyncFilePath = ""       'the path to the synchronization file on the local disk in the DOCS folder
                        _SyncFilePathName = ""   'the path to the synchronization file on a local disk
                        _ConnectionString = VesselConnectionString
                    End If
                    sqlReader.Close()
                    SqlConn.Close()
                Catch ex As Exception
                    ' The error is only shown, and the constructor still returns normally, so the
                    ' object keeps whatever fields were set before the failure.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Finally
                    SqlConn.Dispose()
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString          'primary key
            _TimeStamp = Date.Now    'time creating the item, end procedure - before exit
            _TableName = ""          'source table of the edited object
            _TableItemStamp = ""     'edited element stamp in the edited table
            _SupportData = ""        'additional export information
            _Operation = ""          'operation type: "I", "E" or "D" insert , edit , delete
            _DBSystem = ""           'database or system issuing the command
            _Synchronized = ""       'export item synchronization status, default = "N" or date of sync
            _SyncError = ""          'optional information about a synchronization error with FTP
            _SyncFileName = ""       'the name of the XML containing the export item for the FTP server
            _SyncFilePath = ""       'the path to the synchronization file on the local disk in the DOCS folder
            _SyncFilePathName = ""   'the path to the synchronization file on a local disk
            _ConnectionString = VesselConnectionString
        End If
    End Sub
#End Region

#Region "Load method"
    ''' <summary>
    ''' Same loading rules as the constructor taking an ItemStamp, applied to an existing instance.
    ''' An empty ItemStamp replaces the key with a new GUID. With an empty connection string, the
    ''' other fields keep their previous values.
    ''' </summary>
    Public Sub Load(ItemStamp As String, VesselConnectionString As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            If ConnectionString <> "" Then
                Dim SqlConnStr As String = _ConnectionString
                Dim SqlConn As New SqlConnection(SqlConnStr)
                Dim Sql As String = "SELECT * FROM Export WHERE ItemStamp=@ItemStamp"
                Dim SqlCmd As New SqlCommand(Sql, SqlConn)
                SqlCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    SqlConn.Open()
                    Dim sqlReader As SqlDataReader = SqlCmd.ExecuteReader()
                    If sqlReader.Read() Then
                        If sqlReader("TimeStamp") Is DBNull.Value Then
                            _TimeStamp = Date.Now
                        Else
                            _TimeStamp = sqlReader("TimeStamp")
                        End If
                        If sqlReader("TableName") Is DBNull.Value Then
                            _TableName = ""
                        Else
                            _TableName = sqlReader("TableName").ToString
                        End If
                        If sqlReader("TableItemStamp") Is DBNull.Value Then
                            _TableItemStamp = ""
                        Else
                            _TableItemStamp = sqlReader("TableItemStamp").ToString
                        End If
                        If sqlReader("SupportData") Is DBNull.Value Then
                            _SupportData = ""
                        Else
                            _SupportData = sqlReader("SupportData").ToString
                        End If
                        If sqlReader("Operation") Is DBNull.Value Then
                            _Operation = ""
                        Else
                            _Operation = sqlReader("Operation").ToString
                        End If
                        If sqlReader("DBSystem") Is DBNull.Value Then
                            _DBSystem = ""
                        Else
                            _DBSystem = sqlReader("DBSystem").ToString
                        End If
                        If sqlReader("Synchronized") Is DBNull.Value Then
                            _Synchronized = ""
                        Else
                            _Synchronized = sqlReader("Synchronized").ToString
                        End If
                        If sqlReader("SyncError") Is DBNull.Value Then
                            _SyncError = ""
                        Else
                            _SyncError = sqlReader("SyncError").ToString
                        End If
                        If sqlReader("SyncFileName") Is DBNull.Value Then
                            _SyncFileName = ""
                        Else
                            _SyncFileName = sqlReader("SyncFileName").ToString
                        End If
                        _SyncFilePath = ""
                        _SyncFilePathName = ""
                    Else
                        _TimeStamp = DateTime.Now    'time creating the item, end procedure - before exit
                        _TableName = ""        'source table of the edited object
                        _TableItemStamp = ""   'edited element stamp in the edited table
                        _SupportData = ""    'additional export information
                        _Operation = ""       'operation type: "I", "E" or "D" insert , edit , delete
                        _DBSystem = ""           'database or system issuing the command
                        _Synchronized = ""       'export item synchronization status, default = "N" or date of sync
                        _SyncError = ""          'optional information about a synchronization error with FTP
                        _SyncFileName = ""       'the name of the XML containing the export item for the FTP server
                        _SyncFilePath = ""       'the path to the synchronization file on the local disk in the DOCS folder
                        _SyncFilePathName = ""   'the path to the synchronization file on a local disk
                        _ConnectionString = VesselConnectionString
                    End If
                    sqlReader.Close()
                    SqlConn.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Finally
                    SqlConn.Dispose()
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString          'primary key
            _TimeStamp = Date.Now    'time creating the item, end procedure - before exit
            _TableName = ""          'source table of the edited object
            _TableItemStamp = ""     'edited element stamp in the edited table
            _SupportData = ""        'additional export information
            _Operation = ""          'operation type: "I", "E" or "D" insert , edit , delete
            _DBSystem = ""           'database or system issuing the command
            _Synchronized = ""       'export item synchronization status, default = "N" or date of sync
            _SyncError = ""          'optional information about a synchronization error with FTP
            _SyncFileName = ""       'the name of the XML containing the export item for the FTP server
            _SyncFilePath = ""       'the path to the synchronization file on the local disk in the DOCS folder
            _SyncFilePathName = ""   'the path to the synchronization file on a local disk
            _ConnectionString = VesselConnectionString
        End If
    End Sub
#End Region

#Region "Update methods"
    ''' <summary>
    ''' Inserts only when no row with this ItemStamp exists. Success returns the rows affected, 1
    ''' for a single insert. After a caught exception the function falls through and returns 0, the
    ''' Integer default.
    ''' </summary>
    Public Function UpdateNewEntry(IsFromLog As Boolean) As Integer
        If ConnectionString <> "" Then
            Dim SqlConnStr As String = ConnectionString
            Dim SqlConn As New SqlConnection(SqlConnStr)
            Dim Sql As String = "SELECT * FROM Export WHERE ItemStamp=@ItemStamp"
            Dim SqlCmd As New SqlCommand(Sql, SqlConn)
            SqlCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                SqlConn.Open()
                Dim sqlReader As SqlDataReader = SqlCmd.ExecuteReader()
                If Not sqlReader.Read Then
                    ' The reader must be closed before another command runs on the same
                    ' connection, because without multiple active result sets a connection allows
                    ' only one open reader.
                    sqlReader.Close()
                    ' No column list is given, so the ten values bind by position: their order and
                    ' count must match the Export table's columns exactly.
                    Sql = "INSERT INTO Export VALUES (@ItemStamp, @TimeStamp, @TableName, @TableItemStamp, @SupportData, @Operation, @DBSystem, @Synchronized, @SyncError, @SyncFileName)"
                    Dim cmd As New SqlCommand(Sql, SqlConn)
                    cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cmd.Parameters.AddWithValue("@TimeStamp", _TimeStamp)
                    cmd.Parameters.AddWithValue("@TableName", _TableName)
                    cmd.Parameters.AddWithValue("@TableItemStamp", _TableItemStamp)
                    cmd.Parameters.AddWithValue("@SupportData", _SupportData)
                    cmd.Parameters.AddWithValue("@Operation", _Operation)
                    cmd.Parameters.AddWithValue("@DBSystem", _DBSystem)
                    cmd.Parameters.AddWithValue("@Synchronized", _Synchronized)
                    cmd.Parameters.AddWithValue("@SyncError", _SyncError)
                    cmd.Parameters.AddWithValue("@SyncFileName", _SyncFileName)
                    Dim RowsAffected As Integer = cmd.ExecuteNonQuery
                    SqlConn.Close()
                    Return RowsAffected
                Else
                    sqlReader.Close()
                    SqlConn.Close()
                    Return -1
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Finally
                SqlConn.Dispose()
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Rewrites every column of an existing row from the current fields. An instance not loaded
    ''' from that row first will overwrite the stored values with its own, including empty strings.
    ''' A caught exception makes the function return 0.
    ''' </summary>
    Public Function UpdateEditEntry(IsFromLog As Boolean) As Integer
        If ConnectionString <> "" Then
            Dim SqlConnStr As String = ConnectionString
            Dim SqlConn As New SqlConnection(SqlConnStr)
            Dim Sql As String = "SELECT * FROM Export WHERE ItemStamp=@ItemStamp"
            Dim SqlCmd As New SqlCommand(Sql, SqlConn)
            SqlCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                SqlConn.Open()
                Dim sqlReader As SqlDataReader = SqlCmd.ExecuteReader()
                If sqlReader.Read Then
                    sqlReader.Close()
                    ' ItemStamp appears in SET only with its own value, so the key never changes.
                    Sql = "UPDATE Export SET ItemStamp=@ItemStamp, TimeStamp=@TimeStamp, TableName=@TableName, TableItemStamp=@TableItemStamp, SupportData=@SupportData, Operation=@Operation, DBSystem=@DBSystem, Synchronized=@Synchronized, SyncError=@SyncError, SyncFileName=@SyncFileName WHERE ItemStamp=@ItemStamp"
                    Dim cmd As New SqlCommand(Sql, SqlConn)
                    cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cmd.Parameters.AddWithValue("@TimeStamp", _TimeStamp)
                    cmd.Parameters.AddWithValue("@TableName", _TableName)
                    cmd.Parameters.AddWithValue("@TableItemStamp", _TableItemStamp)
                    cmd.Parameters.AddWithValue("@SupportData", _SupportData)
                    cmd.Parameters.AddWithValue("@Operation", _Operation)
                    cmd.Parameters.AddWithValue("@DBSystem", _DBSystem)
                    cmd.Parameters.AddWithValue("@Synchronized", _Synchronized)
                    cmd.Parameters.AddWithValue("@SyncError", _SyncError)
                    cmd.Parameters.AddWithValue("@SyncFileName", _SyncFileName)
                    Dim RowsAffected As Integer = cmd.ExecuteNonQuery
                    SqlConn.Close()
                    Return RowsAffected
                Else
                    sqlReader.Close()
                    SqlConn.Close()
                    Return -2
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Finally
                SqlConn.Dispose()
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Removes the Export row itself, not the source item it describes. A caught exception makes
    ''' the function return 0.
    ''' </summary>
    Public Function UpdateDeleteEntry(IsFromExport As Boolean) As Integer
        If ConnectionString <> "" Then
            Dim SqlConnStr As String = ConnectionString
            Dim SqlConn As New SqlConnection(SqlConnStr)
            Dim Sql As String = "SELECT * FROM Export WHERE ItemStamp=@ItemStamp"
            Dim SqlCmd As New SqlCommand(Sql, SqlConn)
            SqlCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                SqlConn.Open()
                Dim sqlReader As SqlDataReader = SqlCmd.ExecuteReader()
                If sqlReader.Read Then
                    sqlReader.Close()
                    ' DELETE without FROM is valid T-SQL.
                    Sql = "DELETE Export WHERE ItemStamp=@ItemStamp"
                    Dim cmd As New SqlCommand(Sql, SqlConn)
                    cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    Dim RowsAffected As Integer = cmd.ExecuteNonQuery
                    SqlConn.Close()
                    Return RowsAffected
                Else
                    sqlReader.Close()
                    SqlConn.Close()
                    Return -3
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Finally
                SqlConn.Dispose()
            End Try
        Else
            Return -4
        End If
    End Function
#End Region

#Region "Disposable part"

    ''' <summary>
    ''' Holds only strings and a date, so nothing needs releasing; the flag just makes repeated
    ''' calls harmless.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in 'Dispose(disposing As Boolean)' method
        Dispose(disposing:=True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
