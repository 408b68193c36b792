''' <summary>
''' Loads, inserts, edits and soft-deletes one row of the MAAdvancedReportsData table, keyed by
''' ARD_ItemStamp, and records the outcome of each write in a clsExportLogger built from the same
''' export stamp and connection string. A constructor either starts a new record with a fresh GUID
''' stamp or reads an existing row by stamp, falling back to defaults when no row is found. Callers
''' then set the properties and call UpdateNew, UpdateEdit or UpdateDelete. Each of these opens its
''' own connection, checks whether the row exists before writing, and returns the rows affected or a
''' negative code. The same code goes to the logger as its sync error, together with the sync file
''' name passed in.
''' </summary>
Public Class _clsExMAAdvancedReportsData
    Implements IDisposable

    Public Property ExportLoggerItemStamp As String
    Public Property ItemStamp As String
    Public Property IsDeleted As Boolean
    Public Property LogReportItemStamp As String
    Public Property ControlName As String
    Public Property DataType As String
    ''' <summary>
    ''' Each typed value property maps to the ARD_ column with the same suffix. Insert and edit
    ''' write all of them whatever DataType holds.
    ''' </summary>
    Public Property ARBit As Boolean
    Public Property ARInteger As Integer
    Public Property ARSingle As Single
    Public Property ARDouble As Double
    Public Property ARString As String
    Public Property ARDate As Date
    Public Property Comments As String
    ''' <summary>
    ''' An empty value makes every Update method skip the database, log an error and return -4. The
    ''' loading constructor also empties it after a failed read.
    ''' </summary>
    Public Property ConnectionString As String

    ''' <summary>
    ''' Every constructor builds this logger before doing anything else, so it exists even when
    ''' loading fails. Each Update method sets Synchronized, SyncFileName and sometimes SyncError,
    ''' then calls UpdateEditEntry(False) once per call.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Starts a record that is not yet in the table. The stamp is a new GUID and no database read
    ''' happens. Call UpdateNew to store it.
    ''' </summary>
    Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)

        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _ItemStamp = System.Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString

        _IsDeleted = False
        _LogReportItemStamp = ""
        _ControlName = ""
        _DataType = ""
        _ARBit = False
        _ARInteger = 0
        _ARSingle = 0.0
        _ARDouble = 0.0
        _ARString = ""
        ' The date defaults to the current day, not to a fixed value. A record saved without
        ' setting ARDate stores today's date.
        _ARDate = Date.Today
        _Comments = ""


    End Sub

    ''' <summary>
    ''' Loads the row whose ARD_ItemStamp equals the given stamp. An empty stamp is handled like the
    ''' first constructor and gets a new GUID in the Else branch further down.
    ''' </summary>
    Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)

        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        If ItemStamp <> "" Then

            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' With no connection string the stamp is kept but nothing is read. The fields take the
            ' defaults below, and later Update calls return -4.
            If _ConnectionString <> "" Then

                Dim CS As String = _ConnectionString
                Dim SQLConnect As New SqlClient.SqlConnection(CS)
                Dim SQLString As String = "SELECT * FROM MAAdvancedReportsData WHERE ARD_ItemStamp=@ARD_ItemStamp"
                Dim SQLCommand As New SqlClient.SqlCommand(SQLString, SQLConnect)

                SQLCommand.Parameters.AddWithValue("@ARD_ItemStamp", _ItemStamp)

                Try

                    SQLConnect.Open()

                    Dim SQLReader As SqlClient.SqlDataReader
                    SQLReader = SQLCommand.ExecuteReader()

                    ' Only the first matching row is read. This query has no ARD_IsDeleted filter,
                    ' so a row already flagged deleted still loads, with IsDeleted set to True.
                    If SQLReader.Read Then

                        ' Each column is checked for DBNull before use. A null maps to the same
                        ' default a new record gets: False, 0, 0.0, an empty string or today's
                        ' date.
                        If SQLReader("ARD_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' A non-null value is assigned straight from the reader's Object. If
                            ' the column's type cannot convert to the property's type, the
                            ' exception goes to the Catch block below.
                            _IsDeleted = SQLReader("ARD_IsDeleted")
                        End If

                        If SQLReader("ARD_LogReportItemStamp") Is DBNull.Value Then
                            _LogReportItemStamp = ""
                        Else
                            _LogReportItemStamp = SQLReader("ARD_LogReportItemStamp").ToString
                        End If

                        If SQLReader("ARD_ControlName") Is DBNull.Value Then
                            _ControlName = ""
                        Else
                            _ControlName = SQLReader("ARD_ControlName").ToString
                        End If

                        If SQLReader("ARD_DataType") Is DBNull.Value Then
                            _DataType = ""
                        Else
                            _DataType = SQLReader("ARD_DataType").ToString
                        End If

                        If SQLReader("ARD_Bit") Is DBNull.Value Then
                            _ARBit = False
                        Else
                            _ARBit = SQLReader("ARD_Bit")
                        End If

                        If SQLReader("ARD_Integer") Is DBNull.Value Then
                            _ARInteger = 0
                        Else
                            _ARInteger = SQLReader("ARD_Integer")
                        End If

                        If SQLReader("ARD_Single") Is DBNull.Value Then
                            _ARSingle = 0.0
                        Else
                            _ARSingle = SQLReader("ARD_Single")
                        End If

                        If SQLReader("ARD_Double") Is DBNull.Value Then
                            _ARDouble = 0.0
                        Else
                            _ARDouble = SQLReader("ARD_Double")
                        End If

                        If SQLReader("ARD_String") Is DBNull.Value Then
                            _ARString = ""
                        Else
                            _ARString = SQLReader("ARD_String").ToString
                        End If

                        ' A null date loads as today. A later UpdateEdit then writes today's date
                        ' where the row held null.
                        If SQLReader("ARD_Date") Is DBNull.Value Then
                            _ARDate = Date.Today
                        Else
                            _ARDate = SQLReader("ARD_Date")
                        End If

                        If SQLReader("ARD_Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = SQLReader("ARD_Comments").ToString
                        End If

                    Else

                        ' No row has this stamp, so the given stamp is kept with default values. A
                        ' later UpdateNew inserts a row under that stamp instead of a new GUID.
                        _ConnectionString = VesselConnectionString

                        _IsDeleted = False
                        _LogReportItemStamp = ""
                        _ControlName = ""
                        _DataType = ""
                        _ARBit = False
                        _ARInteger = 0
                        _ARSingle = 0.0
                        _ARDouble = 0.0
                        _ARString = ""
                        _ARDate = Date.Today
                        _Comments = ""

                    End If

                    SQLReader.Close()
                    SQLConnect.Close()

                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAAdvancedReportsData_New_2", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' A failed load leaves no connection string, so no Update method writes the
                    ' partly loaded fields over the stored row.
                    _ConnectionString = ""
                Finally
                    ' This runs after the Close calls in the Try block as well. Closing a
                    ' connection that is already closed raises no error, so both paths end with
                    ' the connection closed.
                    SQLConnect.Close()
                End Try

            Else
                _IsDeleted = False
                _LogReportItemStamp = ""
                _ControlName = ""
                _DataType = ""
                _ARBit = False
                _ARInteger = 0
                _ARSingle = 0.0
                _ARDouble = 0.0
                _ARString = ""
                _ARDate = Date.Today
                _Comments = ""
            End If

        Else

            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = System.Guid.NewGuid.ToString
            _ConnectionString = VesselConnectionString

            _IsDeleted = False
            _LogReportItemStamp = ""
            _ControlName = ""
            _DataType = ""
            _ARBit = False
            _ARInteger = 0
            _ARSingle = 0.0
            _ARDouble = 0.0
            _ARString = ""
            _ARDate = Date.Today
            _Comments = ""

        End If

    End Sub

    ''' <summary>
    ''' Inserts this object as a new row. It returns the rows affected, normally 1. It returns -1 if
    ''' a row with the stamp that is not flagged deleted already exists, and -4 when there is no
    ''' connection string.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer

        If _ConnectionString <> "" Then

            Dim CS As String = _ConnectionString
            Dim SQLConnect As New SqlClient.SqlConnection(CS)
            ' Only rows with ARD_IsDeleted False count as existing. A stamp whose row is flagged
            ' deleted passes this check, and the insert is attempted.
            Dim SQLString As String = "SELECT * FROM MAAdvancedReportsData WHERE ARD_ItemStamp=@ARD_ItemStamp AND ARD_IsDeleted='False'"
            Dim SQLCommand As New SqlClient.SqlCommand(SQLString, SQLConnect)
            SQLCommand.Parameters.AddWithValue("@ARD_ItemStamp", _ItemStamp)

            Try

                SQLConnect.Open()

                Dim SQLReader As SqlClient.SqlDataReader
                SQLReader = SQLCommand.ExecuteReader()

                If Not SQLReader.Read Then

                    ' The reader must be closed before another command runs on the same
                    ' connection. Without multiple active result sets, ExecuteNonQuery would throw
                    ' while the reader is open.
                    SQLReader.Close()

                    ' The statement has no column list, so the twelve values bind by position. The
                    ' table's columns must be in exactly this order, starting with the stamp and
                    ' ending with the comments.
                    SQLString = "INSERT INTO MAAdvancedReportsData VALUES " & _
                                "(@ARD_ItemStamp, @ARD_IsDeleted, @ARD_LogReportItemStamp, @ARD_ControlName, " & _
                                "@ARD_DataType, @ARD_Bit, @ARD_Integer, @ARD_Single, @ARD_Double, @ARD_String, " & _
                                "@ARD_Date, @ARD_Comments)"

                    SQLCommand = New SqlClient.SqlCommand(SQLString, SQLConnect)

                    SQLCommand.Parameters.AddWithValue("@ARD_ItemStamp", _ItemStamp)
                    SQLCommand.Parameters.AddWithValue("@ARD_IsDeleted", _IsDeleted)
                    SQLCommand.Parameters.AddWithValue("@ARD_LogReportItemStamp", _LogReportItemStamp)
                    SQLCommand.Parameters.AddWithValue("@ARD_ControlName", _ControlName)
                    SQLCommand.Parameters.AddWithValue("@ARD_DataType", _DataType)
                    SQLCommand.Parameters.AddWithValue("@ARD_Bit", _ARBit)
                    SQLCommand.Parameters.AddWithValue("@ARD_Integer", _ARInteger)
                    SQLCommand.Parameters.AddWithValue("@ARD_Single", _ARSingle)
                    SQLCommand.Parameters.AddWithValue("@ARD_Double", _ARDouble)
                    SQLCommand.Parameters.AddWithValue("@ARD_String", _ARString)
                    SQLCommand.Parameters.AddWithValue("@ARD_Date", _ARDate)
                    SQLCommand.Parameters.AddWithValue("@ARD_Comments", _Comments)

                    Dim RowsAffected As Integer = SQLCommand.ExecuteNonQuery()
                    SQLConnect.Close()

                    ' On success the logger gets "Y" and the file name. SyncError is not set here,
                    ' so it keeps whatever value the logger already held.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return RowsAffected

                Else

                    SQLReader.Close()
                    SQLConnect.Close()

                    ExportLogger.Synchronized = "Err"
                    ' CStr(-1) gives "-1", so the logged error text matches the return value. The
                    ' other branches do the same with -2, -3 and -4.
                    ExportLogger.SyncError = CStr(-1)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -1

                End If

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReportsData_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ' When an exception occurs, the logger gets the exception text as SyncError
                ' instead of a numeric code.
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                SQLConnect.Close()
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
    ''' Overwrites an existing row with this object's values. It returns the rows affected, -2 when
    ''' no row has the stamp, and -4 when there is no connection string. The existence check ignores
    ''' the deleted flag, so flagged rows can be edited too.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer

        If _ConnectionString <> "" Then

            Dim CS As String = _ConnectionString
            Dim SQLConnect As New SqlClient.SqlConnection(CS)
            Dim SQLString As String = "SELECT * FROM MAAdvancedReportsData WHERE ARD_ItemStamp=@ARD_ItemStamp"
            Dim SQLCommand As New SqlClient.SqlCommand(SQLString, SQLConnect)
            SQLCommand.Parameters.AddWithValue("@ARD_ItemStamp", _ItemStamp)

            Try

                SQLConnect.Open()

                Dim SQLReader As SqlClient.SqlDataReader
                SQLReader = SQLCommand.ExecuteReader()

                If SQLReader.Read Then

                    SQLReader.Close()

                    ' ARD_IsDeleted is not in the SET list, so an edit never changes the deleted
                    ' state. Setting IsDeleted and calling this method leaves the stored flag as
                    ' it was. ARD_ItemStamp is set to the same value it is matched on, so the key
                    ' stays unchanged.
                    SQLString = "UPDATE MAAdvancedReportsData SET " & _
                    "ARD_ItemStamp=@ARD_ItemStamp, " & _
                    "ARD_LogReportItemStamp=@ARD_LogReportItemStamp, " & _
                    "ARD_ControlName=@ARD_ControlName, " & _
                    "ARD_DataType=@ARD_DataType, " & _
                    "ARD_Bit=@ARD_Bit, " & _
                    "ARD_Integer=@ARD_Integer, " & _
                    "ARD_Single=@ARD_Single, " & _
                    "ARD_Double=@ARD_Double, " & _
                    "ARD_String=@ARD_String, " & _
                    "ARD_Date=@ARD_Date, " & _
                    "ARD_Comments=@ARD_Comments " & _
                    "WHERE ARD_ItemStamp=@ARD_ItemStamp"

                    SQLCommand = New SqlClient.SqlCommand(SQLString, SQLConnect)

                    SQLCommand.Parameters.AddWithValue("@ARD_ItemStamp", _ItemStamp)
                    SQLCommand.Parameters.AddWithValue("@ARD_LogReportItemStamp", _LogReportItemStamp)
                    SQLCommand.Parameters.AddWithValue("@ARD_ControlName", _ControlName)
                    SQLCommand.Parameters.AddWithValue("@ARD_DataType", _DataType)
                    SQLCommand.Parameters.AddWithValue("@ARD_Bit", _ARBit)
                    SQLCommand.Parameters.AddWithValue("@ARD_Integer", _ARInteger)
                    SQLCommand.Parameters.AddWithValue("@ARD_Single", _ARSingle)
                    SQLCommand.Parameters.AddWithValue("@ARD_Double", _ARDouble)
                    SQLCommand.Parameters.AddWithValue("@ARD_String", _ARString)
                    SQLCommand.Parameters.AddWithValue("@ARD_Date", _ARDate)
                    SQLCommand.Parameters.AddWithValue("@ARD_Comments", _Comments)

                    ' RowsAffected is the count from the UPDATE, not from the earlier existence
                    ' check, and it is the value returned on success.
                    Dim RowsAffected As Integer = SQLCommand.ExecuteNonQuery()
                    SQLConnect.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return RowsAffected

                Else

                    SQLReader.Close()
                    SQLConnect.Close()

                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = CStr(-2)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -2

                End If

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAAdvancedReportsData_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                SQLConnect.Close()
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
    ''' Flags the row as deleted rather than removing it. It returns the rows affected, -3 when no
    ''' row has the stamp, and -4 when there is no connection string. A row already flagged is found
    ''' by this unfiltered check and is flagged again, counting as success.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer

        If _ConnectionString <> "" Then

            Dim CS As String = _ConnectionString
            Dim SQLConnect As New SqlClient.SqlConnection(CS)
            Dim SQLString As String = "SELECT * FROM MAAdvancedReportsData WHERE ARD_ItemStamp=@ARD_ItemStamp"
            Dim SQLCommand As New SqlClient.SqlCommand(SQLString, SQLConnect)
            SQLCommand.Parameters.AddWithValue("@ARD_ItemStamp", _ItemStamp)

            Try

                SQLConnect.Open()

                Dim SQLReader As SqlClient.SqlDataReader
                SQLReader = SQLCommand.ExecuteReader()

                If SQLReader.Read Then

                    SQLReader.Close()

                    ' Only the deleted flag is written. Any unsaved changes to the other
                    ' properties stay in memory and are not stored by this call.
                    SQLString = "UPDATE MAAdvancedReportsData SET ARD_IsDeleted=@ARD_IsDeleted WHERE ARD_ItemStamp=@ARD_ItemStamp"
                    SQLCommand = New SqlClient.SqlCommand(SQLString, SQLConnect)
                    ' The flag is set on the object only after the row is updated, so the in-memory
                    ' copy matches the row after a successful delete. The row is only flagged, never
                    ' removed.
                    SQLCommand.Parameters.AddWithValue("@ARD_ItemStamp", _ItemStamp)
                    SQLCommand.Parameters.AddWithValue("@ARD_IsDeleted", True)

                    Dim RowsAffected As Integer = SQLCommand.ExecuteNonQuery()
                    _IsDeleted = True
                    SQLConnect.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return RowsAffected

                Else

                    SQLReader.Close()
                    SQLConnect.Close()

                    ' Each of the three Update methods logs "Err" for its missing-row case, so the
                    ' logger entry shows which method failed through its code: -1, -2 or -3.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = CStr(-3)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -3

                End If

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAAdvancedReportsData_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                SQLConnect.Close()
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
    ''' Set once by Dispose(disposing). No other member reads it.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The only work done on disposal is setting the flag. Each Update method opens and closes
        ' its own connection, so no connection is held between calls.
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' The class declares no finalizer, so this call is part of the standard pattern and stops
        ' a finalizer in a derived class from running after an explicit Dispose.
        GC.SuppressFinalize(Me)
    End Sub

End Class
