' Holds the server name, login and password for an SQL Server, an FTP server and a MySQL server,
' and moves those values between the object's fields and two stores. One store is the row of the
' ServersConfiguration table; the other is three subkeys under HKEY_CURRENT_USER. The
' connection-string constructor loads the table row, UpdateNew inserts a row, and UpdateEdit
' overwrites the existing row. LoadDataServersFromRegistry and SaveDataServersToRegistry do the
' same work against the registry. Passwords pass through funCode on every write and through
' funUnCode on table reads. LoadDataServersFromRegistry also sets IsValidConfiguration by opening
' a real SQL Server connection, and ClearData blanks every field and then writes the blanks over
' the stored row.
Imports DevExpress.XtraEditors
Imports Microsoft.Win32
Imports System.Data.SqlClient

Public Class clsServersConfiguration
  Implements IDisposable

#Region "Variables de Instancia"

  ''' <summary>
  ''' Key of the stored row. UpdateEdit only finds a row whose SCN_ItemStamp is the literal
  ''' 'ServersConfiguration', yet it writes this field into that column. A different value here
  ''' therefore moves the row out of reach, and the next UpdateEdit returns -2.
  ''' </summary>
  Private _ItemStamp As String
  ''' <summary>
  ''' Starts False in every constructor path and in ClearData. It is set from the
  ''' SCN_IsValidConfiguration column when loading from the table, and from a live SQL Server
  ''' connection test when loading from the registry.
  ''' </summary>
  Private _IsValidConfiguration As Boolean

  ' Servidor MsSQL
  Private _MsSQLServerName As String
  Private _MsSQLServerLogin As String
  ''' <summary>
  ''' Holds the password as the caller set it or as funUnCode returned it. Every write to the table
  ''' or registry passes it through funCode first, as do the FTP and MySQL passwords.
  ''' </summary>
  Private _MsSQLServerPassword As String
  Private _MsSQLVesselsDatabaseName As String

  ' Servidor FTP
  Private _FTPServerName As String
  Private _FTPSeverLogin As String
  Private _FTPSeverPassword As String
  Private _FTPUsersRoot As String
  Private _FTPUpgradeRoot As String

  ' Servidor MySQL
  Private _MySQLSeverName As String
  Private _MySQLSeverLogin As String
  Private _MySQLSeverPassword As String
  ''' <summary>
  ''' Defaults to 30 in every constructor path, in ClearData, and when the table column is null. The
  ''' registry load also falls back to "30".
  ''' </summary>
  Private _MySQLTimeout As Integer
  ''' <summary>
  ''' Defaults to 3306, the usual MySQL port, in the same places as the timeout.
  ''' </summary>
  Private _MySQLPortNumber As Integer
  Private _MySQLDatabaseName As String
  ''' <summary>
  ''' Set only by the second constructor or the property. When it is empty, UpdateNew and UpdateEdit
  ''' return -4 before touching any database, and ClearData therefore only resets the fields.
  ''' </summary>
  Private _VesselsConnectionString As String

#End Region

#Region "Propiedades"
  Public Property ItemStamp() As String
    Get
      Return _ItemStamp
    End Get
    Set(ByVal value As String)
      _ItemStamp = value
    End Set
  End Property
  Public Property IsValidConfiguration() As Boolean
    Get
      Return _IsValidConfiguration
    End Get
    Set(ByVal value As Boolean)
      _IsValidConfiguration = value
    End Set
  End Property

  ' Servidor MsSQL
  Public Property MsSQLServerName() As String
    Get
      Return _MsSQLServerName
    End Get
    Set(ByVal value As String)
      _MsSQLServerName = value
    End Set
  End Property
  Public Property MsSQLServerLogin() As String
    Get
      Return _MsSQLServerLogin
    End Get
    Set(ByVal value As String)
      _MsSQLServerLogin = value
    End Set
  End Property
  Public Property MsSQLServerPassword() As String
    Get
      Return _MsSQLServerPassword
    End Get
    Set(ByVal value As String)
      _MsSQLServerPassword = value
    End Set
  End Property
  Public Property MsSQLVesselsDatabaseName() As String
    Get
      Return _MsSQLVesselsDatabaseName
    End Get
    Set(ByVal value As String)
      _MsSQLVesselsDatabaseName = value
    End Set
  End Property

  ' Servidor FTP
  Public Property FTPServerName() As String
    Get
      Return _FTPServerName
    End Get
    Set(ByVal value As String)
      _FTPServerName = value
    End Set
  End Property
  Public Property FTPServerLogin() As String
    Get
      Return _FTPSeverLogin
    End Get
    Set(ByVal value As String)
      _FTPSeverLogin = value
    End Set
  End Property
  Public Property FTPSeverPassword() As String
    Get
      Return _FTPSeverPassword
    End Get
    Set(ByVal value As String)
      _FTPSeverPassword = value
    End Set
  End Property
  Public Property FTPUsersRoot() As String
    Get
      Return _FTPUsersRoot
    End Get
    Set(ByVal value As String)
      _FTPUsersRoot = value
    End Set
  End Property
  Public Property FTPUpgradeRoot() As String
    Get
      Return _FTPUpgradeRoot
    End Get
    Set(ByVal value As String)
      _FTPUpgradeRoot = value
    End Set
  End Property

  ' Servidor MySQL
  Public Property MySQLSeverName() As String
    Get
      Return _MySQLSeverName
    End Get
    Set(ByVal value As String)
      _MySQLSeverName = value
    End Set
  End Property
  Public Property MySQLSeverLogin() As String
    Get
      Return _MySQLSeverLogin
    End Get
    Set(ByVal value As String)
      _MySQLSeverLogin = value
    End Set
  End Property
  Public Property MySQLSeverPassword() As String
    Get
      Return _MySQLSeverPassword
    End Get
    Set(ByVal value As String)
      _MySQLSeverPassword = value
    End Set
  End Property
  Public Property MySQLTimeout() As Integer
    Get
      Return _MySQLTimeout
    End Get
    Set(ByVal value As Integer)
      _MySQLTimeout = value
    End Set
  End Property
  Public Property MySQLPortNumber() As Integer
    Get
      Return _MySQLPortNumber
    End Get
    Set(ByVal value As Integer)
      _MySQLPortNumber = value
    End Set
  End Property
  Public Property MySQLDatabaseName() As String
    Get
      Return _MySQLDatabaseName
    End Get
    Set(ByVal value As String)
      _MySQLDatabaseName = value
    End Set
  End Property

  ''' <summary>
  ''' Setting this after construction reloads nothing. It only changes which database later calls to
  ''' UpdateNew, UpdateEdit and ClearData use.
  ''' </summary>
  Public Property VesselsConnectionString() As String
    Get
      Return _VesselsConnectionString
    End Get
    Set(ByVal value As String)
      _VesselsConnectionString = value
    End Set
  End Property
#End Region

#Region "Constructores"

  ''' <summary>
  ''' With no connection string, UpdateNew and UpdateEdit return -4 until VesselsConnectionString is
  ''' assigned.
  ''' </summary>
  Public Sub New()

    _ItemStamp = "ServersConfiguration"
    _IsValidConfiguration = False

    ' Servidor MsSQL
    _MsSQLServerName = ""
    _MsSQLServerLogin = ""
    _MsSQLServerPassword = ""
    _MsSQLVesselsDatabaseName = ""

    ' Servidor FTP
    _FTPServerName = ""
    _FTPSeverLogin = ""
    _FTPSeverPassword = ""
    _FTPUsersRoot = ""
    _FTPUpgradeRoot = ""

    ' Servidor MySQL
    _MySQLSeverName = ""
    _MySQLSeverLogin = ""
    _MySQLSeverPassword = ""
    _MySQLTimeout = 30
    _MySQLPortNumber = 3306
    _MySQLDatabaseName = ""
    _VesselsConnectionString = ""
  End Sub

  ''' <summary>
  ''' An empty string gives exactly the parameterless constructor's defaults. Any other value loads
  ''' the stored row during construction.
  ''' </summary>
  Public Sub New(nVesselsConnectionString As String)
    _VesselsConnectionString = nVesselsConnectionString
    If _VesselsConnectionString = "" Then
      _ItemStamp = "ServersConfiguration"
      _IsValidConfiguration = False

      ' Servidor MsSQL
      _MsSQLServerName = ""
      _MsSQLServerLogin = ""
      _MsSQLServerPassword = ""
      _MsSQLVesselsDatabaseName = ""

      ' Servidor FTP
      _FTPServerName = ""
      _FTPSeverLogin = ""
      _FTPSeverPassword = ""
      _FTPUsersRoot = ""
      _FTPUpgradeRoot = ""

      ' Servidor MySQL
      _MySQLSeverName = ""
      _MySQLSeverLogin = ""
      _MySQLSeverPassword = ""
      _MySQLTimeout = 30
      _MySQLPortNumber = 3306
      _MySQLDatabaseName = ""
    Else
      Dim mySqlConn As New SqlConnection(_VesselsConnectionString)
      ' There is no WHERE or ORDER BY, so only the first row the server returns is read, whatever
      ' its SCN_ItemStamp.
      Dim sSQL As String = "SELECT * FROM ServersConfiguration"
      Dim mySqlCmd As New SqlCommand(sSQL, mySqlConn)
      Dim mySqlRd As SqlDataReader = Nothing
      Try
        mySqlConn.Open()

        mySqlRd = mySqlCmd.ExecuteReader
        ' Each column is tested against DBNull on its own, so a row with some null columns still
        ' fills the others. A null column takes the same default as the parameterless constructor.
        If mySqlRd.Read = True Then
          ' Servidor VesselsDB
          If mySqlRd("SCN_ItemStamp") Is System.DBNull.Value Then
            _ItemStamp = "ServersConfiguration"
          Else
            _ItemStamp = mySqlRd("SCN_ItemStamp").ToString
          End If
          If mySqlRd("SCN_IsValidConfiguration") Is System.DBNull.Value Then
            _IsValidConfiguration = False
          Else
            _IsValidConfiguration = CBool(mySqlRd("SCN_IsValidConfiguration"))
          End If

          ' Servidor MsSQL
          If mySqlRd("SCN_MsSQLSeverName") Is System.DBNull.Value Then
            _MsSQLServerName = ""
          Else
            _MsSQLServerName = mySqlRd("SCN_MsSQLSeverName").ToString
          End If
          If mySqlRd("SCN_MsSQLSeverLogin") Is System.DBNull.Value Then
            _MsSQLServerLogin = ""
          Else
            _MsSQLServerLogin = mySqlRd("SCN_MsSQLSeverLogin").ToString
          End If
          If mySqlRd("SCN_MsSQLSeverPassword") Is System.DBNull.Value Then
            _MsSQLServerPassword = ""
          Else
            ' Stored passwords are reversed with funUnCode here, matching the funCode calls in
            ' UpdateNew and UpdateEdit. The FTP and MySQL passwords below follow the same pattern.
            _MsSQLServerPassword = funUnCode(mySqlRd("SCN_MsSQLSeverPassword").ToString)
          End If
          If mySqlRd("SCN_MsSQLVesselsDatabaseName") Is System.DBNull.Value Then
            _MsSQLVesselsDatabaseName = ""
          Else
            _MsSQLVesselsDatabaseName = mySqlRd("SCN_MsSQLVesselsDatabaseName").ToString
          End If

          ' Servidor FTP
          If mySqlRd("SCN_FTPSeverName") Is System.DBNull.Value Then
            _FTPServerName = ""
          Else
            _FTPServerName = mySqlRd("SCN_FTPSeverName").ToString
          End If
          If mySqlRd("SCN_FTPSeverLogin") Is System.DBNull.Value Then
            _FTPSeverLogin = ""
          Else
            _FTPSeverLogin = mySqlRd("SCN_FTPSeverLogin").ToString
          End If
          If mySqlRd("SCN_FTPSeverPassword") Is System.DBNull.Value Then
            _FTPSeverPassword = ""
          Else
            _FTPSeverPassword = funUnCode(mySqlRd("SCN_FTPSeverPassword").ToString)
          End If
          If mySqlRd("SCN_FTPUsersRoot") Is System.DBNull.Value Then
            _FTPUsersRoot = ""
          Else
            _FTPUsersRoot = mySqlRd("SCN_FTPUsersRoot").ToString
          End If
          If mySqlRd("SCN_FTPUpgradeRoot") Is System.DBNull.Value Then
            _FTPUpgradeRoot = ""
          Else
            _FTPUpgradeRoot = mySqlRd("SCN_FTPUpgradeRoot").ToString
          End If

          ' Servidor MySQL
          If mySqlRd("SCN_MySQLSeverName") Is System.DBNull.Value Then
            _MySQLSeverName = ""
          Else
            _MySQLSeverName = mySqlRd("SCN_MySQLSeverName").ToString
          End If
          If mySqlRd("SCN_MySQLSeverLogin") Is System.DBNull.Value Then
            _MySQLSeverLogin = ""
          Else
            _MySQLSeverLogin = mySqlRd("SCN_MySQLSeverLogin").ToString
          End If
          If mySqlRd("SCN_MySQLSeverPassword") Is System.DBNull.Value Then
            _MySQLSeverPassword = ""
          Else
            _MySQLSeverPassword = funUnCode(mySqlRd("SCN_MySQLSeverPassword").ToString)
          End If
          If mySqlRd("SCN_MySQLTimeout") Is System.DBNull.Value Then
            _MySQLTimeout = 30
          Else
            ' CInt on a value it cannot convert throws. Control then jumps to the Catch, so the
            ' remaining columns are not read.
            _MySQLTimeout = CInt(mySqlRd("SCN_MySQLTimeout"))
          End If
          If mySqlRd("SCN_MySQLPortNumber") Is System.DBNull.Value Then
            _MySQLPortNumber = 3306
          Else
            _MySQLPortNumber = CInt(mySqlRd("SCN_MySQLPortNumber"))
          End If
          If mySqlRd("SCN_MySQLDatabaseName") Is System.DBNull.Value Then
            _MySQLDatabaseName = ""
          Else
            _MySQLDatabaseName = mySqlRd("SCN_MySQLDatabaseName").ToString
          End If

        Else
          ' An empty table yields the same defaults as the parameterless constructor.
          _ItemStamp = "ServersConfiguration"
          _IsValidConfiguration = False

          ' Servidor MsSQL
          _MsSQLServerName = ""
          _MsSQLServerLogin = ""
          _MsSQLServerPassword = ""
          _MsSQLVesselsDatabaseName = ""

          ' Servidor FTP
          _FTPServerName = ""
          _FTPSeverLogin = ""
          _FTPSeverPassword = ""
          _FTPUsersRoot = ""
          _FTPUpgradeRoot = ""

          ' Servidor MySQL
          _MySQLSeverName = ""
          _MySQLSeverLogin = ""
          _MySQLSeverPassword = ""
          _MySQLTimeout = 30
          _MySQLPortNumber = 3306
          _MySQLDatabaseName = ""
        End If
      Catch ex As Exception

      Finally
        ' The reader is still Nothing if Open or ExecuteReader threw, hence the check. Errors
        ' inside the Try are absorbed by the empty Catch, so the object is still constructed.
        If mySqlRd IsNot Nothing Then mySqlRd.Close()
        mySqlConn.Close()
      End Try

    End If

  End Sub

#End Region

#Region "Métodos Públicos"

  ''' <summary>
  ''' Inserts a new configuration row. Returns -4 without a connection string, otherwise the rows
  ''' affected. There is no Catch here, so connection or SQL errors reach the caller.
  ''' </summary>
  Public Function UpdateNew() As Integer
    If _VesselsConnectionString = "" Then
      Return -4
    End If
    Dim mySqlConn As New SqlConnection(_VesselsConnectionString)
    ' There is no column list, so these seventeen parameters must stay in the table's column
    ' order. Adding or reordering a table column changes which column each value lands in, or
    ' makes the insert fail.
    Dim sSQL As String = "INSERT INTO ServersConfiguration VALUES " &
                         "(@SCN_ItemStamp, " &
                         "@SCN_IsValidConfiguration, " &
                         "@SCN_MsSQLSeverName, " &
                         "@SCN_MsSQLSeverLogin, " &
                         "@SCN_MsSQLSeverPassword, " &
                         "@SCN_MsSQLVesselsDatabaseName, " &
                         "@SCN_FTPSeverName, " &
                         "@SCN_FTPSeverLogin, " &
                         "@SCN_FTPSeverPassword, " &
                         "@SCN_FTPUsersRoot, " &
                         "@SCN_FTPUpgradeRoot, " &
                         "@SCN_MySQLSeverName, " &
                         "@SCN_MySQLSeverLogin, " &
                         "@SCN_MySQLSeverPassword, " &
                         "@SCN_MySQLTimeout, " &
                         "@SCN_MySQLPortNumber, " &
                         "@SCN_MySQLDatabaseName)"
    Dim mySqlCmd As New SqlCommand(sSQL, mySqlConn)

    ' Servidor VesselsDB
    mySqlCmd.Parameters.AddWithValue("@SCN_ItemStamp", _ItemStamp)
    mySqlCmd.Parameters.AddWithValue("@SCN_IsValidConfiguration", _IsValidConfiguration)

    ' Servidor MsSQL
    mySqlCmd.Parameters.AddWithValue("@SCN_MsSQLSeverName", _MsSQLServerName)
    mySqlCmd.Parameters.AddWithValue("@SCN_MsSQLSeverLogin", _MsSQLServerLogin)
    ' The table receives funCode's result, which the connection-string constructor turns back with
    ' funUnCode.
    mySqlCmd.Parameters.AddWithValue("@SCN_MsSQLSeverPassword", funCode(_MsSQLServerPassword))
    mySqlCmd.Parameters.AddWithValue("@SCN_MsSQLVesselsDatabaseName", _MsSQLVesselsDatabaseName)

    ' Servidor FTP
    mySqlCmd.Parameters.AddWithValue("@SCN_FTPSeverName", _FTPServerName)
    mySqlCmd.Parameters.AddWithValue("@SCN_FTPSeverLogin", _FTPSeverLogin)
    mySqlCmd.Parameters.AddWithValue("@SCN_FTPSeverPassword", funCode(_FTPSeverPassword))
    mySqlCmd.Parameters.AddWithValue("@SCN_FTPUsersRoot", _FTPUsersRoot)
    mySqlCmd.Parameters.AddWithValue("@SCN_FTPUpgradeRoot", _FTPUpgradeRoot)

    ' Servidor MySQL
    mySqlCmd.Parameters.AddWithValue("@SCN_MySQLSeverName", _MySQLSeverName)
    mySqlCmd.Parameters.AddWithValue("@SCN_MySQLSeverLogin", _MySQLSeverLogin)
    mySqlCmd.Parameters.AddWithValue("@SCN_MySQLSeverPassword", funCode(_MySQLSeverPassword))
    mySqlCmd.Parameters.AddWithValue("@SCN_MySQLTimeout", _MySQLTimeout)
    mySqlCmd.Parameters.AddWithValue("@SCN_MySQLPortNumber", _MySQLPortNumber)
    mySqlCmd.Parameters.AddWithValue("@SCN_MySQLDatabaseName", _MySQLDatabaseName)

    Dim Result As Integer
    Try
      mySqlConn.Open()
      Result = mySqlCmd.ExecuteNonQuery
    Finally
      mySqlConn.Close()
    End Try

    Return Result
  End Function

  ''' <summary>
  ''' Overwrites the 'ServersConfiguration' row with the current fields and never inserts one. It
  ''' returns -4 without a connection string, -2 when that row is missing, and the rows affected on
  ''' success. After an error it returns 0, Integer's default, because the message box is shown
  ''' instead of rethrowing and the function then ends without a Return.
  ''' </summary>
  Public Function UpdateEdit() As Integer
    If _VesselsConnectionString = "" Then
      Return -4
    End If
    Dim mySqlConn As New SqlConnection(_VesselsConnectionString)
    ' This existence check lets a missing row report -2. A bare UPDATE would report 0 for a
    ' missing row, which is the same value an error returns.
    Dim sSQL As String = "SELECT * FROM ServersConfiguration WHERE SCN_ItemStamp='ServersConfiguration'"
    Dim mySqlCmd As New SqlCommand(sSQL, mySqlConn)

    Try
      mySqlConn.Open()
      Dim mySqlRd As SqlDataReader = mySqlCmd.ExecuteReader
      If mySqlRd.Read = True Then
        ' The reader must be closed before the UPDATE runs on the same connection, because a
        ' connection allows only one open reader unless multiple active result sets are enabled.
        mySqlRd.Close()
        sSQL = "UPDATE ServersConfiguration SET " &
               "SCN_ItemStamp=@SCN_ItemStamp, " &
               "SCN_IsValidConfiguration=@SCN_IsValidConfiguration, " &
               "SCN_MsSQLSeverName=@SCN_MsSQLSeverName, " &
               "SCN_MsSQLSeverLogin=@SCN_MsSQLSeverLogin, " &
               "SCN_MsSQLSeverPassword=@SCN_MsSQLSeverPassword, " &
               "SCN_MsSQLVesselsDatabaseName=@SCN_MsSQLVesselsDatabaseName, " &
               "SCN_FTPSeverName=@SCN_FTPSeverName, " &
               "SCN_FTPSeverLogin=@SCN_FTPSeverLogin, " &
               "SCN_FTPSeverPassword=@SCN_FTPSeverPassword, " &
               "SCN_FTPUsersRoot=@SCN_FTPUsersRoot, " &
               "SCN_FTPUpgradeRoot=@SCN_FTPUpgradeRoot, " &
               "SCN_MySQLSeverName=@SCN_MySQLSeverName, " &
               "SCN_MySQLSeverLogin=@SCN_MySQLSeverLogin, " &
               "SCN_MySQLSeverPassword=@SCN_MySQLSeverPassword, " &
               "SCN_MySQLTimeout=@SCN_MySQLTimeout, " &
               "SCN_MySQLPortNumber=@SCN_MySQLPortNumber, " &
               "SCN_MySQLDatabaseName=@SCN_MySQLDatabaseName " &
               "WHERE SCN_ItemStamp='ServersConfiguration'"
        ' A fresh command, so only the parameters below are attached. The WHERE keeps the literal
        ' stamp rather than @SCN_ItemStamp.
        mySqlCmd = New SqlCommand(sSQL, mySqlConn)

        ' Servidor VesselsDB
        mySqlCmd.Parameters.AddWithValue("@SCN_ItemStamp", _ItemStamp)
        mySqlCmd.Parameters.AddWithValue("@SCN_IsValidConfiguration", _IsValidConfiguration)

        ' Servidor MsSQL
        mySqlCmd.Parameters.AddWithValue("@SCN_MsSQLSeverName", _MsSQLServerName)
        mySqlCmd.Parameters.AddWithValue("@SCN_MsSQLSeverLogin", _MsSQLServerLogin)
        mySqlCmd.Parameters.AddWithValue("@SCN_MsSQLSeverPassword", funCode(_MsSQLServerPassword))
        mySqlCmd.Parameters.AddWithValue("@SCN_MsSQLVesselsDatabaseName", _MsSQLVesselsDatabaseName)

        ' Servidor FTP
        mySqlCmd.Parameters.AddWithValue("@SCN_FTPSeverName", _FTPServerName)
        mySqlCmd.Parameters.AddWithValue("@SCN_FTPSeverLogin", _FTPSeverLogin)
        mySqlCmd.Parameters.AddWithValue("@SCN_FTPSeverPassword", funCode(_FTPSeverPassword))
        mySqlCmd.Parameters.AddWithValue("@SCN_FTPUsersRoot", _FTPUsersRoot)
        mySqlCmd.Parameters.AddWithValue("@SCN_FTPUpgradeRoot", _FTPUpgradeRoot)

        ' Servidor MySQL
        mySqlCmd.Parameters.AddWithValue("@SCN_MySQLSeverName", _MySQLSeverName)
        mySqlCmd.Parameters.AddWithValue("@SCN_MySQLSeverLogin", _MySQLSeverLogin)
        mySqlCmd.Parameters.AddWithValue("@SCN_MySQLSeverPassword", funCode(_MySQLSeverPassword))
        mySqlCmd.Parameters.AddWithValue("@SCN_MySQLTimeout", _MySQLTimeout)
        mySqlCmd.Parameters.AddWithValue("@SCN_MySQLPortNumber", _MySQLPortNumber)
        mySqlCmd.Parameters.AddWithValue("@SCN_MySQLDatabaseName", _MySQLDatabaseName)

        Dim Result As Integer = mySqlCmd.ExecuteNonQuery
        mySqlConn.Close()

        Return Result
      Else
        ' The connection is closed here and again in Finally. Closing an already closed
        ' SqlConnection does nothing.
        mySqlRd.Close()
        mySqlConn.Close()
        Return -2
      End If
    Catch ex As Exception
      XtraMessageBox.Show(ex.Message.ToString, "clsServersConfiguration_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      mySqlConn.Close()
    End Try

  End Function

  ''' <summary>
  ''' Builds a SQL Server connection string with a SQL login; the database part is added only when
  ''' given. Example: ("HOST", "usr", "pw", "DB") gives "Data Source=HOST;User ID=usr;Password=pw;Initial Catalog=DB".
  ''' Values are quoted by the builder when needed, so a ';' inside one stays part of that value.
  ''' </summary>
  Public Function TestInternalConnectionMSSQL(ServerName As String, UserId As String, Password As String, Optional Database As String = "", Optional TestNow As Boolean = False) As String
    Dim ConnectionString As String = ""
    Dim csb As New SqlConnectionStringBuilder()
    csb.DataSource = ServerName
    csb.UserID = UserId
    csb.Password = Password
    ' Without a database name no Initial Catalog is set, so SQL Server connects to the login's
    ' default database.
    If Database <> "" Then
      csb.InitialCatalog = Database
    End If
    ConnectionString = csb.ConnectionString

    ' With TestNow, the string survives only if a connection actually opens. Any failure, such as
    ' a wrong server, login or database, turns it into "". LoadDataServersFromRegistry treats that
    ' "" as an invalid configuration.
    If TestNow = True Then
      Dim mySqlConn As New SqlConnection(ConnectionString)
      Try
        mySqlConn.Open()
      Catch ex As Exception
        ' Hubo un error
        ConnectionString = ""
        mySqlConn.Close()
      Finally
        mySqlConn.Close()
      End Try
    End If

    ' Without TestNow the built string is returned untested, even when ServerName is empty.
    Return ConnectionString
  End Function

  ''' <summary>
  ''' Reads the three server keys. A value that is missing takes the default given to GetValue. The
  ''' SQL key is created when absent, like the FTP and MySQL keys, so a first run reads the
  ''' defaults.
  ''' </summary>
  Public Sub LoadDataServersFromRegistry()
    ' Obtiene los datos del servidor para iniciar la sesión
    Dim regKey As RegistryKey = Nothing
    Try
      regKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerSQL")
      _MsSQLServerName = CStr(regKey.GetValue("ServerName", ""))
      _MsSQLServerLogin = CStr(regKey.GetValue("Login", ""))
      ' A stored value shorter than 255 characters is used verbatim; one of 255 or more goes
      ' through funUnCode. For example, a 10-character value is taken as it stands. The FTP and
      ' MySQL passwords below use the same split.
      If CStr(regKey.GetValue("Password", "")).Length < 255 Then
        _MsSQLServerPassword = CStr(regKey.GetValue("Password", ""))
      Else
        ' Intento de desencriptación
        _MsSQLServerPassword = funUnCode(CStr(regKey.GetValue("Password", "")))
      End If
      _MsSQLVesselsDatabaseName = CStr(regKey.GetValue("Vessels", ""))
      regKey.Close()

      ' Servidor FTP
      regKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerFTP")
      _FTPServerName = CStr(regKey.GetValue("ServerName", ""))
      _FTPSeverLogin = CStr(regKey.GetValue("Login", ""))
      If CStr(regKey.GetValue("Password", "")).Length < 255 Then
        _FTPSeverPassword = CStr(regKey.GetValue("Password", ""))
      Else
        _FTPSeverPassword = funUnCode(CStr(regKey.GetValue("Password", "")))
      End If
      ' The FTP roots default to /USERS/ and /UPGRADE/ here. The table and constructor defaults
      ' for these fields are "".
      _FTPUsersRoot = CStr(regKey.GetValue("UsersRoot", "/USERS/"))
      _FTPUpgradeRoot = CStr(regKey.GetValue("UpgradeRoot", "/UPGRADE/"))
      regKey.Close()

      ' Servidor MySQL
      regKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerMySQL")
      _MySQLSeverName = CStr(regKey.GetValue("ServerName", ""))
      _MySQLSeverLogin = CStr(regKey.GetValue("Login", ""))
      If CStr(regKey.GetValue("Password", "")).Length < 255 Then
        _MySQLSeverPassword = CStr(regKey.GetValue("Password", ""))
      Else
        _MySQLSeverPassword = funUnCode(CStr(regKey.GetValue("Password", "")))
      End If
      ' SaveDataServersToRegistry writes these as text, and CInt converts them back. Text that is
      ' not numeric throws, so the Catch shows the error, the later fields stay unread and
      ' IsValidConfiguration is left as it was.
      _MySQLTimeout = CInt(regKey.GetValue("TimeOut", "30"))
      _MySQLPortNumber = CInt(regKey.GetValue("Port", "3306"))
      ' The database name defaults to vousers here. Every other path defaults it to "".
      _MySQLDatabaseName = CStr(regKey.GetValue("Users", "vousers"))

      ' configuración de los servidores es válida
      If TestInternalConnectionMSSQL(_MsSQLServerName, _MsSQLServerLogin, _MsSQLServerPassword, _MsSQLVesselsDatabaseName, True) <> "" Then
        _IsValidConfiguration = True
      Else
        _IsValidConfiguration = False
      End If

    Catch ex As Exception
      XtraMessageBox.Show(ex.Message.ToString, "clsServersConfiguration_LoadDataServersFromRegistry", MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      ' Closes whichever key was open when the Try ended. The MySQL key is closed only here.
      If regKey IsNot Nothing Then regKey.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Writes every field except ItemStamp and IsValidConfiguration, creating the subkeys if needed.
  ''' On an error the message box is shown, and keys written before the failure keep their new
  ''' values.
  ''' </summary>
  Public Sub SaveDataServersToRegistry()
    ' Guarda los datos del servidor para iniciar la sesión
    Dim regKey As RegistryKey = Nothing
    Try
      ' Servidor SQL
      regKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerSQL")
      regKey.SetValue("ServerName", _MsSQLServerName)
      regKey.SetValue("Login", _MsSQLServerLogin)
      ' LoadDataServersFromRegistry reads this value back through its 255-character check.
      regKey.SetValue("Password", funCode(_MsSQLServerPassword))
      regKey.SetValue("Vessels", _MsSQLVesselsDatabaseName)
      regKey.Close()

      ' Servidor FTP
      regKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerFTP")
      regKey.SetValue("ServerName", _FTPServerName)
      regKey.SetValue("Login", _FTPSeverLogin)
      regKey.SetValue("Password", funCode(_FTPSeverPassword))
      regKey.SetValue("UsersRoot", _FTPUsersRoot)
      regKey.SetValue("UpgradeRoot", _FTPUpgradeRoot)
      regKey.Close()

      ' Servidor MySQL
      regKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerMySQL")
      regKey.SetValue("ServerName", _MySQLSeverName)
      regKey.SetValue("Login", _MySQLSeverLogin)
      regKey.SetValue("Password", funCode(_MySQLSeverPassword))
      ' The numbers are stored as strings, which the CInt calls in LoadDataServersFromRegistry
      ' convert back.
      regKey.SetValue("TimeOut", _MySQLTimeout.ToString)
      regKey.SetValue("Port", _MySQLPortNumber.ToString)
      regKey.SetValue("Users", _MySQLDatabaseName)

    Catch ex As Exception
      XtraMessageBox.Show(ex.Message.ToString, "clsServersConfiguration_SaveDataServersToRegistry", MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      If regKey IsNot Nothing Then regKey.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Resets every field to the parameterless constructor's defaults but keeps
  ''' VesselsConnectionString. It then persists the blank values through UpdateEdit.
  ''' </summary>
  Public Sub ClearData()
    _ItemStamp = "ServersConfiguration"
    _IsValidConfiguration = False

    ' Servidor MsSQL
    _MsSQLServerName = ""
    _MsSQLServerLogin = ""
    _MsSQLServerPassword = ""
    _MsSQLVesselsDatabaseName = ""

    ' Servidor FTP
    _FTPServerName = ""
    _FTPSeverLogin = ""
    _FTPSeverPassword = ""
    _FTPUsersRoot = ""
    _FTPUpgradeRoot = ""

    ' Servidor MySQL
    _MySQLSeverName = ""
    _MySQLSeverLogin = ""
    _MySQLSeverPassword = ""
    _MySQLTimeout = 30
    _MySQLPortNumber = 3306
    _MySQLDatabaseName = ""

    ' The return value is ignored. A missing row (-2) or a missing connection string (-4) leaves
    ' the stored configuration untouched without notice, while database errors still show
    ' UpdateEdit's message box.
    UpdateEdit()
  End Sub

#End Region

#Region "IDispose"
  Private disposedValue As Boolean

  ''' <summary>
  ''' Only records that disposal happened. No connection or registry key is held between calls,
  ''' because each method opens and closes its own.
  ''' </summary>
  Protected Overridable Sub Dispose(disposing As Boolean)
    If Not disposedValue Then
      disposedValue = True
    End If
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    ' No cambie este código. Coloque el código de limpieza en el método "Dispose(disposing As Boolean)".
    Dispose(disposing:=True)
    GC.SuppressFinalize(Me)
  End Sub

#End Region

End Class
