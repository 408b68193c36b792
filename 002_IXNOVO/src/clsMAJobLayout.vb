''' <summary>
''' Maps one MALayouts row to an object: constructors and Load methods read it by item stamp or code
''' name, and the Update methods insert it, update it or set its soft-delete flag. When a key is
''' empty or no row matches, loading falls back to shared defaults and a fresh "- " code name
''' numbered in the 1000 to 9999 range. funSetJobLayoutCount supplies layout numbers as the highest
''' MAY_Count in a range plus one. Successful writes, except UpdateEditNoExport, add an export entry
''' and change-log entries. Advanced report title and file come from MAAdvancedReports after
''' loading. Caught database exceptions appear in a DevExpress message box.
''' </summary>
Public Class clsMAJobLayout
    Implements IDisposable

#Region " MAJobLayout Properties "
    ''' <summary>
    ''' String key of the row (MAY_ItemStamp); new records get a GUID string, and UpdateEdit,
    ''' UpdateEditNoExport and UpdateDelete find their row by this value.
    ''' </summary>
    Private _ItemStamp As String
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' Soft-delete flag; only UpdateDelete sets it to True and writes it, and the UPDATE in
    ''' UpdateEdit leaves the MAY_IsDeleted column untouched.
    ''' </summary>
    Private _IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Numeric part of the layout code name (MAY_Count); funSetJobLayoutCount and IsNumberValid
    ''' compare it against the highest count already stored in a range.
    ''' </summary>
    Private _Count As Integer
    Public Property Count() As Integer
        Get
            Return _Count
        End Get
        Set(ByVal value As Integer)
            _Count = value
        End Set
    End Property

    ''' <summary>
    ''' Built as one type letter, a space and modCom.NumExtender(count, 4); UpdateNew refuses to
    ''' insert when this value already exists and reads its first character to choose the numbering
    ''' range.
    ''' </summary>
    Private _LayoutCodeName As String
    Public Property LayoutCodeName() As String
        Get
            Return _LayoutCodeName
        End Get
        Set(ByVal value As String)
            _LayoutCodeName = value
        End Set
    End Property

    Private _LayoutTitle As String
    Public Property LayoutTitle() As String
        Get
            Return _LayoutTitle
        End Get
        Set(ByVal value As String)
            _LayoutTitle = value
        End Set
    End Property

    Private _Description As String
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property

    Private _Department As String
    Public Property Department() As String
        Get
            Return _Department
        End Get
        Set(ByVal value As String)
            _Department = value
        End Set
    End Property

    Private _Incharged As String
    Public Property Incharged() As String
        Get
            Return _Incharged
        End Get
        Set(ByVal value As String)
            _Incharged = value
        End Set
    End Property

    ''' <summary>
    ''' Held as a single letter; UpdateEdit turns H, D, W, M and Y into Hours, Days, Weeks, Months
    ''' and Years for the change log, and any other value into empty text.
    ''' </summary>
    Private _PeriodType As String
    Public Property PeriodType() As String
        Get
            Return _PeriodType
        End Get
        Set(ByVal value As String)
            _PeriodType = value
        End Set
    End Property

    ''' <summary>
    ''' Interval length in the unit given by _PeriodType; UpdateEdit logs it together with that unit
    ''' word.
    ''' </summary>
    Private _Period As Integer
    Public Property Period() As Integer
        Get
            Return _Period
        End Get
        Set(ByVal value As Integer)
            _Period = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 95 for a new or missing record, but to 0 when an existing row holds NULL in
    ''' MAY_RunHoursAlert.
    ''' </summary>
    Private _RunHoursAlert As Integer
    Public Property RunHoursAlert() As Integer
        Get
            Return _RunHoursAlert
        End Get
        Set(ByVal value As Integer)
            _RunHoursAlert = value
        End Set
    End Property

    ''' <summary>
    ''' Link to MAAdvancedReports.MAD_ItemStamp; of the three advanced-report fields, this is the
    ''' only one saved to MALayouts.
    ''' </summary>
    Private _AdvancedReportItemStamp As String
    Public Property AdvancedReportItemStamp() As String
        Get
            Return _AdvancedReportItemStamp
        End Get
        Set(ByVal value As String)
            _AdvancedReportItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' Not a MALayouts column; filled by GetAdvancedReportDataByItemStamp or set directly by
    ''' GetAdvancedReportDataByTitle, and used as the before and after text of the advanced report
    ''' change-log entry.
    ''' </summary>
    Private _AdvancedReportTitle As String
    Public Property AdvancedReportTitle() As String
        Get
            Return _AdvancedReportTitle
        End Get
        Set(ByVal value As String)
            _AdvancedReportTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Not a MALayouts column; read from MAD_AdvancedReportFile by either advanced report lookup
    ''' and never written by this class.
    ''' </summary>
    Private _AdvancedReportFile As String
    Public Property AdvancedReportFile() As String
        Get
            Return _AdvancedReportFile
        End Get
        Set(ByVal value As String)
            _AdvancedReportFile = value
        End Set
    End Property

    Private _APNCode As String
    Public Property APNCode() As String
        Get
            Return _APNCode
        End Get
        Set(ByVal value As String)
            _APNCode = value
        End Set
    End Property

    ''' <summary>
    ''' The due-window fields are loaded and saved like the others but are not compared in
    ''' UpdateEdit, so their changes never reach the change log.
    ''' </summary>
    Private _IsDueWindow As Boolean
    Public Property IsDueWindow() As Boolean
        Get
            Return _IsDueWindow
        End Get
        Set(ByVal value As Boolean)
            _IsDueWindow = value
        End Set
    End Property

    Private _DueWindowType As String
    Public Property DueWindowType() As String
        Get
            Return _DueWindowType
        End Get
        Set(ByVal value As String)
            _DueWindowType = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 1, both for new records and when the stored column is NULL.
    ''' </summary>
    Private _DueWindowValue As Integer
    Public Property DueWindowValue() As Integer
        Get
            Return _DueWindowValue
        End Get
        Set(ByVal value As Integer)
            _DueWindowValue = value
        End Set
    End Property

    ''' <summary>
    ''' Every database method checks this first; when it is empty the query is skipped, and the
    ''' write methods return -4.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Builds a new unsaved layout with a fresh GUID stamp. The connection string is stored before
    ''' the count is computed because funSetJobLayoutCount returns 0 without it.
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString
        _IsDeleted = False
        ' This count is replaced at the end by SetJobLayoutNumberByJobTypeName, which queries the
        ' same range again.
        _Count = funSetJobLayoutCount(1000, 9999)
        _LayoutCodeName = ""
        _LayoutTitle = ""
        _Description = ""
        _Department = ""
        _Incharged = ""
        _PeriodType = ""
        _Period = 0
        _RunHoursAlert = 95
        _AdvancedReportItemStamp = ""
        _APNCode = ""
        _IsDueWindow = False
        _DueWindowType = ""
        _DueWindowValue = 1

        ' The advanced report stamp is still empty here, so this call only clears title and file
        ' without running a query.
        GetAdvancedReportDataByItemStamp()

        ' Gives the record code name "- " plus the next free number from 1000 to 9999; with a
        ' stored maximum of 1041 in that range, _Count becomes 1042.
        SetJobLayoutNumberByJobTypeName("", 1000, 9999)
    End Sub

    ''' <summary>
    ''' Loads the row whose MAY_ItemStamp equals the argument. An empty stamp builds a new record as
    ''' the other constructor does; a non-empty stamp with no matching row keeps that stamp and
    ''' applies the defaults.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselConnectionString As String, Optional ByVal IsFromExport As Boolean = False)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' With a stamp but no connection string, only the stamp and connection string are set;
            ' every other field keeps its type default (Nothing for strings, 0, False).
            If _ConnectionString <> "" Then
                Dim SqlConn As New SqlClient.SqlConnection(_ConnectionString)
                ' The stamp is passed as a parameter, not concatenated into the SQL text.
                Dim SQLString As String = "SELECT * FROM MALayouts WHERE MAY_ItemStamp=@MAY_ItemStamp"
                With New SqlClient.SqlCommand(SQLString, SqlConn)
                    .Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)

                    Try
                        .Connection.Open()

                        Dim Reader As SqlClient.SqlDataReader = .ExecuteReader
                        ' Only the first row is read, so the stamp is treated as a unique key.
                        If Reader.Read Then
                            ' Each column is tested for DBNull and replaced by the field's
                            ' default; non-string values go through Visual Basic's implicit
                            ' conversion, so a column of an incompatible type throws and ends in
                            ' the catch.
                            If Reader.Item("MAY_IsDeleted") Is DBNull.Value Then : _IsDeleted = False : Else : _IsDeleted = Reader.Item("MAY_IsDeleted") : End If
                            If Reader.Item("MAY_Count") Is DBNull.Value Then : _Count = 1000 : Else : _Count = Reader.Item("MAY_Count") : End If
                            If Reader.Item("MAY_LayoutCodeName") Is DBNull.Value Then : _LayoutCodeName = "" : Else : _LayoutCodeName = Reader.Item("MAY_LayoutCodeName").ToString : End If
                            If Reader.Item("MAY_LayoutTitle") Is DBNull.Value Then : _LayoutTitle = "" : Else : _LayoutTitle = Reader.Item("MAY_LayoutTitle").ToString : End If
                            If Reader.Item("MAY_Description") Is DBNull.Value Then : _Description = "" : Else : _Description = Reader.Item("MAY_Description").ToString : End If
                            If Reader.Item("MAY_Department") Is DBNull.Value Then : _Department = "" : Else : _Department = Reader.Item("MAY_Department").ToString : End If
                            If Reader.Item("MAY_Incharged") Is DBNull.Value Then : _Incharged = "" : Else : _Incharged = Reader.Item("MAY_Incharged").ToString : End If
                            If Reader.Item("MAY_PeriodType") Is DBNull.Value Then : _PeriodType = "" : Else : _PeriodType = Reader.Item("MAY_PeriodType").ToString : End If
                            If Reader.Item("MAY_Period") Is DBNull.Value Then : _Period = 0 : Else : _Period = Reader.Item("MAY_Period") : End If
                            If Reader.Item("MAY_RunHoursAlert") Is DBNull.Value Then : _RunHoursAlert = 0 : Else : _RunHoursAlert = Reader.Item("MAY_RunHoursAlert") : End If
                            If Reader.Item("MAY_AdvancedReportItemStamp") Is DBNull.Value Then : _AdvancedReportItemStamp = "" : Else : _AdvancedReportItemStamp = Reader.Item("MAY_AdvancedReportItemStamp").ToString : End If
                            If Reader.Item("MAY_APNCode") Is DBNull.Value Then : _APNCode = "" : Else : _APNCode = Reader.Item("MAY_APNCode").ToString : End If
                            If Reader.Item("MAY_IsDueWindow") Is DBNull.Value Then : _IsDueWindow = False : Else : _IsDueWindow = Reader.Item("MAY_IsDueWindow") : End If
                            If Reader.Item("MAY_DueWindowType") Is DBNull.Value Then : _DueWindowType = "" : Else : _DueWindowType = Reader.Item("MAY_DueWindowType").ToString : End If
                            If Reader.Item("MAY_DueWindowValue") Is DBNull.Value Then : _DueWindowValue = 1 : Else : _DueWindowValue = Reader.Item("MAY_DueWindowValue") : End If

                            ' Uses the advanced report stamp just read to fill
                            ' _AdvancedReportTitle and _AdvancedReportFile from MAAdvancedReports
                            ' through a separate connection.
                            GetAdvancedReportDataByItemStamp()
                        Else
                            ' No row for this stamp: the caller's stamp is kept, not replaced by a
                            ' GUID, so a later UpdateNew inserts under it.
                            _ConnectionString = VesselConnectionString
                            _IsDeleted = False
                            _Count = 1000
                            _LayoutCodeName = ""
                            _LayoutTitle = ""
                            _Description = ""
                            _Department = ""
                            _Incharged = ""
                            _PeriodType = ""
                            _Period = 0
                            _RunHoursAlert = 95
                            _AdvancedReportItemStamp = ""
                            _APNCode = ""
                            _IsDueWindow = False
                            _DueWindowType = ""
                            _DueWindowValue = 1

                            GetAdvancedReportDataByItemStamp()

                            ' Replaces the default count of 1000 set above with the next free
                            ' number from 1000 to 9999 and sets the "- " code name.
                            SetJobLayoutNumberByJobTypeName("", 1000, 9999)
                        End If

                        Reader.Close()
                        .Connection.Close()
                    Catch t As Exception
                        ' Any failure in opening, reading or converting ends here; fields assigned
                        ' before the failure keep their new values and the rest keep what they
                        ' held.
                        DevExpress.XtraEditors.XtraMessageBox.Show(t.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End With
            End If
        Else
            ' Empty stamp: the same defaults as a new record; the count of 1000 is overwritten by
            ' the numbering call below.
            _ItemStamp = System.Guid.NewGuid.ToString
            _ConnectionString = VesselConnectionString
            _IsDeleted = False
            _Count = 1000
            _LayoutCodeName = ""
            _LayoutTitle = ""
            _Description = ""
            _Department = ""
            _Incharged = ""
            _PeriodType = ""
            _Period = 0
            _RunHoursAlert = 95
            _AdvancedReportItemStamp = ""
            _APNCode = ""
            _IsDueWindow = False
            _DueWindowType = ""
            _DueWindowValue = 1

            GetAdvancedReportDataByItemStamp()

            SetJobLayoutNumberByJobTypeName("", 1000, 9999)
        End If
    End Sub

    ''' <summary>
    ''' Reloads this object from the row whose MAY_LayoutCodeName matches, using the connection
    ''' string already stored. The row's own stamp replaces _ItemStamp, so later UpdateEdit calls
    ''' target that row.
    ''' </summary>
    Public Sub LoadByCodeName(ByVal LayoutCodeName As String)
        If LayoutCodeName <> "" Then
            ' The code name is stored before the connection check, so with an empty connection
            ' string it is the only field that changes.
            _LayoutCodeName = LayoutCodeName

            If _ConnectionString <> "" Then
                Dim SqlConn As New SqlClient.SqlConnection(_ConnectionString)
                Dim SQLString As String = "SELECT * FROM MALayouts WHERE MAY_LayoutCodeName=@MAY_LayoutCodeName"
                With New SqlClient.SqlCommand(SQLString, SqlConn)
                    .Parameters.AddWithValue("@MAY_LayoutCodeName", _LayoutCodeName)

                    Try
                        .Connection.Open()

                        Dim Reader As SqlClient.SqlDataReader = .ExecuteReader
                        If Reader.Read Then
                            If Reader.Item("MAY_IsDeleted") Is DBNull.Value Then : _IsDeleted = False : Else : _IsDeleted = Reader.Item("MAY_IsDeleted") : End If
                            If Reader.Item("MAY_Count") Is DBNull.Value Then : _Count = 1000 : Else : _Count = Reader.Item("MAY_Count") : End If
                            ' On a match the stamp is taken from the row; a NULL stamp becomes an
                            ' empty string.
                            If Reader.Item("MAY_ItemStamp") Is DBNull.Value Then : _ItemStamp = "" : Else : _ItemStamp = Reader.Item("MAY_ItemStamp").ToString : End If
                            If Reader.Item("MAY_LayoutTitle") Is DBNull.Value Then : _LayoutTitle = "" : Else : _LayoutTitle = Reader.Item("MAY_LayoutTitle").ToString : End If
                            If Reader.Item("MAY_Description") Is DBNull.Value Then : _Description = "" : Else : _Description = Reader.Item("MAY_Description").ToString : End If
                            If Reader.Item("MAY_Department") Is DBNull.Value Then : _Department = "" : Else : _Department = Reader.Item("MAY_Department").ToString : End If
                            If Reader.Item("MAY_Incharged") Is DBNull.Value Then : _Incharged = "" : Else : _Incharged = Reader.Item("MAY_Incharged").ToString : End If
                            If Reader.Item("MAY_PeriodType") Is DBNull.Value Then : _PeriodType = "" : Else : _PeriodType = Reader.Item("MAY_PeriodType").ToString : End If
                            If Reader.Item("MAY_Period") Is DBNull.Value Then : _Period = 0 : Else : _Period = Reader.Item("MAY_Period") : End If
                            If Reader.Item("MAY_RunHoursAlert") Is DBNull.Value Then : _RunHoursAlert = 0 : Else : _RunHoursAlert = Reader.Item("MAY_RunHoursAlert") : End If
                            If Reader.Item("MAY_AdvancedReportItemStamp") Is DBNull.Value Then : _AdvancedReportItemStamp = "" : Else : _AdvancedReportItemStamp = Reader.Item("MAY_AdvancedReportItemStamp").ToString : End If
                            If Reader.Item("MAY_APNCode") Is DBNull.Value Then : _APNCode = "" : Else : _APNCode = Reader.Item("MAY_APNCode").ToString : End If
                            If Reader.Item("MAY_IsDueWindow") Is DBNull.Value Then : _IsDueWindow = False : Else : _IsDueWindow = Reader.Item("MAY_IsDueWindow") : End If
                            If Reader.Item("MAY_DueWindowType") Is DBNull.Value Then : _DueWindowType = "" : Else : _DueWindowType = Reader.Item("MAY_DueWindowType").ToString : End If
                            If Reader.Item("MAY_DueWindowValue") Is DBNull.Value Then : _DueWindowValue = 1 : Else : _DueWindowValue = Reader.Item("MAY_DueWindowValue") : End If

                            GetAdvancedReportDataByItemStamp()
                        Else
                            ' No match: _ItemStamp keeps whatever it held before this call, and
                            ' the code name passed in is replaced by a new "- " number from the
                            ' call below.
                            _IsDeleted = False
                            _Count = 1000
                            _LayoutCodeName = ""
                            _LayoutTitle = ""
                            _Description = ""
                            _Department = ""
                            _Incharged = ""
                            _PeriodType = ""
                            _Period = 0
                            _RunHoursAlert = 95
                            _AdvancedReportItemStamp = ""
                            _APNCode = ""
                            _IsDueWindow = False
                            _DueWindowType = ""
                            _DueWindowValue = 1

                            GetAdvancedReportDataByItemStamp()

                            SetJobLayoutNumberByJobTypeName("", 1000, 9999)
                        End If

                        Reader.Close()
                        .Connection.Close()
                    Catch t As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(t.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End With
            End If
        Else
            ' Empty argument: the object becomes a new record with a fresh GUID, as in the first
            ' constructor.
            _ItemStamp = System.Guid.NewGuid.ToString
            _IsDeleted = False
            _Count = 1000
            _LayoutCodeName = ""
            _LayoutTitle = ""
            _Description = ""
            _Department = ""
            _Incharged = ""
            _PeriodType = ""
            _Period = 0
            _RunHoursAlert = 95
            _AdvancedReportItemStamp = ""
            _APNCode = ""
            _IsDueWindow = False
            _DueWindowType = ""
            _DueWindowValue = 1

            GetAdvancedReportDataByItemStamp()

            SetJobLayoutNumberByJobTypeName("", 1000, 9999)
        End If
    End Sub

    ''' <summary>
    ''' Same load as the stamp constructor, but on an existing object and with its stored connection
    ''' string; the argument replaces _ItemStamp even when no row matches.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp

            If _ConnectionString <> "" Then
                Dim SqlConn As New SqlClient.SqlConnection(_ConnectionString)
                Dim SQLString As String = "SELECT * FROM MALayouts WHERE MAY_ItemStamp=@MAY_ItemStamp"
                With New SqlClient.SqlCommand(SQLString, SqlConn)
                    .Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)

                    Try
                        .Connection.Open()

                        Dim Reader As SqlClient.SqlDataReader = .ExecuteReader
                        If Reader.Read Then
                            If Reader.Item("MAY_IsDeleted") Is DBNull.Value Then : _IsDeleted = False : Else : _IsDeleted = Reader.Item("MAY_IsDeleted") : End If
                            If Reader.Item("MAY_Count") Is DBNull.Value Then : _Count = 1000 : Else : _Count = Reader.Item("MAY_Count") : End If
                            If Reader.Item("MAY_LayoutCodeName") Is DBNull.Value Then : _LayoutCodeName = "" : Else : _LayoutCodeName = Reader.Item("MAY_LayoutCodeName").ToString : End If
                            If Reader.Item("MAY_LayoutTitle") Is DBNull.Value Then : _LayoutTitle = "" : Else : _LayoutTitle = Reader.Item("MAY_LayoutTitle").ToString : End If
                            If Reader.Item("MAY_Description") Is DBNull.Value Then : _Description = "" : Else : _Description = Reader.Item("MAY_Description").ToString : End If
                            If Reader.Item("MAY_Department") Is DBNull.Value Then : _Department = "" : Else : _Department = Reader.Item("MAY_Department").ToString : End If
                            If Reader.Item("MAY_Incharged") Is DBNull.Value Then : _Incharged = "" : Else : _Incharged = Reader.Item("MAY_Incharged").ToString : End If
                            If Reader.Item("MAY_PeriodType") Is DBNull.Value Then : _PeriodType = "" : Else : _PeriodType = Reader.Item("MAY_PeriodType").ToString : End If
                            If Reader.Item("MAY_Period") Is DBNull.Value Then : _Period = 0 : Else : _Period = Reader.Item("MAY_Period") : End If
                            If Reader.Item("MAY_RunHoursAlert") Is DBNull.Value Then : _RunHoursAlert = 0 : Else : _RunHoursAlert = Reader.Item("MAY_RunHoursAlert") : End If
                            If Reader.Item("MAY_AdvancedReportItemStamp") Is DBNull.Value Then : _AdvancedReportItemStamp = "" : Else : _AdvancedReportItemStamp = Reader.Item("MAY_AdvancedReportItemStamp").ToString : End If
                            If Reader.Item("MAY_APNCode") Is DBNull.Value Then : _APNCode = "" : Else : _APNCode = Reader.Item("MAY_APNCode").ToString : End If
                            If Reader.Item("MAY_IsDueWindow") Is DBNull.Value Then : _IsDueWindow = False : Else : _IsDueWindow = Reader.Item("MAY_IsDueWindow") : End If
                            If Reader.Item("MAY_DueWindowType") Is DBNull.Value Then : _DueWindowType = "" : Else : _DueWindowType = Reader.Item("MAY_DueWindowType").ToString : End If
                            If Reader.Item("MAY_DueWindowValue") Is DBNull.Value Then : _DueWindowValue = 1 : Else : _DueWindowValue = Reader.Item("MAY_DueWindowValue") : End If

                            ' Refreshes the advanced report title and file for the stamp just
                            ' read.
                            GetAdvancedReportDataByItemStamp()
                        Else
                            _IsDeleted = False
                            _Count = 1000
                            _LayoutCodeName = ""
                            _LayoutTitle = ""
                            _Description = ""
                            _Department = ""
                            _Incharged = ""
                            _PeriodType = ""
                            _Period = 0
                            _RunHoursAlert = 95
                            _AdvancedReportItemStamp = ""
                            _APNCode = ""
                            _IsDueWindow = False
                            _DueWindowType = ""
                            _DueWindowValue = 1

                            ' Reached with the defaults above, so the advanced report stamp is
                            ' empty and only title and file are cleared.
                            GetAdvancedReportDataByItemStamp()

                            SetJobLayoutNumberByJobTypeName("", 1000, 9999)
                        End If

                        Reader.Close()
                        .Connection.Close()
                    Catch t As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(t.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End With
            End If
        Else
            ' Empty argument: a fresh GUID stamp and defaults, numbered from 1000 to 9999.
            _ItemStamp = System.Guid.NewGuid.ToString
            _IsDeleted = False
            _Count = 1000
            _LayoutCodeName = ""
            _LayoutTitle = ""
            _Description = ""
            _Department = ""
            _Incharged = ""
            _PeriodType = ""
            _Period = 0
            _RunHoursAlert = 95
            _AdvancedReportItemStamp = ""
            _APNCode = ""
            _IsDueWindow = False
            _DueWindowType = ""
            _DueWindowValue = 1

            GetAdvancedReportDataByItemStamp()

            SetJobLayoutNumberByJobTypeName("", 1000, 9999)
        End If
    End Sub

    ''' <summary>
    ''' Inserts this object as a new row and returns the rows affected (1 on success), -1 when the
    ''' code name is already present, or -4 without a connection string. After a caught exception no
    ''' Return runs, so the function ends with Integer's default of 0.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim SqlConn As New SqlClient.SqlConnection(_ConnectionString)
            ' The existence test uses the code name held before renumbering; the inserted code
            ' name is the one produced further down.
            Dim SQLString As String = "SELECT * FROM MALayouts WHERE MAY_LayoutCodeName=@MAY_LayoutCodeName"
            With New SqlClient.SqlCommand(SQLString, SqlConn)
                .Parameters.AddWithValue("@MAY_LayoutCodeName", _LayoutCodeName)

                Try
                    .Connection.Open()
                    Dim Reader As SqlClient.SqlDataReader = .ExecuteReader
                    ' The reader is closed before the INSERT because the same connection is
                    ' reused, and a SqlConnection allows only one open reader at a time unless
                    ' multiple active result sets are enabled.
                    If Reader.Read = False Then
                        Reader.Close()

                        ' VALUES without a column list binds by position, so MALayouts must have
                        ' exactly these 16 columns in this order.
                        SQLString = "INSERT INTO MALayouts VALUES (@MAY_ItemStamp, @MAY_IsDeleted, @MAY_Count, @MAY_LayoutCodeName, @MAY_LayoutTitle, @MAY_Description, @MAY_Department, @MAY_Incharged, @MAY_PeriodType, @MAY_Period, @MAY_RunHoursAlert, @MAY_AdvancedReportItemStamp, @MAY_APNCode, @MAY_IsDueWindow, @MAY_DueWindowType, @MAY_DueWindowValue)"
                        ' A second command on the connection still open from the existence check;
                        ' inside this block the With refers to the new command.
                        With New SqlClient.SqlCommand(SQLString, SqlConn)
                            .Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)
                            .Parameters.AddWithValue("@MAY_IsDeleted", _IsDeleted)

                            ' SetJobLayoutNumberByJobTypeLetter replaces _Count and
                            ' _LayoutCodeName at this point. That happens before @MAY_Count and
                            ' @MAY_LayoutCodeName are bound, and after the
                            ' existence check on the old code name. The first character of the
                            ' current code name picks the range: A and M draw from 0 to 999, any
                            ' other letter from 1000 to 9999. An empty code name makes Substring
                            ' throw, and the catch below reports it.
                            Select Case _LayoutCodeName.Substring(0, 1)
                                Case "A"
                                    SetJobLayoutNumberByJobTypeLetter("A", 0, 999)
                                Case "M"
                                    SetJobLayoutNumberByJobTypeLetter("M", 0, 999)
                                Case Else
                                    SetJobLayoutNumberByJobTypeLetter(_LayoutCodeName.Substring(0, 1), 1000, 9999)
                            End Select

                            ' Bound only after the renumbering above, so the row gets the new
                            ' count and code name rather than the ones checked for existence.
                            .Parameters.AddWithValue("@MAY_Count", _Count)
                            .Parameters.AddWithValue("@MAY_LayoutCodeName", _LayoutCodeName)
                            .Parameters.AddWithValue("@MAY_LayoutTitle", _LayoutTitle)
                            .Parameters.AddWithValue("@MAY_Description", _Description)
                            .Parameters.AddWithValue("@MAY_Department", _Department)
                            .Parameters.AddWithValue("@MAY_Incharged", _Incharged)
                            .Parameters.AddWithValue("@MAY_PeriodType", _PeriodType)
                            .Parameters.AddWithValue("@MAY_Period", _Period)
                            .Parameters.AddWithValue("@MAY_RunHoursAlert", _RunHoursAlert)
                            .Parameters.AddWithValue("@MAY_AdvancedReportItemStamp", _AdvancedReportItemStamp)
                            .Parameters.AddWithValue("@MAY_APNCode", _APNCode)
                            .Parameters.AddWithValue("@MAY_IsDueWindow", _IsDueWindow)
                            .Parameters.AddWithValue("@MAY_DueWindowType", _DueWindowType)
                            .Parameters.AddWithValue("@MAY_DueWindowValue", _DueWindowValue)
                            ' The insert runs here; the export and log entries below are made only
                            ' after it returns without an exception.
                            Dim Result As Integer = .ExecuteNonQuery
                            .Connection.Close()

                            ' Insert Export
                            Dim NewExportLogger As New clsExportLogger("_clsExMAJobLayout", _ItemStamp, "N", IXNOVO.frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                            ' The logger built above records the insert for export with operation
                            ' letter "N" under this stamp; UpdateEdit passes "E" and UpdateDelete
                            ' "D" to the same logger class.
                            NewExportLogger.UpdateNewEntry(IsFromExport)

                            ' Adds one change-log entry with action "New", using the code name and
                            ' title as saved.
                            Dim NewLogItem As New clsMALogItemItem(_ItemStamp, "Layout", _LayoutCodeName, _LayoutTitle, "New", "", "", "", IXNOVO.frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            NewLogItem.UpdateNew(False, "")

                            Return Result
                        End With
                    Else
                        .Connection.Close()
                        ' The code name is taken: nothing is written and no export or log entry is
                        ' made.
                        Return -1
                    End If
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Finally runs on every exit from the Try, including the Return statements, so
                    ' the connection object is disposed on each of these paths.
                    SqlConn.Dispose()
                End Try
            End With
        Else
            ' -4 is shared by every write method for a missing connection string.
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Saves every column except MAY_IsDeleted to the row with this stamp, then writes an export
    ''' entry and one change-log entry per changed field. Returns rows affected, -2 when no row has
    ''' this stamp, -4 without a connection string, or 0 after a caught exception.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            ' Reads the stored row through the stamp constructor before the UPDATE runs; comparing
            ' this snapshot field by field with the current values drives the change log. With no
            ' stored row the snapshot holds defaults, and the method then returns -2.
            Dim Old As New clsMAJobLayout(_ItemStamp, _ConnectionString)

            Dim SqlConn As New SqlClient.SqlConnection(_ConnectionString)
            Dim SQLString As String = "SELECT * FROM MALayouts WHERE MAY_ItemStamp=@MAY_ItemStamp"
            With New SqlClient.SqlCommand(SQLString, SqlConn)
                .Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)

                Try
                    .Connection.Open()
                    Dim Reader As SqlClient.SqlDataReader = .ExecuteReader
                    ' The row must already exist; new records go through UpdateNew.
                    If Reader.Read Then
                        Reader.Close()

                        ' MAY_ItemStamp appears in both SET and WHERE with the same value, so the
                        ' key itself never changes.
                        SQLString = "UPDATE MALayouts SET MAY_ItemStamp=@MAY_ItemStamp, MAY_Count=@MAY_Count, MAY_LayoutCodeName=@MAY_LayoutCodeName, MAY_LayoutTitle=@MAY_LayoutTitle, MAY_Description=@MAY_Description, MAY_Department=@MAY_Department, MAY_Incharged=@MAY_Incharged, MAY_PeriodType=@MAY_PeriodType, MAY_Period=@MAY_Period, MAY_RunHoursAlert=@MAY_RunHoursAlert, MAY_AdvancedReportItemStamp=@MAY_AdvancedReportItemStamp, MAY_APNCode=@MAY_APNCode, MAY_IsDueWindow=@MAY_IsDueWindow, MAY_DueWindowType=@MAY_DueWindowType, MAY_DueWindowValue=@MAY_DueWindowValue WHERE MAY_ItemStamp=@MAY_ItemStamp"
                        With New SqlClient.SqlCommand(SQLString, SqlConn)
                            .Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)
                            .Parameters.AddWithValue("@MAY_Count", _Count)
                            .Parameters.AddWithValue("@MAY_LayoutCodeName", _LayoutCodeName)
                            .Parameters.AddWithValue("@MAY_LayoutTitle", _LayoutTitle)
                            .Parameters.AddWithValue("@MAY_Description", _Description)
                            .Parameters.AddWithValue("@MAY_Department", _Department)
                            .Parameters.AddWithValue("@MAY_Incharged", _Incharged)
                            .Parameters.AddWithValue("@MAY_PeriodType", _PeriodType)
                            .Parameters.AddWithValue("@MAY_Period", _Period)
                            .Parameters.AddWithValue("@MAY_RunHoursAlert", _RunHoursAlert)
                            .Parameters.AddWithValue("@MAY_AdvancedReportItemStamp", _AdvancedReportItemStamp)
                            .Parameters.AddWithValue("@MAY_APNCode", _APNCode)
                            .Parameters.AddWithValue("@MAY_IsDueWindow", _IsDueWindow)
                            .Parameters.AddWithValue("@MAY_DueWindowType", _DueWindowType)
                            .Parameters.AddWithValue("@MAY_DueWindowValue", _DueWindowValue)
                            Dim Result As Integer = .ExecuteNonQuery
                            .Connection.Close()

                            ' Insert Export
                            Dim NewExportLogger As New clsExportLogger("_clsExMAJobLayout", _ItemStamp, "E", IXNOVO.frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                            ' Export entry with operation letter "E" for this stamp.
                            NewExportLogger.UpdateNewEntry(IsFromExport)

                            If Not Old Is Nothing Then
                                ' Count, IsDeleted and the due-window fields are saved but not
                                ' compared; each field below that differs adds its own entry, so
                                ' editing three of them makes three entries.
                                If _LayoutCodeName <> Old.LayoutCodeName Then
                                    Dim NewLogItem As New clsMALogItemItem(_ItemStamp, "Layout", _LayoutCodeName, _LayoutTitle, "Edit", "Layout number", Old.LayoutCodeName, _LayoutCodeName, IXNOVO.frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                                    NewLogItem.UpdateNew(False, "")
                                End If

                                If _LayoutTitle <> Old.LayoutTitle Then
                                    ' Unlike the other entries, this one carries the old title as
                                    ' the item title, with old and new titles as the change
                                    ' values.
                                    Dim NewLogItem As New clsMALogItemItem(_ItemStamp, "Layout", _LayoutCodeName, Old.LayoutTitle, "Edit", "Layout title", Old.LayoutTitle, _LayoutTitle, IXNOVO.frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                                    NewLogItem.UpdateNew(False, "")
                                End If

                                If _Description <> Old.Description Then
                                    Dim NewLogItem As New clsMALogItemItem(_ItemStamp, "Layout", _LayoutCodeName, _LayoutTitle, "Edit", "Description", Old.Description, _Description, IXNOVO.frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                                    NewLogItem.UpdateNew(False, "")
                                End If

                                If _Department <> Old.Department Then
                                    Dim NewLogItem As New clsMALogItemItem(_ItemStamp, "Layout", _LayoutCodeName, _LayoutTitle, "Edit", "Department", Old.Department, _Department, IXNOVO.frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                                    NewLogItem.UpdateNew(False, "")
                                End If

                                If _Incharged <> Old.Incharged Then
                                    Dim NewLogItem As New clsMALogItemItem(_ItemStamp, "Layout", _LayoutCodeName, _LayoutTitle, "Edit", "Incharged", Old.Incharged, _Incharged, IXNOVO.frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                                    NewLogItem.UpdateNew(False, "")
                                End If

                                ' Period type letters become words for the log; changing "W" to
                                ' "M" logs "Weeks" then "Months". A letter outside the list logs
                                ' as empty text.
                                If _PeriodType <> Old.PeriodType Then
                                    Dim OldPeriodTypeText As String = ""
                                    Dim NewPeriodTypeText As String = ""

                                    Select Case Old.PeriodType
                                        Case "H" : OldPeriodTypeText = "Hours"
                                        Case "D" : OldPeriodTypeText = "Days"
                                        Case "W" : OldPeriodTypeText = "Weeks"
                                        Case "M" : OldPeriodTypeText = "Months"
                                        Case "Y" : OldPeriodTypeText = "Years"
                                    End Select

                                    Select Case _PeriodType
                                        Case "H" : NewPeriodTypeText = "Hours"
                                        Case "D" : NewPeriodTypeText = "Days"
                                        Case "W" : NewPeriodTypeText = "Weeks"
                                        Case "M" : NewPeriodTypeText = "Months"
                                        Case "Y" : NewPeriodTypeText = "Years"
                                    End Select

                                    Dim NewLogItem As New clsMALogItemItem(_ItemStamp, "Layout", _LayoutCodeName, _LayoutTitle, "Edit", "Period type", OldPeriodTypeText, NewPeriodTypeText, IXNOVO.frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                                    NewLogItem.UpdateNew(False, "")
                                End If

                                ' Logs number and unit together: a period going from 6 to 12 with
                                ' type "M" logs "6 Months" then "12 Months". A change of only the
                                ' unit is logged by the period type block above, not here.
                                If _Period <> Old.Period Then
                                    Dim OldPeriodTypeText As String = ""
                                    Dim NewPeriodTypeText As String = ""

                                    Select Case Old.PeriodType
                                        Case "H" : OldPeriodTypeText = "Hours"
                                        Case "D" : OldPeriodTypeText = "Days"
                                        Case "W" : OldPeriodTypeText = "Weeks"
                                        Case "M" : OldPeriodTypeText = "Months"
                                        Case "Y" : OldPeriodTypeText = "Years"
                                    End Select

                                    Select Case _PeriodType
                                        Case "H" : NewPeriodTypeText = "Hours"
                                        Case "D" : NewPeriodTypeText = "Days"
                                        Case "W" : NewPeriodTypeText = "Weeks"
                                        Case "M" : NewPeriodTypeText = "Months"
                                        Case "Y" : NewPeriodTypeText = "Years"
                                    End Select

                                    Dim NewLogItem As New clsMALogItemItem(_ItemStamp, "Layout", _LayoutCodeName, _LayoutTitle, "Edit", "Period", Old.Period.ToString + " " + OldPeriodTypeText, _Period.ToString + " " + NewPeriodTypeText, IXNOVO.frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                                    NewLogItem.UpdateNew(False, "")
                                End If

                                If _RunHoursAlert <> Old.RunHoursAlert Then
                                    Dim NewLogItem As New clsMALogItemItem(_ItemStamp, "Layout", _LayoutCodeName, _LayoutTitle, "Edit", "Run hours alert", Old.RunHoursAlert.ToString, _RunHoursAlert.ToString, IXNOVO.frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                                    NewLogItem.UpdateNew(False, "")
                                End If

                                ' Compares the stamps but logs the titles, so the logged new title
                                ' is whatever _AdvancedReportTitle holds at save time, as last set
                                ' by GetAdvancedReportDataByTitle or
                                ' GetAdvancedReportDataByItemStamp.
                                If _AdvancedReportItemStamp <> Old.AdvancedReportItemStamp Then
                                    Dim NewLogItem As New clsMALogItemItem(_ItemStamp, "Layout", _LayoutCodeName, _LayoutTitle, "Edit", "Advanced report", Old.AdvancedReportTitle, _AdvancedReportTitle, IXNOVO.frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                                    NewLogItem.UpdateNew(False, "")
                                End If

                                If _APNCode <> Old.APNCode Then
                                    Dim NewLogItem As New clsMALogItemItem(_ItemStamp, "Layout", _LayoutCodeName, _LayoutTitle, "Edit", "APN code", Old.APNCode, _APNCode, IXNOVO.frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                                    NewLogItem.UpdateNew(False, "")
                                End If

                            End If

                            ' Rows affected by the UPDATE, normally 1; the log entries above do
                            ' not change it.
                            Return Result
                        End With
                    Else
                        .Connection.Close()
                        ' No row has this stamp, so nothing is written or logged.
                        Return -2
                    End If
                Catch ex As Exception
                    ' After a caught exception no Return runs, and the function returns 0.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End With
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Runs the same UPDATE as UpdateEdit but makes no snapshot, export entry or change-log entry;
    ''' return codes match: rows affected, -2, -4, or 0 after a caught exception.
    ''' </summary>
    Public Function UpdateEditNoExport(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim SqlConn As New SqlClient.SqlConnection(_ConnectionString)
            Dim SQLString As String = "SELECT * FROM MALayouts WHERE MAY_ItemStamp=@MAY_ItemStamp"
            With New SqlClient.SqlCommand(SQLString, SqlConn)
                .Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)

                Try
                    .Connection.Open()
                    Dim Reader As SqlClient.SqlDataReader = .ExecuteReader
                    If Reader.Read Then
                        Reader.Close()

                        SQLString = "UPDATE MALayouts SET MAY_ItemStamp=@MAY_ItemStamp, MAY_Count=@MAY_Count, MAY_LayoutCodeName=@MAY_LayoutCodeName, MAY_LayoutTitle=@MAY_LayoutTitle, MAY_Description=@MAY_Description, MAY_Department=@MAY_Department, MAY_Incharged=@MAY_Incharged, MAY_PeriodType=@MAY_PeriodType, MAY_Period=@MAY_Period, MAY_RunHoursAlert=@MAY_RunHoursAlert, MAY_AdvancedReportItemStamp=@MAY_AdvancedReportItemStamp, MAY_APNCode=@MAY_APNCode, MAY_IsDueWindow=@MAY_IsDueWindow, MAY_DueWindowType=@MAY_DueWindowType, MAY_DueWindowValue=@MAY_DueWindowValue WHERE MAY_ItemStamp=@MAY_ItemStamp"
                        With New SqlClient.SqlCommand(SQLString, SqlConn)
                            .Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)
                            .Parameters.AddWithValue("@MAY_Count", _Count)
                            .Parameters.AddWithValue("@MAY_LayoutCodeName", _LayoutCodeName)
                            .Parameters.AddWithValue("@MAY_LayoutTitle", _LayoutTitle)
                            .Parameters.AddWithValue("@MAY_Description", _Description)
                            .Parameters.AddWithValue("@MAY_Department", _Department)
                            .Parameters.AddWithValue("@MAY_Incharged", _Incharged)
                            .Parameters.AddWithValue("@MAY_PeriodType", _PeriodType)
                            .Parameters.AddWithValue("@MAY_Period", _Period)
                            .Parameters.AddWithValue("@MAY_RunHoursAlert", _RunHoursAlert)
                            .Parameters.AddWithValue("@MAY_AdvancedReportItemStamp", _AdvancedReportItemStamp)
                            .Parameters.AddWithValue("@MAY_APNCode", _APNCode)
                            .Parameters.AddWithValue("@MAY_IsDueWindow", _IsDueWindow)
                            .Parameters.AddWithValue("@MAY_DueWindowType", _DueWindowType)
                            .Parameters.AddWithValue("@MAY_DueWindowValue", _DueWindowValue)
                            Dim Result As Integer = .ExecuteNonQuery
                            .Connection.Close()

                            Return Result
                        End With

                    Else
                        .Connection.Close()
                        Return -2
                    End If
                Catch ex As Exception
                    ' The caption names the method instead of "Info", which sets this message box
                    ' apart from the others in the class.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAJobLayout_UpdateEditNoExport", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End With
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft delete: sets MAY_IsDeleted to True on the row with this stamp and leaves the row in
    ''' place. Returns rows affected, -3 when no row has this stamp, -4 without a connection string,
    ''' or 0 after a caught exception.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim SqlConn As New SqlClient.SqlConnection(_ConnectionString)
            Dim SQLString As String = "SELECT * FROM MALayouts WHERE MAY_ItemStamp=@MAY_ItemStamp"
            With New SqlClient.SqlCommand(SQLString, SqlConn)
                .Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)

                Try
                    .Connection.Open()
                    Dim Reader As SqlClient.SqlDataReader = .ExecuteReader
                    If Reader.Read Then
                        Reader.Close()

                        SQLString = "UPDATE MALayouts SET MAY_IsDeleted=@MAY_IsDeleted WHERE MAY_ItemStamp=@MAY_ItemStamp"
                        With New SqlClient.SqlCommand(SQLString, SqlConn)
                            ' The in-memory flag is set before binding so the parameter carries
                            ' True; it changes only after the row is known to exist.
                            _IsDeleted = True
                            .Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)
                            .Parameters.AddWithValue("@MAY_IsDeleted", _IsDeleted)
                            Dim Result As Integer = .ExecuteNonQuery
                            .Connection.Close()

                            ' Insert Export
                            Dim NewExportLogger As New clsExportLogger("_clsExMAJobLayout", _ItemStamp, "D", IXNOVO.frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                            ' Export entry with operation letter "D", followed by one "Delete" log
                            ' entry.
                            NewExportLogger.UpdateNewEntry(IsFromExport)

                            Dim NewLogItem As New clsMALogItemItem(_ItemStamp, "Layout", _LayoutCodeName, _LayoutTitle, "Delete", "", "", "", IXNOVO.frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            NewLogItem.UpdateNew(False, "")

                            Return Result
                        End With
                    Else
                        .Connection.Close()
                        ' -3 marks a missing row on delete, where the edit methods return -2.
                        Return -3
                    End If
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End With
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Turns a job type name into its letter, sets _Count to the next free number in the range and
    ''' builds the code name from both. With "Overhaul", range 1000 to 9999 and a stored maximum of
    ''' 1203, _Count becomes 1204 and the code name is "O " followed by NumExtender("1204", 4).
    ''' </summary>
    Public Sub SetJobLayoutNumberByJobTypeName(ByVal JobType As String, ByVal Offset As Integer, ByVal MaxValue As Integer)
        Dim JobTypeLetter As String = "-"

        ' Names are matched exactly; an unknown name, including the empty string the load paths
        ' pass, gives "-", which IsNumberValid reports as an unspecified job type.
        Select Case JobType
            Case "Automation" : JobTypeLetter = "A"
            Case "Checking" : JobTypeLetter = "C"
            Case "Inspection" : JobTypeLetter = "I"
            Case "Megatest" : JobTypeLetter = "M"
            Case "Overhaul" : JobTypeLetter = "O"
            Case "Renewal" : JobTypeLetter = "R"
            Case "Training" : JobTypeLetter = "T"
            Case "Survey" : JobTypeLetter = "S"
            Case Else : JobTypeLetter = "-"
        End Select

        ' The range comes from the caller; the type letter has no effect on which counts are
        ' searched.
        _Count = funSetJobLayoutCount(Offset, MaxValue)
        _LayoutCodeName = JobTypeLetter + " " + modCom.NumExtender(_Count.ToString, 4)
    End Sub

    ''' <summary>
    ''' Same numbering as by name, but the letter is used as given; a string that is not exactly one
    ''' character leaves both count and code name unchanged. Any single character passes, not only
    ''' the letters in the name list.
    ''' </summary>
    Public Sub SetJobLayoutNumberByJobTypeLetter(ByVal JobTypeLetter As String, ByVal Offset As Integer, ByVal MaxValue As Integer)
        If JobTypeLetter.Length = 1 Then
            _Count = funSetJobLayoutCount(Offset, MaxValue)
            _LayoutCodeName = JobTypeLetter + " " + modCom.NumExtender(_Count.ToString, 4)
        End If
    End Sub

    ''' <summary>
    ''' Returns the next layout number in [Offset, MaxValue]: the highest stored MAY_Count in that
    ''' range plus one, Offset + 1 when the range is empty, 0 without a connection string, and 1
    ''' after a caught exception. The query filters neither by type letter nor by MAY_IsDeleted, so
    ''' all letters and soft-deleted rows share one range.
    ''' </summary>
    Private Function funSetJobLayoutCount(ByVal Offset As Integer, ByVal MaxValue As Integer) As Integer
        Dim MaxCount As Integer = 1

        If _ConnectionString <> "" Then
            Dim SqlConn As New SqlClient.SqlConnection(_ConnectionString)
            ' BETWEEN is inclusive; with stored counts 5, 12 and 1500 and range 0 to 999, the
            ' maximum is 12 and the result 13. When the stored maximum equals MaxValue, say 9999,
            ' the result is MaxValue + 1, here 10000, which lies outside the range.
            Dim SQLString As String = "SELECT MAX(MAY_Count) AS JobLayoutCount FROM MALayouts WHERE MAY_Count BETWEEN @Offset AND @MaxValue"
            With New SqlClient.SqlCommand(SQLString, SqlConn)
                .Parameters.AddWithValue("@Offset", Offset)
                .Parameters.AddWithValue("@MaxValue", MaxValue)

                Try
                    .Connection.Open()
                    Dim Reader As SqlClient.SqlDataReader = .ExecuteReader

                    If Reader.Read Then
                        If Reader.Item("JobLayoutCount") Is DBNull.Value Then
                            ' No count in range makes MAX return NULL, so numbering starts at
                            ' Offset + 1: 1001 for 1000 to 9999, or 1 for 0 to 999.
                            MaxCount = Offset + 1
                        Else
                            MaxCount = CInt(Reader.Item("JobLayoutCount")) + 1
                        End If
                    Else
                        ' Fallback when the reader yields no row at all.
                        MaxCount = 1
                    End If

                    Reader.Close()
                    .Connection.Close()
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End With
        Else
            ' Without a connection string the result is 0, which IsNumberValid compares against
            ' _Count.
            MaxCount = 0
        End If

        Return MaxCount
    End Function

    ''' <summary>
    ''' Returns the problems found, each preceded by a line feed, so an empty string means the code
    ''' name passed every check and a non-empty result starts with vbLf.
    ''' </summary>
    Public Function IsNumberValid(ByVal Offset As Integer, ByVal MaxValue As Integer) As String
        Dim Comment As String = ""

        If _LayoutCodeName <> "" Then
            ' A code name starting with "-" came from an unknown job type name.
            If _LayoutCodeName.Substring(0, 1) = "-" Then
                Comment = Comment + vbLf + "Job type not specified."
            End If

            ' The count must equal exactly the number funSetJobLayoutCount would issue now: with a
            ' stored maximum of 1041 only 1042 passes, and both 1040 and 1050 are flagged. Without
            ' a connection string the call returns 0, so any nonzero count is flagged too.
            If funSetJobLayoutCount(Offset, MaxValue) <> _Count Then
                Comment = Comment + vbLf + "Invalid job layout number part. Number exists."
            End If

            If _ConnectionString <> "" Then
                Dim SqlConn As New SqlClient.SqlConnection(_ConnectionString)
                ' Any stored row with the same code name fails the check, including soft-deleted
                ' rows and this record's own row once it has been saved.
                Dim SQLString As String = "SELECT MAY_LayoutCodeName FROM MALayouts WHERE MAY_LayoutCodeName=@MAY_LayoutCodeName"
                With New SqlClient.SqlCommand(SQLString, SqlConn)
                    .Parameters.AddWithValue("@MAY_LayoutCodeName", _LayoutCodeName)

                    Try
                        .Connection.Open()
                        Dim Reader As SqlClient.SqlDataReader = .ExecuteReader
                        If Reader.Read Then
                            Comment = Comment + vbLf + "Invalid job layout number. Number exists."
                        End If
                        Reader.Close()
                        .Connection.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End With
            Else
                ' Without a connection string the duplicate check is skipped and this message is
                ' added instead.
                Comment = Comment + vbLf + "Connection string error"
            End If
        Else
            ' An empty code name skips all the other checks.
            Comment = Comment + vbLf + "Job layout number not specified"
        End If

        Return Comment
    End Function

    ''' <summary>
    ''' Sets the advanced report link from a title: the first MAAdvancedReports row with that title
    ''' supplies stamp and file. With no match the stamp and file are cleared while the given title
    ''' stays in _AdvancedReportTitle; with an empty title, stamp and file are cleared and the title
    ''' field keeps its old value.
    ''' </summary>
    Public Sub GetAdvancedReportDataByTitle(ByVal AdvancedReportTitle As String)
        If AdvancedReportTitle <> "" Then
            _AdvancedReportTitle = AdvancedReportTitle

            If _ConnectionString <> "" Then
                Dim SqlConn As New SqlClient.SqlConnection(_ConnectionString)
                Dim SQLString As String = "SELECT * FROM MAAdvancedReports WHERE MAD_AdvancedReportTitle=@MAD_AdvancedReportTitle"
                With New SqlClient.SqlCommand(SQLString, SqlConn)
                    .Parameters.AddWithValue("@MAD_AdvancedReportTitle", _AdvancedReportTitle)

                    Try
                        .Connection.Open()

                        Dim Reader As SqlClient.SqlDataReader = .ExecuteReader
                        If Reader.Read Then
                            If Reader.Item("MAD_ItemStamp") Is DBNull.Value Then : _AdvancedReportItemStamp = "" : Else : _AdvancedReportItemStamp = Reader.Item("MAD_ItemStamp").ToString : End If
                            If Reader.Item("MAD_AdvancedReportFile") Is DBNull.Value Then : _AdvancedReportFile = "" : Else : _AdvancedReportFile = Reader.Item("MAD_AdvancedReportFile").ToString : End If

                            Reader.Close()
                        Else
                            Reader.Close()
                            .Connection.Close()

                            _AdvancedReportItemStamp = ""
                            _AdvancedReportFile = ""
                        End If
                        ' Closing a SqlConnection that is already closed has no effect, so this
                        ' line also runs harmlessly after the close in the no-match branch.
                        .Connection.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End With
            End If
        Else
            _AdvancedReportItemStamp = ""
            _AdvancedReportFile = ""
        End If
    End Sub

    ''' <summary>
    ''' Reverse lookup run after every load: reads title and file of the report linked by
    ''' _AdvancedReportItemStamp. An empty stamp or a missing report clears both, and the stamp
    ''' itself is never changed here.
    ''' </summary>
    Public Sub GetAdvancedReportDataByItemStamp()
        If _AdvancedReportItemStamp <> "" Then

            If _ConnectionString <> "" Then
                Dim SqlConn As New SqlClient.SqlConnection(_ConnectionString)
                Dim SQLString As String = "SELECT * FROM MAAdvancedReports WHERE MAD_ItemStamp=@MAD_ItemStamp"
                With New SqlClient.SqlCommand(SQLString, SqlConn)
                    .Parameters.AddWithValue("@MAD_ItemStamp", _AdvancedReportItemStamp)

                    Try
                        .Connection.Open()

                        Dim Reader As SqlClient.SqlDataReader = .ExecuteReader
                        If Reader.Read Then
                            If Reader.Item("MAD_AdvancedReportTitle") Is DBNull.Value Then : _AdvancedReportTitle = "" : Else : _AdvancedReportTitle = Reader.Item("MAD_AdvancedReportTitle").ToString : End If
                            If Reader.Item("MAD_AdvancedReportFile") Is DBNull.Value Then : _AdvancedReportFile = "" : Else : _AdvancedReportFile = Reader.Item("MAD_AdvancedReportFile").ToString : End If

                            Reader.Close()
                        Else
                            Reader.Close()
                            .Connection.Close()

                            _AdvancedReportTitle = ""
                            _AdvancedReportFile = ""
                        End If
                        .Connection.Close()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End With
            End If
        Else
            ' Empty stamp: no query runs; title and file become empty.
            _AdvancedReportTitle = ""
            _AdvancedReportFile = ""
        End If
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Set by the first Dispose call; no other member reads it.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing is released here; the class keeps no open connection between calls, since each
        ' method creates its own SqlConnection.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Calling Dispose only sets disposedValue, and the object remains usable afterwards because no
    ''' method checks that flag.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
