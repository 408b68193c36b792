' Holds one row of the Fuels table, keyed by a GUID string in ItemStamp, and moves it between
' memory and the SQL Server database named by ConnectionString. The constructors either start a
' fresh record with a new GUID or read an existing row. The two Load overloads re-read a row into
' the same instance, by ItemStamp or by FuelName. UpdateNew inserts the row, while UpdateEdit and
' UpdateEditWithoutExport update it; each first checks whether the row exists and returns a
' negative code when that check fails. UpdateNew and UpdateEdit also record the change through
' clsExportLogger, so ConnectionString must be set before any database call.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class clsFuel
    Implements IDisposable
    ''' <summary>
    ''' Row key in the Fuels table; new instances get a GUID string, and the insert and update
    ''' methods use it to find the row.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property FuelName As String
    ''' <summary>
    ''' Each Refers flag is stored in a column of the same name and falls back to False when that
    ''' column is NULL.
    ''' </summary>
    Public Property MERefers As Boolean
    Public Property AERefers As Boolean
    Public Property BoilerRefers As Boolean
    Public Property IncineratorRefers As Boolean
    Public Property OtherRefers As Boolean
    ''' <summary>
    ''' Stored in column Fuels_CoalCoeficient; it becomes 0 when that column is NULL, absent or
    ''' unreadable.
    ''' </summary>
    Public Property CF As Single
    ''' <summary>
    ''' Every database method tests this for an empty string first; when it is empty it does
    ''' nothing, or returns -4.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Starts an unsaved record with a new GUID, an empty name, all flags False and CF 0; nothing
    ''' is read or written until UpdateNew is called.
    ''' </summary>
    Public Sub New(VesselConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _FuelName = ""
        _MERefers = False
        _AERefers = False
        _BoilerRefers = False
        _IncineratorRefers = False
        _OtherRefers = False
        _CF = 0
        ConnectionString = VesselConnectionString
    End Sub
    ''' <summary>
    ''' Builds an unsaved record with a chosen name and coefficient, as clsFuels does when seeding
    ''' an empty table; a fresh GUID becomes the key, so each instance inserts as a distinct row.
    ''' </summary>
    Public Sub New(FuelName As String, VesselConnectionString As String, ItemStamp As String, CF As Single)
        _ItemStamp = System.Guid.NewGuid.ToString
        Me.FuelName = FuelName
        _MERefers = False
        _AERefers = False
        _BoilerRefers = False
        _IncineratorRefers = False
        _OtherRefers = False
        Me.CF = CF
        Me.ConnectionString = VesselConnectionString
    End Sub
    ''' <summary>
    ''' Reads the row whose ItemStamp matches and fills the fields from its columns. An empty
    ''' ItemStamp starts a fresh record instead, as the first constructor does. With a non-empty
    ''' ItemStamp but an empty connection string, only ItemStamp and ConnectionString are set, and
    ''' the other properties keep their type defaults (Nothing for FuelName).
    ''' </summary>
    Public Sub New(ItemStamp As String, VesselConnectionString As String, Optional IsFromExport As Boolean = False)
        If ItemStamp <> "" Then
            Me._ItemStamp = ItemStamp
            ConnectionString = VesselConnectionString
            If ConnectionString <> "" Then
                Dim MyConnection As New SqlConnection(_ConnectionString)
                Dim sql As String = "SELECT * FROM Fuels WHERE ItemStamp=@ItemStamp"
                Dim MyCommand As New SqlCommand(sql, MyConnection)
                ' The key is sent as a query parameter rather than spliced into the SQL text.
                MyCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    MyConnection.Open()
                    Dim MyReader As SqlDataReader = MyCommand.ExecuteReader
                    ' Only the first matching row is read; any further rows with the same
                    ' ItemStamp are ignored.
                    If MyReader.Read Then
                        ' NULL columns map to defaults: FuelName to an empty string and each flag
                        ' to False.
                        If MyReader("FuelName") Is System.DBNull.Value Then
                            _FuelName = ""
                        Else
                            _FuelName = MyReader("FuelName").ToString
                        End If
                        If MyReader("MERefers") Is System.DBNull.Value Then
                            _MERefers = False
                        Else
                            _MERefers = MyReader("MERefers")
                        End If
                        If MyReader("AERefers") Is System.DBNull.Value Then
                            _AERefers = False
                        Else
                            _AERefers = MyReader("AERefers")
                        End If
                        If MyReader("BoilerRefers") Is System.DBNull.Value Then
                            _BoilerRefers = False
                        Else
                            _BoilerRefers = MyReader("BoilerRefers")
                        End If
                        If MyReader("IncineratorRefers") Is System.DBNull.Value Then
                            _IncineratorRefers = False
                        Else
                            _IncineratorRefers = MyReader("IncineratorRefers")
                        End If
                        If MyReader("OtherRefers") Is System.DBNull.Value Then
                            _OtherRefers = False
                        Else
                            _OtherRefers = MyReader("OtherRefers")
                        End If
                        ' The inner Try keeps a missing Fuels_CoalCoeficient column or an
                        ' unconvertible value from aborting the whole load; CF simply becomes 0,
                        ' and the fields already read above are kept.
                        Try
                            If MyReader("Fuels_CoalCoeficient") Is System.DBNull.Value Then
                                _CF = 0
                            Else
                                _CF = MyReader("Fuels_CoalCoeficient")
                            End If
                        Catch ex As Exception
                            _CF = 0
                        End Try
                    Else
                        ' No row has this ItemStamp, so the fields reset to defaults but ItemStamp
                        ' keeps the requested value; a later UpdateNew will insert a row under
                        ' that key.
                        _FuelName = ""
                        _MERefers = False
                        _AERefers = False
                        _BoilerRefers = False
                        _IncineratorRefers = False
                        _OtherRefers = False
                        _CF = 0
                        ConnectionString = VesselConnectionString
                    End If
                    ' The reader is closed before the connection; the Finally block below closes
                    ' the connection again on every path.
                    MyReader.Close()
                    MyConnection.Close()
                Catch ex As Exception
                    ' Any SQL or conversion failure is shown to the user and swallowed. Fields
                    ' assigned before the failure keep their new values, and the constructor still
                    ' completes.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Runs on both success and failure; calling Close on a SqlConnection that is
                    ' already closed has no effect.
                    MyConnection.Close()
                End Try
            End If
        Else
            ' An empty ItemStamp means a new record, so a fresh GUID is generated and every field
            ' is reset.
            _ItemStamp = System.Guid.NewGuid.ToString
            _FuelName = ""
            _MERefers = False
            _AERefers = False
            _BoilerRefers = False
            _IncineratorRefers = False
            _OtherRefers = False
            _CF = 0
            ConnectionString = VesselConnectionString
        End If
    End Sub
    ''' <summary>
    ''' Does the same lookup and defaulting as the ItemStamp constructor, but on an existing
    ''' instance, so it can re-read a row or switch the object to another one. Both the key and the
    ''' connection string are replaced by the arguments. If VesselConnectionString is empty, only
    ''' those two change and the other properties keep their earlier values.
    ''' </summary>
    Public Sub Load(ItemStamp As String, VesselConnectionString As String)
        If ItemStamp <> "" Then
            Me._ItemStamp = ItemStamp
            ConnectionString = VesselConnectionString
            If ConnectionString <> "" Then
                Dim MyConnection As New SqlConnection(ConnectionString)
                Dim sql As String = "SELECT * FROM Fuels WHERE ItemStamp=@ItemStamp"
                Dim MyCommand As New SqlCommand(sql, MyConnection)
                MyCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    MyConnection.Open()
                    Dim MyReader As SqlDataReader = MyCommand.ExecuteReader
                    ' The field mapping below is the same as in the ItemStamp constructor and in
                    ' Load(FuelName); a change to the column handling must be made in all three
                    ' places.
                    If MyReader.Read Then
                        If MyReader("FuelName") Is System.DBNull.Value Then
                            _FuelName = ""
                        Else
                            _FuelName = MyReader("FuelName").ToString
                        End If
                        If MyReader("MERefers") Is System.DBNull.Value Then
                            _MERefers = False
                        Else
                            _MERefers = MyReader("MERefers")
                        End If
                        If MyReader("AERefers") Is System.DBNull.Value Then
                            _AERefers = False
                        Else
                            _AERefers = MyReader("AERefers")
                        End If
                        If MyReader("BoilerRefers") Is System.DBNull.Value Then
                            _BoilerRefers = False
                        Else
                            _BoilerRefers = MyReader("BoilerRefers")
                        End If
                        If MyReader("IncineratorRefers") Is System.DBNull.Value Then
                            _IncineratorRefers = False
                        Else
                            _IncineratorRefers = MyReader("IncineratorRefers")
                        End If
                        If MyReader("OtherRefers") Is System.DBNull.Value Then
                            _OtherRefers = False
                        Else
                            _OtherRefers = MyReader("OtherRefers")
                        End If
                        Try
                            If MyReader("Fuels_CoalCoeficient") Is System.DBNull.Value Then
                                _CF = 0
                            Else
                                _CF = MyReader("Fuels_CoalCoeficient")
                            End If
                        Catch ex As Exception
                            _CF = 0
                        End Try
                    Else
                        ' No matching row: the fields from any earlier load are cleared, but the
                        ' requested ItemStamp is kept.
                        _FuelName = ""
                        _MERefers = False
                        _AERefers = False
                        _BoilerRefers = False
                        _IncineratorRefers = False
                        _OtherRefers = False
                        _CF = 0
                        ConnectionString = VesselConnectionString
                    End If
                    MyReader.Close()
                    MyConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    MyConnection.Close()
                End Try
            End If
        Else
            ' An empty ItemStamp turns the instance into a new unsaved record and discards
            ' everything loaded before.
            _ItemStamp = System.Guid.NewGuid.ToString
            _FuelName = ""
            _MERefers = False
            _AERefers = False
            _BoilerRefers = False
            _IncineratorRefers = False
            _OtherRefers = False
            _CF = 0
            ConnectionString = VesselConnectionString
        End If
    End Sub
    ''' <summary>
    ''' Looks a fuel up by name, using the ConnectionString already on the instance. It goes ahead
    ''' only when the current ItemStamp is non-empty, which holds after any constructor that
    ''' generated a GUID or after a successful load by ItemStamp. On a match, ItemStamp and the
    ''' other fields take the stored values; when several rows share the name, only the first one
    ''' returned is used.
    ''' </summary>
    Public Sub Load(FuelName As String)
        If ItemStamp <> "" Then
            Me._FuelName = FuelName
            If ConnectionString <> "" Then
                Dim MyConnection As New SqlConnection(ConnectionString)
                Dim sql As String = "SELECT * FROM Fuels WHERE FuelName=@FuelName"
                Dim MyCommand As New SqlCommand(sql, MyConnection)
                MyCommand.Parameters.AddWithValue("@FuelName", _FuelName)
                Try
                    MyConnection.Open()
                    Dim MyReader As SqlDataReader = MyCommand.ExecuteReader
                    If MyReader.Read Then
                        ' A NULL ItemStamp column gives an empty key, which the update methods
                        ' would then use to find the row.
                        If MyReader("ItemStamp") Is System.DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = MyReader("ItemStamp").ToString
                        End If
                        If MyReader("MERefers") Is System.DBNull.Value Then
                            _MERefers = False
                        Else
                            _MERefers = MyReader("MERefers")
                        End If
                        If MyReader("AERefers") Is System.DBNull.Value Then
                            _AERefers = False
                        Else
                            _AERefers = MyReader("AERefers")
                        End If
                        If MyReader("BoilerRefers") Is System.DBNull.Value Then
                            _BoilerRefers = False
                        Else
                            _BoilerRefers = MyReader("BoilerRefers")
                        End If
                        If MyReader("IncineratorRefers") Is System.DBNull.Value Then
                            _IncineratorRefers = False
                        Else
                            _IncineratorRefers = MyReader("IncineratorRefers")
                        End If
                        If MyReader("OtherRefers") Is System.DBNull.Value Then
                            _OtherRefers = False
                        Else
                            _OtherRefers = MyReader("OtherRefers")
                        End If
                        Try
                            If MyReader("Fuels_CoalCoeficient") Is System.DBNull.Value Then
                                _CF = 0
                            Else
                                _CF = MyReader("Fuels_CoalCoeficient")
                            End If
                        Catch ex As Exception
                            _CF = 0
                        End Try
                    Else
                        ' The name was not found, so a new GUID is assigned and the requested name
                        ' is kept. For example, Load("MGO") on a table without MGO leaves FuelName
                        ' "MGO" with a new key, ready for UpdateNew to insert.
                        _ItemStamp = System.Guid.NewGuid.ToString
                        _MERefers = False
                        _AERefers = False
                        _BoilerRefers = False
                        _IncineratorRefers = False
                        _OtherRefers = False
                        _CF = 0
                    End If
                    MyReader.Close()
                    MyConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    MyConnection.Close()
                End Try
            End If
        Else
            ' With an empty ItemStamp the requested name is also discarded, leaving a blank new
            ' record.
            _ItemStamp = System.Guid.NewGuid.ToString
            _FuelName = ""
            _MERefers = False
            _AERefers = False
            _BoilerRefers = False
            _IncineratorRefers = False
            _OtherRefers = False
            _CF = 0
        End If
    End Sub
    ''' <summary>
    ''' Inserts the current fields as a new row only if no row has this ItemStamp yet. Returns the
    ''' rows-affected count from the INSERT, -1 when the key already exists and -4 when
    ''' ConnectionString is empty. If an exception is caught, it returns 0, because the function
    ''' then ends without reaching a Return.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal nDBSystem As String = "", Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim MyConnection As New SqlConnection(ConnectionString)

            Dim sql As String = "SELECT * FROM Fuels WHERE ItemStamp=@ItemStamp"
            Dim MyCommand As New SqlCommand(sql, MyConnection)
            MyCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                MyConnection.Open()
                Dim MyReader As SqlDataReader = MyCommand.ExecuteReader
                If MyReader.Read = False Then
                    ' The reader must be closed before the INSERT runs on the same connection,
                    ' because a SqlConnection allows only one open reader at a time unless
                    ' multiple active result sets are enabled.
                    MyReader.Close()
                    ' The VALUES list is positional, so it depends on the Fuels table having
                    ' exactly these eight columns in this order.
                    sql = "INSERT INTO Fuels VALUES (@ItemStamp, @FuelName, @MERefers, @AERefers, @BoilerRefers, @IncineratorRefers, @OtherRefers, @Fuels_CoalCoeficient)"
                    Dim MyCommand1 As New SqlCommand(sql, MyConnection)
                    MyCommand1.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    MyCommand1.Parameters.AddWithValue("@FuelName", _FuelName)
                    MyCommand1.Parameters.AddWithValue("@MERefers", _MERefers)
                    MyCommand1.Parameters.AddWithValue("@AERefers", _AERefers)
                    MyCommand1.Parameters.AddWithValue("@BoilerRefers", _BoilerRefers)
                    MyCommand1.Parameters.AddWithValue("@IncineratorRefers", _IncineratorRefers)
                    MyCommand1.Parameters.AddWithValue("@OtherRefers", _OtherRefers)
                    ' AddWithValue infers the SQL type from each .NET value, so CF is sent as a
                    ' Single and the flags as bits.
                    MyCommand1.Parameters.AddWithValue("@Fuels_CoalCoeficient", _CF)
                    Dim result As Integer = MyCommand1.ExecuteNonQuery
                    MyConnection.Close()
                    'exportLogger
                    'created as N
                    If nDBSystem <> "" Then
                        ' The insert is logged with code "N" under the given nDBSystem, or under
                        ' frmZALVINIA.ZALVINIA.DBSystem when none is passed; logging happens
                        ' whatever count the INSERT returned.
                        Dim nLogger As New clsExportLogger("_clsExFuel", _ItemStamp, "N", nDBSystem, ConnectionString, "", SyncFileName, "")
                        nLogger.UpdateNewEntry(IsFromExport)
                    Else
                        Dim nLogger As New clsExportLogger("_clsExFuel", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                        nLogger.UpdateNewEntry(IsFromExport)
                    End If
                    Return result
                Else
                    MyReader.Close()
                    MyConnection.Close()
                    ' -1 tells the caller the record already exists; nothing is written or logged.
                    Return -1
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                MyConnection.Close()
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Overwrites the stored row that has this ItemStamp with the current field values, then logs
    ''' the change with code "E". Returns the UPDATE's rows-affected count, -2 when no row has this
    ''' ItemStamp, -4 for an empty ConnectionString, and 0 if an exception is caught. It never
    ''' inserts, so a record that is not yet saved needs UpdateNew first.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal nDBSystem As String = "", Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim MyConnection As New SqlConnection(ConnectionString)

            Dim sql As String = "SELECT * FROM Fuels WHERE ItemStamp=@ItemStamp"
            Dim MyCommand As New SqlCommand(sql, MyConnection)
            MyCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                MyConnection.Open()
                Dim MyReader As SqlDataReader = MyCommand.ExecuteReader
                ' This is the mirror image of UpdateNew: here the existence check must find the
                ' row before anything is written.
                If MyReader.Read = True Then
                    MyReader.Close()
                    ' ItemStamp appears in both SET and WHERE with the same value, so the key
                    ' column is left unchanged.
                    sql = "UPDATE Fuels SET ItemStamp=@ItemStamp, FuelName=@FuelName, MERefers=@MERefers, AERefers=@AERefers, BoilerRefers=@BoilerRefers, IncineratorRefers=@IncineratorRefers, OtherRefers=@OtherRefers, Fuels_CoalCoeficient=@Fuels_CoalCoeficient WHERE ItemStamp=@ItemStamp"
                    Dim MyCommand1 As New SqlCommand(sql, MyConnection)
                    MyCommand1.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    MyCommand1.Parameters.AddWithValue("@FuelName", _FuelName)
                    MyCommand1.Parameters.AddWithValue("@MERefers", _MERefers)
                    MyCommand1.Parameters.AddWithValue("@AERefers", _AERefers)
                    MyCommand1.Parameters.AddWithValue("@BoilerRefers", _BoilerRefers)
                    MyCommand1.Parameters.AddWithValue("@IncineratorRefers", _IncineratorRefers)
                    MyCommand1.Parameters.AddWithValue("@OtherRefers", _OtherRefers)
                    MyCommand1.Parameters.AddWithValue("@Fuels_CoalCoeficient", _CF)
                    Dim result As Integer = MyCommand1.ExecuteNonQuery
                    MyConnection.Close()
                    'exportLogger
                    'edited as E
                    If nDBSystem <> "" Then
                        ' The edit is logged with the same nDBSystem fallback that UpdateNew uses.
                        Dim nLogger As New clsExportLogger("_clsExFuel", _ItemStamp, "E", nDBSystem, ConnectionString, "", SyncFileName, "")
                        nLogger.UpdateNewEntry(IsFromExport)
                    Else
                        Dim nLogger As New clsExportLogger("_clsExFuel", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                        nLogger.UpdateNewEntry(IsFromExport)
                    End If
                    Return result
                Else
                    MyReader.Close()
                    MyConnection.Close()
                    ' -2 means no row carries this ItemStamp, for example an object from the first
                    ' constructor that was never inserted.
                    Return -2
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                MyConnection.Close()
            End Try
        Else
            Return -4
        End If
    End Function


    ''' <summary>
    ''' Runs the same existence check and UPDATE as UpdateEdit, with the same return codes, but
    ''' writes no clsExportLogger entry.
    ''' </summary>
    Public Function UpdateEditWithoutExport(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim MyConnection As New SqlConnection(ConnectionString)

            Dim sql As String = "SELECT * FROM Fuels WHERE ItemStamp=@ItemStamp"
            Dim MyCommand As New SqlCommand(sql, MyConnection)
            MyCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                MyConnection.Open()
                Dim MyReader As SqlDataReader = MyCommand.ExecuteReader
                If MyReader.Read = True Then
                    MyReader.Close()
                    sql = "UPDATE Fuels SET ItemStamp=@ItemStamp, FuelName=@FuelName, MERefers=@MERefers, AERefers=@AERefers, BoilerRefers=@BoilerRefers, IncineratorRefers=@IncineratorRefers, OtherRefers=@OtherRefers, Fuels_CoalCoeficient=@Fuels_CoalCoeficient WHERE ItemStamp=@ItemStamp"
                    Dim MyCommand1 As New SqlCommand(sql, MyConnection)
                    MyCommand1.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    MyCommand1.Parameters.AddWithValue("@FuelName", _FuelName)
                    MyCommand1.Parameters.AddWithValue("@MERefers", _MERefers)
                    MyCommand1.Parameters.AddWithValue("@AERefers", _AERefers)
                    MyCommand1.Parameters.AddWithValue("@BoilerRefers", _BoilerRefers)
                    MyCommand1.Parameters.AddWithValue("@IncineratorRefers", _IncineratorRefers)
                    MyCommand1.Parameters.AddWithValue("@OtherRefers", _OtherRefers)
                    MyCommand1.Parameters.AddWithValue("@Fuels_CoalCoeficient", _CF)
                    Dim result As Integer = MyCommand1.ExecuteNonQuery
                    MyConnection.Close()
                    Return result
                Else
                    MyReader.Close()
                    MyConnection.Close()
                    Return -2
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                MyConnection.Close()
            End Try
        Else
            Return -4
        End If
    End Function

#Region "IDisposable"
    Private disposedValue As Boolean = False ' To detect redundant calls

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub
#End Region
End Class
