' Wraps one row of the TADocuments table, which links a task stamp to a document stamp, and keeps
' that row's values in the properties along with a loaded clsDocument. The first constructor
' creates a new, unsaved link with a fresh GUID stamp. The second constructor reads an existing
' row by its stamp, or creates a blank new record when the stamp is empty. UpdateNew inserts only
' when no row has ItemStamp, while UpdateEdit and UpdateDelete change only a row that already
' exists, and each successful write is then passed to clsExportLogger. DisposeMe releases Document
' before the object itself.
Imports DevExpress.XtraEditors

Public Class clsTADocument
    Implements IDisposable

    Property ItemStamp As String
    Property TaskItemStamp As String
    Property DocumentItemStamp As String
    Property IsNew As Boolean
    Property IsDeleted As Boolean
    Property ConnectionString As String

    ''' <summary>
    ''' Set by the constructors from DocumentItemStamp. It stays Nothing when the second constructor
    ''' skips the load: for an export load, for an empty connection string, or when the query
    ''' throws. Callers must check it before use.
    ''' </summary>
    Public Document As clsDocument

    ''' <summary>
    ''' Nothing is written to the database here; the row exists only after UpdateNew runs.
    ''' </summary>
    Public Sub New(TaskItemStamp As String, DocumentItemStamp As String, VesselConnectionString As String)
        Me.ItemStamp = System.Guid.NewGuid.ToString
        Me.TaskItemStamp = TaskItemStamp
        Me.DocumentItemStamp = DocumentItemStamp
        Me.IsNew = True
        Me.IsDeleted = False
        Me.ConnectionString = VesselConnectionString

        Me.Document = New clsDocument(Me.DocumentItemStamp, Me.ConnectionString, False)
    End Sub
    ''' <summary>
    ''' Loads the row whose TAD_ItemStamp equals ItemStamp. An empty ItemStamp instead gives a new
    ''' record like the first constructor, but with blank task and document stamps. With an empty
    ''' connection string, only ItemStamp and ConnectionString are set.
    ''' </summary>
    Public Sub New(ItemStamp As String, VesselConnectionString As String, Optional IsFromExport As Boolean = False)
        If ItemStamp <> "" Then
            Me.ConnectionString = VesselConnectionString
            Me.ItemStamp = ItemStamp

            If Me.ConnectionString <> "" Then
                Dim ConnectionString As String = Me.ConnectionString
                Dim con As New SqlClient.SqlConnection(ConnectionString)
                Dim cmd As SqlClient.SqlCommand = Nothing
                Dim StrSql As String = "SELECT * FROM TADocuments WHERE TAD_ItemStamp=@TAD_ItemStamp"
                cmd = New SqlClient.SqlCommand(StrSql, con)
                cmd.Parameters.AddWithValue("@TAD_ItemStamp", ItemStamp)
                Try
                    con.Open()
                    Dim drMain As SqlClient.SqlDataReader = cmd.ExecuteReader
                    ' Only the first matching row is read. Null columns become empty strings or
                    ' False.
                    If drMain.Read Then
                        If drMain.Item("TAD_TaskItemStamp") Is DBNull.Value Then
                            Me.TaskItemStamp = ""
                        Else
                            Me.TaskItemStamp = drMain.Item("TAD_TaskItemStamp").ToString
                        End If
                        If drMain.Item("TAD_DocumentItemStamp") Is DBNull.Value Then
                            Me.DocumentItemStamp = ""
                        Else
                            Me.DocumentItemStamp = drMain.Item("TAD_DocumentItemStamp").ToString
                        End If

                        Me.IsNew = False

                        If drMain.Item("TAD_IsDeleted") Is DBNull.Value Then
                            Me.IsDeleted = False
                        Else
                            ' The stored bit value is converted implicitly to Boolean.
                            Me.IsDeleted = drMain.Item("TAD_IsDeleted")
                        End If
                    Else
                        ' No row matched, so the stamps are blanked. IsNew is not assigned on this
                        ' path and keeps its default of False.
                        Me.TaskItemStamp = ""
                        Me.DocumentItemStamp = ""
                        Me.IsDeleted = False
                        Me.ConnectionString = VesselConnectionString
                    End If
                    drMain.Close()
                    con.Close()

                    ' Export loads skip the clsDocument read, so Document stays Nothing.
                    If IsFromExport = False Then
                        Me.Document = New clsDocument(Me.DocumentItemStamp, Me.ConnectionString, False)
                    End If
                Catch ex As Exception
                    ' Any failure, including one raised while building clsDocument, is shown to
                    ' the user. Construction still completes with whichever fields were set before
                    ' the failure.
                    con.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp means a new, unsaved link with a freshly generated GUID.
            Me.ItemStamp = System.Guid.NewGuid.ToString
            Me.TaskItemStamp = ""
            Me.DocumentItemStamp = ""
            Me.IsNew = True
            Me.IsDeleted = False
            Me.ConnectionString = VesselConnectionString

            Me.Document = New clsDocument(Me.DocumentItemStamp, Me.ConnectionString, False)
        End If
    End Sub
    ''' <summary>
    ''' Releases the loaded document first, calling its DisposeMe and then its Dispose, and then
    ''' this object. Dispose on this class only records disposedValue.
    ''' </summary>
    Public Sub DisposeMe()
        If Me.Document IsNot Nothing Then
            Me.Document.DisposeMe()
            Me.Document.Dispose()
        End If

        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Returns the number of rows inserted, or -1 when the stamp is already stored, or -4 when
    ''' there is no connection string. After an exception it returns 0, because the Catch shows the
    ''' message and has no Return.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If Me.ConnectionString <> "" Then
            Dim ConnectionString As String = Me.ConnectionString
            Dim con As New SqlClient.SqlConnection(ConnectionString)
            Dim cmd As SqlClient.SqlCommand = Nothing
            Dim StrSql As String = "SELECT * FROM TADocuments WHERE TAD_ItemStamp=@TAD_ItemStamp"
            cmd = New SqlClient.SqlCommand(StrSql, con)
            cmd.Parameters.AddWithValue("@TAD_ItemStamp", Me._ItemStamp)
            Try
                con.Open()
                Dim drMain As SqlClient.SqlDataReader = cmd.ExecuteReader
                ' The existence check stops a second call from inserting a duplicate row. The
                ' reader is closed before the connection is reused for the INSERT.
                If drMain.Read = False Then
                    drMain.Close()

                    ' No column list is given, so the four values must follow the table's column
                    ' order.
                    StrSql = "INSERT INTO TADocuments VALUES (@TAD_ItemStamp, @TAD_TaskItemStamp, @TAD_DocumentItemStamp, @TAD_IsDeleted)"
                    Dim cmdInsert As New SqlClient.SqlCommand(StrSql, con)
                    cmdInsert.Parameters.AddWithValue("@TAD_ItemStamp", Me._ItemStamp)
                    cmdInsert.Parameters.AddWithValue("@TAD_TaskItemStamp", Me._TaskItemStamp)
                    cmdInsert.Parameters.AddWithValue("@TAD_DocumentItemStamp", Me._DocumentItemStamp)
                    cmdInsert.Parameters.AddWithValue("@TAD_IsDeleted", Me._IsDeleted)
                    Dim iResult As Integer = cmdInsert.ExecuteNonQuery()
                    con.Close()

                    Me._IsNew = False

                    'LOG NEW ENTRY
                    Dim Logger As New clsExportLogger("_clsExTADocument", Me._ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "", SyncFileName, "")
                    ' The log call runs after the insert is committed and the connection is
                    ' closed. If it throws, the Catch shows the error and the function returns 0
                    ' even though the row was stored.
                    Logger.UpdateNewEntry(IsFromExport)

                    Return iResult
                Else
                    drMain.Close()
                    con.Close()
                    Return -1
                End If
            Catch ex As Exception
                con.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Rewrites the task and document stamps of an existing row. TAD_IsDeleted is left as stored,
    ''' so deletion goes only through UpdateDelete. Returns the rows affected, -2 when no row has
    ''' ItemStamp, -4 with no connection string, and 0 after a shown exception.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If Me.ConnectionString <> "" Then
            Dim ConnectionString As String = Me.ConnectionString
            Dim con As New SqlClient.SqlConnection(ConnectionString)
            Dim cmd As SqlClient.SqlCommand = Nothing
            Dim StrSql As String = "SELECT * FROM TADocuments WHERE TAD_ItemStamp=@TAD_ItemStamp"
            cmd = New SqlClient.SqlCommand(StrSql, con)
            cmd.Parameters.AddWithValue("@TAD_ItemStamp", Me._ItemStamp)
            Try
                con.Open()
                Dim drMain As SqlClient.SqlDataReader = cmd.ExecuteReader
                If drMain.Read Then
                    drMain.Close()

                    ' The same @TAD_ItemStamp parameter is used in both SET and WHERE, so the
                    ' stamp is written back unchanged and cannot be renamed here.
                    StrSql = "UPDATE TADocuments SET TAD_ItemStamp=@TAD_ItemStamp, TAD_TaskItemStamp=@TAD_TaskItemStamp, TAD_DocumentItemStamp=@TAD_DocumentItemStamp WHERE TAD_ItemStamp=@TAD_ItemStamp"
                    Dim cmdUpdate As New SqlClient.SqlCommand(StrSql, con)
                    cmdUpdate.Parameters.AddWithValue("@TAD_ItemStamp", ItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@TAD_TaskItemStamp", TaskItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@TAD_DocumentItemStamp", DocumentItemStamp)
                    Dim iResult As Integer = cmdUpdate.ExecuteNonQuery()
                    con.Close()

                    Me._IsNew = False

                    'LOG EDIT ENTRY
                    Dim Logger As New clsExportLogger("_clsExTADocument", Me._ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "", SyncFileName, "")
                    Logger.UpdateNewEntry(IsFromExport)

                    Return iResult
                Else
                    drMain.Close()
                    con.Close()
                    Return -2
                End If
            Catch ex As Exception
                con.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Soft delete: the row stays and only TAD_IsDeleted becomes True, which stops clsTADocuments
    ''' from listing it. Returns the rows affected, -3 when no row has ItemStamp, -4 with no
    ''' connection string, and 0 after a shown exception.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If Me.ConnectionString <> "" Then
            Dim ConnectionString As String = Me.ConnectionString
            Dim con As New SqlClient.SqlConnection(ConnectionString)
            Dim cmd As SqlClient.SqlCommand = Nothing
            Dim StrSql As String = "SELECT * FROM TADocuments WHERE TAD_ItemStamp=@TAD_ItemStamp"
            cmd = New SqlClient.SqlCommand(StrSql, con)
            cmd.Parameters.AddWithValue("@TAD_ItemStamp", Me._ItemStamp)
            Try
                con.Open()
                Dim drMain As SqlClient.SqlDataReader = cmd.ExecuteReader
                If drMain.Read Then
                    drMain.Close()

                    StrSql = "UPDATE TADocuments SET TAD_IsDeleted=@TAD_IsDeleted WHERE TAD_ItemStamp=@TAD_ItemStamp"
                    Dim cmdUpdate As New SqlClient.SqlCommand(StrSql, con)
                    ' The flag is set only after the update has run, so the stored value and the
                    ' object state agree.
                    cmdUpdate.Parameters.AddWithValue("@TAD_ItemStamp", Me._ItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@TAD_IsDeleted", True)
                    Dim iResult As Integer = cmdUpdate.ExecuteNonQuery()
                    Me._IsDeleted = True
                    con.Close()

                    Me._IsNew = False

                    'LOG DELETE ENTRY
                    Dim Logger As New clsExportLogger("_clsExTADocument", Me._ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "", SyncFileName, "")
                    Logger.UpdateNewEntry(IsFromExport)

                    Return iResult
                Else
                    drMain.Close()
                    con.Close()
                    Return -3
                End If
            Catch ex As Exception
                con.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

#Region "Dispose"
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
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
