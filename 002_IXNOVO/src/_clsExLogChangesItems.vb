' Holds one row of the LogChanges table in memory, keyed by a GUID string in ItemStamp, and writes
' it back to SQL Server as either an insert or an update. A record is either created fresh with a
' new GUID or loaded by ItemStamp in the constructor, then its properties are set, and then
' UpdateNew or UpdateEdit is called. Each write outcome is reported on the ExportLogger built in
' the constructor: Synchronized becomes "Y" or "Err", SyncError gets a numeric code or exception
' text, SyncFileName is set, and UpdateEditEntry(False) is called. Database errors are shown in a
' DevExpress message box and are not rethrown.
Imports System.Data.SqlClient

Public Class _clsExLogChangesItems
    Implements IDisposable
    ''' <summary>
    ''' These are auto-properties, so the constructors and writers read and assign the
    ''' compiler-generated underscore backing fields (such as _ItemStamp) directly; setting a
    ''' property from outside changes the same value that gets written.
    ''' </summary>
    Public Property ExportLoggerItemStamp As String
    Public Property ItemStamp As String
    Public Property ElementItemStamp As String
    Public Property ElementNumber As String
    Public Property ElementDescription As String
    Public Property LogDateTime As DateTime
    Public Property LogUserName As String
    Public Property LogUserPosition As String
    Public Property FromValue As String
    Public Property ToValue As String
    Public Property LogPicture As String

#Disable Warning IDE1006 ' Naming Styles
    Public Property ConnectionString As String
#Enable Warning IDE1006 ' Naming Styles

    ''' <summary>
    ''' Built in every constructor from the same export stamp and connection string; both write
    ''' methods report their result only through this object, never by throwing.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Starts a record that is not yet in the database: a new GUID as ItemStamp, empty strings, the
    ''' current time, and LogPicture "0". It is saved only when UpdateNew is called.
    ''' </summary>
    Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        Me._ExportLoggerItemStamp = ExportLoggerItemStamp
        Me._ItemStamp = Guid.NewGuid.ToString
        Me._ElementItemStamp = ""
        Me._ElementNumber = ""
        Me._ElementDescription = ""
        Me._LogDateTime = Date.Now
        Me._LogUserName = ""
        Me._LogUserPosition = ""
        Me._FromValue = ""
        Me._ToValue = ""
        Me._LogPicture = "0"
        Me._ConnectionString = VesselConnectionString
    End Sub
    ''' <summary>
    ''' Loads the LogChanges row with the given ItemStamp. An empty ItemStamp behaves like the
    ''' two-argument constructor and gets a new GUID.
    ''' </summary>
    Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        If ItemStamp <> "" Then
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp
            Me._ItemStamp = ItemStamp
            Me._ConnectionString = VesselConnectionString
            ' If the connection string is empty, only the three stamps are set and the other
            ' properties keep their type defaults (Nothing for strings).
            If ConnectionString <> "" Then
                Dim myConn As New SqlConnection(Me._ConnectionString)
                Dim sSQL As String = "SELECT * FROM LogChanges WHERE ItemStamp=@ItemStamp"
                Dim mySQLComm As New SqlCommand(sSQL, myConn)
                mySQLComm.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                Try
                    myConn.Open()
                    Dim myReader As SqlDataReader = mySQLComm.ExecuteReader()
                    ' Only the first returned row is read, so ItemStamp is treated as unique.
                    If myReader.Read = True Then
                        ' Each column maps DBNull to an empty string, except LogDateTime, which
                        ' falls back to the current time.
                        If myReader.Item("ElementItemStamp") Is DBNull.Value Then
                            Me._ElementItemStamp = ""
                        Else
                            Me._ElementItemStamp = myReader.Item("ElementItemStamp").ToString
                        End If
                        If myReader.Item("ElementNumber") Is DBNull.Value Then
                            Me._ElementNumber = ""
                        Else
                            Me._ElementNumber = myReader.Item("ElementNumber").ToString
                        End If
                        If myReader.Item("ElementDescription") Is DBNull.Value Then
                            Me._ElementDescription = ""
                        Else
                            Me._ElementDescription = myReader.Item("ElementDescription").ToString
                        End If
                        If myReader.Item("LogDateTime") Is DBNull.Value Then
                            Me._LogDateTime = Date.Now
                        Else
                            Me._LogDateTime = CDate(myReader.Item("LogDateTime"))
                        End If
                        If myReader.Item("LogUserName") Is DBNull.Value Then
                            Me._LogUserName = ""
                        Else
                            Me._LogUserName = myReader.Item("LogUserName").ToString
                        End If
                        If myReader.Item("LogUserPosition") Is DBNull.Value Then
                            Me._LogUserPosition = ""
                        Else
                            Me._LogUserPosition = myReader.Item("LogUserPosition").ToString
                        End If
                        If myReader.Item("FromValue") Is DBNull.Value Then
                            Me._FromValue = ""
                        Else
                            Me._FromValue = myReader.Item("FromValue").ToString
                        End If
                        If myReader.Item("ToValue") Is DBNull.Value Then
                            Me._ToValue = ""
                        Else
                            Me._ToValue = myReader.Item("ToValue").ToString
                        End If
                        ' A null LogPicture in the database loads as "", whereas new and not-found
                        ' records use "0".
                        If myReader.Item("LogPicture") Is DBNull.Value Then
                            Me._LogPicture = ""
                        Else
                            Me._LogPicture = myReader.Item("LogPicture").ToString
                        End If
                    Else
                        ' No row was found, so the record gets the same defaults as a new one but
                        ' keeps the requested ItemStamp. A later UpdateNew would insert it under
                        ' that stamp, while UpdateEdit would return -2.
                        Me._ElementItemStamp = ""
                        Me._ElementNumber = ""
                        Me._ElementDescription = ""
                        Me._LogDateTime = Date.Now
                        Me._LogUserName = ""
                        Me._LogUserPosition = ""
                        Me._FromValue = ""
                        Me._ToValue = ""
                        Me._LogPicture = "0"
                        Me._ConnectionString = VesselConnectionString
                    End If
                    myReader.Close()
                    myConn.Close()
                Catch ex As Exception
                    ' On failure the error is only displayed. Fields assigned before the exception
                    ' keep their values and the rest stay at their defaults, so the object can be
                    ' partly filled.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExLogChangesItems_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    myConn.Dispose()
                End Try
            End If
        Else
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp
            Me._ItemStamp = Guid.NewGuid.ToString
            Me._ElementItemStamp = ""
            Me._ElementNumber = ""
            Me._ElementDescription = ""
            Me._LogDateTime = Date.Now
            Me._LogUserName = ""
            Me._LogUserPosition = ""
            Me._FromValue = ""
            Me._ToValue = ""
            Me._LogPicture = "0"
            Me._ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Inserts this record only if no row with the same ItemStamp exists. It returns the affected
    ''' row count (1 for one inserted row), -1 if the row already exists, or -4 if there is no
    ''' connection string. After an exception it reaches the end without a Return, so the Integer
    ''' result is 0.
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Integer
        If ConnectionString <> "" Then
            Dim myConn As New SqlConnection(Me.ConnectionString)
            Dim sSQL As String = "SELECT * FROM LogChanges WHERE ItemStamp=@ItemStamp"
            Dim mySQLComm As New SqlCommand(sSQL, myConn)
            mySQLComm.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
            Try
                myConn.Open()
                Dim myReader As SqlDataReader = mySQLComm.ExecuteReader()
                ' The existence check and the insert share one connection. The reader is closed
                ' first because SqlClient allows only one open reader per connection unless
                ' multiple active result sets are enabled.
                If myReader.Read = False Then
                    myReader.Close()
                    ' No column list is given, so the ten values are positional and must match the
                    ' column order of LogChanges.
                    sSQL = "INSERT INTO LogChanges VALUES (@ItemStamp, @ElementItemStamp, @ElementNumber, @ElementDescription, @LogDateTime, @LogUserName, @LogUserPosition, @FromValue, @ToValue, @LogPicture)"
                    Dim mySQLOComm As New SqlCommand(sSQL, myConn)
                    mySQLOComm.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                    mySQLOComm.Parameters.AddWithValue("@ElementItemStamp", Me._ElementItemStamp)
                    mySQLOComm.Parameters.AddWithValue("@ElementNumber", Me._ElementNumber)
                    mySQLOComm.Parameters.AddWithValue("@ElementDescription", Me._ElementDescription)
                    mySQLOComm.Parameters.AddWithValue("@LogDateTime", Me._LogDateTime)
                    mySQLOComm.Parameters.AddWithValue("@LogUserName", Me._LogUserName)
                    mySQLOComm.Parameters.AddWithValue("@LogUserPosition", Me._LogUserPosition)
                    mySQLOComm.Parameters.AddWithValue("@FromValue", Me._FromValue)
                    mySQLOComm.Parameters.AddWithValue("@ToValue", Me._ToValue)
                    mySQLOComm.Parameters.AddWithValue("@LogPicture", Me._LogPicture)
                    Dim iAffRows As Integer = mySQLOComm.ExecuteNonQuery()
                    myConn.Close()
                    ' After a successful write SyncError is left untouched, so it keeps whatever
                    ' value the logger already held.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return iAffRows
                Else
                    myReader.Close()
                    myConn.Close()
                    ' The duplicate code is stored as the text "-1" so the logger's SyncError
                    ' holds the same value the method returns.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = CStr(-1)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -1
                End If
            Catch ex As Exception
                ' The logger records the exception message instead of a numeric code, and no code
                ' is returned.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExLogChangesItems_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                myConn.Dispose()
            End Try
        Else
            ' Code -4 means no connection string was available, so no database work was attempted.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Mirrors UpdateNew but requires that the row already exists. It returns the affected row
    ''' count, -2 if no row has this ItemStamp, -4 with no connection string, or 0 after an
    ''' exception.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer
        If ConnectionString <> "" Then
            Dim myConn As New SqlConnection(Me.ConnectionString)
            Dim sSQL As String = "SELECT * FROM LogChanges WHERE ItemStamp=@ItemStamp"
            Dim mySQLComm As New SqlCommand(sSQL, myConn)
            mySQLComm.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
            Try
                myConn.Open()
                Dim myReader As SqlDataReader = mySQLComm.ExecuteReader()
                If myReader.Read = True Then
                    myReader.Close()
                    ' Every column is overwritten from the in-memory values. ItemStamp is set to
                    ' the same value it is matched on, so the key does not change. For example, a
                    ' record loaded and then edited only in ToValue still rewrites all ten
                    ' columns.
                    sSQL = "UPDATE LogChanges SET ItemStamp=@ItemStamp, ElementItemStamp=@ElementItemStamp, ElementNumber=@ElementNumber, ElementDescription=@ElementDescription, LogDateTime=@LogDateTime, LogUserName=@LogUserName, LogUserPosition=@LogUserPosition, FromValue=@FromValue, ToValue=@ToValue, LogPicture=@LogPicture WHERE ItemStamp=@ItemStamp"
                    Dim mySQLOComm As New SqlCommand(sSQL, myConn)
                    mySQLOComm.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                    mySQLOComm.Parameters.AddWithValue("@ElementItemStamp", Me._ElementItemStamp)
                    mySQLOComm.Parameters.AddWithValue("@ElementNumber", Me._ElementNumber)
                    mySQLOComm.Parameters.AddWithValue("@ElementDescription", Me._ElementDescription)
                    mySQLOComm.Parameters.AddWithValue("@LogDateTime", Me._LogDateTime)
                    mySQLOComm.Parameters.AddWithValue("@LogUserName", Me._LogUserName)
                    mySQLOComm.Parameters.AddWithValue("@LogUserPosition", Me._LogUserPosition)
                    mySQLOComm.Parameters.AddWithValue("@FromValue", Me._FromValue)
                    mySQLOComm.Parameters.AddWithValue("@ToValue", Me._ToValue)
                    mySQLOComm.Parameters.AddWithValue("@LogPicture", Me._LogPicture)
                    ' Counts the rows that matched ItemStamp, normally 1 for a unique stamp.
                    Dim iAffRows As Integer = mySQLOComm.ExecuteNonQuery()
                    myConn.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return iAffRows
                Else
                    myReader.Close()
                    myConn.Close()
                    ExportLogger.Synchronized = "Err"
                    ' Code -2 is the not-found counterpart of UpdateNew's -1; both are logged as
                    ' text in SyncError.
                    ExportLogger.SyncError = CStr(-2)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -2
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExLogChangesItems_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                myConn.Dispose()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set after the first Dispose call so that repeated calls do nothing further.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Each write method opens and disposes its own connection, so no connection stays open
        ' between calls and this method only marks the object as disposed.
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
