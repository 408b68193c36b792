''' <summary>
''' Holds one row of the MATrends table in memory and moves it to and from SQL Server through the
''' connection string it is given. A record is either started fresh with a new GUID item stamp or
''' filled by looking up MAB_ItemStamp, in the second constructor or in LoadByItemStamp. Each
''' successful fill then calls GetAdvancedReportDataByItemStamp to fetch the linked title from
''' MAAdvancedReports. UpdateNew, UpdateEdit and UpdateDelete each first check whether the stamp
''' exists, then insert, overwrite or soft-delete, and after a successful write record the change
''' through clsExportLogger. Each database method opens and closes its own connection, so the fields
''' are the only shared state. Database errors are shown in a message box instead of being thrown,
''' except in IsTrend, which ignores them.
''' </summary>
Public Class clsMATrends
    Implements IDisposable


    ''' <summary>
    ''' Key value matched against MAB_ItemStamp by every lookup and write; it is set to a new GUID
    ''' string whenever no stamp is supplied.
    ''' </summary>
    Private _ItemStamp As String
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' Matched against MAAdvancedReports.MAD_ItemStamp to fetch the title, and used by IsTrend to
    ''' limit its search to one report.
    ''' </summary>
    Private _AdvancedReportItemStamp As String
    ''' <summary>
    ''' Not a MATrends column: UpdateNew and UpdateEdit never write it, and only
    ''' GetAdvancedReportDataByItemStamp fills it from the database.
    ''' </summary>
    Private _AdvancedReportTitle As String
    Private _IsInternal As Boolean
    Private _TrendTitle As String
    Private _TrendDescription As String
    Private _TrendPointPage As String
    Private _TrendPointCell As String
    Private _TrendUnitTitle As String
    ''' <summary>
    ''' Read by every database method; when it is an empty string, those methods skip the database
    ''' entirely.
    ''' </summary>
    Private _ConnectionString As String


    ''' <summary>
    ''' Changing the stamp after a load makes the next UpdateNew, UpdateEdit or UpdateDelete act on
    ''' the row with the new stamp, because all three match on _ItemStamp.
    ''' </summary>
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this does not refresh AdvancedReportTitle; call GetAdvancedReportDataByItemStamp
    ''' afterwards if the title must match.
    ''' </summary>
    Public Property AdvancedReportItemStamp() As String
        Get
            Return _AdvancedReportItemStamp
        End Get
        Set(ByVal value As String)
            _AdvancedReportItemStamp = value
        End Set
    End Property
    Public Property AdvancedReportTitle() As String
        Get
            Return _AdvancedReportTitle
        End Get
        Set(ByVal value As String)
            _AdvancedReportTitle = value
        End Set
    End Property
    Public Property IsInternal() As Boolean
        Get
            Return _IsInternal
        End Get
        Set(ByVal value As Boolean)
            _IsInternal = value
        End Set
    End Property
    Public Property TrendTitle() As String
        Get
            Return _TrendTitle
        End Get
        Set(ByVal value As String)
            _TrendTitle = value
        End Set
    End Property
    Public Property TrendDescription() As String
        Get
            Return _TrendDescription
        End Get
        Set(ByVal value As String)
            _TrendDescription = value
        End Set
    End Property
    Public Property TrendPointPage() As String
        Get
            Return _TrendPointPage
        End Get
        Set(ByVal value As String)
            _TrendPointPage = value
        End Set
    End Property
    Public Property TrendPointCell() As String
        Get
            Return _TrendPointCell
        End Get
        Set(ByVal value As String)
            _TrendPointCell = value
        End Set
    End Property
    Public Property TrendUnitTitle() As String
        Get
            Return _TrendUnitTitle
        End Get
        Set(ByVal value As String)
            _TrendUnitTitle = value
        End Set
    End Property
    ''' <summary>
    ''' LoadByItemStamp and the Update methods read this value at call time, so a change here
    ''' redirects them to another database.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a blank record for a new row without touching the database, so UpdateNew can insert
    ''' it later. Every string starts as "" so the values it sends are defined.
    ''' </summary>
    Sub New(ByVal VesselConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString
        _IsDeleted = False
        _AdvancedReportItemStamp = ""
        _AdvancedReportTitle = ""
        _IsInternal = False
        _TrendTitle = ""
        _TrendDescription = ""
        _TrendPointPage = ""
        _TrendPointCell = ""
        _TrendUnitTitle = ""
    End Sub

    ''' <summary>
    ''' Loads an existing row when ItemStamp is non-empty, and otherwise behaves like the
    ''' one-argument constructor. For example, New("", cs) yields a fresh GUID and blank fields,
    ''' while New("abc", cs) queries MATrends for the stamp "abc".
    ''' </summary>
    Sub New(ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        If Not ItemStamp = "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' When the connection string is empty, only the stamp and connection string are set;
            ' the other strings stay Nothing, not "", and the booleans stay False.
            If Not VesselConnectionString = "" Then
                Dim DatabaseConnectionString As String = _ConnectionString
                Dim DatabaseConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(DatabaseConnectionString)
                Dim QS As String = "SELECT * FROM MATrends WHERE MAB_ItemStamp=@MAB_ItemStamp"
                Dim SQLCmD As SqlClient.SqlCommand = New SqlClient.SqlCommand(QS, DatabaseConnection)
                ' The stamp goes in as a parameter, so it is matched as data and never spliced
                ' into the SQL text.
                SQLCmD.Parameters.AddWithValue("@MAB_ItemStamp", _ItemStamp)
                Try
                    DatabaseConnection.Open()
                    Dim SQLReadeR As SqlClient.SqlDataReader
                    SQLReadeR = SQLCmD.ExecuteReader
                    ' Only the first matching row is read; any further rows with the same stamp
                    ' are ignored.
                    If SQLReadeR.Read Then
                        ' Each column is checked for DBNull first, so a NULL becomes False or ""
                        ' instead of failing the conversion.
                        If SQLReadeR("MAB_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' Relies on Visual Basic's implicit conversion of the column value to
                            ' Boolean.
                            _IsDeleted = SQLReadeR("MAB_IsDeleted")
                        End If
                        If SQLReadeR("MAB_AdvancedReportItemStamp") Is DBNull.Value Then
                            _AdvancedReportItemStamp = ""
                        Else
                            _AdvancedReportItemStamp = SQLReadeR("MAB_AdvancedReportItemStamp").ToString
                        End If
                        If SQLReadeR("MAB_IsInternal") Is DBNull.Value Then
                            _IsInternal = False
                        Else
                            _IsInternal = SQLReadeR("MAB_IsInternal")
                        End If
                        If SQLReadeR("MAB_TrendTitle") Is DBNull.Value Then
                            _TrendTitle = ""
                        Else
                            _TrendTitle = SQLReadeR("MAB_TrendTitle").ToString
                        End If
                        If SQLReadeR("MAB_TrendDescription") Is DBNull.Value Then
                            _TrendDescription = ""
                        Else
                            _TrendDescription = SQLReadeR("MAB_TrendDescription").ToString
                        End If
                        If SQLReadeR("MAB_TrendPointPage") Is DBNull.Value Then
                            _TrendPointPage = ""
                        Else
                            _TrendPointPage = SQLReadeR("MAB_TrendPointPage").ToString
                        End If
                        If SQLReadeR("MAB_TrendPointCell") Is DBNull.Value Then
                            _TrendPointCell = ""
                        Else
                            _TrendPointCell = SQLReadeR("MAB_TrendPointCell").ToString
                        End If
                        If SQLReadeR("MAB_TrendUnitTitle") Is DBNull.Value Then
                            _TrendUnitTitle = ""
                        Else
                            _TrendUnitTitle = SQLReadeR("MAB_TrendUnitTitle").ToString
                        End If

                        ' Must run after the columns above are read, because it keys on
                        ' _AdvancedReportItemStamp. It opens its own connection instead of reusing
                        ' the one held by this open reader.
                        GetAdvancedReportDataByItemStamp()

                    Else
                        ' No row has this stamp. The object keeps the requested stamp but its
                        ' fields are blanked, so a later UpdateNew would insert a row under that
                        ' stamp.
                        _ConnectionString = VesselConnectionString
                        _IsDeleted = False
                        _AdvancedReportItemStamp = ""
                        _AdvancedReportTitle = ""
                        _IsInternal = False
                        _TrendTitle = ""
                        _TrendDescription = ""
                        _TrendPointPage = ""
                        _TrendPointCell = ""
                        _TrendUnitTitle = ""
                    End If
                    SQLReadeR.Close()
                    DatabaseConnection.Close()
                Catch Ex As Exception
                    DatabaseConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(Ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _ConnectionString = VesselConnectionString
            _IsDeleted = False
            _AdvancedReportItemStamp = ""
            _AdvancedReportTitle = ""
            _IsInternal = False
            _TrendTitle = ""
            _TrendDescription = ""
            _TrendPointPage = ""
            _TrendPointCell = ""
            _TrendUnitTitle = ""
        End If
    End Sub

    ''' <summary>
    ''' Runs the same lookup as the second constructor but uses the connection string already stored
    ''' on the object. Fields from an earlier load are overwritten, or blanked if no row matches. An
    ''' empty ItemStamp resets the object to a new record with a fresh GUID and keeps the connection
    ''' string.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)
        If Not ItemStamp = "" Then
            _ItemStamp = ItemStamp
            ' When the stored connection string is empty, _ItemStamp has already changed but every
            ' other field keeps its earlier value.
            If Not _ConnectionString = "" Then
                Dim DatabaseConnectionString As String = _ConnectionString
                Dim DatabaseConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(DatabaseConnectionString)
                Dim QS As String = "SELECT * FROM MATrends WHERE MAB_ItemStamp=@MAB_ItemStamp"
                Dim SQLCmD As SqlClient.SqlCommand = New SqlClient.SqlCommand(QS, DatabaseConnection)
                SQLCmD.Parameters.AddWithValue("@MAB_ItemStamp", _ItemStamp)
                Try
                    DatabaseConnection.Open()
                    Dim SQLReadeR As SqlClient.SqlDataReader
                    SQLReadeR = SQLCmD.ExecuteReader
                    If SQLReadeR.Read Then
                        ' Null handling matches the constructor: a NULL bit becomes False and a
                        ' NULL text column becomes "".
                        If SQLReadeR("MAB_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = SQLReadeR("MAB_IsDeleted")
                        End If
                        If SQLReadeR("MAB_AdvancedReportItemStamp") Is DBNull.Value Then
                            _AdvancedReportItemStamp = ""
                        Else
                            _AdvancedReportItemStamp = SQLReadeR("MAB_AdvancedReportItemStamp").ToString
                        End If
                        If SQLReadeR("MAB_IsInternal") Is DBNull.Value Then
                            _IsInternal = False
                        Else
                            _IsInternal = SQLReadeR("MAB_IsInternal")
                        End If
                        If SQLReadeR("MAB_TrendTitle") Is DBNull.Value Then
                            _TrendTitle = ""
                        Else
                            _TrendTitle = SQLReadeR("MAB_TrendTitle").ToString
                        End If
                        If SQLReadeR("MAB_TrendDescription") Is DBNull.Value Then
                            _TrendDescription = ""
                        Else
                            _TrendDescription = SQLReadeR("MAB_TrendDescription").ToString
                        End If
                        If SQLReadeR("MAB_TrendPointPage") Is DBNull.Value Then
                            _TrendPointPage = ""
                        Else
                            _TrendPointPage = SQLReadeR("MAB_TrendPointPage").ToString
                        End If
                        If SQLReadeR("MAB_TrendPointCell") Is DBNull.Value Then
                            _TrendPointCell = ""
                        Else
                            _TrendPointCell = SQLReadeR("MAB_TrendPointCell").ToString
                        End If
                        If SQLReadeR("MAB_TrendUnitTitle") Is DBNull.Value Then
                            _TrendUnitTitle = ""
                        Else
                            _TrendUnitTitle = SQLReadeR("MAB_TrendUnitTitle").ToString
                        End If

                        ' Refreshes the title for the report stamp just read, so the title never
                        ' belongs to a previously loaded row.
                        GetAdvancedReportDataByItemStamp()


                    Else
                        ' Unlike the constructor's equivalent branch, this one leaves the
                        ' connection string as it is, because it was not passed in.
                        _IsDeleted = False
                        _AdvancedReportItemStamp = ""
                        _AdvancedReportTitle = ""
                        _IsInternal = False
                        _TrendTitle = ""
                        _TrendDescription = ""
                        _TrendPointPage = ""
                        _TrendPointCell = ""
                        _TrendUnitTitle = ""
                    End If
                    SQLReadeR.Close()
                    DatabaseConnection.Close()
                Catch Ex As Exception
                    DatabaseConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(Ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Starts a new record in place: a new GUID is issued, and all data fields are reset
            ' while the connection string is kept.
            _ItemStamp = System.Guid.NewGuid.ToString
            _IsDeleted = False
            _AdvancedReportItemStamp = ""
            _AdvancedReportTitle = ""
            _IsInternal = False
            _TrendTitle = ""
            _TrendDescription = ""
            _TrendPointPage = ""
            _TrendPointCell = ""
            _TrendUnitTitle = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills only AdvancedReportTitle, from the row in MAAdvancedReports whose MAD_ItemStamp equals
    ''' _AdvancedReportItemStamp. For example, an empty report stamp gives a title of "" with no
    ''' query. A stamp with no matching row leaves the title at its previous value.
    ''' </summary>
    Public Sub GetAdvancedReportDataByItemStamp()
        If Not _AdvancedReportItemStamp = "" Then
            ' When the connection string is empty, nothing changes and the title keeps its current
            ' value.
            If Not _ConnectionString = "" Then
                Dim DatabaseConnectionString As String = _ConnectionString
                Dim DatabaseConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(DatabaseConnectionString)
                Dim QS As String = "SELECT * FROM MAAdvancedReports WHERE MAD_ItemStamp=@MAD_ItemStamp"
                Dim SQLCmD As SqlClient.SqlCommand = New SqlClient.SqlCommand(QS, DatabaseConnection)
                SQLCmD.Parameters.AddWithValue("@MAD_ItemStamp", _AdvancedReportItemStamp)
                Try
                    DatabaseConnection.Open()
                    Dim SQLReadeR As SqlClient.SqlDataReader
                    SQLReadeR = SQLCmD.ExecuteReader
                    If SQLReadeR.Read Then
                        ' A NULL title becomes "", so callers can always treat the title as a
                        ' string.
                        If SQLReadeR("MAD_AdvancedReportTitle") Is DBNull.Value Then
                            _AdvancedReportTitle = ""
                        Else
                            _AdvancedReportTitle = SQLReadeR("MAD_AdvancedReportTitle").ToString
                        End If
                        ' Only the reader is closed here; the connection is closed after the If,
                        ' on both branches.
                        SQLReadeR.Close()
                    Else
                        SQLReadeR.Close()
                        DatabaseConnection.Close()

                    End If
                    ' Reached on both branches. Calling Close on a SqlConnection that is already
                    ' closed has no further effect, so the earlier Close in the Else branch
                    ' changes nothing.
                    DatabaseConnection.Close()
                Catch Ex As Exception
                    DatabaseConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(Ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _AdvancedReportTitle = ""
        End If
    End Sub
    ''' <summary>
    ''' Reports whether a non-deleted trend exists for the given page and cell within one advanced
    ''' report. Page and cell come from the arguments, but the report stamp comes from this object's
    ''' AdvancedReportItemStamp. The connection string also comes from the argument, not from the
    ''' field. So set AdvancedReportItemStamp before calling it.
    ''' </summary>
    Public Function IsTrend(ByVal TrendPointPage As String, ByVal TrendPointCell As String, ByVal DatabaseConnectionString As String) As Boolean
        Dim DatabaseConnection As SqlClient.SqlConnection
        Dim QS As String
        Dim SQLCmD As SqlClient.SqlCommand
        Dim TheReturnIsTrend As Boolean = False
        If Not DatabaseConnectionString = "" Then
            DatabaseConnection = New SqlClient.SqlConnection(DatabaseConnectionString)
            ' The MAB_IsDeleted='False' condition keeps soft-deleted rows out, so a trend removed
            ' by UpdateDelete no longer counts.
            QS = "SELECT * FROM MATrends WHERE MAB_TrendPointPage=@MAB_TrendPointPage AND MAB_TrendPointCell=@MAB_TrendPointCell AND MAB_AdvancedReportItemStamp=@MAB_AdvancedReportItemStamp AND MAB_IsDeleted='False'"
            SQLCmD = New SqlClient.SqlCommand(QS, DatabaseConnection)
            SQLCmD.Parameters.AddWithValue("@MAB_TrendPointPage", TrendPointPage)
            SQLCmD.Parameters.AddWithValue("@MAB_TrendPointCell", TrendPointCell)
            ' The property is read here, not a parameter. With an empty report stamp, only trends
            ' stored with an empty report stamp can match.
            SQLCmD.Parameters.AddWithValue("@MAB_AdvancedReportItemStamp", AdvancedReportItemStamp)
            Try
                DatabaseConnection.Open()
                Dim SQLReadeR As SqlClient.SqlDataReader
                SQLReadeR = SQLCmD.ExecuteReader
                ' Reads every row only to set the flag, so one matching row is enough to return
                ' True.
                While SQLReadeR.Read
                    TheReturnIsTrend = True
                End While
                SQLReadeR.Close()
                DatabaseConnection.Close()
            Catch Ex As Exception
                DatabaseConnection.Close()
            End Try
        End If
        Return TheReturnIsTrend
    End Function
    ''' <summary>
    ''' Inserts this record only when no row has its stamp yet. It returns the rows affected by the
    ''' INSERT (normally 1), -1 if the stamp already exists, and -4 if there is no connection
    ''' string. If an exception is caught, it returns 0, because the function then reaches its end
    ''' without a Return.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Dim DatabaseConnectionString As String = ConnectionString
        If Not DatabaseConnectionString = "" Then
            Dim DatabaseConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(DatabaseConnectionString)
            Dim QS As String = "SELECT * FROM MATrends WHERE MAB_ItemStamp=@MAB_ItemStamp"
            Dim SQLCmD As SqlClient.SqlCommand = New SqlClient.SqlCommand(QS, DatabaseConnection)
            SQLCmD.Parameters.AddWithValue("@MAB_ItemStamp", _ItemStamp)
            Try
                DatabaseConnection.Open()
                Dim SQLReadeR As SqlClient.SqlDataReader
                SQLReadeR = SQLCmD.ExecuteReader
                If Not SQLReadeR.Read Then
                    ' The reader must be closed before the INSERT runs on the same connection,
                    ' because a SqlConnection allows only one open reader by default.
                    SQLReadeR.Close()
                    ' VALUES names no columns, so the parameters must follow the exact column
                    ' order of MATrends. Adding or reordering table columns would make this
                    ' statement fail or put values in the wrong columns.
                    QS = "INSERT INTO MATrends VALUES (@MAB_ItemStamp, @MAB_IsDeleted, @MAB_AdvancedReportItemStamp, @MAB_IsInternal, @MAB_TrendTitle, @MAB_TrendDescription, @MAB_TrendPointPage, @MAB_TrendPointCell, @MAB_TrendUnitTitle)"
                    SQLCmD = New SqlClient.SqlCommand(QS, DatabaseConnection)
                    SQLCmD.Parameters.AddWithValue("@MAB_ItemStamp", _ItemStamp)
                    SQLCmD.Parameters.AddWithValue("@MAB_IsDeleted", _IsDeleted)
                    SQLCmD.Parameters.AddWithValue("@MAB_AdvancedReportItemStamp", _AdvancedReportItemStamp)
                    SQLCmD.Parameters.AddWithValue("@MAB_IsInternal", _IsInternal)
                    SQLCmD.Parameters.AddWithValue("@MAB_TrendTitle", _TrendTitle)
                    SQLCmD.Parameters.AddWithValue("@MAB_TrendDescription", _TrendDescription)
                    SQLCmD.Parameters.AddWithValue("@MAB_TrendPointPage", _TrendPointPage)
                    SQLCmD.Parameters.AddWithValue("@MAB_TrendPointCell", _TrendPointCell)
                    SQLCmD.Parameters.AddWithValue("@MAB_TrendUnitTitle", _TrendUnitTitle)
                    Dim intResult As Integer
                    intResult = SQLCmD.ExecuteNonQuery
                    DatabaseConnection.Close()
                    Dim cEL As clsExportLogger
                    ' The logger is called only after the insert has run and the connection is
                    ' closed. It receives the change code "N", whereas UpdateEdit passes "E" and
                    ' UpdateDelete passes "D". IsFromExport and SyncFileName are handed to it
                    ' unchanged.
                    cEL = New clsExportLogger("_clsExMATrends", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    cEL.UpdateNewEntry(IsFromExport)
                    Return intResult
                Else
                    DatabaseConnection.Close()
                    Return -1
                End If
            Catch Ex As Exception
                DatabaseConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(Ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites the stored row with the current field values. It returns the rows affected, -2 if
    ''' the stamp is not found, -4 if there is no connection string, and 0 if an exception is
    ''' caught.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Dim DatabaseConnectionString As String = ConnectionString
        If Not DatabaseConnectionString = "" Then
            Dim DatabaseConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(DatabaseConnectionString)
            Dim QS As String = "SELECT * FROM MATrends WHERE MAB_ItemStamp=@MAB_ItemStamp"
            Dim SQLCmD As SqlClient.SqlCommand = New SqlClient.SqlCommand(QS, DatabaseConnection)
            SQLCmD.Parameters.AddWithValue("@MAB_ItemStamp", _ItemStamp)
            Try
                DatabaseConnection.Open()
                Dim SQLReadeR As SqlClient.SqlDataReader
                SQLReadeR = SQLCmD.ExecuteReader
                If SQLReadeR.Read Then
                    ' Closed before the UPDATE command runs, for the same single-open-reader
                    ' reason as in UpdateNew.
                    SQLReadeR.Close()
                    ' MAB_IsDeleted is not in the SET list, so an edit never changes the stored
                    ' flag; the flag is only written by UpdateNew and UpdateDelete. MAB_ItemStamp
                    ' is set to the same value it is matched on, so the key stays unchanged.
                    QS = "UPDATE MATrends SET MAB_ItemStamp=@MAB_ItemStamp, MAB_AdvancedReportItemStamp=@MAB_AdvancedReportItemStamp, MAB_IsInternal=@MAB_IsInternal, MAB_TrendTitle=@MAB_TrendTitle, MAB_TrendDescription=@MAB_TrendDescription, MAB_TrendPointPage=@MAB_TrendPointPage, MAB_TrendPointCell=@MAB_TrendPointCell, MAB_TrendUnitTitle=@MAB_TrendUnitTitle WHERE MAB_ItemStamp=@MAB_ItemStamp"
                    SQLCmD = New SqlClient.SqlCommand(QS, DatabaseConnection)
                    SQLCmD.Parameters.AddWithValue("@MAB_ItemStamp", _ItemStamp)
                    SQLCmD.Parameters.AddWithValue("@MAB_AdvancedReportItemStamp", _AdvancedReportItemStamp)
                    SQLCmD.Parameters.AddWithValue("@MAB_IsInternal", _IsInternal)
                    SQLCmD.Parameters.AddWithValue("@MAB_TrendTitle", _TrendTitle)
                    SQLCmD.Parameters.AddWithValue("@MAB_TrendDescription", _TrendDescription)
                    SQLCmD.Parameters.AddWithValue("@MAB_TrendPointPage", _TrendPointPage)
                    SQLCmD.Parameters.AddWithValue("@MAB_TrendPointCell", _TrendPointCell)
                    SQLCmD.Parameters.AddWithValue("@MAB_TrendUnitTitle", _TrendUnitTitle)
                    Dim intResult As Integer
                    intResult = SQLCmD.ExecuteNonQuery
                    DatabaseConnection.Close()
                    Dim cEL As clsExportLogger
                    ' Logged with change code "E" only after the UPDATE has executed, whether or
                    ' not any row was changed.
                    cEL = New clsExportLogger("_clsExMATrends", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    cEL.UpdateNewEntry(IsFromExport)
                    Return intResult
                Else
                    DatabaseConnection.Close()
                    Return -2
                End If
            Catch Ex As Exception
                DatabaseConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(Ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function
    'Sets IsDeleted to true for the current record
    'Also it calls all items associated with this record (One-Many)
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        ' Soft-deletes by flagging the row, not removing it. It returns the rows affected, -3 if
        ' the stamp is not found, -4 if there is no connection string, and 0 if an exception is
        ' caught.
        Dim DatabaseConnectionString As String = ConnectionString
        If Not DatabaseConnectionString = "" Then
            Dim DatabaseConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(DatabaseConnectionString)
            Dim QS As String = "SELECT * FROM MATrends WHERE MAB_ItemStamp=@MAB_ItemStamp"
            Dim SQLCmD As SqlClient.SqlCommand = New SqlClient.SqlCommand(QS, DatabaseConnection)
            SQLCmD.Parameters.AddWithValue("@MAB_ItemStamp", _ItemStamp)
            Try
                DatabaseConnection.Open()
                Dim SQLReadeR As SqlClient.SqlDataReader
                SQLReadeR = SQLCmD.ExecuteReader
                If SQLReadeR.Read Then
                    SQLReadeR.Close()
                    'UpdateDelete
                    QS = "UPDATE MATrends SET MAB_IsDeleted=@MAB_IsDeleted WHERE MAB_ItemStamp=@MAB_ItemStamp"
                    Dim SQLCmDUD As SqlClient.SqlCommand = New SqlClient.SqlCommand(QS, DatabaseConnection)
                    ' The in-memory flag is set before the write, so it stays True even if the
                    ' UPDATE below throws.
                    _IsDeleted = True
                    SQLCmDUD.Parameters.AddWithValue("@MAB_ItemStamp", _ItemStamp)
                    SQLCmDUD.Parameters.AddWithValue("@MAB_IsDeleted", _IsDeleted)
                    Dim intResult As Integer
                    intResult = SQLCmDUD.ExecuteNonQuery
                    DatabaseConnection.Close()

                    'Get All associated and Delete them
                    Dim cL As clsMATrendsReportsList
                    ' The cascade runs after this row's connection is closed. Each related item is
                    ' deleted with IsFromExport False and an empty sync file name, whatever
                    ' arguments this call received.
                    cL = New clsMATrendsReportsList(_ItemStamp, ConnectionString)
                    For clf As Integer = 0 To cL.Count - 1
                        cL(clf).UpdateDelete(False, "")

                    Next
                    Dim cEL As clsExportLogger
                    ' Logged with change code "D" only after the cascade has finished. An
                    ' exception in any related item skips this log and ends in the Catch.
                    cEL = New clsExportLogger("_clsExMATrends", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    cEL.UpdateNewEntry(IsFromExport)
                    Return intResult
                Else
                    DatabaseConnection.Close()
                    Return -3
                End If
            Catch Ex As Exception
                DatabaseConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(Ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function


    ''' <summary>
    ''' The fields hold only strings and booleans, and connections are local to each method, so the
    ''' disposing branch has nothing to release; only the flag is set.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Dispose Sub
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The class declares no Finalize override, so SuppressFinalize completes the standard
        ' pattern without changing behaviour.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Only Dispose(Boolean) reads this flag. The database methods never check it, so they still
    ''' work after Dispose.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls
#End Region

End Class
