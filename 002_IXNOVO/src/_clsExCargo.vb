' Mirrors one row of the Cargoes table, keyed by ItemStamp, and applies imported changes to that
' row in a vessel database. A constructor either loads an existing row by ItemStamp or starts a
' blank record with a new GUID. The caller then sets the properties and calls UpdateNew,
' UpdateEdit or UpdateDelete. Each of these first checks whether the row exists and writes only
' when the result fits the operation. It then reports the outcome, tagged with the sync file name,
' through the ExportLogger built in the constructor, and returns a row count or a negative code
' naming the failed precondition.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class _clsExCargo
    Implements IDisposable

    ''' <summary>
    ''' Auto-implemented properties. The rest of the class reads and writes their backing fields,
    ''' such as _ItemStamp, directly, which has the same effect as going through the property.
    ''' </summary>
    Public Property ExportLoggerItemStamp As String
    Public Property ItemStamp As String
    Public Property CargoName As String
    Public Property CargoUnit As String
    Public Property Comments As String
    Public Property Refers As Boolean
    Public Property IsDeleted As Boolean
    Public Property ConnectionString As String

    ''' <summary>
    ''' Created in each constructor with the same stamp and connection string. Each Update method
    ''' sets Synchronized, SyncFileName and, on failure, SyncError, then calls
    ''' UpdateEditEntry(False) to record the result.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Starts a record that is not yet in the database. A new GUID string becomes the key and every
    ''' data field gets an empty or False default, ready for UpdateNew.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        Me._ExportLoggerItemStamp = ExportLoggerItemStamp

        Me._ItemStamp = Guid.NewGuid.ToString
        Me._CargoName = ""
        Me._CargoUnit = ""
        Me._Comments = ""
        Me._Refers = False
        Me._IsDeleted = False
        Me._ConnectionString = VesselConnectionString
    End Sub

    ''' <summary>
    ''' An empty ItemStamp behaves like the two-argument constructor. A non-empty one is kept as the
    ''' key even when no row matches, so UpdateNew can later insert under that same stamp.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        If ItemStamp <> "" Then
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp

            Me._ItemStamp = ItemStamp
            Me._ConnectionString = VesselConnectionString

            ' Tests the property assigned just above. With an empty connection string nothing is
            ' read, and CargoName, CargoUnit and Comments keep their default Nothing rather than
            ' empty strings.
            If ConnectionString <> "" Then
                Dim connStr As String
                connStr = _ConnectionString
                Dim conn As New SqlConnection(connStr)
                Dim sSQL As String
                sSQL = "SELECT * FROM Cargoes WHERE ItemStamp=@ItemStamp"
                Dim cmd As New SqlCommand(sSQL, conn)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    conn.Open()
                    Dim rdr As SqlDataReader = cmd.ExecuteReader()

                    ' Only the first matching row is read. Each NULL column maps to an empty
                    ' string or False.
                    If rdr.Read Then
                        If rdr.Item("CargoName") Is DBNull.Value Then
                            _CargoName = ""
                        Else
                            _CargoName = rdr.Item("CargoName").ToString
                        End If
                        If rdr.Item("CargoUnit") Is DBNull.Value Then
                            _CargoUnit = ""
                        Else
                            _CargoUnit = rdr.Item("CargoUnit").ToString
                        End If
                        If rdr.Item("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = rdr.Item("Comments").ToString
                        End If
                        If rdr.Item("Refers") Is DBNull.Value Then
                            _Refers = False
                        Else
                            _Refers = CType(rdr.Item("Refers"), Boolean)
                        End If
                        If rdr.Item("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CType(rdr.Item("IsDeleted"), Boolean)
                        End If
                    Else
                        ' No row has this stamp, so the fields are reset to defaults while the
                        ' given ItemStamp is kept.
                        _CargoName = ""
                        _CargoUnit = ""
                        _Comments = ""
                        _Refers = False
                        _IsDeleted = False
                        _ConnectionString = VesselConnectionString
                    End If

                    rdr.Close()
                    conn.Close()
                Catch ex As Exception
                    ' The error is shown to the user and swallowed, so the object is still
                    ' constructed with whatever fields were set before the failure.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExCargo_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    conn.Close()
                End Try
            End If
        Else
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp

            Me._ItemStamp = Guid.NewGuid.ToString
            Me._CargoName = ""
            Me._CargoUnit = ""
            Me._Comments = ""
            Me._Refers = False
            Me._IsDeleted = False
            Me._ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Inserts the record only if no row with this ItemStamp exists. Returns the insert's affected
    ''' row count, -1 when the row already exists, and -4 for an empty connection string. After a
    ''' caught exception the logger is not updated and the function ends without a Return, so VB
    ''' yields 0.
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Integer
        If ConnectionString <> "" Then
            Dim connStr As String
            connStr = ConnectionString
            Dim conn As New SqlConnection(connStr)
            Dim sSQL As String
            sSQL = "SELECT * FROM Cargoes WHERE ItemStamp = @ItemStamp"
            Dim cmd As New SqlCommand(sSQL, conn)
            cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                conn.Open()
                Dim rdr As SqlDataReader = cmd.ExecuteReader()


                ' The reader is closed before the insert command runs on the same connection,
                ' because a connection allows only one open reader by default.
                If Not rdr.Read Then
                    rdr.Close()
                    ' The VALUES list names no columns, so Cargoes must have exactly six columns
                    ' in this order: ItemStamp, CargoName, CargoUnit, Comments, Refers, IsDeleted.
                    sSQL = "INSERT INTO Cargoes VALUES" &
                                                 " (@ItemStamp, @CargoName, @CargoUnit, @Comments, @Refers, @IsDeleted)"
                    Dim Inscmd As New SqlCommand(sSQL, conn)

                    Inscmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    Inscmd.Parameters.AddWithValue("@CargoName", _CargoName)
                    Inscmd.Parameters.AddWithValue("@CargoUnit", _CargoUnit)
                    Inscmd.Parameters.AddWithValue("@Comments", _Comments)
                    Inscmd.Parameters.AddWithValue("@Refers", _Refers)
                    Inscmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)

                    Dim insRes As Integer
                    insRes = Inscmd.ExecuteNonQuery()
                    conn.Close()

                    ' The record is logged as synchronized only after ExecuteNonQuery has
                    ' returned. The connection is already closed at this point.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return insRes
                Else
                    rdr.Close()
                    conn.Close()
                    ' Duplicate stamp: nothing is written, and the logger records error code -1
                    ' with the file name.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -1
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExCargo_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                conn.Close()
            End Try
        Else
            ' Code -4 is used by all three Update methods when the connection string is empty; no
            ' database access is attempted.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites the existing row's name, unit, comments and Refers flag. Returns the affected row
    ''' count, -2 when no row has this ItemStamp, -4 for an empty connection string, and 0 after a
    ''' caught exception, as in UpdateNew.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer
        If ConnectionString <> "" Then
            Dim connStr As String
            connStr = ConnectionString
            Dim conn As New SqlConnection(connStr)
            Dim sSQL As String
            sSQL = "SELECT * FROM Cargoes WHERE ItemStamp = @ItemStamp"
            Dim cmd As New SqlCommand(sSQL, conn)
            cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                conn.Open()
                Dim rdr As SqlDataReader = cmd.ExecuteReader()


                If rdr.Read Then
                    rdr.Close()
                    ' IsDeleted is not in the SET list, so an edit never changes the deleted flag.
                    ' Setting ItemStamp to the value it is matched on leaves the key unchanged.
                    sSQL = "UPDATE Cargoes SET ItemStamp=@ItemStamp, CargoName=@CargoName, CargoUnit=@CargoUnit, Comments=@Comments, Refers=@Refers WHERE ItemStamp=@ItemStamp"
                    Dim Inscmd As New SqlCommand(sSQL, conn)

                    Inscmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    Inscmd.Parameters.AddWithValue("@CargoName", _CargoName)
                    Inscmd.Parameters.AddWithValue("@CargoUnit", _CargoUnit)
                    Inscmd.Parameters.AddWithValue("@Comments", _Comments)
                    Inscmd.Parameters.AddWithValue("@Refers", _Refers)

                    Dim insRes As Integer
                    insRes = Inscmd.ExecuteNonQuery()
                    conn.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return insRes
                Else
                    rdr.Close()
                    conn.Close()
                    ' Editing a missing row gives error -2 rather than an insert; creating rows is
                    ' left to UpdateNew.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -2
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExCargo_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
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
    ''' Soft delete: the row stays and only IsDeleted becomes True. Returns the affected row count,
    ''' -3 when the row is missing, -4 for an empty connection string, and 0 after a caught
    ''' exception.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer
        If ConnectionString <> "" Then
            Dim connStr As String
            connStr = ConnectionString
            Dim conn As New SqlConnection(connStr)
            Dim sSQL As String
            sSQL = "SELECT * FROM Cargoes WHERE ItemStamp = @ItemStamp"
            Dim cmd As New SqlCommand(sSQL, conn)
            cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                conn.Open()
                Dim rdr As SqlDataReader = cmd.ExecuteReader()

                If rdr.Read Then
                    rdr.Close()
                    sSQL = "UPDATE Cargoes SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    Dim Delcmd As New SqlCommand(sSQL, conn)
                    ' The in-memory flag is set before the command runs, so it stays True even if
                    ' ExecuteNonQuery then throws.
                    _IsDeleted = True
                    Delcmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    Delcmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)

                    Dim delRes As Integer
                    delRes = Delcmd.ExecuteNonQuery()
                    conn.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return delRes
                Else
                    rdr.Close()
                    conn.Close()
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -3
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExCargo_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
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

#Region "IDisposable Support"
    ''' <summary>
    ''' This flag is the only disposal state. The class holds no open connection between calls,
    ''' because each method opens and closes its own.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The block is empty, so Dispose releases nothing, and ExportLogger is not disposed here.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
