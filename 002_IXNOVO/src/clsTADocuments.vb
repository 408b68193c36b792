' Loads every TADocuments row of one task that is not flagged deleted into TADocumentsCollection,
' keyed by its stamp. The constructor and Load run the same query, so Load can refill an existing
' instance for another task or connection. Each row becomes a clsTADocument, which rereads its own
' row and document on its own connection while the list reader is still open. DisposeMe releases
' every entry and then drops the collection.
Imports DevExpress.XtraEditors

Public Class clsTADocuments
    Implements IDisposable

    Property ConnectionString As String
    Property TaskItemStamp As String

    ''' <summary>
    ''' A SortedList orders entries by the stamp string, not by database order. A repeated stamp
    ''' makes Add throw.
    ''' </summary>
    Public TADocumentsCollection As New SortedList(Of String, clsTADocument)

    Public Sub New(TaskItemStamp As String, VesselConnectionString As String)
        Me.ConnectionString = VesselConnectionString
        Me.TaskItemStamp = TaskItemStamp
        ' Cleared first, so an empty connection string or a task with no rows leaves the
        ' collection empty. An exception during the read keeps the entries added before it.
        TADocumentsCollection.Clear()
        If Me.ConnectionString <> "" Then
            Dim ConnectionString As String = Me.ConnectionString
            Dim con As New SqlClient.SqlConnection(ConnectionString)
            Dim cmd As SqlClient.SqlCommand = Nothing
            ' The 'False' literal is compared with the bit column. Rows whose TAD_IsDeleted is
            ' null do not satisfy the condition and are not listed.
            Dim StrSql As String = "SELECT * FROM TADocuments WHERE TAD_TaskItemStamp=@TAD_TaskItemStamp AND TAD_IsDeleted='False'"

            cmd = New SqlClient.SqlCommand(StrSql, con)
            cmd.Parameters.AddWithValue("@TAD_TaskItemStamp", TaskItemStamp)
            Try
                con.Open()
                Dim drMain As SqlClient.SqlDataReader = cmd.ExecuteReader
                ' The first Read plus the loop visit every row once. Passing False as IsFromExport
                ' makes each entry load its clsDocument.
                If drMain.Read Then
                    TADocumentsCollection.Add(drMain.Item("TAD_ItemStamp").ToString, New clsTADocument(drMain.Item("TAD_ItemStamp").ToString, Me.ConnectionString, False))
                    Do While drMain.Read = True
                        TADocumentsCollection.Add(drMain.Item("TAD_ItemStamp").ToString, New clsTADocument(drMain.Item("TAD_ItemStamp").ToString, Me.ConnectionString, False))
                    Loop
                End If
                drMain.Close()
                con.Close()

            Catch ex As Exception
                con.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    Public Sub Load(TaskItemStamp As String, VesselConnectionString As String)
        Me.ConnectionString = VesselConnectionString
        ' The new connection and task are stored before querying, so later calls on this instance
        ' use them.
        Me.TaskItemStamp = TaskItemStamp
        TADocumentsCollection.Clear()
        If Me.ConnectionString <> "" Then
            Dim ConnectionString As String = Me.ConnectionString
            Dim con As New SqlClient.SqlConnection(ConnectionString)
            Dim cmd As SqlClient.SqlCommand = Nothing
            Dim StrSql As String = "SELECT * FROM TADocuments WHERE TAD_TaskItemStamp=@TAD_TaskItemStamp AND TAD_IsDeleted='False'"

            cmd = New SqlClient.SqlCommand(StrSql, con)
            cmd.Parameters.AddWithValue("@TAD_TaskItemStamp", TaskItemStamp)
            Try
                con.Open()
                Dim drMain As SqlClient.SqlDataReader = cmd.ExecuteReader
                If drMain.Read Then
                    ' As in the constructor, each entry reloads its own stored row and document
                    ' and is keyed by the stored stamp.
                    TADocumentsCollection.Add(drMain.Item("TAD_ItemStamp").ToString, New clsTADocument(drMain.Item("TAD_ItemStamp").ToString, Me.ConnectionString, False))
                    Do While drMain.Read = True
                        TADocumentsCollection.Add(drMain.Item("TAD_ItemStamp").ToString, New clsTADocument(drMain.Item("TAD_ItemStamp").ToString, Me.ConnectionString, False))
                    Loop
                End If
                drMain.Close()
                con.Close()

            Catch ex As Exception
                con.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    Public Sub DisposeMe()
        ' Walks backwards by index and calls DisposeMe on each entry, which also releases that
        ' entry's document.
        For i = TADocumentsCollection.Count - 1 To 0 Step -1
            TADocumentsCollection.ElementAt(i).Value.DisposeMe()
        Next

        ' After this the instance cannot be reloaded, because Load calls Clear on a collection
        ' that is now Nothing.
        TADocumentsCollection = Nothing

        Me.Dispose()
    End Sub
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
