''' <summary>
''' Carries one MALayouts row into the vessel database. Each Update method writes one entry to
''' ExportLogger and returns a result code: 0 or more is the number of rows affected, -1 means the
''' code name already exists, -2 means there is no row to edit, -3 means there is no row to delete,
''' and -4 means there is no connection string. If an exception is caught, a message box is shown,
''' an "Err" entry is written, and the Integer default 0 is returned.
''' </summary>
Public Class _clsExMAJobLayout
    Implements IDisposable
#Region "Members"
    ''' <summary>
    ''' Stamp passed to the constructor. The ExportLogger field is built from the constructor's
    ''' argument, so changing this value later does not change the stamp ExportLogger already holds.
    ''' </summary>
    Private _ExportLoggerItemStamp As String
    ''' <summary>
    ''' Key of the MALayouts row. The loading constructor, UpdateEdit and UpdateDelete find the row
    ''' by MAY_ItemStamp = this value, and UpdateNew inserts it into MAY_ItemStamp. New objects get
    ''' a fresh GUID string here.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' Only the insert in UpdateNew writes this to MAY_IsDeleted. UpdateEdit leaves that column
    ''' alone, and UpdateDelete always writes True whatever this field holds.
    ''' </summary>
    Private _IsDeleted As Boolean
    Private _Count As Integer
    ''' <summary>
    ''' UpdateNew checks for duplicates by this value, not by the item stamp. Two objects with
    ''' different stamps but the same code name cannot both be inserted; the second gets -1.
    ''' </summary>
    Private _LayoutCodeName As String
    Private _LayoutTitle As String
    Private _Description As String
    Private _Department As String
    Private _Incharged As String
    Private _PeriodType As String
    Private _Period As Integer
    ''' <summary>
    ''' Starts at 95 on a new object or when no row matches, but a database NULL loads as 0.
    ''' </summary>
    Private _RunHoursAlert As Integer
    Private _AdvancedReportItemStamp As String
    Private _APNCode As String
    Private _IsDueWindow As Boolean
    Private _DueWindowType As String
    ''' <summary>
    ''' Starts at 1 on a new object, and a database NULL also loads as 1.
    ''' </summary>
    Private _DueWindowValue As Integer
    ''' <summary>
    ''' Used by the loading constructor and all three Update methods. When it is empty, each Update
    ''' method returns -4 before touching the database.
    ''' </summary>
    Private _ConnectionString As String
    ''' <summary>
    ''' Built in each constructor from the stamp and connection string passed in. Each Update method
    ''' sets Synchronized and SyncFileName, plus SyncError when it fails, before calling
    ''' UpdateEditEntry(False).
    ''' </summary>
    Public ExportLogger As clsExportLogger
#End Region
#Region "Properties"
    Public Property ExportLoggerItemStamp As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property
    ''' <summary>
    ''' Assigning a different stamp makes UpdateEdit and UpdateDelete act on that row instead. It
    ''' also sets the stamp the next UpdateNew inserts.
    ''' </summary>
    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property
    Public Property Count As Integer
        Get
            Return _Count
        End Get
        Set(value As Integer)
            _Count = value
        End Set
    End Property
    Public Property LayoutCodeName As String
        Get
            Return _LayoutCodeName
        End Get
        Set(value As String)
            _LayoutCodeName = value
        End Set
    End Property
    Public Property LayoutTitle As String
        Get
            Return _LayoutTitle
        End Get
        Set(value As String)
            _LayoutTitle = value
        End Set
    End Property
    Public Property Description As String
        Get
            Return _Description
        End Get
        Set(value As String)
            _Description = value
        End Set
    End Property
    Public Property Department As String
        Get
            Return _Department
        End Get
        Set(value As String)
            _Department = value
        End Set
    End Property
    Public Property Incharged As String
        Get
            Return _Incharged
        End Get
        Set(value As String)
            _Incharged = value
        End Set
    End Property
    Public Property PeriodType As String
        Get
            Return _PeriodType
        End Get
        Set(value As String)
            _PeriodType = value
        End Set
    End Property
    Public Property Period As Integer
        Get
            Return _Period
        End Get
        Set(value As Integer)
            _Period = value
        End Set
    End Property
    Public Property RunHoursAlert As Integer
        Get
            Return _RunHoursAlert
        End Get
        Set(value As Integer)
            _RunHoursAlert = value
        End Set
    End Property
    Public Property AdvancedReportItemStamp As String
        Get
            Return _AdvancedReportItemStamp
        End Get
        Set(value As String)
            _AdvancedReportItemStamp = value
        End Set
    End Property
    Public Property APNCode As String
        Get
            Return _APNCode
        End Get
        Set(value As String)
            _APNCode = value
        End Set
    End Property
    Public Property IsDueWindow As Boolean
        Get
            Return _IsDueWindow
        End Get
        Set(value As Boolean)
            _IsDueWindow = value
        End Set
    End Property
    Public Property DueWindowType As String
        Get
            Return _DueWindowType
        End Get
        Set(value As String)
            _DueWindowType = value
        End Set
    End Property
    Public Property DueWindowValue As Integer
        Get
            Return _DueWindowValue
        End Get
        Set(value As Integer)
            _DueWindowValue = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this changes the database the Update methods use. ExportLogger keeps the connection
    ''' string it was given at construction.
    ''' </summary>
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property
#End Region
#Region "Constructor"
    ''' <summary>
    ''' Makes an unsaved object with a new GUID stamp and default values, ready for UpdateNew.
    ''' Nothing is read from the database here.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' Guid.ToString gives the hyphenated 36-character form. It is practically unique, so
        ' UpdateNew inserts the row under a stamp no other object is expected to share.
        _ItemStamp = System.Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString

        _IsDeleted = False
        _Count = 0
        _LayoutCodeName = ""
        _LayoutTitle = ""
        _Description = ""
        _Department = ""
        _Incharged = ""
        _PeriodType = ""
        _Period = 0
        ' These defaults (empty strings, 0, False, RunHoursAlert 95, DueWindowValue 1) appear
        ' three times: here, in the empty-stamp branch and in the no-row branch of the other
        ' constructor. A change to one must be copied to the others.
        _RunHoursAlert = 95
        _AdvancedReportItemStamp = ""
        _APNCode = ""
        _IsDueWindow = False
        _DueWindowType = ""
        _DueWindowValue = 1
    End Sub
    ''' <summary>
    ''' Loads the row whose MAY_ItemStamp equals ItemStamp. An empty ItemStamp instead gives a new
    ''' object with a fresh GUID, the same as the two-argument constructor.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' With a stamp but an empty connection string, only the stamps and the connection
            ' string are set. Every other field keeps its type default (Nothing for strings, 0,
            ' False), not the "" / 95 / 1 defaults used in the other branches.
            If _ConnectionString <> "" Then
                Dim ConnectionString As String = _ConnectionString
                Dim VesselConnection As New SqlClient.SqlConnection(ConnectionString)
                Dim DBCommand As String
                ' The lookup is parameterised, so the stamp value never becomes part of the SQL
                ' text.
                DBCommand = "SELECT * FROM MALayouts WHERE MAY_ItemStamp=@MAY_ItemStamp"
                Dim VesselCommand As New SqlClient.SqlCommand(DBCommand, VesselConnection)
                VesselCommand.Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)
                Try
                    ' If Open or a read throws, the object is still created. Fields assigned
                    ' before the failure keep their loaded values, and the rest keep their type
                    ' defaults.
                    VesselConnection.Open()

                    Dim VesselReader As SqlClient.SqlDataReader = VesselCommand.ExecuteReader
                    ' Only the first matching row is used. If several rows share the stamp, the
                    ' others are ignored.
                    If VesselReader.Read Then
                        ' Each column is checked for DBNull before it is converted, because CBool
                        ' or CInt on DBNull.Value throws InvalidCastException. Strings become ""
                        ' and numbers and flags get the defaults shown.
                        If VesselReader.Item("MAY_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(VesselReader.Item("MAY_IsDeleted"))
                        End If

                        If VesselReader.Item("MAY_Count") Is DBNull.Value Then
                            _Count = 0
                        Else
                            _Count = CInt(VesselReader.Item("MAY_Count"))
                        End If

                        If VesselReader.Item("MAY_LayoutCodeName") Is DBNull.Value Then
                            _LayoutCodeName = ""
                        Else
                            _LayoutCodeName = VesselReader.Item("MAY_LayoutCodeName").ToString
                        End If

                        If VesselReader.Item("MAY_LayoutTitle") Is DBNull.Value Then
                            _LayoutTitle = ""
                        Else
                            _LayoutTitle = VesselReader.Item("MAY_LayoutTitle").ToString
                        End If

                        If VesselReader.Item("MAY_Description") Is DBNull.Value Then
                            _Description = ""
                        Else
                            _Description = VesselReader.Item("MAY_Description").ToString
                        End If

                        If VesselReader.Item("MAY_Department") Is DBNull.Value Then
                            _Department = ""
                        Else
                            _Department = VesselReader.Item("MAY_Department").ToString
                        End If

                        If VesselReader.Item("MAY_Incharged") Is DBNull.Value Then
                            _Incharged = ""
                        Else
                            _Incharged = VesselReader.Item("MAY_Incharged").ToString
                        End If

                        If VesselReader.Item("MAY_PeriodType") Is DBNull.Value Then
                            _PeriodType = ""
                        Else
                            _PeriodType = VesselReader.Item("MAY_PeriodType").ToString
                        End If

                        If VesselReader.Item("MAY_Period") Is DBNull.Value Then
                            _Period = 0
                        Else
                            _Period = CInt(VesselReader.Item("MAY_Period"))
                        End If

                        ' A NULL here loads as 0, unlike the 95 set when no row matches at all.
                        If VesselReader.Item("MAY_RunHoursAlert") Is DBNull.Value Then
                            _RunHoursAlert = 0
                        Else
                            _RunHoursAlert = CInt(VesselReader.Item("MAY_RunHoursAlert"))
                        End If

                        If VesselReader.Item("MAY_AdvancedReportItemStamp") Is DBNull.Value Then
                            _AdvancedReportItemStamp = ""
                        Else
                            _AdvancedReportItemStamp = VesselReader.Item("MAY_AdvancedReportItemStamp").ToString
                        End If

                        If VesselReader.Item("MAY_APNCode") Is DBNull.Value Then
                            _APNCode = ""
                        Else
                            _APNCode = VesselReader.Item("MAY_APNCode").ToString
                        End If

                        If VesselReader.Item("MAY_IsDueWindow") Is DBNull.Value Then
                            _IsDueWindow = False
                        Else
                            _IsDueWindow = CBool(VesselReader.Item("MAY_IsDueWindow"))
                        End If

                        If VesselReader.Item("MAY_DueWindowType") Is DBNull.Value Then
                            _DueWindowType = ""
                        Else
                            _DueWindowType = VesselReader.Item("MAY_DueWindowType").ToString
                        End If

                        ' A NULL maps to 1, the same default a new object gets.
                        If VesselReader.Item("MAY_DueWindowValue") Is DBNull.Value Then
                            _DueWindowValue = 1
                        Else
                            _DueWindowValue = CInt(VesselReader.Item("MAY_DueWindowValue"))
                        End If
                    Else
                        ' No row has this stamp, so the object takes new-object defaults but keeps
                        ' the given stamp. UpdateNew would insert it under that stamp, while
                        ' UpdateEdit would return -2 and UpdateDelete -3.
                        _ConnectionString = VesselConnectionString
                        _IsDeleted = False
                        _Count = 0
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
                    End If

                    ' The Finally block closes the connection a second time. SqlConnection.Close
                    ' may be called on a closed connection without error.
                    VesselReader.Close()
                    VesselConnection.Close()
                Catch ex As Exception
                    ' The error is shown to the user and not rethrown. A caller cannot tell from
                    ' the returned object whether the load succeeded.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAJobLayout_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    VesselConnection.Close()
                End Try
            End If
        Else
            ' Empty stamp: the same setup as the two-argument constructor, with a new GUID and
            ' defaults, and no database read.
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = System.Guid.NewGuid.ToString
            _ConnectionString = VesselConnectionString

            _IsDeleted = False
            _Count = 0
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
        End If
    End Sub
#End Region
#Region "Functions"
    ''' <summary>
    ''' Inserts this object as a new MALayouts row, but only if no row already has its
    ''' LayoutCodeName. The existence check and the insert share one connection.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        If _ConnectionString <> "" Then
            Dim ConnectionString As String = _ConnectionString
            Dim VesselConnection As New SqlClient.SqlConnection(ConnectionString)
            Dim DBCommand As String
            ' The duplicate test is by code name. An empty LayoutCodeName matches any row whose
            ' code name is also empty, so only one such row can be inserted.
            DBCommand = "SELECT * FROM MALayouts WHERE MAY_LayoutCodeName=@MAY_LayoutCodeName"
            Dim VesselCommand As New SqlClient.SqlCommand(DBCommand, VesselConnection)
            VesselCommand.Parameters.AddWithValue("@MAY_LayoutCodeName", _LayoutCodeName)
            Try
                VesselConnection.Open()

                Dim VesselReader As SqlClient.SqlDataReader = VesselCommand.ExecuteReader
                If Not VesselReader.Read Then
                    ' The reader must be closed before the insert runs on the same connection.
                    ' Without multiple active result sets, a SqlConnection allows only one open
                    ' reader, and ExecuteNonQuery would throw.
                    VesselReader.Close()

                    ' The INSERT has no column list, so its 16 values are positional. They must
                    ' match both the number and the order of the MALayouts columns, starting with
                    ' MAY_ItemStamp and ending with MAY_DueWindowValue.
                    DBCommand = "INSERT INTO MALayouts VALUES (@MAY_ItemStamp, @MAY_IsDeleted, @MAY_Count, @MAY_LayoutCodeName, @MAY_LayoutTitle, @MAY_Description, @MAY_Department, @MAY_Incharged, @MAY_PeriodType, @MAY_Period, @MAY_RunHoursAlert, @MAY_AdvancedReportItemStamp, @MAY_APNCode, @MAY_IsDueWindow, @MAY_DueWindowType, @MAY_DueWindowValue)"
                    Dim VesselCommandI As New SqlClient.SqlCommand(DBCommand, VesselConnection)

                    VesselCommandI.Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)
                    ' All current field values go into the new row, including IsDeleted and Count.
                    VesselCommandI.Parameters.AddWithValue("@MAY_IsDeleted", _IsDeleted)
                    VesselCommandI.Parameters.AddWithValue("@MAY_Count", _Count)
                    VesselCommandI.Parameters.AddWithValue("@MAY_LayoutCodeName", _LayoutCodeName)
                    VesselCommandI.Parameters.AddWithValue("@MAY_LayoutTitle", _LayoutTitle)
                    VesselCommandI.Parameters.AddWithValue("@MAY_Description", _Description)
                    VesselCommandI.Parameters.AddWithValue("@MAY_Department", _Department)
                    VesselCommandI.Parameters.AddWithValue("@MAY_Incharged", _Incharged)
                    VesselCommandI.Parameters.AddWithValue("@MAY_PeriodType", _PeriodType)
                    VesselCommandI.Parameters.AddWithValue("@MAY_Period", _Period)
                    VesselCommandI.Parameters.AddWithValue("@MAY_RunHoursAlert", _RunHoursAlert)
                    VesselCommandI.Parameters.AddWithValue("@MAY_AdvancedReportItemStamp", _AdvancedReportItemStamp)
                    VesselCommandI.Parameters.AddWithValue("@MAY_APNCode", _APNCode)
                    VesselCommandI.Parameters.AddWithValue("@MAY_IsDueWindow", _IsDueWindow)
                    VesselCommandI.Parameters.AddWithValue("@MAY_DueWindowType", _DueWindowType)
                    VesselCommandI.Parameters.AddWithValue("@MAY_DueWindowValue", _DueWindowValue)

                    ' The row count from ExecuteNonQuery is what the caller receives on success.
                    Dim RecordsAffected As Integer = VesselCommandI.ExecuteNonQuery
                    ' The vessel connection is closed before the log entry is written. The Finally
                    ' block still runs after the Return below.
                    VesselConnection.Close()

                    ' "Y" marks a successful sync. SyncError is not set on this path, so the
                    ' logger keeps whatever value it already had.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return RecordsAffected
                Else
                    VesselReader.Close()
                    VesselConnection.Close()

                    ExportLogger.Synchronized = "Err"
                    ' The result code is stored as text in SyncError, here "-1", so the log shows
                    ' which check failed.
                    ExportLogger.SyncError = CStr(-1)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -1
                End If
            Catch ex As Exception
                ' After an exception, SyncError holds the exception message rather than a numeric
                ' code. Execution then falls past End Try to the function's default return value.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAJobLayout_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                VesselConnection.Close()
            End Try
        Else
            ' The empty connection string is caught before any SqlConnection is created, so no
            ' database call is attempted.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function
    ''' <summary>
    ''' Overwrites every column except MAY_IsDeleted on the row found by item stamp. The row must
    ''' already exist.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        If _ConnectionString <> "" Then
            Dim ConnectionString As String = _ConnectionString
            Dim VesselConnection As New SqlClient.SqlConnection(ConnectionString)
            Dim DBCommand As String
            ' Existence is checked by item stamp only. Unlike UpdateNew, no code-name lookup is
            ' made, so an edit can set a code name another row already uses.
            DBCommand = "SELECT * FROM MALayouts WHERE MAY_ItemStamp=@MAY_ItemStamp"
            Dim VesselCommand As New SqlClient.SqlCommand(DBCommand, VesselConnection)
            VesselCommand.Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)
            Try
                VesselConnection.Open()

                Dim VesselReader As SqlClient.SqlDataReader = VesselCommand.ExecuteReader
                If VesselReader.Read Then
                    VesselReader.Close()

                    ' MAY_ItemStamp is assigned its own value, and MAY_IsDeleted is not in the SET
                    ' list. An edit therefore never marks a row deleted or restores a deleted one.
                    DBCommand = "UPDATE MALayouts SET MAY_ItemStamp=@MAY_ItemStamp, MAY_Count=@MAY_Count, MAY_LayoutCodeName=@MAY_LayoutCodeName, MAY_LayoutTitle=@MAY_LayoutTitle, MAY_Description=@MAY_Description, MAY_Department=@MAY_Department, MAY_Incharged=@MAY_Incharged, MAY_PeriodType=@MAY_PeriodType, MAY_Period=@MAY_Period, MAY_RunHoursAlert=@MAY_RunHoursAlert, MAY_AdvancedReportItemStamp=@MAY_AdvancedReportItemStamp, MAY_APNCode=@MAY_APNCode, MAY_IsDueWindow=@MAY_IsDueWindow, MAY_DueWindowType=@MAY_DueWindowType, MAY_DueWindowValue=@MAY_DueWindowValue WHERE MAY_ItemStamp=@MAY_ItemStamp"
                    Dim VesselCommandU As New SqlClient.SqlCommand(DBCommand, VesselConnection)

                    VesselCommandU.Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)
                    VesselCommandU.Parameters.AddWithValue("@MAY_Count", _Count)
                    VesselCommandU.Parameters.AddWithValue("@MAY_LayoutCodeName", _LayoutCodeName)
                    VesselCommandU.Parameters.AddWithValue("@MAY_LayoutTitle", _LayoutTitle)
                    VesselCommandU.Parameters.AddWithValue("@MAY_Description", _Description)
                    VesselCommandU.Parameters.AddWithValue("@MAY_Department", _Department)
                    VesselCommandU.Parameters.AddWithValue("@MAY_Incharged", _Incharged)
                    VesselCommandU.Parameters.AddWithValue("@MAY_PeriodType", _PeriodType)
                    VesselCommandU.Parameters.AddWithValue("@MAY_Period", _Period)
                    VesselCommandU.Parameters.AddWithValue("@MAY_RunHoursAlert", _RunHoursAlert)
                    VesselCommandU.Parameters.AddWithValue("@MAY_AdvancedReportItemStamp", _AdvancedReportItemStamp)
                    VesselCommandU.Parameters.AddWithValue("@MAY_APNCode", _APNCode)
                    VesselCommandU.Parameters.AddWithValue("@MAY_IsDueWindow", _IsDueWindow)
                    VesselCommandU.Parameters.AddWithValue("@MAY_DueWindowType", _DueWindowType)
                    VesselCommandU.Parameters.AddWithValue("@MAY_DueWindowValue", _DueWindowValue)

                    ' Every row whose MAY_ItemStamp matches is updated, and their count is
                    ' returned to the caller.
                    Dim RecordsAffected As Integer = VesselCommandU.ExecuteNonQuery
                    VesselConnection.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return RecordsAffected
                Else
                    VesselReader.Close()
                    VesselConnection.Close()

                    ExportLogger.Synchronized = "Err"
                    ' "-2" records that no row had this stamp, so nothing was changed.
                    ExportLogger.SyncError = CStr(-2)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -2
                End If
            Catch ex As Exception
                ' As in UpdateNew, the message box comes before the log entry. A thrown exception
                ' is reported both to the user and in the export log.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAJobLayout_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                VesselConnection.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function
    ''' <summary>
    ''' Soft delete: the row stays in MALayouts, and only MAY_IsDeleted is set to True. Every other
    ''' column keeps its stored value.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        If _ConnectionString <> "" Then
            Dim ConnectionString As String = _ConnectionString
            Dim VesselConnection As New SqlClient.SqlConnection(ConnectionString)
            Dim DBCommand As String
            ' The existence check uses the item stamp, like UpdateEdit. A stamp with no matching
            ' row gives -3 instead of an update that affects 0 rows.
            DBCommand = "SELECT * FROM MALayouts WHERE MAY_ItemStamp=@MAY_ItemStamp"
            Dim VesselCommand As New SqlClient.SqlCommand(DBCommand, VesselConnection)
            VesselCommand.Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)
            Try
                VesselConnection.Open()

                Dim VesselReader As SqlClient.SqlDataReader = VesselCommand.ExecuteReader
                If VesselReader.Read Then
                    VesselReader.Close()

                    DBCommand = "UPDATE MALayouts SET MAY_IsDeleted=@MAY_IsDeleted WHERE MAY_ItemStamp=@MAY_ItemStamp"
                    Dim VesselCommandD As New SqlClient.SqlCommand(DBCommand, VesselConnection)

                    ' The flag is set on the object only after the statement has run, so it
                    ' stays as it was if ExecuteNonQuery throws.
                    VesselCommandD.Parameters.AddWithValue("@MAY_ItemStamp", _ItemStamp)
                    VesselCommandD.Parameters.AddWithValue("@MAY_IsDeleted", True)

                    Dim RecordsAffected As Integer = VesselCommandD.ExecuteNonQuery
                    ' This is set even if ExecuteNonQuery reports 0 rows, as long as it did not
                    ' throw.
                    _IsDeleted = True
                    VesselConnection.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return RecordsAffected
                Else
                    VesselReader.Close()
                    VesselConnection.Close()

                    ExportLogger.Synchronized = "Err"
                    ' "-3" records that no row had this stamp, so nothing was marked deleted.
                    ExportLogger.SyncError = CStr(-3)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -3
                End If
            Catch ex As Exception
                ' If the exception comes from ExecuteNonQuery, _IsDeleted keeps its earlier value,
                ' as the comment above the parameters explains.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAJobLayout_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                VesselConnection.Close()
            End Try
        Else
            ' The same -4 path as the other Update methods. The object's fields, including
            ' _IsDeleted, are left unchanged.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function
#End Region
#Region "IDisposable Support"
    ''' <summary>
    ''' Set on the first Dispose call and kept afterwards. Later calls find it True and do nothing
    ''' more.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ''' <summary>
    ''' No resources are released here, because every method opens and closes its own SqlConnection.
    ''' Only the disposed flag changes, and ExportLogger is not disposed.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Tells the garbage collector not to run a finalizer for this object, since Dispose has
        ' already run.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
