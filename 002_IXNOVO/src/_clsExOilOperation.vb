''' <summary>
''' Holds one row of the DROilOperation table and writes it into a vessel database during an export,
''' reporting each outcome through its ExportLogger. A constructor either starts a fresh record with
''' a new GUID ItemStamp and default values, or loads an existing row by ItemStamp from the given
''' connection string; that same connection string is kept for the Update methods. UpdateNew,
''' UpdateEdit, UpdateDelete and UpdateUnDelete each first look the ItemStamp up on one connection,
''' then insert, rewrite or flip IsDeleted. Each returns the affected row count or a negative code,
''' and on those paths and on caught exceptions it sets ExportLogger's Synchronized, SyncError and
''' SyncFileName before calling UpdateEditEntry(False).
''' </summary>
Public Class _clsExOilOperation
    Implements IDisposable

#Region "Global variables"
    ''' <summary>
    ''' Key of the export log entry this record reports to; each constructor also passes the same
    ''' value to the clsExportLogger it creates.
    ''' </summary>
    Public Property ExportLoggerItemStamp As String
    ''' <summary>
    ''' Lookup key for every statement in this class: the SELECT, the INSERT, both UPDATEs and the
    ''' IsDeleted flips all address the DROilOperation row by this value, so changing it after
    ''' construction points the Update methods at a different row.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property DRItemItemStamp As String
    Public Property DRNumber As String
    Public Property DRItemType As String
    Public Property OwnerVoyageNumber As String
    Public Property ChartererVoyageNumber As String
    ''' <summary>
    ''' New records and rows with a NULL date get midday of the current day rather than the current
    ''' time.
    ''' </summary>
    Public Property OperationDate As Date
    ''' <summary>
    ''' Defaults to "C". If it is empty, all four Update methods skip the database, write nothing to
    ''' ExportLogger and return 0.
    ''' </summary>
    Public Property OperationKind As String
    ''' <summary>
    ''' Filled from frmZALVINIA.ZALVINIA.User when the record is new or the stored column is NULL,
    ''' so construction needs that object to be available.
    ''' </summary>
    Public Property UserSignature As String
    Public Property OilName As String
    Public Property OilGroup As String
    Public Property OilDescription As String
    ''' <summary>
    ''' Passed to AddWithValue as a Single, and a stored value is converted back with CSng when
    ''' loaded.
    ''' </summary>
    Public Property Quantity As Single
    Public Property DeliveryPlace As String
    Public Property DelivererName As String
    Public Property Comments As String
    ''' <summary>
    ''' Written by the INSERT but left out of UpdateEdit's column list, so only UpdateDelete and
    ''' UpdateUnDelete change it on an existing row.
    ''' </summary>
    Public Property IsDeleted As Boolean
    Public Property IsNew As Boolean
    ''' <summary>
    ''' Shared by all Update methods; if it is empty, each of them logs an error and returns -4
    ''' without opening a connection.
    ''' </summary>
    Public Property ConnectionString As String
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Created in each constructor before any field is set. The Update methods set Synchronized to
    ''' "Y" on success or "Err" on failure, together with SyncError and SyncFileName, before calling
    ''' UpdateEditEntry(False).
    ''' </summary>
    Public ExportLogger As clsExportLogger
#End Region

    ''' <summary>
    ''' Builds a brand-new record that is not yet in the database; the only inputs kept are the log
    ''' key and the connection string, and everything else gets a default.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)
        '---clsExportLogger level
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' These are the hidden backing fields of the auto-implemented properties above. Writing
        ' them directly has the same effect as assigning the properties.
        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A fresh GUID string will not match any existing row, so UpdateNew inserts it while
        ' UpdateEdit, UpdateDelete and UpdateUnDelete return their not-found codes until it has
        ' been inserted.
        _ItemStamp = Guid.NewGuid().ToString()
        _DRItemItemStamp = ""
        _DRNumber = ""
        _DRItemType = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        ' Subtracting today's time of day gives midnight, and adding 12 hours gives noon. For
        ' example, at 15:40 the value becomes 15:40 − 15:40 = 00:00, then + 12h = 12:00 on the
        ' same day.
        _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
        _OperationKind = "C"
        _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
        _OilName = ""
        _OilGroup = ""
        _OilDescription = ""
        _Quantity = 0.0
        _DeliveryPlace = ""
        _DelivererName = ""
        _Comments = ""
        _IsDeleted = False
        _IsNew = True
        _ConnectionString = VesselConnectionString
    End Sub
    ''' <summary>
    ''' Three cases. An empty ItemStamp gives the same defaults as the first constructor. A
    ''' non-empty ItemStamp with a connection string loads that row, or gives defaults if no row is
    ''' found. A non-empty ItemStamp with an empty connection string sets only the stamps and the
    ''' connection string.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        '---clsExportLogger level
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        If Not ItemStamp = "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' When the connection string is empty, only ExportLoggerItemStamp, ItemStamp and
            ' ConnectionString are set here; the other fields keep their type defaults (Nothing,
            ' 0, False or the Date default) instead of the values used for new records.
            If Not ConnectionString = "" Then
                Dim ConnString As String = _ConnectionString
                Dim Connection As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConnString)
                ' The stamp is sent as a parameter, not concatenated into the SQL text.
                Dim SqlString As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim Command As SqlClient.SqlCommand = New SqlClient.SqlCommand(SqlString, Connection)
                Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    Connection.Open()
                    Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()
                    ' Only the first matching row is read. Each column is checked for DBNull and
                    ' falls back to the same default that a new record would get, so a partly
                    ' filled row still produces usable values.
                    If Reader.Read() Then
                        If Reader("DRItemItemStamp") Is DBNull.Value Then _DRItemItemStamp = "" Else _DRItemItemStamp = Reader("DRItemItemStamp").ToString()
                        If Reader("DRNumber") Is DBNull.Value Then _DRNumber = "" Else _DRNumber = Reader("DRNumber").ToString()
                        If Reader("DRItemType") Is DBNull.Value Then _DRItemType = "" Else _DRItemType = Reader("DRItemType").ToString()
                        If Reader("OwnerVoyageNumber") Is DBNull.Value Then _OwnerVoyageNumber = "" Else _OwnerVoyageNumber = Reader("OwnerVoyageNumber").ToString()
                        If Reader("ChartererVoyageNumber") Is DBNull.Value Then _ChartererVoyageNumber = "" Else _ChartererVoyageNumber = Reader("ChartererVoyageNumber").ToString()
                        ' CDate converts the stored value. A NULL date falls back to midday of the
                        ' current day, as for a new record.
                        If Reader("OperationDate") Is DBNull.Value Then _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12) Else _OperationDate = CDate(Reader("OperationDate"))
                        If Reader("OperationKind") Is DBNull.Value Then _OperationKind = "C" Else _OperationKind = Reader("OperationKind").ToString()
                        If Reader("UserSignature") Is DBNull.Value Then _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature Else _UserSignature = Reader("UserSignature").ToString()
                        If Reader("OilName") Is DBNull.Value Then _OilName = "" Else _OilName = Reader("OilName").ToString()
                        If Reader("OilGroup") Is DBNull.Value Then _OilGroup = "" Else _OilGroup = Reader("OilGroup").ToString()
                        If Reader("OilDescription") Is DBNull.Value Then _OilDescription = "" Else _OilDescription = Reader("OilDescription").ToString()
                        ' CSng converts the stored number to Single, so a wider numeric column is
                        ' narrowed to Single precision here.
                        If Reader("Quantity") Is DBNull.Value Then _Quantity = 0.0 Else _Quantity = CSng(Reader("Quantity"))
                        If Reader("DeliveryPlace") Is DBNull.Value Then _DeliveryPlace = "" Else _DeliveryPlace = Reader("DeliveryPlace").ToString()
                        If Reader("DelivererName") Is DBNull.Value Then _DelivererName = "" Else _DelivererName = Reader("DelivererName").ToString()
                        If Reader("Comments") Is DBNull.Value Then _Comments = "" Else _Comments = Reader("Comments").ToString()
                        ' CBool converts the stored flag. A NULL flag is treated as not deleted.
                        If Reader("IsDeleted") Is DBNull.Value Then _IsDeleted = False Else _IsDeleted = CBool(Reader("IsDeleted"))
                        _IsNew = True
                    Else
                        ' No row has this stamp: defaults are applied but the caller's ItemStamp
                        ' is kept, so a later UpdateNew inserts the row under that stamp instead
                        ' of a new GUID.
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _DRItemType = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
                        _OperationKind = "C"
                        _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        _OilName = ""
                        _OilGroup = ""
                        _OilDescription = ""
                        _Quantity = 0.0
                        _DeliveryPlace = ""
                        _DelivererName = ""
                        _Comments = ""
                        _IsDeleted = False
                        _IsNew = True
                        _ConnectionString = VesselConnectionString
                    End If
                    ' Reached only when the read succeeds. The catch below closes the connection
                    ' itself.
                    Reader.Close()
                    Connection.Close()
                Catch ex As Exception : DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "_clsExOilOperation_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Connection.Close()
                End Try
            End If
        Else
            '---Export is working on new entries
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            ' Same defaults as the first constructor, including a freshly generated ItemStamp.
            _ItemStamp = Guid.NewGuid().ToString()
            _DRItemItemStamp = ""
            _DRNumber = ""
            _DRItemType = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
            _OperationKind = "C"
            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
            _OilName = ""
            _OilGroup = ""
            _OilDescription = ""
            _Quantity = 0.0
            _DeliveryPlace = ""
            _DelivererName = ""
            _Comments = ""
            _IsDeleted = False
            _IsNew = True
            _ConnectionString = VesselConnectionString
        End If
    End Sub
    ''' <summary>
    ''' Inserts this record only if no row with its ItemStamp exists. It returns the count reported
    ''' by ExecuteNonQuery, -1 when the stamp is already present, and -4 when there is no connection
    ''' string.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        If Not _ConnectionString = "" Then
            ' An empty OperationKind, or an exception caught below, makes the function fall
            ' through and return 0, the Integer default. No export log entry is written for an
            ' empty OperationKind.
            If Not _OperationKind = "" Then
                Dim ConnString As String = _ConnectionString
                Dim Connection As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConnString)
                Dim SqlString As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim Command As SqlClient.SqlCommand = New SqlClient.SqlCommand(SqlString, Connection)
                Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    Connection.Open()
                    Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()
                    ' This existence check makes the insert one-shot per stamp. The reader is
                    ' closed before Command2 runs because a SqlConnection without multiple active
                    ' result sets cannot execute another command while a reader is open on it.
                    If Not Reader.Read() Then
                        Reader.Close()
                        ' The VALUES list has no column names, so its 17 parameters must match the
                        ' table's column order exactly, from ItemStamp through IsDeleted; adding
                        ' or reordering a table column breaks this insert.
                        SqlString = "INSERT INTO DROilOperation VALUES (@ItemStamp, @DRItemItemStamp, @DRNumber, @DRItemType, @OwnerVoyageNumber, @ChartererVoyageNumber, @OperationDate, @OperationKind, @UserSignature, @OilName, @OilGroup, @OilDescription, @Quantity, @DeliveryPlace, @DelivererName, @Comments, @IsDeleted)"
                        Dim Command2 As SqlClient.SqlCommand = New SqlClient.SqlCommand(SqlString, Connection)
                        Command2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        Command2.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        Command2.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        Command2.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        Command2.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        Command2.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        Command2.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        Command2.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        Command2.Parameters.AddWithValue("@UserSignature", _UserSignature)
                        Command2.Parameters.AddWithValue("@OilName", _OilName)
                        Command2.Parameters.AddWithValue("@OilGroup", _OilGroup)
                        Command2.Parameters.AddWithValue("@OilDescription", _OilDescription)
                        Command2.Parameters.AddWithValue("@Quantity", _Quantity)
                        Command2.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        Command2.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        Command2.Parameters.AddWithValue("@Comments", _Comments)
                        Command2.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        ' The connection is closed before ExportLogger is updated, so the log call
                        ' does not run on this connection.
                        Dim RowCount As Integer = CInt(Command2.ExecuteNonQuery())
                        Connection.Close()
                        ' Success is logged with the file name of the current sync before the row
                        ' count is returned.
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return RowCount
                    Else
                        Connection.Close()
                        ' A row with this stamp already exists: nothing is written, SyncError is
                        ' set to -1 and -1 is returned.
                        ExportLogger.Synchronized = "Err"
                        ExportLogger.SyncError = -1
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return -1
                    End If
                Catch ex As Exception : DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "_clsExOilOperation_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Connection.Close()
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                End Try
            End If
        Else
            ' Without a connection string no SQL is attempted; the failure is recorded as -4, the
            ' code shared by all four Update methods.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Overwrites an existing row with this object's current values. It returns the ExecuteNonQuery
    ''' count, -2 when the stamp is not found, -4 when there is no connection string, and 0 when
    ''' OperationKind is empty or an exception is caught.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        If Not _ConnectionString = "" Then
            If Not _OperationKind = "" Then
                Dim ConnString As String = _ConnectionString
                Dim Connection As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConnString)
                Dim SqlString As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim Command As SqlClient.SqlCommand = New SqlClient.SqlCommand(SqlString, Connection)
                Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    Connection.Open()
                    Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()
                    ' Unlike UpdateNew, the row must already exist; the reader is closed before
                    ' the second command for the same single-reader reason.
                    If Reader.Read() Then
                        Reader.Close()
                        ' ItemStamp is assigned its own value, so the key does not change.
                        ' IsDeleted is not in the SET list, so an edit never deletes or restores
                        ' the row.
                        SqlString = "UPDATE DROilOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate, OperationKind=@OperationKind, UserSignature=@UserSignature, OilName=@OilName, OilGroup=@OilGroup, OilDescription=@OilDescription, Quantity=@Quantity, DeliveryPlace=@DeliveryPlace, DelivererName=@DelivererName, Comments=@Comments WHERE ItemStamp=@ItemStamp"
                        Dim Command2 As SqlClient.SqlCommand = New SqlClient.SqlCommand(SqlString, Connection)
                        Command2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        Command2.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        Command2.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        Command2.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        Command2.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        Command2.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        Command2.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        Command2.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        Command2.Parameters.AddWithValue("@UserSignature", _UserSignature)
                        Command2.Parameters.AddWithValue("@OilName", _OilName)
                        Command2.Parameters.AddWithValue("@OilGroup", _OilGroup)
                        Command2.Parameters.AddWithValue("@OilDescription", _OilDescription)
                        Command2.Parameters.AddWithValue("@Quantity", _Quantity)
                        Command2.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        Command2.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        Command2.Parameters.AddWithValue("@Comments", _Comments)
                        Dim RowCount As Integer = CInt(Command2.ExecuteNonQuery())
                        Connection.Close()
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return RowCount
                    Else
                        Connection.Close()
                        ExportLogger.Synchronized = "Err"
                        ' The stamp was not found, so nothing was updated; -2 identifies this case
                        ' as coming from UpdateEdit.
                        ExportLogger.SyncError = -2
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return -2
                    End If
                Catch ex As Exception : DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "_clsExOilOperation_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Connection.Close()
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                End Try
            End If
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Soft-deletes the row by setting IsDeleted to True instead of removing it. The return codes
    ''' follow UpdateEdit, except that a missing row gives -3.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        If Not _ConnectionString = "" Then
            If Not _OperationKind = "" Then
                Dim ConnString As String = _ConnectionString
                Dim Connection As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConnString)
                Dim SqlString As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim Command As SqlClient.SqlCommand = New SqlClient.SqlCommand(SqlString, Connection)
                Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    Connection.Open()
                    Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()
                    If Reader.Read() Then
                        Reader.Close()
                        ' Only the flag column is touched, so the other stored values survive and
                        ' UpdateUnDelete can restore the row.
                        SqlString = "UPDATE DROilOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim Command2 As SqlClient.SqlCommand = New SqlClient.SqlCommand(SqlString, Connection)
                        ' The flag is set on this object only after the command succeeds.
                        Command2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        Command2.Parameters.AddWithValue("@IsDeleted", True)
                        Dim RowCount As Integer = CInt(Command2.ExecuteNonQuery())
                        _IsDeleted = True
                        Connection.Close()
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return RowCount
                    Else
                        Connection.Close()
                        ExportLogger.Synchronized = "Err"
                        ' -3 is the same code UpdateUnDelete uses, so a caller cannot tell from
                        ' the return value alone which of the two found no row.
                        ExportLogger.SyncError = -3
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return -3
                    End If
                Catch ex As Exception : DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "_clsExOilOperation_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Connection.Close()
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                End Try
            End If
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Mirror of UpdateDelete that sets IsDeleted back to False. It uses the same lookup, return
    ''' codes and logging.
    ''' </summary>
    Public Function UpdateUnDelete(ByVal SyncFileName As String) As Integer
        If Not _ConnectionString = "" Then
            If Not _OperationKind = "" Then
                Dim ConnString As String = _ConnectionString
                Dim Connection As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConnString)
                Dim SqlString As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim Command As SqlClient.SqlCommand = New SqlClient.SqlCommand(SqlString, Connection)
                Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    Connection.Open()
                    Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()
                    If Reader.Read() Then
                        Reader.Close()
                        ' Same statement as UpdateDelete; only the @IsDeleted value differs.
                        SqlString = "UPDATE DROilOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim Command2 As SqlClient.SqlCommand = New SqlClient.SqlCommand(SqlString, Connection)
                        ' The flag is set on this object only after the command succeeds.
                        Command2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        Command2.Parameters.AddWithValue("@IsDeleted", False)
                        Dim RowCount As Integer = CInt(Command2.ExecuteNonQuery())
                        _IsDeleted = False
                        Connection.Close()
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return RowCount
                    Else
                        Connection.Close()
                        ExportLogger.Synchronized = "Err"
                        ' Missing row; this is reported with the same -3 code that UpdateDelete
                        ' uses.
                        ExportLogger.SyncError = -3
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return -3
                    End If
                Catch ex As Exception : DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "_clsExOilOperation_UpdateUndelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Connection.Close()
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                End Try
            End If
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
#Region "IDisposable Support"
    ''' <summary>
    ''' Set by Dispose(disposing) so that repeated Dispose calls can be recognised.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls
    ''' <summary>
    ''' The flag is set to True on every call, whatever the value of disposing. The class's
    ''' connections are opened and closed inside each method rather than held in fields.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub
    ''' <summary>
    ''' Calls the overridable Dispose(True) and then GC.SuppressFinalize, so a finalizer does not
    ''' run for this object after an explicit Dispose.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        '---Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
