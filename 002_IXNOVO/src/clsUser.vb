' Loads, creates, updates and deletes one row of a SQL Server Users table, and holds that row's
' values in fields. A few built-in accounts are answered in code without any database lookup. The
' login and signature constructors first read the connection string from the current user's
' registry, then either fill the fields from a matching row or reset them to an empty, invalid
' user. The first constructor takes the connection string directly and builds a new unsaved user.
' The Update methods look the row up by ItemStamp before writing and return a negative code when
' the row state or a missing connection string rules the write out. Database errors caught inside
' the methods are shown in a DevExpress message box rather than thrown, so callers learn about
' failed loads only through ValidUser.
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Implements IDisposable but keeps no connection open between calls. Each database method creates,
''' opens and closes its own SqlConnection, so one instance can be reused for many loads and
''' updates.
''' </summary>
Public Class clsUser
    Implements IDisposable

    ''' <summary>
    ''' Key of the Users row: LoadByItemStamp and every Update method find the row by this value.
    ''' Fresh instances get a new GUID string, UpdateEdit can replace it, and Logout sets it to the
    ''' login and password joined.
    ''' </summary>
    Private _ItemStamp As String '         Item stamp, generated every time object is created
    ''' <summary>
    ''' The connection-string constructor sets it True. The load paths, Logout and the built-in
    ''' accounts set it False. No Update method changes it.
    ''' </summary>
    Private _IsNew As Boolean '            Optional IsNew used in file export and import
    ''' <summary>
    ''' Soft-delete flag. UpdateDelete sets it True and writes it, and UpdateNew writes it with the
    ''' insert. UpdateEdit leaves the stored column unchanged.
    ''' </summary>
    Private _IsDeleted As Boolean '        Optional IsDeleted used in file export and import

    Private _FirstName As String '         First name
    Private _LastName As String '          Last name
    ''' <summary>
    ''' Built as FirstName, a space, LastName, then Position in parentheses. The constructors put a
    ''' space before the parenthesis; the FirstName, LastName and Position setters do not. The exact
    ''' text matters because the third constructor tests its signature argument against a literal
    ''' and LoadBySignature queries by it.
    ''' </summary>
    Private _UserSignature As String '     User signature (FirstName + LastName + Position)
    Private _Position As String '          Position

    Private _Login As String '             Login
    ''' <summary>
    ''' Kept and sent to SQL exactly as it is held. The login and ItemStamp load paths match it with
    ''' an equality test in the WHERE clause.
    ''' </summary>
    Private _Password As String '          Password

    ''' <summary>
    ''' Held as text. The code assigns "0" to new, empty and System User accounts and "9" to the
    ''' built-in administrator, and a NULL column is read as "0".
    ''' </summary>
    Private _AccessLevel As String '       AccessLevel
    Private _Verified As Integer '         Verified
    ''' <summary>
    ''' Recomputed by UpdateNew and UpdateEdit just before writing, as Login, AccessLevel, FirstName
    ''' and LastName joined with nothing between them. For example "ADM", "0", "System", "User" give
    ''' "ADM0SystemUser".
    ''' </summary>
    Private _VerificationString As String ' VerificationString (LOGIN + ACCESSLEVEL + FIRSTNAME + LASTNAME)

    ''' <summary>
    ''' Set True only after a Users row was read or a built-in account was chosen; every not-found,
    ''' empty-input and Logout path sets it False. Each database load starts with it False, so a
    ''' caught query error leaves it False.
    ''' </summary>
    Private _ValidUser As Boolean '        ValidUser
    Private _MailAddress As String
    Private _RemindMePassword As String
    Private _Suspended As Boolean
    ''' <summary>
    ''' Stored with its whole milliseconds subtracted; the first constructor's comment traces what
    ''' that leaves behind.
    ''' </summary>
    Private _DateModified As DateTime '    DateModified
    Private _Department As String '        Department

    ''' <summary>
    ''' Target of every SQL command. When it is empty, the load paths mark the user invalid and the
    ''' Update methods return -4 without touching the database.
    ''' </summary>
    Private _VesselsConnectionString As String



    ''' <summary>
    ''' Builds a new, unsaved user for the given database: IsNew is True, the login is "ADM", the
    ''' password is short and random, ItemStamp is a fresh GUID, and every text field is empty.
    ''' Nothing is read from the registry or the database, so the caller's connection string is the
    ''' one every later Update uses.
    ''' </summary>
    Public Sub New(ByVal nVesselsConnectionString As String)
        '
        '-------------
        '    Create EMPTY NEW USER
        '-------------
        '
        '
        Me._VesselsConnectionString = nVesselsConnectionString
        '
        Me._IsNew = True
        Me._IsDeleted = False
        '
        '
        Me._Login = "ADM"
        ' Guid.ToString gives 36 characters in 8-4-4-4-12 groups. Substring(14, 4) therefore takes
        ' exactly the third group of four hex digits as a temporary password.
        Me._Password = Guid.NewGuid.ToString.Substring(14, 4)
        Me._ItemStamp = Guid.NewGuid.ToString
        Me._AccessLevel = "0"
        Me._Position = ""
        Me._FirstName = ""
        Me._LastName = ""
        '
        Me._UserSignature = ""
        Me._ValidUser = False
        Me._Verified = 0
        Me._VerificationString = ""
        Me._MailAddress = ""
        Me._RemindMePassword = ""
        Me._Suspended = False
        '
        Me._DateModified = DateTime.Now
        ' Subtracting the current Millisecond removes only whole milliseconds; sub-millisecond
        ' ticks remain. For example, 10:15:30.4567891 has Millisecond 456, and the result is
        ' 10:15:30.0007891. The Update methods repeat this subtraction before writing.
        Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
        Me._Department = ""
        '
    End Sub
    ''' <summary>
    ''' Logs in by login and password. The registry supplies the connection string first. Three
    ''' fixed login and password combinations are answered in code, and anything else is looked up
    ''' in Users. Fields not reached on the empty-connection or error paths keep their type
    ''' defaults, which is Nothing for strings.
    ''' </summary>
    Public Sub New(ByVal Login As String, Password As String)
        '
        '-------------
        '    Create USER based on LOGIN and PASSWORD
        '-------------
        '
        '
        RegistryLoad()
        '
        '
        Me._Login = Login
        Me._Password = Password
        '
        Me._ItemStamp = Guid.NewGuid.ToString
        Me._Verified = 0
        '
        '
        Select Case Me._Login & vbNullChar & Me._Password
            ' Login and Password are joined with a null character, so each combination gives one
            ' distinct key. With both empty the key is just vbNullChar, which selects the System
            ' User case; that case also rewrites the login and password to "ADM".
            Case vbNullChar
                '
                Me._IsNew = False
                Me._IsDeleted = False
                Me._Login = "ADM"
                Me._Password = "ADM"
                Me._AccessLevel = "0"
                Me._Position = "User"
                Me._FirstName = "System"
                Me._LastName = "User"
                '
                Me._UserSignature = Me._FirstName & " " & Me._LastName & " (" & Me._Position & ")"
                Me._ValidUser = True
                Me._Verified = 1
                Me._VerificationString = ""
                Me._MailAddress = ""
                Me._RemindMePassword = ""
                Me._Suspended = False
                '
                Me._DateModified = DateTime.Now
                Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                Me._Department = ""
                '
            Case "ADM" & vbNullChar & "ADM"
                '
                Me._IsNew = False
                Me._IsDeleted = False
                Me._AccessLevel = "0"
                Me._Position = "User"
                Me._FirstName = "System"
                Me._LastName = "User"
                '
                Me._UserSignature = Me._FirstName & " " & Me._LastName & " (" & Me._Position & ")"
                Me._ValidUser = True
                Me._Verified = 1
                Me._VerificationString = ""
                Me._MailAddress = ""
                Me._RemindMePassword = ""
                Me._Suspended = False
                '
                Me._DateModified = DateTime.Now
                Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                Me._Department = ""
                '
            Case "ADMI" & vbNullChar & "ALLSHIPS"
                '
                Me._IsNew = False
                Me._IsDeleted = False
                Me._AccessLevel = "9"
                Me._Position = "Administrator"
                Me._FirstName = "System"
                Me._LastName = "Administrator"
                '
                Me._UserSignature = Me._FirstName & " " & Me._LastName & " (" & Me._Position & ")"
                Me._ValidUser = True
                Me._Verified = 1
                Me._VerificationString = ""
                Me._MailAddress = ""
                Me._RemindMePassword = ""
                Me._Suspended = False
                '
                Me._DateModified = DateTime.Now
                Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                Me._Department = ""
                '
            Case Else
                '
                '
                If VesselsConnectionString <> "" Then
                    '
                    Dim ConnectionString As String = Me.VesselsConnectionString
                    ' Any other combination is checked against Users. If the registry gave no
                    ' connection string, this block is skipped and only ValidUser is cleared.
                    Dim Sqlconn As New SqlConnection(ConnectionString)
                    Dim insertString As String
                    '
                    insertString = "SELECT * FROM Users WHERE Login=@Login AND Password=@Password"
                    ' Login and password are passed as parameters, so their text never becomes
                    ' part of the SQL. Only the first returned row is read; if several rows share
                    ' the combination, the rest are ignored.
                    Dim Sqlcomm As New SqlCommand(insertString, Sqlconn)
                    '
                    Sqlcomm.Parameters.AddWithValue("@Login", Me._Login)
                    Sqlcomm.Parameters.AddWithValue("@Password", Me._Password)
                    '
                    Try
                        Sqlconn.Open()
                        Dim ReaderSqlComm As SqlDataReader = Sqlcomm.ExecuteReader
                        '
                        If ReaderSqlComm.Read Then
                            '
                            If ReaderSqlComm("ItemStamp") Is System.DBNull.Value Then
                                ' Each column is tested for DBNull before use, and a NULL becomes
                                ' an empty string, "0", 0, False or the current time. Verified,
                                ' Suspended, IsDeleted and DateModified are assigned from the
                                ' untyped reader value by implicit conversion, so their column
                                ' types must convert to Integer, Boolean and DateTime.
                                Me._ItemStamp = Guid.NewGuid.ToString
                            Else
                                Me._ItemStamp = ReaderSqlComm("ItemStamp").ToString
                            End If
                            If ReaderSqlComm("Login") Is System.DBNull.Value Then
                                Me._Login = ""
                            Else
                                Me._Login = ReaderSqlComm("Login").ToString
                            End If
                            If ReaderSqlComm("Password") Is System.DBNull.Value Then
                                Me._Password = ""
                            Else
                                Me._Password = ReaderSqlComm("Password").ToString
                            End If
                            If ReaderSqlComm("AccessLevel") Is System.DBNull.Value Then
                                Me._AccessLevel = "0"
                            Else
                                Me._AccessLevel = ReaderSqlComm("AccessLevel").ToString
                            End If
                            If ReaderSqlComm("Position") Is System.DBNull.Value Then
                                Me._Position = ""
                            Else
                                Me._Position = ReaderSqlComm("Position").ToString
                            End If
                            If ReaderSqlComm("FirstName") Is System.DBNull.Value Then
                                Me._FirstName = ""
                            Else
                                Me._FirstName = ReaderSqlComm("FirstName").ToString
                            End If
                            If ReaderSqlComm("LastName") Is System.DBNull.Value Then
                                Me._LastName = ""
                            Else
                                Me._LastName = ReaderSqlComm("LastName").ToString
                            End If
                            If ReaderSqlComm("UserSignature") Is System.DBNull.Value Then
                                Me._UserSignature = ""
                            Else
                                Me._UserSignature = ReaderSqlComm("UserSignature").ToString
                            End If
                            If ReaderSqlComm("Verified") Is System.DBNull.Value Then
                                Me._Verified = 0
                            Else
                                Me._Verified = ReaderSqlComm("Verified")
                            End If
                            If ReaderSqlComm("VerificationString") Is System.DBNull.Value Then
                                Me._VerificationString = ""
                            Else
                                Me._VerificationString = ReaderSqlComm("VerificationString").ToString
                            End If
                            If ReaderSqlComm("MailAddress") Is System.DBNull.Value Then
                                Me._MailAddress = ""
                            Else
                                Me._MailAddress = ReaderSqlComm("MailAddress").ToString
                            End If
                            If ReaderSqlComm("RemindMePassword") Is System.DBNull.Value Then
                                Me._RemindMePassword = ""
                            Else
                                Me._RemindMePassword = ReaderSqlComm("RemindMePassword").ToString
                            End If
                            If ReaderSqlComm("Suspended") Is System.DBNull.Value Then
                                Me._Suspended = False
                            Else
                                Me._Suspended = ReaderSqlComm("Suspended")
                            End If
                            '
                            If ReaderSqlComm("IsDeleted") Is System.DBNull.Value Then
                                Me._IsDeleted = False
                            Else
                                Me._IsDeleted = ReaderSqlComm("IsDeleted")
                            End If
                            '
                            If ReaderSqlComm("DateModified") Is System.DBNull.Value Then
                                Me._DateModified = DateTime.Now
                                Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                            Else
                                Me._DateModified = ReaderSqlComm("DateModified")
                            End If
                            If ReaderSqlComm("Department") Is System.DBNull.Value Then
                                Me._Department = ""
                            Else
                                Me._Department = ReaderSqlComm("Department").ToString
                            End If
                            '
                            Me._ValidUser = True
                            '
                            Me._IsNew = False
                            '
                        Else
                            '
                            Me._IsNew = False
                            Me._IsDeleted = False
                            '
                            Me._Login = ""
                            Me._Password = ""
                            Me._AccessLevel = "0"
                            Me._Position = ""
                            Me._FirstName = ""
                            Me._LastName = ""
                            '
                            Me._UserSignature = ""
                            Me._Verified = 0
                            Me._VerificationString = ""
                            Me._MailAddress = ""
                            Me._RemindMePassword = ""
                            Me._Suspended = False
                            '
                            Me._ValidUser = False
                            '
                            Me._DateModified = DateTime.Now
                            Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                            Me._Department = ""
                            '
                        End If
                        '
                        ReaderSqlComm.Close()
                        ' Reached only when no exception occurred; the Catch below closes just the
                        ' connection.
                        Sqlconn.Close()
                        '
                    Catch ex As Exception
                        ' Errors are shown to the user and swallowed, so the constructor still
                        ' returns. ValidUser stays False unless the exception came after the row
                        ' was fully read.
                        Sqlconn.Close()
                        '
                        XtraMessageBox.Show(ex.Message.ToString, "Info",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                        '
                    End Try
                    '
                Else
                    ' With no connection string, the typed login and password stay in the fields
                    ' but the user is marked invalid.
                    Me._ValidUser = False
                    '
                End If
                '
        End Select

    End Sub
    ''' <summary>
    ''' Restores a user from its ItemStamp, password and signature. A signature that is neither
    ''' empty nor the administrator literal loads the Users row matching both ItemStamp and
    ''' password, or else produces an empty invalid user. An empty signature gives the built-in
    ''' System User. The administrator literal gives the System Administrator only when the password
    ''' is "ALLSHIPS". The signature argument only chooses the path and is never compared with the
    ''' database.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal Password As String, ByVal UserSignature As String)
        '
        '-------------
        '    Create USER based on ItemStamp and Password
        '-------------
        '
        '
        RegistryLoad()
        '
        '   1. If a user signature is given, the user is loaded by ItemStamp and Password.
        '      If PASSWORD is empty or wrong, an EMPTY USER is loaded.
        '
        '   2. If ItemStamp is empty, this should be created as EMPTY USER
        '
        '   3. If the user signature is empty, the System User is loaded.
        '
        '   4. If USER IS SYSTEM ADMINISTRATOR, the password is checked against the
        '      system password.
        '
        '   Exceptions:
        '       "System Administrator (Administrator)"
        '
        '
        If Not UserSignature = "System Administrator (Administrator)" And Not UserSignature = "" Then
            '
            '
            '   Load User with ItemStamp, and then check return with Password match.
            '   If it happens that UserSignature is given but Password is empty, or
            '      Password is wrong, just make sure that EMPTY User is loaded
            '
            '
            If ItemStamp <> "" Then
                '
                '-------------------------   LOAD user by ItemStamp as first name may change
                '
                If VesselsConnectionString <> "" Then
                    '
                    Me._ItemStamp = ItemStamp
                    ' The password is stored before the query. It is overwritten from the row on
                    ' success and cleared on a miss.
                    Me._Password = Password
                    Me._ValidUser = False
                    Dim ConnectionString As String = Me.VesselsConnectionString
                    Dim Sqlconn As New SqlConnection(ConnectionString)
                    Dim insertString As String
                    '
                    insertString = "SELECT * FROM Users WHERE ItemStamp=@ItemStamp AND Password=@Password"
                    ' The row must match both values, so a right ItemStamp with a wrong password
                    ' reads nothing and falls through to the empty user. ItemStamp is not read
                    ' back, because the WHERE clause already determines it.
                    Dim Sqlcomm As New SqlCommand(insertString, Sqlconn)
                    '
                    Sqlcomm.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                    Sqlcomm.Parameters.AddWithValue("@Password", Me._Password)
                    '
                    Try
                        Sqlconn.Open()
                        Dim ReaderSqlComm As SqlDataReader = Sqlcomm.ExecuteReader
                        '
                        If ReaderSqlComm.Read Then
                            '
                            If ReaderSqlComm("Login") Is System.DBNull.Value Then
                                Me._Login = ""
                            Else
                                Me._Login = ReaderSqlComm("Login").ToString
                            End If
                            If ReaderSqlComm("Password") Is System.DBNull.Value Then
                                Me._Password = ""
                            Else
                                Me._Password = ReaderSqlComm("Password").ToString
                            End If
                            If ReaderSqlComm("AccessLevel") Is System.DBNull.Value Then
                                Me._AccessLevel = "0"
                            Else
                                Me._AccessLevel = ReaderSqlComm("AccessLevel").ToString
                            End If
                            If ReaderSqlComm("Position") Is System.DBNull.Value Then
                                Me._Position = ""
                            Else
                                Me._Position = ReaderSqlComm("Position").ToString
                            End If
                            If ReaderSqlComm("FirstName") Is System.DBNull.Value Then
                                Me._FirstName = ""
                            Else
                                Me._FirstName = ReaderSqlComm("FirstName").ToString
                            End If
                            If ReaderSqlComm("LastName") Is System.DBNull.Value Then
                                Me._LastName = ""
                            Else
                                Me._LastName = ReaderSqlComm("LastName").ToString
                            End If
                            If ReaderSqlComm("UserSignature") Is System.DBNull.Value Then
                                Me._UserSignature = ""
                            Else
                                Me._UserSignature = ReaderSqlComm("UserSignature").ToString
                            End If
                            If ReaderSqlComm("Verified") Is System.DBNull.Value Then
                                Me._Verified = 0
                            Else
                                Me._Verified = ReaderSqlComm("Verified")
                            End If
                            If ReaderSqlComm("VerificationString") Is System.DBNull.Value Then
                                Me._VerificationString = ""
                            Else
                                Me._VerificationString = ReaderSqlComm("VerificationString").ToString
                            End If
                            If ReaderSqlComm("MailAddress") Is System.DBNull.Value Then
                                Me._MailAddress = ""
                            Else
                                Me._MailAddress = ReaderSqlComm("MailAddress").ToString
                            End If
                            If ReaderSqlComm("RemindMePassword") Is System.DBNull.Value Then
                                Me._RemindMePassword = ""
                            Else
                                Me._RemindMePassword = ReaderSqlComm("RemindMePassword").ToString
                            End If
                            If ReaderSqlComm("Suspended") Is System.DBNull.Value Then
                                Me._Suspended = False
                            Else
                                Me._Suspended = ReaderSqlComm("Suspended")
                            End If
                            '
                            If ReaderSqlComm("IsDeleted") Is System.DBNull.Value Then
                                Me._IsDeleted = False
                            Else
                                Me._IsDeleted = ReaderSqlComm("IsDeleted")
                            End If
                            '
                            If ReaderSqlComm("DateModified") Is System.DBNull.Value Then
                                Me._DateModified = DateTime.Now
                                Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                            Else
                                Me._DateModified = ReaderSqlComm("DateModified")
                            End If
                            If ReaderSqlComm("Department") Is System.DBNull.Value Then
                                Me._Department = ""
                            Else
                                Me._Department = ReaderSqlComm("Department").ToString
                            End If
                            '
                            Me._ValidUser = True
                            '
                            Me._IsNew = False
                            '
                        Else
                            '
                            '   READ FAILED
                            '
                            Me._IsNew = False
                            ' On a miss, the requested ItemStamp is kept while everything else is
                            ' blanked. A later UpdateEdit or UpdateDelete would therefore still
                            ' target that stamp.
                            Me._IsDeleted = False
                            '
                            Me._Login = ""
                            Me._Password = ""
                            Me._AccessLevel = "0"
                            Me._Position = ""
                            Me._FirstName = ""
                            Me._LastName = ""
                            '
                            Me._UserSignature = ""
                            Me._Verified = 0
                            Me._VerificationString = ""
                            Me._MailAddress = ""
                            Me._RemindMePassword = ""
                            Me._Suspended = False
                            '
                            Me._ValidUser = False
                            Me._DateModified = DateTime.Now
                            Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                            Me._Department = ""
                            '
                        End If
                        '
                        ReaderSqlComm.Close()
                        Sqlconn.Close()
                        '
                    Catch ex As Exception
                        Sqlconn.Close()
                        '
                        XtraMessageBox.Show(ex.Message.ToString, "",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                        '
                    End Try
                    '
                Else
                    '
                    Me._IsNew = False
                    ' No connection string: the fields are blanked, ValidUser is False, and no
                    ' query is made.
                    Me._IsDeleted = False
                    '
                    Me._Login = ""
                    Me._Password = ""
                    Me._AccessLevel = "0"
                    Me._Position = ""
                    Me._FirstName = ""
                    Me._LastName = ""
                    '
                    Me._UserSignature = ""
                    Me._Verified = 0
                    Me._VerificationString = ""
                    Me._MailAddress = ""
                    Me._RemindMePassword = ""
                    Me._Suspended = False
                    '
                    Me._ValidUser = False
                    Me._DateModified = DateTime.Now
                    Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                    Me._Department = ""
                    '
                End If
                '
            Else
                '
                '-------------------------   EMPTY USER
                '
                Me._IsNew = False
                ' An empty ItemStamp cannot name a row, so an empty user with a fresh GUID stamp
                ' is built instead of querying.
                Me._IsDeleted = False
                '
                Me._Login = ""
                Me._Password = ""
                Me._ItemStamp = Guid.NewGuid.ToString
                Me._AccessLevel = "0"
                Me._Position = ""
                Me._FirstName = ""
                Me._LastName = ""
                '
                Me._UserSignature = ""
                Me._Verified = 0
                Me._VerificationString = ""
                Me._MailAddress = ""
                Me._RemindMePassword = ""
                Me._Suspended = False
                '
                Me._ValidUser = False
                Me._DateModified = DateTime.Now
                Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                Me._Department = ""
                '
            End If
            '
        Else

            ' Reached only for an empty signature or the exact administrator literal. The
            ' literal's case has no body and drops through to the password test after End Select.
            Select Case UserSignature
                Case ""
                    '
                    '-------------------------   SYSTEM USER
                    '
                    Me._IsNew = False
                    ' Built-in System User, with the same values as the empty-login case of the
                    ' second constructor. The method returns here, so the password test below
                    ' never runs for it.
                    Me._IsDeleted = False
                    Me._Login = "ADM"
                    Me._Password = "ADM"
                    Me._AccessLevel = "0"
                    Me._Position = "User"
                    Me._FirstName = "System"
                    Me._LastName = "User"
                    '
                    Me._UserSignature = Me._FirstName & " " & Me._LastName & " (" & Me._Position & ")"
                    Me._ValidUser = True
                    Me._Verified = 1
                    Me._VerificationString = ""
                    Me._MailAddress = ""
                    Me._RemindMePassword = ""
                    Me._Suspended = False
                    '
                    Me._DateModified = DateTime.Now
                    Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                    Me._Department = ""
                    Exit Sub
                    '
                Case "System Administrator (Administrator)"
                    '
                Case Else
                    Exit Sub
            End Select
            '
            If Password = "ALLSHIPS" Then
                '
                '-------------------------   LOAD SUPER ADMINISTATOR name only as System Administrator (Administrator)
                '
                Me._IsNew = False
                ' Only the literal password "ALLSHIPS" turns the administrator signature into a
                ' valid administrator. Login and password are set to "ADMI" and "ALLSHIPS", so
                ' they match the second constructor's administrator case.
                Me._IsDeleted = False
                '
                Me._Login = "ADMI"
                Me._Password = "ALLSHIPS"
                Me._AccessLevel = "9"
                Me._Position = "Administrator"
                Me._FirstName = "System"
                Me._LastName = "Administrator"
                '
                Me._UserSignature = Me._FirstName & " " & Me._LastName & " (" & Me._Position & ")"
                Me._ValidUser = True
                Me._Verified = 1
                Me._VerificationString = ""
                Me._MailAddress = ""
                Me._RemindMePassword = ""
                Me._Suspended = False
                '
                Me._DateModified = DateTime.Now
                Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                Me._Department = ""
                '
            Else
                '
                '-------------------------   EMPTY USER
                '
                Me._IsNew = False
                ' Any other password with the administrator signature gives an empty, invalid user
                ' with a new stamp.
                Me._IsDeleted = False
                '
                Me._Login = ""
                Me._Password = ""
                Me._ItemStamp = Guid.NewGuid.ToString
                Me._AccessLevel = "0"
                Me._Position = ""
                Me._FirstName = ""
                Me._LastName = ""
                '
                Me._UserSignature = ""
                Me._Verified = 0
                Me._VerificationString = ""
                Me._MailAddress = ""
                Me._RemindMePassword = ""
                Me._Suspended = False
                '
                Me._ValidUser = False
                Me._DateModified = DateTime.Now
                Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                Me._Department = ""
                '
            End If

        End If
    End Sub

    ''' <summary>
    ''' Fills VesselsConnectionString from the registry. Both login constructors call it before
    ''' anything else, so every object they build points at the database named there.
    ''' </summary>
    Private Sub RegistryLoad()
        '
        Call RegistryCheck()
        ' RegistryCheck runs first. Then the ConnectionStrings subkey is opened read-only under
        ' the current user's Software key. Key is used with no Nothing check, so that subkey must
        ' exist. A missing CS_VESSELSDB value yields "", which is passed through funUnCode before
        ' becoming the connection string.
        Dim Key As RegistryKey
        '
        Key = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\ConnectionStrings")
        '
        VesselsConnectionString = funUnCode(Key.GetValue("CS_VESSELSDB", ""))
    End Sub


    ''' <summary>
    ''' Reloads this object from the Users row with the given ItemStamp, with no password check. A
    ''' non-empty stamp is stored before querying, so it survives a miss; an empty stamp produces an
    ''' empty user with a new GUID. The connection string must already be set, because this method
    ''' does not read the registry.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)
        '
        '------------------------------
        'Retrieve USER based on ITEM STAMP
        '-----------------------------------
        '
        If ItemStamp <> "" Then
            '
            If VesselsConnectionString <> "" Then
                '
                Me._ItemStamp = ItemStamp
                ' ValidUser is cleared before the query, so a caught exception leaves the object
                ' marked invalid. The other fields keep their earlier values in that case.
                Me._ValidUser = False
                Dim ConnectionString As String = Me.VesselsConnectionString
                Dim Sqlconn As New SqlConnection(ConnectionString)
                Dim insertString As String
                '
                insertString = "SELECT * FROM Users WHERE ItemStamp=@ItemStamp"
                Dim Sqlcomm As New SqlCommand(insertString, Sqlconn)
                '
                Sqlcomm.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                '
                Try
                    Sqlconn.Open()
                    Dim ReaderSqlComm As SqlDataReader = Sqlcomm.ExecuteReader
                    '
                    If ReaderSqlComm.Read Then
                        '
                        If ReaderSqlComm("Login") Is System.DBNull.Value Then
                            Me._Login = ""
                        Else
                            Me._Login = ReaderSqlComm("Login").ToString
                        End If
                        If ReaderSqlComm("Password") Is System.DBNull.Value Then
                            Me._Password = ""
                        Else
                            Me._Password = ReaderSqlComm("Password").ToString
                        End If
                        If ReaderSqlComm("AccessLevel") Is System.DBNull.Value Then
                            Me._AccessLevel = "0"
                        Else
                            Me._AccessLevel = ReaderSqlComm("AccessLevel").ToString
                        End If
                        If ReaderSqlComm("Position") Is System.DBNull.Value Then
                            Me._Position = ""
                        Else
                            Me._Position = ReaderSqlComm("Position").ToString
                        End If
                        If ReaderSqlComm("FirstName") Is System.DBNull.Value Then
                            Me._FirstName = ""
                        Else
                            Me._FirstName = ReaderSqlComm("FirstName").ToString
                        End If
                        If ReaderSqlComm("LastName") Is System.DBNull.Value Then
                            Me._LastName = ""
                        Else
                            Me._LastName = ReaderSqlComm("LastName").ToString
                        End If
                        If ReaderSqlComm("UserSignature") Is System.DBNull.Value Then
                            Me._UserSignature = ""
                        Else
                            Me._UserSignature = ReaderSqlComm("UserSignature").ToString
                        End If
                        If ReaderSqlComm("Verified") Is System.DBNull.Value Then
                            Me._Verified = 0
                        Else
                            Me._Verified = ReaderSqlComm("Verified")
                        End If
                        If ReaderSqlComm("VerificationString") Is System.DBNull.Value Then
                            Me._VerificationString = ""
                        Else
                            Me._VerificationString = ReaderSqlComm("VerificationString").ToString
                        End If
                        If ReaderSqlComm("MailAddress") Is System.DBNull.Value Then
                            Me._MailAddress = ""
                        Else
                            Me._MailAddress = ReaderSqlComm("MailAddress").ToString
                        End If
                        If ReaderSqlComm("RemindMePassword") Is System.DBNull.Value Then
                            Me._RemindMePassword = ""
                        Else
                            Me._RemindMePassword = ReaderSqlComm("RemindMePassword").ToString
                        End If
                        If ReaderSqlComm("Suspended") Is System.DBNull.Value Then
                            Me._Suspended = False
                        Else
                            Me._Suspended = ReaderSqlComm("Suspended")
                        End If
                        '
                        If ReaderSqlComm("IsDeleted") Is System.DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            Me._IsDeleted = ReaderSqlComm("IsDeleted")
                        End If
                        '
                        If ReaderSqlComm("DateModified") Is System.DBNull.Value Then
                            Me._DateModified = DateTime.Now
                            Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                        Else
                            Me._DateModified = ReaderSqlComm("DateModified")
                        End If
                        '
                        If ReaderSqlComm("Department") Is System.DBNull.Value Then
                            Me._Department = ""
                        Else
                            Me._Department = ReaderSqlComm("Department").ToString
                        End If
                        '
                        Me._ValidUser = True
                        ' A row was read, so the object now mirrors a stored user and IsNew is
                        ' False. The ItemStamp column itself is not reread, since it equals the
                        ' stamp queried.
                        Me._IsNew = False
                        '
                    Else
                        '
                        Me._IsNew = False
                        ' No row has this stamp: the fields are blanked, but the stamp that was
                        ' asked for is kept.
                        Me._IsDeleted = False
                        '
                        Me._Login = ""
                        Me._Password = ""
                        Me._AccessLevel = "0"
                        Me._Position = ""
                        Me._FirstName = ""
                        Me._LastName = ""
                        '
                        Me._UserSignature = ""
                        Me._Verified = 0
                        Me._VerificationString = ""
                        Me._MailAddress = ""
                        Me._RemindMePassword = ""
                        Me._Suspended = False
                        '
                        Me._ValidUser = False
                        Me._DateModified = DateTime.Now
                        Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                        Me._Department = ""
                        '
                    End If
                    '
                    ReaderSqlComm.Close()
                    Sqlconn.Close()
                    '
                Catch ex As Exception
                    ' The error is shown and swallowed; callers see only ValidUser False.
                    Sqlconn.Close()
                    '
                    XtraMessageBox.Show(ex.Message.ToString, "",
                                     MessageBoxButtons.OK, MessageBoxIcon.Error)
                    '
                End Try
                '
            Else
                '
                Me._IsNew = False
                ' With no connection string, the fields are blanked and the requested stamp is
                ' kept, as on a miss.
                Me._IsDeleted = False
                '
                Me._Login = ""
                Me._Password = ""
                Me._AccessLevel = "0"
                Me._Position = ""
                Me._FirstName = ""
                Me._LastName = ""
                '
                Me._UserSignature = ""
                Me._Verified = 0
                Me._VerificationString = ""
                Me._MailAddress = ""
                Me._RemindMePassword = ""
                Me._Suspended = False
                '
                Me._ValidUser = False
                Me._DateModified = DateTime.Now
                Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                Me._Department = ""
                '
            End If
            '
        Else
            '
            Me._IsNew = False
            ' Empty stamp: a new GUID is generated, so the object no longer refers to any stored
            ' row.
            Me._IsDeleted = False
            '
            Me._Login = ""
            Me._Password = ""
            Me._ItemStamp = Guid.NewGuid.ToString
            Me._AccessLevel = "0"
            Me._Position = ""
            Me._FirstName = ""
            Me._LastName = ""
            '
            Me._UserSignature = ""
            Me._Verified = 0
            Me._VerificationString = ""
            Me._MailAddress = ""
            Me._RemindMePassword = ""
            Me._Suspended = False
            '
            Me._ValidUser = False
            Me._DateModified = DateTime.Now
            Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
            Me._Department = ""
            '
        End If
    End Sub
    ''' <summary>
    ''' Loads the first Users row whose UserSignature equals the argument exactly, including spacing
    ''' and parentheses. Unlike LoadByItemStamp, it reads ItemStamp from the row. Every miss or
    ''' empty input replaces the stamp with a new GUID and blanks the signature.
    ''' </summary>
    Public Sub LoadBySignature(ByVal Signature As String)
        '
        '-----------------------------
        '   METHOD not used anymore - January 1, 2018
        '   But USED in OK BUT PROPER ERROR HANDLING IS REQUIRED
        '-----------------------------
        '
        '
        If Signature <> "" Then
            '
            If VesselsConnectionString <> "" Then
                '
                Me._UserSignature = Signature
                ' The argument is stored as the signature before querying. The row's UserSignature
                ' column is never read, so on success the object keeps the text that was passed
                ' in.
                Me._ValidUser = False
                Dim ConnectionString As String = Me.VesselsConnectionString
                Dim Sqlconn As New SqlConnection(ConnectionString)
                Dim insertString As String
                '
                insertString = "SELECT * FROM Users WHERE UserSignature=@UserSignature"
                Dim Sqlcomm As New SqlCommand(insertString, Sqlconn)
                '
                Sqlcomm.Parameters.AddWithValue("@UserSignature", Me._UserSignature)
                '
                Try
                    Sqlconn.Open()
                    Dim ReaderSqlComm As SqlDataReader = Sqlcomm.ExecuteReader
                    '
                    If ReaderSqlComm.Read Then
                        '
                        If ReaderSqlComm("ItemStamp") Is System.DBNull.Value Then
                            ' A NULL stamp in the row is replaced by a fresh GUID, and later
                            ' Update calls look the row up by that new value.
                            Me._ItemStamp = Guid.NewGuid.ToString
                        Else
                            Me._ItemStamp = ReaderSqlComm("ItemStamp").ToString
                        End If
                        If ReaderSqlComm("Login") Is System.DBNull.Value Then
                            Me._Login = ""
                        Else
                            Me._Login = ReaderSqlComm("Login").ToString
                        End If
                        If ReaderSqlComm("Password") Is System.DBNull.Value Then
                            Me._Password = ""
                        Else
                            Me._Password = ReaderSqlComm("Password").ToString
                        End If
                        If ReaderSqlComm("AccessLevel") Is System.DBNull.Value Then
                            Me._AccessLevel = "0"
                        Else
                            Me._AccessLevel = ReaderSqlComm("AccessLevel").ToString
                        End If
                        If ReaderSqlComm("Position") Is System.DBNull.Value Then
                            Me._Position = ""
                        Else
                            Me._Position = ReaderSqlComm("Position").ToString
                        End If
                        If ReaderSqlComm("FirstName") Is System.DBNull.Value Then
                            Me._FirstName = ""
                        Else
                            Me._FirstName = ReaderSqlComm("FirstName").ToString
                        End If
                        If ReaderSqlComm("LastName") Is System.DBNull.Value Then
                            Me._LastName = ""
                        Else
                            Me._LastName = ReaderSqlComm("LastName").ToString
                        End If
                        If ReaderSqlComm("Verified") Is System.DBNull.Value Then
                            Me._Verified = 0
                        Else
                            Me._Verified = ReaderSqlComm("Verified")
                        End If
                        If ReaderSqlComm("VerificationString") Is System.DBNull.Value Then
                            Me._VerificationString = ""
                        Else
                            Me._VerificationString = ReaderSqlComm("VerificationString").ToString
                        End If
                        If ReaderSqlComm("MailAddress") Is System.DBNull.Value Then
                            Me._MailAddress = ""
                        Else
                            Me._MailAddress = ReaderSqlComm("MailAddress").ToString
                        End If
                        If ReaderSqlComm("RemindMePassword") Is System.DBNull.Value Then
                            Me._RemindMePassword = ""
                        Else
                            Me._RemindMePassword = ReaderSqlComm("RemindMePassword").ToString
                        End If
                        If ReaderSqlComm("Suspended") Is System.DBNull.Value Then
                            Me._Suspended = False
                        Else
                            Me._Suspended = ReaderSqlComm("Suspended")
                        End If
                        '
                        If ReaderSqlComm("IsDeleted") Is System.DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            Me._IsDeleted = ReaderSqlComm("IsDeleted")
                        End If
                        '
                        If ReaderSqlComm("DateModified") Is System.DBNull.Value Then
                            Me._DateModified = DateTime.Now
                            Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                        Else
                            Me._DateModified = ReaderSqlComm("DateModified")
                        End If
                        '
                        If ReaderSqlComm("Department") Is System.DBNull.Value Then
                            Me._Department = ""
                        Else
                            Me._Department = ReaderSqlComm("Department").ToString
                        End If
                        '
                        Me._ValidUser = True
                        Me._IsNew = False
                        '
                    Else
                        '
                        Me._ItemStamp = Guid.NewGuid.ToString
                        '
                        Me._IsNew = False
                        ' A miss gives a fresh GUID stamp and clears the signature that was passed
                        ' in.
                        Me._IsDeleted = False
                        '
                        Me._Login = ""
                        Me._Password = ""
                        Me._AccessLevel = "0"
                        Me._Position = ""
                        Me._FirstName = ""
                        Me._LastName = ""
                        '
                        Me._UserSignature = ""
                        Me._Verified = 0
                        Me._VerificationString = ""
                        Me._MailAddress = ""
                        Me._RemindMePassword = ""
                        Me._Suspended = False
                        '
                        Me._ValidUser = False
                        Me._DateModified = DateTime.Now
                        Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                        Me._Department = ""
                        '
                    End If
                    '
                    ReaderSqlComm.Close()
                    Sqlconn.Close()
                    '
                Catch ex As Exception
                    Sqlconn.Close()
                    '
                    XtraMessageBox.Show(ex.Message.ToString, "User",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                    '
                End Try
                '
            Else
                ' Same empty user as a miss, with a new stamp; no query is made.
                Me._ItemStamp = Guid.NewGuid.ToString
                '
                Me._IsNew = False
                Me._IsDeleted = False
                '
                Me._Login = ""
                Me._Password = ""
                Me._AccessLevel = "0"
                Me._Position = ""
                Me._FirstName = ""
                Me._LastName = ""
                '
                Me._UserSignature = ""
                Me._Verified = 0
                Me._VerificationString = ""
                Me._MailAddress = ""
                Me._RemindMePassword = ""
                Me._Suspended = False
                '
                Me._ValidUser = False
                Me._DateModified = DateTime.Now
                Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                Me._Department = ""
                '
            End If
            '
        Else
            Me._ItemStamp = Guid.NewGuid.ToString
            '
            Me._IsNew = False
            Me._IsDeleted = False
            '
            Me._Login = ""
            Me._Password = ""
            Me._AccessLevel = "0"
            Me._Position = ""
            Me._FirstName = ""
            Me._LastName = ""
            '
            Me._UserSignature = ""
            Me._Verified = 0
            Me._VerificationString = ""
            Me._MailAddress = ""
            Me._RemindMePassword = ""
            Me._Suspended = False
            '
            Me._ValidUser = False
            Me._DateModified = DateTime.Now
            Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
            Me._Department = ""
            '
        End If
    End Sub


    ''' <summary>
    ''' Inserts this user as a new Users row unless a row with the same ItemStamp already exists.
    ''' Returns the inserted row count from ExecuteNonQuery, -1 when the stamp is taken, and -4
    ''' without a connection string. After a caught exception it returns 0, because the function
    ''' then ends without a Return.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        '
        '-----------------------
        '-----------------------
        '
        If VesselsConnectionString <> "" Then
            '
            Dim ConnectionString As String = Me.VesselsConnectionString
            Dim Sqlconn As New SqlConnection(ConnectionString)
            ' VerificationString is rebuilt just below, before the query, so the inserted row
            ' carries the value derived from the current Login, AccessLevel, FirstName and
            ' LastName.
            Dim insertString As String
            '
            'User treat as Logon: shortcut for VerificationString when logging in (used to make sure you Login to the right company)
            Me._VerificationString = Me._Login & Me._AccessLevel & Me._FirstName & Me._LastName
            '
            insertString = "SELECT * FROM Users WHERE ItemStamp=@ItemStamp"
            Dim Sqlcomm As New SqlCommand(insertString, Sqlconn)
            Sqlcomm.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
            '
            Try
                '
                Sqlconn.Open()
                ' Read only tests whether the stamp exists. The reader must be closed before
                ' SqlComm2 runs on the same connection, because a SqlConnection without multiple
                ' active result sets allows one open reader at a time.
                Dim ReaderSqlComm As SqlDataReader = Sqlcomm.ExecuteReader
                '
                If ReaderSqlComm.Read = False Then
                    '
                    ReaderSqlComm.Close()
                    '
                    insertString = "INSERT INTO Users VALUES (@ItemStamp, @FirstName, @LastName, @UserSignature, @Position, @Login, @Password, @AccessLevel, @Verified, @VerificationString, @MailAddress, @RemindMePassword, @Suspended, @DateModified, @Department, @IsDeleted)"
                    ' The INSERT names no columns, so its sixteen parameters must follow the
                    ' table's column order exactly, with ItemStamp first and IsDeleted last.
                    ' Adding, removing or reordering a Users column changes what this statement
                    ' writes where.
                    Dim SqlComm2 As New SqlCommand(insertString, Sqlconn)
                    '
                    SqlComm2.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                    SqlComm2.Parameters.AddWithValue("@FirstName", Me._FirstName)
                    SqlComm2.Parameters.AddWithValue("@LastName", Me._LastName)
                    SqlComm2.Parameters.AddWithValue("@UserSignature", Me._UserSignature)
                    SqlComm2.Parameters.AddWithValue("@Position", Me._Position)
                    SqlComm2.Parameters.AddWithValue("@Login", Me._Login)
                    SqlComm2.Parameters.AddWithValue("@Password", Me._Password)
                    SqlComm2.Parameters.AddWithValue("@AccessLevel", Me._AccessLevel)
                    SqlComm2.Parameters.AddWithValue("@Verified", Me._Verified)
                    SqlComm2.Parameters.AddWithValue("@VerificationString", Me._VerificationString)
                    SqlComm2.Parameters.AddWithValue("@MailAddress", Me._MailAddress)
                    SqlComm2.Parameters.AddWithValue("@RemindMePassword", Me._RemindMePassword)
                    SqlComm2.Parameters.AddWithValue("@Suspended", Me._Suspended)
                    '
                    Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                    ' The field itself loses its whole milliseconds before being sent, so the
                    ' object and the row hold the same value. DateModified is not set to the
                    ' current time here.
                    SqlComm2.Parameters.AddWithValue("@DateModified", Me._DateModified)
                    SqlComm2.Parameters.AddWithValue("@Department", Me._Department)
                    ' IsDeleted is written on insert, so an object whose flag is True is stored
                    ' already deleted.
                    SqlComm2.Parameters.AddWithValue("@IsDeleted", Me._IsDeleted)
                    '
                    Dim Ret As Integer = SqlComm2.ExecuteNonQuery
                    '
                    Sqlconn.Close()
                    '
                    Return Ret
                    '
                Else
                    '
                    ReaderSqlComm.Close()
                    ' -1 means the ItemStamp already exists; nothing is written.
                    Sqlconn.Close()
                    '
                    Return -1
                    '
                End If
                '
            Catch ex As Exception
                ' The error is shown and swallowed, and execution falls to End Function, which
                ' returns 0.
                Sqlconn.Close()
                '
                XtraMessageBox.Show(ex.Message.ToString, "Info",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                '
            End Try
            '
        Else
            Return -4
            '
        End If
    End Function
    ''' <summary>
    ''' Overwrites the Users row that has this object's ItemStamp with the current field values,
    ''' optionally moving it to NewItemStamp. Returns the rows updated, -2 when no row has the
    ''' stamp, -4 without a connection string, and 0 after a caught exception. IsDeleted is not
    ''' among the updated columns, so a soft-deleted row stays deleted.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal NewItemStamp As String = "") As Integer
        '
        '-----------------------
        '-----------------------
        '
        If VesselsConnectionString <> "" Then
            '
            Dim ConnectionString As String = Me.VesselsConnectionString
            Dim Sqlconn As New SqlConnection(ConnectionString)
            Dim insertString As String
            '
            'User treat as Logon: shortcut for VerificationString when logging in (used to make sure you Login to the right company)
            Me._VerificationString = Me._Login & Me._AccessLevel & Me._FirstName & Me._LastName
            '
            insertString = "SELECT * FROM Users WHERE ItemStamp=@ItemStamp"
            Dim Sqlcomm As New SqlCommand(insertString, Sqlconn)
            Sqlcomm.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
            '
            Try
                '
                Sqlconn.Open()
                Dim ReaderSqlComm As SqlDataReader = Sqlcomm.ExecuteReader
                '
                If ReaderSqlComm.Read Then
                    '
                    ReaderSqlComm.Close()
                    '
                    insertString = "UPDATE Users SET ItemStamp=@NewItemStamp, FirstName=@FirstName, LastName=@LastName, UserSignature=@UserSignature, Position=@Position, Login=@Login, Password=@Password, AccessLevel=@AccessLevel, Verified=@Verified ,VerificationString=@VerificationString, MailAddress=@MailAddress, RemindMePassword=@RemindMePassword, Suspended=@Suspended, DateModified=@DateModified, Department=@Department WHERE ItemStamp=@ItemStamp"
                    ' The WHERE clause uses the old stamp and the SET clause the new one. With an
                    ' empty NewItemStamp, both parameters carry the same value and the key does
                    ' not change.
                    Dim SqlComm2 As New SqlCommand(insertString, Sqlconn)
                    '
                    '-----------------
                    SqlComm2.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                    Select Case NewItemStamp
                        Case ""
                            SqlComm2.Parameters.AddWithValue("@NewItemStamp", Me._ItemStamp)
                        Case Else
                            SqlComm2.Parameters.AddWithValue("@NewItemStamp", NewItemStamp)
                            ' AddWithValue has already captured the old stamp for @ItemStamp, so
                            ' the field can take the new value before the statement runs. If
                            ' ExecuteNonQuery then fails, the object holds the new stamp while the
                            ' row keeps the old one.
                            Me._ItemStamp = NewItemStamp
                    End Select
                    '
                    SqlComm2.Parameters.AddWithValue("@FirstName", Me._FirstName)
                    SqlComm2.Parameters.AddWithValue("@LastName", Me._LastName)
                    SqlComm2.Parameters.AddWithValue("@UserSignature", Me._UserSignature)
                    SqlComm2.Parameters.AddWithValue("@Position", Me._Position)
                    SqlComm2.Parameters.AddWithValue("@Login", Me._Login)
                    SqlComm2.Parameters.AddWithValue("@Password", Me._Password)
                    SqlComm2.Parameters.AddWithValue("@AccessLevel", Me._AccessLevel)
                    SqlComm2.Parameters.AddWithValue("@Verified", Me._Verified)
                    SqlComm2.Parameters.AddWithValue("@VerificationString", Me._VerificationString)
                    SqlComm2.Parameters.AddWithValue("@MailAddress", Me._MailAddress)
                    SqlComm2.Parameters.AddWithValue("@RemindMePassword", Me._RemindMePassword)
                    SqlComm2.Parameters.AddWithValue("@Suspended", Me._Suspended)
                    '
                    Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                    ' As in UpdateNew, only whole milliseconds are removed. The stored time is
                    ' whatever the caller last set, not the moment of the edit.
                    SqlComm2.Parameters.AddWithValue("@DateModified", Me._DateModified)
                    SqlComm2.Parameters.AddWithValue("@Department", Me._Department)
                    '
                    Dim Ret As Integer = SqlComm2.ExecuteNonQuery
                    '
                    Sqlconn.Close()
                    '
                    Return Ret
                    '
                Else
                    '
                    ReaderSqlComm.Close()
                    ' -2: no row has this stamp, so nothing is updated.
                    Sqlconn.Close()
                    '
                    Return -2
                    '
                End If
                '
            Catch ex As Exception
                ' The error is shown and swallowed, and the function returns 0.
                Sqlconn.Close()
                '
                XtraMessageBox.Show(ex.Message.ToString, "Info",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                '
            End Try
            '
        Else
            Return -4
            '
        End If
    End Function
    ''' <summary>
    ''' Soft-deletes: sets IsDeleted on the row with this ItemStamp and writes DateModified, leaving
    ''' the row in place. Returns the rows updated, -3 when no row has the stamp, -4 without a
    ''' connection string, and 0 after a caught exception.
    ''' </summary>
    Public Function UpdateDelete() As Integer
        '
        '-----------------------
        '-----------------------
        '
        If VesselsConnectionString <> "" Then
            '
            Dim ConnectionString As String = Me.VesselsConnectionString
            Dim Sqlconn As New SqlConnection(ConnectionString)
            Dim insertString As String
            '
            insertString = "SELECT * FROM Users WHERE ItemStamp=@ItemStamp"
            Dim Sqlcomm As New SqlCommand(insertString, Sqlconn)
            Sqlcomm.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
            '
            Try
                '
                Sqlconn.Open()
                Dim ReaderSqlComm As SqlDataReader = Sqlcomm.ExecuteReader
                '
                If ReaderSqlComm.Read Then
                    '
                    ReaderSqlComm.Close()
                    '
                    insertString = "UPDATE Users SET IsDeleted=@IsDeleted, DateModified=@DateModified WHERE ItemStamp=@ItemStamp"
                    Dim SqlComm2 As New SqlCommand(insertString, Sqlconn)
                    '
                    '-----------------
                    SqlComm2.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                    ' The field is set True before the parameter is added, so the object shows the
                    ' deletion even if the statement then fails.
                    Me._IsDeleted = True
                    SqlComm2.Parameters.AddWithValue("@IsDeleted", Me._IsDeleted)
                    ' The time written is the object's existing DateModified minus its
                    ' milliseconds, not the time of deletion.
                    Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
                    SqlComm2.Parameters.AddWithValue("@DateModified", Me._DateModified)
                    '
                    Dim Ret As Integer = SqlComm2.ExecuteNonQuery
                    '
                    Sqlconn.Close()
                    '
                    Return Ret
                    '
                Else
                    '
                    ReaderSqlComm.Close()
                    ' -3 is the same code UpdateDeleteFromDB returns for a missing stamp.
                    Sqlconn.Close()
                    '
                    Return -3
                    '
                End If
                '
            Catch ex As Exception
                Sqlconn.Close()
                '
                XtraMessageBox.Show(ex.Message.ToString, "Info",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                '
            End Try
            '
        Else
            Return -4
            '
        End If
    End Function

    ''' <summary>
    ''' '-----------------------  DELETES FROM DATABASE, USED ONLY BY MANAGER ROLE
    ''' </summary>
    ''' <returns></returns>
    Public Function UpdateDeleteFromDB() As Integer '                   DELETES FROM DATABASE, USED ONLY BY MANAGER ROLE
        '
        '-----------------------
        '-----------------------
        '
        If VesselsConnectionString <> "" Then
            '
            Dim ConnectionString As String = Me.VesselsConnectionString
            ' Removes the Users row with this ItemStamp outright, unlike UpdateDelete, which only
            ' flags it. The return codes are the same: rows deleted, -3 for a missing stamp, -4
            ' with no connection string, and 0 after a caught exception. The object's fields,
            ' IsDeleted included, are left unchanged.
            Dim Sqlconn As New SqlConnection(ConnectionString)
            Dim insertString As String
            '
            insertString = "SELECT * FROM Users WHERE ItemStamp=@ItemStamp"
            Dim Sqlcomm As New SqlCommand(insertString, Sqlconn)
            Sqlcomm.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
            '
            Try
                '
                Sqlconn.Open()
                Dim ReaderSqlComm As SqlDataReader = Sqlcomm.ExecuteReader
                '
                If ReaderSqlComm.Read Then
                    '
                    ReaderSqlComm.Close()
                    '
                    insertString = "DELETE Users WHERE ItemStamp=@ItemStamp"
                    ' T-SQL accepts DELETE without FROM. The existence check above only decides
                    ' between this statement and the -3 result.
                    Dim SqlComm2 As New SqlCommand(insertString, Sqlconn)
                    '
                    '-----------------
                    SqlComm2.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                    '
                    Dim Ret As Integer = SqlComm2.ExecuteNonQuery
                    '
                    Sqlconn.Close()
                    '
                    Return Ret
                    '
                Else
                    '
                    ReaderSqlComm.Close()
                    Sqlconn.Close()
                    '
                    Return -3
                    '
                End If
                '
            Catch ex As Exception
                Sqlconn.Close()
                '
                XtraMessageBox.Show(ex.Message.ToString, "Info",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                '
            End Try
            '
        Else
            Return -4
            '
        End If

    End Function


    ''' <summary>
    ''' Puts the object into a waiting state: login and password "ADM", profile fields empty, and
    ''' ValidUser False. IsDeleted and the connection string are untouched, so a following load can
    ''' reuse the same object.
    ''' </summary>
    Public Sub Logout()
        '
        '-------------------
        '   This method is planed to be used as a preparation for logging in with a different user.
        '   Empty user would be awaiting for the Valid user to log in
        '-------------------
        '
        Me._IsNew = False
        '
        Me._Login = "ADM"
        Me._Password = "ADM"
        ' The stamp becomes the login and password joined, "ADMADM", not a GUID, so it differs
        ' from every GUID stamp the class generates.
        Me._ItemStamp = Me._Login & Me._Password
        Me._AccessLevel = "0"
        Me._Position = ""
        Me._FirstName = ""
        Me._LastName = ""
        '
        Me._UserSignature = ""
        Me._Verified = 0
        Me._VerificationString = ""
        Me._MailAddress = ""
        Me._RemindMePassword = ""
        Me._Suspended = False
        '
        Me._ValidUser = False
        Me._DateModified = DateTime.Now
        Me._DateModified = Me._DateModified.AddMilliseconds(-Me._DateModified.Millisecond)
        Me._Department = ""

    End Sub
    ''' <summary>
    ''' Builds Login as a position prefix followed by the upper-cased first letters of FirstName and
    ''' LastName, with "#" for a missing name. The prefix comes from the Prefix column of the first
    ''' Positions row whose PositionPolish equals the argument. It is "##" when the argument is
    ''' empty, no row matches, or Prefix is NULL. For example, prefix "AB" with names "System" and
    ''' "User" gives "ABSU", and an empty position gives "##SU".
    ''' </summary>
    Public Sub SetLogin(ByVal PositionPolish As String)
        '
        '-------------------------------------
        '   This is method, that created Login based on
        '   position filed and eng name and last name initials
        '-------------------------------------
        '
        If PositionPolish <> "" Then
            '
            If VesselsConnectionString <> "" Then
                '
                Dim ConnectionString As String = Me.VesselsConnectionString
                Dim Sqlconn As New SqlConnection(ConnectionString)
                Dim insertString As String
                '
                insertString = "SELECT * FROM Positions WHERE PositionPolish=@PositionPolish"
                Dim Sqlcomm As New SqlCommand(insertString, Sqlconn)
                '
                Sqlcomm.Parameters.AddWithValue("@PositionPolish", PositionPolish)
                Try
                    Sqlconn.Open()
                    Dim ReaderSqlComm As SqlDataReader = Sqlcomm.ExecuteReader
                    '
                    If ReaderSqlComm.Read Then
                        '
                        If ReaderSqlComm("Prefix") Is System.DBNull.Value Then
                            ' A matched position with a NULL prefix is treated the same as no
                            ' match.
                            Me._Login = "##"
                        Else
                            Me._Login = ReaderSqlComm("Prefix").ToString
                        End If
                        '
                    Else
                        '
                        Me._Login = "##"
                        '
                    End If
                    '
                    ReaderSqlComm.Close()
                    Sqlconn.Close()
                    '
                Catch ex As Exception
                    Sqlconn.Close()
                    '
                    XtraMessageBox.Show(ex.Message.ToString, "Info",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                    '
                End Try
            End If
            '
        Else
            Me._Login = "##"
        End If
        '
        If Me._FirstName.Length > 0 Then
            ' Initials are appended to whatever Login holds at this point. With a position but no
            ' connection string, or after a caught query error, that is the earlier Login, so
            ' "ADM" would become "ADMSU". FirstName and LastName must not be Nothing here, since
            ' their Length is read directly.
            Me._Login &= Me._FirstName.Substring(0, 1).ToUpper
        Else
            Me._Login &= "#"
        End If
        ' Only the first character is used, upper-cased, so a LastName of "user" contributes "U".
        If Me._LastName.Length > 0 Then
            Me._Login &= Me._LastName.Substring(0, 1).ToUpper
        Else
            Me._Login &= "#"
        End If
        '
    End Sub

    Public Property IsNew As Boolean
        Get
            Return Me._IsNew
        End Get
        Set(value As Boolean)
            ' Not read by any method in this class; only the constructors, the load paths and
            ' Logout change it apart from this setter.
            Me._IsNew = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return Me._IsDeleted
        End Get
        Set(value As Boolean)
            Me._IsDeleted = value
        End Set
    End Property
    '
    Public Property FirstName As String
        Get
            Return Me._FirstName
        End Get
        Set(value As String)
            ' Changing the first name rebuilds UserSignature as FirstName, a space, LastName, then
            ' Position in parentheses, with no space before the parenthesis. For example "System",
            ' "User", "User" give "System User(User)", where the constructors produce "System User
            ' (User)". Any signature set directly is overwritten.
            Me._FirstName = value
            Me._UserSignature = Me._FirstName & " " & Me._LastName & "(" & Me._Position & ")"
        End Set
    End Property
    Public Property LastName As String
        Get
            Return Me._LastName
        End Get
        Set(value As String)
            Me._LastName = value
            ' Same rebuild as FirstName, so whichever of FirstName, LastName or Position is set
            ' last decides the final signature.
            Me._UserSignature = Me._FirstName & " " & Me._LastName & "(" & Me._Position & ")"
        End Set
    End Property
    Public Property UserSignature As String
        Get
            Return Me._UserSignature
        End Get
        Set(value As String)
            ' Setting the signature directly does not touch the name fields; a later FirstName,
            ' LastName or Position assignment replaces it.
            Me._UserSignature = value
        End Set
    End Property
    Public Property Position As String
        Get
            Return Me._Position
        End Get
        Set(value As String)
            Me._Position = value
            ' Position feeds only the signature here. SetLogin takes its position text as an
            ' argument instead of reading this property.
            Me._UserSignature = Me._FirstName & " " & Me._LastName & "(" & Me._Position & ")"
        End Set
    End Property
    '
    Public Property Login As String
        Get
            Return Me._Login
        End Get
        Set(value As String)
            ' Changing it does not update VerificationString until UpdateNew or UpdateEdit runs.
            Me._Login = value
        End Set
    End Property
    Public Property Password As String
        Get
            Return Me._Password
        End Get
        Set(value As String)
            ' Stored as given; UpdateNew and UpdateEdit write it unchanged.
            Me._Password = value
        End Set
    End Property
    '
    Public Property AccessLevel As String
        Get
            Return Me._AccessLevel
        End Get
        Set(value As String)
            ' Part of VerificationString, which is rebuilt only when UpdateNew or UpdateEdit runs.
            Me._AccessLevel = value
        End Set
    End Property
    Public Property ItemStamp As String
        Get
            Return Me._ItemStamp
        End Get
        Set(value As String)
            ' Changing the stamp retargets UpdateEdit, UpdateDelete and UpdateDeleteFromDB.
            ' UpdateNew inserts under it if no row has it yet.
            Me._ItemStamp = value
        End Set
    End Property
    Public Property Verified As Integer
        Get
            Return Me._Verified
        End Get
        Set(value As Integer)
            ' Loaded as 0 when the column is NULL; the built-in accounts use 1.
            Me._Verified = value
        End Set
    End Property
    Public Property VerificationString As String
        Get
            Return Me._VerificationString
        End Get
        Set(value As String)
            ' Any value set here is replaced when UpdateNew or UpdateEdit recomputes it before
            ' writing.
            Me._VerificationString = value
        End Set
    End Property

    Public Property ValidUser As Boolean
        Get
            Return Me._ValidUser
        End Get
        Set(value As Boolean)
            ' Writable, so callers can change the flag without a load. The class itself sets it
            ' True only after a row read or for a built-in account.
            Me._ValidUser = value
        End Set
    End Property
    Public Property MailAddress As String
        Get
            Return Me._MailAddress
        End Get
        Set(value As String)
            Me._MailAddress = value
        End Set
    End Property
    Public Property RemindMePassword As String
        Get
            Return Me._RemindMePassword
        End Get
        Set(value As String)
            Me._RemindMePassword = value
        End Set
    End Property
    Public Property Suspended As Boolean
        Get
            Return Me._Suspended
        End Get
        Set(value As Boolean)
            Me._Suspended = value
        End Set
    End Property
    Public Property DateModified As DateTime
        Get
            Return Me._DateModified
        End Get
        Set(value As DateTime)
            ' The value assigned here, minus its milliseconds, is what UpdateNew, UpdateEdit and
            ' UpdateDelete store; none of them takes the current time.
            Me._DateModified = value
        End Set
    End Property
    Public Property Department As String
        Get
            Return Me._Department
        End Get
        Set(value As String)
            Me._Department = value
        End Set
    End Property
    ''' <summary>
    ''' Changing it after construction redirects all later loads and updates. The login constructors
    ''' set it from the registry, and the first constructor sets it from its argument.
    ''' </summary>
    Public Property VesselsConnectionString As String
        Get
            Return Me._VesselsConnectionString
        End Get
        Set(value As String)
            Me._VesselsConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Dispose pattern. The class holds only strings, numbers and dates, so this records that
    ''' Dispose ran.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub
    ''' <summary>
    ''' Runs the dispose logic and suppresses finalization, so the garbage collector does not queue
    ''' this object for a finalizer.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Set by Dispose(Boolean), which checks it first so the disposing branch runs once.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls


#End Region

End Class
