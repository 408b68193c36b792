' Keeps one row of the MAUnits table in memory and writes changes to it back to the database named
' by VesselsConnectionString. The outcome of each write is recorded through an export logger built
' on the other connection string. A constructor either starts a blank unit under a fresh GUID
' stamp or, given a stamp, loads that row's fields. The caller then sets the properties and calls
' UpdateNew, UpdateEdit or UpdateDelete. Each of these reads the table first to choose its branch,
' returns a status code, and sets Synchronized, SyncFileName and, on failure, SyncError on the
' logger before calling UpdateEditEntry(False). UpdateUnDelete is called from UpdateNew and writes
' no log entry of its own.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports VOYAGER

Public Class _clsExMAUnit
    Implements IDisposable

#Region "Property assignment"

    Public Property ExportLoggerItemStamp As String
    ''' <summary>
    ''' GUID string that identifies the row; UpdateEdit and UpdateDelete find the row by it, while
    ''' UpdateNew replaces it with a new GUID before inserting.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property IsDeleted As Boolean
    ''' <summary>
    ''' Lookup key for UpdateNew and UpdateUnDelete, which match rows by this title rather than by
    ''' stamp.
    ''' </summary>
    Public Property UnitTitle As String
    Public Property UnitTitleEng As String
    Public Property UnitDescription As String
    ''' <summary>
    ''' Holds the connection string given to the export logger; no MAUnits query in this class uses
    ''' it.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Database holding MAUnits; an empty value makes each Update method return -4 without
    ''' querying.
    ''' </summary>
    Public Property VesselsConnectionString As String

#End Region

    ''' <summary>
    ''' Created by each constructor from ExportLoggerItemStamp and the vessel connection string. The
    ''' Update methods set its sync fields and then call UpdateEditEntry(False) to write one entry
    ''' per outcome.
    ''' </summary>
    Public ExportLogger As clsExportLogger

#Region "Initial processing"

    ''' <summary>
    ''' Starts a unit that has no row yet, with a new GUID stamp and empty text, so that UpdateNew
    ''' can insert it.
    ''' </summary>
    Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String, VesselsConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _ItemStamp = Guid.NewGuid.ToString()

        _ConnectionString = VesselConnectionString
        _VesselsConnectionString = VesselsConnectionString

        _IsDeleted = False
        _UnitTitle = ""
        _UnitTitleEng = ""
        _UnitDescription = ""

    End Sub

    ''' <summary>
    ''' Loads an existing unit by stamp, and an empty stamp falls back to the same defaults as the
    ''' first constructor. With a stamp but an empty VesselsConnectionString, only the stamps and
    ''' connection strings are set, and the text properties stay Nothing rather than empty.
    ''' </summary>
    Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String, VesselsConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            _VesselsConnectionString = VesselsConnectionString

            If VesselsConnectionString <> "" Then
                Dim connVessel As SqlConnection
                Dim sql As String
                Dim cmd As SqlCommand
                Dim dataread As SqlDataReader

                connVessel = New SqlConnection(_VesselsConnectionString)
                ' No deleted-flag filter, so a soft-deleted row is loaded too, with IsDeleted
                ' True.
                sql = "SELECT * FROM MAUnits WHERE MAU_ItemStamp=@MAU_ItemStamp"
                cmd = New SqlCommand(sql, connVessel)
                cmd.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)
                Try
                    connVessel.Open()
                    dataread = cmd.ExecuteReader
                    If dataread.Read() Then
                        ' Each nullable column maps DBNull to False or an empty string, so later
                        ' insert and update parameters never carry DBNull.
                        If dataread.Item("MAU_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = dataread.Item("MAU_IsDeleted")
                        End If
                        If dataread.Item("MAU_UnitTitle") Is DBNull.Value Then
                            _UnitTitle = ""
                        Else
                            _UnitTitle = dataread.Item("MAU_UnitTitle").ToString
                        End If
                        If dataread.Item("MAU_UnitTitleEng") Is DBNull.Value Then
                            _UnitTitleEng = ""
                        Else
                            _UnitTitleEng = dataread.Item("MAU_UnitTitleEng").ToString
                        End If
                        If dataread.Item("MAU_UnitDescription") Is DBNull.Value Then
                            _UnitDescription = ""
                        Else
                            _UnitDescription = dataread.Item("MAU_UnitDescription").ToString
                        End If
                    Else
                        ' No row has this stamp, so the fields get blank defaults while the given
                        ' stamp is kept; UpdateEdit and UpdateDelete would then return -2 and -3
                        ' unless such a row is added.
                        _ConnectionString = VesselConnectionString
                        _VesselsConnectionString = VesselsConnectionString
                        _IsDeleted = False
                        _UnitTitle = ""
                        _UnitTitleEng = ""
                        _UnitDescription = ""
                    End If
                    dataread.Close()
                    connVessel.Close()
                Catch ex As Exception
                    ' Errors are shown to the user and not rethrown, so the object is still built;
                    ' fields read before the failure keep their values and the rest stay unset.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExMAUnit_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Closing an already closed SqlConnection is allowed, so this is harmless
                    ' after the Close inside the Try.
                    connVessel.Close()
                End Try
            End If
        Else
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = Guid.NewGuid.ToString()

            _ConnectionString = VesselConnectionString
            _VesselsConnectionString = VesselsConnectionString

            _IsDeleted = False
            _UnitTitle = ""
            _UnitTitleEng = ""
            _UnitDescription = ""
        End If
    End Sub

#End Region

#Region "Recordset manipulation"

    ''' <summary>
    ''' Returns the insert's row count (1 for one row), or the UpdateUnDelete result when a live row
    ''' with the same title already exists. After an exception the function ends without a Return,
    ''' so the caller gets 0, and an error log entry is written.
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Integer
        ' 1 - Success
        ' -1 - Error: Record already exists
        ' -4 - Error: No connection string

        If _VesselsConnectionString <> "" Then
            Dim connVessel As SqlConnection
            Dim sql As String
            Dim cmd As SqlCommand
            Dim dataread As SqlDataReader

            connVessel = New SqlConnection(_VesselsConnectionString)
            ' Only rows whose deleted flag is False count as duplicates, so a soft-deleted row
            ' with the same title does not block the insert.
            sql = "SELECT * FROM MAUnits WHERE MAU_UnitTitle=@MAU_UnitTitle AND MAU_IsDeleted='False'"
            cmd = New SqlCommand(sql, connVessel)
            cmd.Parameters.AddWithValue("@MAU_UnitTitle", _UnitTitle)
            Try
                connVessel.Open()
                dataread = cmd.ExecuteReader
                If Not dataread.Read Then
                    dataread.Close()
                    ' No column list is given, so the values must stay in the table's column
                    ' order: stamp, deleted flag, title, description, English title.
                    sql = "INSERT INTO MAUnits VALUES (@MAU_ItemStamp, @MAU_IsDeleted, @MAU_UnitTitle, @MAU_UnitDescription, @MAU_UnitTitleEng)"
                    Dim cmdInsert As New SqlCommand(sql, connVessel)
                    ' A fresh stamp replaces whatever the constructor set, so after a successful
                    ' insert ItemStamp names the new row.
                    _ItemStamp = Guid.NewGuid.ToString
                    cmdInsert.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)
                    cmdInsert.Parameters.AddWithValue("@MAU_IsDeleted", _IsDeleted)
                    cmdInsert.Parameters.AddWithValue("@MAU_UnitTitle", _UnitTitle)
                    cmdInsert.Parameters.AddWithValue("@MAU_UnitTitleEng", _UnitTitleEng)
                    cmdInsert.Parameters.AddWithValue("@MAU_UnitDescription", _UnitDescription)

                    ' ExecuteNonQuery returns the affected row count, 1 for this single-row
                    ' insert, and that count is what the caller receives.
                    Dim retValue As Integer = cmdInsert.ExecuteNonQuery()
                    connVessel.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return retValue
                Else
                    dataread.Close()
                    connVessel.Close()

                    ' UpdateUnDelete clears the deleted flag on every row with this title and
                    ' returns the affected count. Only exactly 1 counts as success, so if two rows
                    ' share the title it returns 2 and this branch logs -1.
                    If UpdateUnDelete(SyncFileName) = 1 Then
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)

                        Return 1
                    Else
                        ExportLogger.Synchronized = "Err"
                        ExportLogger.SyncError = -1
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)

                        Return -1
                    End If
                End If
            Catch ex As Exception
                ' Here the exception message, not a numeric code, goes into SyncError.
                XtraMessageBox.Show(ex.Message.ToString, "_clsExMAUnit_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                connVessel.Close()
            End Try
        Else
            ' Missing connection string: the failure is logged and returned as -4 without touching
            ' the database.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function

    ''' <summary>
    ''' Finds the row by stamp, including soft-deleted rows, and rewrites the three text fields; the
    ''' deleted flag is left as stored. After an exception it returns 0 and writes an error log
    ''' entry, as UpdateNew does.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer
        ' 1 - Success
        ' -2 - Error: Record not available for editing
        ' -4 - Error: No connection string

        If _VesselsConnectionString <> "" Then
            Dim connVessel As SqlConnection
            Dim sql As String
            Dim cmd As SqlCommand
            Dim dataread As SqlDataReader

            connVessel = New SqlConnection(_VesselsConnectionString)
            ' Matches by stamp only, so a soft-deleted row can still be edited.
            sql = "SELECT * FROM MAUnits WHERE MAU_ItemStamp=@MAU_ItemStamp"
            cmd = New SqlCommand(sql, connVessel)
            cmd.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)
            Try
                connVessel.Open()
                dataread = cmd.ExecuteReader
                If dataread.Read Then
                    dataread.Close()
                    ' The stamp is written back to its own value, which leaves the row's identity
                    ' unchanged.
                    sql = "UPDATE MAUnits SET MAU_ItemStamp=@MAU_ItemStamp, MAU_UnitTitle=@MAU_UnitTitle, MAU_UnitTitleEng=@MAU_UnitTitleEng, MAU_UnitDescription=@MAU_UnitDescription " &
                          "WHERE MAU_ItemStamp=@MAU_ItemStamp"
                    Dim cmdUpdate As New SqlCommand(sql, connVessel)
                    cmdUpdate.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@MAU_UnitTitle", _UnitTitle)
                    cmdUpdate.Parameters.AddWithValue("@MAU_UnitTitleEng", _UnitTitleEng)
                    cmdUpdate.Parameters.AddWithValue("@MAU_UnitDescription", _UnitDescription)

                    Dim retValue As Integer = cmdUpdate.ExecuteNonQuery()
                    connVessel.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    ' Returns the affected row count, which is 1 when exactly one row holds this
                    ' stamp.
                    Return retValue
                Else
                    dataread.Close()
                    connVessel.Close()

                    ExportLogger.Synchronized = "Err"
                    ' No row carries this stamp, for instance when the constructor found none and
                    ' kept the given stamp.
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -2
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExMAUnit_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                connVessel.Close()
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
    ''' Soft-deletes the row found by stamp. The row stays in MAUnits with its flag set to True, so
    ''' UpdateNew ignores it as a duplicate and UpdateUnDelete can revive it by title. After an
    ''' exception it returns 0 and logs the exception message.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer
        ' 1 - Success
        ' -3 - Error: No record found for deleting
        ' -4 - Error: No connection string

        If _VesselsConnectionString <> "" Then
            Dim connVessel As SqlConnection
            Dim sql As String
            Dim cmd As SqlCommand
            Dim dataread As SqlDataReader

            connVessel = New SqlConnection(_VesselsConnectionString)
            sql = "SELECT * FROM MAUnits WHERE MAU_ItemStamp=@MAU_ItemStamp"
            cmd = New SqlCommand(sql, connVessel)
            cmd.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)
            Try
                connVessel.Open()
                dataread = cmd.ExecuteReader
                If dataread.Read Then
                    dataread.Close()
                    sql = "UPDATE MAUnits SET MAU_IsDeleted=@MAU_IsDeleted WHERE MAU_ItemStamp=@MAU_ItemStamp"
                    Dim cmdDelete As New SqlCommand(sql, connVessel)
                    ' The in-memory flag is set only after the update has run, so it keeps its old
                    ' value if the command throws.
                    cmdDelete.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)
                    cmdDelete.Parameters.AddWithValue("@MAU_IsDeleted", True)

                    Dim retValue As Integer = cmdDelete.ExecuteNonQuery()
                    _IsDeleted = True
                    connVessel.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return retValue
                Else
                    dataread.Close()
                    connVessel.Close()

                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -3
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExMAUnit_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                connVessel.Close()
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
    ''' Clears the deleted flag on every row whose title equals UnitTitle, whatever its stamp, and
    ''' returns how many rows changed. Unlike the other Update methods it writes no log entry,
    ''' leaving that to its caller. After an exception it only shows the message and returns 0.
    ''' </summary>
    Public Function UpdateUnDelete(SyncFileName As String) As Integer
        ' 1 - Success
        ' -3 - Error: Record not available for un-deleting
        ' -4 - Error: No connection string

        If _VesselsConnectionString <> "" Then
            Dim connVessel As SqlConnection
            Dim sql As String
            Dim cmd As SqlCommand
            Dim dataread As SqlDataReader

            connVessel = New SqlConnection(_VesselsConnectionString)
            sql = "SELECT * FROM MAUnits WHERE MAU_UnitTitle=@MAU_UnitTitle"
            cmd = New SqlCommand(sql, connVessel)
            cmd.Parameters.AddWithValue("@MAU_UnitTitle", _UnitTitle)
            Try
                connVessel.Open()
                dataread = cmd.ExecuteReader
                If dataread.Read Then
                    dataread.Close()
                    sql = "UPDATE MAUnits SET MAU_IsDeleted=@MAU_IsDeleted WHERE MAU_UnitTitle=@MAU_UnitTitle"
                    Dim cmdDelete As New SqlCommand(sql, connVessel)
                    ' The in-memory flag is cleared before the command runs, so it reads False
                    ' even if the update then fails.
                    _IsDeleted = False
                    cmdDelete.Parameters.AddWithValue("@MAU_UnitTitle", _UnitTitle)
                    cmdDelete.Parameters.AddWithValue("@MAU_IsDeleted", _IsDeleted)

                    Dim retValue As Integer = cmdDelete.ExecuteNonQuery()
                    connVessel.Close()

                    Return retValue
                Else
                    dataread.Close()
                    connVessel.Close()

                    Return -3
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExMAUnit_UpdateUndelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

#End Region

#Region "IDisposable Support"
    ' To detect redundant calls
    Private disposedValue As Boolean = False

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing is released here, because connections are opened and closed inside each method;
        ' disposing only sets the flag.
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
