' Maps one row of the MADrawings table onto an object. The constructors and the Load methods fill
' the private fields from a row found by item stamp or by title. UpdateNew, UpdateEdit and
' UpdateDelete first check that the row exists, then write the fields back and record the change
' through clsExportLogger. _DrawingFileNameGhost holds the file name as it was loaded, so
' UpdateEdit can tell whether the file changed; an object should therefore be loaded or
' constructed before it is edited. Database errors are shown in an XtraMessageBox and not
' rethrown, and update failures come back as negative return codes.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Each database method opens and closes its own SqlConnection, so the object holds no open
''' resources between calls.
''' </summary>
Public Class clsMADrawing
    Implements IDisposable

    ''' <summary>
    ''' Key of the row in MADrawings (MAD_ItemStamp). New objects get a fresh GUID string, while
    ''' LoadByName sets it to "" when no title matches.
    ''' </summary>
    Private _ItemStamp As String
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' Mirrors MAD_IsDeleted, a soft-delete flag. Only UpdateDelete writes it to the database;
    ''' UpdateEdit leaves the column unchanged.
    ''' </summary>
    Private _IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    Private _DrawingTitle As String
    Public Property DrawingTitle() As String
        Get
            Return _DrawingTitle
        End Get
        Set(value As String)
            _DrawingTitle = value
        End Set
    End Property

    ''' <summary>
    ''' When the row's MAD_ComponentItemStamp is NULL, the constructor uses its argument and the
    ''' Load methods keep whatever value the object already held.
    ''' </summary>
    Private _ComponentItemStamp As String
    Public Property ComponentItemStamp() As String
        Get
            Return _ComponentItemStamp
        End Get
        Set(value As String)
            _ComponentItemStamp = value
        End Set
    End Property

    Private _DrawingDescription As String
    Public Property DrawingDescription() As String
        Get
            Return _DrawingDescription
        End Get
        Set(value As String)
            _DrawingDescription = value
        End Set
    End Property

    Private _DrawingFileName As String
    Public Property DrawingFileName() As String
        Get
            Return _DrawingFileName
        End Get
        Set(value As String)
            _DrawingFileName = value
        End Set
    End Property

    ''' <summary>
    ''' Snapshot of DrawingFileName taken at load time. UpdateEdit compares against it to choose the
    ''' flag it passes to the export logger, so a file change must go through DrawingFileName, not
    ''' this property.
    ''' </summary>
    Private _DrawingFileNameGhost As String
    Public Property DrawingFileNameGhost() As String
        Get
            Return _DrawingFileNameGhost
        End Get
        Set(value As String)
            _DrawingFileNameGhost = value
        End Set
    End Property

    ''' <summary>
    ''' Every load and update reads from this value. When it is empty, the loads skip the database
    ''' and the updates return -4.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new, unsaved drawing: a fresh GUID stamp, an empty title, description, file name
    ''' and component stamp, and no database access. UpdateNew would insert it.
    ''' </summary>
    Sub New(VesselConnectionString As String)
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString
        _IsDeleted = False
        _DrawingTitle = ""
        _ComponentItemStamp = ""
        _DrawingDescription = ""
        _DrawingFileName = ""
        _DrawingFileNameGhost = ""
    End Sub

    ''' <summary>
    ''' Loads the drawing with this stamp, but only if it is not soft-deleted. If no row matches,
    ''' the fields get defaults while the given stamp and ComponentItemStamp are kept. An empty
    ''' ItemStamp behaves like the first constructor, except that the component stamp is taken from
    ''' the argument. If the stamp is set but the connection string is empty, only the stamp and
    ''' connection string are assigned and the other fields stay Nothing.
    ''' </summary>
    Sub New(ItemStamp As String, ComponentItemStamp As String, VesselConnectionString As String, Optional IsFromExport As Boolean = False)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            If _ConnectionString <> "" Then
                Dim connString As String = _ConnectionString
                Dim conn As New SqlConnection(connString)
                ' The MAD_IsDeleted='False' filter means a soft-deleted row takes the not-found
                ' branch below.
                Dim sql As String = "SELECT * FROM MADrawings WHERE MAD_ItemStamp=@MAD_ItemStamp AND MAD_IsDeleted='False'"
                Dim cmd As New SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)

                Try
                    conn.Open()
                    Dim dr As SqlDataReader = cmd.ExecuteReader
                    ' Only the first row returned is read.
                    If dr.Read Then
                        If dr.Item("MAD_IsDeleted") Is DBNull.Value Then _
                            _IsDeleted = False Else _IsDeleted = CBool(dr.Item("MAD_IsDeleted"))
                        If dr.Item("MAD_DrawingTitle") Is DBNull.Value Then _
                            _DrawingTitle = "" Else _DrawingTitle = dr.Item("MAD_DrawingTitle").ToString
                        ' A NULL column falls back to the ComponentItemStamp argument rather than
                        ' to "".
                        If dr.Item("MAD_ComponentItemStamp") Is DBNull.Value Then _
                            _ComponentItemStamp = ComponentItemStamp Else _ComponentItemStamp = dr.Item("MAD_ComponentItemStamp").ToString
                        If dr.Item("MAD_DrawingDescription") Is DBNull.Value Then _
                            _DrawingDescription = "" Else _DrawingDescription = dr.Item("MAD_DrawingDescription").ToString
                        If dr.Item("MAD_DrawingFileName") Is DBNull.Value Then
                            _DrawingFileName = ""
                        Else
                            _DrawingFileName = dr.Item("MAD_DrawingFileName").ToString
                        End If
                        ' Records the loaded file name so a later UpdateEdit can detect a changed
                        ' file.
                        _DrawingFileNameGhost = _DrawingFileName
                    Else
                        _ConnectionString = VesselConnectionString
                        _IsDeleted = False
                        _DrawingTitle = ""
                        _ComponentItemStamp = ComponentItemStamp
                        _DrawingDescription = ""
                        _DrawingFileName = ""
                        _DrawingFileNameGhost = ""
                    End If
                    ' The reader is closed before its connection.
                    dr.Close()
                    conn.Close()
                Catch ex As Exception
                    conn.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "clsMADrawing_New_2", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString
            _ConnectionString = VesselConnectionString
            _IsDeleted = False
            _DrawingTitle = ""
            _ComponentItemStamp = ComponentItemStamp
            _DrawingDescription = ""
            _DrawingFileName = ""
            _DrawingFileNameGhost = ""
        End If
    End Sub

    ''' <summary>
    ''' Reloads the fields from the row with this stamp using the ConnectionString already held.
    ''' Unlike the constructor, it has no IsDeleted filter, so a soft-deleted row loads with
    ''' IsDeleted True. If no row matches, the fields are cleared but the given stamp and the
    ''' current ComponentItemStamp stay. An empty argument gives a new GUID and cleared fields.
    ''' </summary>
    Sub LoadByItemStamp(ByVal ItemStamp As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            If _ConnectionString <> "" Then
                Dim connString As String = _ConnectionString
                Dim conn As New SqlConnection(connString)
                Dim sql As String = "SELECT * FROM MADrawings WHERE MAD_ItemStamp=@MAD_ItemStamp"
                Dim cmd As New SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)

                Try
                    conn.Open()
                    Dim dr As SqlDataReader = cmd.ExecuteReader
                    If dr.Read Then
                        If dr.Item("MAD_IsDeleted") Is DBNull.Value Then _
                            _IsDeleted = False Else _IsDeleted = CBool(dr.Item("MAD_IsDeleted"))
                        If dr.Item("MAD_DrawingTitle") Is DBNull.Value Then _
                            _DrawingTitle = "" Else _DrawingTitle = dr.Item("MAD_DrawingTitle").ToString
                        ' A NULL column leaves the current ComponentItemStamp in place.
                        If dr.Item("MAD_ComponentItemStamp") Is DBNull.Value Then _
                            _ComponentItemStamp = _ComponentItemStamp Else _ComponentItemStamp = dr.Item("MAD_ComponentItemStamp").ToString
                        If dr.Item("MAD_DrawingDescription") Is DBNull.Value Then _
                            _DrawingDescription = "" Else _DrawingDescription = dr.Item("MAD_DrawingDescription").ToString
                        If dr.Item("MAD_DrawingFileName") Is DBNull.Value Then _
                            _DrawingFileName = "" Else _DrawingFileName = dr.Item("MAD_DrawingFileName").ToString
                        _DrawingFileNameGhost = _DrawingFileName
                    Else
                        _IsDeleted = False
                        _DrawingTitle = ""
                        _ComponentItemStamp = _ComponentItemStamp
                        _DrawingDescription = ""
                        _DrawingFileName = ""
                        ' Assigned after the file name is cleared, so the snapshot is "" as well.
                        _DrawingFileNameGhost = _DrawingFileName
                    End If
                    dr.Close()
                    conn.Close()
                Catch ex As Exception
                    conn.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString
            _IsDeleted = False
            _DrawingTitle = ""
            _ComponentItemStamp = _ComponentItemStamp
            _DrawingDescription = ""
            _DrawingFileName = ""
            _DrawingFileNameGhost = _DrawingFileName
        End If
    End Sub

    ''' <summary>
    ''' Looks a drawing up by title, including soft-deleted rows, and fills the fields from the
    ''' first match. The title is stored before the query because the query binds it as its
    ''' parameter. If nothing matches, or the name is empty, ItemStamp and DrawingTitle become "",
    ''' which lets a caller detect the miss by testing ItemStamp.
    ''' </summary>
    Sub LoadByName(ByVal DrawingName As String)

        If DrawingName <> "" Then
            _DrawingTitle = DrawingName
            If _ConnectionString <> "" Then
                Dim connString As String = _ConnectionString
                Dim conn As New SqlConnection(connString)
                Dim sql As String = "SELECT * FROM MADrawings WHERE MAD_DrawingTitle=@MAD_DrawingTitle"
                Dim cmd As New SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@MAD_DrawingTitle", _DrawingTitle)

                Try
                    conn.Open()
                    Dim dr As SqlDataReader = cmd.ExecuteReader
                    If dr.Read Then
                        ' The stamp comes from the row, replacing whatever stamp the object had,
                        ' so later updates target this row.
                        If dr.Item("MAD_ItemStamp") Is DBNull.Value Then _
                            _ItemStamp = "" Else _ItemStamp = dr.Item("MAD_ItemStamp").ToString
                        If dr.Item("MAD_IsDeleted") Is DBNull.Value Then _
                            _IsDeleted = False Else _IsDeleted = CBool(dr.Item("MAD_IsDeleted"))
                        If dr.Item("MAD_ComponentItemStamp") Is DBNull.Value Then _
                            _ComponentItemStamp = _ComponentItemStamp Else _ComponentItemStamp = dr.Item("MAD_ComponentItemStamp").ToString
                        If dr.Item("MAD_DrawingDescription") Is DBNull.Value Then _
                            _DrawingDescription = "" Else _DrawingDescription = dr.Item("MAD_DrawingDescription").ToString
                        If dr.Item("MAD_DrawingFileName") Is DBNull.Value Then _
                            _DrawingFileName = "" Else _DrawingFileName = dr.Item("MAD_DrawingFileName").ToString
                        _DrawingFileNameGhost = _DrawingFileName
                    Else
                        _ItemStamp = ""
                        _IsDeleted = False
                        ' The title passed in is discarded on a miss, so the object does not keep
                        ' a title it never found.
                        _DrawingTitle = ""
                        _ComponentItemStamp = _ComponentItemStamp
                        _DrawingDescription = ""
                        _DrawingFileName = ""
                        _DrawingFileNameGhost = _DrawingFileName
                    End If
                    dr.Close()
                    conn.Close()
                Catch ex As Exception
                    conn.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _ItemStamp = ""
            _IsDeleted = False
            _DrawingTitle = ""
            _ComponentItemStamp = _ComponentItemStamp
            _DrawingDescription = ""
            _DrawingFileName = ""
            _DrawingFileNameGhost = _DrawingFileName
        End If

    End Sub

    ''' <summary>
    ''' Only the extension of the given path is used, and the file itself is not read. For example
    ''' "C:\plans\deck.pdf" gives "DRA_" plus a new GUID plus ".pdf", and a path with no extension
    ''' gives just "DRA_" plus the GUID. Each call returns a different name. The result is not
    ''' stored in DrawingFileName.
    ''' </summary>
    Public Function GenerateFileName(nBaseDrawingFilePath As String) As String
        Dim fInfo As New IO.FileInfo(nBaseDrawingFilePath)
        Dim nExtension = fInfo.Extension
        Dim nDrawingFileName As String = "DRA_" & Guid.NewGuid.ToString & nExtension
        Return nDrawingFileName
    End Function

    ''' <summary>
    ''' Uses the connection string passed in, not this object's, and returns True only if a drawing
    ''' with this title is not soft-deleted. A database error is shown and gives False.
    ''' </summary>
    Public Function IsDrawing(ByVal DrawingName As String, relVesselConnectionString As String) As Boolean
        Dim nConnectionString As String = relVesselConnectionString
        Dim nResult As Boolean = False
        If nConnectionString <> "" Then
            Dim nSQLConnection As New SqlConnection(nConnectionString)
            Dim nSQLCommand As String = "SELECT * FROM MADrawings WHERE MAD_DrawingTitle=@MAD_DrawingTitle AND MAD_IsDeleted='False'"
            Dim nSQLCmd As New SqlCommand(nSQLCommand, nSQLConnection)
            nSQLCmd.Parameters.AddWithValue("@MAD_DrawingTitle", DrawingName)
            Try
                nSQLConnection.Open()
                Dim nSQLDR As SqlDataReader = nSQLCmd.ExecuteReader
                ' Any number of matching rows gives True; the loop only confirms that at least one
                ' row exists.
                While nSQLDR.Read
                    nResult = True
                End While
                nSQLDR.Close()
                nSQLConnection.Close()
            Catch ex As Exception
                nSQLConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Return nResult
    End Function


    ''' <summary>
    ''' Inserts this object as a new row, but only if no row, deleted or not, already has the same
    ''' title; in that case it returns -1. On success it returns the insert's row count and logs the
    ''' change with operation code "N" and flag "Y". An empty ConnectionString returns -4, and a
    ''' database error is shown in a message box.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim connString As String = _ConnectionString
            Dim conn As New SqlConnection(connString)
            ' The duplicate check is by title, not by stamp. For example, after "Deck Plan" is
            ' soft-deleted, a new "Deck Plan" is still refused with -1.
            Dim SQL As String = "SELECT * FROM MADrawings WHERE MAD_DrawingTitle=@MAD_DrawingTitle"
            Dim cmd As New SqlCommand(SQL, conn)
            cmd.Parameters.AddWithValue("@MAD_DrawingTitle", _DrawingTitle)

            Try
                conn.Open()
                Dim dr As SqlDataReader = cmd.ExecuteReader
                If Not dr.Read Then
                    ' The reader must be closed before the same connection runs the insert,
                    ' because a SqlConnection allows only one open reader by default.
                    dr.Close()
                    ' VALUES has no column list, so the placeholders must follow the table's
                    ' column order. The parameters below are matched by name, so the order in
                    ' which they are added does not matter.
                    SQL = "INSERT INTO MADrawings VALUES (@MAD_ItemStamp, @MAD_IsDeleted, @MAD_DrawingTitle, @MAD_DrawingDescription, @MAD_DrawingFileName, @MAD_ComponentItemStamp)"
                    Dim cmdInsert As New SqlCommand(SQL, conn)
                    cmdInsert.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
                    cmdInsert.Parameters.AddWithValue("@MAD_IsDeleted", _IsDeleted)
                    cmdInsert.Parameters.AddWithValue("@MAD_DrawingTitle", _DrawingTitle)
                    cmdInsert.Parameters.AddWithValue("@MAD_ComponentItemStamp", _ComponentItemStamp)
                    cmdInsert.Parameters.AddWithValue("@MAD_DrawingDescription", _DrawingDescription)
                    cmdInsert.Parameters.AddWithValue("@MAD_DrawingFileName", _DrawingFileName)

                    Dim i As Integer = cmdInsert.ExecuteNonQuery
                    ' The connection is closed before logging because the logger is given the
                    ' connection string, not this connection.
                    conn.Close()
                    Dim nComponentExportLogger As New clsExportLogger("_clsExMADrawing", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "Y", SyncFileName, "")
                    nComponentExportLogger.UpdateNewEntry(IsFromExport)
                    Return i
                Else
                    conn.Close()
                    Return -1
                End If

            Catch ex As Exception
                conn.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Rewrites title, description, file name and component stamp on the row with this object's
    ''' stamp, leaving MAD_IsDeleted untouched. It returns the row count, -2 if no row has the
    ''' stamp, or -4 with no ConnectionString. The log entry uses "E", with flag "Y" only when the
    ''' file name differs from the loaded snapshot.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim connString As String = _ConnectionString
            Dim conn As New SqlConnection(connString)
            Dim SQL As String = "SELECT * FROM MADrawings WHERE MAD_ItemStamp=@MAD_ItemStamp"
            Dim cmd As New SqlCommand(SQL, conn)
            cmd.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)

            Try
                conn.Open()
                Dim dr As SqlDataReader = cmd.ExecuteReader
                If dr.Read Then
                    dr.Close()
                    ' MAD_ItemStamp is set to the same value it is matched on, so the key never
                    ' actually changes.
                    SQL = "UPDATE MADrawings SET MAD_ItemStamp=@MAD_ItemStamp, MAD_DrawingTitle=@MAD_DrawingTitle, MAD_DrawingDescription=@MAD_DrawingDescription, MAD_DrawingFileName=@MAD_DrawingFileName, MAD_ComponentItemStamp=@MAD_ComponentItemStamp WHERE MAD_ItemStamp=@MAD_ItemStamp"
                    Dim cmdUpdate As New SqlCommand(SQL, conn)
                    cmdUpdate.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@MAD_DrawingTitle", _DrawingTitle)
                    cmdUpdate.Parameters.AddWithValue("@MAD_ComponentItemStamp", _ComponentItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@MAD_DrawingDescription", _DrawingDescription)
                    cmdUpdate.Parameters.AddWithValue("@MAD_DrawingFileName", _DrawingFileName)

                    Dim i As Integer = cmdUpdate.ExecuteNonQuery
                    conn.Close()
                    ' For example, if "DRA_a.pdf" was loaded and DrawingFileName is now
                    ' "DRA_b.pdf", the logger gets "Y"; if the name is unchanged it gets "". The
                    ' snapshot is not refreshed here, so a second call on the same object compares
                    ' against the loaded value again.
                    If _DrawingFileName <> _DrawingFileNameGhost Then
                        Dim nComponentExportLogger As New clsExportLogger("_clsExMADrawing", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "Y", SyncFileName, "")
                        nComponentExportLogger.UpdateNewEntry(IsFromExport)
                    Else
                        Dim nComponentExportLogger As New clsExportLogger("_clsExMADrawing", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                        nComponentExportLogger.UpdateNewEntry(IsFromExport)
                    End If
                    Return i
                Else
                    dr.Close()
                    conn.Close()
                    Return -2
                End If

            Catch ex As Exception
                conn.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft-deletes the row with this stamp by setting MAD_IsDeleted, and the row stays in the
    ''' table. It returns the row count, -3 if no row has the stamp, or -4 with no ConnectionString,
    ''' and logs with "D" and an empty flag. Afterwards IsDrawing and the first constructor no
    ''' longer find the drawing, while UpdateNew still refuses its title.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim connString As String = _ConnectionString
            Dim conn As New SqlConnection(connString)
            Dim SQL As String = "SELECT * FROM MADrawings WHERE MAD_ItemStamp=@MAD_ItemStamp"
            Dim cmd As New SqlCommand(SQL, conn)
            cmd.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)

            Try
                conn.Open()
                Dim dr As SqlDataReader = cmd.ExecuteReader
                If dr.Read Then
                    dr.Close()
                    SQL = "UPDATE MADrawings SET MAD_IsDeleted=@MAD_IsDeleted WHERE MAD_ItemStamp=@MAD_ItemStamp"
                    Dim cmdUpdate As New SqlCommand(SQL, conn)
                    ' Set before the parameter is bound so that True is what gets written, and so
                    ' the object matches the row afterwards.
                    _IsDeleted = True
                    cmdUpdate.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@MAD_IsDeleted", _IsDeleted)

                    Dim i As Integer = cmdUpdate.ExecuteNonQuery
                    conn.Close()
                    Dim nComponentExportLogger As New clsExportLogger("_clsExMADrawing", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    nComponentExportLogger.UpdateNewEntry(IsFromExport)
                    Return i
                Else
                    dr.Close()
                    conn.Close()
                    Return -3
                End If

            Catch ex As Exception
                conn.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function


#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Follows the standard dispose pattern; the class declares no finalizer of its own.
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class
