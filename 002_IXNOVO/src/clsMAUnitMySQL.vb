' Maps one row of the MySQL maunits table onto an in-memory unit record, keyed by a GUID text
' stamp. An object is built from a connection string, optionally loaded by stamp, title or English
' title, then written back through one of five Update functions: insert, edit, soft delete, hard
' delete or restore. Every database call opens its own connection, runs a parameterised lookup and
' then, if needed, a second command on the same connection, and closes it before returning. The
' load and update paths share the private fields, so a load must precede an edit, delete or
' restore for the right stamp to be used. Errors are shown in a DevExpress message box, not
' thrown.
Imports MySql.Data.MySqlClient

Public Class clsMAUnitMySQL
    Implements System.IDisposable
    ''' <summary>
    ''' Row key matched against MAU_ItemStamp; new objects get a fresh GUID string, while a failed
    ''' name lookup sets it to an empty string.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' Soft-delete flag: UpdateDelete sets it True and UpdateUnDelete sets it False, while
    ''' UpdateRemove erases the row instead.
    ''' </summary>
    Private _IsDeleted As Boolean
    Private _UnitTitle As String
    Private _UnitTitleEng As String
    Private _UnitDescription As String
    ''' <summary>
    ''' Falls back to Date.Now whenever there is no stored value, so a new or unmatched unit always
    ''' carries the current time.
    ''' </summary>
    Private _DateModified As Date

    ''' <summary>
    ''' When empty, every load leaves the fields untouched apart from the key, and every Update
    ''' function returns -4 without touching the database.
    ''' </summary>
    Private _VoyagerExternalDataConnectionString As String
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property
    Public Property UnitTitle() As String
        Get
            Return _UnitTitle
        End Get
        Set(value As String)
            _UnitTitle = value
        End Set
    End Property
    Public Property UnitTitleEng() As String
        Get
            Return _UnitTitleEng
        End Get
        Set(value As String)
            _UnitTitleEng = value
        End Set
    End Property
    Public Property UnitDescription() As String
        Get
            Return _UnitDescription
        End Get
        Set(value As String)
            _UnitDescription = value
        End Set
    End Property
    Public Property DateModified() As Date
        Get
            Return _DateModified
        End Get
        Set(ByVal value As Date)
            _DateModified = value
        End Set
    End Property
    ''' <summary>
    ''' The load methods read the connection through this property, while the constructors and
    ''' Update functions read the field directly; both see the same value.
    ''' </summary>
    Public Property VoyagerExternalDataConnectionString() As String
        Get
            Return _VoyagerExternalDataConnectionString
        End Get
        Set(ByVal value As String)
            _VoyagerExternalDataConnectionString = value
        End Set
    End Property

    'make new object
    Public Sub New(VoyagerExternalDataConnectionString As String)
        ' A fresh GUID means the object is not yet in the table; UpdateNew inserts it under this
        ' stamp.
        _ItemStamp = System.Guid.NewGuid.ToString
        _VoyagerExternalDataConnectionString = VoyagerExternalDataConnectionString
        _IsDeleted = False
        _UnitTitle = ""
        _UnitTitleEng = ""
        _UnitDescription = ""
        _DateModified = Date.Now
    End Sub
    ''' <summary>
    ''' Loads the unit with the given stamp; an empty stamp gives the same blank unit as the
    ''' one-argument constructor.
    ''' </summary>
    Public Sub New(ItemStamp As String, VoyagerExternalDataConnectionString As String, Optional IsFromExport As Boolean = False)

        ' With a non-empty stamp but an empty connection string, only the stamp and connection
        ' fields are set, so the strings stay Nothing and DateModified stays Date.MinValue.
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _VoyagerExternalDataConnectionString = VoyagerExternalDataConnectionString

            If VoyagerExternalDataConnectionString <> "" Then
                Dim MysqlConn As MySqlConnection
                MysqlConn = New MySqlConnection(_VoyagerExternalDataConnectionString)
                Dim sql As String
                sql = "SELECT * FROM maunits WHERE MAU_ItemStamp=@MAU_ItemStamp"
                Dim command As MySqlCommand
                command = New MySqlCommand(sql, MysqlConn)
                ' The stamp is bound as a parameter, so quotes in it cannot change the query text.
                command.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)

                Try
                    MysqlConn.Open()
                    Dim reader As MySqlDataReader = command.ExecuteReader()
                    ' Only the first row is read; any further rows with the same stamp are
                    ' ignored.
                    If reader.Read Then
                        ' Each NULL column maps to a neutral value (False, an empty string or the
                        ' current time) so the object never holds DBNull.
                        If reader("MAU_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' The column value is converted to Boolean by Visual Basic's implicit
                            ' conversion, so a value it cannot convert raises an exception that
                            ' lands in the Catch block.
                            _IsDeleted = reader("MAU_IsDeleted")
                        End If
                        If reader("MAU_UnitTitle") Is DBNull.Value Then
                            _UnitTitle = ""
                        Else
                            _UnitTitle = reader("MAU_UnitTitle").ToString
                        End If
                        If reader("MAU_UnitTitleEng") Is DBNull.Value Then
                            _UnitTitleEng = ""
                        Else
                            _UnitTitleEng = reader("MAU_UnitTitleEng").ToString
                        End If
                        If reader("MAU_UnitDescription") Is DBNull.Value Then
                            _UnitDescription = ""
                        Else
                            _UnitDescription = reader("MAU_UnitDescription").ToString
                        End If
                        If reader("MAU_DateModified") Is DBNull.Value Then
                            _DateModified = Date.Now
                        Else
                            _DateModified = reader("MAU_DateModified")
                        End If
                    Else
                        _VoyagerExternalDataConnectionString = VoyagerExternalDataConnectionString
                        _IsDeleted = False
                        _UnitTitle = ""
                        _UnitTitleEng = ""
                        _UnitDescription = ""
                        _DateModified = Date.Now
                    End If
                    ' The reader is closed before the connection so the connection is free for no
                    ' further command; each method owns and closes its own connection.
                    reader.Close()
                    MysqlConn.Close()
                Catch ex As Exception
                    ' On any failure the fields already read keep their new values and the rest
                    ' keep their old ones, so the object can be half loaded.
                    MysqlConn.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp is treated as a request for a brand-new unit rather than a lookup.
            _ItemStamp = System.Guid.NewGuid.ToString
            _VoyagerExternalDataConnectionString = VoyagerExternalDataConnectionString
            _IsDeleted = False
            _UnitTitle = ""
            _UnitTitleEng = ""
            _UnitDescription = ""
            _DateModified = Date.Now
        End If

    End Sub
    ''' <summary>
    ''' Reloads this object in place from the row with the given stamp, following the same rules as
    ''' the loading constructor.
    ''' </summary>
    Public Sub LoadByItemStamp(ItemStamp As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            ' Without a connection string only the stamp changes, and the other fields keep
            ' whatever the object held before.
            If VoyagerExternalDataConnectionString <> "" Then
                Dim MysqlConn As MySqlConnection
                MysqlConn = New MySqlConnection(VoyagerExternalDataConnectionString)
                Dim sql As String
                sql = "SELECT * FROM maunits WHERE MAU_ItemStamp=@MAU_ItemStamp"
                Dim command As MySqlCommand
                command = New MySqlCommand(sql, MysqlConn)
                command.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)

                Try
                    MysqlConn.Open()
                    Dim reader As MySqlDataReader = command.ExecuteReader()
                    ' Matching does not look at MAU_IsDeleted, so a soft-deleted unit is loaded
                    ' too, with IsDeleted True.
                    If reader.Read Then
                        If reader("MAU_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = reader("MAU_IsDeleted")
                        End If
                        If reader("MAU_UnitTitle") Is DBNull.Value Then
                            _UnitTitle = ""
                        Else
                            _UnitTitle = reader("MAU_UnitTitle").ToString
                        End If
                        If reader("MAU_UnitTitleEng") Is DBNull.Value Then
                            _UnitTitleEng = ""
                        Else
                            _UnitTitleEng = reader("MAU_UnitTitleEng").ToString
                        End If
                        If reader("MAU_UnitDescription") Is DBNull.Value Then
                            _UnitDescription = ""
                        Else
                            _UnitDescription = reader("MAU_UnitDescription").ToString
                        End If
                        If reader("MAU_DateModified") Is DBNull.Value Then
                            _DateModified = Date.Now
                        Else
                            _DateModified = reader("MAU_DateModified")
                        End If
                    Else
                        ' Unlike LoadByName, a miss here keeps the requested stamp, so the object
                        ' becomes a blank unit under that key.
                        _IsDeleted = False
                        _UnitTitle = ""
                        _UnitTitleEng = ""
                        _UnitDescription = ""
                        _DateModified = Date.Now
                    End If
                    reader.Close()
                    MysqlConn.Close()
                Catch ex As Exception
                    MysqlConn.Close()
                    ' The message box is modal, so the call returns only after the user dismisses
                    ' it.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp resets the object to a new blank unit with a fresh GUID, the same
            ' state the one-argument constructor gives.
            _ItemStamp = System.Guid.NewGuid.ToString
            _IsDeleted = False
            _UnitTitle = ""
            _UnitTitleEng = ""
            _UnitDescription = ""
            _DateModified = Date.Now
        End If
    End Sub
    ''' <summary>
    ''' Looks up a unit by its exact title and copies its stamp and other columns into this object.
    ''' </summary>
    Public Sub LoadByName(UnitTitle As String)
        If UnitTitle <> "" Then
            ' The title is stored before the query, so when the connection string is empty the
            ' object ends with this title and its previous other fields.
            _UnitTitle = UnitTitle
            If VoyagerExternalDataConnectionString <> "" Then
                Dim MysqlConn As MySqlConnection
                MysqlConn = New MySqlConnection(VoyagerExternalDataConnectionString)
                Dim sql As String
                ' No deleted filter and no ORDER BY: if several rows share the title, whichever
                ' row the server returns first is loaded, deleted or not.
                sql = "SELECT * FROM maunits WHERE MAU_UnitTitle=@MAU_UnitTitle"
                Dim command As MySqlCommand
                command = New MySqlCommand(sql, MysqlConn)
                command.Parameters.AddWithValue("@MAU_UnitTitle", _UnitTitle)

                Try
                    MysqlConn.Open()
                    Dim reader As MySqlDataReader = command.ExecuteReader()
                    If reader.Read Then
                        ' A NULL stamp in the row becomes an empty string, the same value a miss
                        ' produces.
                        If reader("MAU_ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = reader("MAU_ItemStamp").ToString
                        End If
                        If reader("MAU_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = reader("MAU_IsDeleted")
                        End If
                        If reader("MAU_UnitTitleEng") Is DBNull.Value Then
                            _UnitTitleEng = ""
                        Else
                            _UnitTitleEng = reader("MAU_UnitTitleEng").ToString
                        End If
                        If reader("MAU_UnitDescription") Is DBNull.Value Then
                            _UnitDescription = ""
                        Else
                            _UnitDescription = reader("MAU_UnitDescription").ToString
                        End If
                        If reader("MAU_DateModified") Is DBNull.Value Then
                            _DateModified = Date.Now
                        Else
                            _DateModified = reader("MAU_DateModified")
                        End If
                    Else
                        ' On a miss even the searched title is cleared, and ItemStamp ends up
                        ' empty. An empty ItemStamp after the call therefore means no match, empty
                        ' input or a NULL stored stamp.
                        _ItemStamp = ""
                        _IsDeleted = False
                        _UnitTitle = ""
                        _UnitTitleEng = ""
                        _UnitDescription = ""
                        _DateModified = Date.Now
                    End If
                    reader.Close()
                    MysqlConn.Close()
                Catch ex As Exception
                    MysqlConn.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty title clears the object completely, with an empty stamp rather than a new
            ' GUID.
            _ItemStamp = ""
            _IsDeleted = False
            _UnitTitle = ""
            _UnitTitleEng = ""
            _UnitDescription = ""
            _DateModified = Date.Now
        End If
    End Sub
    ''' <summary>
    ''' Same as LoadByName but matches MAU_UnitTitleEng, and on success it fills the local title
    ''' from the row instead.
    ''' </summary>
    Public Sub LoadByNameEng(UnitTitleEng As String)
        If UnitTitleEng <> "" Then
            _UnitTitleEng = UnitTitleEng
            If VoyagerExternalDataConnectionString <> "" Then
                Dim MysqlConn As MySqlConnection
                MysqlConn = New MySqlConnection(VoyagerExternalDataConnectionString)
                Dim sql As String
                ' Exact match on the English title; the first returned row wins when several share
                ' it.
                sql = "SELECT * FROM maunits WHERE MAU_UnitTitleEng=@MAU_UnitTitleEng"
                Dim command As MySqlCommand
                command = New MySqlCommand(sql, MysqlConn)
                command.Parameters.AddWithValue("@MAU_UnitTitleEng", _UnitTitleEng)

                Try
                    MysqlConn.Open()
                    Dim reader As MySqlDataReader = command.ExecuteReader()
                    If reader.Read Then
                        If reader("MAU_ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = reader("MAU_ItemStamp").ToString
                        End If
                        If reader("MAU_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = reader("MAU_IsDeleted")
                        End If
                        If reader("MAU_UnitTitle") Is DBNull.Value Then
                            _UnitTitle = ""
                        Else
                            _UnitTitle = reader("MAU_UnitTitle").ToString
                        End If
                        If reader("MAU_UnitDescription") Is DBNull.Value Then
                            _UnitDescription = ""
                        Else
                            _UnitDescription = reader("MAU_UnitDescription").ToString
                        End If
                        If reader("MAU_DateModified") Is DBNull.Value Then
                            _DateModified = Date.Now
                        Else
                            _DateModified = reader("MAU_DateModified")
                        End If
                    Else
                        ' A miss clears every field, including the English title that was searched
                        ' for.
                        _ItemStamp = ""
                        _IsDeleted = False
                        _UnitTitle = ""
                        _UnitTitleEng = ""
                        _UnitDescription = ""
                        _DateModified = Date.Now
                    End If
                    reader.Close()
                    MysqlConn.Close()
                Catch ex As Exception
                    MysqlConn.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Empty input gives the same cleared state as a miss.
            _ItemStamp = ""
            _IsDeleted = False
            _UnitTitle = ""
            _UnitTitleEng = ""
            _UnitDescription = ""
            _DateModified = Date.Now
        End If
    End Sub
    ''' <summary>
    ''' Inserts this object as a new row unless a non-deleted row already has the same title; it
    ''' returns rows affected, -1 for a duplicate title or -4 with no connection string.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _VoyagerExternalDataConnectionString <> "" Then
            Dim MysqlConn As MySqlConnection
            MysqlConn = New MySqlConnection(_VoyagerExternalDataConnectionString)
            Dim sql As String
            ' Only rows whose MAU_IsDeleted equals the text 'False' count as duplicates, so a
            ' title held only by soft-deleted rows can be inserted again under the new stamp.
            sql = "SELECT * FROM maunits WHERE MAU_UnitTitle=@MAU_UnitTitle AND MAU_IsDeleted='False'"
            Dim command As MySqlCommand
            command = New MySqlCommand(sql, MysqlConn)
            command.Parameters.AddWithValue("@MAU_UnitTitle", _UnitTitle)

            Try
                MysqlConn.Open()
                Dim reader As MySqlDataReader = command.ExecuteReader()
                ' The reader must be closed before the INSERT runs, because the same open
                ' connection is reused for the second command.
                If Not reader.Read Then
                    reader.Close()

                    ' The VALUES list is positional, so it depends on the table's columns being in
                    ' this order: stamp, deleted flag, title, description, English title, date.
                    ' The order in which the parameters are added below does not matter because
                    ' they are matched by name.
                    sql = "INSERT INTO maunits VALUES (@MAU_ItemStamp, @MAU_IsDeleted, @MAU_UnitTitle, @MAU_UnitDescription, @MAU_UnitTitleEng, @MAU_DateModified)"
                    command = New MySqlCommand(sql, MysqlConn)
                    command.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)
                    command.Parameters.AddWithValue("@MAU_IsDeleted", _IsDeleted)
                    command.Parameters.AddWithValue("@MAU_UnitTitle", _UnitTitle)
                    command.Parameters.AddWithValue("@MAU_UnitTitleEng", _UnitTitleEng)
                    command.Parameters.AddWithValue("@MAU_UnitDescription", _UnitDescription)
                    command.Parameters.AddWithValue("@MAU_DateModified", _DateModified)

                    ' For a single-row insert this is normally 1; for example, the title "Box"
                    ' with no live "Box" row returns 1, and a second call returns -1.
                    Dim iNumber As Integer = command.ExecuteNonQuery()
                    MysqlConn.Close()

                    Return iNumber

                End If
                reader.Close()
                MysqlConn.Close()

                ' A non-deleted row with this title already exists, so nothing is inserted.
                Return -1
            Catch ex As Exception
                MysqlConn.Close()
                ' After an exception the function reaches End Function without a Return, so it
                ' yields Integer's default, 0, which callers cannot tell apart from "no rows
                ' written".
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' -4 is shared by all Update functions to mean no connection string was set.
            Return -4

        End If
    End Function
    ''' <summary>
    ''' Overwrites the stored row that has this object's stamp with the current titles, description
    ''' and date; it returns rows affected, -2 when the stamp is not found, -4 with no connection
    ''' string, or 0 after an error.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _VoyagerExternalDataConnectionString <> "" Then
            Dim MysqlConn As MySqlConnection
            MysqlConn = New MySqlConnection(_VoyagerExternalDataConnectionString)
            Dim sql As String
            sql = "SELECT * FROM maunits WHERE MAU_ItemStamp=@MAU_ItemStamp"
            Dim command As MySqlCommand
            command = New MySqlCommand(sql, MysqlConn)
            command.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)


            Try
                MysqlConn.Open()
                Dim reader As MySqlDataReader = command.ExecuteReader()
                ' The existence check and the UPDATE are separate statements, so a row removed
                ' between them leaves the UPDATE matching nothing.
                If reader.Read Then
                    reader.Close()
                    ' MAU_IsDeleted is not in the SET list, so an edit never changes the row's
                    ' deleted state; use UpdateDelete or UpdateUnDelete for that.
                    sql = "UPDATE maunits SET MAU_ItemStamp=@MAU_ItemStamp, MAU_UnitTitle=@MAU_UnitTitle, MAU_UnitTitleEng=@MAU_UnitTitleEng, MAU_UnitDescription=@MAU_UnitDescription, MAU_DateModified=@MAU_DateModified WHERE MAU_ItemStamp=@MAU_ItemStamp"

                    command = New MySqlCommand(sql, MysqlConn)
                    command.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)
                    command.Parameters.AddWithValue("@MAU_UnitTitle", _UnitTitle)
                    command.Parameters.AddWithValue("@MAU_UnitTitleEng", _UnitTitleEng)
                    command.Parameters.AddWithValue("@MAU_UnitDescription", _UnitDescription)
                    command.Parameters.AddWithValue("@MAU_DateModified", _DateModified)

                    Dim iNumber As Integer = command.ExecuteNonQuery()
                    MysqlConn.Close()

                    Return iNumber
                End If
                reader.Close()
                MysqlConn.Close()
                ' -2 tells the caller the stamp had no row; a stamp left empty by a failed name
                ' lookup ends up here.
                Return -2

            Catch ex As Exception
                MysqlConn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4

        End If
    End Function
    ''' <summary>
    ''' Soft-deletes the row with this stamp by setting its flag; the row stays in the table and
    ''' UpdateUnDelete can bring it back.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _VoyagerExternalDataConnectionString <> "" Then
            Dim MysqlConn As MySqlConnection
            MysqlConn = New MySqlConnection(_VoyagerExternalDataConnectionString)
            Dim sql As String
            sql = "SELECT * FROM maunits WHERE MAU_ItemStamp=@MAU_ItemStamp"
            Dim command As MySqlCommand
            command = New MySqlCommand(sql, MysqlConn)
            command.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)

            Try
                MysqlConn.Open()
                Dim reader As MySqlDataReader = command.ExecuteReader()
                If reader.Read Then
                    reader.Close()
                    sql = "UPDATE maunits SET MAU_IsDeleted=@MAU_IsDeleted, MAU_DateModified=@MAU_DateModified WHERE MAU_ItemStamp=@MAU_ItemStamp"

                    command = New MySqlCommand(sql, MysqlConn)
                    ' The flag is changed on the object before the write, so it reads True even if
                    ' the UPDATE then fails.
                    _IsDeleted = True
                    command.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)
                    command.Parameters.AddWithValue("@MAU_IsDeleted", _IsDeleted)
                    ' DateModified is written as the object currently holds it; the caller must
                    ' set it first if the deletion time should be recorded.
                    command.Parameters.AddWithValue("@MAU_DateModified", _DateModified)

                    Dim iNumber As Integer = command.ExecuteNonQuery()
                    MysqlConn.Close()

                    Return iNumber

                End If
                reader.Close()
                MysqlConn.Close()
                ' -3 means no row had this stamp; UpdateRemove and UpdateUnDelete use the same
                ' code.
                Return -3
            Catch ex As Exception
                MysqlConn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4

        End If

    End Function
    ''' <summary>
    ''' Physically deletes the row with this stamp, unlike UpdateDelete, which only flags it; the
    ''' object's own fields are left unchanged.
    ''' </summary>
    Public Function UpdateRemove(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _VoyagerExternalDataConnectionString <> "" Then
            Dim MysqlConn As MySqlConnection
            MysqlConn = New MySqlConnection(_VoyagerExternalDataConnectionString)
            Dim sql As String
            sql = "SELECT * FROM maunits WHERE MAU_ItemStamp=@MAU_ItemStamp"
            Dim command As MySqlCommand
            command = New MySqlCommand(sql, MysqlConn)
            command.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)


            Try
                MysqlConn.Open()
                Dim reader As MySqlDataReader = command.ExecuteReader()
                If reader.Read Then
                    reader.Close()
                    ' Removes every row with this stamp, so the returned count can exceed 1 if the
                    ' stamp is duplicated.
                    sql = "DELETE FROM maunits WHERE MAU_ItemStamp=@MAU_ItemStamp"

                    command = New MySqlCommand(sql, MysqlConn)
                    command.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)
                    Dim iNumber As Integer = command.ExecuteNonQuery()
                    MysqlConn.Close()

                    Return iNumber

                End If
                reader.Close()
                MysqlConn.Close()
                ' Nothing was deleted because the stamp was not found.
                Return -3
            Catch ex As Exception
                MysqlConn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4

        End If

    End Function
    ''' <summary>
    ''' Clears the deleted flag on this object's stamp, after first checking that some row carries
    ''' its title.
    ''' </summary>
    Public Function UpdateUnDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _VoyagerExternalDataConnectionString <> "" Then
            Dim MysqlConn As MySqlConnection
            MysqlConn = New MySqlConnection(_VoyagerExternalDataConnectionString)
            Dim sql As String
            ' The lookup matches by title; the restore matches by stamp, so only this unit is
            ' restored. The return value is the number of rows changed.
            sql = "SELECT * FROM maunits WHERE MAU_UnitTitle=@MAU_UnitTitle"
            Dim command As MySqlCommand
            command = New MySqlCommand(sql, MysqlConn)
            command.Parameters.AddWithValue("@MAU_UnitTitle", _UnitTitle)

            Try
                MysqlConn.Open()
                Dim reader As MySqlDataReader = command.ExecuteReader()
                ' The title check can succeed on another row: if "Box" exists under stamp A but
                ' this object holds stamp B with no row, the UPDATE matches nothing and 0 is
                ' returned instead of -3.
                If reader.Read Then
                    reader.Close()
                    sql = "UPDATE maunits SET MAU_IsDeleted=@MAU_IsDeleted, MAU_DateModified=@MAU_DateModified WHERE MAU_ItemStamp=@MAU_ItemStamp"
                    command = New MySqlCommand(sql, MysqlConn)
                    ' Set before the write so the object matches the restored row.
                    _IsDeleted = False
                    command.Parameters.AddWithValue("@MAU_ItemStamp", _ItemStamp)
                    command.Parameters.AddWithValue("@MAU_IsDeleted", _IsDeleted)
                    ' As in UpdateDelete, the stored date is the object's current DateModified.
                    command.Parameters.AddWithValue("@MAU_DateModified", _DateModified)

                    Dim iNumber As Integer = command.ExecuteNonQuery()
                    MysqlConn.Close()

                    Return iNumber

                End If
                reader.Close()
                MysqlConn.Close()
                ' -3 here means no row had this title, whatever its stamp.
                Return -3
            Catch ex As Exception
                MysqlConn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4

        End If

    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set by the first Dispose call so that cleanup runs only once.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The class holds no open resources between calls, because every method closes its own
        ' connection, so there is nothing to release here.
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
        ' No finalizer is declared, so this call only keeps the standard pattern intact.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
