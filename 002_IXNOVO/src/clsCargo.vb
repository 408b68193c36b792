' Represents one row of the Cargoes table and moves it between the object and the database. Each
' instance carries its own connection string. The loading constructor and Load fill the properties
' from the row with a given ItemStamp, and the three Update functions write them back, each
' opening and closing its own connection. UpdateNew inserts only when no row has the same
' CargoName, UpdateEdit rewrites an existing row, and UpdateDelete sets the soft-delete flag
' instead of removing the row. Successful writes can be followed by a clsExportLogger entry tagged
' with an operation letter, and database errors are shown in a message box rather than thrown.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Public Class clsCargo
    Implements IDisposable
    ''' <summary>
    ''' ItemStamp is the row key used by every query except the name check in UpdateNew; new
    ''' instances get a fresh GUID string.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property CargoName As String
    Public Property CargoUnit As String
    Public Property Comments As String
    Public Property Refers As Boolean
    ''' <summary>
    ''' IsDeleted mirrors the soft-delete column, and only UpdateDelete writes it back to the table.
    ''' </summary>
    Public Property IsDeleted As Boolean
    ''' <summary>
    ''' When ConnectionString is empty, the load paths skip the database and the Update functions
    ''' return -4.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Creates a blank cargo with a new GUID key, ready to be filled in and saved with UpdateNew.
    ''' </summary>
    Public Sub New(VesselConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _CargoName = ""
        _CargoUnit = ""
        _Comments = ""
        _Refers = False
        _IsDeleted = False
        _ConnectionString = VesselConnectionString
    End Sub
    ''' <summary>
    ''' Creates a new cargo with the given name and a freshly generated GUID key; the other fields
    ''' start empty or False.
    ''' </summary>
    Public Sub New(CargoName As String, VesselConnectionString As String, ItemStamp As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _CargoName = CargoName
        _CargoUnit = ""
        _Comments = ""
        _Refers = False
        _IsDeleted = False
        _ConnectionString = VesselConnectionString
    End Sub
    ''' <summary>
    ''' Loads an existing cargo by key. An empty ItemStamp gives a blank cargo with a new GUID, as
    ''' the first constructor does. With an empty connection string only ItemStamp and
    ''' ConnectionString are set, and the text properties stay Nothing.
    ''' </summary>
    Public Sub New(ItemStamp As String, VesselConnectionString As String, Optional IsFromExport As Boolean = False)

        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            If ConnectionString <> "" Then
                Dim ConnStr As String = _ConnectionString
                Dim Conn As SqlConnection = New SqlConnection(ConnStr)
                Dim SQLStr As String = "SELECT * FROM Cargoes WHERE ItemStamp=@ItemStamp"
                Dim Cmd As SqlCommand = New SqlCommand(SQLStr, Conn)
                Cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    Conn.Open()
                    Dim rdr As SqlDataReader = Cmd.ExecuteReader()
                    ' Each nullable column maps to "" or False, so callers never see DBNull in
                    ' these properties.
                    If rdr.Read Then
                        If rdr.Item("CargoName") Is DBNull.Value Then
                            _CargoName = ""
                        Else
                            _CargoName = rdr.Item("CargoName").ToString()
                        End If
                        If rdr.Item("CargoUnit") Is DBNull.Value Then
                            _CargoUnit = ""
                        Else
                            _CargoUnit = rdr.Item("CargoUnit").ToString()
                        End If
                        If rdr.Item("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = rdr.Item("Comments").ToString()
                        End If
                        If rdr.Item("Refers") Is DBNull.Value Then
                            _Refers = False
                        Else
                            ' The column value is converted implicitly to Boolean, as is IsDeleted
                            ' below.
                            _Refers = rdr.Item("Refers")
                        End If
                        If rdr.Item("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = rdr.Item("IsDeleted")
                        End If
                    Else
                        ' No row has this key, so the object keeps the requested ItemStamp but its
                        ' fields are cleared; a later UpdateEdit on it would return -2.
                        _CargoName = ""
                        _CargoUnit = ""
                        _Comments = ""
                        _Refers = False
                        _IsDeleted = False
                        _ConnectionString = VesselConnectionString
                    End If
                    rdr.Close()
                    Conn.Close()
                Catch ex As Exception
                    ' Errors while opening or reading are reported to the user and swallowed, and
                    ' the object keeps whatever fields were set before the failure.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Closing an already closed connection is harmless, so this covers both the
                    ' normal and the failing path.
                    Conn.Close()
                End Try
            End If
        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _CargoName = ""
            _CargoUnit = ""
            _Comments = ""
            _Refers = False
            _IsDeleted = False
            _ConnectionString = VesselConnectionString
        End If
    End Sub
    ''' <summary>
    ''' Repeats the loading constructor's steps on an existing instance. Unlike the constructor, an
    ''' empty connection string with a non-empty key leaves the previous field values in place.
    ''' </summary>
    Public Sub Load(ItemStamp As String, VesselConnectionString As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            If ConnectionString <> "" Then
                Dim ConnStr As String = _ConnectionString
                Dim Conn As SqlConnection = New SqlConnection(ConnStr)
                Dim SQLStr As String = "SELECT * FROM Cargoes WHERE ItemStamp = @ItemStamp"
                Dim Cmd As SqlCommand = New SqlCommand(SQLStr, Conn)
                Cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    Conn.Open()
                    Dim rdr As SqlDataReader = Cmd.ExecuteReader()
                    If rdr.Read Then
                        If rdr.Item("CargoName") Is DBNull.Value Then
                            _CargoName = ""
                        Else
                            _CargoName = rdr.Item("CargoName").ToString()
                        End If
                        If rdr.Item("CargoUnit") Is DBNull.Value Then
                            _CargoUnit = ""
                        Else
                            _CargoUnit = rdr.Item("CargoUnit").ToString()
                        End If
                        If rdr.Item("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = rdr.Item("Comments").ToString()
                        End If
                        If rdr.Item("Refers") Is DBNull.Value Then
                            _Refers = False
                        Else
                            _Refers = rdr.Item("Refers")
                        End If
                        If rdr.Item("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = rdr.Item("IsDeleted")
                        End If
                    Else
                        _CargoName = ""
                        _CargoUnit = ""
                        _Comments = ""
                        _Refers = False
                        _IsDeleted = False
                        _ConnectionString = VesselConnectionString
                    End If
                    rdr.Close()
                    Conn.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Conn.Close()
                End Try
            End If
        Else
            ' An empty key resets the instance to a new blank cargo with a fresh GUID.
            _ItemStamp = System.Guid.NewGuid.ToString
            _CargoName = ""
            _CargoUnit = ""
            _Comments = ""
            _Refers = False
            _IsDeleted = False
            _ConnectionString = VesselConnectionString
        End If
    End Sub
    ''' <summary>
    ''' Returns the number of inserted rows on success, -1 when a row with the same CargoName
    ''' already exists, and -4 when ConnectionString is empty. After a reported exception the
    ''' function ends without a Return and so yields 0. For example, saving "Wheat" while any
    ''' "Wheat" row exists, even a soft-deleted one, returns -1 and writes nothing.
    ''' </summary>
    Public Function UpdateNew(ByVal DBSystem As String, Optional IsToExport As Boolean = True) As Integer
        If ConnectionString <> "" Then
            Dim ConnStr As String = ConnectionString
            Dim Conn As SqlConnection = New SqlConnection(ConnStr)

            Dim SQLStr As String = "SELECT * FROM Cargoes WHERE CargoName = @CargoName"
            Dim Cmd As SqlCommand = New SqlCommand(SQLStr, Conn)
            Cmd.Parameters.AddWithValue("@CargoName", _CargoName)
            Try
                Conn.Open()
                Dim rdr As SqlDataReader = Cmd.ExecuteReader
                If rdr.Read() = False Then
                    ' The reader must be closed before another command can run on the same
                    ' connection.
                    rdr.Close()
                    ' A VALUES list without column names depends on the table's columns being in
                    ' exactly this order.
                    SQLStr = "INSERT INTO Cargoes VALUES (@ItemStamp, @CargoName, @CargoUnit, @Comments, @Refers, @IsDeleted)"
                    Dim CmdC As SqlCommand = New SqlCommand(SQLStr, Conn)
                    CmdC.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    CmdC.Parameters.AddWithValue("@CargoName", _CargoName)
                    CmdC.Parameters.AddWithValue("@CargoUnit", _CargoUnit)
                    CmdC.Parameters.AddWithValue("@Comments", _Comments)
                    CmdC.Parameters.AddWithValue("@Refers", _Refers)
                    CmdC.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    Dim ret As Integer = CmdC.ExecuteNonQuery
                    Conn.Close()
                    ' The logger runs only after the connection is closed and only when IsToExport
                    ' is true; it receives the new key and the letter "N".
                    If IsToExport Then
                        Dim Logger As New clsExportLogger("_clsExCargo", _ItemStamp, "N", DBSystem, ConnectionString)
                        Logger.UpdateNewEntry(False)
                    End If
                    Return ret
                Else
                    rdr.Close()
                    Conn.Close()
                    Return -1
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Conn.Close()
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Returns the number of rows updated, -2 when no row has this ItemStamp, -4 when
    ''' ConnectionString is empty, and 0 after a reported exception.
    ''' </summary>
    Public Function UpdateEdit(ByVal DBSystem As String, Optional IsToExport As Boolean = True) As Integer
        If ConnectionString <> "" Then
            Dim ConnStr As String = ConnectionString
            Dim Conn As SqlConnection = New SqlConnection(ConnStr)

            Dim SQLStr As String = "SELECT * FROM Cargoes WHERE ItemStamp = @ItemStamp"
            Dim Cmd As SqlCommand = New SqlCommand(SQLStr, Conn)
            Cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                Conn.Open()
                Dim rdr As SqlDataReader = Cmd.ExecuteReader
                If rdr.Read() = True Then
                    rdr.Close()
                    ' IsDeleted is not in the SET list, so an edit never changes the deleted
                    ' state; ItemStamp is simply set to its own value.
                    SQLStr = "UPDATE Cargoes SET ItemStamp=@ItemStamp, CargoName=@CargoName, CargoUnit=@CargoUnit, Comments=@Comments, Refers=@Refers WHERE ItemStamp=@ItemStamp"
                    Dim CmdC As SqlCommand = New SqlCommand(SQLStr, Conn)
                    CmdC.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    CmdC.Parameters.AddWithValue("@CargoName", _CargoName)
                    CmdC.Parameters.AddWithValue("@CargoUnit", _CargoUnit)
                    CmdC.Parameters.AddWithValue("@Comments", _Comments)
                    CmdC.Parameters.AddWithValue("@Refers", _Refers)
                    Dim ret As Integer = CmdC.ExecuteNonQuery
                    Conn.Close()
                    If IsToExport Then
                        ' The logger entry for an edit uses the letter "E" and, as in UpdateNew,
                        ' is written only when IsToExport is true.
                        Dim Logger As New clsExportLogger("_clsExCargo", _ItemStamp, "E", DBSystem, ConnectionString)
                        Logger.UpdateNewEntry(False)
                    End If
                    Return ret
                Else
                    rdr.Close()
                    Conn.Close()
                    Return -2
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Conn.Close()
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Soft-deletes the row: it stays in the table with IsDeleted set to True, which keeps it out
    ''' of clsCargoes. Returns the number of rows updated, -3 when no row matches, -4 when
    ''' ConnectionString is empty, and 0 after a reported exception.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim ConnStr As String = ConnectionString
            Dim Conn As SqlConnection = New SqlConnection(ConnStr)

            Dim SQLStr As String = "SELECT * FROM Cargoes WHERE ItemStamp = @ItemStamp"
            Dim Cmd As SqlCommand = New SqlCommand(SQLStr, Conn)
            Cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                Conn.Open()
                Dim rdr As SqlDataReader = Cmd.ExecuteReader
                If rdr.Read() = True Then
                    rdr.Close()

                    'DELETE
                    SQLStr = "UPDATE Cargoes SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    Dim CmdC As SqlCommand = New SqlCommand(SQLStr, Conn)
                    ' The in-memory flag is set before the write, so it stays True even if
                    ' ExecuteNonQuery then throws.
                    _IsDeleted = True
                    CmdC.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    CmdC.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    Dim ret As Integer = CmdC.ExecuteNonQuery
                    Conn.Close()
                    ' Unlike the other updates, this always logs. It takes DBSystem from
                    ' frmZALVINIA.ZALVINIA rather than from a parameter and passes SyncFileName
                    ' and IsFromExport on to the logger.
                    Dim Logger As New clsExportLogger("_clsExCargo", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString,, SyncFileName)
                    Logger.UpdateNewEntry(IsFromExport)
                    Return ret
                Else
                    rdr.Close()
                    Conn.Close()
                    Return -3
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Conn.Close()
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Each method opens and closes its own connection, so no connection is held between calls and
    ''' disposing only records the flag.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(disposing:=True)
        GC.SuppressFinalize(Me)
    End Sub
    Private disposedValue As Boolean = False
End Class
