''' <summary>
''' Holds one DRMonitoring row in memory, keyed by a GUID string in DRM_ItemStamp, and writes it
''' back to SQL Server. The first constructor builds a blank record, and the second loads the row
''' whose stamp it is given. UpdateNew, UpdateEdit, UpdateDelete and UpdateUnDelete each open their
''' own connection and first SELECT by stamp to check whether the row exists, then insert or update
''' it. Each of them then records its outcome (Synchronized, SyncError, SyncFileName) on the shared
''' ExportLogger through UpdateEditEntry(False). They return the affected row count, a negative code
''' for a refused write, or 0 after an exception.
''' </summary>
Public Class _clsExDRMonitoring
    Implements IDisposable

    ''' <summary>
    ''' Passed to the clsExportLogger constructor, which ties this record's sync results to one
    ''' export log entry.
    ''' </summary>
    Public Property [ExportLoggerItemStamp] As String
    ''' <summary>
    ''' Key for every SELECT, INSERT and UPDATE below: a new GUID string for blank records, or the
    ''' caller's stamp when loading.
    ''' </summary>
    Public Property [ItemStamp] As String
    ''' <summary>
    ''' True until a row is found on load or a write affects exactly one row; the Update methods do
    ''' not check it themselves.
    ''' </summary>
    Public Property [IsNew] As Boolean
    Public Property [IsDeleted] As Boolean
    Public Property [DRNumber] As String
    Public Property [DRElementNumber] As Integer
    Public Property [MonitoringNumber] As Integer
    ''' <summary>
    ''' Defaults to "I" whenever there is no stored value, both for new records and for NULL
    ''' columns.
    ''' </summary>
    Public Property [MonitoringType] As String
    Public Property [MonitoringDetails] As String
    Public Property [MonitoringIncharged] As String
    ''' <summary>
    ''' Defaults to True, not False, for new records and for NULL columns.
    ''' </summary>
    Public Property [MonitoringSolved] As Boolean
    ''' <summary>
    ''' When this is empty, every Update method skips the database, logs error -4 and returns -4.
    ''' </summary>
    Public Property [ConnectionString] As String
    ''' <summary>
    ''' Shared by all four Update methods; each of them overwrites Synchronized, SyncError and
    ''' SyncFileName before calling UpdateEditEntry.
    ''' </summary>
    Public ExportLogger As clsExportLogger
    ''' <summary>
    ''' Set by Dispose(Boolean); nothing else reads it.
    ''' </summary>
    Private disposedValue As Boolean
    ''' <summary>
    ''' Builds a blank record without touching the database, so the first UpdateNew call inserts it.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)
        MyBase.New()
        Me.ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        Me._ExportLoggerItemStamp = ExportLoggerItemStamp
        ' The default Guid format gives a 36-character hyphenated string, which becomes
        ' DRM_ItemStamp on insert.
        Me._ItemStamp = System.Guid.NewGuid.ToString
        Me._IsNew = True
        Me._IsDeleted = False
        Me._DRNumber = ""
        Me._DRElementNumber = 0
        Me._MonitoringNumber = 0
        Me._MonitoringType = "I"
        Me._MonitoringDetails = ""
        Me._MonitoringIncharged = ""
        Me._MonitoringSolved = True
        Me._ConnectionString = VesselConnectionString

    End Sub
    ''' <summary>
    ''' Loads an existing record by stamp; an empty stamp gives the same blank record as the first
    ''' constructor.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String)
        Me.ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        If ItemStamp <> "" Then
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp
            Me._ItemStamp = ItemStamp
            Me._ConnectionString = VesselConnectionString
            ' With a stamp but no connection string, no branch assigns IsNew or the data fields,
            ' so they keep their type defaults (False, 0, Nothing) rather than the blank-record
            ' values.
            If Me._ConnectionString <> "" Then
                Dim conString As String = Me._ConnectionString
                Dim conDRMonitoring As New Data.SqlClient.SqlConnection(conString)
                ' Only the first matching row is read; any further rows with the same stamp are
                ' ignored.
                Dim cmdText As String = "SELECT * FROM DRMonitoring WHERE DRM_ItemStamp=@DRM_ItemStamp"
                Dim cmdDRMonitoring As New Data.SqlClient.SqlCommand(cmdText, conDRMonitoring)
                cmdDRMonitoring.Parameters.AddWithValue("@DRM_ItemStamp", Me._ItemStamp)
                Try
                    conDRMonitoring.Open()
                    Dim dtrDRMonitoring As Data.SqlClient.SqlDataReader
                    dtrDRMonitoring = cmdDRMonitoring.ExecuteReader
                    If dtrDRMonitoring.Read Then
                        Me._IsNew = False
                        ' Each NULL column maps to the same default a blank record gets, so a row
                        ' of NULLs loads like a new record except that IsNew is False.
                        If dtrDRMonitoring.Item("DRM_IsDeleted") Is DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            ' The Object-to-Boolean and Object-to-Integer assignments in this
                            ' block depend on Visual Basic's implicit conversion.
                            Me._IsDeleted = dtrDRMonitoring.Item("DRM_IsDeleted")
                        End If
                        If dtrDRMonitoring.Item("DRM_DRNumber") Is DBNull.Value Then
                            Me._DRNumber = ""
                        Else
                            Me._DRNumber = dtrDRMonitoring.Item("DRM_DRNumber").ToString
                        End If
                        If dtrDRMonitoring.Item("DRM_DRElementNumber") Is DBNull.Value Then
                            Me._DRElementNumber = 0
                        Else
                            Me._DRElementNumber = dtrDRMonitoring.Item("DRM_DRElementNumber")
                        End If
                        If dtrDRMonitoring.Item("DRM_MonitoringNumber") Is DBNull.Value Then
                            Me._MonitoringNumber = 0
                        Else
                            Me._MonitoringNumber = dtrDRMonitoring.Item("DRM_MonitoringNumber")
                        End If
                        If dtrDRMonitoring.Item("DRM_MonitoringType") Is DBNull.Value Then
                            Me._MonitoringType = "I"
                        Else
                            Me._MonitoringType = dtrDRMonitoring.Item("DRM_MonitoringType").ToString
                        End If
                        If dtrDRMonitoring.Item("DRM_MonitoringDetails") Is DBNull.Value Then
                            Me._MonitoringDetails = ""
                        Else
                            Me._MonitoringDetails = dtrDRMonitoring.Item("DRM_MonitoringDetails").ToString
                        End If
                        If dtrDRMonitoring.Item("DRM_MonitoringIncharged") Is DBNull.Value Then
                            Me._MonitoringIncharged = ""
                        Else
                            Me._MonitoringIncharged = dtrDRMonitoring.Item("DRM_MonitoringIncharged").ToString
                        End If
                        If dtrDRMonitoring.Item("DRM_MonitoringSolved") Is DBNull.Value Then
                            Me._MonitoringSolved = True
                        Else
                            Me._MonitoringSolved = dtrDRMonitoring.Item("DRM_MonitoringSolved")
                        End If
                    Else
                        ' No row matched: the record is blank but keeps the caller's stamp, so a
                        ' later UpdateNew inserts under that stamp.
                        Me._IsNew = True
                        Me._IsDeleted = False
                        Me._DRNumber = ""
                        Me._DRElementNumber = 0
                        Me._MonitoringNumber = 0
                        Me._MonitoringType = "I"
                        Me._MonitoringDetails = ""
                        Me._MonitoringIncharged = ""
                        Me._MonitoringSolved = True
                    End If
                    dtrDRMonitoring.Close()
                    conDRMonitoring.Close()
                Catch ex As Exception
                    conDRMonitoring.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRMonitoring_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp
            Me._ItemStamp = System.Guid.NewGuid.ToString
            Me._IsNew = True
            Me._IsDeleted = False
            Me._DRNumber = ""
            Me._DRElementNumber = 0
            Me._MonitoringNumber = 0
            Me._MonitoringType = "I"
            Me._MonitoringDetails = ""
            Me._MonitoringIncharged = ""
            Me._MonitoringSolved = True
            Me._ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Inserts this record only if no row with its stamp exists yet: returns 1 when the row is
    ''' inserted, -1 when the stamp already exists, -4 when there is no connection string, and 0
    ''' after an exception.
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Integer
        If Me._ConnectionString <> "" Then
            Dim conString As String = Me._ConnectionString
            Dim conDRMonitoring As New Data.SqlClient.SqlConnection(conString)
            Dim cmdText As String = "SELECT * FROM DRMonitoring WHERE DRM_ItemStamp=@DRM_ItemStamp"
            Dim cmdDRMonitoring As New Data.SqlClient.SqlCommand(cmdText, conDRMonitoring)
            cmdDRMonitoring.Parameters.AddWithValue("@DRM_ItemStamp", Me._ItemStamp)
            Try
                conDRMonitoring.Open()
                Dim dtrDRMonitoring As Data.SqlClient.SqlDataReader
                dtrDRMonitoring = cmdDRMonitoring.ExecuteReader
                If Not dtrDRMonitoring.Read Then
                    ' The reader must be closed before another command runs on the same
                    ' connection, because SqlClient allows one open reader per connection unless
                    ' multiple active result sets are enabled.
                    dtrDRMonitoring.Close()
                    ' The INSERT names no columns, so the table's column order must match these
                    ' nine parameters exactly.
                    cmdText = "INSERT INTO DRMonitoring VALUES (@DRM_ItemStamp, @DRM_IsDeleted, @DRM_DRNumber, @DRM_DRElementNumber, @DRM_MonitoringNumber, @DRM_MonitoringType, @DRM_MonitoringDetails, @DRM_MonitoringIncharged, @DRM_MonitoringSolved)"
                    Dim cmdDRMonitoringIns As New Data.SqlClient.SqlCommand(cmdText, conDRMonitoring)
                    cmdDRMonitoringIns.Parameters.AddWithValue("@DRM_ItemStamp", Me._ItemStamp)
                    cmdDRMonitoringIns.Parameters.AddWithValue("@DRM_IsDeleted", Me._IsDeleted)
                    cmdDRMonitoringIns.Parameters.AddWithValue("@DRM_DRNumber", Me._DRNumber)
                    cmdDRMonitoringIns.Parameters.AddWithValue("@DRM_DRElementNumber", Me._DRElementNumber)
                    cmdDRMonitoringIns.Parameters.AddWithValue("@DRM_MonitoringNumber", Me._MonitoringNumber)
                    cmdDRMonitoringIns.Parameters.AddWithValue("@DRM_MonitoringType", Me._MonitoringType)
                    cmdDRMonitoringIns.Parameters.AddWithValue("@DRM_MonitoringDetails", Me._MonitoringDetails)
                    cmdDRMonitoringIns.Parameters.AddWithValue("@DRM_MonitoringIncharged", Me._MonitoringIncharged)
                    cmdDRMonitoringIns.Parameters.AddWithValue("@DRM_MonitoringSolved", Me._MonitoringSolved)
                    Dim intResult = cmdDRMonitoringIns.ExecuteNonQuery
                    ' IsNew is cleared only when exactly one row was written.
                    If intResult = 1 Then
                        Me._IsNew = False
                    End If

                    conDRMonitoring.Close()
                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)
                    Return intResult
                Else
                    dtrDRMonitoring.Close()
                    conDRMonitoring.Close()
                    ' The stamp already exists, so nothing is inserted and the log entry gets
                    ' error -1.
                    Me.ExportLogger.Synchronized = "Err"
                    Me.ExportLogger.SyncError = -1
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)
                    Return -1
                End If
            Catch ex As Exception
                ' This path has no Return, so the function ends with the Integer default 0 after
                ' logging the exception text.
                conDRMonitoring.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRMonitoring_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.ExportLogger.Synchronized = "Err"
                Me.ExportLogger.SyncError = ex.Message
                Me.ExportLogger.SyncFileName = SyncFileName
                Me.ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Rewrites every data column except DRM_IsDeleted for an existing row: returns the affected
    ''' row count, -2 when no row has this stamp, -4 without a connection string, and 0 after an
    ''' exception.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer
        If Me._ConnectionString <> "" Then
            Dim conString As String = Me._ConnectionString
            Dim conDRMonitoring As New Data.SqlClient.SqlConnection(conString)
            Dim cmdText As String = "SELECT * FROM DRMonitoring WHERE DRM_ItemStamp=@DRM_ItemStamp"
            Dim cmdDRMonitoring As New Data.SqlClient.SqlCommand(cmdText, conDRMonitoring)
            cmdDRMonitoring.Parameters.AddWithValue("@DRM_ItemStamp", Me._ItemStamp)
            Try
                conDRMonitoring.Open()
                Dim dtrDRMonitoring As Data.SqlClient.SqlDataReader
                dtrDRMonitoring = cmdDRMonitoring.ExecuteReader
                If dtrDRMonitoring.Read Then
                    dtrDRMonitoring.Close()
                    ' DRM_ItemStamp is set to the same value the WHERE clause matches, so the key
                    ' never changes; deletion state is written only by UpdateDelete and
                    ' UpdateUnDelete.
                    cmdText = "UPDATE DRMonitoring SET DRM_ItemStamp=@DRM_ItemStamp, DRM_DRNumber=@DRM_DRNumber, DRM_DRElementNumber=@DRM_DRElementNumber, DRM_MonitoringNumber=@DRM_MonitoringNumber, DRM_MonitoringType=@DRM_MonitoringType, DRM_MonitoringDetails=@DRM_MonitoringDetails, DRM_MonitoringIncharged=@DRM_MonitoringIncharged, DRM_MonitoringSolved=@DRM_MonitoringSolved WHERE DRM_ItemStamp=@DRM_ItemStamp"
                    Dim cmdDRMonitoringUpd As New Data.SqlClient.SqlCommand(cmdText, conDRMonitoring)
                    cmdDRMonitoringUpd.Parameters.AddWithValue("@DRM_ItemStamp", Me._ItemStamp)
                    cmdDRMonitoringUpd.Parameters.AddWithValue("@DRM_DRNumber", Me._DRNumber)
                    cmdDRMonitoringUpd.Parameters.AddWithValue("@DRM_DRElementNumber", Me._DRElementNumber)
                    cmdDRMonitoringUpd.Parameters.AddWithValue("@DRM_MonitoringNumber", Me._MonitoringNumber)
                    cmdDRMonitoringUpd.Parameters.AddWithValue("@DRM_MonitoringType", Me._MonitoringType)
                    cmdDRMonitoringUpd.Parameters.AddWithValue("@DRM_MonitoringDetails", Me._MonitoringDetails)
                    cmdDRMonitoringUpd.Parameters.AddWithValue("@DRM_MonitoringIncharged", Me._MonitoringIncharged)
                    cmdDRMonitoringUpd.Parameters.AddWithValue("@DRM_MonitoringSolved", Me._MonitoringSolved)
                    ' Normally 1; a row removed between the SELECT and the UPDATE gives 0, which
                    ' is still logged as "Y" and returned.
                    Dim intResult = cmdDRMonitoringUpd.ExecuteNonQuery
                    If intResult = 1 Then
                        Me._IsNew = False
                    End If
                    conDRMonitoring.Close()
                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)
                    Return intResult
                Else
                    dtrDRMonitoring.Close()
                    conDRMonitoring.Close()
                    ' No row exists to edit, so the log entry gets error -2 and UpdateNew must be
                    ' used instead.
                    Me.ExportLogger.Synchronized = "Err"
                    Me.ExportLogger.SyncError = -2
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)
                    Return -2
                End If
            Catch ex As Exception
                conDRMonitoring.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRMonitoring_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.ExportLogger.Synchronized = "Err"
                Me.ExportLogger.SyncError = ex.Message
                Me.ExportLogger.SyncFileName = SyncFileName
                Me.ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Marks the row as deleted by setting DRM_IsDeleted without removing it: returns the affected
    ''' row count, -3 when the stamp is not found, -4 without a connection string, and 0 after an
    ''' exception.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer
        If Me._ConnectionString <> "" Then
            Dim conString As String = Me._ConnectionString
            Dim conDRMonitoring As New Data.SqlClient.SqlConnection(conString)
            Dim cmdText As String = "SELECT * FROM DRMonitoring WHERE DRM_ItemStamp=@DRM_ItemStamp"
            Dim cmdDRMonitoring As New Data.SqlClient.SqlCommand(cmdText, conDRMonitoring)
            cmdDRMonitoring.Parameters.AddWithValue("@DRM_ItemStamp", Me._ItemStamp)
            Try
                conDRMonitoring.Open()
                Dim dtrDRMonitoring As Data.SqlClient.SqlDataReader
                dtrDRMonitoring = cmdDRMonitoring.ExecuteReader
                If dtrDRMonitoring.Read Then
                    dtrDRMonitoring.Close()
                    cmdText = "UPDATE DRMonitoring SET DRM_IsDeleted=@DRM_IsDeleted WHERE DRM_ItemStamp=@DRM_ItemStamp"
                    Dim cmdDRMonitoringUpd As New Data.SqlClient.SqlCommand(cmdText, conDRMonitoring)
                    ' The flag is set in memory once the UPDATE has run, so it reads True even when
                    ' no row is changed.
                    cmdDRMonitoringUpd.Parameters.AddWithValue("@DRM_ItemStamp", Me._ItemStamp)
                    ' The literal True is sent here instead of the field's value, unlike
                    ' UpdateUnDelete.
                    cmdDRMonitoringUpd.Parameters.AddWithValue("@DRM_IsDeleted", True)
                    Dim intResult = cmdDRMonitoringUpd.ExecuteNonQuery
                    Me._IsDeleted = True
                    If intResult = 1 Then
                        Me._IsNew = False
                    End If
                    conDRMonitoring.Close()
                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)
                    Return intResult
                Else
                    dtrDRMonitoring.Close()
                    conDRMonitoring.Close()
                    ' -3 is shared with UpdateUnDelete, so the code alone does not show which of
                    ' the two failed.
                    Me.ExportLogger.Synchronized = "Err"
                    Me.ExportLogger.SyncError = -3
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)
                    Return -3
                End If
            Catch ex As Exception
                conDRMonitoring.Close()
                ' As in the other methods, the exception text goes both to a message box and to
                ' SyncError, and the function returns 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRMonitoring_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.ExportLogger.Synchronized = "Err"
                Me.ExportLogger.SyncError = ex.Message
                Me.ExportLogger.SyncFileName = SyncFileName
                Me.ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Reverses UpdateDelete by writing DRM_IsDeleted = False for an existing row, with the same
    ''' return codes: row count, -3, -4, or 0.
    ''' </summary>
    Public Function UpdateUnDelete(SyncFileName As String) As Integer
        If Me._ConnectionString <> "" Then
            Dim conString As String = Me._ConnectionString
            Dim conDRMonitoring As New Data.SqlClient.SqlConnection(conString)
            Dim cmdText As String = "SELECT * FROM DRMonitoring WHERE DRM_ItemStamp=@DRM_ItemStamp"
            Dim cmdDRMonitoring As New Data.SqlClient.SqlCommand(cmdText, conDRMonitoring)
            cmdDRMonitoring.Parameters.AddWithValue("@DRM_ItemStamp", Me._ItemStamp)
            Try
                conDRMonitoring.Open()
                Dim dtrDRMonitoring As Data.SqlClient.SqlDataReader
                dtrDRMonitoring = cmdDRMonitoring.ExecuteReader
                If dtrDRMonitoring.Read Then
                    dtrDRMonitoring.Close()
                    cmdText = "UPDATE DRMonitoring SET DRM_IsDeleted=@DRM_IsDeleted WHERE DRM_ItemStamp=@DRM_ItemStamp"
                    Dim cmdDRMonitoringUpd As New Data.SqlClient.SqlCommand(cmdText, conDRMonitoring)
                    ' The field is cleared before the UPDATE runs, so it reads False even if
                    ' ExecuteNonQuery then throws.
                    Me._IsDeleted = False
                    cmdDRMonitoringUpd.Parameters.AddWithValue("@DRM_ItemStamp", Me._ItemStamp)
                    cmdDRMonitoringUpd.Parameters.AddWithValue("@DRM_IsDeleted", Me._IsDeleted)
                    Dim intResult = cmdDRMonitoringUpd.ExecuteNonQuery
                    If intResult = 1 Then
                        Me._IsNew = False
                    End If
                    conDRMonitoring.Close()
                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)
                    Return intResult
                Else
                    dtrDRMonitoring.Close()
                    conDRMonitoring.Close()
                    ' The stamp is not found, so the log entry gets -3, the same code UpdateDelete
                    ' uses.
                    Me.ExportLogger.Synchronized = "Err"
                    Me.ExportLogger.SyncError = -3
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)
                    Return -3
                End If
            Catch ex As Exception
                conDRMonitoring.Close()
                ' On failure the log gets the exception text, and the function falls through to
                ' return 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRMonitoring_UpdateUndelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.ExportLogger.Synchronized = "Err"
                Me.ExportLogger.SyncError = ex.Message
                Me.ExportLogger.SyncFileName = SyncFileName
                Me.ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Only sets disposedValue; neither branch releases ExportLogger or anything else.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
        End If
        disposedValue = True
    End Sub

    ''' <summary>
    ''' Standard IDisposable entry point; GC.SuppressFinalize has no finalizer to skip because the
    ''' class declares none.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
