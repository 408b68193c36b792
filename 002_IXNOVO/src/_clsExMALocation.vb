' Holds one row of the MALocations table and writes it to a vessel database, recording each
' outcome through an export logger. A constructor either starts a blank record with a new GUID
' stamp or loads an existing row by its stamp. The caller then sets the properties and calls
' UpdateNew, UpdateEdit or UpdateDelete with the name of the sync file being processed. Each of
' these opens its own connection, checks for a matching row first, writes only if that check
' passes, then sets fields on the shared ExportLogger and calls UpdateEditEntry(False).
' Non-negative results are row counts from ExecuteNonQuery; -1 to -4 are codes that are also
' stored in SyncError.
Imports System.Data.SqlClient

Public Class _clsExMALocation : Implements IDisposable
    ''' <summary>
    ''' Passed unchanged to the logger in each constructor; it is not used when writing the location
    ''' row.
    ''' </summary>
    Public Property ExportLoggerItemStamp As String
    ''' <summary>
    ''' Key of the row in MALocations; UpdateEdit and UpdateDelete find the row by this value, and
    ''' UpdateNew inserts it as the new row's stamp.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property IsDeleted As Boolean
    Public Property LocationTitle As String
    Public Property GeneralDepartment As String
    Public Property LocationIncharged As String
    Public Property LocationDescription As String
    ''' <summary>
    ''' When empty, every Update method returns -4 without touching the database, and the loading
    ''' constructor skips its query.
    ''' </summary>
    Public Property ConnectionString As String

    ''' <summary>
    ''' Built by both constructors from the same stamp and connection string, so each Update method
    ''' can set its sync fields and call UpdateEditEntry without a null check.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Always assigns a fresh GUID stamp and empty text fields, with no database access, so the
    ''' object suits UpdateNew.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, VesselConnectionString As String)

        ExportLogger = New IXNOVO.clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString

        _IsDeleted = False
        _LocationTitle = ""
        _GeneralDepartment = ""
        _LocationIncharged = ""
        _LocationDescription = ""

    End Sub

    ''' <summary>
    ''' Loads the row whose MAL_ItemStamp equals ItemStamp; an empty ItemStamp falls through to the
    ''' same blank setup as the first constructor.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, VesselConnectionString As String)

        ExportLogger = New IXNOVO.clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        If Not ItemStamp = "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' With a stamp but an empty connection string, nothing is loaded or reset, so the text
            ' properties keep their type default of Nothing rather than "".
            If Not VesselConnectionString = "" Then
                Dim sccn As New SqlConnection(_ConnectionString)
                Dim sccm As New SqlCommand
                sccm.CommandText = "SELECT * FROM MALocations WHERE MAL_ItemStamp=@MAL_ItemStamp"
                sccm.Connection = sccn
                sccm.Parameters.AddWithValue("@MAL_ItemStamp", _ItemStamp)
                Try
                    sccn.Open()
                    Dim sccr As SqlDataReader = sccm.ExecuteReader
                    ' Only the first matching row is read; each column below maps DBNull to False
                    ' or "" so callers never see DBNull.
                    If sccr.Read = True Then
                        If sccr.Item("MAL_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = sccr.Item("MAL_IsDeleted")
                        End If
                        If sccr.Item("MAL_LocationTitle") Is DBNull.Value Then
                            _LocationTitle = ""
                        Else
                            _LocationTitle = sccr.Item("MAL_LocationTitle").ToString
                        End If
                        If sccr.Item("MAL_GeneralDepartment") Is DBNull.Value Then
                            _GeneralDepartment = ""
                        Else
                            _GeneralDepartment = sccr.Item("MAL_GeneralDepartment").ToString
                        End If
                        If sccr.Item("MAL_LocationIncharged") Is DBNull.Value Then
                            _LocationIncharged = ""
                        Else
                            _LocationIncharged = sccr.Item("MAL_LocationIncharged").ToString
                        End If
                        If sccr.Item("MAL_LocationDescription") Is DBNull.Value Then
                            _LocationDescription = ""
                        Else
                            _LocationDescription = sccr.Item("MAL_LocationDescription").ToString
                        End If
                    Else
                        ' No row matched, but the given stamp is kept, so a later UpdateNew would
                        ' insert a row under that stamp.
                        _ConnectionString = VesselConnectionString
                        _IsDeleted = False
                        _LocationTitle = ""
                        _GeneralDepartment = ""
                        _LocationIncharged = ""
                        _LocationDescription = ""
                    End If
                    sccr.Close()
                    sccn.Close()
                Catch ex As Exception
                    ' Any failure in opening or reading is shown to the user, and the text fields
                    ' are cleared; IsDeleted keeps whatever value it held when the error struck.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMALocation_New", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop)
                    _LocationTitle = ""
                    _GeneralDepartment = ""
                    _LocationIncharged = ""
                    _LocationDescription = ""
                Finally
                    ' Runs even after the Close calls above; closing an already closed
                    ' SqlConnection does not throw.
                    sccn.Close()
                End Try
            End If
        Else
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = Guid.NewGuid.ToString
            _ConnectionString = VesselConnectionString

            _IsDeleted = False
            _LocationTitle = ""
            _GeneralDepartment = ""
            _LocationIncharged = ""
            _LocationDescription = ""
        End If

    End Sub

    ''' <summary>
    ''' Inserts the record only if no row has the same LocationTitle, so duplicates are judged by
    ''' title, not by stamp. For example, if a row titled "Store A" exists under any stamp, another
    ''' "Store A" returns -1 and is logged as an error.
    ''' </summary>
    Function UpdateNew(SyncFileName As String) As Integer
        If Not ConnectionString = "" Then
            Dim sccn As New SqlConnection(ConnectionString)
            Dim sccm As New SqlCommand
            sccm.CommandText = "SELECT * FROM MALocations WHERE MAL_LocationTitle=@MAL_LocationTitle"
            sccm.Connection = sccn
            sccm.Parameters.AddWithValue("@MAL_LocationTitle", _LocationTitle)
            Try
                sccn.Open()
                Dim sccr As SqlDataReader = sccm.ExecuteReader
                If sccr.Read = False Then
                    ' The reader must be closed before the same connection runs another command,
                    ' because a connection without multiple active result sets allows only one
                    ' open reader.
                    sccr.Close()
                    Dim sccmInsert As New SqlCommand
                    ' No column list is given, so the values must follow the table's column order:
                    ' stamp, IsDeleted, title, department, in-charge, description.
                    sccmInsert.CommandText = "INSERT INTO MALocations VALUES (@MAL_ItemStamp, @MAL_IsDeleted, @MAL_LocationTitle, @MAL_GeneralDepartment, @MAL_LocationIncharged, @MAL_LocationDescription)"
                    sccmInsert.Connection = sccn
                    sccmInsert.Parameters.AddWithValue("@MAL_ItemStamp", _ItemStamp)
                    sccmInsert.Parameters.AddWithValue("@MAL_IsDeleted", _IsDeleted)
                    sccmInsert.Parameters.AddWithValue("@MAL_LocationTitle", _LocationTitle)
                    sccmInsert.Parameters.AddWithValue("@MAL_GeneralDepartment", _GeneralDepartment)
                    sccmInsert.Parameters.AddWithValue("@MAL_LocationIncharged", _LocationIncharged)
                    sccmInsert.Parameters.AddWithValue("@MAL_LocationDescription", _LocationDescription)
                    Dim sccResult As Integer
                    sccResult = sccmInsert.ExecuteNonQuery()
                    sccn.Close()
                    'Log
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    ' sccResult is the ExecuteNonQuery count, normally 1 for a single-row insert.
                    Return sccResult
                Else
                    sccr.Close()
                    sccn.Close()
                    'Log
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -1
                End If
            Catch ex As Exception
                ' On an exception the logger is not updated, and because no Return runs, the
                ' function returns the Integer default of 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMALocation_UpdateNew", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop)
            Finally
                sccn.Close()
            End Try
        Else
            'Log
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Rewrites the text columns of the row that has this object's stamp; returns -2 if no such row
    ''' exists.
    ''' </summary>
    Function UpdateEdit(SyncFileName As String) As Integer
        If Not ConnectionString = "" Then
            Dim sccn As New SqlConnection(ConnectionString)
            Dim sccm As New SqlCommand
            sccm.CommandText = "SELECT * FROM MALocations WHERE MAL_ItemStamp=@MAL_ItemStamp"
            sccm.Connection = sccn
            sccm.Parameters.AddWithValue("@MAL_ItemStamp", _ItemStamp)
            Try
                sccn.Open()
                Dim sccr As SqlDataReader = sccm.ExecuteReader
                If sccr.Read = True Then
                    sccr.Close()
                    Dim sccmUpdate As New SqlCommand
                    ' MAL_ItemStamp is set to its own value, and MAL_IsDeleted is not written, so
                    ' an edit never changes the deleted flag; only UpdateDelete sets it.
                    sccmUpdate.CommandText = "UPDATE MALocations SET MAL_ItemStamp=@MAL_ItemStamp, MAL_LocationTitle=@MAL_LocationTitle, MAL_GeneralDepartment=@MAL_GeneralDepartment, MAL_LocationIncharged=@MAL_LocationIncharged, MAL_LocationDescription=@MAL_LocationDescription WHERE MAL_ItemStamp=@MAL_ItemStamp"
                    sccmUpdate.Connection = sccn
                    sccmUpdate.Parameters.AddWithValue("@MAL_ItemStamp", _ItemStamp)
                    sccmUpdate.Parameters.AddWithValue("@MAL_LocationTitle", _LocationTitle)
                    sccmUpdate.Parameters.AddWithValue("@MAL_GeneralDepartment", _GeneralDepartment)
                    sccmUpdate.Parameters.AddWithValue("@MAL_LocationIncharged", _LocationIncharged)
                    sccmUpdate.Parameters.AddWithValue("@MAL_LocationDescription", _LocationDescription)
                    Dim sccResult As Integer
                    sccResult = sccmUpdate.ExecuteNonQuery()
                    sccn.Close()
                    'Log
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return sccResult
                Else
                    sccr.Close()
                    sccn.Close()
                    'Log
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -2
                End If
            Catch ex As Exception
                ' As in UpdateNew, a failure here skips the logger and returns 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMALocation_UpdateEdit", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop)
            Finally
                sccn.Close()
            End Try
        Else
            'Log
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Marks the row as deleted by setting MAL_IsDeleted rather than removing it, so the row still
    ''' exists for UpdateEdit and for the title check in UpdateNew.
    ''' </summary>
    Function UpdateDelete(SyncFileName As String) As Integer
        If Not ConnectionString = "" Then
            Dim sccn As New SqlConnection(ConnectionString)
            Dim sccm As New SqlCommand
            sccm.CommandText = "SELECT * FROM MALocations WHERE MAL_ItemStamp=@MAL_ItemStamp"
            sccm.Connection = sccn
            sccm.Parameters.AddWithValue("@MAL_ItemStamp", _ItemStamp)
            Try
                sccn.Open()
                Dim sccr As SqlDataReader = sccm.ExecuteReader
                If sccr.Read = True Then
                    sccr.Close()
                    Dim sccmDelete As New SqlCommand
                    sccmDelete.CommandText = "UPDATE MALocations SET MAL_IsDeleted=@MAL_IsDeleted WHERE MAL_ItemStamp=@MAL_ItemStamp"
                    sccmDelete.Connection = sccn
                    ' The object's own flag is set before the write runs, so it stays True even if
                    ' ExecuteNonQuery then fails.
                    _IsDeleted = True
                    sccmDelete.Parameters.AddWithValue("@MAL_ItemStamp", _ItemStamp)
                    sccmDelete.Parameters.AddWithValue("@MAL_IsDeleted", _IsDeleted)
                    Dim sccResult As Integer
                    sccResult = sccmDelete.ExecuteNonQuery()
                    sccn.Close()
                    'Log
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return sccResult
                Else
                    sccr.Close()
                    sccn.Close()
                    'Log
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -3
                End If
            Catch ex As Exception
                ' A failure here also skips the logger and returns 0, since no Return statement
                ' runs.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMALocation_UpdateDelete", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop)
            Finally
                sccn.Close()
            End Try
        Else
            'Log
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            ' -4 is shared by all three Update methods and always means the connection string was
            ' empty.
            Return -4
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set on the first Dispose call so any later calls have no effect.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The disposing branch is empty; every connection is opened and closed inside the Update
        ' methods or the constructor, so there is nothing held here to release.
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
        ' Tells the runtime not to run a finalizer for this object once Dispose has been called.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
