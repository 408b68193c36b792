''' <summary>
''' Holds one row of the MAAdvancedReports table as a set of properties and writes changes to it,
''' recording the outcome of each write through the ExportLogger. A constructor either starts a new
''' report under a fresh GUID stamp or loads an existing row by its stamp; UpdateNew, UpdateEdit or
''' UpdateDelete then applies an insert, a field update or a soft delete. Every write method returns
''' the affected row count on success or a negative code on a handled failure: -1 duplicate active
''' title, -2 and -3 missing row, -4 empty connection string. Before returning, each sets the
''' logger's Synchronized, SyncFileName and, on failure, SyncError, then calls
''' UpdateEditEntry(False). If an exception is caught, a message box shows it and the function ends
''' without a Return, so it yields the Integer default 0.
''' </summary>
Public Class _clsExMAAdvancedReport
    Implements IDisposable


    Public Property ExportLoggerItemStamp As String
    ''' <summary>
    ''' Key of the row, matched against MAD_ItemStamp by every query except UpdateNew's title check;
    ''' it is a new GUID string whenever no existing stamp is given.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property IsDeleted As Boolean
    Public Property AdvancedReportTitle As String
    Public Property AdvancedReportDescription As String
    Public Property AdvancedReportFile As String
    Public Property AdvancedReportType As String
    Public Property AdvancedReportXml As String
    ''' <summary>
    ''' True when the object was not filled from a database row, either because it was built fresh
    ''' or because the requested stamp matched nothing.
    ''' </summary>
    Public Property IsNew As Boolean
    ''' <summary>
    ''' An empty value, or Nothing, which VB compares equal to "", skips all database work: the
    ''' constructor loads nothing and each Update method returns -4.
    ''' </summary>
    Public Property ConnectionString As String

    ''' <summary>
    ''' Built in both constructors from the same stamp and connection string, so each log entry
    ''' follows this object's export stamp.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Starts a report that has no row yet, using defaults identical to those the second
    ''' constructor applies when its stamp is empty or not found.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString

        _IsDeleted = False
        _IsNew = True
        _AdvancedReportTitle = ""
        _AdvancedReportDescription = ""
        _AdvancedReportFile = ""
        _AdvancedReportType = "Internal"
        _AdvancedReportXml = ""
    End Sub

    ''' <summary>
    ''' Loads the row whose MAD_ItemStamp equals ItemStamp; for example, a stamp with no matching
    ''' row keeps that stamp but gets the new-report defaults, so a later UpdateNew inserts under
    ''' the caller's stamp rather than a fresh GUID.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' Nothing also counts as "" here, so a missing stamp takes the Else branch and gets a new
        ' GUID.
        If (ItemStamp <> "") Then
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp
            Me._ItemStamp = ItemStamp
            Me._ConnectionString = VesselConnectionString

            ' With a non-empty stamp but an empty connection string, nothing below runs and the
            ' other fields keep their type defaults: IsNew and IsDeleted are False and the report
            ' strings are Nothing, not "".
            If (Me.ConnectionString = "") = False Then
                Dim ConnectionString As String = Me.ConnectionString

                Dim cn As New SqlClient.SqlConnection(ConnectionString)
                Dim SQL As String
                SQL = "SELECT * FROM MAAdvancedReports WHERE MAD_ItemStamp=@MAD_ItemStamp"
                Dim cmd As New SqlClient.SqlCommand(SQL, cn)
                cmd.Parameters.AddWithValue("@MAD_ItemStamp", Me._ItemStamp)
                Try
                    cn.Open()
                    Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    If dr.Read Then
                        ' Each column is read with its own DBNull check, so a partly empty row
                        ' still gives "" strings, IsDeleted False and type "Internal".
                        If (dr.Item("MAD_IsDeleted") Is DBNull.Value) Then
                            Me._IsDeleted = False
                        Else
                            ' The column value is converted to Boolean implicitly on assignment.
                            Me._IsDeleted = dr.Item("MAD_IsDeleted")
                        End If
                        Me._IsNew = False
                        If (dr.Item("MAD_AdvancedReportTitle") Is DBNull.Value) Then
                            Me._AdvancedReportTitle = ""
                        Else
                            Me._AdvancedReportTitle = dr.Item("MAD_AdvancedReportTitle").ToString
                        End If
                        If (dr.Item("MAD_AdvancedReportFile") Is DBNull.Value) Then
                            Me._AdvancedReportFile = ""
                        Else
                            Me._AdvancedReportFile = dr.Item("MAD_AdvancedReportFile").ToString
                        End If
                        If (dr.Item("MAD_AdvancedReportDescription") Is DBNull.Value) Then
                            Me._AdvancedReportDescription = ""
                        Else
                            Me._AdvancedReportDescription = dr.Item("MAD_AdvancedReportDescription").ToString
                        End If
                        If (dr.Item("MAD_AdvancedReportType") Is DBNull.Value) Then
                            Me._AdvancedReportType = "Internal"
                        Else
                            Me._AdvancedReportType = dr.Item("MAD_AdvancedReportType").ToString
                        End If
                        If (dr.Item("MAD_AdvancedReportXml") Is DBNull.Value) Then
                            Me._AdvancedReportXml = ""
                        Else
                            Me._AdvancedReportXml = dr.Item("MAD_AdvancedReportXml").ToString
                        End If
                    Else
                        Me._ConnectionString = VesselConnectionString

                        Me._IsDeleted = False
                        Me._IsNew = True
                        Me._AdvancedReportTitle = ""
                        Me._AdvancedReportDescription = ""
                        Me._AdvancedReportFile = ""
                        Me._AdvancedReportType = "Internal"
                        Me._AdvancedReportXml = ""
                    End If
                    dr.Close()
                    cn.Close()
                Catch ex As Exception
                    ' If opening or reading fails, the fields set before the failure stay as they
                    ' are and the rest keep their type defaults; the error is only shown, not
                    ' rethrown.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAAdvancedReport_New_2", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    cn.Close()
                End Try
            End If
        Else
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp
            Me._ItemStamp = Guid.NewGuid.ToString
            Me._ConnectionString = VesselConnectionString

            Me._IsDeleted = False
            Me._IsNew = True
            Me._AdvancedReportTitle = ""
            Me._AdvancedReportDescription = ""
            Me._AdvancedReportFile = ""
            Me._AdvancedReportType = "Internal"
            Me._AdvancedReportXml = ""
        End If
    End Sub

    ''' <summary>
    ''' Inserts this report only when no active row already uses the same title; the ItemStamp is
    ''' not checked for duplicates.
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Integer
        If (Me.ConnectionString = "") = False Then
            Dim ConnectionString As String = Me.ConnectionString

            Dim cn As New SqlClient.SqlConnection(ConnectionString)
            Dim SQL As String
            ' Soft-deleted rows are excluded, so a deleted report's title can be reused by a new
            ' one.
            SQL = "SELECT * FROM MAAdvancedReports WHERE MAD_AdvancedReportTitle=@MAD_AdvancedReportTitle AND MAD_IsDeleted='False'"
            Dim cmd As New SqlClient.SqlCommand(SQL, cn)
            cmd.Parameters.AddWithValue("@MAD_AdvancedReportTitle", Me._AdvancedReportTitle)
            Try
                cn.Open()
                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                ' The reader must be closed before the insert, because the insert runs a second
                ' command on the same open connection.
                If Not dr.Read Then
                    dr.Close()
                    ' The insert lists no column names, so the parameter order must match the
                    ' table's column order: stamp, deleted flag, title, file, description, type,
                    ' XML.
                    SQL = "INSERT INTO MAAdvancedReports VALUES (@MAD_ItemStamp, @MAD_IsDeleted, @MAD_AdvancedReportTitle, @MAD_AdvancedReportFile, @MAD_AdvancedReportDescription, @MAD_AdvancedReportType, @MAD_AdvancedReportXml)"
                    Dim cmd4 As New SqlClient.SqlCommand(SQL, cn)
                    cmd4.Parameters.AddWithValue("@MAD_ItemStamp", Me._ItemStamp)
                    cmd4.Parameters.AddWithValue("@MAD_IsDeleted", Me._IsDeleted)
                    cmd4.Parameters.AddWithValue("@MAD_AdvancedReportTitle", Me._AdvancedReportTitle)
                    cmd4.Parameters.AddWithValue("@MAD_AdvancedReportFile", Me._AdvancedReportFile)
                    cmd4.Parameters.AddWithValue("@MAD_AdvancedReportDescription", Me._AdvancedReportDescription)
                    cmd4.Parameters.AddWithValue("@MAD_AdvancedReportType", Me._AdvancedReportType)
                    cmd4.Parameters.AddWithValue("@MAD_AdvancedReportXml", Me._AdvancedReportXml)
                    ' The returned count is what the caller receives on success, normally 1.
                    Dim noofrowsupdated As Integer = cmd4.ExecuteNonQuery
                    cn.Close()

                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return noofrowsupdated
                Else
                    dr.Close()
                    cn.Close()

                    ' For example, adding a report titled like an existing active one writes
                    ' nothing, logs Synchronized "Err" with SyncError -1, and returns -1.
                    Me.ExportLogger.Synchronized = "Err"
                    Me.ExportLogger.SyncError = -1
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return -1
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAAdvancedReport_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Closing a connection that the branches above have already closed is allowed, so
                ' this runs harmlessly on every path.
                cn.Close()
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
    ''' Overwrites the stored fields of the row with this ItemStamp; it requires the row to exist
    ''' and never inserts one.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer
        If (Me.ConnectionString = "") = False Then
            Dim ConnectionString As String = Me.ConnectionString

            Dim cn As New SqlClient.SqlConnection(ConnectionString)
            Dim SQL As String
            SQL = "SELECT * FROM MAAdvancedReports WHERE MAD_ItemStamp=@MAD_ItemStamp"
            Dim cmd As New SqlClient.SqlCommand(SQL, cn)
            cmd.Parameters.AddWithValue("@MAD_ItemStamp", Me._ItemStamp)
            Try
                cn.Open()
                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                If dr.Read Then
                    dr.Close()
                    ' MAD_IsDeleted is not written here, so editing a soft-deleted report leaves
                    ' it deleted. Setting MAD_ItemStamp to its own value leaves the key unchanged.
                    SQL = "UPDATE MAAdvancedReports SET MAD_ItemStamp=@MAD_ItemStamp, MAD_AdvancedReportTitle=@MAD_AdvancedReportTitle, MAD_AdvancedReportFile=@MAD_AdvancedReportFile, MAD_AdvancedReportDescription=@MAD_AdvancedReportDescription, MAD_AdvancedReportType=@MAD_AdvancedReportType, MAD_AdvancedReportXml=@MAD_AdvancedReportXml WHERE MAD_ItemStamp=@MAD_ItemStamp"
                    Dim cmd4 As New SqlClient.SqlCommand(SQL, cn)
                    cmd4.Parameters.AddWithValue("@MAD_ItemStamp", Me._ItemStamp)
                    cmd4.Parameters.AddWithValue("@MAD_AdvancedReportTitle", Me._AdvancedReportTitle)
                    cmd4.Parameters.AddWithValue("@MAD_AdvancedReportFile", Me._AdvancedReportFile)
                    cmd4.Parameters.AddWithValue("@MAD_AdvancedReportDescription", Me._AdvancedReportDescription)
                    cmd4.Parameters.AddWithValue("@MAD_AdvancedReportType", Me._AdvancedReportType)
                    cmd4.Parameters.AddWithValue("@MAD_AdvancedReportXml", Me._AdvancedReportXml)
                    Dim noofrowsupdated As Integer = cmd4.ExecuteNonQuery
                    cn.Close()

                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return noofrowsupdated
                Else
                    dr.Close()
                    cn.Close()

                    Me.ExportLogger.Synchronized = "Err"
                    ' A stamp with no row, such as a report that was never inserted, gives
                    ' SyncError -2 and return value -2.
                    Me.ExportLogger.SyncError = -2
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return -2
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAAdvancedReport_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                cn.Close()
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
    ''' Marks the row as deleted instead of removing it, so later loads and edits by stamp still
    ''' find it, while UpdateNew's title check ignores it.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer
        If (Me.ConnectionString = "") = False Then
            Dim ConnectionString As String = Me.ConnectionString

            Dim cn As New SqlClient.SqlConnection(ConnectionString)
            Dim SQL As String
            SQL = "SELECT * FROM MAAdvancedReports WHERE MAD_ItemStamp=@MAD_ItemStamp"
            Dim cmd As New SqlClient.SqlCommand(SQL, cn)
            cmd.Parameters.AddWithValue("@MAD_ItemStamp", Me._ItemStamp)
            Try
                cn.Open()
                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                If dr.Read Then
                    dr.Close()
                    SQL = "UPDATE MAAdvancedReports SET MAD_IsDeleted=@MAD_IsDeleted WHERE MAD_ItemStamp=@MAD_ItemStamp"
                    Dim cmd4 As New SqlClient.SqlCommand(SQL, cn)
                    ' The in-memory flag is set before the command runs, so it reads True even if
                    ' the update then throws.
                    Me._IsDeleted = True
                    cmd4.Parameters.AddWithValue("@MAD_ItemStamp", Me._ItemStamp)
                    cmd4.Parameters.AddWithValue("@MAD_IsDeleted", Me._IsDeleted)
                    Dim noofrowsupdated As Integer = cmd4.ExecuteNonQuery
                    cn.Close()

                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return noofrowsupdated
                Else
                    dr.Close()
                    cn.Close()

                    Me.ExportLogger.Synchronized = "Err"
                    ' A stamp with no row gives SyncError -3 and return value -3; IsDeleted keeps
                    ' its previous value in that case.
                    Me.ExportLogger.SyncError = -3
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return -3
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAAdvancedReport_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                cn.Close()
            End Try
        Else
            Me.ExportLogger.Synchronized = "Err"
            ' The same -4 code and log entry as in the other two Update methods mark an empty
            ' connection string.
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Dispose(True) has already set disposedValue, so a second Dispose call changes nothing.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
