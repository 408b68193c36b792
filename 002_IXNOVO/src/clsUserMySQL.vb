' Maps one row of the MySQL table vousers onto an in-memory user object and writes it back. Each
' constructor and LoadByItemStamp read a row by login and password or by item stamp, copying each
' column into a backing field with NULLs turned into defaults. A row that is not found resets the
' fields and gets a fresh GUID stamp. The four Update methods look up the current item stamp
' first, then insert, update, flag or delete that row, and return either the affected-row count or
' a negative code. Every database call opens its own connection from VoyagerdataConnectionString,
' so that string must be set before any load or update.
Imports DevExpress.Data
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports System.Windows.Forms


''' <summary>
''' Holds one user's fields plus the connection string it uses to reach vousers. The item stamp is
''' the key: every lookup, update and delete matches on VOU_ItemStamp.
''' </summary>
Public Class clsUserMySQL
    Implements IDisposable


    ''' <summary>
    ''' Key of the row in vousers. The Update methods match on this value, and UpdateNew and
    ''' UpdateEdit can replace it through their NewItemStamp argument.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' Set to True only by the first constructor. Every load path, found or not, leaves it False,
    ''' and none of the Update methods reads it.
    ''' </summary>
    Public Property IsNew As Boolean
    ''' <summary>
    ''' Mirrors VOU_IsDeleted. UpdateDelete sets it to True after its UPDATE succeeds, while
    ''' UpdateDeleteFromDB removes the row without touching it.
    ''' </summary>
    Public Property IsDeleted As Boolean

    Private _FirstName As String
    ''' <summary>
    ''' Setting FirstName, LastName or Position rebuilds the signature from all three current
    ''' values. For example, "A", "B" and "C" give "A B(C)", with no space before the parenthesis.
    ''' Empty parts stay in the pattern, so "A", "" and "" give "A ()".
    ''' </summary>
    Public Property FirstName As String
        Get
            Return _FirstName
        End Get
        Set(value As String)
            _FirstName = value
            ' _UserSignature is the backing field that Visual Basic generates for the
            ' UserSignature auto-property, so this write changes what UserSignature returns.
            _UserSignature = _FirstName & " " & _LastName & "(" & _Position & ")"
        End Set
    End Property

    Private _LastName As String
    Public Property LastName As String
        Get
            Return _LastName
        End Get
        Set(value As String)
            _LastName = value
            _UserSignature = _FirstName & " " & _LastName & "(" & _Position & ")"
        End Set
    End Property

    ''' <summary>
    ''' Can also be set directly, but any later change to FirstName, LastName or Position overwrites
    ''' it. The load paths assign the backing fields, not these setters, so a loaded signature stays
    ''' as stored in the column.
    ''' </summary>
    Public Property UserSignature As String

    Private _Position As String
    Public Property Position As String
        Get
            Return _Position
        End Get
        Set(value As String)
            _Position = value
            _UserSignature = _FirstName & " " & _LastName & "(" & _Position & ")"
        End Set
    End Property

    Public Property Login As String
    Public Property Password As String
    ''' <summary>
    ''' Read with CInt from VOU_AccessLevel, which defaults to 0 when the column is NULL.
    ''' </summary>
    Public Property AccessLevel As Integer
    Public Property Activated As Boolean
    Public Property MailAddress As String
    Public Property RemindMePassword As String
    Public Property Suspended As Boolean
    ''' <summary>
    ''' The Update methods store this value as it is; none of them refreshes it, so a caller that
    ''' wants a current timestamp must set it before saving.
    ''' </summary>
    Public Property DateModified As Date
    Public Property Department As String

    ''' <summary>
    ''' Needed by every load and update. The Update methods return -4 when it is empty, and in
    ''' Visual Basic a Nothing string also compares equal to "", so Nothing gives the same result.
    ''' </summary>
    Public Property VoyagerdataConnectionString As String


    ' **************************************************************************************
    ' CONSTRUCTOR
    ' **************************************************************************************
    Public Sub New(ByVal VoyagerdataConnectionString As String)

        ' Guid.ToString uses its default format, 36 characters with hyphens, so a new object
        ' always has a unique stamp before it is ever inserted.
        Me._ItemStamp = Guid.NewGuid.ToString
        Me._IsNew = True
        Me._IsDeleted = False
        ' Fields are set directly, not through the property setters, so UserSignature starts as ""
        ' rather than the " ()" the setters would build.
        Me._FirstName = ""
        Me._LastName = ""
        Me._UserSignature = ""
        Me._Position = ""
        Me._Login = ""
        Me._Password = ""
        Me._AccessLevel = 0
        Me._Activated = False
        Me._MailAddress = ""
        Me._RemindMePassword = ""
        Me._Suspended = False
        Me._DateModified = Date.Now
        Me._Department = ""
        Me._VoyagerdataConnectionString = VoyagerdataConnectionString

    End Sub


    ' **************************************************************************************
    ' CONSTRUCTOR
    ' **************************************************************************************
    Public Sub New(ByVal Login As String, ByVal Password As String, ByVal VoyagerdataConnectionString As String)

        ' Visual Basic's And evaluates all three comparisons; a Nothing argument counts as "". If
        ' any value is empty, nothing is queried or assigned. Every field then keeps its type
        ' default: Nothing strings, False, 0 and the minimum Date. This includes ItemStamp, so it
        ' stays Nothing.
        If VoyagerdataConnectionString <> "" And Login <> "" And Password <> "" Then
            _VoyagerdataConnectionString = VoyagerdataConnectionString
            _Login = Login
            _Password = Password

            Dim ConnectionString As String = _VoyagerdataConnectionString
            Dim sSql As String
            Dim oSqlConnection As New MySqlConnection(ConnectionString)

            ' Both values are sent as parameters, so quotes in a login or password do not change
            ' the statement. Columns are later read by name, so their order in the table does not
            ' matter here.
            sSql = "SELECT * FROM vousers WHERE VOU_Login=@VOU_Login AND VOU_Password=@VOU_Password"

            Dim oSqlCommand As New MySqlCommand(sSql, oSqlConnection)
            oSqlCommand.Parameters.AddWithValue("@VOU_Login", Login)
            oSqlCommand.Parameters.AddWithValue("@VOU_Password", Password)

            Try
                oSqlConnection.Open()
                ' Read is called once below, so if several rows match, only the first returned row
                ' is loaded.
                Dim oReaderTransaction As MySqlDataReader = oSqlCommand.ExecuteReader

                ' Each column is checked for DBNull before conversion, and a NULL becomes "", 0,
                ' False or Date.Now. A non-NULL value that CInt, CBool or CDate cannot convert
                ' raises an exception that the MySqlException handler below does not catch. It
                ' propagates to the caller after the Finally block closes the connection.
                If oReaderTransaction.Read() Then
                    ' Reader ready to read wcontaining records

                    If oReaderTransaction("VOU_ItemStamp") Is DBNull.Value Then _ItemStamp = Guid.NewGuid.ToString Else _ItemStamp = oReaderTransaction("VOU_ItemStamp").ToString()
                    If oReaderTransaction("VOU_FirstName") Is DBNull.Value Then _FirstName = "" Else _FirstName = oReaderTransaction("VOU_FirstName").ToString()
                    If oReaderTransaction("VOU_LastName") Is DBNull.Value Then _LastName = "" Else _LastName = oReaderTransaction("VOU_LastName").ToString()
                    If oReaderTransaction("VOU_UserSignature") Is DBNull.Value Then _UserSignature = "" Else _UserSignature = oReaderTransaction("VOU_UserSignature").ToString()
                    If oReaderTransaction("VOU_Position") Is DBNull.Value Then _Position = "" Else _Position = oReaderTransaction("VOU_Position").ToString()
                    If oReaderTransaction("VOU_Login") Is DBNull.Value Then _Login = "" Else _Login = oReaderTransaction("VOU_Login").ToString()
                    If oReaderTransaction("VOU_Password") Is DBNull.Value Then _Password = "" Else _Password = oReaderTransaction("VOU_Password").ToString()
                    If oReaderTransaction("VOU_AccessLevel") Is DBNull.Value Then _AccessLevel = 0 Else _AccessLevel = CInt(oReaderTransaction("VOU_AccessLevel"))
                    If oReaderTransaction("VOU_Activated") Is DBNull.Value Then _Activated = False Else _Activated = CBool(oReaderTransaction("VOU_Activated"))
                    If oReaderTransaction("VOU_MailAddress") Is DBNull.Value Then _MailAddress = "" Else _MailAddress = oReaderTransaction("VOU_MailAddress").ToString()
                    If oReaderTransaction("VOU_RemindMePassword") Is DBNull.Value Then _RemindMePassword = "" Else _RemindMePassword = oReaderTransaction("VOU_RemindMePassword").ToString()
                    If oReaderTransaction("VOU_Suspended") Is DBNull.Value Then _Suspended = False Else _Suspended = CBool(oReaderTransaction("VOU_Suspended"))
                    ' Date.Now for a NULL date means the value depends on when the object was
                    ' loaded, not on anything stored.
                    If oReaderTransaction("VOU_DateModified") Is DBNull.Value Then _DateModified = Date.Now Else _DateModified = CDate(oReaderTransaction("VOU_DateModified"))
                    If oReaderTransaction("VOU_Department") Is DBNull.Value Then _Department = "" Else _Department = oReaderTransaction("VOU_Department").ToString()
                    If oReaderTransaction("VOU_IsDeleted") Is DBNull.Value Then _IsDeleted = False Else _IsDeleted = CBool(oReaderTransaction("VOU_IsDeleted"))

                    ' In this path the stamp comes from the row itself, unlike the stamp-based
                    ' loads, which keep the stamp they were given.
                    _IsNew = False
                Else
                    ' No matching login and password: every user field is reset, and the object
                    ' gets a new GUID stamp that is not in the table. That stamp is what UpdateNew
                    ' would insert under.
                    _ItemStamp = Guid.NewGuid.ToString
                    _FirstName = ""
                    _LastName = ""
                    _UserSignature = ""
                    _Position = ""
                    _Login = ""
                    _Password = ""
                    _AccessLevel = 0
                    _Activated = False
                    _MailAddress = ""
                    _RemindMePassword = ""
                    _Suspended = False
                    _DateModified = Date.Now
                    _Department = ""

                    _IsNew = False
                    _IsDeleted = False
                End If
                ' Closing the reader before the Finally closes the connection keeps the close
                ' order explicit. An exception thrown during the reads skips this line, and only
                ' the connection close in Finally runs.
                oReaderTransaction.Close()

            Catch ex As MySqlException

                ' A failed connection gets a fixed message, and any other server error number
                ' shows the driver's own text. The exception is handled here and not rethrown, so
                ' the caller still receives an object holding whatever fields were assigned before
                ' the failure.
                Select Case ex.Number
                    Case 0 ' Cannot connect to server
                        XtraMessageBox.Show("Cannot connect to server - try later.", "User network loading", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Case Else
                        XtraMessageBox.Show(ex.Message.ToString(), "User network loading", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Select

            Finally
                ' Runs on success, on MySqlException and on any other exception, so the connection
                ' opened above does not outlive the constructor.
                oSqlConnection.Close()

            End Try
        End If

    End Sub


    ' **************************************************************************************
    ' CONSTRUCTOR
    ' **************************************************************************************
    Public Sub New(ByVal ItemStamp As String, ByVal VoyagerdataConnectionString As String)

        ' If either argument is empty, nothing is assigned and every field keeps its type default,
        ' as in the login constructor.
        If VoyagerdataConnectionString <> "" And ItemStamp <> "" Then
            _VoyagerdataConnectionString = VoyagerdataConnectionString
            _ItemStamp = ItemStamp

            Dim ConnectionString As String = _VoyagerdataConnectionString
            Dim sSql As String
            Dim oSqlConnection As New MySqlConnection(ConnectionString)

            ' Same lookup as LoadByItemStamp and the Update methods, keyed on the stamp alone.
            sSql = "SELECT * FROM vousers WHERE VOU_ItemStamp=@VOU_ItemStamp"

            Dim oSqlCommand As New MySqlCommand(sSql, oSqlConnection)
            oSqlCommand.Parameters.AddWithValue("@VOU_ItemStamp", _ItemStamp)

            Try
                oSqlConnection.Open()
                Dim oReaderTransaction As MySqlDataReader = oSqlCommand.ExecuteReader

                ' VOU_ItemStamp is not read back here; the stamp stays as passed in, since it
                ' already equals the matched column.
                If oReaderTransaction.Read() Then
                    ' Reader ready to read wcontaining records
                    If oReaderTransaction("VOU_FirstName") Is DBNull.Value Then _FirstName = "" Else _FirstName = oReaderTransaction("VOU_FirstName").ToString()
                    If oReaderTransaction("VOU_LastName") Is DBNull.Value Then _LastName = "" Else _LastName = oReaderTransaction("VOU_LastName").ToString()
                    If oReaderTransaction("VOU_UserSignature") Is DBNull.Value Then _UserSignature = "" Else _UserSignature = oReaderTransaction("VOU_UserSignature").ToString()
                    If oReaderTransaction("VOU_Position") Is DBNull.Value Then _Position = "" Else _Position = oReaderTransaction("VOU_Position").ToString()
                    If oReaderTransaction("VOU_Login") Is DBNull.Value Then _Login = "" Else _Login = oReaderTransaction("VOU_Login").ToString()
                    If oReaderTransaction("VOU_Password") Is DBNull.Value Then _Password = "" Else _Password = oReaderTransaction("VOU_Password").ToString()
                    If oReaderTransaction("VOU_AccessLevel") Is DBNull.Value Then _AccessLevel = 0 Else _AccessLevel = CInt(oReaderTransaction("VOU_AccessLevel"))
                    If oReaderTransaction("VOU_Activated") Is DBNull.Value Then _Activated = False Else _Activated = CBool(oReaderTransaction("VOU_Activated"))
                    If oReaderTransaction("VOU_MailAddress") Is DBNull.Value Then _MailAddress = "" Else _MailAddress = oReaderTransaction("VOU_MailAddress").ToString()
                    If oReaderTransaction("VOU_RemindMePassword") Is DBNull.Value Then _RemindMePassword = "" Else _RemindMePassword = oReaderTransaction("VOU_RemindMePassword").ToString()
                    If oReaderTransaction("VOU_Suspended") Is DBNull.Value Then _Suspended = False Else _Suspended = CBool(oReaderTransaction("VOU_Suspended"))
                    If oReaderTransaction("VOU_DateModified") Is DBNull.Value Then _DateModified = Date.Now Else _DateModified = CDate(oReaderTransaction("VOU_DateModified"))
                    If oReaderTransaction("VOU_Department") Is DBNull.Value Then _Department = "" Else _Department = oReaderTransaction("VOU_Department").ToString()
                    If oReaderTransaction("VOU_IsDeleted") Is DBNull.Value Then _IsDeleted = False Else _IsDeleted = CBool(oReaderTransaction("VOU_IsDeleted"))

                    _IsNew = False
                Else
                    ' A stamp that is not found is replaced by a new GUID. The caller's stamp is
                    ' therefore lost, and a later UpdateEdit on this object finds no row and
                    ' returns -2.
                    _ItemStamp = Guid.NewGuid.ToString
                    _FirstName = ""
                    _LastName = ""
                    _UserSignature = ""
                    _Position = ""
                    _Login = ""
                    _Password = ""
                    _AccessLevel = 0
                    _Activated = False
                    _MailAddress = ""
                    _RemindMePassword = ""
                    _Suspended = False
                    _DateModified = Date.Now
                    _Department = ""

                    _IsNew = False
                    _IsDeleted = False

                End If
                ' Same ordering as the login constructor: the reader is closed here on success,
                ' and the connection is closed in Finally.
                oReaderTransaction.Close()

            Catch ex As MySqlException

                Select Case ex.Number
                    Case 0 ' Cannot connect to server
                        XtraMessageBox.Show("Cannot connect to server - try later.", "User network loading", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Case Else
                        XtraMessageBox.Show(ex.Message.ToString(), "User network loading", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Select

            Finally
                oSqlConnection.Close()

            End Try
        End If
    End Sub


    ' **************************************************************************************
    ' SUB LOAD BY ITEMSTAMP
    ' **************************************************************************************
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)

        ' This check reads the VoyagerdataConnectionString property, so the object must already
        ' carry a connection string, for example from a constructor. An empty stamp or string
        ' leaves the object unchanged.
        If VoyagerdataConnectionString <> "" And ItemStamp <> "" Then
            _VoyagerdataConnectionString = VoyagerdataConnectionString
            _ItemStamp = ItemStamp

            Dim ConnectionString As String = _VoyagerdataConnectionString
            Dim sSql As String
            Dim oSqlConnection As New MySqlConnection(ConnectionString)

            sSql = "SELECT * FROM vousers WHERE VOU_ItemStamp=@VOU_ItemStamp"

            Dim oSqlCommand As New MySqlCommand(sSql, oSqlConnection)
            oSqlCommand.Parameters.AddWithValue("@VOU_ItemStamp", _ItemStamp)

            Try
                oSqlConnection.Open()
                Dim oReaderTransaction As MySqlDataReader = oSqlCommand.ExecuteReader

                ' Overwrites the current fields with the stored row. Unsaved edits made on this
                ' object since the last load are discarded, and the item stamp is kept as passed.
                If oReaderTransaction.Read() Then
                    ' Reader ready to read wcontaining records
                    If oReaderTransaction("VOU_FirstName") Is DBNull.Value Then _FirstName = "" Else _FirstName = oReaderTransaction("VOU_FirstName").ToString()
                    If oReaderTransaction("VOU_LastName") Is DBNull.Value Then _LastName = "" Else _LastName = oReaderTransaction("VOU_LastName").ToString()
                    If oReaderTransaction("VOU_UserSignature") Is DBNull.Value Then _UserSignature = "" Else _UserSignature = oReaderTransaction("VOU_UserSignature").ToString()
                    If oReaderTransaction("VOU_Position") Is DBNull.Value Then _Position = "" Else _Position = oReaderTransaction("VOU_Position").ToString()
                    If oReaderTransaction("VOU_Login") Is DBNull.Value Then _Login = "" Else _Login = oReaderTransaction("VOU_Login").ToString()
                    If oReaderTransaction("VOU_Password") Is DBNull.Value Then _Password = "" Else _Password = oReaderTransaction("VOU_Password").ToString()
                    If oReaderTransaction("VOU_AccessLevel") Is DBNull.Value Then _AccessLevel = 0 Else _AccessLevel = CInt(oReaderTransaction("VOU_AccessLevel"))
                    If oReaderTransaction("VOU_Activated") Is DBNull.Value Then _Activated = False Else _Activated = CBool(oReaderTransaction("VOU_Activated"))
                    If oReaderTransaction("VOU_MailAddress") Is DBNull.Value Then _MailAddress = "" Else _MailAddress = oReaderTransaction("VOU_MailAddress").ToString()
                    If oReaderTransaction("VOU_RemindMePassword") Is DBNull.Value Then _RemindMePassword = "" Else _RemindMePassword = oReaderTransaction("VOU_RemindMePassword").ToString()
                    If oReaderTransaction("VOU_Suspended") Is DBNull.Value Then _Suspended = False Else _Suspended = CBool(oReaderTransaction("VOU_Suspended"))
                    If oReaderTransaction("VOU_DateModified") Is DBNull.Value Then _DateModified = Date.Now Else _DateModified = CDate(oReaderTransaction("VOU_DateModified"))
                    If oReaderTransaction("VOU_Department") Is DBNull.Value Then _Department = "" Else _Department = oReaderTransaction("VOU_Department").ToString()
                    If oReaderTransaction("VOU_IsDeleted") Is DBNull.Value Then _IsDeleted = False Else _IsDeleted = CBool(oReaderTransaction("VOU_IsDeleted"))

                    _IsNew = False
                Else
                    ' A missing stamp clears the object and gives it a fresh GUID, the same as the
                    ' stamp constructor.
                    _ItemStamp = Guid.NewGuid.ToString
                    _FirstName = ""
                    _LastName = ""
                    _UserSignature = ""
                    _Position = ""
                    _Login = ""
                    _Password = ""
                    _AccessLevel = 0
                    _Activated = False
                    _MailAddress = ""
                    _RemindMePassword = ""
                    _Suspended = False
                    _DateModified = Date.Now
                    _Department = ""

                    _IsNew = False
                    _IsDeleted = False

                End If
                oReaderTransaction.Close()

            Catch ex As MySqlException

                Select Case ex.Number
                    Case 0 ' Cannot connect to server
                        XtraMessageBox.Show("Cannot connect to server - try later.", "User network loading", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Case Else
                        XtraMessageBox.Show(ex.Message.ToString(), "User network loading", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Select

            Finally
                oSqlConnection.Close()

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Inserts the object as a new row. It returns the affected-row count from ExecuteNonQuery, or
    ''' a negative code: -1 if the current stamp already exists, -5 on a MySqlException (after
    ''' showing it), and -4 if there is no connection string.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal NewItemStamp As String = "") As Integer

        If VoyagerdataConnectionString <> "" Then
            Dim ConnectionString As String = VoyagerdataConnectionString
            Dim sSql As String
            Dim oSqlConnection As New MySqlConnection(ConnectionString)

            ' The existence check uses the current _ItemStamp. A NewItemStamp is applied only when
            ' the INSERT parameters are built below, so the check does not look it up.
            sSql = "SELECT * FROM vousers WHERE VOU_ItemStamp=@VOU_ItemStamp"

            Dim oSqlCommand As New MySqlCommand(sSql, oSqlConnection)
            oSqlCommand.Parameters.AddWithValue("@VOU_ItemStamp", _ItemStamp)

            Try
                oSqlConnection.Open()
                Dim oReaderTransaction As MySqlDataReader = oSqlCommand.ExecuteReader

                ' The reader must be closed before oSqlCommand2 runs, because the driver allows
                ' only one open data reader per connection.
                If Not oReaderTransaction.Read() Then
                    oReaderTransaction.Close()

                    ' No column list is given, so the table must have exactly these 15 columns in
                    ' this order. Adding, removing or reordering a column in vousers breaks this
                    ' statement, whereas the SELECTs read columns by name.
                    sSql = "INSERT INTO vousers " _
                        & "VALUES (" _
                        & "@VOU_ItemStamp, " _
                        & "@VOU_FirstName, " _
                        & "@VOU_LastName, " _
                        & "@VOU_UserSignature, " _
                        & "@VOU_Position, " _
                        & "@VOU_Login, " _
                        & "@VOU_Password, " _
                        & "@VOU_AccessLevel, " _
                        & "@VOU_Activated, " _
                        & "@VOU_MailAddress, " _
                        & "@VOU_RemindMePassword, " _
                        & "@VOU_Suspended, " _
                        & "@VOU_DateModified, " _
                        & "@VOU_Department, " _
                        & "@VOU_IsDeleted)"
                    ' -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- 
                    Dim oSqlCommand2 As New MySqlCommand(sSql, oSqlConnection)
                    ' With an empty argument the row is stored under the current stamp. Otherwise
                    ' the new stamp is used, and the object adopts it before the INSERT executes,
                    ' so it keeps the new stamp even if the INSERT then fails.
                    Select Case NewItemStamp
                        Case ""
                            oSqlCommand2.Parameters.AddWithValue("@VOU_ItemStamp", _ItemStamp)
                        Case Else
                            oSqlCommand2.Parameters.AddWithValue("@VOU_ItemStamp", NewItemStamp)
                            _ItemStamp = NewItemStamp
                    End Select
                    oSqlCommand2.Parameters.AddWithValue("@VOU_FirstName", _FirstName)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_LastName", _LastName)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_UserSignature", _UserSignature)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_Position", _Position)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_Login", _Login)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_Password", _Password)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_AccessLevel", _AccessLevel)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_Activated", _Activated)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_MailAddress", _MailAddress)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_RemindMePassword", _RemindMePassword)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_Suspended", _Suspended)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_DateModified", _DateModified)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_Department", _Department)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_IsDeleted", _IsDeleted)
                    ' -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- 
                    Dim ReturnValue As Integer
                    ' For a single-row INSERT this normally returns 1, which a caller can tell
                    ' apart from the negative codes.
                    ReturnValue = oSqlCommand2.ExecuteNonQuery()

                    oSqlConnection.Close()
                    Return ReturnValue

                Else
                    oReaderTransaction.Close()

                    oSqlConnection.Close()
                    ' -1 means a row with this stamp already exists and nothing was written;
                    ' UpdateEdit is the path for changing an existing row.
                    Return -1

                End If

            Catch ex As MySqlException

                ' The connection is closed here, because this method has no Finally block; each
                ' return path closes it before leaving.
                oSqlConnection.Close()

                XtraMessageBox.Show(ex.Message.ToString(), "User network new", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' -5 is returned by all four Update methods for any MySqlException, after the
                ' message box has shown the error.
                Return -5

            End Try

        Else
            ' -4 is the shared code for a missing connection string in all four Update methods.
            Return -4

        End If
    End Function

    ''' <summary>
    ''' Overwrites every column of the existing row with the object's fields. It returns the
    ''' affected-row count, -2 if no row has the current stamp, -5 on a MySqlException, and -4
    ''' without a connection string. An optional NewItemStamp renames the row's key in the same
    ''' statement.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal NewItemStamp As String = "") As Integer

        If VoyagerdataConnectionString <> "" Then
            Dim ConnectionString As String = VoyagerdataConnectionString
            Dim sSql As String
            Dim oSqlConnection As New MySqlConnection(ConnectionString)

            sSql = "SELECT * FROM vousers WHERE VOU_ItemStamp=@VOU_ItemStamp"

            Dim oSqlCommand As New MySqlCommand(sSql, oSqlConnection)
            oSqlCommand.Parameters.AddWithValue("@VOU_ItemStamp", _ItemStamp)

            Try
                oSqlConnection.Open()
                Dim oReaderTransaction As MySqlDataReader = oSqlCommand.ExecuteReader

                ' The row must already exist. The reader is closed first so that the UPDATE can
                ' use the same connection.
                If oReaderTransaction.Read() Then
                    oReaderTransaction.Close()

                    ' The WHERE clause and the SET of VOU_ItemStamp use different parameters, so
                    ' the row is found by its old key while being given a new one.
                    sSql = "UPDATE vousers " _
                        & "SET " _
                        & "VOU_ItemStamp=@NewItemStamp, " _
                        & "VOU_FirstName=@VOU_FirstName, " _
                        & "VOU_LastName=@VOU_LastName, " _
                        & "VOU_UserSignature=@VOU_UserSignature, " _
                        & "VOU_Position=@VOU_Position, " _
                        & "VOU_Login=@VOU_Login, " _
                        & "VOU_Password=@VOU_Password, " _
                        & "VOU_AccessLevel=@VOU_AccessLevel, " _
                        & "VOU_Activated=@VOU_Activated, " _
                        & "VOU_MailAddress=@VOU_MailAddress, " _
                        & "VOU_RemindMePassword=@VOU_RemindMePassword, " _
                        & "VOU_Suspended=@VOU_Suspended, " _
                        & "VOU_DateModified=@VOU_DateModified, " _
                        & "VOU_Department=@VOU_Department, " _
                        & "VOU_IsDeleted=@VOU_IsDeleted " _
                        & "WHERE VOU_ItemStamp=@VOU_ItemStamp"
                    ' -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- 
                    Dim oSqlCommand2 As New MySqlCommand(sSql, oSqlConnection)
                    ' Bound to the old stamp before _ItemStamp can change below. For example, with
                    ' current stamp "A" and NewItemStamp "B", WHERE matches "A", SET writes "B",
                    ' and the object then holds "B". With an empty NewItemStamp, both parameters
                    ' are "A".
                    oSqlCommand2.Parameters.AddWithValue("@VOU_ItemStamp", _ItemStamp)
                    Select Case NewItemStamp
                        Case ""
                            oSqlCommand2.Parameters.AddWithValue("@NewItemStamp", _ItemStamp)
                        Case Else
                            oSqlCommand2.Parameters.AddWithValue("@NewItemStamp", NewItemStamp)
                            ' Like UpdateNew, the object takes the new stamp before the statement
                            ' runs, so after a failed UPDATE it no longer matches the stored row.
                            _ItemStamp = NewItemStamp
                    End Select
                    oSqlCommand2.Parameters.AddWithValue("@VOU_FirstName", _FirstName)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_LastName", _LastName)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_UserSignature", _UserSignature)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_Position", _Position)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_Login", _Login)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_Password", _Password)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_AccessLevel", _AccessLevel)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_Activated", _Activated)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_MailAddress", _MailAddress)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_RemindMePassword", _RemindMePassword)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_Suspended", _Suspended)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_DateModified", _DateModified)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_Department", _Department)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_IsDeleted", _IsDeleted)
                    ' -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- 
                    Dim ReturnValue As Integer
                    ReturnValue = oSqlCommand2.ExecuteNonQuery()

                    oSqlConnection.Close()
                    Return ReturnValue

                Else
                    oReaderTransaction.Close()

                    oSqlConnection.Close()
                    ' -2 means no row has the current stamp, for example an object that was never
                    ' inserted or was given a new GUID after a failed load.
                    Return -2

                End If

            Catch ex As MySqlException

                oSqlConnection.Close()

                XtraMessageBox.Show(ex.Message.ToString(), "User network edit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return -5

            End Try

        Else
            Return -4

        End If
    End Function

    ''' <summary>
    ''' Marks the row as deleted without removing it, by setting only VOU_IsDeleted. It returns the
    ''' affected-row count, -3 if the stamp is not found, -5 on a MySqlException and -4 without a
    ''' connection string.
    ''' </summary>
    Public Function UpdateDelete() As Integer

        If VoyagerdataConnectionString <> "" Then
            Dim ConnectionString As String = VoyagerdataConnectionString
            Dim sSql As String
            Dim oSqlConnection As New MySqlConnection(ConnectionString)

            sSql = "SELECT * FROM vousers WHERE VOU_ItemStamp=@VOU_ItemStamp"

            Dim oSqlCommand As New MySqlCommand(sSql, oSqlConnection)
            oSqlCommand.Parameters.AddWithValue("@VOU_ItemStamp", _ItemStamp)

            Try
                oSqlConnection.Open()
                Dim oReaderTransaction As MySqlDataReader = oSqlCommand.ExecuteReader

                If oReaderTransaction.Read() Then
                    oReaderTransaction.Close()

                    ' Only the flag is written, so any unsaved edits to the other fields are not
                    ' stored by this call.
                    sSql = "UPDATE vousers " _
                        & "SET " _
                        & "VOU_IsDeleted=@VOU_IsDeleted " _
                        & "WHERE VOU_ItemStamp=@VOU_ItemStamp"
                    ' -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- 
                    Dim oSqlCommand2 As New MySqlCommand(sSql, oSqlConnection)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_ItemStamp", _ItemStamp)
                    ' True is sent as a literal rather than taken from _IsDeleted, so the flag is
                    ' set whatever the object currently holds.
                    oSqlCommand2.Parameters.AddWithValue("@VOU_IsDeleted", True)
                    ' -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- 
                    Dim ReturnValue As Integer
                    ReturnValue = oSqlCommand2.ExecuteNonQuery()
                    ' Set after ExecuteNonQuery, so a MySqlException from the UPDATE leaves the
                    ' in-memory flag unchanged.
                    _IsDeleted = True

                    oSqlConnection.Close()
                    Return ReturnValue

                Else
                    oReaderTransaction.Close()

                    oSqlConnection.Close()
                    ' -3 is also what UpdateDeleteFromDB returns for a missing stamp.
                    Return -3

                End If

            Catch ex As MySqlException

                oSqlConnection.Close()

                XtraMessageBox.Show(ex.Message.ToString(), "User network edit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return -5

            End Try

        Else
            Return -4

        End If
    End Function

    ''' <summary>
    ''' Removes the row for the current stamp outright, unlike UpdateDelete, which only flags it. It
    ''' uses the same return codes: the affected-row count, -3 when not found, -5 on a
    ''' MySqlException and -4 without a connection string.
    ''' </summary>
    Public Function UpdateDeleteFromDB() As Integer

        If VoyagerdataConnectionString <> "" Then
            Dim ConnectionString As String = VoyagerdataConnectionString
            Dim sSql As String
            Dim oSqlConnection As New MySqlConnection(ConnectionString)

            sSql = "SELECT * FROM vousers WHERE VOU_ItemStamp=@VOU_ItemStamp"

            Dim oSqlCommand As New MySqlCommand(sSql, oSqlConnection)
            oSqlCommand.Parameters.AddWithValue("@VOU_ItemStamp", _ItemStamp)

            Try
                oSqlConnection.Open()
                Dim oReaderTransaction As MySqlDataReader = oSqlCommand.ExecuteReader

                If oReaderTransaction.Read() Then
                    oReaderTransaction.Close()

                    ' The object's fields, including IsDeleted and ItemStamp, are left as they
                    ' are. A later UpdateNew can therefore insert the same data again under the
                    ' same stamp.
                    sSql = "DELETE FROM vousers WHERE VOU_ItemStamp=@VOU_ItemStamp"
                    ' -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- 
                    Dim oSqlCommand2 As New MySqlCommand(sSql, oSqlConnection)
                    oSqlCommand2.Parameters.AddWithValue("@VOU_ItemStamp", _ItemStamp)
                    ' -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- 
                    Dim ReturnValue As Integer
                    ReturnValue = oSqlCommand2.ExecuteNonQuery()

                    oSqlConnection.Close()
                    ' Returns the number of rows the DELETE removed; because the stamp was found
                    ' just before, this is normally at least 1.
                    Return ReturnValue

                Else
                    oReaderTransaction.Close()

                    oSqlConnection.Close()
                    Return -3

                End If

            Catch ex As MySqlException

                oSqlConnection.Close()

                XtraMessageBox.Show(ex.Message.ToString(), "User network delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return -5

            End Try

        Else
            Return -4

        End If
    End Function


#Region "IDisposable Support"
    ''' <summary>
    ''' Guards Dispose(Boolean) against repeated calls. This class keeps no connection or reader in
    ''' a field, since each method opens and closes its own connection locally.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The disposing argument is not used, and the block is empty, so disposing this object
        ' releases nothing beyond setting the flag.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub


    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Tells the garbage collector that no finalizer needs to run for this instance after an
        ' explicit Dispose.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
