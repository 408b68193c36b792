''' <summary>
''' Holds one row of the MAGeneralDepartments table (stamp, title, letter, company department and
''' description) together with the connection string that every query uses. The one-argument
''' constructor starts an unsaved record with a fresh GUID stamp and defaults. The two-argument
''' constructor and LoadByItemStamp fill the fields from the row whose stamp matches. UpdateNew,
''' UpdateEdit and UpdateDelete write the fields back and return the number of rows affected or a
''' negative code: -1 for a title already stored, -2 or -3 for a stamp not found, and -4 for an
''' empty connection string. Each call opens and closes its own connection and shows errors in a
''' DevExpress message box instead of throwing them.
''' </summary>
Public Class clsMAGeneralDepartment
    Implements IDisposable

    ''' <summary>
    ''' Key of the row (MAG_ItemStamp). UpdateEdit and UpdateDelete find the row by this value, so
    ''' if it changes after loading they miss the stored row and return -2 or -3.
    ''' </summary>
    Private _ItemStamp As String
    Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' Stored in MAG_GeneralDepartmentTitle. UpdateNew treats it as the uniqueness test and refuses
    ''' to insert when any row already has the same title.
    ''' </summary>
    Private _GeneralDepartmentTitle As String
    Property GeneralDepartmentTitle() As String
        Get
            Return _GeneralDepartmentTitle
        End Get
        Set(ByVal value As String)
            _GeneralDepartmentTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Stored in MAG_GeneralDepartmentLeter. IsGeneralDepartment accepts a match on this column as
    ''' an alternative to a match on the title.
    ''' </summary>
    Private _GeneralDepartmentLeter As String
    Property GeneralDepartmentLeter() As String
        Get
            Return _GeneralDepartmentLeter
        End Get
        Set(ByVal value As String)
            _GeneralDepartmentLeter = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "Ship" for new records and when the stored column is NULL, unlike the other text
    ''' fields, which default to "".
    ''' </summary>
    Private _CompanyDepartment As String
    Property CompanyDepartment() As String
        Get
            Return _CompanyDepartment
        End Get
        Set(ByVal value As String)
            _CompanyDepartment = value
        End Set
    End Property

    Private _GeneralDepartmentDescription As String
    Property GeneralDepartmentDescription() As String
        Get
            Return _GeneralDepartmentDescription
        End Get
        Set(ByVal value As String)
            _GeneralDepartmentDescription = value
        End Set
    End Property

    ''' <summary>
    ''' Used by every query. When it is empty, loading is skipped and each Update method returns -4
    ''' without touching the database.
    ''' </summary>
    Private _VesselsConnectionString As String
    Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(ByVal value As String)
            _VesselsConnectionString = value
        End Set
    End Property


    ''' <summary>
    ''' Builds a record that exists only in memory. It gets a new GUID string as its stamp, empty
    ''' texts and "Ship", and reads nothing from the database. UpdateNew must be called to store it.
    ''' </summary>
    Public Sub New(ByVal VesselsConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _VesselsConnectionString = VesselsConnectionString
        _GeneralDepartmentTitle = ""
        _GeneralDepartmentLeter = ""
        _CompanyDepartment = "Ship"
        _GeneralDepartmentDescription = ""

    End Sub

    ''' <summary>
    ''' Loads the row whose stamp equals ItemStamp. An empty stamp behaves like the one-argument
    ''' constructor. If no row matches, the given stamp is kept and the fields reset to defaults, so
    ''' a later UpdateNew inserts the record under that same stamp.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselsConnectionString As String, Optional ByVal IsFromExport As Boolean = False)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _VesselsConnectionString = VesselsConnectionString

            ' With an empty connection string nothing is queried, and the title, letter, company
            ' department and description are left as Nothing rather than set to their defaults.
            If _VesselsConnectionString <> "" Then
                Dim ConnectionString As String = _VesselsConnectionString
                Dim Conn As New SqlClient.SqlConnection(ConnectionString)
                Dim QUERY As String = "SELECT * FROM MAGeneralDepartments WHERE MAG_ItemStamp=@MAG_ItemStamp"
                Dim cmd As New SqlClient.SqlCommand(QUERY, Conn)
                cmd.Parameters.AddWithValue("@MAG_ItemStamp", _ItemStamp)
                Try
                    Conn.Open()
                    Dim DR As SqlClient.SqlDataReader = cmd.ExecuteReader
                    ' Only the first matching row is read, and any further rows with the same
                    ' stamp are ignored.
                    If DR.Read Then

                        ' Every column maps DBNull to that field's default, so the properties hold
                        ' either a string or the default and never DBNull.
                        If DR("MAG_GeneralDepartmentTitle") Is DBNull.Value Then
                            _GeneralDepartmentTitle = ""
                        Else
                            _GeneralDepartmentTitle = DR("MAG_GeneralDepartmentTitle").ToString
                        End If

                        If DR("MAG_GeneralDepartmentLeter") Is DBNull.Value Then
                            _GeneralDepartmentLeter = ""
                        Else
                            _GeneralDepartmentLeter = DR("MAG_GeneralDepartmentLeter").ToString
                        End If

                        If DR("MAG_CompanyDepartment") Is DBNull.Value Then
                            _CompanyDepartment = "Ship"
                        Else
                            _CompanyDepartment = DR("MAG_CompanyDepartment").ToString
                        End If

                        If DR("MAG_GeneralDepartmentDescription") Is DBNull.Value Then
                            _GeneralDepartmentDescription = ""
                        Else
                            _GeneralDepartmentDescription = DR("MAG_GeneralDepartmentDescription").ToString
                        End If


                    Else
                        _VesselsConnectionString = VesselsConnectionString
                        _GeneralDepartmentTitle = ""
                        _GeneralDepartmentLeter = ""
                        _CompanyDepartment = "Ship"
                        _GeneralDepartmentDescription = ""

                    End If
                    DR.Close()
                    Conn.Close()
                Catch ex As Exception
                    ' The exception is not rethrown. The error text is shown to the user, and the
                    ' object keeps whatever fields were set before the failure.
                    Conn.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If

        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _VesselsConnectionString = VesselsConnectionString
            _GeneralDepartmentTitle = ""
            _GeneralDepartmentLeter = ""
            _CompanyDepartment = "Ship"
            _GeneralDepartmentDescription = ""

        End If
    End Sub

    ''' <summary>
    ''' Repeats the constructor's load on an existing instance and reuses the stored connection
    ''' string. An empty stamp gets a new GUID and default fields with no database access, which
    ''' turns the instance into a new unsaved record.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            ' With an empty connection string the stamp is still replaced, but the other fields
            ' keep their previous values.
            If _VesselsConnectionString <> "" Then
                Dim ConnectionString As String = _VesselsConnectionString
                Dim Conn As New SqlClient.SqlConnection(ConnectionString)
                Dim QUERY As String = "SELECT * FROM MAGeneralDepartments WHERE MAG_ItemStamp=@MAG_ItemStamp"
                Dim cmd As New SqlClient.SqlCommand(QUERY, Conn)
                cmd.Parameters.AddWithValue("@MAG_ItemStamp", _ItemStamp)
                Try
                    Conn.Open()
                    Dim DR As SqlClient.SqlDataReader = cmd.ExecuteReader
                    If DR.Read Then

                        If DR("MAG_GeneralDepartmentTitle") Is DBNull.Value Then
                            _GeneralDepartmentTitle = ""
                        Else
                            _GeneralDepartmentTitle = DR("MAG_GeneralDepartmentTitle").ToString
                        End If

                        If DR("MAG_GeneralDepartmentLeter") Is DBNull.Value Then
                            _GeneralDepartmentLeter = ""
                        Else
                            _GeneralDepartmentLeter = DR("MAG_GeneralDepartmentLeter").ToString
                        End If

                        If DR("MAG_CompanyDepartment") Is DBNull.Value Then
                            _CompanyDepartment = "Ship"
                        Else
                            _CompanyDepartment = DR("MAG_CompanyDepartment").ToString
                        End If

                        If DR("MAG_GeneralDepartmentDescription") Is DBNull.Value Then
                            _GeneralDepartmentDescription = ""
                        Else
                            _GeneralDepartmentDescription = DR("MAG_GeneralDepartmentDescription").ToString
                        End If

                    Else
                        _GeneralDepartmentTitle = ""
                        _GeneralDepartmentLeter = ""
                        _CompanyDepartment = "Ship"
                        _GeneralDepartmentDescription = ""
                    End If
                    DR.Close()
                    Conn.Close()
                Catch ex As Exception
                    ' As in the constructor, a failure is reported in a message box and leaves the
                    ' fields partly updated.
                    Conn.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If

        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _GeneralDepartmentTitle = ""
            _GeneralDepartmentLeter = ""
            _CompanyDepartment = "Ship"
            _GeneralDepartmentDescription = ""

        End If
    End Sub

    ''' <summary>
    ''' Does not read or change instance state; the connection string comes from the caller. It
    ''' returns True when any row matches the title OR the letter. For example, ("Deck", "X") is
    ''' True if a row has the title "Deck", even when that row's letter is "D".
    ''' </summary>
    Public Function IsGeneralDepartment(ByVal DepartmentName As String, ByVal DepartmentLetter As String, ByVal VesselsConnectionString As String) As Boolean
        Dim ConnectionString As String = VesselsConnectionString
        Dim bValue As Boolean = False

        ' An empty connection string or any exception yields False, and no message is shown for
        ' errors here.
        If ConnectionString <> "" Then
            Dim Conn As New SqlClient.SqlConnection(ConnectionString)
            Dim QUERY As String = "SELECT * FROM MAGeneralDepartments WHERE MAG_GeneralDepartmentTitle=@MAG_GeneralDepartmentTitle OR MAG_GeneralDepartmentLeter=@MAG_GeneralDepartmentLeter"
            Dim cmd As New SqlClient.SqlCommand(QUERY, Conn)
            cmd.Parameters.AddWithValue("@MAG_GeneralDepartmentTitle", DepartmentName)
            cmd.Parameters.AddWithValue("@MAG_GeneralDepartmentLeter", DepartmentLetter)

            Try
                Conn.Open()
                Dim DR As SqlClient.SqlDataReader = cmd.ExecuteReader
                ' The loop reads every match only to set the flag, and a single row is enough to
                ' make the result True.
                While DR.Read
                    bValue = True
                End While
                DR.Close()
                Conn.Close()
            Catch ex As Exception
                Conn.Close()
            End Try

        End If

        Return bValue
    End Function


    ''' <summary>
    ''' Inserts this object as a new row unless its title is already stored. Returns the
    ''' ExecuteNonQuery count (1 for one inserted row), -1 if the title exists, or -4 for no
    ''' connection string. After an exception it returns 0, because iValue is never assigned in the
    ''' Catch block.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Dim iValue As Integer

        If _VesselsConnectionString <> "" Then
            Dim ConnectionString As String = _VesselsConnectionString
            Dim Conn As New SqlClient.SqlConnection(ConnectionString)
            ' The duplicate check looks only at the title. A second record with a different title
            ' but the same letter is inserted.
            Dim QUERY As String = "SELECT * FROM MAGeneralDepartments WHERE MAG_GeneralDepartmentTitle=@MAG_GeneralDepartmentTitle"
            Dim cmd As New SqlClient.SqlCommand(QUERY, Conn)
            cmd.Parameters.AddWithValue("@MAG_GeneralDepartmentTitle", _GeneralDepartmentTitle)

            Try
                Conn.Open()
                Dim DR As SqlClient.SqlDataReader = cmd.ExecuteReader
                If Not DR.Read Then
                    ' The reader must be closed before another command runs on the same
                    ' connection, because the connection has only one active reader unless
                    ' multiple active result sets are enabled.
                    DR.Close()

                    ' No column list is given, so values map by position. The table must have
                    ' exactly these five columns in this order.
                    QUERY = "INSERT INTO MAGeneralDepartments VALUES (@MAG_ItemStamp, @MAG_GeneralDepartmentTitle, @MAG_GeneralDepartmentLeter, @MAG_CompanyDepartment, @MAG_GeneralDepartmentDescription)"
                    Dim CmdAddNew As New SqlClient.SqlCommand(QUERY, Conn)
                    CmdAddNew.Parameters.AddWithValue("@MAG_ItemStamp", _ItemStamp)
                    CmdAddNew.Parameters.AddWithValue("@MAG_GeneralDepartmentTitle", _GeneralDepartmentTitle)
                    CmdAddNew.Parameters.AddWithValue("@MAG_GeneralDepartmentLeter", _GeneralDepartmentLeter)
                    CmdAddNew.Parameters.AddWithValue("@MAG_CompanyDepartment", _CompanyDepartment)
                    CmdAddNew.Parameters.AddWithValue("@MAG_GeneralDepartmentDescription", _GeneralDepartmentDescription)
                    Dim nExec As Integer = CmdAddNew.ExecuteNonQuery
                    Conn.Close()
                    iValue = nExec
                Else
                    Conn.Close()
                    iValue = -1
                End If
            Catch ex As Exception
                Conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            iValue = -4
        End If

        Return iValue

    End Function


    ''' <summary>
    ''' Overwrites all stored fields of the row with this stamp. Returns the affected count, -2 if
    ''' no row has the stamp, -4 for no connection string, or 0 after an exception. Unlike
    ''' UpdateNew, it does not check the title against other rows.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Dim iValue As Integer

        If _VesselsConnectionString <> "" Then
            Dim ConnectionString As String = _VesselsConnectionString
            Dim Conn As New SqlClient.SqlConnection(ConnectionString)
            Dim QUERY As String = "SELECT * FROM MAGeneralDepartments WHERE MAG_ItemStamp=@MAG_ItemStamp"
            Dim cmd As New SqlClient.SqlCommand(QUERY, Conn)
            cmd.Parameters.AddWithValue("@MAG_ItemStamp", _ItemStamp)
            Try
                Conn.Open()
                Dim DR As SqlClient.SqlDataReader = cmd.ExecuteReader
                If DR.Read Then
                    DR.Close()

                    ' MAG_ItemStamp is set to the same parameter used in the WHERE clause, so the
                    ' stamp itself never changes here.
                    QUERY = "UPDATE MAGeneralDepartments SET " _
                                    & "MAG_ItemStamp=@MAG_ItemStamp, " _
                                    & "MAG_GeneralDepartmentTitle=@MAG_GeneralDepartmentTitle, " _
                                    & "MAG_GeneralDepartmentLeter=@MAG_GeneralDepartmentLeter, " _
                                    & "MAG_CompanyDepartment=@MAG_CompanyDepartment, " _
                                    & "MAG_GeneralDepartmentDescription=@MAG_GeneralDepartmentDescription " _
                                    & "WHERE MAG_ItemStamp=@MAG_ItemStamp"
                    Dim CmdUpdate As New SqlClient.SqlCommand(QUERY, Conn)
                    CmdUpdate.Parameters.AddWithValue("@MAG_ItemStamp", _ItemStamp)
                    CmdUpdate.Parameters.AddWithValue("@MAG_GeneralDepartmentTitle", _GeneralDepartmentTitle)
                    CmdUpdate.Parameters.AddWithValue("@MAG_GeneralDepartmentLeter", _GeneralDepartmentLeter)
                    CmdUpdate.Parameters.AddWithValue("@MAG_CompanyDepartment", _CompanyDepartment)
                    CmdUpdate.Parameters.AddWithValue("@MAG_GeneralDepartmentDescription", _GeneralDepartmentDescription)
                    Dim nExec As Integer = CmdUpdate.ExecuteNonQuery
                    Conn.Close()
                    iValue = nExec

                Else
                    Conn.Close()
                    iValue = -2
                End If
            Catch ex As Exception
                Conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else
            iValue = -4
        End If

        Return iValue

    End Function


    ''' <summary>
    ''' Removes the row with this stamp. Returns the affected count, -3 if no row has the stamp, -4
    ''' for no connection string, or 0 after an exception. The instance keeps its fields, so calling
    ''' UpdateNew afterwards would store the row again under the same stamp.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Dim iValue As Integer

        If _VesselsConnectionString <> "" Then
            Dim ConnectionString As String = _VesselsConnectionString
            Dim Conn As New SqlClient.SqlConnection(ConnectionString)
            Dim QUERY As String = "SELECT * FROM MAGeneralDepartments WHERE MAG_ItemStamp=@MAG_ItemStamp"
            Dim cmd As New SqlClient.SqlCommand(QUERY, Conn)
            cmd.Parameters.AddWithValue("@MAG_ItemStamp", _ItemStamp)
            Try
                Conn.Open()
                Dim DR As SqlClient.SqlDataReader = cmd.ExecuteReader
                If DR.Read Then
                    DR.Close()

                    ' T-SQL accepts DELETE without the FROM keyword, so this removes every row
                    ' carrying the stamp.
                    QUERY = "DELETE MAGeneralDepartments WHERE MAG_ItemStamp=@MAG_ItemStamp"
                    Dim CmdDelete As New SqlClient.SqlCommand(QUERY, Conn)
                    CmdDelete.Parameters.AddWithValue("@MAG_ItemStamp", _ItemStamp)
                    Dim nExec As Integer = CmdDelete.ExecuteNonQuery
                    Conn.Close()
                    iValue = nExec

                Else
                    Conn.Close()
                    iValue = -3
                End If
            Catch ex As Exception
                Conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else
            iValue = -4
        End If

        Return iValue

    End Function


#Region "IDisposable Support"
    ''' <summary>
    ''' Only records that Dispose has run. The class keeps no connection or reader open between
    ''' calls.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The disposing branch is empty because every method opens and closes its own connection,
        ' so there is nothing left to release.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' No finalizer is declared, so SuppressFinalize has no effect beyond keeping to the usual
    ''' dispose pattern.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class
