''' <summary>
''' Mirrors one row of WOItems, keyed by WOI_ItemStamp. Each Update method first checks whether a
''' row with this stamp exists. It then records the outcome through ExportLogger: Synchronized "Y"
''' on success, or "Err" with a SyncError code, or with the error message when the database
''' throws. It returns either the rows affected or the same negative code. The codes are -1 when
''' the row already exists on insert, -2 when the row is missing on edit, -3 when the row is
''' missing on delete, and -4 when there is no connection string.
''' </summary>
Public Class _clsExWOWorkOrderItem
    Implements IDisposable

    ''' <summary>
    ''' Each constructor builds this from the logger stamp and connection string passed to it. Every
    ''' Update method fills Synchronized, SyncFileName and, on failure, SyncError, then calls
    ''' UpdateEditEntry(False). The logger therefore carries the outcome of the most recent Update
    ''' call.
    ''' </summary>
    Public ExportLogger As clsExportLogger
    Private _ExportLoggerItemStamp As String

    ''' <summary>
    ''' Setting this after construction changes only the stored stamp. ExportLogger keeps the stamp
    ''' it was created with, because the constructor builds the logger once and nothing here
    ''' rebuilds it.
    ''' </summary>
    Public Property ExportLoggerItemStamp() As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' The key matched against WOI_ItemStamp in every query. It starts as a new GUID string unless
    ''' the second constructor finds a row for the stamp it was given, and no Update method changes
    ''' it.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' Loaded from WOI_IsDeleted and written by UpdateNew's insert. UpdateDelete forces it to True
    ''' before writing it.
    ''' </summary>
    Private _IsDeleted As Boolean
    Private _WorkOrderNumber As String
    Private _SparePartsEnclosed As String
    ''' <summary>
    ''' Stored in column WOI_PurchaseOrdersEnclosed; the load, the insert and the update all map
    ''' this field to that column.
    ''' </summary>
    Private _RequisitionOrdersEnclosed As String
    Private _BreakDownDescription As String
    Private _LocationItemStamp As String
    ''' <summary>
    ''' When this is empty, UpdateNew, UpdateEdit and UpdateDelete skip the database and return -4.
    ''' The second constructor empties it when the stamp is empty or no row matches, so such an
    ''' object reaches the database only after ConnectionString is set again.
    ''' </summary>
    Private _ConnectionString As String

    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    Public Property WorkOrderNumber() As String
        Get
            Return _WorkOrderNumber
        End Get
        Set(ByVal value As String)
            _WorkOrderNumber = value
        End Set
    End Property

    Public Property SparePartsEnclosed() As String
        Get
            Return _SparePartsEnclosed
        End Get
        Set(ByVal value As String)
            _SparePartsEnclosed = value
        End Set
    End Property

    Public Property RequisitionOrdersEnclosed() As String
        Get
            Return _RequisitionOrdersEnclosed
        End Get
        Set(ByVal value As String)
            _RequisitionOrdersEnclosed = value
        End Set
    End Property

    Public Property BreakDownDescription() As String
        Get
            Return _BreakDownDescription
        End Get
        Set(ByVal value As String)
            _BreakDownDescription = value
        End Set
    End Property

    Public Property LocationItemStamp() As String
        Get
            Return _LocationItemStamp
        End Get
        Set(ByVal value As String)
            _LocationItemStamp = value
        End Set
    End Property

    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Prepares a new item for UpdateNew without touching the database: a fresh GUID stamp,
    ''' IsDeleted False and empty strings, with the connection string kept. A later UpdateNew
    ''' therefore inserts a row under the new stamp.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _ConnectionString = VesselConnectionString
        _ItemStamp = System.Guid.NewGuid.ToString
        _IsDeleted = False
        _WorkOrderNumber = ""
        _SparePartsEnclosed = ""
        _RequisitionOrdersEnclosed = ""
        _BreakDownDescription = ""
        _LocationItemStamp = ""
    End Sub

    ''' <summary>
    ''' Loads an existing row by stamp, with three outcomes. A found row fills every field. A
    ''' missing row or an empty stamp gives a fresh GUID and an empty connection string. An empty
    ''' connection string with a non-empty stamp skips the query and leaves the data fields at their
    ''' type defaults: Nothing for strings and False for IsDeleted.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            If _ConnectionString <> "" Then
                Dim connStr As String = _ConnectionString
                Dim _SqlConnectionCrLast As New SqlClient.SqlConnection(connStr)
                ' The stamp is passed as a parameter, so its text travels as a value rather than
                ' being spliced into the SQL.
                Dim query As String = "SELECT * FROM WOItems " & "WHERE WOI_ItemStamp=@WOI_ItemStamp"
                Dim _SqlCommandCrLast As New SqlClient.SqlCommand(query, _SqlConnectionCrLast)
                _SqlCommandCrLast.Parameters.AddWithValue("@WOI_ItemStamp", _ItemStamp)
                Try
                    _SqlConnectionCrLast.Open()
                    Dim _SqlDataReaderCrLast As SqlClient.SqlDataReader = _SqlCommandCrLast.ExecuteReader
                    ' Only the first matching row is read. Each column holding DBNull falls back
                    ' to "", or to False for WOI_IsDeleted, so string fields loaded here are never
                    ' Nothing.
                    If _SqlDataReaderCrLast.Read Then
                        If Not _SqlDataReaderCrLast.Item("WOI_WorkOrderNumber") Is DBNull.Value Then
                            _WorkOrderNumber = _SqlDataReaderCrLast.Item("WOI_WorkOrderNumber").ToString
                        Else
                            _WorkOrderNumber = ""
                        End If

                        If Not _SqlDataReaderCrLast.Item("WOI_IsDeleted") Is DBNull.Value Then
                            ' CBool converts whatever value the column returns: a bit column
                            ' arrives as Boolean, and a numeric value becomes True when it is
                            ' non-zero.
                            _IsDeleted = CBool(_SqlDataReaderCrLast.Item("WOI_IsDeleted"))
                        Else
                            _IsDeleted = False
                        End If
                        If Not _SqlDataReaderCrLast.Item("WOI_SparePartsEnclosed") Is DBNull.Value Then
                            _SparePartsEnclosed = _SqlDataReaderCrLast.Item("WOI_SparePartsEnclosed").ToString
                        Else
                            _SparePartsEnclosed = ""
                        End If
                        If Not _SqlDataReaderCrLast.Item("WOI_PurchaseOrdersEnclosed") Is DBNull.Value Then
                            _RequisitionOrdersEnclosed = _SqlDataReaderCrLast.Item("WOI_PurchaseOrdersEnclosed").ToString
                        Else
                            _RequisitionOrdersEnclosed = ""
                        End If
                        If Not _SqlDataReaderCrLast.Item("WOI_BreakDownDescription") Is DBNull.Value Then
                            _BreakDownDescription = _SqlDataReaderCrLast.Item("WOI_BreakDownDescription").ToString
                        Else
                            _BreakDownDescription = ""
                        End If
                        If Not _SqlDataReaderCrLast.Item("WOI_LocationItemStamp") Is DBNull.Value Then
                            _LocationItemStamp = _SqlDataReaderCrLast.Item("WOI_LocationItemStamp").ToString
                        Else
                            _LocationItemStamp = ""
                        End If
                    Else
                        ' No row exists for the given stamp, so the object is reset as if the
                        ' stamp had been empty. The caller's stamp is replaced by a new GUID, and
                        ' the cleared connection string blocks every later Update until
                        ' ConnectionString is set.
                        _ItemStamp = System.Guid.NewGuid.ToString
                        _ConnectionString = ""
                        _IsDeleted = False
                        _WorkOrderNumber = ""
                        _SparePartsEnclosed = ""
                        _RequisitionOrdersEnclosed = ""
                        _BreakDownDescription = ""
                        _LocationItemStamp = ""
                    End If
                    _SqlDataReaderCrLast.Close()
                    _SqlConnectionCrLast.Close()
                Catch ex As Exception
                    ' Only the connection is closed here. Fields assigned before the failure keep
                    ' their loaded values and the rest stay at their defaults. The error goes to a
                    ' DevExpress message box, and nothing is recorded through ExportLogger.
                    _SqlConnectionCrLast.Close()
                    Dim ErrorMessage As String = ex.Message.ToString
                    DevExpress.XtraEditors.XtraMessageBox.Show(ErrorMessage,
                                                           "_clsExWOWorkOrderItem_New",
                                                           MessageBoxButtons.OK,
                                                           MessageBoxIcon.Error)
                End Try
            End If
        Else
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = System.Guid.NewGuid.ToString
            _ConnectionString = ""
            _IsDeleted = False
            _WorkOrderNumber = ""
            _SparePartsEnclosed = ""
            _RequisitionOrdersEnclosed = ""
            _BreakDownDescription = ""
            _LocationItemStamp = ""
        End If
    End Sub

    ''' <summary>
    ''' Inserts this item as a new WOItems row after checking that no row already carries the stamp.
    ''' It returns ExecuteNonQuery's affected-row count or one of the negative codes.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        If _ConnectionString <> "" Then
            Dim connStr As String = _ConnectionString
            Dim _SqlConnectionCrLast As New SqlClient.SqlConnection(connStr)
            Dim query As String = "SELECT * FROM WOItems " & "WHERE WOI_ItemStamp=@WOI_ItemStamp"
            Dim _SqlCommandCrLast As New SqlClient.SqlCommand(query, _SqlConnectionCrLast)
            _SqlCommandCrLast.Parameters.AddWithValue("@WOI_ItemStamp", _ItemStamp)
            Try
                _SqlConnectionCrLast.Open()
                Dim _SqlDataReaderCrLast As SqlClient.SqlDataReader = _SqlCommandCrLast.ExecuteReader
                If Not _SqlDataReaderCrLast.Read Then
                    ' The reader must be closed before another command runs on the same
                    ' connection, because a SqlConnection allows only one open reader unless
                    ' multiple active result sets are enabled.
                    _SqlDataReaderCrLast.Close()
                    ' There is no column list, so the seven values fill the table's columns by
                    ' position. The table must have exactly these columns in this order, stamp
                    ' first and location stamp last; otherwise the insert fails or the values land
                    ' in the wrong columns.
                    query = "INSERT INTO WOItems VALUES " & "(@WOI_ItemStamp, @WOI_IsDeleted, @WOI_WorkOrderNumber, @WOI_SparePartsEnclosed, @WOI_PurchaseOrdersEnclosed, @WOI_BreakDownDescription, @WOI_LocationItemStamp)"
                    Dim _SqlCommandCrPrev As New SqlClient.SqlCommand(query, _SqlConnectionCrLast)
                    _SqlCommandCrPrev.Parameters.AddWithValue("@WOI_ItemStamp", _ItemStamp)
                    _SqlCommandCrPrev.Parameters.AddWithValue("@WOI_IsDeleted", _IsDeleted)

                    _SqlCommandCrPrev.Parameters.AddWithValue("@WOI_WorkOrderNumber", _WorkOrderNumber)
                    _SqlCommandCrPrev.Parameters.AddWithValue("@WOI_SparePartsEnclosed", _SparePartsEnclosed)
                    _SqlCommandCrPrev.Parameters.AddWithValue("@WOI_PurchaseOrdersEnclosed", _RequisitionOrdersEnclosed)
                    _SqlCommandCrPrev.Parameters.AddWithValue("@WOI_BreakDownDescription", _BreakDownDescription)
                    _SqlCommandCrPrev.Parameters.AddWithValue("@WOI_LocationItemStamp", _LocationItemStamp)
                    Dim Result As Integer = _SqlCommandCrPrev.ExecuteNonQuery
                    _SqlConnectionCrLast.Close()
                    ' The logger is marked "Y" only after ExecuteNonQuery returned. An exception
                    ' marks it "Err" with the message instead.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return Result
                Else
                    _SqlDataReaderCrLast.Close()
                    _SqlConnectionCrLast.Close()
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = CStr(-1)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -1
                End If
            Catch ex As Exception
                _SqlConnectionCrLast.Close()
                Dim ErrorMessage As String = ex.Message.ToString
                DevExpress.XtraEditors.XtraMessageBox.Show(ErrorMessage,
                                                           "_clsExWOWorkOrderItem_UpdateNew",
                                                           MessageBoxButtons.OK,
                                                           MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ErrorMessage
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            ' ExportLogger was built with the constructor's connection string, and clearing
            ' _ConnectionString does not affect it. This branch can therefore still hand the -4
            ' outcome to the logger, even for an object whose stamp was not found.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Rewrites the five data columns of the existing row with this stamp and returns the
    ''' affected-row count or a negative code. IsDeleted is neither written nor read here, so an
    ''' edit leaves the row's deleted flag as it was.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        If _ConnectionString <> "" Then
            Dim connStr As String = _ConnectionString
            Dim _SqlConnectionCrLast As New SqlClient.SqlConnection(connStr)
            Dim query As String = "SELECT * FROM WOItems " & "WHERE WOI_ItemStamp=@WOI_ItemStamp"
            Dim _SqlCommandCrLast As New SqlClient.SqlCommand(query, _SqlConnectionCrLast)
            _SqlCommandCrLast.Parameters.AddWithValue("@WOI_ItemStamp", _ItemStamp)
            Try
                _SqlConnectionCrLast.Open()
                Dim _SqlDataReaderCrLast As SqlClient.SqlDataReader = _SqlCommandCrLast.ExecuteReader
                If _SqlDataReaderCrLast.Read Then
                    _SqlDataReaderCrLast.Close()
                    ' Setting WOI_ItemStamp to the same value used in the WHERE clause leaves the
                    ' key unchanged; the row is found and updated by stamp alone.
                    query = "UPDATE WOItems SET WOI_ItemStamp=@WOI_ItemStamp, " _
                                           & "WOI_WorkOrderNumber=@WOI_WorkOrderNumber, " _
                                           & "WOI_SparePartsEnclosed=@WOI_SparePartsEnclosed, " _
                                           & "WOI_PurchaseOrdersEnclosed=@WOI_PurchaseOrdersEnclosed, " _
                                           & "WOI_BreakDownDescription=@WOI_BreakDownDescription, " _
                                           & "WOI_LocationItemStamp=@WOI_LocationItemStamp " _
                                           & "WHERE WOI_ItemStamp=@WOI_ItemStamp"
                    Dim _SqlCommandCrPrev As New SqlClient.SqlCommand(query, _SqlConnectionCrLast)
                    _SqlCommandCrPrev.Parameters.AddWithValue("@WOI_ItemStamp", _ItemStamp)
                    _SqlCommandCrPrev.Parameters.AddWithValue("@WOI_WorkOrderNumber", _WorkOrderNumber)
                    _SqlCommandCrPrev.Parameters.AddWithValue("@WOI_SparePartsEnclosed", _SparePartsEnclosed)
                    _SqlCommandCrPrev.Parameters.AddWithValue("@WOI_PurchaseOrdersEnclosed", _RequisitionOrdersEnclosed)
                    _SqlCommandCrPrev.Parameters.AddWithValue("@WOI_BreakDownDescription", _BreakDownDescription)
                    _SqlCommandCrPrev.Parameters.AddWithValue("@WOI_LocationItemStamp", _LocationItemStamp)
                    ' This counts every row that carries this stamp, so it exceeds 1 when more
                    ' than one row shares the stamp.
                    Dim Result As Integer = _SqlCommandCrPrev.ExecuteNonQuery
                    _SqlConnectionCrLast.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return Result
                Else
                    _SqlDataReaderCrLast.Close()
                    _SqlConnectionCrLast.Close()
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = CStr(-2)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -2
                End If
            Catch ex As Exception
                _SqlConnectionCrLast.Close()
                Dim ErrorMessage As String = ex.Message.ToString
                DevExpress.XtraEditors.XtraMessageBox.Show(ErrorMessage,
                                                           "_clsExWOWorkOrderItem_UpdateEdit",
                                                           MessageBoxButtons.OK,
                                                           MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ErrorMessage
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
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
    ''' Soft delete: the row stays in WOItems and only WOI_IsDeleted is set. It returns the
    ''' affected-row count or a negative code.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        If _ConnectionString <> "" Then
            Dim connStr As String = _ConnectionString
            Dim _SqlConnectionCrLast As New SqlClient.SqlConnection(connStr)
            Dim query As String = "SELECT * FROM WOItems " & "WHERE WOI_ItemStamp=@WOI_ItemStamp"
            Dim _SqlCommandCrLast As New SqlClient.SqlCommand(query, _SqlConnectionCrLast)
            _SqlCommandCrLast.Parameters.AddWithValue("@WOI_ItemStamp", _ItemStamp)
            Try
                _SqlConnectionCrLast.Open()
                Dim _SqlDataReaderCrLast As SqlClient.SqlDataReader = _SqlCommandCrLast.ExecuteReader
                If _SqlDataReaderCrLast.Read Then
                    _SqlDataReaderCrLast.Close()
                    query = "UPDATE WOItems SET WOI_IsDeleted=@WOI_IsDeleted " & "WHERE WOI_ItemStamp=@WOI_ItemStamp"
                    Dim _SqlCommandCrPrev As New SqlClient.SqlCommand(query, _SqlConnectionCrLast)
                    ' The field is set before the command runs. If ExecuteNonQuery throws, this
                    ' object still reports IsDeleted as True while the row may be unchanged.
                    _IsDeleted = True
                    _SqlCommandCrPrev.Parameters.AddWithValue("@WOI_ItemStamp", _ItemStamp)
                    _SqlCommandCrPrev.Parameters.AddWithValue("@WOI_IsDeleted", _IsDeleted)
                    Dim Result As Integer = _SqlCommandCrPrev.ExecuteNonQuery
                    _SqlConnectionCrLast.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return Result
                Else
                    _SqlDataReaderCrLast.Close()
                    _SqlConnectionCrLast.Close()
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = CStr(-3)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -3
                End If
            Catch ex As Exception
                ' As in the other Update methods, this catch path ends without a Return and so
                ' yields 0.
                _SqlConnectionCrLast.Close()
                Dim ErrorMessage As String = ex.Message.ToString
                DevExpress.XtraEditors.XtraMessageBox.Show(ErrorMessage,
                                                           "_clsExWOWorkOrderItem_UpdateDelete",
                                                           MessageBoxButtons.OK,
                                                           MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ErrorMessage
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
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
    Private disposedValue As Boolean = False        ' To detect redundant calls


    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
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
        ' The class declares no Finalize, so this call only completes the standard dispose
        ' pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
