' Represents one stoppage row of the DRStoppages table, keyed by DRS_ItemStamp, and writes it to a
' vessel database. A constructor either builds a fresh record with a new GUID stamp or loads an
' existing row by stamp. UpdateNew inserts the row, UpdateEdit overwrites its fields, and
' UpdateDelete and UpdateUnDelete switch its IsDeleted flag. Each write first checks the
' connection string and StoppageKind, then looks up the row by stamp to see whether the operation
' applies. It reports the outcome through the shared ExportLogger by setting Synchronized,
' SyncError and SyncFileName and then calling UpdateEditEntry(False).
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Return codes shared by the four Update methods: -4 means no connection string, -1 means the row
''' already exists on insert, -2 means the row is missing on edit, and -3 means the row is missing
''' on delete or undelete. 0 means StoppageKind is empty, or an exception was caught and the
''' function ran to its end without a Return. Any other value is the row count from ExecuteNonQuery.
''' </summary>
Public Class _clsExDRStoppage : Implements IDisposable
    Public Property ExportLoggerItemStamp As String
    Public Property ItemStamp As String
    Public Property DRItemItemStamp As String
    Public Property DRNumber As String
    Public Property OwnerVoyageNumber As String
    Public Property ChartererVoyageNumber As String
    ''' <summary>
    ''' An empty kind makes every Update method return 0 without touching the database or the
    ''' logger. The first constructor defaults it to "Weather", so a fresh object can be written
    ''' straight away. The other construction paths default it to "", so a caller must set it before
    ''' the object is saved.
    ''' </summary>
    Public Property StoppageKind As String
    ''' <summary>
    ''' Every default for this value is noon of the current day, so only a loaded, non-null column
    ''' gives any other time.
    ''' </summary>
    Public Property StoppageDate As Date
    Public Property StoppagePlace As String
    Public Property HourFrom As String
    Public Property HourTo As String
    Public Property Comments As String
    Public Property IsDeleted As Boolean
    ''' <summary>
    ''' True unless the second constructor found a matching row. No Update method reads it, so the
    ''' caller must use it to choose between UpdateNew and UpdateEdit.
    ''' </summary>
    Public Property IsNew As Boolean
    ''' <summary>
    ''' An empty value makes every Update method log an error and return -4. It also stops the
    ''' second constructor from loading anything.
    ''' </summary>
    Public Property ConnectionString As String

    ''' <summary>
    ''' Built in both constructors from the same stamp and connection string. Every Update method
    ''' except the empty-kind early return writes its result here, so one object's outcomes all land
    ''' on one log entry.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Creates an unsaved record: a new GUID stamp, empty text fields, kind "Weather" and IsNew
    ''' True. Nothing is read from the database.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _ItemStamp = Guid.NewGuid.ToString
        _DRItemItemStamp = ""
        _DRNumber = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        _StoppageKind = "Weather"
        ' Subtracting the time of day gives midnight, and adding 12 hours gives noon. Example: if
        ' the clock reads 15:40, Add(-15:40) gives 00:00 the same day, and AddHours(12) gives
        ' 12:00.
        _StoppageDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
        _StoppagePlace = ""
        _HourFrom = ""
        _HourTo = ""
        _Comments = ""
        _IsDeleted = False
        _IsNew = True
        _ConnectionString = VesselConnectionString
    End Sub

    ''' <summary>
    ''' A non-empty ItemStamp loads that row. An empty one behaves like the first constructor, with
    ''' a new GUID stamp, except that the kind is "" and not "Weather".
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' The property reads the backing field set just above. If it is empty, the fields keep
            ' their type defaults (Nothing for strings, False for flags), and _IsNew stays False.
            If ConnectionString <> "" Then
                Dim cn As New SqlConnection(_ConnectionString)
                Dim sql As String = "SELECT * FROM DRStoppages WHERE DRS_ItemStamp=@DRS_ItemStamp"
                Dim cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
                Try
                    cn.Open()
                    Dim reader As SqlDataReader = cmd.ExecuteReader()
                    ' Only the first matching row is used. Each nullable column is mapped to "" or
                    ' a default, so no field is left as DBNull.
                    If reader.Read Then
                        If reader("DRS_DRItemItemStamp") Is DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = reader("DRS_DRItemItemStamp").ToString
                        End If
                        If reader("DRS_DRNumber") Is DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = reader("DRS_DRNumber").ToString
                        End If
                        If reader("DRS_OwnerVoyageNumber") Is DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = reader("DRS_OwnerVoyageNumber").ToString
                        End If
                        If reader("DRS_ChartererVoyageNumber") Is DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = reader("DRS_ChartererVoyageNumber").ToString
                        End If
                        If reader("DRS_StoppageKind") Is DBNull.Value Then
                            _StoppageKind = ""
                        Else
                            _StoppageKind = reader("DRS_StoppageKind").ToString
                        End If
                        ' A null date falls back to noon today, the same default that new records
                        ' get.
                        If reader("DRS_StoppageDate") Is DBNull.Value Then
                            _StoppageDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
                        Else
                            _StoppageDate = CDate(reader("DRS_StoppageDate"))
                        End If
                        If reader("DRS_StoppagePlace") Is DBNull.Value Then
                            _StoppagePlace = ""
                        Else
                            _StoppagePlace = reader("DRS_StoppagePlace").ToString
                        End If
                        If reader("DRS_HourFrom") Is DBNull.Value Then
                            _HourFrom = ""
                        Else
                            _HourFrom = reader("DRS_HourFrom").ToString
                        End If
                        If reader("DRS_HourTo") Is DBNull.Value Then
                            _HourTo = ""
                        Else
                            _HourTo = reader("DRS_HourTo").ToString
                        End If
                        If reader("DRS_Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = reader("DRS_Comments").ToString
                        End If
                        ' This column has no DRS_ prefix, unlike the others. A null value is
                        ' treated as not deleted.
                        If reader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(reader("IsDeleted"))
                        End If
                        _IsNew = False
                    Else
                        _ItemStamp = ItemStamp
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _StoppageKind = ""
                        _StoppageDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
                        _StoppagePlace = ""
                        _HourFrom = ""
                        _HourTo = ""
                        _Comments = ""
                        _IsDeleted = False
                        _IsNew = True
                        _ConnectionString = VesselConnectionString
                    End If
                    ' Closing here and again in Finally is harmless, because Close on a
                    ' SqlConnection that is already closed does nothing.
                    reader.Close()
                    cn.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExDRStoppage_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    cn.Close()
                End Try
            End If
        Else
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = Guid.NewGuid.ToString
            _DRItemItemStamp = ""
            _DRNumber = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _StoppageKind = ""
            _StoppageDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
            _StoppagePlace = ""
            _HourFrom = ""
            _HourTo = ""
            _Comments = ""
            _IsDeleted = False
            _IsNew = True
            _ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Inserts the record only if no row with this stamp exists yet. A duplicate stamp is reported
    ''' as -1 and not overwritten.
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Integer
        If _ConnectionString = "" Then
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If

        ' Skipping on an empty kind happens before any logging, so the log entry is left unchanged
        ' in this case.
        If _StoppageKind = "" Then
            Return 0
        End If

        Dim cn As New SqlConnection(_ConnectionString)
        Dim sql As String = "SELECT * FROM DRStoppages WHERE DRS_ItemStamp=@DRS_ItemStamp"
        Dim cmd As New SqlCommand(sql, cn)
        cmd.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
        Try
            cn.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            ' The lookup reader must be closed before cmd1 runs on the same connection, because a
            ' connection without multiple active result sets allows only one open reader.
            If reader.Read = False Then
                reader.Close()
                ' The INSERT gives no column list, so the 12 parameters must match the table's
                ' column order exactly. Adding or reordering a column in DRStoppages breaks this
                ' statement.
                sql = "INSERT INTO DRStoppages VALUES " &
                    "(@DRS_ItemStamp, " &
                    "@DRS_DRItemItemStamp, " &
                    "@DRS_DRNumber, " &
                    "@DRS_OwnerVoyageNumber, " &
                    "@DRS_ChartererVoyageNumber, " &
                    "@DRS_StoppageKind, " &
                    "@DRS_StoppageDate, " &
                    "@DRS_StoppagePlace, " &
                    "@DRS_HourFrom, " &
                    "@DRS_HourTo, " &
                    "@DRS_Comments, " &
                    "@IsDeleted)"
                Dim cmd1 As New SqlCommand(sql, cn)
                cmd1.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
                cmd1.Parameters.AddWithValue("@DRS_DRItemItemStamp", _DRItemItemStamp)
                cmd1.Parameters.AddWithValue("@DRS_DRNumber", _DRNumber)
                cmd1.Parameters.AddWithValue("@DRS_OwnerVoyageNumber", _OwnerVoyageNumber)
                cmd1.Parameters.AddWithValue("@DRS_ChartererVoyageNumber", _ChartererVoyageNumber)
                cmd1.Parameters.AddWithValue("@DRS_StoppageKind", _StoppageKind)
                cmd1.Parameters.AddWithValue("@DRS_StoppageDate", _StoppageDate)
                cmd1.Parameters.AddWithValue("@DRS_StoppagePlace", _StoppagePlace)
                cmd1.Parameters.AddWithValue("@DRS_HourFrom", _HourFrom)
                cmd1.Parameters.AddWithValue("@DRS_HourTo", _HourTo)
                cmd1.Parameters.AddWithValue("@DRS_Comments", _Comments)
                cmd1.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                ' This normally returns 1, the number of inserted rows, which becomes the
                ' function's result.
                Dim xResult As Integer = cmd1.ExecuteNonQuery
                cn.Close()

                ExportLogger.Synchronized = "Y"
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return xResult
            Else
                reader.Close()
                cn.Close()

                ' -1 means the stamp is already in the table. The caller should use UpdateEdit for
                ' this record instead.
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = CStr(-1)
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return -1
            End If
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message.ToString, "_clsExDRStoppage_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = ex.Message
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Overwrites an existing row's data fields. It returns -2 when no row has this stamp, so a
    ''' record that was never inserted is not created here.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer
        If _ConnectionString = "" Then
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If

        If _StoppageKind = "" Then
            Return 0
        End If

        Dim cn As New SqlConnection(_ConnectionString)
        Dim sql As String = "SELECT * FROM DRStoppages WHERE DRS_ItemStamp=@DRS_ItemStamp"
        Dim cmd As New SqlCommand(sql, cn)
        cmd.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
        Try
            cn.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            If reader.Read Then
                reader.Close()
                ' The stamp is set to its own value, and IsDeleted is not in the SET list, so an
                ' edit never changes the row's deleted state. UpdateDelete and UpdateUnDelete are
                ' the only writers of that column after insert.
                sql = "UPDATE DRStoppages SET " &
                    "DRS_ItemStamp=@DRS_ItemStamp, " &
                    "DRS_DRItemItemStamp=@DRS_DRItemItemStamp, " &
                    "DRS_DRNumber=@DRS_DRNumber, " &
                    "DRS_OwnerVoyageNumber=@DRS_OwnerVoyageNumber, " &
                    "DRS_ChartererVoyageNumber=@DRS_ChartererVoyageNumber, " &
                    "DRS_StoppageKind=@DRS_StoppageKind, " &
                    "DRS_StoppageDate=@DRS_StoppageDate, " &
                    "DRS_StoppagePlace=@DRS_StoppagePlace, " &
                    "DRS_HourFrom=@DRS_HourFrom, " &
                    "DRS_HourTo=@DRS_HourTo, " &
                    "DRS_Comments=@DRS_Comments " &
                    "WHERE DRS_ItemStamp=@DRS_ItemStamp"
                Dim cmd1 As New SqlCommand(sql, cn)
                cmd1.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
                cmd1.Parameters.AddWithValue("@DRS_DRItemItemStamp", _DRItemItemStamp)
                cmd1.Parameters.AddWithValue("@DRS_DRNumber", _DRNumber)
                cmd1.Parameters.AddWithValue("@DRS_OwnerVoyageNumber", _OwnerVoyageNumber)
                cmd1.Parameters.AddWithValue("@DRS_ChartererVoyageNumber", _ChartererVoyageNumber)
                cmd1.Parameters.AddWithValue("@DRS_StoppageKind", _StoppageKind)
                cmd1.Parameters.AddWithValue("@DRS_StoppageDate", _StoppageDate)
                cmd1.Parameters.AddWithValue("@DRS_StoppagePlace", _StoppagePlace)
                cmd1.Parameters.AddWithValue("@DRS_HourFrom", _HourFrom)
                cmd1.Parameters.AddWithValue("@DRS_HourTo", _HourTo)
                cmd1.Parameters.AddWithValue("@DRS_Comments", _Comments)
                ' The result is the count of rows matching the stamp, normally 1.
                Dim xResult As Integer = cmd1.ExecuteNonQuery
                cn.Close()

                ExportLogger.Synchronized = "Y"
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return xResult
            Else
                reader.Close()
                cn.Close()

                ' -2 is used only by this method. It tells the caller that the row to edit is
                ' missing.
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = CStr(-2)
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return -2
            End If
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message.ToString, "_clsExDRStoppage_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = ex.Message
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Soft delete: the row stays in the table and only its IsDeleted column is set, so
    ''' UpdateUnDelete can reverse it.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer
        If _ConnectionString = "" Then
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If

        If _StoppageKind = "" Then
            Return 0
        End If

        Dim cn As New SqlConnection(_ConnectionString)
        Dim sql As String = "SELECT * FROM DRStoppages WHERE DRS_ItemStamp=@DRS_ItemStamp"
        Dim cmd As New SqlCommand(sql, cn)
        cmd.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
        Try
            cn.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            ' The existence check comes first so that a missing row is logged as -3. Without it,
            ' the UPDATE would just affect 0 rows and be logged as synchronized.
            If reader.Read Then
                reader.Close()
                sql = "UPDATE DRStoppages SET " &
                    "IsDeleted=@IsDeleted " &
                    "WHERE DRS_ItemStamp=@DRS_ItemStamp"
                Dim cmd1 As New SqlCommand(sql, cn)
                ' The field is set before the write, so the object reports itself as deleted even
                ' if ExecuteNonQuery then throws.
                _IsDeleted = True
                cmd1.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
                cmd1.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                Dim xResult As Integer = cmd1.ExecuteNonQuery
                cn.Close()

                ExportLogger.Synchronized = "Y"
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return xResult
            Else
                reader.Close()
                cn.Close()

                ExportLogger.Synchronized = "Err"
                ' -3 is shared with UpdateUnDelete, so the return code alone does not tell which
                ' of the two failed.
                ExportLogger.SyncError = CStr(-3)
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return -3
            End If
        Catch ex As Exception
            ' As in the other methods, the caught exception message goes into SyncError in place
            ' of a numeric code, and the function returns 0.
            XtraMessageBox.Show(ex.Message.ToString, "_clsExDRStoppage_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = ex.Message
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Mirrors UpdateDelete but clears the flag, restoring a soft-deleted row. It also returns -3
    ''' when the stamp is not found.
    ''' </summary>
    Public Function UpdateUnDelete(SyncFileName As String) As Integer
        If _ConnectionString = "" Then
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If

        If _StoppageKind = "" Then
            Return 0
        End If

        Dim cn As New SqlConnection(_ConnectionString)
        Dim sql As String = "SELECT * FROM DRStoppages WHERE DRS_ItemStamp=@DRS_ItemStamp"
        Dim cmd As New SqlCommand(sql, cn)
        cmd.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
        Try
            cn.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            If reader.Read Then
                reader.Close()
                sql = "UPDATE DRStoppages SET " &
                    "IsDeleted=@IsDeleted " &
                    "WHERE DRS_ItemStamp=@DRS_ItemStamp"
                Dim cmd1 As New SqlCommand(sql, cn)
                ' The flag is cleared on the object before the write, so it reads as not deleted
                ' even if the UPDATE fails.
                _IsDeleted = False
                cmd1.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
                cmd1.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                Dim xResult As Integer = cmd1.ExecuteNonQuery
                cn.Close()

                ExportLogger.Synchronized = "Y"
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return xResult
            Else
                reader.Close()
                cn.Close()

                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = CStr(-3)
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return -3
            End If
        Catch ex As Exception
            ' The caption differs from the method name only in letter case. It identifies the
            ' source method in the error dialog.
            XtraMessageBox.Show(ex.Message.ToString, "_clsExDRStoppage_UpdateUndelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = ex.Message
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
        Finally
            cn.Close()
        End Try
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set on the first Dispose call. The class holds no resource that needs releasing, because
    ''' each method opens and closes its own connection.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The guarded block is empty, so disposing changes only this flag. It does not close
        ' anything or release ExportLogger.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Tells the runtime not to run a finalizer for this object. The class declares none, so
        ' this call only completes the standard dispose pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
