''' <summary>
''' Represents one row of the WOWorkOrderGroups table, identified by its item stamp, and writes it
''' to the vessel database named by a connection string. Each constructor first creates an export
''' logger. The second constructor loads an existing row by stamp, or makes a new GUID stamp when
''' the given one is empty. UpdateNew inserts the row, UpdateEdit rewrites its title and remarks,
''' and UpdateDelete sets its deleted flag. Each of the three opens its own connection, checks for a
''' matching row, writes, and then records the outcome on the logger with UpdateEditEntry(False).
''' Negative results mark failures: -1 for a title already present, -2 or -3 for a stamp not found,
''' and -4 for an empty connection string.
''' </summary>
Public Class _clsExWOWorkOrderGroup
    Implements IDisposable

    ' Properties
    Public Property ExportLoggerItemStamp() As String
    ''' <summary>
    ''' Lookup key matched against WOG_ItemStamp. It becomes a fresh GUID string whenever a
    ''' constructor is not given an existing stamp.
    ''' </summary>
    Public Property ItemStamp() As String
    ''' <summary>
    ''' Soft-delete flag. The insert in UpdateNew stores it and UpdateDelete sets it to true, but
    ''' UpdateEdit never writes it.
    ''' </summary>
    Public Property IsDeleted() As Boolean
    ''' <summary>
    ''' UpdateNew uses this value as its uniqueness check. It refuses to insert when any row already
    ''' has the same title, including rows marked deleted.
    ''' </summary>
    Public Property GroupTitle() As String
    Public Property Remarks() As String

    ' Vessel Information
    Public Property ConnectionString() As String

    ' Export Logger
    Public ExportLogger As clsExportLogger

    ' To detect redundant calls
    Private disposedValue As Boolean = False


    ' New
    Public Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)

        ' Export Logger
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' Properties
        Me._ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A new group gets a new GUID, so two objects built this way never share a key.
        _ItemStamp = System.Guid.NewGuid.ToString
        _IsDeleted = False

        ' Vessel Information
        _ConnectionString = VesselConnectionString
        ' Title and remarks start as empty strings, so UpdateNew has a value to send for every
        ' parameter.
        _GroupTitle = ""
        _Remarks = ""

    End Sub
    ''' <summary>
    ''' Loads a group by stamp. With a non-empty stamp and a connection string, the fields come from
    ''' the matching row. With an empty stamp it behaves like the first constructor.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String)

        ' Export Logger
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        If ItemStamp <> "" Then

            ' Properties
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp
            Me._ItemStamp = ItemStamp

            ' Vessel Information
            _ConnectionString = VesselConnectionString

            ' With an empty connection string no query runs, so IsDeleted stays at its default
            ' False and title and remarks are not assigned.
            If _ConnectionString <> "" Then
                Dim DBConnection As New SqlClient.SqlConnection(_ConnectionString)
                Dim DBCommand As SqlClient.SqlCommand
                Dim DBReader As SqlClient.SqlDataReader
                Dim DBQuery As String

                ' Select
                DBQuery = "SELECT * FROM WOWorkOrderGroups WHERE WOG_ItemStamp=@WOG_ItemStamp"
                DBCommand = New SqlClient.SqlCommand(DBQuery, DBConnection)
                DBCommand.Parameters.AddWithValue("@WOG_ItemStamp", _ItemStamp)
                Try
                    DBConnection.Open()
                    DBReader = DBCommand.ExecuteReader
                    If DBReader.Read Then

                        ' Null columns map to False or to an empty string, so a row with missing
                        ' values still loads.
                        If DBReader("WOG_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(DBReader("WOG_IsDeleted"))
                        End If

                        If DBReader("WOG_GroupTitle") Is DBNull.Value Then
                            _GroupTitle = ""
                        Else
                            _GroupTitle = DBReader("WOG_GroupTitle").ToString
                        End If
                        If DBReader("WOG_Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = DBReader("WOG_Remarks").ToString
                        End If

                    Else
                        ' No row has this stamp, so the object keeps the given stamp with empty
                        ' fields. UpdateEdit and UpdateDelete on it will return -2 or -3.
                        ' UpdateNew can insert it under that stamp if no row already has an empty
                        ' title.
                        _ConnectionString = VesselConnectionString
                        _IsDeleted = False
                        _GroupTitle = ""
                        _Remarks = ""
                    End If
                    DBReader.Close()
                    DBConnection.Close()
                Catch ex As Exception
                    ' The error is shown in a message box and not rethrown. Fields read before the
                    ' failure keep their values.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExWOWorkOrderGroup_New", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Finally
                    ' Runs on every path. Closing a SqlConnection that is already closed does
                    ' nothing.
                    DBConnection.Close()
                End Try
            End If

        Else

            ' Properties
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = System.Guid.NewGuid.ToString
            _IsDeleted = False

            ' Vessel Information
            _GroupTitle = ""
            _Remarks = ""
            _ConnectionString = VesselConnectionString

        End If

    End Sub

    ' Update
    Public Function UpdateNew(SyncFileName As String) As Integer
        ' Returns the row count from the insert (1 for one new row), -1 when the title exists, or
        ' -4 when there is no connection string. After a caught exception the function reaches its
        ' end without a Return, so it yields 0.
        Dim ReturnValue As Integer
        If _ConnectionString <> "" Then
            Dim DBConnection As New SqlClient.SqlConnection(_ConnectionString)
            Dim DBCommand As SqlClient.SqlCommand
            Dim DBReader As SqlClient.SqlDataReader

            Dim DBQuery As String

            ' Check Existing
            DBQuery = "SELECT * FROM WOWorkOrderGroups WHERE WOG_GroupTitle=@WOG_GroupTitle"
            ' Existence is checked by title, not by stamp. A second group with the same title is
            ' refused even though its stamp differs.
            DBCommand = New SqlClient.SqlCommand(DBQuery, DBConnection)
            DBCommand.Parameters.AddWithValue("@WOG_GroupTitle", _GroupTitle)
            Try
                DBConnection.Open()
                DBReader = DBCommand.ExecuteReader
                If DBReader.Read = False Then
                    ' The reader must be closed before the same connection runs the insert,
                    ' because by default a connection allows only one open reader.
                    DBReader.Close()
                    ' Insert
                    DBQuery = "INSERT INTO WOWorkOrderGroups VALUES (@WOG_ItemStamp, @WOG_IsDeleted, @WOG_GroupTitle, @WOG_Remarks)"
                    ' The INSERT names no columns. It relies on the table having exactly four
                    ' columns in this order: stamp, deleted flag, title, remarks.
                    DBCommand = New SqlClient.SqlCommand(DBQuery, DBConnection)
                    DBCommand.Parameters.AddWithValue("@WOG_ItemStamp", _ItemStamp)
                    DBCommand.Parameters.AddWithValue("@WOG_IsDeleted", _IsDeleted)
                    DBCommand.Parameters.AddWithValue("@WOG_GroupTitle", _GroupTitle)
                    DBCommand.Parameters.AddWithValue("@WOG_Remarks", _Remarks)
                    ReturnValue = DBCommand.ExecuteNonQuery
                    DBConnection.Close()

                    ' Export Logger
                    ExportLogger.Synchronized = "Y"
                    ' Success is logged as Synchronized "Y" with the sync file name. SyncError is
                    ' not touched on this path.
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return ReturnValue

                Else
                    DBReader.Close()
                    DBConnection.Close()
                    ' The code logged as SyncError is the same -1 the caller receives, so the log
                    ' entry and the return value agree.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -1

                End If
            Catch ex As Exception
                ' An exception shows a message box and is logged as an error.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExWOWorkOrderGroup_UpdateNew", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ' On this path SyncError holds the exception text rather than a numeric code.
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                DBConnection.Close()
            End Try
        Else
            ' An empty connection string is logged and returned as -4, and no query is attempted.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4

        End If
    End Function
    ''' <summary>
    ''' Rewrites the title and remarks of the row carrying this object's stamp. Returns the rows
    ''' affected, -2 when no row has the stamp, -4 with no connection string, or 0 after a caught
    ''' exception.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer
        Dim ReturnValue As Integer
        If _ConnectionString <> "" Then
            Dim DBConnection As New SqlClient.SqlConnection(_ConnectionString)
            Dim DBCommand As SqlClient.SqlCommand
            Dim DBReader As SqlClient.SqlDataReader

            Dim DBQuery As String

            ' Check Existing
            DBQuery = "SELECT * FROM WOWorkOrderGroups WHERE WOG_ItemStamp=@WOG_ItemStamp"
            DBCommand = New SqlClient.SqlCommand(DBQuery, DBConnection)
            DBCommand.Parameters.AddWithValue("@WOG_ItemStamp", _ItemStamp)
            Try
                DBConnection.Open()
                DBReader = DBCommand.ExecuteReader
                ' The check is by stamp only, so changing the title to one that another row
                ' already uses is not refused here, unlike in UpdateNew.
                If DBReader.Read Then
                    DBReader.Close()
                    ' Update
                    DBQuery = "UPDATE WOWorkOrderGroups SET WOG_ItemStamp=@WOG_ItemStamp, WOG_GroupTitle=@WOG_GroupTitle, WOG_Remarks=@WOG_Remarks WHERE WOG_ItemStamp=@WOG_ItemStamp"
                    ' The stamp is set to its own value, so it stays unchanged. IsDeleted is not
                    ' in the SET list, so editing neither restores nor deletes a group.
                    DBCommand = New SqlClient.SqlCommand(DBQuery, DBConnection)
                    DBCommand.Parameters.AddWithValue("@WOG_ItemStamp", _ItemStamp)
                    DBCommand.Parameters.AddWithValue("@WOG_GroupTitle", _GroupTitle)
                    DBCommand.Parameters.AddWithValue("@WOG_Remarks", _Remarks)
                    ReturnValue = DBCommand.ExecuteNonQuery
                    DBConnection.Close()

                    ' Export Logger
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return ReturnValue

                Else
                    DBReader.Close()
                    DBConnection.Close()
                    ExportLogger.Synchronized = "Err"
                    ' A missing stamp is logged and returned as -2, which separates it from
                    ' UpdateDelete's -3.
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -2
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExWOWorkOrderGroup_UpdateEdit", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                DBConnection.Close()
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
    ''' Soft-deletes the group: the row stays and only WOG_IsDeleted becomes true. Returns the rows
    ''' affected, -3 when no row has the stamp, -4 with no connection string, or 0 after a caught
    ''' exception.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer
        Dim ReturnValue As Integer
        If _ConnectionString <> "" Then
            Dim DBConnection As New SqlClient.SqlConnection(_ConnectionString)
            Dim DBCommand As SqlClient.SqlCommand
            Dim DBReader As SqlClient.SqlDataReader

            Dim DBQuery As String

            ' Check Existing
            DBQuery = "SELECT * FROM WOWorkOrderGroups WHERE WOG_ItemStamp=@WOG_ItemStamp"
            DBCommand = New SqlClient.SqlCommand(DBQuery, DBConnection)
            DBCommand.Parameters.AddWithValue("@WOG_ItemStamp", _ItemStamp)
            Try
                DBConnection.Open()
                DBReader = DBCommand.ExecuteReader
                If DBReader.Read Then
                    DBReader.Close()
                    ' Update Deleted = True
                    DBQuery = "UPDATE WOWorkOrderGroups SET WOG_IsDeleted=@WOG_IsDeleted WHERE WOG_ItemStamp=@WOG_ItemStamp"
                    DBCommand = New SqlClient.SqlCommand(DBQuery, DBConnection)
                    DBCommand.Parameters.AddWithValue("@WOG_ItemStamp", _ItemStamp)
                    ' The literal True is sent rather than _IsDeleted, so the row is marked
                    ' deleted whatever the object held before.
                    DBCommand.Parameters.AddWithValue("@WOG_IsDeleted", True)
                    ReturnValue = DBCommand.ExecuteNonQuery
                    ' The flag is set on the object once the update has run, so the object matches
                    ' the row after the soft delete; the row itself stays in the table.
                    _IsDeleted = True
                    DBConnection.Close()

                    ' Export Logger
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return ReturnValue

                Else
                    DBReader.Close()
                    DBConnection.Close()

                    ' Export Logger
                    ExportLogger.Synchronized = "Err"
                    ' A missing stamp is logged and returned as -3.
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -3

                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExWOWorkOrderGroup_UpdateDelete", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                DBConnection.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only records that disposal happened. The update methods open and close their own
        ' connections, so the object holds no open connection here.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' The class declares no finalizer, so suppressing finalization changes nothing beyond the
        ' standard pattern.
        GC.SuppressFinalize(Me)
    End Sub

End Class
