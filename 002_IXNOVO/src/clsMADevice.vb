' Maps one row of the MADevices table onto an object and moves it between SQL Server and that
' object. The constructors and the two Load methods fill the private fields from a row found by
' item stamp or by title, and the four Update functions write those fields back. Every database
' method opens its own SqlConnection from VesselsConnectionString, so that string must be set
' before any load or update; otherwise loads do nothing and updates return -4. UpdateNew and
' UpdateUnDelete find rows by title, while UpdateEdit and UpdateDelete find them by item stamp, so
' a stamp must be loaded or adopted before editing or deleting. Most database errors are shown in
' an XtraMessageBox instead of being thrown.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class clsMADevice
    Implements IDisposable

    ''' <summary>
    ''' Key matched against MAV_ItemStamp; new objects get a fresh GUID string, and LoadByName sets
    ''' it to an empty string when no row has the title.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' Soft-delete flag mirrored from MAV_IsDeleted; devices are hidden by this flag and never
    ''' removed from the table by this class.
    ''' </summary>
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' Matched against MAV_DeviceTitle by LoadByName, IsDevice, UpdateNew and UpdateUnDelete, so
    ''' the title works as a second lookup key beside the stamp.
    ''' </summary>
    Private _DeviceTitle As String
    Private _DeviceDescription As String
    ''' <summary>
    ''' Connection string for the database holding MADevices, read by every load and update method.
    ''' </summary>
    Private _VesselsConnectionString As String

#Region "Get/Set"
    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property
    Public Property DeviceTitle As String
        Get
            Return _DeviceTitle
        End Get
        Set(value As String)
            _DeviceTitle = value
        End Set
    End Property
    Public Property DeviceDescription As String
        Get
            Return _DeviceDescription
        End Get
        Set(value As String)
            _DeviceDescription = value
        End Set
    End Property
    Public Property VesselsConnectionString As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(value As String)
            _VesselsConnectionString = value
        End Set
    End Property
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Initialises the object, with the given values (NEW)
    ''' </summary>
    ''' <param name="relVesselsConnectionString"></param>
    Public Sub New(relVesselsConnectionString As String)
        ' Used for a device that is not stored yet: no database read happens, and the fields keep
        ' these defaults until a caller fills them and calls UpdateNew.
        _ItemStamp = Guid.NewGuid.ToString()
        _VesselsConnectionString = relVesselsConnectionString

        _IsDeleted = False
        _DeviceTitle = ""
        _DeviceDescription = ""
    End Sub
    ''' <summary>
    ''' Initialises the object, with the given values
    ''' </summary>
    ''' <param name="ItemStamp"></param>
    Public Sub New(ItemStamp As String, relVesselsConnectionString As String, Optional IsFromExport As Boolean = False)
        ' An empty stamp is treated as a new device and falls to the Else branch, which does the
        ' same as the first constructor. IsFromExport is accepted but not read.
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _VesselsConnectionString = relVesselsConnectionString

            ' With no connection string only the stamp and connection string are set, and the
            ' other fields keep their type defaults (Nothing strings, False) instead of the empty
            ' strings the other branches assign.
            If VesselsConnectionString <> "" Then
                Dim Temp = _VesselsConnectionString
                Dim SQLConnection As New SqlConnection(Temp)
                Dim SQL As String = "SELECT * FROM MADevices WHERE MAV_ItemStamp=@MAV_ItemStamp"
                Dim SQLCommand As New SqlCommand(SQL, SQLConnection)

                SQLCommand.Parameters.AddWithValue("@MAV_ItemStamp", _ItemStamp)

                Try
                    SQLConnection.Open()
                    Dim SQLDataReader As SqlDataReader = SQLCommand.ExecuteReader()

                    ' Only the first row is read, since the stamp is expected to identify one row.
                    If SQLDataReader.Read Then
                        ' NULL columns become False or an empty string, so callers never receive
                        ' DBNull through the properties.
                        If SQLDataReader("MAV_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(SQLDataReader("MAV_IsDeleted"))
                        End If

                        If SQLDataReader("MAV_DeviceTitle") Is DBNull.Value Then
                            _DeviceTitle = ""
                        Else
                            _DeviceTitle = SQLDataReader("MAV_DeviceTitle").ToString
                        End If

                        If SQLDataReader("MAV_DeviceDescription") Is DBNull.Value Then
                            _DeviceDescription = ""
                        Else
                            _DeviceDescription = SQLDataReader("MAV_DeviceDescription").ToString
                        End If
                    Else
                        ' No matching row: the given stamp is kept, so a later UpdateEdit or
                        ' UpdateDelete with it returns -2 or -3 until the row exists.
                        _VesselsConnectionString = relVesselsConnectionString

                        _IsDeleted = False
                        _DeviceTitle = ""
                        _DeviceDescription = ""
                    End If

                    SQLDataReader.Close()
                    SQLConnection.Close()
                Catch ex As Exception
                    ' Fields are read in order, so a failure partway leaves earlier fields loaded;
                    ' for example a bad MAV_DeviceTitle read leaves _IsDeleted already set.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    SQLConnection.Close()
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString()
            _VesselsConnectionString = relVesselsConnectionString

            _IsDeleted = False
            _DeviceTitle = ""
            _DeviceDescription = ""
        End If
    End Sub
#End Region

#Region "Functions"
    ''' <summary>
    ''' Populates the Variables based on the Itemstamp
    ''' </summary>
    ''' <param name="ItemStamp"></param>
    Public Sub LoadByItemStamp(ItemStamp As String)
        ' Same lookup as the second constructor, but on an existing object, using the connection
        ' string it already holds. An empty stamp gives a new GUID and cleared fields while the
        ' connection string stays unchanged.
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp

            ' Without a connection string only _ItemStamp changes, and the other fields keep
            ' whatever an earlier load left in them.
            If VesselsConnectionString <> "" Then
                Dim Temp = VesselsConnectionString
                Dim SQLConnection As New SqlConnection(Temp)
                Dim SQL As String = "SELECT * FROM MADevices WHERE MAV_ItemStamp=@MAV_ItemStamp"
                Dim SQLCommand As New SqlCommand(SQL, SQLConnection)

                SQLCommand.Parameters.AddWithValue("@MAV_ItemStamp", _ItemStamp)

                Try
                    SQLConnection.Open()
                    Dim SQLDataReader As SqlDataReader = SQLCommand.ExecuteReader()

                    If SQLDataReader.Read Then
                        If SQLDataReader("MAV_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(SQLDataReader("MAV_IsDeleted"))
                        End If

                        If SQLDataReader("MAV_DeviceTitle") Is DBNull.Value Then
                            _DeviceTitle = ""
                        Else
                            _DeviceTitle = SQLDataReader("MAV_DeviceTitle").ToString
                        End If

                        If SQLDataReader("MAV_DeviceDescription") Is DBNull.Value Then
                            _DeviceDescription = ""
                        Else
                            _DeviceDescription = SQLDataReader("MAV_DeviceDescription").ToString
                        End If
                    Else
                        ' Not found: the fields are cleared, but _ItemStamp keeps the requested
                        ' value.
                        _IsDeleted = False
                        _DeviceTitle = ""
                        _DeviceDescription = ""
                    End If

                    SQLDataReader.Close()
                    SQLConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    SQLConnection.Close()
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString()

            _IsDeleted = False
            _DeviceTitle = ""
            _DeviceDescription = ""
        End If
    End Sub
    ''' <summary>
    ''' Populates the Variables based on the Device Name
    ''' </summary>
    ''' <param name="DeviceName"></param>
    Public Sub LoadByName(DeviceName As String)
        ' The title is stored before the query, so the object keeps the requested title even when
        ' no row has it.
        If DeviceName <> "" Then
            _DeviceTitle = DeviceName

            If VesselsConnectionString <> "" Then
                Dim Temp = VesselsConnectionString
                Dim SQLConnection As New SqlConnection(Temp)
                Dim SQL As String = "SELECT * FROM MADevices WHERE MAV_DeviceTitle=@MAV_DeviceTitle"
                Dim SQLCommand As New SqlCommand(SQL, SQLConnection)

                SQLCommand.Parameters.AddWithValue("@MAV_DeviceTitle", _DeviceTitle)

                Try
                    SQLConnection.Open()
                    Dim SQLDataReader As SqlDataReader = SQLCommand.ExecuteReader()

                    ' Deleted rows are not filtered out, and with several rows sharing the title
                    ' only the first one returned is used; the query has no ORDER BY.
                    If SQLDataReader.Read Then
                        If SQLDataReader("MAV_ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = SQLDataReader("MAV_ItemStamp").ToString
                        End If

                        If SQLDataReader("MAV_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(SQLDataReader("MAV_IsDeleted"))
                        End If

                        If SQLDataReader("MAV_DeviceDescription") Is DBNull.Value Then
                            _DeviceDescription = ""
                        Else
                            _DeviceDescription = SQLDataReader("MAV_DeviceDescription").ToString
                        End If
                    Else
                        ' No row: the stamp becomes empty, so UpdateEdit and UpdateDelete would
                        ' then look for a row with an empty stamp.
                        _ItemStamp = ""
                        _IsDeleted = False
                        _DeviceDescription = ""
                    End If

                    SQLDataReader.Close()
                    SQLConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    SQLConnection.Close()
                End Try
            End If
        Else
            ' An empty name resets the object as a new device with a fresh GUID.
            _ItemStamp = Guid.NewGuid.ToString()

            _IsDeleted = False
            _DeviceTitle = ""
            _DeviceDescription = ""
        End If
    End Sub
    ''' <summary>
    ''' Function, which checks the device exists or not. 
    ''' </summary>
    ''' <param name="DeviceName">Name of the Device, that needs to be checked.</param>
    ''' <param name="VesselsConnectionString">Connection string of the database.</param>
    ''' <returns></returns>
    Public Function IsDevice(DeviceName As String, VesselsConnectionString As String) As Boolean
        ' Uses only its parameters, not the object's fields; the parameter hides the property of
        ' the same name.
        Dim SQLConnectionString As String = VesselsConnectionString
        Dim ret As Boolean = False

        If SQLConnectionString <> "" Then
            Dim SQLConnection As New SqlConnection(SQLConnectionString)
            ' The string 'False' is converted by SQL Server when compared with a bit column, so
            ' only rows whose flag is 0 count.
            Dim SQL As String = "SELECT * FROM MADevices WHERE MAV_DeviceTitle=@MAV_DeviceTitle AND MAV_IsDeleted='False'"
            Dim SQLCommand As New SqlCommand(SQL, SQLConnection)

            SQLCommand.Parameters.AddWithValue("@MAV_DeviceTitle", DeviceName)

            Try
                SQLConnection.Open()
                Dim SQLDataReader As SqlDataReader = SQLCommand.ExecuteReader()

                ' The loop reads every row, and any row at all makes the result True.
                While SQLDataReader.Read
                    ret = True
                End While

                SQLDataReader.Close()
                SQLConnection.Close()
            Catch ex As Exception
                ' Errors are swallowed without a message, so a failed query returns False, the
                ' same as a missing device.
                SQLConnection.Close()
            End Try
        End If

        Return ret
    End Function
#End Region

#Region "Update"
    ''' <summary>
    '''  Inserts the Record on the SQL, or restores it if the title already exists (NEW)
    ''' </summary>
    ''' <returns>Number of affected rows, or a negative status code (0 if any error)</returns>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' Results: rows inserted (normally 1), 1 or -1 after restoring an existing title, -4
        ' without a connection string, and 0 after a caught exception, because the function then
        ' ends without a Return.
        If _VesselsConnectionString <> "" Then
            Dim Temp = _VesselsConnectionString
            Dim SQLConnection As New SqlConnection(Temp)
            ' Existence is checked by title, not stamp, so a title already in the table, even a
            ' deleted one, is restored instead of inserted again.
            Dim SQL As String = "SELECT * FROM MADevices WHERE MAV_DeviceTitle=@MAV_DeviceTitle"
            Dim SQLCommand As New SqlCommand(SQL, SQLConnection)

            SQLCommand.Parameters.AddWithValue("@MAV_DeviceTitle", _DeviceTitle)

            Try
                SQLConnection.Open()
                Dim SQLDataReader As SqlDataReader = SQLCommand.ExecuteReader()

                If Not SQLDataReader.Read Then
                    SQLDataReader.Close()

                    ' INSERT without a column list relies on MADevices having exactly these four
                    ' columns in this order: stamp, deleted flag, title, description.
                    SQL = "INSERT INTO MADevices VALUES (@MAV_ItemStamp, @MAV_IsDeleted, @MAV_DeviceTitle, @MAV_DeviceDescription)"
                    Dim SQLCommand2 As New SqlCommand(SQL, SQLConnection)

                    ' Any stamp the object held is replaced, so after UpdateNew the object's stamp
                    ' is the one stored in the new row.
                    _ItemStamp = Guid.NewGuid.ToString()

                    SQLCommand2.Parameters.AddWithValue("@MAV_ItemStamp", _ItemStamp)
                    SQLCommand2.Parameters.AddWithValue("@MAV_IsDeleted", _IsDeleted)
                    SQLCommand2.Parameters.AddWithValue("@MAV_DeviceTitle", _DeviceTitle)
                    SQLCommand2.Parameters.AddWithValue("@MAV_DeviceDescription", _DeviceDescription)

                    Dim ReturnValue As Integer = SQLCommand2.ExecuteNonQuery()
                    SQLConnection.Close()

                    Return ReturnValue
                Else
                    ' Adopts the stored row's stamp so later UpdateEdit or UpdateDelete calls
                    ' target that row; the object's description is not written on this path.
                    _ItemStamp = SQLDataReader("MAV_ItemStamp").ToString
                    SQLDataReader.Close()
                    ' The connection is closed first because UpdateUnDelete opens its own.
                    SQLConnection.Close()

                    ' UpdateUnDelete clears the flag on every row with this title, so if two rows
                    ' share it the result is 2 and UpdateNew returns -1 even though both rows were
                    ' restored.
                    Dim out As Integer = UpdateUnDelete()

                    If out = 1 Then
                        Return 1
                    Else
                        Return -1
                    End If
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SQLConnection.Close()
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Updates the existing Record on the SQL (EDIT)
    ''' </summary>
    ''' <returns>Number of affected rows, or a negative status code (0 if any error)</returns>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' Results: rows updated, -2 when no row has the stamp, -4 without a connection string, and
        ' 0 after a caught exception.
        If _VesselsConnectionString <> "" Then
            Dim Temp = _VesselsConnectionString
            Dim SQLConnection As New SqlConnection(Temp)
            Dim SQL As String = "SELECT * FROM MADevices WHERE MAV_ItemStamp=@MAV_ItemStamp"
            Dim SQLCommand As New SqlCommand(SQL, SQLConnection)

            SQLCommand.Parameters.AddWithValue("@MAV_ItemStamp", _ItemStamp)

            Try
                SQLConnection.Open()
                Dim SQLDataReader As SqlDataReader = SQLCommand.ExecuteReader()

                If SQLDataReader.Read Then
                    SQLDataReader.Close()

                    ' MAV_IsDeleted is not in the SET list, so editing a deleted device leaves it
                    ' deleted; setting the stamp to its own value changes nothing.
                    SQL = "UPDATE MADevices SET MAV_ItemStamp=@MAV_ItemStamp, MAV_DeviceTitle=@MAV_DeviceTitle, MAV_DeviceDescription=@MAV_DeviceDescription WHERE MAV_ItemStamp=@MAV_ItemStamp"
                    Dim SQLCommand2 As New SqlCommand(SQL, SQLConnection)

                    ' This one parameter feeds both the SET and the WHERE clause.
                    SQLCommand2.Parameters.AddWithValue("@MAV_ItemStamp", _ItemStamp)
                    SQLCommand2.Parameters.AddWithValue("@MAV_DeviceTitle", _DeviceTitle)
                    SQLCommand2.Parameters.AddWithValue("@MAV_DeviceDescription", _DeviceDescription)

                    Dim ReturnValue As Integer = SQLCommand2.ExecuteNonQuery()
                    SQLConnection.Close()

                    Return ReturnValue
                Else
                    SQLDataReader.Close()
                    SQLConnection.Close()

                    Return -2
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SQLConnection.Close()
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Updates the Record on the SQL, delete section
    ''' </summary>
    ''' <returns>Number of affected rows, or a negative status code (0 if any error)</returns>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' Soft delete by stamp. Results: rows updated, -3 when no row has the stamp, -4 without a
        ' connection string, and 0 after a caught exception.
        If _VesselsConnectionString <> "" Then
            Dim Temp = _VesselsConnectionString
            Dim SQLConnection As New SqlConnection(Temp)
            Dim SQL As String = "SELECT * FROM MADevices WHERE MAV_ItemStamp=@MAV_ItemStamp"
            Dim SQLCommand As New SqlCommand(SQL, SQLConnection)

            SQLCommand.Parameters.AddWithValue("@MAV_ItemStamp", _ItemStamp)

            Try
                SQLConnection.Open()
                Dim SQLDataReader As SqlDataReader = SQLCommand.ExecuteReader()

                If SQLDataReader.Read Then
                    SQLDataReader.Close()

                    SQL = "UPDATE MADevices SET MAV_IsDeleted=@MAV_IsDeleted WHERE MAV_ItemStamp=@MAV_ItemStamp"
                    Dim SQLCommand2 As New SqlCommand(SQL, SQLConnection)

                    ' The object is marked deleted before the command runs, so if ExecuteNonQuery
                    ' throws, the object says deleted while the row does not.
                    _IsDeleted = True

                    SQLCommand2.Parameters.AddWithValue("@MAV_ItemStamp", _ItemStamp)
                    SQLCommand2.Parameters.AddWithValue("@MAV_IsDeleted", _IsDeleted)

                    Dim ReturnValue As Integer = SQLCommand2.ExecuteNonQuery()
                    SQLConnection.Close()

                    Return ReturnValue
                Else
                    SQLDataReader.Close()
                    SQLConnection.Close()

                    Return -3
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SQLConnection.Close()
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Updates the Record on the SQL, if it is already deleted
    ''' </summary>
    ''' <returns>Number of affected rows, or a negative status code (0 if any error)</returns>
    Public Function UpdateUnDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' Restores by title, not stamp. Results: rows updated, -3 when no row has the title, -4
        ' without a connection string, and 0 after a caught exception.
        If _VesselsConnectionString <> "" Then
            Dim Temp = _VesselsConnectionString
            Dim SQLConnection As New SqlConnection(Temp)
            Dim SQL As String = "SELECT * FROM MADevices WHERE MAV_DeviceTitle=@MAV_DeviceTitle"
            Dim SQLCommand As New SqlCommand(SQL, SQLConnection)

            SQLCommand.Parameters.AddWithValue("@MAV_DeviceTitle", _DeviceTitle)

            Try
                SQLConnection.Open()
                Dim SQLDataReader As SqlDataReader = SQLCommand.ExecuteReader()

                If SQLDataReader.Read Then
                    SQLDataReader.Close()

                    ' Every row carrying this title is restored, not only the one whose stamp the
                    ' object holds.
                    SQL = "UPDATE MADevices SET MAV_IsDeleted=@MAV_IsDeleted WHERE MAV_DeviceTitle=@MAV_DeviceTitle"
                    Dim SQLCommand2 As New SqlCommand(SQL, SQLConnection)

                    ' As in UpdateDelete, the object's flag changes before the command runs and
                    ' stays changed if the command fails.
                    _IsDeleted = False

                    SQLCommand2.Parameters.AddWithValue("@MAV_DeviceTitle", _DeviceTitle)
                    SQLCommand2.Parameters.AddWithValue("@MAV_IsDeleted", _IsDeleted)

                    Dim ReturnValue As Integer = SQLCommand2.ExecuteNonQuery()
                    SQLConnection.Close()

                    Return ReturnValue
                Else
                    SQLDataReader.Close()
                    SQLConnection.Close()

                    Return -3
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SQLConnection.Close()
            End Try
        Else
            Return -4
        End If
    End Function
#End Region

#Region "Destructors"
    ''' <summary>
    ''' Destructors
    ''' </summary>
    Private disposedValue As Boolean = False
    ''' <summary>
    ''' The object holds no connection or other resource between calls, so this only records that
    ''' Dispose ran.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            ' get rid of unmanaged resources
        End If
        disposedValue = True
    End Sub
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
