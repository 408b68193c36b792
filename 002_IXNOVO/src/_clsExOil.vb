' Keeps one row of the Oils table in memory and writes changes back to it. One connection string
' serves both the Oils queries and the export logger. A constructor either starts a blank oil
' under a fresh GUID stamp or loads the row with a given stamp. UpdateNew, UpdateEdit and
' UpdateDelete each read the table first to pick a branch and return a status code. On their
' normal and not-found paths they set Synchronized, SyncFileName and SyncError as needed before
' UpdateEditEntry(False) writes the entry. After an exception they only show a message box, write
' no log entry and return 0.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports VOYAGER

Public Class _clsExOil
    Implements IDisposable

#Region "Property assignment"

    Public Property ExportLoggerItemStamp As String
    ''' <summary>
    ''' GUID string identifying the row. UpdateNew inserts under this stamp as it stands, and
    ''' UpdateEdit and UpdateDelete find the row by it.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' UpdateNew treats any row with this name as a duplicate, including a soft-deleted one.
    ''' </summary>
    Public Property OilName As String
    Public Property OilDescription As String
    Public Property Refers As Boolean
    Public Property OilGroup As String
    Public Property IsDeleted As Boolean
    ''' <summary>
    ''' Used for both the logger and the Oils table; an empty value makes each Update method return
    ''' -4 without querying.
    ''' </summary>
    Public Property ConnectionString As String

#End Region

    ''' <summary>
    ''' Built by each constructor from the same connection string as the Oils queries. The Update
    ''' methods set its sync fields and then write one entry with UpdateEditEntry(False).
    ''' </summary>
    Public ExportLogger As clsExportLogger

#Region "Initial processing"

    ''' <summary>
    ''' Starts an oil with no row yet, giving it a new GUID stamp and blank fields so UpdateNew can
    ''' insert it.
    ''' </summary>
    Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _ItemStamp = Guid.NewGuid.ToString()

        _OilName = ""
        _OilDescription = ""
        _Refers = False
        _OilGroup = ""
        _IsDeleted = False

        _ConnectionString = VesselConnectionString

    End Sub

    ''' <summary>
    ''' Loads an oil by stamp, and an empty stamp gives the same blank state as the first
    ''' constructor. With a stamp but no connection string, the text properties stay Nothing rather
    ''' than empty.
    ''' </summary>
    Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' ConnectionString reads the field just assigned, so here it equals the
            ' VesselConnectionString argument.
            If ConnectionString <> "" Then
                Dim conn As SqlConnection
                Dim sql As String
                Dim cmd As SqlCommand
                Dim dataread As SqlDataReader

                conn = New SqlConnection(_ConnectionString)
                ' No deleted-flag filter, so soft-deleted oils load too.
                sql = "SELECT * FROM Oils WHERE ItemStamp=@ItemStamp"
                cmd = New SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    conn.Open()
                    dataread = cmd.ExecuteReader
                    If dataread.Read Then
                        ' DBNull maps to an empty string or False, so later insert and update
                        ' parameters never carry DBNull.
                        If dataread.Item("OilName") Is DBNull.Value Then
                            _OilName = ""
                        Else
                            _OilName = dataread.Item("OilName").ToString
                        End If
                        If dataread.Item("OilDescription") Is DBNull.Value Then
                            _OilDescription = ""
                        Else
                            _OilDescription = dataread.Item("OilDescription").ToString
                        End If
                        If dataread.Item("Refers") Is DBNull.Value Then
                            _Refers = False
                        Else
                            _Refers = dataread.Item("Refers")
                        End If
                        If dataread.Item("OilGroup") Is DBNull.Value Then
                            _OilGroup = ""
                        Else
                            _OilGroup = dataread.Item("OilGroup").ToString
                        End If
                        If dataread.Item("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = dataread.Item("IsDeleted")
                        End If
                    Else
                        ' No row has this stamp, so the fields go blank while the given stamp is
                        ' kept; UpdateEdit and UpdateDelete would then return -2 and -3.
                        _OilName = ""
                        _OilDescription = ""
                        _Refers = False
                        _OilGroup = ""
                        _IsDeleted = False

                        _ConnectionString = VesselConnectionString
                    End If
                    dataread.Close()
                    conn.Close()
                Catch ex As Exception
                    ' The error is shown, not rethrown, so the object is still built with whatever
                    ' fields were read before it.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExOil_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    conn.Close()
                End Try
            End If
        Else
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = Guid.NewGuid.ToString()
            _OilName = ""
            _OilDescription = ""
            _Refers = False
            _OilGroup = ""
            _IsDeleted = False

            _ConnectionString = VesselConnectionString
        End If

    End Sub

#End Region

#Region "Recordset manipulation"

    Public Function UpdateNew(SyncFileName As String) As Integer
        ' 1 - Success
        ' -1 - Error: Record already exists
        ' -4 - Error: No connection string

        If ConnectionString <> "" Then
            Dim conn As SqlConnection
            Dim sql As String
            Dim cmd As SqlCommand
            Dim dataread As SqlDataReader

            conn = New SqlConnection(ConnectionString)
            ' Unlike the unit class there is no deleted-flag filter, so any existing row with this
            ' name, live or soft-deleted, leads to -1.
            sql = "SELECT * FROM Oils WHERE OilName=@OilName"
            cmd = New SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@OilName", _OilName)
            Try
                conn.Open()
                dataread = cmd.ExecuteReader
                If Not dataread.Read Then
                    dataread.Close()

                    ' No column list is given, so the values follow the table's column order:
                    ' stamp, name, description, Refers, group, deleted flag.
                    sql = "INSERT INTO Oils VALUES (@ItemStamp, @OilName, @OilDescription, @Refers, @OilGroup, @IsDeleted)"
                    Dim cmdInsert As New SqlCommand(sql, conn)
                    ' The constructor's stamp is inserted unchanged, so ItemStamp already names
                    ' the new row when this returns.
                    cmdInsert.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cmdInsert.Parameters.AddWithValue("@OilName", _OilName)
                    cmdInsert.Parameters.AddWithValue("@OilDescription", _OilDescription)
                    cmdInsert.Parameters.AddWithValue("@Refers", _Refers)
                    cmdInsert.Parameters.AddWithValue("@OilGroup", _OilGroup)
                    cmdInsert.Parameters.AddWithValue("@IsDeleted", _IsDeleted)

                    Dim retValue As Integer = cmdInsert.ExecuteNonQuery()
                    conn.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    ' Returns ExecuteNonQuery's affected row count, 1 for this single-row insert.
                    Return retValue
                Else
                    conn.Close()

                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -1
                End If
            Catch ex As Exception
                ' No Return on this path, so the function yields 0, and no log entry is written
                ' for the failure.
                XtraMessageBox.Show(ex.Message.ToString, "_clsExOil_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                conn.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function

    Public Function UpdateEdit(SyncFileName As String) As Integer
        ' 1 - Success
        ' -2 - Error: Record not available for editing
        ' -4 - Error: No connection string

        If ConnectionString <> "" Then
            Dim conn As SqlConnection
            Dim sql As String
            Dim cmd As SqlCommand
            Dim dataread As SqlDataReader

            conn = New SqlConnection(ConnectionString)
            sql = "SELECT * FROM Oils WHERE ItemStamp=@ItemStamp"
            cmd = New SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                conn.Open()
                dataread = cmd.ExecuteReader
                If dataread.Read Then
                    dataread.Close()
                    ' IsDeleted is not in the SET list, so editing never changes the deleted
                    ' state; the stamp is written back to itself.
                    sql = "UPDATE Oils SET ItemStamp=@ItemStamp, OilName=@OilName, OilDescription=@OilDescription, Refers=@Refers, OilGroup=@OilGroup " &
                          "WHERE ItemStamp=@ItemStamp"
                    Dim cmdUpdate As New SqlCommand(sql, conn)
                    cmdUpdate.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@OilName", _OilName)
                    cmdUpdate.Parameters.AddWithValue("@OilDescription", _OilDescription)
                    cmdUpdate.Parameters.AddWithValue("@Refers", _Refers)
                    cmdUpdate.Parameters.AddWithValue("@OilGroup", _OilGroup)

                    Dim retValue As Integer = cmdUpdate.ExecuteNonQuery()
                    conn.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    ' Affected row count for the row just found by stamp, which may be a
                    ' soft-deleted one.
                    Return retValue
                Else
                    conn.Close()

                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -2
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExOil_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                conn.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft-deletes by stamp. The row remains in Oils with IsDeleted True, and it still blocks a
    ''' new oil with the same name in UpdateNew.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer
        ' 1 - Success
        ' -3 - Error: No record found for deleting
        ' -4 - Error: No connection string

        If ConnectionString <> "" Then
            Dim conn As SqlConnection
            Dim sql As String
            Dim cmd As SqlCommand
            Dim dataread As SqlDataReader

            conn = New SqlConnection(ConnectionString)
            sql = "SELECT * FROM Oils WHERE ItemStamp=@ItemStamp"
            cmd = New SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                conn.Open()
                dataread = cmd.ExecuteReader
                If dataread.Read Then
                    dataread.Close()

                    sql = "UPDATE Oils SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    Dim cmdDelete As New SqlCommand(sql, conn)
                    ' The flag is set before the command runs, so it stays True in memory even if
                    ' the update throws.
                    _IsDeleted = True
                    cmdDelete.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cmdDelete.Parameters.AddWithValue("@IsDeleted", _IsDeleted)

                    Dim retValue As Integer = cmdDelete.ExecuteNonQuery()
                    conn.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return retValue
                Else
                    conn.Close()

                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -3
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExOil_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                conn.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function

#End Region

#Region "IDisposable Support"
    ' To detect redundant calls
    Private disposedValue As Boolean = False

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Connections are opened and closed inside each method, so there is nothing to release and
        ' only the flag is set.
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
