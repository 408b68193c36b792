' Represents one row of the ETSPhaseInData table: a year, a Single scope value and comments, keyed
' by a GUID string item stamp. It moves that row between memory and the SQL Server database named
' by the connection string each instance carries. The constructors either start a fresh record or
' load one by item stamp or by year, and Load reloads an existing instance; every reading query
' skips rows whose deleted flag is set. UpdateNew, UpdateEdit and UpdateDelete each look the stamp
' up first, then insert, overwrite or soft-delete, and after the write returns they record the
' change through clsExportLogger with a one-letter action code. IsValidETSPhaseInData tells the
' caller whether the last load found a row.
Imports System.Data.SqlClient

Public Class clsDRETSPhaseInData
    Implements IDisposable

    'local variable(s) to hold property value(s)
    Private _ItemStamp As String
    ''' <summary>
    ''' Soft-delete flag mirrored from ETSPhaseIn_IsDeleted; this class never issues a DELETE, it
    ''' only sets this flag through UpdateDelete.
    ''' </summary>
    Private _IsDeleted As Boolean
    Private _ETSPhaseInYear As Integer
    ''' <summary>
    ''' Held as Single; database values are converted implicitly on load, and 0 is the value for new
    ''' records and for null columns.
    ''' </summary>
    Private _ETSPhaseInScope As Single
    Private _ETSPhaseInComments As String
    ''' <summary>
    ''' True only after a row was actually read, or for a fresh record from the one-argument
    ''' constructor; the not-found, empty-key and empty-connection paths set it False, and an
    ''' exception during a load leaves whatever value it had before.
    ''' </summary>
    Private _IsValidETSPhaseInData As Boolean
    ''' <summary>
    ''' Every database method opens its own SqlConnection from this string; when it is empty, the
    ''' update methods return -4 and the loaders fall back to defaults.
    ''' </summary>
    Private _ConnectionString As String

    'property(s)
    Public Property ItemStamp() As String
        Get
            ItemStamp = _ItemStamp
        End Get
        Set(ByVal Value As String)
            _ItemStamp = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            IsDeleted = _IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            _IsDeleted = Value
        End Set
    End Property

    Property ETSPhaseInYear() As Integer
        Get
            ETSPhaseInYear = _ETSPhaseInYear
        End Get
        Set(ByVal value As Integer)
            _ETSPhaseInYear = value
        End Set
    End Property

    Property ETSPhaseInScope() As Single
        Get
            ETSPhaseInScope = _ETSPhaseInScope
        End Get
        Set(ByVal value As Single)
            _ETSPhaseInScope = value
        End Set
    End Property

    Property IsValidETSPhaseInData() As Boolean
        Get
            IsValidETSPhaseInData = _IsValidETSPhaseInData
        End Get
        Set(ByVal value As Boolean)
            _IsValidETSPhaseInData = value
        End Set
    End Property

    Property ETSPhaseInComments() As String
        Get
            ETSPhaseInComments = _ETSPhaseInComments
        End Get
        Set(ByVal value As String)
            _ETSPhaseInComments = value
        End Set
    End Property

    Public Property ConnectionString() As String
        Get
            ConnectionString = _ConnectionString
        End Get
        Set(ByVal Value As String)
            _ConnectionString = Value
        End Set
    End Property

    'constructor(s)
    Public Sub New(ByVal nVesselConnectionString As String)
        ' Builds a new, unsaved record with a fresh GUID stamp, the current year, zero scope and
        ' empty comments, marked valid so it can be filled in and passed to UpdateNew; no database
        ' access happens here.
        _ItemStamp = Guid.NewGuid.ToString
        _IsDeleted = False
        _ETSPhaseInYear = DateTime.Now.Year
        _ETSPhaseInScope = 0
        _IsValidETSPhaseInData = True
        _ETSPhaseInComments = ""
        _ConnectionString = nVesselConnectionString
    End Sub

    ''' <summary>
    ''' Loads the non-deleted row whose stamp equals nItemStamp. An empty stamp yields a new GUID
    ''' and defaults, while a stamp that is not found, or an empty connection string, keeps the
    ''' given stamp with defaults; in each of these fallbacks IsValidETSPhaseInData is False.
    ''' </summary>
    Public Sub New(ByVal nItemStamp As String, ByVal nVesselConnectionString As String)
        If (nItemStamp <> "") Then
            _ItemStamp = nItemStamp
            _ConnectionString = nVesselConnectionString
            If (_ConnectionString <> "") Then
                Dim SqlConnectionPhaseIn As New System.Data.SqlClient.SqlConnection(_ConnectionString)
                Dim SqlStringPhaseIn As String
                ' The IsDeleted='False' filter makes a soft-deleted stamp behave exactly like a
                ' missing one, so it takes the not-found branch.
                SqlStringPhaseIn = "SELECT * FROM ETSPhaseInData WHERE ETSPhaseIn_ItemStamp=" & _
                    "@ETSPhaseIn_ItemStamp " & _
                    "AND ETSPhaseIn_IsDeleted='False'"
                Dim SqlCommandPhaseIn As New SqlCommand(SqlStringPhaseIn, SqlConnectionPhaseIn)
                SqlCommandPhaseIn.Parameters.AddWithValue("@ETSPhaseIn_ItemStamp", _ItemStamp)
                ' An exception is shown in a message box and swallowed, so the object is still
                ' constructed; fields not yet assigned keep their type defaults (Nothing, False,
                ' 0), which leaves IsValidETSPhaseInData False.
                Try
                    SqlConnectionPhaseIn.Open()
                    Dim readerPhaseIn As SqlDataReader = SqlCommandPhaseIn.ExecuteReader
                    ' Only the first matching row is read; the stamp is expected to identify a
                    ' single row.
                    If readerPhaseIn.Read Then
                        ' Each column is checked for DBNull first because a null cannot be
                        ' converted to Boolean, Integer or Single; nulls map to False, the current
                        ' year, 0 and an empty string respectively.
                        If (readerPhaseIn("ETSPhaseIn_IsDeleted") Is DBNull.Value) Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = readerPhaseIn("ETSPhaseIn_IsDeleted")
                        End If

                        ' A null year falls back to the current year rather than to 0.
                        If (readerPhaseIn("ETSPhaseIn_Year") Is DBNull.Value) Then
                            _ETSPhaseInYear = DateTime.Now.Year
                        Else
                            _ETSPhaseInYear = readerPhaseIn("ETSPhaseIn_Year")
                        End If

                        If (readerPhaseIn("ETSPhaseIn_Scope") Is DBNull.Value) Then
                            _ETSPhaseInScope = 0
                        Else
                            _ETSPhaseInScope = readerPhaseIn("ETSPhaseIn_Scope")
                        End If

                        If (readerPhaseIn("ETSPhaseIn_Comments") Is DBNull.Value) Then
                            _ETSPhaseInComments = ""
                        Else
                            _ETSPhaseInComments = readerPhaseIn("ETSPhaseIn_Comments").ToString
                        End If

                        _IsValidETSPhaseInData = True
                    Else
                        'error, value not found in table - use initialized values
                        _IsDeleted = False
                        _ETSPhaseInYear = DateTime.Now.Year
                        _ETSPhaseInScope = 0
                        _IsValidETSPhaseInData = False
                        _ETSPhaseInComments = ""
                        _ConnectionString = nVesselConnectionString
                    End If
                    ' The reader is closed before the connection; the Finally closes the
                    ' connection again, which has no effect on an already closed SqlConnection.
                    readerPhaseIn.Close()
                    SqlConnectionPhaseIn.Close()
                Catch ex As Exception
                    ' The caption names the method that failed, so the message box shows where the
                    ' error came from.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString _
                        , "clsDRETSPhaseInData_New_2" _
                        , MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SqlConnectionPhaseIn.Close()
                End Try
            Else
                'error, no database name specified - use initialized values
                _IsDeleted = False
                _ETSPhaseInYear = DateTime.Now.Year
                _ETSPhaseInScope = 0
                _ETSPhaseInComments = ""
                _IsValidETSPhaseInData = False
                _ConnectionString = nVesselConnectionString
            End If
        Else
            'database key not specified - use initialized values
            _ItemStamp = Guid.NewGuid.ToString
            _IsDeleted = False
            _ETSPhaseInYear = DateTime.Now.Year
            _ETSPhaseInScope = 0
            _ETSPhaseInComments = ""
            _IsValidETSPhaseInData = False
            _ConnectionString = nVesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Loads the first non-deleted row for a given year and takes the stamp from that row. If nYear
    ''' is 0 or no row matches, the instance gets a new GUID and the current year instead, with the
    ''' comment "Invalid year" or "Year not found" so the caller can tell the two apart. For
    ''' example, nYear 2030 with no such row ends with the current year, "Year not found" and
    ''' IsValidETSPhaseInData False.
    ''' </summary>
    Public Sub New(ByVal nYear As Integer, ByVal nVesselConnectionString As String)
        If (nYear <> 0) Then
            _ETSPhaseInYear = nYear
            _ConnectionString = nVesselConnectionString
            If (_ConnectionString <> "") Then
                Dim SqlConnectionPhaseIn As New System.Data.SqlClient.SqlConnection(_ConnectionString)
                Dim SqlStringPhaseIn As String
                SqlStringPhaseIn = "SELECT * FROM ETSPhaseInData WHERE ETSPhaseIn_Year=" & _
                    "@ETSPhaseIn_Year " & _
                    "AND ETSPhaseIn_IsDeleted='False'"
                Dim SqlCommandPhaseIn As New SqlCommand(SqlStringPhaseIn, SqlConnectionPhaseIn)
                SqlCommandPhaseIn.Parameters.AddWithValue("@ETSPhaseIn_Year", _ETSPhaseInYear)
                Try
                    SqlConnectionPhaseIn.Open()
                    Dim readerPhaseIn As SqlDataReader = SqlCommandPhaseIn.ExecuteReader
                    ' With several non-deleted rows for the same year, only the one the server
                    ' returns first is loaded, since the query has no ORDER BY.
                    If readerPhaseIn.Read Then
                        ' A null stamp column gets a fresh GUID so the object still has a key for
                        ' later updates.
                        If (readerPhaseIn("ETSPhaseIn_ItemStamp") Is DBNull.Value) Then
                            _ItemStamp = Guid.NewGuid.ToString
                        Else
                            _ItemStamp = readerPhaseIn("ETSPhaseIn_ItemStamp").ToString
                        End If

                        If (readerPhaseIn("ETSPhaseIn_IsDeleted") Is DBNull.Value) Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = readerPhaseIn("ETSPhaseIn_IsDeleted")
                        End If

                        If (readerPhaseIn("ETSPhaseIn_Scope") Is DBNull.Value) Then
                            _ETSPhaseInScope = 0
                        Else
                            _ETSPhaseInScope = readerPhaseIn("ETSPhaseIn_Scope")
                        End If

                        If (readerPhaseIn("ETSPhaseIn_Comments") Is DBNull.Value) Then
                            _ETSPhaseInComments = ""
                        Else
                            _ETSPhaseInComments = readerPhaseIn("ETSPhaseIn_Comments").ToString
                        End If

                        _IsValidETSPhaseInData = True
                    Else
                        'error, value not found in table - use initialized values
                        _ItemStamp = Guid.NewGuid.ToString
                        _IsDeleted = False
                        ' The requested year is replaced by the current one, so after a failed
                        ' lookup ETSPhaseInYear no longer shows which year was asked for; only the
                        ' comment records the failure.
                        _ETSPhaseInYear = DateTime.Now.Year
                        _ETSPhaseInScope = 0
                        _ETSPhaseInComments = "Year not found"
                        _IsValidETSPhaseInData = False
                        _ConnectionString = nVesselConnectionString
                    End If
                    readerPhaseIn.Close()
                    SqlConnectionPhaseIn.Close()
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString _
                        , "clsDRETSPhaseInData_New_3" _
                        , MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SqlConnectionPhaseIn.Close()
                End Try
            Else
                'error, no database name specified - use initialized values
                _ItemStamp = Guid.NewGuid.ToString
                _IsDeleted = False
                _ETSPhaseInYear = DateTime.Now.Year
                _ETSPhaseInScope = 0
                _ETSPhaseInComments = ""
                _IsValidETSPhaseInData = False
                _ConnectionString = nVesselConnectionString
            End If
        Else
            'year not specified - use initialized values
            _ItemStamp = Guid.NewGuid.ToString
            _IsDeleted = False
            _ETSPhaseInYear = DateTime.Now.Year
            _ETSPhaseInScope = 0
            ' Year 0 is the only value rejected before querying; any other integer, including
            ' negative ones, goes to the database.
            _ETSPhaseInComments = "Invalid year"
            _IsValidETSPhaseInData = False
            _ConnectionString = nVesselConnectionString
        End If
    End Sub

    'method(s)
    Public Sub Load(ByVal nItemStamp As String)
        ' Reloads this instance from the non-deleted row with the given stamp, using the
        ' connection string already held. Unlike the stamp constructor, the not-found branch keeps
        ' the requested stamp but writes "Year not found" into the comments, and the empty-stamp
        ' branch replaces the stamp with a new GUID and writes "Invalid year". Nothing is reset
        ' before the query, so an exception leaves the previous field values in place apart from
        ' the stamp.
        If (nItemStamp <> "") Then
            _ItemStamp = nItemStamp
            ' By this point the stamp has already been replaced by nItemStamp, even if the query
            ' is then skipped for an empty connection string.
            If (_ConnectionString <> "") Then
                Dim SqlConnectionPhaseIn As New System.Data.SqlClient.SqlConnection(_ConnectionString)
                Dim SqlStringPhaseIn As String
                SqlStringPhaseIn = "SELECT * FROM ETSPhaseInData WHERE ETSPhaseIn_ItemStamp=" & _
                    "@ETSPhaseIn_ItemStamp " & _
                    "AND ETSPhaseIn_IsDeleted='False'"
                Dim SqlCommandPhaseIn As New SqlCommand(SqlStringPhaseIn, SqlConnectionPhaseIn)
                SqlCommandPhaseIn.Parameters.AddWithValue("@ETSPhaseIn_ItemStamp", _ItemStamp)
                Try
                    SqlConnectionPhaseIn.Open()
                    Dim readerPhaseIn As SqlDataReader = SqlCommandPhaseIn.ExecuteReader
                    If readerPhaseIn.Read Then
                        If (readerPhaseIn("ETSPhaseIn_IsDeleted") Is DBNull.Value) Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = readerPhaseIn("ETSPhaseIn_IsDeleted")
                        End If

                        If (readerPhaseIn("ETSPhaseIn_Year") Is DBNull.Value) Then
                            _ETSPhaseInYear = DateTime.Now.Year
                        Else
                            _ETSPhaseInYear = readerPhaseIn("ETSPhaseIn_Year")
                        End If

                        If (readerPhaseIn("ETSPhaseIn_Scope") Is DBNull.Value) Then
                            _ETSPhaseInScope = 0
                        Else
                            _ETSPhaseInScope = readerPhaseIn("ETSPhaseIn_Scope")
                        End If

                        If (readerPhaseIn("ETSPhaseIn_Comments") Is DBNull.Value) Then
                            _ETSPhaseInComments = ""
                        Else
                            _ETSPhaseInComments = readerPhaseIn("ETSPhaseIn_Comments").ToString
                        End If

                        _IsValidETSPhaseInData = True
                    Else
                        'error, value not found in table - use initialized values
                        _IsDeleted = False
                        _ETSPhaseInYear = DateTime.Now.Year
                        _ETSPhaseInScope = 0
                        _ETSPhaseInComments = "Year not found"
                        _IsValidETSPhaseInData = False
                    End If
                    readerPhaseIn.Close()
                    SqlConnectionPhaseIn.Close()
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString _
                        , "clsDRETSPhaseInData_Load" _
                        , MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SqlConnectionPhaseIn.Close()
                End Try
            Else
                'error, no database name specified - use initialized values
                _IsDeleted = False
                _ETSPhaseInYear = DateTime.Now.Year
                _ETSPhaseInScope = 0
                _ETSPhaseInComments = ""
                _IsValidETSPhaseInData = False
            End If
        Else
            'database key not specified - use initialized values
            _ItemStamp = Guid.NewGuid.ToString
            _IsDeleted = False
            _ETSPhaseInYear = DateTime.Now.Year
            _ETSPhaseInScope = 0
            _ETSPhaseInComments = "Invalid year"
            _IsValidETSPhaseInData = False
        End If
    End Sub

    ''' <summary>
    ''' Reports whether at least one non-deleted row exists for nYear, independent of this
    ''' instance's own fields and connection string. It returns False for an empty connection string
    ''' and also, with no message, when the query throws, so a database failure gives the same
    ''' answer as a year with no row.
    ''' </summary>
    Public Function IsETSPhaseInYear(ByVal nYear As Integer, ByVal nVesselConnectionString As String) As Boolean
        Dim SqlConnectionPhaseIn As New System.Data.SqlClient.SqlConnection(nVesselConnectionString)
        IsETSPhaseInYear = False
        If (nVesselConnectionString <> "") Then
            Dim SqlStringPhaseIn As String
            SqlStringPhaseIn = "SELECT * FROM ETSPhaseInData WHERE ETSPhaseIn_Year=" & _
                "@ETSPhaseIn_Year " & _
                "AND ETSPhaseIn_IsDeleted='False'"
            Dim SqlCommandPhaseIn As New SqlCommand(SqlStringPhaseIn, SqlConnectionPhaseIn)
            SqlCommandPhaseIn.Parameters.AddWithValue("@ETSPhaseIn_Year", nYear)
            Try
                SqlConnectionPhaseIn.Open()
                Dim readerPhaseIn As SqlDataReader = SqlCommandPhaseIn.ExecuteReader
                ' The loop only sets the flag for each row; one row is enough, and reading the
                ' rest changes nothing.
                While readerPhaseIn.Read
                    IsETSPhaseInYear = True
                End While
                readerPhaseIn.Close()
                SqlConnectionPhaseIn.Close()
            Catch ex As Exception
                SqlConnectionPhaseIn.Close()
            End Try
        End If
    End Function

    ''' <summary>
    ''' Inserts this record if no row with its stamp exists yet. Returns the rows affected, -1 when
    ''' the stamp already exists, -4 when the connection string is empty, and 0 when an exception is
    ''' caught, because the Integer result is never assigned on that path. IsFromExport and
    ''' SyncFileName are only passed on to the export log.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False _
                              , Optional ByVal SyncFileName As String = "") As Integer
        If (_ConnectionString <> "") Then
            Dim SqlConnectionPhaseIn As New System.Data.SqlClient.SqlConnection(_ConnectionString)
            Dim SqlStringPhaseIn As String
            ' There is no deleted filter here, so a soft-deleted row with the same stamp also
            ' blocks the insert and yields -1.
            SqlStringPhaseIn = "SELECT * FROM ETSPhaseInData WHERE ETSPhaseIn_ItemStamp=" _
                & "@ETSPhaseIn_ItemStamp"
            Dim SqlCommandPhaseIn As New SqlCommand(SqlStringPhaseIn, SqlConnectionPhaseIn)
            SqlCommandPhaseIn.Parameters.AddWithValue("@ETSPhaseIn_ItemStamp", _ItemStamp)
            Try
                SqlConnectionPhaseIn.Open()
                Dim readerPhaseIn As SqlDataReader = SqlCommandPhaseIn.ExecuteReader
                If Not readerPhaseIn.Read Then
                    ' The reader must be closed before another command runs on the same
                    ' connection, because a SqlConnection allows one open reader at a time unless
                    ' multiple active result sets are enabled.
                    readerPhaseIn.Close()
                    ' VALUES without a column list binds by position, so the table's columns must
                    ' be in the order stamp, deleted flag, year, scope, comments.
                    SqlStringPhaseIn = "INSERT INTO ETSPhaseInData VALUES (" & _
                        "@ETSPhaseIn_ItemStamp, " & _
                        "@ETSPhaseIn_IsDeleted, " & _
                        "@ETSPhaseIn_Year, " & _
                        "@ETSPhaseIn_Scope, " & _
                        "@ETSPhaseIn_Comments" & _
                        ")"
                    Dim SqlCommandPhaseInNew As New SqlCommand(SqlStringPhaseIn, SqlConnectionPhaseIn)
                    SqlCommandPhaseInNew.Parameters.AddWithValue("@ETSPhaseIn_ItemStamp", _ItemStamp)
                    SqlCommandPhaseInNew.Parameters.AddWithValue("@ETSPhaseIn_IsDeleted", _IsDeleted)
                    SqlCommandPhaseInNew.Parameters.AddWithValue("@ETSPhaseIn_Year", _ETSPhaseInYear)
                    SqlCommandPhaseInNew.Parameters.AddWithValue("@ETSPhaseIn_Scope", _ETSPhaseInScope)
                    SqlCommandPhaseInNew.Parameters.AddWithValue("@ETSPhaseIn_Comments", _ETSPhaseInComments)

                    Dim RecordsAffected As Integer = SqlCommandPhaseInNew.ExecuteNonQuery
                    SqlConnectionPhaseIn.Close()

                    ' Logs action code "N" for this stamp; it runs only after ExecuteNonQuery
                    ' returns, so an insert that throws is not logged. The logger gets the
                    ' connection string rather than this connection, which is already closed.
                    Dim nExportLogger As New clsExportLogger("_clsExDRETSPhaseInData", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    nExportLogger.UpdateNewEntry(IsFromExport)

                    UpdateNew = RecordsAffected
                Else
                    'error, value already in table - do not add
                    readerPhaseIn.Close()
                    SqlConnectionPhaseIn.Close()
                    ' -1 is reserved for a duplicate stamp; the connection is closed here and
                    ' again in the Finally.
                    UpdateNew = -1
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString _
                    , "clsDRETSPhaseInData_UpdateNew" _
                    , MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                SqlConnectionPhaseIn.Close()
            End Try
        Else
            'error, no database name specified - return -4
            UpdateNew = -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites the year, scope and comments of the row with this stamp, whether or not that row
    ''' is soft-deleted; the stored deleted flag is left as it is. Returns the rows affected, -2
    ''' when the stamp is not in the table, -4 for an empty connection string and 0 after a caught
    ''' exception. Each successful update is logged with code "E".
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False _
                               , Optional ByVal SyncFileName As String = "") As Integer
        If (_ConnectionString <> "") Then
            Dim SqlConnectionPhaseIn As New System.Data.SqlClient.SqlConnection(_ConnectionString)
            Dim SqlStringPhaseIn As String
            SqlStringPhaseIn = "SELECT * FROM ETSPhaseInData WHERE ETSPhaseIn_ItemStamp=" _
                & "@ETSPhaseIn_ItemStamp"
            Dim SqlCommandPhaseIn As New SqlCommand(SqlStringPhaseIn, SqlConnectionPhaseIn)
            SqlCommandPhaseIn.Parameters.AddWithValue("@ETSPhaseIn_ItemStamp", _ItemStamp)
            Try
                SqlConnectionPhaseIn.Open()
                Dim readerPhaseIn As SqlDataReader = SqlCommandPhaseIn.ExecuteReader
                If readerPhaseIn.Read Then
                    readerPhaseIn.Close()
                    ' The stamp column is set to the same value the WHERE matches on, so that
                    ' assignment never changes the row.
                    SqlStringPhaseIn = "UPDATE ETSPhaseInData SET " & _
                    "ETSPhaseIn_ItemStamp=@ETSPhaseIn_ItemStamp, " & _
                    "ETSPhaseIn_Year=@ETSPhaseIn_Year, " & _
                    "ETSPhaseIn_Scope=@ETSPhaseIn_Scope, " & _
                    "ETSPhaseIn_Comments=@ETSPhaseIn_Comments " & _
                    "WHERE ETSPhaseIn_ItemStamp=@ETSPhaseIn_ItemStamp"
                    Dim SqlCommandPhaseInEdit As New SqlCommand(SqlStringPhaseIn, SqlConnectionPhaseIn)
                    SqlCommandPhaseInEdit.Parameters.AddWithValue("@ETSPhaseIn_ItemStamp", _ItemStamp)
                    ' No IsDeleted parameter is added because the SET clause does not touch that
                    ' column.
                    SqlCommandPhaseInEdit.Parameters.AddWithValue("@ETSPhaseIn_Year", _ETSPhaseInYear)
                    SqlCommandPhaseInEdit.Parameters.AddWithValue("@ETSPhaseIn_Scope", _ETSPhaseInScope)
                    SqlCommandPhaseInEdit.Parameters.AddWithValue("@ETSPhaseIn_Comments", _ETSPhaseInComments)

                    Dim RecordsAffected As Integer = SqlCommandPhaseInEdit.ExecuteNonQuery
                    SqlConnectionPhaseIn.Close()

                    Dim nExportLogger As New clsExportLogger("_clsExDRETSPhaseInData", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    nExportLogger.UpdateNewEntry(IsFromExport)

                    UpdateEdit = RecordsAffected
                Else
                    'error, value not in table - return -2
                    readerPhaseIn.Close()
                    SqlConnectionPhaseIn.Close()
                    UpdateEdit = -2
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString _
                    , "clsDRETSPhaseInData_UpdateEdit" _
                    , MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                SqlConnectionPhaseIn.Close()
            End Try
        Else
            'error, no database name specified - return -4
            UpdateEdit = -4
        End If
    End Function

    ''' <summary>
    ''' Soft-deletes the row with this stamp by setting its deleted flag; the row stays in the
    ''' table, and the reading queries, which filter on the flag, stop returning it. Returns the
    ''' rows affected, -3 when the stamp is absent, -4 for an empty connection string and 0 after a
    ''' caught exception; each change is logged with code "D".
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False _
                                 , Optional ByVal SyncFileName As String = "") As Integer
        If (_ConnectionString <> "") Then
            Dim SqlConnectionPhaseIn As New System.Data.SqlClient.SqlConnection(_ConnectionString)
            Dim SqlStringPhaseIn As String
            SqlStringPhaseIn = "SELECT * FROM ETSPhaseInData WHERE ETSPhaseIn_ItemStamp=" _
                & "@ETSPhaseIn_ItemStamp"
            Dim SqlCommandPhaseIn As New SqlCommand(SqlStringPhaseIn, SqlConnectionPhaseIn)
            SqlCommandPhaseIn.Parameters.AddWithValue("@ETSPhaseIn_ItemStamp", _ItemStamp)
            Try
                SqlConnectionPhaseIn.Open()
                Dim readerPhaseIn As SqlDataReader = SqlCommandPhaseIn.ExecuteReader
                If readerPhaseIn.Read Then
                    readerPhaseIn.Close()
                    SqlStringPhaseIn = "UPDATE ETSPhaseInData SET " & _
                    "ETSPhaseIn_IsDeleted=@ETSPhaseIn_IsDeleted " & _
                    "WHERE ETSPhaseIn_ItemStamp=@ETSPhaseIn_ItemStamp"
                    Dim SqlCommandPhaseInDelete As New SqlCommand(SqlStringPhaseIn, SqlConnectionPhaseIn)
                    ' The instance flag is set before the update runs, so if ExecuteNonQuery
                    ' throws, the object already reports itself deleted while the row is
                    ' unchanged.
                    _IsDeleted = True
                    SqlCommandPhaseInDelete.Parameters.AddWithValue("@ETSPhaseIn_ItemStamp", _ItemStamp)
                    SqlCommandPhaseInDelete.Parameters.AddWithValue("@ETSPhaseIn_IsDeleted", _IsDeleted)

                    Dim RecordsAffected As Integer = SqlCommandPhaseInDelete.ExecuteNonQuery
                    SqlConnectionPhaseIn.Close()

                    Dim nExportLogger As New clsExportLogger("_clsExDRETSPhaseInData", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    nExportLogger.UpdateNewEntry(IsFromExport)

                    UpdateDelete = RecordsAffected
                Else
                    'error, value not in table - return -3
                    readerPhaseIn.Close()
                    SqlConnectionPhaseIn.Close()
                    UpdateDelete = -3
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString _
                    , "clsDRETSPhaseInData_UpdateDelete" _
                    , MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                SqlConnectionPhaseIn.Close()
            End Try
        Else
            'error, no database name specified - return -4
            UpdateDelete = -4
        End If
    End Function

    'IDisposable
#Region " IDisposable Support "
    ''' <summary>
    ''' Dispose only records that it was called; the class keeps no connection open between calls,
    ''' since each method opens and closes its own, so calling it repeatedly has no further effect.
    ''' </summary>
    Private disposedValue As Boolean
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' The class declares no finalizer, so this call has no finalization to suppress.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
