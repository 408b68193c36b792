' Holds one row of the MALogItems table in memory and writes it back to the SQL Server database
' named by a connection string. A constructor either starts a fresh record with a new GUID stamp
' and blank values, or, given an existing stamp, loads that row's columns into the private fields.
' Callers then set properties and call UpdateNew to insert the row or UpdateEdit to overwrite it.
' Both first look up the stamp to decide whether to go on or to return a negative code. Every
' outcome of those two methods is also recorded on the companion export logger, and exceptions are
' shown to the user in a DevExpress message box.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Disposal only sets a flag. The SQL connections are opened and closed inside each method, so no
''' connection is held between calls.
''' </summary>
Public Class _clsExMALogItemItem
    Implements IDisposable

    ''' <summary>
    ''' Stamp of the export log entry this item belongs to, handed to clsExportLogger by each
    ''' constructor; assigning the property later does not rebuild ExportLogger.
    ''' </summary>
    Private _ExportLoggerItemStamp As String
    ''' <summary>
    ''' Key of the row: every SELECT, INSERT and UPDATE here matches MAI_ItemStamp against this
    ''' value. It is a fresh GUID string when no stamp is supplied.
    ''' </summary>
    Private _ItemStamp As String
    Private _ItemItemStamp As String
    Private _ItemType As String
    Private _ItemNumber As String
    Private _ItemTitle As String
    ''' <summary>
    ''' Set to Date.Now when a record is created and also when a loaded MAI_DateTime column is NULL.
    ''' </summary>
    Private _DateTime As Date
    Private _Operation As String
    Private _LogUserName As String
    Private _LogUserPosition As String
    Private _ValueType As String
    Private _FromValue As String
    Private _ToValue As String
    ''' <summary>
    ''' Kept as a string: "0" for a fresh record, but "" when an existing row has NULL in
    ''' MAI_LogPicture.
    ''' </summary>
    Private _LogPicture As String
    Private _DongleNumber As String
    ''' <summary>
    ''' When empty, UpdateNew and UpdateEdit return -4 without touching the database, and the
    ''' loading constructor skips its query.
    ''' </summary>
    Private _ConnectionString As String
    ''' <summary>
    ''' Created in every constructor for the same ExportLoggerItemStamp and connection string;
    ''' UpdateNew and UpdateEdit write their result to it through UpdateEditEntry(False), also
    ''' when an exception is caught.
    ''' </summary>
    Public ExportLogger As clsExportLogger


    Public Property ExportLoggerItemStamp As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property

    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property ItemItemStamp As String
        Get
            Return _ItemItemStamp
        End Get
        Set(ByVal value As String)
            _ItemItemStamp = value
        End Set
    End Property
    Public Property ItemType As String
        Get
            Return _ItemType
        End Get
        Set(ByVal value As String)
            _ItemType = value
        End Set
    End Property
    Public Property ItemNumber As String
        Get
            Return _ItemNumber
        End Get
        Set(ByVal value As String)
            _ItemNumber = value
        End Set
    End Property
    Public Property ItemTitle As String
        Get
            Return _ItemTitle
        End Get
        Set(ByVal value As String)
            _ItemTitle = value
        End Set
    End Property
    Public Property DateTime As Date
        Get
            Return _DateTime
        End Get
        Set(ByVal value As Date)
            _DateTime = value
        End Set
    End Property
    Public Property Operation As String
        Get
            Return _Operation
        End Get
        Set(ByVal value As String)
            _Operation = value
        End Set
    End Property
    Public Property LogUserName As String
        Get
            Return _LogUserName
        End Get
        Set(ByVal value As String)
            _LogUserName = value
        End Set
    End Property
    Public Property LogUserPosition As String
        Get
            Return _LogUserPosition
        End Get
        Set(ByVal value As String)
            _LogUserPosition = value
        End Set
    End Property
    Public Property ValueType As String
        Get
            Return _ValueType
        End Get
        Set(ByVal value As String)
            _ValueType = value
        End Set
    End Property
    Public Property FromValue As String
        Get
            Return _FromValue
        End Get
        Set(ByVal value As String)
            _FromValue = value
        End Set
    End Property
    Public Property ToValue As String
        Get
            Return _ToValue
        End Get
        Set(ByVal value As String)
            _ToValue = value
        End Set
    End Property

    Public Property LogPicture As String
        Get
            Return _LogPicture
        End Get
        Set(ByVal value As String)
            _LogPicture = value
        End Set
    End Property
    Public Property DongleNumber As String
        Get
            Return _DongleNumber
        End Get
        Set(ByVal value As String)
            _DongleNumber = value
        End Set
    End Property

    ''' <summary>
    ''' UpdateNew and UpdateEdit read this value, but ExportLogger keeps the connection string that
    ''' was passed to the constructor.
    ''' </summary>
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property
    ''' <summary>
    ''' Starts a record that is not yet in the database. Every text field is blank except
    ''' LogPicture, and the stamp is new, so UpdateNew is the matching save call.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' ToString gives the 36-character hyphenated GUID form, which is then used as the
        ' MAI_ItemStamp key.
        _ItemStamp = Guid.NewGuid().ToString()
        _ConnectionString = VesselConnectionString
        _ItemItemStamp = ""
        _ItemType = ""
        _ItemNumber = ""
        _ItemTitle = ""
        _DateTime = Date.Now()
        _Operation = ""
        _LogUserName = ""
        _LogUserPosition = ""
        _ValueType = ""
        _FromValue = ""
        _ToValue = ""
        _LogPicture = "0"
        _DongleNumber = ""
    End Sub
    ''' <summary>
    ''' Loads the row with the given stamp. An empty stamp makes it act like the two-argument
    ''' constructor.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' If the connection string is empty, only the two stamps and the connection string are
            ' set. The other string fields stay Nothing and _DateTime keeps Date's default value.
            If ConnectionString <> "" Then
                Dim ConnectionString As String = _ConnectionString
                Dim cnTemp As New SqlConnection(ConnectionString)
                Dim sSQL As String = "SELECT * FROM MALogItems WHERE MAI_ItemStamp=@MAI_ItemStamp"
                Dim cmdTemp As New SqlCommand(sSQL, cnTemp)
                ' The stamp is passed as a parameter rather than concatenated into the SQL text.
                cmdTemp.Parameters.AddWithValue("@MAI_ItemStamp", _ItemStamp)

                Try
                    cnTemp.Open()
                    Dim drTemp As SqlDataReader = cmdTemp.ExecuteReader

                    ' Read returns True only if a row matched. If several rows share the stamp,
                    ' only the first one is loaded.
                    If drTemp.Read Then
                        ' Each nullable column is mapped to "" so the string fields are never
                        ' Nothing after a successful load.
                        If drTemp.Item("MAI_ItemItemStamp") Is DBNull.Value Then
                            _ItemItemStamp = ""
                        Else
                            _ItemItemStamp = drTemp.Item("MAI_ItemItemStamp").ToString
                        End If
                        If drTemp.Item("MAI_ItemType") Is DBNull.Value Then
                            _ItemType = ""
                        Else
                            _ItemType = drTemp.Item("MAI_ItemType").ToString
                        End If
                        If drTemp.Item("MAI_ItemNumber") Is DBNull.Value Then
                            _ItemNumber = ""
                        Else
                            _ItemNumber = drTemp.Item("MAI_ItemNumber").ToString
                        End If
                        If drTemp.Item("MAI_ItemTitle") Is DBNull.Value Then
                            _ItemTitle = ""
                        Else
                            _ItemTitle = drTemp.Item("MAI_ItemTitle").ToString
                        End If
                        If drTemp.Item("MAI_DateTime") Is DBNull.Value Then
                            _DateTime = Date.Now
                        Else
                            ' The Object from the reader is converted to Date implicitly. A value
                            ' that cannot convert raises an exception, which the Catch below
                            ' handles.
                            _DateTime = drTemp.Item("MAI_DateTime")
                        End If
                        If drTemp.Item("MAI_Operation") Is DBNull.Value Then
                            _Operation = ""
                        Else
                            _Operation = drTemp.Item("MAI_Operation").ToString
                        End If
                        If drTemp.Item("MAI_LogUserName") Is DBNull.Value Then
                            _LogUserName = ""
                        Else
                            _LogUserName = drTemp.Item("MAI_LogUserName").ToString
                        End If
                        If drTemp.Item("MAI_LogUserPosition") Is DBNull.Value Then
                            _LogUserPosition = ""
                        Else
                            _LogUserPosition = drTemp.Item("MAI_LogUserPosition").ToString
                        End If
                        If drTemp.Item("MAI_ValueType") Is DBNull.Value Then
                            _ValueType = ""
                        Else
                            _ValueType = drTemp.Item("MAI_ValueType").ToString
                        End If
                        If drTemp.Item("MAI_FromValue") Is DBNull.Value Then
                            _FromValue = ""
                        Else
                            _FromValue = drTemp.Item("MAI_FromValue").ToString
                        End If
                        If drTemp.Item("MAI_ToValue") Is DBNull.Value Then
                            _ToValue = ""
                        Else
                            _ToValue = drTemp.Item("MAI_ToValue").ToString
                        End If
                        ' A NULL picture becomes "", not the "0" a fresh record uses, so a loaded
                        ' record can differ from a new one here.
                        If drTemp.Item("MAI_LogPicture") Is DBNull.Value Then
                            _LogPicture = ""
                        Else
                            _LogPicture = drTemp.Item("MAI_LogPicture").ToString
                        End If
                        If drTemp.Item("MAI_DongleNumber") Is DBNull.Value Then
                            _DongleNumber = ""
                        Else
                            _DongleNumber = drTemp.Item("MAI_DongleNumber").ToString
                        End If
                    Else
                        _ConnectionString = VesselConnectionString
                        _ItemItemStamp = ""
                        _ItemType = ""
                        _ItemNumber = ""
                        _ItemTitle = ""
                        _DateTime = Date.Now()
                        _Operation = ""
                        _LogUserName = ""
                        _LogUserPosition = ""
                        _ValueType = ""
                        _FromValue = ""
                        _ToValue = ""
                        _LogPicture = "0"
                        _DongleNumber = ""
                    End If
                    ' Closing the reader before the connection releases the result set. The
                    ' Finally block closes the connection again on every path.
                    drTemp.Close()
                    cnTemp.Close()
                Catch ex As Exception
                    ' The error is shown and not rethrown. The object is still created, holding
                    ' whatever fields were read before the failure.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMALogItemItem_New",
                                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Runs on success and on failure. Calling Close on an already closed
                    ' SqlConnection does not throw.
                    cnTemp.Close()
                End Try
            End If
        Else
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = Guid.NewGuid().ToString()
            _ConnectionString = VesselConnectionString
            _ItemItemStamp = ""
            _ItemType = ""
            _ItemNumber = ""
            _ItemTitle = ""
            _DateTime = Date.Now()
            _Operation = ""
            _LogUserName = ""
            _LogUserPosition = ""
            _ValueType = ""
            _FromValue = ""
            _ToValue = ""
            _LogPicture = "0"
            _DongleNumber = ""
        End If
    End Sub

    ''' <summary>
    ''' Inserts this record. Returns the number of rows the INSERT changed, -1 when the stamp
    ''' already exists, -4 when the connection string is empty, and 0 after a caught exception.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        If ConnectionString <> "" Then
            ' This local shadows the ConnectionString property for the rest of the block. It holds
            ' the same value that the check above used.
            Dim ConnectionString As String = _ConnectionString
            Dim cnTemp As New SqlConnection(ConnectionString)
            Dim sSQL As String = "SELECT * FROM MALogItems WHERE MAI_ItemStamp=@MAI_ItemStamp"
            Dim cmdTemp As New SqlCommand(sSQL, cnTemp)
            cmdTemp.Parameters.AddWithValue("@MAI_ItemStamp", _ItemStamp)

            Try
                cnTemp.Open()
                Dim drTemp As SqlDataReader = cmdTemp.ExecuteReader

                ' An existing row with this stamp blocks the insert. The reader and connection are
                ' closed before the logger is written, and -1 is returned.
                If drTemp.Read Then
                    drTemp.Close()
                    cnTemp.Close()
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -1
                Else
                    ' The reader must be closed before a second command runs on the same open
                    ' connection, because a SqlConnection allows only one open reader by default.
                    drTemp.Close()

                    ' VALUES has no column list, so the 14 parameters must follow the physical
                    ' column order of MALogItems, starting with MAI_ItemStamp.
                    sSQL = "INSERT INTO MALogItems " +
                    "VALUES (@MAI_ItemStamp, @MAI_ItemItemStamp, @MAI_ItemType, @MAI_ItemNumber, @MAI_ItemTitle, @MAI_DateTime, @MAI_Operation, @MAI_LogUserName, @MAI_LogUserPosition, @MAI_ValueType, @MAI_FromValue, @MAI_ToValue, @MAI_LogPicture, @MAI_DongleNumber)"

                    Dim cmdInsert As New SqlCommand(sSQL, cnTemp)

                    cmdInsert.Parameters.AddWithValue("@MAI_ItemStamp", _ItemStamp)
                    cmdInsert.Parameters.AddWithValue("@MAI_ItemItemStamp", _ItemItemStamp)
                    cmdInsert.Parameters.AddWithValue("@MAI_ItemType", _ItemType)
                    cmdInsert.Parameters.AddWithValue("@MAI_ItemNumber", _ItemNumber)
                    cmdInsert.Parameters.AddWithValue("@MAI_ItemTitle", _ItemTitle)
                    cmdInsert.Parameters.AddWithValue("@MAI_DateTime", _DateTime)
                    cmdInsert.Parameters.AddWithValue("@MAI_Operation", _Operation)
                    cmdInsert.Parameters.AddWithValue("@MAI_LogUserName", _LogUserName)
                    cmdInsert.Parameters.AddWithValue("@MAI_LogUserPosition", _LogUserPosition)
                    cmdInsert.Parameters.AddWithValue("@MAI_ValueType", _ValueType)
                    cmdInsert.Parameters.AddWithValue("@MAI_FromValue", _FromValue)
                    cmdInsert.Parameters.AddWithValue("@MAI_ToValue", _ToValue)
                    cmdInsert.Parameters.AddWithValue("@MAI_LogPicture", _LogPicture)
                    cmdInsert.Parameters.AddWithValue("@MAI_DongleNumber", _DongleNumber)
                    ' ExecuteNonQuery returns the count of inserted rows, and that count is passed
                    ' straight back to the caller.
                    Dim rowsaffected As Integer = cmdInsert.ExecuteNonQuery()
                    cnTemp.Close()

                    ' The success path marks the logger "Y" but does not assign SyncError, so
                    ' SyncError keeps whatever value ExportLogger already held.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return rowsaffected
                End If
            Catch ex As Exception
                ' The Catch has no Return, so the function ends with Integer's default value of 0
                ' after the error is logged as "Err" with the exception text.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMALogItemItem_UpdateNew",
                                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                ' Finally still runs after the Return statements above, so the connection is
                ' closed on every path out of the Try.
                cnTemp.Close()
            End Try
        Else
            ' With no connection string, the failure is logged and -4 is returned without opening
            ' a connection.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Overwrites the existing row with this stamp. Returns the rows changed, -2 when no row
    ''' matches, -4 when the connection string is empty, and 0 after a caught exception.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        If ConnectionString <> "" Then
            Dim ConnectionString As String = _ConnectionString
            Dim cnTemp As New SqlConnection(ConnectionString)
            Dim sSQL As String = "SELECT * FROM MALogItems WHERE MAI_ItemStamp=@MAI_ItemStamp"
            Dim cmdTemp As New SqlCommand(sSQL, cnTemp)
            cmdTemp.Parameters.AddWithValue("@MAI_ItemStamp", _ItemStamp)

            Try
                cnTemp.Open()
                Dim drTemp As SqlDataReader = cmdTemp.ExecuteReader

                ' The update requires an existing row. This mirrors UpdateNew, which requires that
                ' none exists.
                If drTemp.Read Then
                    drTemp.Close()
                    '*** Edit Eintragen als vorhanden -> Update

                    sSQL = "UPDATE MALogItems SET MAI_ItemStamp=@MAI_ItemStamp, MAI_ItemItemStamp=@MAI_ItemItemStamp, " +
                    "MAI_ItemType=@MAI_ItemType, MAI_ItemNumber=@MAI_ItemNumber, " +
                    "MAI_ItemTitle=@MAI_ItemTitle, " +
                    "MAI_DateTime=@MAI_DateTime, " +
                    "MAI_Operation=@MAI_Operation, " +
                    "MAI_LogUserName=@MAI_LogUserName, " +
                    "MAI_LogUserPosition=@MAI_LogUserPosition, " +
                    "MAI_ValueType=@MAI_ValueType, " +
                    "MAI_FromValue=@MAI_FromValue, " +
                    "MAI_ToValue=@MAI_ToValue, " +
                    "MAI_LogPicture=@MAI_LogPicture, " +
                    "MAI_DongleNumber=@MAI_DongleNumber " +
                    "WHERE MAI_ItemStamp=@MAI_ItemStamp"
                    ' Every column is written from the fields, including MAI_ItemStamp set to its
                    ' own value. For example, after the loading constructor has read a row,
                    ' changing only ToValue and calling UpdateEdit writes the other twelve loaded
                    ' values back unchanged. A record built with blank fields would blank them in
                    ' the table.
                    Dim cmdInsert As New SqlCommand(sSQL, cnTemp)
                    cmdInsert.Parameters.AddWithValue("@MAI_ItemStamp", _ItemStamp)
                    cmdInsert.Parameters.AddWithValue("@MAI_ItemItemStamp", _ItemItemStamp)
                    cmdInsert.Parameters.AddWithValue("@MAI_ItemType", _ItemType)
                    cmdInsert.Parameters.AddWithValue("@MAI_ItemNumber", _ItemNumber)
                    cmdInsert.Parameters.AddWithValue("@MAI_ItemTitle", _ItemTitle)
                    cmdInsert.Parameters.AddWithValue("@MAI_DateTime", _DateTime)
                    cmdInsert.Parameters.AddWithValue("@MAI_Operation", _Operation)
                    cmdInsert.Parameters.AddWithValue("@MAI_LogUserName", _LogUserName)
                    cmdInsert.Parameters.AddWithValue("@MAI_LogUserPosition", _LogUserPosition)
                    cmdInsert.Parameters.AddWithValue("@MAI_ValueType", _ValueType)
                    cmdInsert.Parameters.AddWithValue("@MAI_FromValue", _FromValue)
                    cmdInsert.Parameters.AddWithValue("@MAI_ToValue", _ToValue)
                    cmdInsert.Parameters.AddWithValue("@MAI_LogPicture", _LogPicture)
                    cmdInsert.Parameters.AddWithValue("@MAI_DongleNumber", _DongleNumber)
                    ' The WHERE clause matches on the stamp, so the returned count is the number
                    ' of rows sharing it.
                    Dim rowsaffected As Integer = cmdInsert.ExecuteNonQuery()
                    cnTemp.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return rowsaffected
                Else
                    drTemp.Close()
                    cnTemp.Close()
                    ' The row is missing, so the logger gets "Err" with code -2, and -2 is
                    ' returned after the reader and connection are closed.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -2
                End If
            Catch ex As Exception
                ' As in UpdateNew, execution leaves the Catch without a Return, so the caller
                ' receives 0 while the logger records the exception message.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMALogItemItem_UpdateEdit",
                                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                ' Closes the connection after the Return paths and the Catch alike.
                cnTemp.Close()
            End Try
        Else
            ' The same -4 path as in UpdateNew: nothing is queried, and only the logger entry is
            ' written.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Guards Dispose(Boolean) so its body runs its check only once per instance.
    ''' </summary>
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' On a repeated call the check fails and nothing inside runs. The flag is set again either
        ' way.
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
        ' Tells the garbage collector not to run finalization for this instance, since Dispose has
        ' already been called.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
