''' <summary>
''' One planned maintenance job, mapped field for field onto a row of MAJobs keyed by MAJ_ItemStamp.
''' Each Update method opens its own connection and records its outcome through ExportLogger against
''' the sync file name it is given.
''' </summary>
Public Class _clsExMAJob
    Implements IDisposable
    ''' <summary>
    ''' Both constructors set this from their first argument and pass the same value to the
    ''' clsExportLogger they create. Setting the property later does not replace ExportLogger, and
    ''' the Update methods write their outcome through that logger object, not through this string.
    ''' </summary>
    Private _ExportLoggerItemStamp As String
    ''' <summary>
    ''' A plain get/set with no checks. Nothing in this class reads the value back after
    ''' construction.
    ''' </summary>
    Public Property ExportLoggerItemStamp() As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property
    ''' <summary>
    ''' Bound as a query parameter in every statement of this class and never concatenated into SQL
    ''' text. It holds either a fresh GUID string or the stamp a caller passed to the loading
    ''' constructor, which is kept verbatim and not checked to be a GUID.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' The key matched by the loading constructor, UpdateEdit and UpdateDelete. Changing it after a
    ''' load points those methods at a different row.
    ''' </summary>
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property
    ''' <summary>
    ''' False on every default path, and a null MAJ_IsDeleted column also loads as False.
    ''' UpdateDelete is the only method here that sets it to True.
    ''' </summary>
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' Written to the table only by the insert in UpdateNew and by UpdateDelete. UpdateEdit leaves
    ''' the stored flag as it is.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property
    ''' <summary>
    ''' IsActive is the only flag whose default is True, both for new jobs and for a null
    ''' MAJ_IsActive column. Every other Boolean field starts as False.
    ''' </summary>
    Private _IsActive As Boolean
    Public Property IsActive() As Boolean
        Get
            Return _IsActive
        End Get
        Set(ByVal value As Boolean)
            _IsActive = value
        End Set
    End Property
    ''' <summary>
    ''' Stored by both UpdateNew and UpdateEdit. Within this class, only the load and the property
    ''' setter change it.
    ''' </summary>
    Private _IsReported As Boolean
    Public Property IsReported() As Boolean
        Get
            Return _IsReported
        End Get
        Set(ByVal value As Boolean)
            _IsReported = value
        End Set
    End Property
    ''' <summary>
    ''' Stored alongside CriticalEquipmentNumber, but nothing here ties the two together. A job can
    ''' carry a number while this flag is False, or the reverse.
    ''' </summary>
    Private _IsCriticalEquipment As Boolean
    Public Property IsCriticalEquipment() As Boolean
        Get
            Return _IsCriticalEquipment
        End Get
        Set(ByVal value As Boolean)
            _IsCriticalEquipment = value
        End Set
    End Property
    ''' <summary>
    ''' Kept next to ConfirmPosition. The class stores both as given and does not require a position
    ''' when this flag is True.
    ''' </summary>
    Private _IsConfirmRequired As Boolean
    Public Property IsConfirmRequired() As Boolean
        Get
            Return _IsConfirmRequired
        End Get
        Set(ByVal value As Boolean)
            _IsConfirmRequired = value
        End Set
    End Property
    ''' <summary>
    ''' Copied to and from MAJ_Count as an Integer with no range check. A stored value outside
    ''' Integer range throws an overflow during the load, which ends in the constructor's Catch.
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
    ''' Example of the duplicate rule: once one job with the default job number "" has been
    ''' inserted, a second new job saved with "" finds that row, and UpdateNew returns -1 without
    ''' inserting.
    ''' </summary>
    Private _JobNumber As String
    ''' <summary>
    ''' UpdateNew checks for duplicates on this value, not on ItemStamp.
    ''' </summary>
    Public Property JobNumber() As String
        Get
            Return _JobNumber
        End Get
        Set(ByVal value As String)
            _JobNumber = value
        End Set
    End Property
    Private _JobTitle As String
    Public Property JobTitle() As String
        Get
            Return _JobTitle
        End Get
        Set(ByVal value As String)
            _JobTitle = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as free text. No code in this class checks it against a list of allowed job types.
    ''' </summary>
    Private _JobType As String
    Public Property JobType() As String
        Get
            Return _JobType
        End Get
        Set(ByVal value As String)
            _JobType = value
        End Set
    End Property
    Private _SurveyNumber As String
    Public Property SurveyNumber() As String
        Get
            Return _SurveyNumber
        End Get
        Set(ByVal value As String)
            _SurveyNumber = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as "" and is stored as given, whatever IsCriticalEquipment holds.
    ''' </summary>
    Private _CriticalEquipmentNumber As String
    Public Property CriticalEquipmentNumber() As String
        Get
            Return _CriticalEquipmentNumber
        End Get
        Set(ByVal value As String)
            _CriticalEquipmentNumber = value
        End Set
    End Property
    ''' <summary>
    ''' Holds a stamp string for a related record. This class stores it without checking that any
    ''' such record exists.
    ''' </summary>
    Private _ComponentItemStamp As String
    Public Property ComponentItemStamp() As String
        Get
            Return _ComponentItemStamp
        End Get
        Set(ByVal value As String)
            _ComponentItemStamp = value
        End Set
    End Property
    ''' <summary>
    ''' Same handling as ComponentItemStamp: "" by default and stored without any lookup.
    ''' </summary>
    Private _LayoutItemStamp As String
    Public Property LayoutItemStamp() As String
        Get
            Return _LayoutItemStamp
        End Get
        Set(ByVal value As String)
            _LayoutItemStamp = value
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
    ''' <summary>
    ''' Free text, defaulting to "", and written unchanged by insert and edit.
    ''' </summary>
    Private _Incharged As String
    Public Property Incharged() As String
        Get
            Return _Incharged
        End Get
        Set(ByVal value As String)
            _Incharged = value
        End Set
    End Property
    Private _ConfirmPosition As String
    Public Property ConfirmPosition() As String
        Get
            Return _ConfirmPosition
        End Get
        Set(ByVal value As String)
            _ConfirmPosition = value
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
    ''' <summary>
    ''' Notes is placed last in the INSERT column list but bound by name like every other parameter.
    ''' </summary>
    Private _Notes As String
    Public Property Notes() As String
        Get
            Return _Notes
        End Get
        Set(ByVal value As String)
            _Notes = value
        End Set
    End Property
    ''' <summary>
    ''' PeriodType and Period are stored as given. Nothing in this class derives DueDate from them,
    ''' so a caller that changes the period must set DueDate itself.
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
    ''' An Integer with no range check. Zero is the default, and a null column also loads as 0.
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
    ''' A Date that can hold a time of day. Defaults from Date.Today carry midnight, while a loaded
    ''' value keeps whatever time was stored.
    ''' </summary>
    Private _DueDate As Date
    Public Property DueDate() As Date
        Get
            Return _DueDate
        End Get
        Set(ByVal value As Date)
            _DueDate = value
        End Set
    End Property
    ''' <summary>
    ''' Run-hour fields are Integers. A null column loads as 0, the same as the new-job default.
    ''' </summary>
    Private _DueRunHours As Integer
    Public Property DueRunHours() As Integer
        Get
            Return _DueRunHours
        End Get
        Set(ByVal value As Integer)
            _DueRunHours = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as given with no sign or range check.
    ''' </summary>
    Private _AdvanceDiffer As Integer
    Public Property AdvanceDiffer() As Integer
        Get
            Return _AdvanceDiffer
        End Get
        Set(ByVal value As Integer)
            _AdvanceDiffer = value
        End Set
    End Property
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
    ''' Starts as "" and round-trips as text through load, insert and edit.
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
    ''' Text field, "" by default. This class does not look up the job it may refer to.
    ''' </summary>
    Private _MultireportMasterJob As String
    Public Property MultireportMasterJob() As String
        Get
            Return _MultireportMasterJob
        End Get
        Set(ByVal value As String)
            _MultireportMasterJob = value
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
    Private _APNUnit As String
    Public Property APNUnit() As String
        Get
            Return _APNUnit
        End Get
        Set(ByVal value As String)
            _APNUnit = value
        End Set
    End Property
    ''' <summary>
    ''' A Single, so AddWithValue sends it as SQL real. On load, a wider floating column value
    ''' narrows to Single precision through late-bound conversion.
    ''' </summary>
    Private _APNRangeL As Single
    Public Property APNRangeL() As Single
        Get
            Return _APNRangeL
        End Get
        Set(ByVal value As Single)
            _APNRangeL = value
        End Set
    End Property
    ''' <summary>
    ''' No code here checks that APNRangeL is not greater than APNRangeH. Both go to the table
    ''' exactly as set.
    ''' </summary>
    Private _APNRangeH As Single
    Public Property APNRangeH() As Single
        Get
            Return _APNRangeH
        End Get
        Set(ByVal value As Single)
            _APNRangeH = value
        End Set
    End Property
    Private _APNLocation As String
    Public Property APNLocation() As String
        Get
            Return _APNLocation
        End Get
        Set(ByVal value As String)
            _APNLocation = value
        End Set
    End Property
    Private _APNNumber As String
    Public Property APNNumber() As String
        Get
            Return _APNNumber
        End Get
        Set(ByVal value As String)
            _APNNumber = value
        End Set
    End Property
    Private _APNFunction As String
    Public Property APNFunction() As String
        Get
            Return _APNFunction
        End Get
        Set(ByVal value As String)
            _APNFunction = value
        End Set
    End Property
    Private _DeviceTitle As String
    Public Property DeviceTitle() As String
        Get
            Return _DeviceTitle
        End Get
        Set(ByVal value As String)
            _DeviceTitle = value
        End Set
    End Property
    ''' <summary>
    ''' DueWindowType, DueWindowValue and DueWindowDate are stored whether this flag is True or
    ''' False. The class never clears them when the window is switched off.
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
    ''' <summary>
    ''' Free text, "" by default. No code here checks it against the window value or date.
    ''' </summary>
    Private _DueWindowType As String
    Public Property DueWindowType() As String
        Get
            Return _DueWindowType
        End Get
        Set(ByVal value As String)
            _DueWindowType = value
        End Set
    End Property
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
    ''' Defaults to Date.Today like DueDate, both for new jobs and for a null column on load.
    ''' </summary>
    Private _DueWindowDate As Date
    Public Property DueWindowDate() As Date
        Get
            Return _DueWindowDate
        End Get
        Set(ByVal value As Date)
            _DueWindowDate = value
        End Set
    End Property
    ''' <summary>
    ''' The seven per-day flags are stored independently of this flag. Turning it off does not reset
    ''' them, and turning it on does not require any day to be set.
    ''' </summary>
    Private _IsWeekDayReportingExempted As Boolean
    Public Property IsWeekDayReportingExempted() As Boolean
        Get
            Return _IsWeekDayReportingExempted
        End Get
        Set(ByVal value As Boolean)
            _IsWeekDayReportingExempted = value
        End Set
    End Property
    ''' <summary>
    ''' Each day flag maps one-to-one to its own MAJ_ column and defaults to False.
    ''' </summary>
    Private _MondayExempted As Boolean
    Public Property MondayExempted() As Boolean
        Get
            Return _MondayExempted
        End Get
        Set(ByVal value As Boolean)
            _MondayExempted = value
        End Set
    End Property
    Private _TuesdayExempted As Boolean
    Public Property TuesdayExempted() As Boolean
        Get
            Return _TuesdayExempted
        End Get
        Set(ByVal value As Boolean)
            _TuesdayExempted = value
        End Set
    End Property
    Private _WednesdayExempted As Boolean
    Public Property WednesdayExempted() As Boolean
        Get
            Return _WednesdayExempted
        End Get
        Set(ByVal value As Boolean)
            _WednesdayExempted = value
        End Set
    End Property
    Private _ThursdayExempted As Boolean
    Public Property ThursdayExempted() As Boolean
        Get
            Return _ThursdayExempted
        End Get
        Set(ByVal value As Boolean)
            _ThursdayExempted = value
        End Set
    End Property
    Private _FridayExempted As Boolean
    Public Property FridayExempted() As Boolean
        Get
            Return _FridayExempted
        End Get
        Set(ByVal value As Boolean)
            _FridayExempted = value
        End Set
    End Property
    Private _SaturdayExempted As Boolean
    Public Property SaturdayExempted() As Boolean
        Get
            Return _SaturdayExempted
        End Get
        Set(ByVal value As Boolean)
            _SaturdayExempted = value
        End Set
    End Property
    Private _SundayExempted As Boolean
    Public Property SundayExempted() As Boolean
        Get
            Return _SundayExempted
        End Get
        Set(ByVal value As Boolean)
            _SundayExempted = value
        End Set
    End Property
    ''' <summary>
    ''' A failed load in the loading constructor sets this to "". Assigning a new connection string
    ''' afterwards re-enables the Update methods on an object whose fields may be only partly
    ''' loaded.
    ''' </summary>
    Private _ConnectionString As String
    ''' <summary>
    ''' When empty or Nothing, every Update method returns -4 and logs the error without opening a
    ''' connection.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ''' <summary>
    ''' A public field assigned by both constructors before any database work. On every path except
    ''' an exception, each Update method sets Synchronized and SyncFileName on it, sets SyncError on
    ''' its error paths, and then calls UpdateEditEntry(False). Replacing the field from outside
    ''' changes which logger object records the outcomes.
    ''' </summary>
    Public ExportLogger As clsExportLogger
#Region "SubNew"
    ''' <summary>
    ''' Starts a new job in memory with a fresh GUID stamp and defaults, without touching the
    ''' database.
    ''' </summary>
    Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)
        ' Built first, from the same connection string the job uses. The logger therefore exists
        ' even when that string is empty and the Update methods take their -4 branch.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' This GUID string becomes MAJ_ItemStamp, which the loading constructor, UpdateEdit and
        ' UpdateDelete match on. It must stay the same once the row is saved.
        _ItemStamp = System.Guid.NewGuid.ToString
        ' No connection is opened here. The string is only kept for the Update methods to use
        ' later.
        _ConnectionString = VesselConnectionString
        _IsDeleted = False
        ' A new job is active, matching the default for a null MAJ_IsActive column on load.
        _IsActive = True
        _IsReported = False
        _IsCriticalEquipment = False
        _IsConfirmRequired = False
        _Count = 0
        ' An empty job number still takes part in UpdateNew's duplicate check.
        _JobNumber = ""
        _JobTitle = ""
        _JobType = "Periodic Maintenance"
        _SurveyNumber = ""
        _CriticalEquipmentNumber = ""
        _ComponentItemStamp = ""
        _LayoutItemStamp = ""
        _Department = ""
        _Incharged = ""
        _ConfirmPosition = ""
        _Description = ""
        _Notes = ""
        _PeriodType = ""
        _Period = 0
        ' The local date at midnight, taken when the object is built rather than when it is saved.
        ' An object kept past midnight saves the earlier date unless DueDate is set again.
        _DueDate = Date.Today
        _DueRunHours = 0
        _AdvanceDiffer = 0
        ' New jobs start with a run-hours alert of 95. A loaded row whose column is null gets 0
        ' instead.
        _RunHoursAlert = 95
        _AdvancedReportItemStamp = ""
        _MultireportMasterJob = ""
        _APNCode = ""
        _APNUnit = ""
        ' Both ends of the APN range start at 0.
        _APNRangeL = 0
        _APNRangeH = 0
        _APNLocation = ""
        _APNNumber = ""
        _APNFunction = ""
        _DeviceTitle = ""
        _IsDueWindow = False
        _DueWindowType = ""
        ' Starts at 1 here and in every other default path, including a null column on load.
        _DueWindowValue = 1
        ' Taken at construction time in the same way as DueDate.
        _DueWindowDate = Date.Today
        _IsWeekDayReportingExempted = False
        _MondayExempted = False
        _TuesdayExempted = False
        _WednesdayExempted = False
        _ThursdayExempted = False
        _FridayExempted = False
        _SaturdayExempted = False
        _SundayExempted = False

    End Sub
    ''' <summary>
    ''' Loads the job stored under ItemStamp from MAJobs. An empty stamp starts a new job, as the
    ''' other constructor does.
    ''' </summary>
    Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String)
        ' The logger is created before the stamp check, so ExportLogger is set on every path
        ' through this constructor.
        Dim clsELog As New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        ' Assigned before the stamp test, so the Update methods can log on every path, including
        ' the empty-stamp branch and a failed load.
        ExportLogger = clsELog
        Dim cnStr, SQLstr As String
        ' In VB, Nothing compares equal to "". A Nothing stamp therefore also takes the new-job
        ' branch and gets a fresh GUID.
        If Not ItemStamp = "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            ' The caller's stamp is kept whether or not a matching row is then found. It is not
            ' reformatted or validated.
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' With an empty or Nothing connection string, nothing is loaded and no defaults are
            ' assigned. Strings stay Nothing, numbers 0, booleans False (IsActive included), and
            ' dates Date.MinValue.
            If Not _ConnectionString = "" Then
                cnStr = _ConnectionString
                ' A local connection that belongs to this constructor alone. It is closed on the
                ' normal path and in the Catch, and calling Close on a connection that never
                ' opened does not throw.
                Dim SQLconnection As New SqlClient.SqlConnection(cnStr)
                ' SELECT * returns every column, and each read below looks up its column by name.
                ' A column missing from the table makes the reader's indexer throw
                ' IndexOutOfRangeException, which ends the load in the Catch.
                SQLstr = "SELECT * FROM MAJobs WHERE MAJ_ItemStamp=@MAJ_ItemStamp"
                Dim SQLcommand As New SqlClient.SqlCommand(SQLstr, SQLconnection)
                ' A Nothing stamp cannot reach this line, because the outer test sends it to the
                ' new-job branch. The parameter therefore always carries a string.
                SQLcommand.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)

                Try
                    ' Open and ExecuteReader sit inside the Try. A bad connection string, an
                    ' unreachable server or a missing table all end in the Catch, which shows a
                    ' message and clears ConnectionString.
                    SQLconnection.Open()
                    Dim SQLreader As SqlClient.SqlDataReader = SQLcommand.ExecuteReader
                    ' Only the first matching row is read. Any further rows under the same stamp
                    ' are ignored.
                    If SQLreader.Read Then
                        ' Each column is read twice, once for the DBNull test and once for the
                        ' value. The reader stays on the same row between the two reads, so both
                        ' see the same value.
                        If SQLreader("MAJ_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' Column values are assigned straight to typed fields and rely on
                            ' late-bound conversion. A stored value that cannot convert to the
                            ' field's type throws and ends the load at that column.
                            _IsDeleted = SQLreader("MAJ_IsDeleted")
                        End If
                        ' A null MAJ_IsActive loads as True, the only null flag column that does
                        ' not become False.
                        If SQLreader("MAJ_IsActive") Is DBNull.Value Then
                            _IsActive = True
                        Else
                            _IsActive = SQLreader("MAJ_IsActive")
                        End If
                        If SQLreader("MAJ_IsReported") Is DBNull.Value Then
                            _IsReported = False
                        Else
                            _IsReported = SQLreader("MAJ_IsReported")
                        End If
                        If SQLreader("MAJ_IsCriticalEquipment") Is DBNull.Value Then
                            _IsCriticalEquipment = False
                        Else
                            _IsCriticalEquipment = SQLreader("MAJ_IsCriticalEquipment")
                        End If
                        If SQLreader("MAJ_IsConfirmRequired") Is DBNull.Value Then
                            _IsConfirmRequired = False
                        Else
                            _IsConfirmRequired = SQLreader("MAJ_IsConfirmRequired")
                        End If
                        ' A null count becomes 0. A non-null value goes through the same
                        ' late-bound conversion to Integer as the other numeric columns.
                        If SQLreader("MAJ_Count") Is DBNull.Value Then
                            _Count = 0
                        Else
                            _Count = SQLreader("MAJ_Count")
                        End If
                        If SQLreader("MAJ_JobNumber") Is DBNull.Value Then
                            _JobNumber = ""
                        Else
                            ' ToString on the non-null value turns the column into text. A string
                            ' column gives back its stored text unchanged.
                            _JobNumber = SQLreader("MAJ_JobNumber").ToString
                        End If
                        If SQLreader("MAJ_JobTitle") Is DBNull.Value Then
                            _JobTitle = ""
                        Else
                            _JobTitle = SQLreader("MAJ_JobTitle").ToString
                        End If
                        ' A null MAJ_JobType loads as "", unlike the "Periodic Maintenance" given
                        ' to new jobs.
                        If SQLreader("MAJ_JobType") Is DBNull.Value Then
                            _JobType = ""
                        Else
                            _JobType = SQLreader("MAJ_JobType").ToString
                        End If
                        If SQLreader("MAJ_SurveyNumber") Is DBNull.Value Then
                            _SurveyNumber = ""
                        Else
                            _SurveyNumber = SQLreader("MAJ_SurveyNumber").ToString
                        End If
                        If SQLreader("MAJ_CriticalEquipmentNumber") Is DBNull.Value Then
                            _CriticalEquipmentNumber = ""
                        Else
                            _CriticalEquipmentNumber = SQLreader("MAJ_CriticalEquipmentNumber").ToString
                        End If
                        If SQLreader("MAJ_ComponentItemStamp") Is DBNull.Value Then
                            _ComponentItemStamp = ""
                        Else
                            _ComponentItemStamp = SQLreader("MAJ_ComponentItemStamp").ToString
                        End If
                        If SQLreader("MAJ_LayoutItemStamp") Is DBNull.Value Then
                            _LayoutItemStamp = ""
                        Else
                            _LayoutItemStamp = SQLreader("MAJ_LayoutItemStamp").ToString
                        End If
                        If SQLreader("MAJ_Department") Is DBNull.Value Then
                            _Department = ""
                        Else
                            _Department = SQLreader("MAJ_Department").ToString
                        End If
                        If SQLreader("MAJ_Incharged") Is DBNull.Value Then
                            _Incharged = ""
                        Else
                            _Incharged = SQLreader("MAJ_Incharged").ToString
                        End If
                        If SQLreader("MAJ_ConfirmPosition") Is DBNull.Value Then
                            _ConfirmPosition = ""
                        Else
                            _ConfirmPosition = SQLreader("MAJ_ConfirmPosition").ToString
                        End If
                        If SQLreader("MAJ_Description") Is DBNull.Value Then
                            _Description = ""
                        Else
                            _Description = SQLreader("MAJ_Description").ToString
                        End If
                        If SQLreader("MAJ_Notes") Is DBNull.Value Then
                            _Notes = ""
                        Else
                            _Notes = SQLreader("MAJ_Notes").ToString
                        End If
                        If SQLreader("MAJ_PeriodType") Is DBNull.Value Then
                            _PeriodType = ""
                        Else
                            _PeriodType = SQLreader("MAJ_PeriodType").ToString
                        End If
                        If SQLreader("MAJ_Period") Is DBNull.Value Then
                            _Period = 0
                        Else
                            ' Converted late-bound to Integer. A null period gives 0.
                            _Period = SQLreader("MAJ_Period")
                        End If
                        ' A null date falls back to Date.Today, the local date at midnight.
                        ' Reloading a job with no stored due date gives a different date on each
                        ' day.
                        If SQLreader("MAJ_DueDate") Is DBNull.Value Then
                            _DueDate = Date.Today
                        Else
                            ' A stored date keeps its time part. Only the null case is reset to
                            ' midnight of the current day.
                            _DueDate = SQLreader("MAJ_DueDate")
                        End If
                        If SQLreader("MAJ_DueRunHours") Is DBNull.Value Then
                            _DueRunHours = 0
                        Else
                            ' A null value becomes 0. Otherwise the stored value converts to
                            ' Integer.
                            _DueRunHours = SQLreader("MAJ_DueRunHours")
                        End If
                        If SQLreader("MAJ_AdvanceDiffer") Is DBNull.Value Then
                            _AdvanceDiffer = 0
                        Else
                            _AdvanceDiffer = SQLreader("MAJ_AdvanceDiffer")
                        End If
                        ' A null MAJ_RunHoursAlert loads as 0, while new jobs and jobs with no
                        ' stored row get 95. An edit after such a load writes 0 back.
                        If SQLreader("MAJ_RunHoursAlert") Is DBNull.Value Then
                            _RunHoursAlert = 0
                        Else
                            _RunHoursAlert = SQLreader("MAJ_RunHoursAlert")
                        End If
                        If SQLreader("MAJ_AdvancedReportItemStamp") Is DBNull.Value Then
                            _AdvancedReportItemStamp = ""
                        Else
                            ' Stored stamps come back as text, and a null column gives "".
                            _AdvancedReportItemStamp = SQLreader("MAJ_AdvancedReportItemStamp").ToString
                        End If
                        If SQLreader("MAJ_MultireportMasterJob") Is DBNull.Value Then
                            _MultireportMasterJob = ""
                        Else
                            _MultireportMasterJob = SQLreader("MAJ_MultireportMasterJob").ToString
                        End If
                        If SQLreader("MAJ_APNCode") Is DBNull.Value Then
                            _APNCode = ""
                        Else
                            _APNCode = SQLreader("MAJ_APNCode").ToString
                        End If
                        If SQLreader("MAJ_APNUnit") Is DBNull.Value Then
                            _APNUnit = ""
                        Else
                            _APNUnit = SQLreader("MAJ_APNUnit").ToString
                        End If
                        If SQLreader("MAJ_APNRangeL") Is DBNull.Value Then
                            _APNRangeL = 0
                        Else
                            ' A non-null value is converted to Single. A null low range becomes 0.
                            _APNRangeL = SQLreader("MAJ_APNRangeL")
                        End If
                        If SQLreader("MAJ_APNRangeH") Is DBNull.Value Then
                            _APNRangeH = 0
                        Else
                            ' Handled the same way as APNRangeL. No code here compares the two
                            ' ends after loading.
                            _APNRangeH = SQLreader("MAJ_APNRangeH")
                        End If
                        If SQLreader("MAJ_APNLocation") Is DBNull.Value Then
                            _APNLocation = ""
                        Else
                            _APNLocation = SQLreader("MAJ_APNLocation").ToString
                        End If
                        If SQLreader("MAJ_APNNumber") Is DBNull.Value Then
                            _APNNumber = ""
                        Else
                            _APNNumber = SQLreader("MAJ_APNNumber").ToString
                        End If
                        If SQLreader("MAJ_APNFunction") Is DBNull.Value Then
                            _APNFunction = ""
                        Else
                            _APNFunction = SQLreader("MAJ_APNFunction").ToString
                        End If
                        If SQLreader("MAJ_DeviceTitle") Is DBNull.Value Then
                            _DeviceTitle = ""
                        Else
                            _DeviceTitle = SQLreader("MAJ_DeviceTitle").ToString
                        End If
                        'DUE WINDOW EXTENSION
                        If SQLreader("MAJ_IsDueWindow") Is DBNull.Value Then
                            _IsDueWindow = False
                        Else
                            ' The due-window block follows the same null-to-default rule as the
                            ' fields above.
                            _IsDueWindow = SQLreader("MAJ_IsDueWindow")
                        End If
                        If SQLreader("MAJ_DueWindowType") Is DBNull.Value Then
                            _DueWindowType = ""
                        Else
                            _DueWindowType = SQLreader("MAJ_DueWindowType").ToString
                        End If
                        ' A null window value loads as 1, the same default new jobs get.
                        If SQLreader("MAJ_DueWindowValue") Is DBNull.Value Then
                            _DueWindowValue = 1
                        Else
                            ' A stored value converts to Integer, and a stored 0 stays 0. Only
                            ' null is replaced with 1.
                            _DueWindowValue = SQLreader("MAJ_DueWindowValue")
                        End If
                        If SQLreader("MAJ_DueWindowDate") Is DBNull.Value Then
                            _DueWindowDate = Date.Today
                        Else
                            ' A null window date becomes Date.Today, which changes from day to day
                            ' like the DueDate default.
                            _DueWindowDate = SQLreader("MAJ_DueWindowDate")
                        End If
                        If SQLreader("MAJ_IsWeekDayReportingExempted") Is DBNull.Value Then
                            _IsWeekDayReportingExempted = False
                        Else
                            ' A null flag means not exempted. The day flags below are loaded
                            ' whatever this flag holds.
                            _IsWeekDayReportingExempted = SQLreader("MAJ_IsWeekDayReportingExempted")
                        End If
                        If SQLreader("MAJ_MondayExempted") Is DBNull.Value Then
                            _MondayExempted = False
                        Else
                            _MondayExempted = SQLreader("MAJ_MondayExempted")
                        End If
                        If SQLreader("MAJ_TuesdayExempted") Is DBNull.Value Then
                            _TuesdayExempted = False
                        Else
                            _TuesdayExempted = SQLreader("MAJ_TuesdayExempted")
                        End If
                        If SQLreader("MAJ_WednesdayExempted") Is DBNull.Value Then
                            _WednesdayExempted = False
                        Else
                            _WednesdayExempted = SQLreader("MAJ_WednesdayExempted")
                        End If
                        If SQLreader("MAJ_ThursdayExempted") Is DBNull.Value Then
                            _ThursdayExempted = False
                        Else
                            _ThursdayExempted = SQLreader("MAJ_ThursdayExempted")
                        End If
                        If SQLreader("MAJ_FridayExempted") Is DBNull.Value Then
                            _FridayExempted = False
                        Else
                            _FridayExempted = SQLreader("MAJ_FridayExempted")
                        End If
                        If SQLreader("MAJ_SaturdayExempted") Is DBNull.Value Then
                            _SaturdayExempted = False
                        Else
                            _SaturdayExempted = SQLreader("MAJ_SaturdayExempted")
                        End If
                        If SQLreader("MAJ_SundayExempted") Is DBNull.Value Then
                            _SundayExempted = False
                        Else
                            ' The last column read. Its Integer, Single and Date conversions
                            ' follow the same rule as above, so a failure at any column leaves
                            ' every later field at its type default.
                            _SundayExempted = SQLreader("MAJ_SundayExempted")
                        End If
                    Else
                        ' No row carries this stamp. The caller's stamp is kept and every other
                        ' field is reset to new-job defaults, so a later UpdateNew inserts under
                        ' that stamp rather than a fresh GUID.
                        _ConnectionString = VesselConnectionString
                        ' These defaults match the two-argument constructor and the empty-stamp
                        ' branch below. A default changed in one of the three new-job paths must
                        ' also be changed in the other two, or the paths will give different
                        ' starting values.
                        _IsDeleted = False
                        _IsActive = True
                        _IsReported = False
                        _IsCriticalEquipment = False
                        _IsConfirmRequired = False
                        _Count = 0
                        _JobNumber = ""
                        _JobTitle = ""
                        _JobType = "Periodic Maintenance"
                        _SurveyNumber = ""
                        _CriticalEquipmentNumber = ""
                        _ComponentItemStamp = ""
                        _LayoutItemStamp = ""
                        _Department = ""
                        _Incharged = ""
                        _ConfirmPosition = ""
                        _Description = ""
                        _Notes = ""
                        _PeriodType = ""
                        _Period = 0
                        ' Taken when the missing row is discovered, so it is today's date at
                        ' construction time.
                        _DueDate = Date.Today
                        _DueRunHours = 0
                        _AdvanceDiffer = 0
                        _RunHoursAlert = 95
                        _AdvancedReportItemStamp = ""
                        _MultireportMasterJob = ""
                        _APNCode = ""
                        _APNUnit = ""
                        _APNRangeL = 0
                        _APNRangeH = 0
                        _APNLocation = ""
                        _APNNumber = ""
                        _APNFunction = ""
                        _DeviceTitle = ""
                        _IsDueWindow = False
                        _DueWindowType = ""
                        _DueWindowValue = 1
                        _DueWindowDate = Date.Today
                        _IsWeekDayReportingExempted = False
                        _MondayExempted = False
                        _TuesdayExempted = False
                        _WednesdayExempted = False
                        _ThursdayExempted = False
                        _FridayExempted = False
                        _SaturdayExempted = False
                        _SundayExempted = False
                    End If
                    ' The reader is closed here only on the normal path. In the Catch, only the
                    ' connection is closed.
                    SQLreader.Close()
                    SQLconnection.Close()
                Catch ex As Exception
                    ' The error is shown and no connection string is left, so no Update method writes
                    ' the partly filled object over the stored row.
                    SQLconnection.Close()
                    _ConnectionString = ""
                    ' The message box blocks until it is dismissed, and the constructor then
                    ' returns normally. Callers get an object rather than an exception, and an
                    ' empty ConnectionString is this object's only sign that the load failed.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAJob_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp is treated as a new job with a fresh GUID and the same defaults as
            ' the two-argument constructor.
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = System.Guid.NewGuid.ToString
            ' The connection string is kept, so UpdateNew can later save this job under its new
            ' GUID.
            _ConnectionString = VesselConnectionString
            _IsDeleted = False
            _IsActive = True
            _IsReported = False
            _IsCriticalEquipment = False
            _IsConfirmRequired = False
            _Count = 0
            _JobNumber = ""
            _JobTitle = ""
            _JobType = "Periodic Maintenance"
            _SurveyNumber = ""
            _CriticalEquipmentNumber = ""
            _ComponentItemStamp = ""
            _LayoutItemStamp = ""
            _Department = ""
            _Incharged = ""
            _ConfirmPosition = ""
            _Description = ""
            _Notes = ""
            _PeriodType = ""
            _Period = 0
            _DueDate = Date.Today
            _DueRunHours = 0
            _AdvanceDiffer = 0
            _RunHoursAlert = 95
            _AdvancedReportItemStamp = ""
            _MultireportMasterJob = ""
            _APNCode = ""
            _APNUnit = ""
            _APNRangeL = 0
            _APNRangeH = 0
            _APNLocation = ""
            _APNNumber = ""
            _APNFunction = ""
            _DeviceTitle = ""
            _IsDueWindow = False
            _DueWindowType = ""
            _DueWindowValue = 1
            _DueWindowDate = Date.Today
            _IsWeekDayReportingExempted = False
            _MondayExempted = False
            _TuesdayExempted = False
            _WednesdayExempted = False
            _ThursdayExempted = False
            _FridayExempted = False
            _SaturdayExempted = False
            _SundayExempted = False
        End If
    End Sub
    ''' <summary>
    ''' Imports this job as a new MAJobs row. Returns the rows affected on insert, -1 when the job
    ''' number already exists, -4 when no connection string is set, and 0 after an exception. Every
    ''' outcome except an exception is logged with the sync file name.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        Dim cnStr, SQLstr As String
        ' Uses VB string equality, so both Nothing and "" take the -4 branch and no connection
        ' object is created.
        If Not _ConnectionString = "" Then
            cnStr = _ConnectionString
            ' A new connection is created for each call. The Catch and both result paths close it.
            Dim SQLconnection As New SqlClient.SqlConnection(cnStr)
            ' The duplicate check matches on job number, not item stamp. A row with the same
            ' MAJ_JobNumber under any stamp, deleted rows included, blocks the insert and yields
            ' -1. An empty job number matches any stored row whose job number is empty.
            SQLstr = "SELECT * FROM MAJobs WHERE MAJ_JobNumber=@MAJ_JobNumber"
            Dim SQLcommand As New SqlClient.SqlCommand(SQLstr, SQLconnection)
            SQLcommand.Parameters.AddWithValue("@MAJ_JobNumber", _JobNumber)

            Try
                SQLconnection.Open()
                ' Only whether at least one row exists matters. None of the matched row's columns
                ' are read.
                Dim SQLreader As SqlClient.SqlDataReader = SQLcommand.ExecuteReader
                ' When no row has this job number, the insert runs. When one does, control falls
                ' past End If to the -1 path.
                If Not SQLreader.Read Then
                    ' The reader must be closed before another command runs on the same
                    ' connection. Unless MARS is enabled, SqlClient allows one open reader per
                    ' connection, and ExecuteNonQuery would throw otherwise.
                    SQLreader.Close()
                    ' VALUES has no column list, so the placeholders must stay in the table's
                    ' column order. Adding, removing or reordering a column in MAJobs breaks or
                    ' misaligns this insert. Parameters bind by name, so the AddWithValue calls
                    ' below may come in any order.
                    SQLstr = "INSERT INTO MAJobs VALUES (@MAJ_ItemStamp, @MAJ_IsDeleted, @MAJ_IsReported," _
                             & " @MAJ_IsCriticalEquipment, @MAJ_IsConfirmRequired, @MAJ_Count," _
                             & " @MAJ_JobNumber, @MAJ_JobTitle, @MAJ_JobType," _
                             & " @MAJ_SurveyNumber, @MAJ_ComponentItemStamp, @MAJ_LayoutItemStamp," _
                             & " @MAJ_Department, @MAJ_Incharged, @MAJ_ConfirmPosition," _
                             & " @MAJ_Description, @MAJ_PeriodType, @MAJ_Period," _
                             & " @MAJ_DueDate, @MAJ_DueRunHours, @MAJ_AdvanceDiffer," _
                             & " @MAJ_RunHoursAlert, @MAJ_AdvancedReportItemStamp, @MAJ_MultireportMasterJob," _
                             & " @MAJ_APNCode, @MAJ_APNUnit, @MAJ_APNRangeL," _
                             & " @MAJ_APNRangeH, @MAJ_APNLocation, @MAJ_APNNumber," _
                             & " @MAJ_APNFunction, @MAJ_DeviceTitle, @MAJ_CriticalEquipmentNumber," _
                             & " @MAJ_IsDueWindow, @MAJ_DueWindowType, @MAJ_DueWindowValue," _
                             & " @MAJ_DueWindowDate, @MAJ_IsWeekDayReportingExempted, @MAJ_MondayExempted," _
                             & " @MAJ_TuesdayExempted, @MAJ_WednesdayExempted, @MAJ_ThursdayExempted," _
                             & " @MAJ_FridayExempted, @MAJ_SaturdayExempted, @MAJ_SundayExempted," _
                             & " @MAJ_IsActive, @MAJ_Notes)"
                    ' Runs on the connection opened for the duplicate check, which is still open
                    ' at this point.
                    Dim SQLcommand1 As New SqlClient.SqlCommand(SQLstr, SQLconnection)
                    ' For a new job this is the GUID made at construction. For a loaded stamp with
                    ' no row, it is the caller's stamp, so the inserted row takes that key.
                    SQLcommand1.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_IsDeleted", _IsDeleted)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_IsActive", _IsActive)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_IsReported", _IsReported)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_IsCriticalEquipment", _IsCriticalEquipment)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_IsConfirmRequired", _IsConfirmRequired)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_Count", _Count)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_JobNumber", _JobNumber)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_JobTitle", _JobTitle)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_JobType", _JobType)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_SurveyNumber", _SurveyNumber)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_CriticalEquipmentNumber", _CriticalEquipmentNumber)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_ComponentItemStamp", _ComponentItemStamp)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_LayoutItemStamp", _LayoutItemStamp)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_Department", _Department)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_Incharged", _Incharged)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_ConfirmPosition", _ConfirmPosition)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_Description", _Description)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_Notes", _Notes)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_PeriodType", _PeriodType)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_Period", _Period)
                    ' Sent as SQL DateTime. A value before 1753, such as Date.MinValue left by a
                    ' load with no connection string, makes ExecuteNonQuery throw, and the Catch
                    ' returns 0.
                    SQLcommand1.Parameters.AddWithValue("@MAJ_DueDate", _DueDate)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_DueRunHours", _DueRunHours)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_AdvanceDiffer", _AdvanceDiffer)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_RunHoursAlert", _RunHoursAlert)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_AdvancedReportItemStamp", _AdvancedReportItemStamp)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_MultireportMasterJob", _MultireportMasterJob)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_APNCode", _APNCode)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_APNUnit", _APNUnit)
                    ' Both range ends are sent as SQL real because the fields are Single.
                    SQLcommand1.Parameters.AddWithValue("@MAJ_APNRangeL", _APNRangeL)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_APNRangeH", _APNRangeH)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_APNLocation", _APNLocation)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_APNNumber", _APNNumber)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_APNFunction", _APNFunction)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_DeviceTitle", _DeviceTitle)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_IsDueWindow", _IsDueWindow)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_DueWindowType", _DueWindowType)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_DueWindowValue", _DueWindowValue)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_DueWindowDate", _DueWindowDate)

                    ' The day flags are bound by name like all the others, so the blank line above
                    ' has no effect on binding.
                    SQLcommand1.Parameters.AddWithValue("@MAJ_IsWeekDayReportingExempted", _IsWeekDayReportingExempted)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_MondayExempted", _MondayExempted)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_TuesdayExempted", _TuesdayExempted)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_WednesdayExempted", _WednesdayExempted)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_ThursdayExempted", _ThursdayExempted)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_FridayExempted", _FridayExempted)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_SaturdayExempted", _SaturdayExempted)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_SundayExempted", _SundayExempted)
                    ' Rows affected by the insert.
                    Dim RtnVal As Integer = SQLcommand1.ExecuteNonQuery
                    ' Closed before the logger is called, so this method's connection is no longer
                    ' open while the outcome is recorded.
                    SQLconnection.Close()
                    ' "Y" marks a successful sync. SyncError is not assigned on this path.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ' The same logger object serves every call on this job. Example: UpdateEdit
                    ' returns -2 and sets SyncError to -2, then a later successful UpdateNew on
                    ' the same object records "Y" with SyncError still -2, because this path
                    ' leaves SyncError alone.
                    ExportLogger.UpdateEditEntry(False)
                    ' For a single-row insert this is 1. Assigning to the function name sets the
                    ' return value, and Exit Function returns it straight away.
                    UpdateNew = RtnVal
                    Exit Function
                End If
                ' Closed here only on the duplicate path. The insert path closed the reader before
                ' its command ran.
                SQLreader.Close()
                SQLconnection.Close()
                ' Reached only when a row with this job number already exists. SyncError carries
                ' the same code the function returns.
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -1
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                ' -1 is this method's duplicate code. UpdateEdit, UpdateDelete and the
                ' connection-string check use -2, -3 and -4, so each failure can be told apart by
                ' its return value.
                UpdateNew = -1
            Catch ex As Exception
                ' The error is only shown in a message box, and this method writes no Err entry.
                ' The return value is assigned only after logging, so the function returns 0, the
                ' Integer default, which callers cannot tell apart from zero rows affected.
                SQLconnection.Close()
                ' The caption names the method that failed. The message text is the exception's
                ' Message alone, with no stack or inner exception.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAJob_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' No connection is opened on this path. The failure is still recorded through
            ' ExportLogger with code -4.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            UpdateNew = -4
        End If
    End Function
    ''' <summary>
    ''' Writes an edited job over the row with the same item stamp. Returns the rows affected, -2
    ''' when no row carries this stamp, -4 with no connection string, and 0 after an exception.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        Dim cnStr, SQLstr As String
        ' Same gate as UpdateNew: Nothing or "" skips all database work and returns -4.
        If Not _ConnectionString = "" Then
            cnStr = _ConnectionString
            Dim SQLconnection As New SqlClient.SqlConnection(cnStr)
            ' Looks up by stamp, unlike UpdateNew, which looks up by job number. No duplicate
            ' check runs here, so an edit can set JobNumber to a value another row already uses.
            SQLstr = "SELECT * FROM MAJobs WHERE MAJ_ItemStamp=@MAJ_ItemStamp"
            Dim SQLcommand As New SqlClient.SqlCommand(SQLstr, SQLconnection)
            SQLcommand.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)

            Try
                SQLconnection.Open()
                Dim SQLreader As SqlClient.SqlDataReader = SQLcommand.ExecuteReader
                ' An existence check only. Stored values are not compared with the object's
                ' fields, so the update runs even when nothing has changed.
                If SQLreader.Read Then
                    SQLreader.Close()
                    ' MAJ_IsDeleted is not in the SET list, so an edit never changes the deleted
                    ' flag and a soft-deleted job stays deleted. MAJ_ItemStamp is set to the same
                    ' value it is matched on, so the key does not change.
                    SQLstr = "UPDATE MAJobs SET MAJ_ItemStamp=@MAJ_ItemStamp, MAJ_IsActive=@MAJ_IsActive, MAJ_IsReported=@MAJ_IsReported, MAJ_IsCriticalEquipment=@MAJ_IsCriticalEquipment, MAJ_IsConfirmRequired=@MAJ_IsConfirmRequired, MAJ_Count=@MAJ_Count, " _
                             & "MAJ_JobNumber=@MAJ_JobNumber, MAJ_JobTitle=@MAJ_JobTitle, MAJ_JobType=@MAJ_JobType, " _
                             & "MAJ_SurveyNumber=@MAJ_SurveyNumber, MAJ_CriticalEquipmentNumber=@MAJ_CriticalEquipmentNumber, MAJ_ComponentItemStamp=@MAJ_ComponentItemStamp, MAJ_LayoutItemStamp=@MAJ_LayoutItemStamp, " _
                             & "MAJ_Department=@MAJ_Department, MAJ_Incharged=@MAJ_Incharged, MAJ_ConfirmPosition=@MAJ_ConfirmPosition, " _
                             & "MAJ_Description=@MAJ_Description, MAJ_Notes=@MAJ_Notes, MAJ_PeriodType=@MAJ_PeriodType, MAJ_Period=@MAJ_Period, " _
                             & "MAJ_DueDate=@MAJ_DueDate, MAJ_DueRunHours=@MAJ_DueRunHours, MAJ_AdvanceDiffer=@MAJ_AdvanceDiffer, MAJ_RunHoursAlert=@MAJ_RunHoursAlert, " _
                             & "MAJ_AdvancedReportItemStamp=@MAJ_AdvancedReportItemStamp, MAJ_MultireportMasterJob=@MAJ_MultireportMasterJob, MAJ_APNCode=@MAJ_APNCode, MAJ_APNUnit=@MAJ_APNUnit, " _
                             & "MAJ_APNRangeL=@MAJ_APNRangeL, MAJ_APNRangeH=@MAJ_APNRangeH, MAJ_APNLocation=@MAJ_APNLocation, MAJ_APNNumber=@MAJ_APNNumber, " _
                             & "MAJ_APNFunction=@MAJ_APNFunction, MAJ_DeviceTitle=@MAJ_DeviceTitle, MAJ_IsDueWindow=@MAJ_IsDueWindow, MAJ_DueWindowType=@MAJ_DueWindowType, " _
                             & "MAJ_DueWindowValue=@MAJ_DueWindowValue, MAJ_DueWindowDate=@MAJ_DueWindowDate, MAJ_IsWeekDayReportingExempted=@MAJ_IsWeekDayReportingExempted, MAJ_MondayExempted=@MAJ_MondayExempted, " _
                             & "MAJ_TuesdayExempted=@MAJ_TuesdayExempted, MAJ_WednesdayExempted=@MAJ_WednesdayExempted, MAJ_ThursdayExempted=@MAJ_ThursdayExempted, MAJ_FridayExempted=@MAJ_FridayExempted, " _
                             & "MAJ_SaturdayExempted=@MAJ_SaturdayExempted, MAJ_SundayExempted=@MAJ_SundayExempted" _
                             & " WHERE MAJ_ItemStamp=@MAJ_ItemStamp"
                    Dim SQLcommand1 As New SqlClient.SqlCommand(SQLstr, SQLconnection)
                    ' This one parameter serves both the SET and the WHERE clause, so the value
                    ' written to MAJ_ItemStamp is the same value the rows are matched on.
                    SQLcommand1.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_IsActive", _IsActive)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_IsReported", _IsReported)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_IsCriticalEquipment", _IsCriticalEquipment)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_IsConfirmRequired", _IsConfirmRequired)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_Count", _Count)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_JobNumber", _JobNumber)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_JobTitle", _JobTitle)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_JobType", _JobType)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_SurveyNumber", _SurveyNumber)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_CriticalEquipmentNumber", _CriticalEquipmentNumber)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_ComponentItemStamp", _ComponentItemStamp)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_LayoutItemStamp", _LayoutItemStamp)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_Department", _Department)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_Incharged", _Incharged)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_ConfirmPosition", _ConfirmPosition)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_Description", _Description)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_Notes", _Notes)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_PeriodType", _PeriodType)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_Period", _Period)
                    ' The same DateTime rule as in UpdateNew applies. A date before 1753 throws,
                    ' and the Catch returns 0.
                    SQLcommand1.Parameters.AddWithValue("@MAJ_DueDate", _DueDate)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_DueRunHours", _DueRunHours)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_AdvanceDiffer", _AdvanceDiffer)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_RunHoursAlert", _RunHoursAlert)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_AdvancedReportItemStamp", _AdvancedReportItemStamp)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_MultireportMasterJob", _MultireportMasterJob)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_APNCode", _APNCode)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_APNUnit", _APNUnit)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_APNRangeL", _APNRangeL)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_APNRangeH", _APNRangeH)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_APNLocation", _APNLocation)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_APNNumber", _APNNumber)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_APNFunction", _APNFunction)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_DeviceTitle", _DeviceTitle)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_IsDueWindow", _IsDueWindow)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_DueWindowType", _DueWindowType)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_DueWindowValue", _DueWindowValue)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_DueWindowDate", _DueWindowDate)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_IsWeekDayReportingExempted", _IsWeekDayReportingExempted)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_MondayExempted", _MondayExempted)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_TuesdayExempted", _TuesdayExempted)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_WednesdayExempted", _WednesdayExempted)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_ThursdayExempted", _ThursdayExempted)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_FridayExempted", _FridayExempted)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_SaturdayExempted", _SaturdayExempted)
                    SQLcommand1.Parameters.AddWithValue("@MAJ_SundayExempted", _SundayExempted)
                    ' Rows affected. Every row sharing this stamp is overwritten.
                    Dim RtnVal As Integer = SQLcommand1.ExecuteNonQuery
                    ' Closed before logging, in the same order as UpdateNew's success path.
                    SQLconnection.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    ' This is 1 when the stamp is unique and higher when several rows share it.
                    UpdateEdit = RtnVal
                    Exit Function
                End If
                ' Reached only when no row carries this stamp. SyncError carries the same code the
                ' function returns.
                SQLreader.Close()
                ' The connection is closed before the -2 outcome is recorded.
                SQLconnection.Close()
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -2
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                UpdateEdit = -2
            Catch ex As Exception
                ' As in UpdateNew, an exception returns 0 and writes no Err entry from this
                ' method.
                SQLconnection.Close()
                ' The caption names this method. No return value is assigned on this path.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAJob_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            ' Same -4 handling as UpdateNew, with no connection opened.
            UpdateEdit = -4
        End If
    End Function
    ''' <summary>
    ''' Marks the row with this item stamp as deleted. Returns the rows affected, -3 when no row
    ''' carries this stamp, -4 with no connection string, and 0 after an exception.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        Dim cnStr, SQLstr As String
        ' Same connection-string gate as the other two Update methods.
        If Not _ConnectionString = "" Then
            cnStr = _ConnectionString
            Dim SQLconnection As New SqlClient.SqlConnection(cnStr)
            ' Same stamp lookup as UpdateEdit. A row already flagged as deleted is still found and
            ' flagged again, so this returns its row count rather than an error.
            SQLstr = "SELECT * FROM MAJobs WHERE MAJ_ItemStamp=@MAJ_ItemStamp"
            Dim SQLcommand As New SqlClient.SqlCommand(SQLstr, SQLconnection)
            SQLcommand.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)
            Try
                SQLconnection.Open()
                Dim SQLreader As SqlClient.SqlDataReader = SQLcommand.ExecuteReader
                ' As in the other methods, only the existence of a row is checked before the
                ' update runs.
                If SQLreader.Read Then
                    SQLreader.Close()
                    ' Soft delete. The row stays in MAJobs with MAJ_IsDeleted set, and the loading
                    ' constructor still finds it by stamp.
                    SQLstr = "UPDATE MAJobs SET MAJ_IsDeleted=@MAJ_IsDeleted WHERE MAJ_ItemStamp=@MAJ_ItemStamp"
                    Dim SQLcommand1 As New SqlClient.SqlCommand(SQLstr, SQLconnection)
                    ' The in-memory flag is set before the update runs. If ExecuteNonQuery throws,
                    ' _IsDeleted is True while the stored row is unchanged.
                    _IsDeleted = True
                    SQLcommand1.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)
                    ' Always True at this point, because the line above sets it.
                    SQLcommand1.Parameters.AddWithValue("@MAJ_IsDeleted", _IsDeleted)
                    ' Rows affected. Every row sharing this stamp is flagged.
                    Dim RtnVal As Integer = SQLcommand1.ExecuteNonQuery
                    SQLconnection.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    ' This is 1 for a unique stamp. The value is returned whether or not the row
                    ' was already flagged.
                    UpdateDelete = RtnVal
                    Exit Function
                End If
                ' Reached only when no row carries this stamp. SyncError carries the same code the
                ' function returns.
                SQLreader.Close()
                SQLconnection.Close()
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -3
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                ' -3 is this method's not-found code, separate from UpdateEdit's -2 for the same
                ' condition.
                UpdateDelete = -3
            Catch ex As Exception
                ' As in UpdateNew, an exception returns 0 and writes no Err entry from this
                ' method.
                SQLconnection.Close()
                ' The caption names this method, as in the other two Catch blocks.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAJob_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            ' Same -4 handling as the other Update methods.
            UpdateDelete = -4
        End If
    End Function
#End Region 'SubNew

#Region "IDisposable Support"

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The class holds no unmanaged resources. Dispose only marks the object as disposed, and
        ' neither ExportLogger nor any connection is released here.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Set outside the If, so a second call leaves it True and does nothing else.
        Me.disposedValue = True
    End Sub


    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' This class declares no finalizer, so the call matters only for a derived class that adds
        ' one.
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
