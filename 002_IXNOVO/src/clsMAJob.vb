' Loads, numbers, schedules and saves a maintenance job whose private fields mirror the MAJobs
' columns. By default the constructors and Load methods fill those fields from a row or from
' new-job defaults. They then run a fixed chain: component data, layout template, newest report,
' advanced report, and finally SetDueDatesHours, which reads what the others left. Job numbers
' come from SetJobNumber and procSetJobNumber, which draw the next count from funSetJobCount, and
' UpdateNew draws it again just before inserting. Reports and audit entries follow the job by
' number, so UpdateEdit carries them along when the number changes. Each database method opens its
' own SqlConnection from the stored connection strings.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' One planned maintenance job in a vessel database, table MAJobs. Due values and PercentGone are
''' derived from the newest report in MALogReports, and the period and due window settings come from
''' the linked layout in MALayouts when one is found. Saves write export entries through
''' clsExportLogger and audit entries through clsMALogItemItem. Database errors are shown in a
''' message box and not rethrown.
''' </summary>
Public Class clsMAJob
    Implements IDisposable

    ''' <summary>
    ''' Row key of the job. UpdateEditDate, UpdateEdit, UpdateEditNoExport and UpdateDelete find the
    ''' MAJobs row by this value, audit entries are written and later fetched under it, and export
    ''' entries carry it. New objects get a fresh GUID string, which UpdateNew stores as
    ''' MAJ_ItemStamp.
    ''' </summary>
    Private _ItemStamp As String
    Private _IsDeleted As Boolean
    Private _IsActive As Boolean
    Private _IsReported As Boolean
    Private _IsCriticalEquipment As Boolean
    Private _IsConfirmRequired As Boolean
    ''' <summary>
    ''' Numeric part of the job number. funSetJobCount hands out MAX(MAJ_Count)+1, SetJobNumber and
    ''' procSetJobNumber format it into the tail of _JobNumber, and IsNumberValid compares it with
    ''' the next free count. UpdateEdit stores it as held, without drawing a new one.
    ''' </summary>
    Private _Count As Integer
    ''' <summary>
    ''' Reports in MALogReports are matched to the job by this text, not by ItemStamp.
    ''' procGetLastReportData, GetCanBeReported and GetLastReportItemStamp therefore depend on it
    ''' being set before they run. Its first character is the type letter and its second the
    ''' department letter, as built by SetJobNumber.
    ''' </summary>
    Private _JobNumber As String
    Private _JobTitle As String
    ''' <summary>
    ''' Free text stored as MAJ_JobType. SetJobNumber takes the type as a parameter and maps only a
    ''' fixed set of names to letters, so changing this field does not change the number by itself.
    ''' </summary>
    Private _JobType As String
    Private _SurveyNumber As String
    Private _CriticalEquipmentNumber As String
    ''' <summary>
    ''' Key into MAComponents and the only component value stored in MAJobs. The number, titles,
    ''' remarks and run hours are read back from the component each time
    ''' procGetComponentDataByItemStamp runs.
    ''' </summary>
    Private _ComponentItemStamp As String
    Private _ComponentNumber As String
    Private _ComponentTitle As String
    Private _ComponentTitleEng As String
    ''' <summary>
    ''' Backs ComponentRemarks and is filled from MAC_Remarks. It is not written to MAJobs by any
    ''' save method here.
    ''' </summary>
    Private _ComponenentRemarks As String
    ''' <summary>
    ''' When this points to a layout row, GetLayoutDataByItemStamp copies the layout's template
    ''' values over the job's own fields on every full load. The layout therefore wins over the
    ''' MAJobs columns it shares with the job.
    ''' </summary>
    Private _LayoutItemStamp As String
    ''' <summary>
    ''' Filled from MAY_LayoutCodeName, not stored in MAJobs. UpdateEdit uses it as the old and new
    ''' text of the "Layout changed" audit entry.
    ''' </summary>
    Private _LayoutNumber As String
    Private _LayoutTitle As String
    ''' <summary>
    ''' Department title. The constructors pass it to SetJobNumber, which looks it up by exact text
    ''' in MAGeneralDepartments to get the second character of the job number. A linked layout
    ''' replaces it with MAY_Department.
    ''' </summary>
    Private _Department As String
    Private _Incharged As String
    Private _ConfirmPosition As String
    Private _Description As String
    Private _Notes As String
    ''' <summary>
    ''' Unit code for Period. SetDueDatesHours, procGetLastReportData and the audit text in
    ''' UpdateEdit handle H, D, W, M and Y. Any other value, the empty default included, leaves the
    ''' due values and PercentGone untouched.
    ''' </summary>
    Private _PeriodType As String
    ''' <summary>
    ''' Interval length in PeriodType units. For type H it counts run hours. For the date types it
    ''' is multiplied by 1, 7, 30 or 365 to give days.
    ''' </summary>
    Private _Period As Integer
    ''' <summary>
    ''' For a reported job this is recomputed from the last report on each full load, so an edited
    ''' value lasts only until the next SetDueDatesHours. For an unreported job the stored value is
    ''' the starting point that procGetLastReportData works back from.
    ''' </summary>
    Private _DueDate As Date
    ''' <summary>
    ''' Hour-based counterpart of DueDate, used when PeriodType is H. It follows the same rule:
    ''' derived from LastReportRunHours when the job is reported, and the starting point of the
    ''' backward calculation when it is not.
    ''' </summary>
    Private _DueRunHours As Integer
    ''' <summary>
    ''' Signed shift added on top of Period, in hours for type H and in days for the other types. It
    ''' also widens or narrows the interval that PercentGone divides by. RescheduleJob replaces it.
    ''' </summary>
    Private _AdvanceDiffer As Integer
    ''' <summary>
    ''' Date and time of the newest non-archived report, or a date worked back from DueDate when the
    ''' job has none. It is never written to MAJobs.
    ''' </summary>
    Private _LastReportDate As Date
    Private _LastReportRunHours As Integer
    ''' <summary>
    ''' Computed from LastReportDate with DatePart each time a report is found, and not stored.
    ''' </summary>
    Private _LastReportWeekNumber As Integer
    ''' <summary>
    ''' Defaults to 95 and is replaced by MAY_RunHoursAlert whenever a layout row is found.
    ''' UpdateEdit writes it and logs a change.
    ''' </summary>
    Private _RunHoursAlert As Integer
    ''' <summary>
    ''' Current run hours of the linked component, read from MAC_RunHours. In this class it feeds
    ''' only the type H branch of the PercentGone calculation.
    ''' </summary>
    Private _ActualRunHours As Integer
    ''' <summary>
    ''' Not stored. SetDueDatesHours recomputes it for the five handled period types and leaves it
    ''' as it was for any other type.
    ''' </summary>
    Private _PercentGone As Integer
    ''' <summary>
    ''' Only this stamp is stored in MAJobs. The title, comments, file, type and XML below are read
    ''' from MAAdvancedReports by the three advanced report loaders.
    ''' </summary>
    Private _AdvancedReportItemStamp As String
    Private _AdvancedReportTitle As String
    Private _AdvancedReportComments As String
    Private _AdvancedReportFile As String
    Private _AdvancedReportType As String
    Private _AdvancedReportXml As String
    Private _MultireportMasterJob As String
    Private _APNCode As String
    Private _APNUnit As String
    ''' <summary>
    ''' The APN limits are Single, so MAJ_APNRangeL and MAJ_APNRangeH are converted to single
    ''' precision on load, and UpdateEdit compares them exactly.
    ''' </summary>
    Private _APNRangeL As Single
    Private _APNRangeH As Single
    Private _APNLocation As String
    Private _APNNumber As String
    Private _APNFunction As String
    Private _DeviceTitle As String
    ''' <summary>
    ''' When False, SetDueDatesHours makes DueWindowDate equal to DueDate. When True, DueWindowType
    ''' and DueWindowValue decide how far before DueDate the window opens.
    ''' </summary>
    Private _IsDueWindow As Boolean
    Private _DueWindowType As String
    Private _DueWindowValue As Integer
    ''' <summary>
    ''' Stored as MAJ_DueWindowDate. SetDueDatesHours derives it, and procGetLastReportData may also
    ''' set it for an unreported job before that.
    ''' </summary>
    Private _DueWindowDate As Date
    ''' <summary>
    ''' Master switch for the seven day flags below. Those flags act only through IsExemptedWeekDay,
    ''' and SetDueDatesHours calls it only when this is True.
    ''' </summary>
    Private _IsWeekDayReportingExempted As Boolean
    Private _MondayExempted As Boolean
    Private _TuesdayExempted As Boolean
    Private _WednesdayExempted As Boolean
    Private _ThursdayExempted As Boolean
    Private _FridayExempted As Boolean
    Private _SaturdayExempted As Boolean
    Private _SundayExempted As Boolean
    ''' <summary>
    ''' The database that holds MAJobs, MALogReports, MAComponents, MALayouts and MAAdvancedReports.
    ''' An empty value makes each database method here skip its query.
    ''' </summary>
    Private _ConnectionString As String
    ''' <summary>
    ''' Read only by SetJobNumber, which takes department letters from MAGeneralDepartments through
    ''' it.
    ''' </summary>
    Private _VesselsConnectionString As String
    ''' <summary>
    ''' Set by Dispose so that repeated calls do nothing more.
    ''' </summary>
    Private disposedValue As Boolean = False

    ''' <summary>
    ''' Changing ItemStamp points every later update, delete and audit entry at another row. No
    ''' field is reloaded.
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

    Public Property IsActive() As Boolean
        Get
            Return _IsActive
        End Get
        Set(ByVal value As Boolean)
            _IsActive = value
        End Set
    End Property

    Public Property IsReported() As Boolean
        Get
            Return _IsReported
        End Get
        Set(ByVal value As Boolean)
            _IsReported = value
        End Set
    End Property

    Public Property IsCriticalEquipment() As Boolean
        Get
            Return _IsCriticalEquipment
        End Get
        Set(ByVal value As Boolean)
            _IsCriticalEquipment = value
        End Set
    End Property

    Public Property IsConfirmRequired() As Boolean
        Get
            Return _IsConfirmRequired
        End Get
        Set(ByVal value As Boolean)
            _IsConfirmRequired = value
        End Set
    End Property

    ''' <summary>
    ''' Setting Count does not change JobNumber. Only SetJobNumber and procSetJobNumber rebuild the
    ''' number from the count.
    ''' </summary>
    Public Property Count() As Integer
        Get
            Return _Count
        End Get
        Set(ByVal value As Integer)
            _Count = value
        End Set
    End Property

    ''' <summary>
    ''' A number set here is used as given by the edit methods and the report lookups. UpdateNew
    ''' keeps only its first two characters and replaces the rest with a fresh count.
    ''' </summary>
    Public Property JobNumber() As String
        Get
            Return _JobNumber
        End Get
        Set(ByVal value As String)
            _JobNumber = value
        End Set
    End Property

    Public Property JobTitle() As String
        Get
            Return _JobTitle
        End Get
        Set(ByVal value As String)
            _JobTitle = value
        End Set
    End Property

    Public Property JobType() As String
        Get
            Return _JobType
        End Get
        Set(ByVal value As String)
            _JobType = value
        End Set
    End Property

    Public Property SurveyNumber() As String
        Get
            Return _SurveyNumber
        End Get
        Set(ByVal value As String)
            _SurveyNumber = value
        End Set
    End Property

    Public Property CriticalEquipmentNumber() As String
        Get
            Return _CriticalEquipmentNumber
        End Get
        Set(ByVal value As String)
            _CriticalEquipmentNumber = value
        End Set
    End Property

    Public Property ComponentItemStamp() As String
        Get
            Return _ComponentItemStamp
        End Get
        Set(ByVal value As String)
            _ComponentItemStamp = value
        End Set
    End Property

    Public Property ComponentNumber() As String
        Get
            Return _ComponentNumber
        End Get
        Set(ByVal value As String)
            _ComponentNumber = value
        End Set
    End Property

    Public Property ComponentTitle() As String
        Get
            Return _ComponentTitle
        End Get
        Set(ByVal value As String)
            _ComponentTitle = value
        End Set
    End Property

    Public Property ComponentTitleEng() As String
        Get
            Return _ComponentTitleEng
        End Get
        Set(ByVal value As String)
            _ComponentTitleEng = value
        End Set
    End Property

    Public Property ComponentRemarks() As String
        Get
            Return _ComponenentRemarks
        End Get
        Set(ByVal value As String)
            _ComponenentRemarks = value
        End Set
    End Property

    Public Property LayoutItemStamp() As String
        Get
            Return _LayoutItemStamp
        End Get
        Set(ByVal value As String)
            _LayoutItemStamp = value
        End Set
    End Property

    Public Property LayoutNumber() As String
        Get
            Return _LayoutNumber
        End Get
        Set(ByVal value As String)
            _LayoutNumber = value
        End Set
    End Property

    Public Property LayoutTitle() As String
        Get
            Return _LayoutTitle
        End Get
        Set(ByVal value As String)
            _LayoutTitle = value
        End Set
    End Property

    Public Property Department() As String
        Get
            Return _Department
        End Get
        Set(ByVal value As String)
            _Department = value
        End Set
    End Property

    Public Property Incharged() As String
        Get
            Return _Incharged
        End Get
        Set(ByVal value As String)
            _Incharged = value
        End Set
    End Property

    Public Property ConfirmPosition() As String
        Get
            Return _ConfirmPosition
        End Get
        Set(ByVal value As String)
            _ConfirmPosition = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return _Notes
        End Get
        Set(ByVal value As String)
            _Notes = value
        End Set
    End Property

    Public Property PeriodType() As String
        Get
            Return _PeriodType
        End Get
        Set(ByVal value As String)
            _PeriodType = value
        End Set
    End Property

    Public Property Period() As Integer
        Get
            Return _Period
        End Get
        Set(ByVal value As Integer)
            _Period = value
        End Set
    End Property

    ''' <summary>
    ''' A value set here lasts for a reported job only until SetDueDatesHours runs again, because it
    ''' recomputes DueDate from LastReportDate.
    ''' </summary>
    Public Property DueDate() As Date
        Get
            Return _DueDate
        End Get
        Set(ByVal value As Date)
            _DueDate = value
        End Set
    End Property

    Public Property DueRunHours() As Integer
        Get
            Return _DueRunHours
        End Get
        Set(ByVal value As Integer)
            _DueRunHours = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this directly does not move the due values. RescheduleJob sets it and recomputes
    ''' them.
    ''' </summary>
    Public Property AdvanceDiffer() As Integer
        Get
            Return _AdvanceDiffer
        End Get
        Set(ByVal value As Integer)
            _AdvanceDiffer = value
        End Set
    End Property

    Public Property LastReportDate() As Date
        Get
            Return _LastReportDate
        End Get
        Set(ByVal value As Date)
            _LastReportDate = value
        End Set
    End Property

    Public Property LastReportRunHours() As Integer
        Get
            Return _LastReportRunHours
        End Get
        Set(ByVal value As Integer)
            _LastReportRunHours = value
        End Set
    End Property

    Public Property LastReportWeekNumber() As Integer
        Get
            Return _LastReportWeekNumber
        End Get
        Set(ByVal value As Integer)
            _LastReportWeekNumber = value
        End Set
    End Property

    Public Property RunHoursAlert() As Integer
        Get
            Return _RunHoursAlert
        End Get
        Set(ByVal value As Integer)
            _RunHoursAlert = value
        End Set
    End Property

    Public Property ActualRunHours() As Integer
        Get
            Return _ActualRunHours
        End Get
        Set(ByVal value As Integer)
            _ActualRunHours = value
        End Set
    End Property

    ''' <summary>
    ''' Any value set here is overwritten the next time SetDueDatesHours runs with a handled period
    ''' type.
    ''' </summary>
    Public Property PercentGone() As Integer
        Get
            Return _PercentGone
        End Get
        Set(ByVal value As Integer)
            _PercentGone = value
        End Set
    End Property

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

    Public Property AdvancedReportComments() As String
        Get
            Return _AdvancedReportComments
        End Get
        Set(ByVal value As String)
            _AdvancedReportComments = value
        End Set
    End Property

    Public Property AdvancedReportFile() As String
        Get
            Return _AdvancedReportFile
        End Get
        Set(ByVal value As String)
            _AdvancedReportFile = value
        End Set
    End Property

    Public Property AdvancedReportType() As String
        Get
            Return _AdvancedReportType
        End Get
        Set(ByVal value As String)
            _AdvancedReportType = value
        End Set
    End Property

    Public Property AdvancedReportXml() As String
        Get
            Return _AdvancedReportXml
        End Get
        Set(ByVal value As String)
            _AdvancedReportXml = value
        End Set
    End Property

    Public Property MultireportMasterJob() As String
        Get
            Return _MultireportMasterJob
        End Get
        Set(ByVal value As String)
            _MultireportMasterJob = value
        End Set
    End Property

    Public Property APNCode() As String
        Get
            Return _APNCode
        End Get
        Set(ByVal value As String)
            _APNCode = value
        End Set
    End Property

    Public Property APNUnit() As String
        Get
            Return _APNUnit
        End Get
        Set(ByVal value As String)
            _APNUnit = value
        End Set
    End Property

    Public Property APNRangeL() As Single
        Get
            Return _APNRangeL
        End Get
        Set(ByVal value As Single)
            _APNRangeL = value
        End Set
    End Property

    Public Property APNRangeH() As Single
        Get
            Return _APNRangeH
        End Get
        Set(ByVal value As Single)
            _APNRangeH = value
        End Set
    End Property

    Public Property APNLocation() As String
        Get
            Return _APNLocation
        End Get
        Set(ByVal value As String)
            _APNLocation = value
        End Set
    End Property

    Public Property APNNumber() As String
        Get
            Return _APNNumber
        End Get
        Set(ByVal value As String)
            _APNNumber = value
        End Set
    End Property

    Public Property APNFunction() As String
        Get
            Return _APNFunction
        End Get
        Set(ByVal value As String)
            _APNFunction = value
        End Set
    End Property

    Public Property DeviceTitle() As String
        Get
            Return _DeviceTitle
        End Get
        Set(ByVal value As String)
            _DeviceTitle = value
        End Set
    End Property

    ''' <summary>
    ''' A change here reaches DueWindowDate only when SetDueDatesHours runs next.
    ''' </summary>
    Public Property IsDueWindow() As Boolean
        Get
            Return _IsDueWindow
        End Get
        Set(ByVal value As Boolean)
            _IsDueWindow = value
        End Set
    End Property

    Public Property DueWindowType() As String
        Get
            Return _DueWindowType
        End Get
        Set(ByVal value As String)
            _DueWindowType = value
        End Set
    End Property

    Public Property DueWindowValue() As Integer
        Get
            Return _DueWindowValue
        End Get
        Set(ByVal value As Integer)
            _DueWindowValue = value
        End Set
    End Property

    Public Property DueWindowDate() As Date
        Get
            Return _DueWindowDate
        End Get
        Set(ByVal value As Date)
            _DueWindowDate = value
        End Set
    End Property

    Public Property IsWeekDayReportingExempted() As Boolean
        Get
            Return _IsWeekDayReportingExempted
        End Get
        Set(ByVal value As Boolean)
            _IsWeekDayReportingExempted = value
        End Set
    End Property

    Public Property MondayExempted() As Boolean
        Get
            Return _MondayExempted
        End Get
        Set(ByVal value As Boolean)
            _MondayExempted = value
        End Set
    End Property

    Public Property TuesdayExempted() As Boolean
        Get
            Return _TuesdayExempted
        End Get
        Set(ByVal value As Boolean)
            _TuesdayExempted = value
        End Set
    End Property

    Public Property WednesdayExempted() As Boolean
        Get
            Return _WednesdayExempted
        End Get
        Set(ByVal value As Boolean)
            _WednesdayExempted = value
        End Set
    End Property

    Public Property ThursdayExempted() As Boolean
        Get
            Return _ThursdayExempted
        End Get
        Set(ByVal value As Boolean)
            _ThursdayExempted = value
        End Set
    End Property

    Public Property FridayExempted() As Boolean
        Get
            Return _FridayExempted
        End Get
        Set(ByVal value As Boolean)
            _FridayExempted = value
        End Set
    End Property

    Public Property SaturdayExempted() As Boolean
        Get
            Return _SaturdayExempted
        End Get
        Set(ByVal value As Boolean)
            _SaturdayExempted = value
        End Set
    End Property

    Public Property SundayExempted() As Boolean
        Get
            Return _SundayExempted
        End Get
        Set(ByVal value As Boolean)
            _SundayExempted = value
        End Set
    End Property

    ''' <summary>
    ''' Each database method reads this field at call time, so changing it sends later loads and
    ''' saves to another database.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    Public Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(ByVal value As String)
            _VesselsConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Creates an unsaved job with a fresh GUID ItemStamp. The count is read from the database at
    ''' construction and read again by UpdateNew just before the insert.
    ''' </summary>
    Sub New(ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String, Optional UploadData As Boolean = True, Optional ByVal SetJobCount As Boolean = True)
        ' The stamp is created first, so the row that UpdateNew later inserts carries this GUID as
        ' MAJ_ItemStamp.
        _ItemStamp = Guid.NewGuid.ToString
        ' The connection strings are set before funSetJobCount runs below, because that function
        ' reads _ConnectionString. With an empty string it returns 1.
        _ConnectionString = DatabaseConnectionString
        _VesselsConnectionString = VesselsConnectionString
        _IsDeleted = False
        _IsActive = True
        _IsReported = False
        _IsCriticalEquipment = False
        _IsConfirmRequired = False
        If (SetJobCount) Then
            _Count = funSetJobCount()
        Else
            _Count = 0
        End If
        _JobNumber = ""
        _JobTitle = ""
        ' This default type has no letter in SetJobNumber, so a number built from it would start
        ' with "-", which IsNumberValid reports as a missing job type.
        _JobType = "Periodic Maintenance"
        _SurveyNumber = ""
        _CriticalEquipmentNumber = ""
        _ComponentItemStamp = ""
        _ComponentNumber = ""
        _ComponentTitle = ""
        _ComponentTitleEng = ""
        _ComponenentRemarks = ""
        _LayoutItemStamp = ""
        _LayoutNumber = ""
        _LayoutTitle = ""
        _Department = ""
        _Incharged = ""
        _ConfirmPosition = ""
        _Description = ""
        _Notes = ""
        _PeriodType = ""
        _Period = 0
        ' Today is a placeholder. With PeriodType still empty, SetDueDatesHours leaves it, so a
        ' new job shows today as due until a period type is set and the due values are recomputed.
        _DueDate = Date.Today
        _DueRunHours = 0
        _AdvanceDiffer = 0
        _LastReportDate = Date.Today
        _LastReportRunHours = 0
        _LastReportWeekNumber = 0
        _RunHoursAlert = 95
        _ActualRunHours = 0
        _PercentGone = 0
        _AdvancedReportItemStamp = ""
        _AdvancedReportTitle = ""
        _AdvancedReportComments = ""
        _AdvancedReportFile = ""
        _AdvancedReportType = ""
        _AdvancedReportXml = ""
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
        ' A window one unit wide. IsDueWindow starts False, so this value has no effect until the
        ' window is switched on.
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
        ' The order matters. The component load sets ActualRunHours, and the layout load may
        ' replace period and department. The last-report load needs the period and due values, and
        ' SetDueDatesHours reads all of them, so it runs last. With empty component and layout
        ' stamps, the first two calls only clear fields.
        If UploadData Then
            procGetComponentDataByItemStamp()
            GetLayoutDataByItemStamp(_LayoutItemStamp)
            ' JobNumber is still empty at this point, so the report query looks for rows whose
            ' MAR_JobNumber is an empty string. When there are none, the job counts as unreported
            ' and the backward calculation runs with the default period, which matches no case.
            procGetLastReportData()
            procGetAdvancedReportDataByItemStamp()
            ' The job type is passed empty, so the number starts with "-". With RemainCount False,
            ' a fresh count is taken here even when SetJobCount was False. SetJobCount False
            ' therefore keeps Count at 0 only when UploadData is False.
            SetJobNumber(_Department, "", False)
            ' With the default PeriodType no due value or PercentGone is computed here. Only
            ' DueWindowDate is set, equal to DueDate, because IsDueWindow is False.
            SetDueDatesHours()
        End If
    End Sub

    ''' <summary>
    ''' Creates an unsaved job attached to a component. Only Component.ItemStamp is read from the
    ''' argument.
    ''' </summary>
    Sub New(ByRef Component As clsMAComponent, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
        ' Same start as the first constructor, but the count and the full data load always run,
        ' with no switches.
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = DatabaseConnectionString
        _VesselsConnectionString = VesselsConnectionString
        _IsDeleted = False
        _IsActive = True
        _IsReported = False
        _IsCriticalEquipment = False
        _IsConfirmRequired = False
        _Count = funSetJobCount()
        _JobNumber = ""
        _JobTitle = ""
        _JobType = "Periodic Maintenance"
        _SurveyNumber = ""
        _CriticalEquipmentNumber = ""
        ' Only the component's stamp is taken. The component's number and titles are fetched fresh
        ' by procGetComponentDataByItemStamp below. Component is never reassigned, so passing it
        ' ByRef changes nothing for the caller.
        _ComponentItemStamp = Component.ItemStamp
        _ComponentNumber = ""
        _ComponentTitle = ""
        _ComponenentRemarks = ""
        _LayoutItemStamp = ""
        _LayoutNumber = ""
        _LayoutTitle = ""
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
        _LastReportDate = Date.Today
        _LastReportRunHours = 0
        _LastReportWeekNumber = 0
        _RunHoursAlert = 95
        _ActualRunHours = 0
        _PercentGone = 0
        _AdvancedReportItemStamp = ""
        _AdvancedReportTitle = ""
        _AdvancedReportComments = ""
        _AdvancedReportFile = ""
        _AdvancedReportType = ""
        _AdvancedReportXml = ""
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
        ' The component is loaded first so that ActualRunHours is in place before SetDueDatesHours
        ' computes PercentGone.
        procGetComponentDataByItemStamp()
        ' LayoutItemStamp is still empty here, so this call only clears the layout number and
        ' title. The period values stay at their defaults.
        GetLayoutDataByItemStamp(_LayoutItemStamp)
        procGetLastReportData()
        procGetAdvancedReportDataByItemStamp()
        ' RemainCount is False, so the count taken above is drawn again. Department is still
        ' empty, so the lookup finds a letter only if a department has an empty title; otherwise
        ' the number starts with "--".
        SetJobNumber(_Department, "", False)
        ' PeriodType is still empty, so this sets only DueWindowDate.
        SetDueDatesHours()
    End Sub

    ''' <summary>
    ''' Loads a job by ItemStamp. If no row matches, the fields are reset to defaults but the given
    ''' stamp is kept, so a later UpdateNew inserts under that stamp. An empty stamp gets a new
    ''' GUID. With an empty connection string, only the stamp and the two connection strings are
    ''' set, and every other field keeps its type default: Nothing for strings, 0 for numbers,
    ''' Date.MinValue for dates.
    ''' </summary>
    Sub New(ByVal ItemStamp As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String, Optional UploadData As Boolean = True)
        ' A non-empty stamp means load. The Else branch at the end builds a fresh job with a new
        ' GUID instead.
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = DatabaseConnectionString
            _VesselsConnectionString = VesselsConnectionString
            If _ConnectionString <> "" Then
                ' SQL first holds the connection string and is then reused for the query text. The
                ' same pattern appears in every database method of this class.
                Dim SQL As String = _ConnectionString
                Dim myConnection As New SqlConnection(SQL)
                SQL = "SELECT * FROM MAJobs WHERE MAJ_ItemStamp=@MAJ_ItemStamp"
                Dim myCommand As New SqlCommand(SQL, myConnection)
                ' The stamp is bound as a parameter and never spliced into the SQL text, so quotes
                ' in it cannot change the query.
                myCommand.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)
                Try
                    myConnection.Open()
                    Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                    ' Only the first row returned is read.
                    If myReader.Read Then
                        _ItemStamp = myReader("MAJ_ItemStamp").ToString
                        ' Columns read without ToString must not be NULL; a DBNull cannot convert
                        ' and throws. The Catch shows the message, and the fields after the
                        ' failing column are never read.
                        _IsDeleted = myReader("MAJ_IsDeleted")
                        _IsActive = myReader("MAJ_IsActive")
                        _IsReported = myReader("MAJ_IsReported")
                        _IsCriticalEquipment = myReader("MAJ_IsCriticalEquipment")
                        _IsConfirmRequired = myReader("MAJ_IsConfirmRequired")
                        _Count = myReader("MAJ_Count")
                        ' The job number is read here, before the report loaders below, which look
                        ' reports up by it.
                        _JobNumber = myReader("MAJ_JobNumber").ToString
                        _JobTitle = myReader("MAJ_JobTitle").ToString
                        _JobType = myReader("MAJ_JobType").ToString
                        _SurveyNumber = myReader("MAJ_SurveyNumber").ToString
                        _CriticalEquipmentNumber = myReader("MAJ_CriticalEquipmentNumber").ToString
                        _ComponentItemStamp = myReader("MAJ_ComponentItemStamp").ToString
                        ' The layout stamp is only read here. Its template values are applied by
                        ' GetLayoutDataByItemStamp below.
                        _LayoutItemStamp = myReader("MAJ_LayoutItemStamp").ToString
                        _Department = myReader("MAJ_Department").ToString
                        _Incharged = myReader("MAJ_Incharged").ToString
                        _ConfirmPosition = myReader("MAJ_ConfirmPosition").ToString
                        _Description = myReader("MAJ_Description").ToString
                        _Notes = myReader("MAJ_Notes").ToString
                        _PeriodType = myReader("MAJ_PeriodType").ToString
                        ' The stored period and due columns are read first, so when no layout row
                        ' matches they stay in effect for procGetLastReportData and
                        ' SetDueDatesHours.
                        _Period = myReader("MAJ_Period")
                        _DueDate = myReader("MAJ_DueDate")
                        _DueRunHours = myReader("MAJ_DueRunHours")
                        _AdvanceDiffer = myReader("MAJ_AdvanceDiffer")
                        _RunHoursAlert = myReader("MAJ_RunHoursAlert")
                        _AdvancedReportItemStamp = myReader("MAJ_AdvancedReportItemStamp").ToString
                        _MultireportMasterJob = myReader("MAJ_MultireportMasterJob").ToString
                        _APNCode = myReader("MAJ_APNCode").ToString
                        _APNUnit = myReader("MAJ_APNUnit").ToString
                        ' Converted implicitly to Single, so the column must hold a non-NULL
                        ' number.
                        _APNRangeL = myReader("MAJ_APNRangeL")
                        _APNRangeH = myReader("MAJ_APNRangeH")
                        _APNLocation = myReader("MAJ_APNLocation").ToString
                        _APNNumber = myReader("MAJ_APNNumber").ToString
                        _APNFunction = myReader("MAJ_APNFunction").ToString
                        _DeviceTitle = myReader("MAJ_DeviceTitle").ToString
                        _IsDueWindow = myReader("MAJ_IsDueWindow")
                        _DueWindowType = myReader("MAJ_DueWindowType").ToString
                        _DueWindowValue = myReader("MAJ_DueWindowValue")
                        _DueWindowDate = myReader("MAJ_DueWindowDate")
                        _IsWeekDayReportingExempted = myReader("MAJ_IsWeekDayReportingExempted")
                        _MondayExempted = myReader("MAJ_MondayExempted")
                        _TuesdayExempted = myReader("MAJ_TuesdayExempted")
                        _WednesdayExempted = myReader("MAJ_WednesdayExempted")
                        _ThursdayExempted = myReader("MAJ_ThursdayExempted")
                        _FridayExempted = myReader("MAJ_FridayExempted")
                        _SaturdayExempted = myReader("MAJ_SaturdayExempted")
                        _SundayExempted = myReader("MAJ_SundayExempted")
                        ' With UploadData False, the last report, advanced report and due values
                        ' are not computed. LastReportDate, LastReportRunHours and PercentGone
                        ' keep their type defaults, while the layout values are still applied.
                        If UploadData Then
                            ' Component first, so ActualRunHours is set before PercentGone is
                            ' computed.
                            procGetComponentDataByItemStamp()
                            ' With a linked layout, the period, department, run hours alert,
                            ' advanced report stamp, APN code and due window values just read from
                            ' MAJobs are replaced by the layout's. The stored columns only take
                            ' effect when no layout row is found.
                            GetLayoutDataByItemStamp(_LayoutItemStamp)
                            ' This runs after the layout load. For an unreported job with a
                            ' layout, the last report is therefore worked back with the layout's
                            ' period rather than the stored one.
                            procGetLastReportData()
                            ' Reloads the advanced report from the stamp now in effect, which the
                            ' layout load may have just replaced with the layout's stamp.
                            procGetAdvancedReportDataByItemStamp()
                            SetDueDatesHours()
                        Else
                            ' Only component and layout data are fetched. DueDate, DueRunHours and
                            ' DueWindowDate stay exactly as read from the row.
                            procGetComponentDataByItemStamp()
                            GetLayoutDataByItemStamp(_LayoutItemStamp)
                        End If
                    Else
                        ' No row matched. The connection strings get the same values again, and
                        ' the given stamp stays in _ItemStamp.
                        _ConnectionString = DatabaseConnectionString
                        _VesselsConnectionString = VesselsConnectionString
                        _IsDeleted = False
                        _IsActive = True
                        _IsReported = False
                        _IsCriticalEquipment = False
                        _IsConfirmRequired = False
                        ' Unlike the first constructor, the count is 0 here and no job number is
                        ' built, so JobNumber stays empty until the caller sets one.
                        _Count = 0
                        _JobNumber = ""
                        _JobTitle = ""
                        _JobType = "Periodic Maintenance"
                        _SurveyNumber = ""
                        _CriticalEquipmentNumber = ""
                        _ComponentItemStamp = ""
                        _ComponentNumber = ""
                        _ComponentTitle = ""
                        _ComponentTitleEng = ""
                        _ComponenentRemarks = ""
                        _LayoutItemStamp = ""
                        _LayoutNumber = ""
                        _LayoutTitle = ""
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
                        _LastReportDate = Date.Today
                        _LastReportRunHours = 0
                        _LastReportWeekNumber = 0
                        _RunHoursAlert = 95
                        _ActualRunHours = 0
                        _PercentGone = 0
                        _AdvancedReportItemStamp = ""
                        _AdvancedReportTitle = ""
                        _AdvancedReportComments = ""
                        _AdvancedReportFile = ""
                        _AdvancedReportType = ""
                        _AdvancedReportXml = ""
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
                        ' All stamps were cleared, so these loaders only reset fields, and the
                        ' report lookup runs with an empty job number.
                        procGetComponentDataByItemStamp()
                        GetLayoutDataByItemStamp(_LayoutItemStamp)
                        procGetLastReportData()
                        procGetAdvancedReportDataByItemStamp()
                        SetDueDatesHours()
                    End If
                    myReader.Close()
                    myConnection.Close()
                Catch ex As Exception
                    ' The exception is not rethrown, so the caller cannot tell from the object
                    ' that the load failed. Only the message box shows it.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp creates a new job like the first constructor, but with count 0 and no
            ' job number built.
            _ItemStamp = Guid.NewGuid.ToString
            _ConnectionString = DatabaseConnectionString
            _VesselsConnectionString = VesselsConnectionString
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
            _ComponentNumber = ""
            _ComponentTitle = ""
            _ComponentTitleEng = ""
            _ComponenentRemarks = ""
            _LayoutItemStamp = ""
            _LayoutNumber = ""
            _LayoutTitle = ""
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
            _LastReportDate = Date.Today
            _LastReportRunHours = 0
            _LastReportWeekNumber = 0
            _RunHoursAlert = 95
            _ActualRunHours = 0
            _PercentGone = 0
            _AdvancedReportItemStamp = ""
            _AdvancedReportTitle = ""
            _AdvancedReportComments = ""
            _AdvancedReportFile = ""
            _AdvancedReportType = ""
            _AdvancedReportXml = ""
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
            ' Each stamp is empty here, so the four loaders only reset fields, and
            ' SetDueDatesHours finds no period type to compute.
            procGetComponentDataByItemStamp()
            GetLayoutDataByItemStamp(_LayoutItemStamp)
            procGetLastReportData()
            procGetAdvancedReportDataByItemStamp()
            SetDueDatesHours()
        End If
    End Sub

    ''' <summary>
    ''' Reloads this object from the row with exactly this job number. When found, the given number
    ''' is kept as JobNumber and MAJ_JobNumber is not re-read.
    ''' </summary>
    Public Sub LoadByNumber(ByVal JobNumber As String, Optional UploadData As Boolean = True)
        ' An empty number resets the object to a fresh job, as in the Else branch at the end.
        If JobNumber <> "" Then
            ' Assigned before the query so that the report loaders below use it. The not-found
            ' branch clears it again.
            _JobNumber = JobNumber
            ' With an empty connection string only JobNumber changes, and every other field keeps
            ' its current value.
            If _ConnectionString <> "" Then
                Dim SQL As String = _ConnectionString
                Dim myConnection As New SqlConnection(SQL)
                SQL = "SELECT * FROM MAJobs WHERE MAJ_JobNumber=@MAJ_JobNumber"
                Dim myCommand As New SqlCommand(SQL, myConnection)
                ' The match is exact on MAJ_JobNumber. If several rows share a number, deleted
                ' ones included, the first row read wins.
                myCommand.Parameters.AddWithValue("@MAJ_JobNumber", JobNumber)
                Try
                    myConnection.Open()
                    Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                    If myReader.Read Then
                        ' The row's stamp replaces the current one, so later saves through this
                        ' object target the loaded row.
                        _ItemStamp = myReader("MAJ_ItemStamp").ToString
                        _IsDeleted = myReader("MAJ_IsDeleted")
                        _IsActive = myReader("MAJ_IsActive")
                        _IsReported = myReader("MAJ_IsReported")
                        _IsCriticalEquipment = myReader("MAJ_IsCriticalEquipment")
                        _IsConfirmRequired = myReader("MAJ_IsConfirmRequired")
                        _Count = myReader("MAJ_Count")
                        ' Goes through the JobTitle property, which stores the value in the same
                        ' field as the other lines do directly.
                        JobTitle = myReader("MAJ_JobTitle").ToString
                        _JobType = myReader("MAJ_JobType").ToString
                        _SurveyNumber = myReader("MAJ_SurveyNumber").ToString
                        _CriticalEquipmentNumber = myReader("MAJ_CriticalEquipmentNumber").ToString
                        _ComponentItemStamp = myReader("MAJ_ComponentItemStamp").ToString
                        _LayoutItemStamp = myReader("MAJ_LayoutItemStamp").ToString
                        _Department = myReader("MAJ_Department").ToString
                        _Incharged = myReader("MAJ_Incharged").ToString
                        _ConfirmPosition = myReader("MAJ_ConfirmPosition").ToString
                        _Description = myReader("MAJ_Description").ToString
                        _Notes = myReader("MAJ_Notes").ToString
                        _PeriodType = myReader("MAJ_PeriodType").ToString
                        _Period = myReader("MAJ_Period")
                        _DueDate = myReader("MAJ_DueDate")
                        _DueRunHours = myReader("MAJ_DueRunHours")
                        _AdvanceDiffer = myReader("MAJ_AdvanceDiffer")
                        _RunHoursAlert = myReader("MAJ_RunHoursAlert")
                        _AdvancedReportItemStamp = myReader("MAJ_AdvancedReportItemStamp").ToString
                        _MultireportMasterJob = myReader("MAJ_MultireportMasterJob").ToString
                        _APNCode = myReader("MAJ_APNCode").ToString
                        _APNUnit = myReader("MAJ_APNUnit").ToString
                        _APNRangeL = myReader("MAJ_APNRangeL")
                        _APNRangeH = myReader("MAJ_APNRangeH")
                        _APNLocation = myReader("MAJ_APNLocation").ToString
                        _APNNumber = myReader("MAJ_APNNumber").ToString
                        _APNFunction = myReader("MAJ_APNFunction").ToString
                        _DeviceTitle = myReader("MAJ_DeviceTitle").ToString
                        _IsDueWindow = myReader("MAJ_IsDueWindow")
                        _DueWindowType = myReader("MAJ_DueWindowType").ToString
                        _DueWindowValue = myReader("MAJ_DueWindowValue")
                        _DueWindowDate = myReader("MAJ_DueWindowDate")
                        _IsWeekDayReportingExempted = myReader("MAJ_IsWeekDayReportingExempted")
                        _MondayExempted = myReader("MAJ_MondayExempted")
                        _TuesdayExempted = myReader("MAJ_TuesdayExempted")
                        _WednesdayExempted = myReader("MAJ_WednesdayExempted")
                        _ThursdayExempted = myReader("MAJ_ThursdayExempted")
                        _FridayExempted = myReader("MAJ_FridayExempted")
                        _SaturdayExempted = myReader("MAJ_SaturdayExempted")
                        _SundayExempted = myReader("MAJ_SundayExempted")
                        ' With UploadData False, last report, advanced report and due values are
                        ' not refreshed. Unlike in the constructor, they keep the values of
                        ' whatever job this object held before.
                        If UploadData Then
                            procGetComponentDataByItemStamp()
                            GetLayoutDataByItemStamp(_LayoutItemStamp)
                            procGetLastReportData()
                            procGetAdvancedReportDataByItemStamp()
                            SetDueDatesHours()
                        Else
                            procGetComponentDataByItemStamp()
                            GetLayoutDataByItemStamp(_LayoutItemStamp)
                        End If
                    Else
                        ' No row matched. ItemStamp and the connection strings are left as they
                        ' were, so a later save still addresses the previous stamp.
                        _IsDeleted = False
                        _IsActive = True
                        _IsReported = False
                        _IsCriticalEquipment = False
                        _IsConfirmRequired = False
                        _Count = 0
                        ' The number given by the caller is dropped here.
                        _JobNumber = ""
                        _JobTitle = ""
                        _JobType = "Periodic Maintenance"
                        _SurveyNumber = ""
                        _CriticalEquipmentNumber = ""
                        _ComponentItemStamp = ""
                        _ComponentNumber = ""
                        _ComponentTitle = ""
                        _ComponentTitleEng = ""
                        _ComponenentRemarks = ""
                        _LayoutItemStamp = ""
                        _LayoutNumber = ""
                        _LayoutTitle = ""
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
                        _LastReportDate = Date.Today
                        _LastReportRunHours = 0
                        _LastReportWeekNumber = 0
                        _RunHoursAlert = 95
                        _ActualRunHours = 0
                        _PercentGone = 0
                        _AdvancedReportItemStamp = ""
                        _AdvancedReportTitle = ""
                        _AdvancedReportComments = ""
                        _AdvancedReportFile = ""
                        _AdvancedReportType = ""
                        _AdvancedReportXml = ""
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
                        ' All stamps were reset, so this load only clears fields, and the report
                        ' query runs with an empty number.
                        If UploadData Then
                            procGetComponentDataByItemStamp()
                            GetLayoutDataByItemStamp(_LayoutItemStamp)
                            procGetLastReportData()
                            procGetAdvancedReportDataByItemStamp()
                            SetDueDatesHours()
                        Else
                            procGetComponentDataByItemStamp()
                            GetLayoutDataByItemStamp(_LayoutItemStamp)
                        End If
                    End If
                    myReader.Close()
                    myConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty number gives a new GUID stamp. The connection strings are kept.
            _ItemStamp = Guid.NewGuid.ToString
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
            _ComponentNumber = ""
            _ComponentTitle = ""
            _ComponentTitleEng = ""
            _ComponenentRemarks = ""
            _LayoutItemStamp = ""
            _LayoutNumber = ""
            _LayoutTitle = ""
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
            _LastReportDate = Date.Today
            _LastReportRunHours = 0
            _LastReportWeekNumber = 0
            _RunHoursAlert = 95
            _ActualRunHours = 0
            _PercentGone = 0
            _AdvancedReportItemStamp = ""
            _AdvancedReportTitle = ""
            _AdvancedReportComments = ""
            _AdvancedReportFile = ""
            _AdvancedReportType = ""
            _AdvancedReportXml = ""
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
            If UploadData Then
                procGetComponentDataByItemStamp()
                GetLayoutDataByItemStamp(_LayoutItemStamp)
                procGetLastReportData()
                procGetAdvancedReportDataByItemStamp()
                SetDueDatesHours()
            Else
                procGetComponentDataByItemStamp()
                GetLayoutDataByItemStamp(_LayoutItemStamp)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads this object by ItemStamp and always recomputes the due values. When no row matches,
    ''' the given stamp is kept and the other fields are reset.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)
        ' Unlike LoadByNumber, there is no UploadData switch. The full chain of loaders runs in
        ' each branch that sets fields.
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            ' With an empty connection string only ItemStamp changes.
            If _ConnectionString <> "" Then
                Dim SQL As String = _ConnectionString
                Dim myConnection As New SqlConnection(SQL)
                SQL = "SELECT * FROM MAJobs WHERE MAJ_ItemStamp=@MAJ_ItemStamp"
                Dim myCommand As New SqlCommand(SQL, myConnection)
                ' Bound to the argument, which equals _ItemStamp at this point.
                myCommand.Parameters.AddWithValue("@MAJ_ItemStamp", ItemStamp)
                Try
                    myConnection.Open()
                    Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                    If myReader.Read Then
                        _ItemStamp = myReader("MAJ_ItemStamp").ToString
                        _IsDeleted = myReader("MAJ_IsDeleted")
                        _IsActive = myReader("MAJ_IsActive")
                        _IsReported = myReader("MAJ_IsReported")
                        _IsCriticalEquipment = myReader("MAJ_IsCriticalEquipment")
                        _IsConfirmRequired = myReader("MAJ_IsConfirmRequired")
                        _Count = myReader("MAJ_Count")
                        _JobNumber = myReader("MAJ_JobNumber").ToString
                        _JobTitle = myReader("MAJ_JobTitle").ToString
                        _JobType = myReader("MAJ_JobType").ToString
                        _SurveyNumber = myReader("MAJ_SurveyNumber").ToString
                        _CriticalEquipmentNumber = myReader("MAJ_CriticalEquipmentNumber").ToString
                        _ComponentItemStamp = myReader("MAJ_ComponentItemStamp").ToString
                        _LayoutItemStamp = myReader("MAJ_LayoutItemStamp").ToString
                        _Department = myReader("MAJ_Department").ToString
                        _Incharged = myReader("MAJ_Incharged").ToString
                        _ConfirmPosition = myReader("MAJ_ConfirmPosition").ToString
                        _Description = myReader("MAJ_Description").ToString
                        _Notes = myReader("MAJ_Notes").ToString
                        _PeriodType = myReader("MAJ_PeriodType").ToString
                        _Period = myReader("MAJ_Period")
                        _DueDate = myReader("MAJ_DueDate")
                        _DueRunHours = myReader("MAJ_DueRunHours")
                        _AdvanceDiffer = myReader("MAJ_AdvanceDiffer")
                        _RunHoursAlert = myReader("MAJ_RunHoursAlert")
                        _AdvancedReportItemStamp = myReader("MAJ_AdvancedReportItemStamp").ToString
                        _MultireportMasterJob = myReader("MAJ_MultireportMasterJob").ToString
                        _APNCode = myReader("MAJ_APNCode").ToString
                        _APNUnit = myReader("MAJ_APNUnit").ToString
                        _APNRangeL = myReader("MAJ_APNRangeL")
                        _APNRangeH = myReader("MAJ_APNRangeH")
                        _APNLocation = myReader("MAJ_APNLocation").ToString
                        _APNNumber = myReader("MAJ_APNNumber").ToString
                        _APNFunction = myReader("MAJ_APNFunction").ToString
                        _DeviceTitle = myReader("MAJ_DeviceTitle").ToString
                        _IsDueWindow = myReader("MAJ_IsDueWindow")
                        _DueWindowType = myReader("MAJ_DueWindowType").ToString
                        _DueWindowValue = myReader("MAJ_DueWindowValue")
                        _DueWindowDate = myReader("MAJ_DueWindowDate")
                        _IsWeekDayReportingExempted = myReader("MAJ_IsWeekDayReportingExempted")
                        _MondayExempted = myReader("MAJ_MondayExempted")
                        _TuesdayExempted = myReader("MAJ_TuesdayExempted")
                        _WednesdayExempted = myReader("MAJ_WednesdayExempted")
                        _ThursdayExempted = myReader("MAJ_ThursdayExempted")
                        _FridayExempted = myReader("MAJ_FridayExempted")
                        _SaturdayExempted = myReader("MAJ_SaturdayExempted")
                        _SundayExempted = myReader("MAJ_SundayExempted")
                        ' Same order as the constructors: component, layout, last report, advanced
                        ' report, then due values.
                        procGetComponentDataByItemStamp()
                        GetLayoutDataByItemStamp(_LayoutItemStamp)
                        procGetLastReportData()
                        procGetAdvancedReportDataByItemStamp()
                        SetDueDatesHours()
                    Else
                        ' No row matched. The given stamp and the connection strings stay.
                        ' Everything else takes the new-job defaults, with count 0 and an empty
                        ' number.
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
                        _ComponentNumber = ""
                        _ComponentTitle = ""
                        _ComponentTitleEng = ""
                        _ComponenentRemarks = ""
                        _LayoutItemStamp = ""
                        _LayoutNumber = ""
                        _LayoutTitle = ""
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
                        _LastReportDate = Date.Today
                        _LastReportRunHours = 0
                        _LastReportWeekNumber = 0
                        _RunHoursAlert = 95
                        _ActualRunHours = 0
                        _PercentGone = 0
                        _AdvancedReportItemStamp = ""
                        _AdvancedReportTitle = ""
                        _AdvancedReportComments = ""
                        _AdvancedReportFile = ""
                        _AdvancedReportType = ""
                        _AdvancedReportXml = ""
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
                        procGetComponentDataByItemStamp()
                        GetLayoutDataByItemStamp(_LayoutItemStamp)
                        procGetLastReportData()
                        procGetAdvancedReportDataByItemStamp()
                        SetDueDatesHours()
                    End If
                    myReader.Close()
                    myConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp gives a new GUID and the new-job defaults. The connection strings are
            ' kept.
            _ItemStamp = Guid.NewGuid.ToString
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
            _ComponentNumber = ""
            _ComponentTitle = ""
            _ComponentTitleEng = ""
            _ComponenentRemarks = ""
            _LayoutItemStamp = ""
            _LayoutNumber = ""
            _LayoutTitle = ""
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
            _LastReportDate = Date.Today
            _LastReportRunHours = 0
            _LastReportWeekNumber = 0
            _RunHoursAlert = 95
            _ActualRunHours = 0
            _PercentGone = 0
            _AdvancedReportItemStamp = ""
            _AdvancedReportTitle = ""
            _AdvancedReportComments = ""
            _AdvancedReportFile = ""
            _AdvancedReportType = ""
            _AdvancedReportXml = ""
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
            procGetComponentDataByItemStamp()
            GetLayoutDataByItemStamp(_LayoutItemStamp)
            procGetLastReportData()
            procGetAdvancedReportDataByItemStamp()
            SetDueDatesHours()
        End If
    End Sub

    ''' <summary>
    ''' Inserts this job as a new row, then writes an export entry of type "N" and an audit entry
    ''' "New". Returns the rows affected on insert, -1 when a row with this job number already
    ''' exists (deleted rows included), and -4 for an empty connection string. On an exception the
    ''' message is shown and the function ends without a Return, so the caller gets 0.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' Without a connection string nothing is checked or written, and -4 is returned.
        If _ConnectionString <> "" Then
            Dim SQL As String = _ConnectionString
            Dim myConnection As New SqlConnection(SQL)
            ' The duplicate check uses the number the object holds before renumbering. The number
            ' actually inserted is built afterwards from a fresh count, so the check and the
            ' insert can refer to different numbers.
            SQL = "SELECT * FROM MAJobs WHERE MAJ_JobNumber=@MAJ_JobNumber"
            Dim myCommand As New SqlCommand(SQL, myConnection)
            myCommand.Parameters.AddWithValue("@MAJ_JobNumber", _JobNumber)
            Try
                ' One connection serves both the check and the insert. It is opened once here.
                myConnection.Open()
                Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                ' The existence check is by job number, not by ItemStamp.
                If Not myReader.Read Then
                    ' The reader is closed before the connection is reused, because a
                    ' SqlConnection without multiple active result sets allows only one open
                    ' reader.
                    myReader.Close()
                    ' The INSERT has no column list, so the order of the VALUES list must match
                    ' the column order of MAJobs exactly, with IsActive and Notes at the end.
                    ' Parameters are bound by name, so the order of the AddWithValue calls below
                    ' does not matter. A column added to the table needs a value at the matching
                    ' position here.
                    SQL = "INSERT INTO MAJobs VALUES (@MAJ_ItemStamp, @MAJ_IsDeleted, @MAJ_IsReported, @MAJ_IsCriticalEquipment, @MAJ_IsConfirmRequired, @MAJ_Count, @MAJ_JobNumber, @MAJ_JobTitle, @MAJ_JobType, @MAJ_SurveyNumber, @MAJ_ComponentItemStamp, @MAJ_LayoutItemStamp, @MAJ_Department, @MAJ_Incharged, @MAJ_ConfirmPosition, @MAJ_Description, @MAJ_PeriodType, @MAJ_Period, @MAJ_DueDate, @MAJ_DueRunHours, @MAJ_AdvanceDiffer, @MAJ_RunHoursAlert, @MAJ_AdvancedReportItemStamp, @MAJ_MultireportMasterJob, @MAJ_APNCode, @MAJ_APNUnit, @MAJ_APNRangeL, @MAJ_APNRangeH, @MAJ_APNLocation, @MAJ_APNNumber, @MAJ_APNFunction, @MAJ_DeviceTitle, @MAJ_CriticalEquipmentNumber, @MAJ_IsDueWindow, @MAJ_DueWindowType, @MAJ_DueWindowValue, @MAJ_DueWindowDate, @MAJ_IsWeekDayReportingExempted, @MAJ_MondayExempted, @MAJ_TuesdayExempted, @MAJ_WednesdayExempted, @MAJ_ThursdayExempted, @MAJ_FridayExempted, @MAJ_SaturdayExempted, @MAJ_SundayExempted, @MAJ_IsActive, @MAJ_Notes)"
                    ' The insert command reuses the connection that the check opened.
                    Dim command As New SqlCommand(SQL, myConnection)
                    ' Every placeholder in the VALUES list needs one AddWithValue below. A
                    ' placeholder without a parameter makes ExecuteNonQuery throw, and the Catch
                    ' then shows the message.
                    command.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)
                    command.Parameters.AddWithValue("@MAJ_IsDeleted", _IsDeleted)
                    command.Parameters.AddWithValue("@MAJ_IsActive", _IsActive)
                    command.Parameters.AddWithValue("@MAJ_IsReported", _IsReported)
                    command.Parameters.AddWithValue("@MAJ_IsCriticalEquipment", _IsCriticalEquipment)
                    command.Parameters.AddWithValue("@MAJ_IsConfirmRequired", _IsConfirmRequired)
                    ' The first two characters of the current number are kept as the
                    ' type-and-department prefix. The count is taken again just before the insert,
                    ' so the stored number uses MAX(MAJ_Count)+1 as of this moment, not the count
                    ' taken when the object was built. A number shorter than two characters makes
                    ' Substring throw; the Catch shows the message and nothing is inserted.
                    Dim Jobcount As String = _JobNumber.Substring(0, 2)
                    ' procSetJobNumber replaces _Count and _JobNumber, and both are bound only
                    ' after this call, so the row gets the fresh values. Binding them above this
                    ' call would store the old ones.
                    procSetJobNumber(Jobcount)
                    command.Parameters.AddWithValue("@MAJ_Count", _Count)
                    command.Parameters.AddWithValue("@MAJ_JobNumber", _JobNumber)
                    command.Parameters.AddWithValue("@MAJ_JobTitle", _JobTitle)
                    command.Parameters.AddWithValue("@MAJ_JobType", _JobType)
                    command.Parameters.AddWithValue("@MAJ_SurveyNumber", _SurveyNumber)
                    command.Parameters.AddWithValue("@MAJ_CriticalEquipmentNumber", _CriticalEquipmentNumber)
                    command.Parameters.AddWithValue("@MAJ_ComponentItemStamp", _ComponentItemStamp)
                    command.Parameters.AddWithValue("@MAJ_LayoutItemStamp", _LayoutItemStamp)
                    command.Parameters.AddWithValue("@MAJ_Department", _Department)
                    command.Parameters.AddWithValue("@MAJ_Incharged", _Incharged)
                    command.Parameters.AddWithValue("@MAJ_ConfirmPosition", _ConfirmPosition)
                    command.Parameters.AddWithValue("@MAJ_Description", _Description)
                    command.Parameters.AddWithValue("@MAJ_Notes", _Notes)
                    command.Parameters.AddWithValue("@MAJ_PeriodType", _PeriodType)
                    command.Parameters.AddWithValue("@MAJ_Period", _Period)
                    ' DueDate, DueRunHours and DueWindowDate are stored as last computed in
                    ' memory. The insert does not recompute them.
                    command.Parameters.AddWithValue("@MAJ_DueDate", _DueDate)
                    command.Parameters.AddWithValue("@MAJ_DueRunHours", _DueRunHours)
                    command.Parameters.AddWithValue("@MAJ_AdvanceDiffer", _AdvanceDiffer)
                    command.Parameters.AddWithValue("@MAJ_RunHoursAlert", _RunHoursAlert)
                    command.Parameters.AddWithValue("@MAJ_AdvancedReportItemStamp", _AdvancedReportItemStamp)
                    command.Parameters.AddWithValue("@MAJ_MultireportMasterJob", _MultireportMasterJob)
                    command.Parameters.AddWithValue("@MAJ_APNCode", _APNCode)
                    command.Parameters.AddWithValue("@MAJ_APNUnit", _APNUnit)
                    command.Parameters.AddWithValue("@MAJ_APNRangeL", _APNRangeL)
                    command.Parameters.AddWithValue("@MAJ_APNRangeH", _APNRangeH)
                    command.Parameters.AddWithValue("@MAJ_APNLocation", _APNLocation)
                    command.Parameters.AddWithValue("@MAJ_APNNumber", _APNNumber)
                    command.Parameters.AddWithValue("@MAJ_APNFunction", _APNFunction)
                    command.Parameters.AddWithValue("@MAJ_DeviceTitle", _DeviceTitle)
                    command.Parameters.AddWithValue("@MAJ_IsDueWindow", _IsDueWindow)
                    command.Parameters.AddWithValue("@MAJ_DueWindowType", _DueWindowType)
                    command.Parameters.AddWithValue("@MAJ_DueWindowValue", _DueWindowValue)
                    command.Parameters.AddWithValue("@MAJ_DueWindowDate", _DueWindowDate)
                    command.Parameters.AddWithValue("@MAJ_IsWeekDayReportingExempted", _IsWeekDayReportingExempted)
                    command.Parameters.AddWithValue("@MAJ_MondayExempted", _MondayExempted)
                    command.Parameters.AddWithValue("@MAJ_TuesdayExempted", _TuesdayExempted)
                    command.Parameters.AddWithValue("@MAJ_WednesdayExempted", _WednesdayExempted)
                    command.Parameters.AddWithValue("@MAJ_ThursdayExempted", _ThursdayExempted)
                    command.Parameters.AddWithValue("@MAJ_FridayExempted", _FridayExempted)
                    command.Parameters.AddWithValue("@MAJ_SaturdayExempted", _SaturdayExempted)
                    command.Parameters.AddWithValue("@MAJ_SundayExempted", _SundayExempted)
                    Dim RowsAffected As Integer = command.ExecuteNonQuery()
                    ' The connection is closed before logging. The logger classes receive the
                    ' connection string, not this open connection.
                    myConnection.Close()
                    ' The export and audit entries are written only after the insert has run. The
                    ' export entry type "N" pairs with "E" in the edit methods and "D" in
                    ' UpdateDelete.
                    Dim ExpNEW As clsExportLogger = New clsExportLogger("_clsExMAJob", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    ' IsFromExport is only passed through to the export logger; the insert is the
                    ' same either way. If either logger throws, the Catch shows the message and 0
                    ' is returned, although the row is already stored.
                    ExpNEW.UpdateNewEntry(IsFromExport)
                    ' The audit entry uses _JobNumber after renumbering, so it carries the number
                    ' actually stored.
                    Dim LogItemItem As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "New", "", "", "", frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                    ' The audit entry gets False and an empty sync file name, whatever this method
                    ' received.
                    LogItemItem.UpdateNew(False, "")
                    ' The row count reaches the caller only when the insert and both log entries
                    ' succeeded.
                    Return RowsAffected
                Else
                    ' A row with this number exists, so the connection is closed and nothing is
                    ' written.
                    myConnection.Close()
                    Return -1
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Writes only DueDate, DueRunHours and DueWindowDate, then an export entry of type "E" under
    ''' the DBSystem passed in. No audit entry is written and no other column changes. Returns the
    ''' rows affected, -2 when the row is missing, -4 for an empty connection string, and 0 after an
    ''' exception.
    ''' </summary>
    Public Function UpdateEditDate(ByVal DBSystem As String, Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' Without a connection string nothing is checked or written, and -4 is returned.
        If _ConnectionString <> "" Then
            Dim SQL As String = _ConnectionString
            Dim myConnection As New SqlConnection(SQL)
            ' The row must exist by stamp. The check reads all columns but only tests whether a
            ' row came back.
            SQL = "SELECT * FROM MAJobs WHERE MAJ_ItemStamp=@MAJ_ItemStamp"
            Dim myCommand As New SqlCommand(SQL, myConnection)
            myCommand.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)
            Try
                myConnection.Open()
                Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                If myReader.Read Then
                    myReader.Close()
                    ' Only the three due columns change. Other edits held in memory are not saved
                    ' by this method.
                    SQL = "UPDATE MAJobs SET MAJ_DueDate=@MAJ_DueDate, MAJ_DueRunHours=@MAJ_DueRunHours, MAJ_DueWindowDate=@MAJ_DueWindowDate WHERE MAJ_ItemStamp=@MAJ_ItemStamp"
                    Dim command As New SqlCommand(SQL, myConnection)
                    command.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)
                    ' The bound values are whatever SetDueDatesHours or RescheduleJob last left in
                    ' the fields. Nothing is recomputed here.
                    command.Parameters.AddWithValue("@MAJ_DueDate", _DueDate)
                    command.Parameters.AddWithValue("@MAJ_DueRunHours", _DueRunHours)
                    command.Parameters.AddWithValue("@MAJ_DueWindowDate", _DueWindowDate)
                    Dim RowsAffected As Integer = command.ExecuteNonQuery()
                    myConnection.Close()
                    ' DBSystem comes from the caller here, while UpdateNew, UpdateEdit and
                    ' UpdateDelete read it from frmZALVINIA.ZALVINIA.
                    Dim ExpEDT As clsExportLogger = New clsExportLogger("_clsExMAJob", _ItemStamp, "E", DBSystem, _ConnectionString, "", SyncFileName, "")
                    ExpEDT.UpdateNewEntry(IsFromExport)
                    Return RowsAffected
                Else
                    myConnection.Close()
                    ' -2 marks a missing row, as in UpdateEdit.
                    Return -2
                End If
            Catch ex As Exception
                ' The message box title names this method.
                XtraMessageBox.Show(ex.Message.ToString, "Job function: UpdateEditDate", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites every column except MAJ_IsDeleted, which only UpdateDelete sets. It then writes
    ''' an export entry of type "E", cascades number, critical equipment and confirm changes to
    ''' report items, and writes one audit entry per changed field. Returns the rows affected, -2
    ''' when the row is missing, -4 for an empty connection string, and 0 after an exception. The
    ''' cascades and audit entries run after the row is saved, so an error among them leaves the
    ''' saved row in place.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "", Optional ByVal IsEditAfterReport As Boolean = False, Optional ByVal CriticalEquipmentChanged As Boolean = False, Optional ByVal ConfirmRequiredChanged As Boolean = False) As Integer
        If _ConnectionString <> "" Then
            ' The stored row is loaded before the UPDATE runs. It is the old side of every audit
            ' entry below and the source of the old job number used to rename reports. If it were
            ' loaded after the UPDATE, every comparison would be equal and nothing would be logged
            ' or cascaded. This constructor also reloads component, layout and last-report data
            ' and recomputes due values. When a layout is linked, the copy therefore carries the
            ' layout's department and period values.
            Dim MAJob As clsMAJob = New clsMAJob(_ItemStamp, _ConnectionString, _VesselsConnectionString)
            ' The copy above was loaded through its own connection. This connection is opened only
            ' for the existence check and the UPDATE.
            Dim SQL As String = _ConnectionString
            Dim myConnection As New SqlConnection(SQL)
            SQL = "SELECT * FROM MAJobs WHERE MAJ_ItemStamp=@MAJ_ItemStamp"
            Dim myCommand As New SqlCommand(SQL, myConnection)
            myCommand.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)
            Try
                myConnection.Open()
                Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                ' If the row is missing, -2 is returned below and the copy is not used.
                If myReader.Read Then
                    myReader.Close()
                    ' MAJ_IsDeleted is not in the SET list, so an edit cannot undelete or delete a
                    ' job.
                    SQL = "UPDATE MAJobs SET MAJ_ItemStamp=@MAJ_ItemStamp, MAJ_IsActive=@MAJ_IsActive, MAJ_IsReported=@MAJ_IsReported, MAJ_IsCriticalEquipment=@MAJ_IsCriticalEquipment, MAJ_IsConfirmRequired=@MAJ_IsConfirmRequired, MAJ_Count=@MAJ_Count, MAJ_JobNumber=@MAJ_JobNumber, MAJ_JobTitle=@MAJ_JobTitle, MAJ_JobType=@MAJ_JobType, MAJ_SurveyNumber=@MAJ_SurveyNumber, MAJ_CriticalEquipmentNumber=@MAJ_CriticalEquipmentNumber, MAJ_ComponentItemStamp=@MAJ_ComponentItemStamp, MAJ_LayoutItemStamp=@MAJ_LayoutItemStamp, MAJ_Department=@MAJ_Department, MAJ_Incharged=@MAJ_Incharged, MAJ_ConfirmPosition=@MAJ_ConfirmPosition, MAJ_Description=@MAJ_Description, MAJ_Notes=@MAJ_Notes, MAJ_PeriodType=@MAJ_PeriodType, MAJ_Period=@MAJ_Period, MAJ_DueDate=@MAJ_DueDate, MAJ_DueRunHours=@MAJ_DueRunHours, MAJ_AdvanceDiffer=@MAJ_AdvanceDiffer, MAJ_RunHoursAlert=@MAJ_RunHoursAlert, MAJ_AdvancedReportItemStamp=@MAJ_AdvancedReportItemStamp, MAJ_MultireportMasterJob=@MAJ_MultireportMasterJob, MAJ_APNCode=@MAJ_APNCode, MAJ_APNUnit=@MAJ_APNUnit, MAJ_APNRangeL=@MAJ_APNRangeL, MAJ_APNRangeH=@MAJ_APNRangeH, MAJ_APNLocation=@MAJ_APNLocation, MAJ_APNNumber=@MAJ_APNNumber, MAJ_APNFunction=@MAJ_APNFunction, MAJ_DeviceTitle=@MAJ_DeviceTitle, MAJ_IsDueWindow=@MAJ_IsDueWindow, MAJ_DueWindowType=@MAJ_DueWindowType, MAJ_DueWindowValue=@MAJ_DueWindowValue, MAJ_DueWindowDate=@MAJ_DueWindowDate, MAJ_IsWeekDayReportingExempted=@MAJ_IsWeekDayReportingExempted, MAJ_MondayExempted=@MAJ_MondayExempted, MAJ_TuesdayExempted=@MAJ_TuesdayExempted, MAJ_WednesdayExempted=@MAJ_WednesdayExempted, MAJ_ThursdayExempted=@MAJ_ThursdayExempted, MAJ_FridayExempted=@MAJ_FridayExempted, MAJ_SaturdayExempted=@MAJ_SaturdayExempted, MAJ_SundayExempted=@MAJ_SundayExempted WHERE MAJ_ItemStamp=@MAJ_ItemStamp"
                    ' The UPDATE reuses the connection opened for the check.
                    Dim command As New SqlCommand(SQL, myConnection)
                    ' ItemStamp appears both in the SET list and in the WHERE clause with the same
                    ' value, so the key is rewritten to itself.
                    command.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)
                    command.Parameters.AddWithValue("@MAJ_IsActive", _IsActive)
                    command.Parameters.AddWithValue("@MAJ_IsReported", _IsReported)
                    command.Parameters.AddWithValue("@MAJ_IsCriticalEquipment", _IsCriticalEquipment)
                    command.Parameters.AddWithValue("@MAJ_IsConfirmRequired", _IsConfirmRequired)
                    ' The count and number are stored as held. Unlike UpdateNew, no fresh count is
                    ' drawn here.
                    command.Parameters.AddWithValue("@MAJ_Count", _Count)
                    command.Parameters.AddWithValue("@MAJ_JobNumber", _JobNumber)
                    command.Parameters.AddWithValue("@MAJ_JobTitle", _JobTitle)
                    command.Parameters.AddWithValue("@MAJ_JobType", _JobType)
                    command.Parameters.AddWithValue("@MAJ_SurveyNumber", _SurveyNumber)
                    command.Parameters.AddWithValue("@MAJ_CriticalEquipmentNumber", _CriticalEquipmentNumber)
                    command.Parameters.AddWithValue("@MAJ_ComponentItemStamp", _ComponentItemStamp)
                    command.Parameters.AddWithValue("@MAJ_LayoutItemStamp", _LayoutItemStamp)
                    command.Parameters.AddWithValue("@MAJ_Department", _Department)
                    command.Parameters.AddWithValue("@MAJ_Incharged", _Incharged)
                    command.Parameters.AddWithValue("@MAJ_ConfirmPosition", _ConfirmPosition)
                    command.Parameters.AddWithValue("@MAJ_Description", _Description)
                    command.Parameters.AddWithValue("@MAJ_Notes", _Notes)
                    command.Parameters.AddWithValue("@MAJ_PeriodType", _PeriodType)
                    command.Parameters.AddWithValue("@MAJ_Period", _Period)
                    ' Due values are stored as last computed in memory.
                    command.Parameters.AddWithValue("@MAJ_DueDate", _DueDate)
                    command.Parameters.AddWithValue("@MAJ_DueRunHours", _DueRunHours)
                    command.Parameters.AddWithValue("@MAJ_AdvanceDiffer", _AdvanceDiffer)
                    command.Parameters.AddWithValue("@MAJ_RunHoursAlert", _RunHoursAlert)
                    command.Parameters.AddWithValue("@MAJ_AdvancedReportItemStamp", _AdvancedReportItemStamp)
                    command.Parameters.AddWithValue("@MAJ_MultireportMasterJob", _MultireportMasterJob)
                    command.Parameters.AddWithValue("@MAJ_APNCode", _APNCode)
                    command.Parameters.AddWithValue("@MAJ_APNUnit", _APNUnit)
                    command.Parameters.AddWithValue("@MAJ_APNRangeL", _APNRangeL)
                    command.Parameters.AddWithValue("@MAJ_APNRangeH", _APNRangeH)
                    command.Parameters.AddWithValue("@MAJ_APNLocation", _APNLocation)
                    command.Parameters.AddWithValue("@MAJ_APNNumber", _APNNumber)
                    command.Parameters.AddWithValue("@MAJ_APNFunction", _APNFunction)
                    command.Parameters.AddWithValue("@MAJ_DeviceTitle", _DeviceTitle)
                    command.Parameters.AddWithValue("@MAJ_IsDueWindow", _IsDueWindow)
                    command.Parameters.AddWithValue("@MAJ_DueWindowType", _DueWindowType)
                    command.Parameters.AddWithValue("@MAJ_DueWindowValue", _DueWindowValue)
                    command.Parameters.AddWithValue("@MAJ_DueWindowDate", _DueWindowDate)
                    command.Parameters.AddWithValue("@MAJ_IsWeekDayReportingExempted", _IsWeekDayReportingExempted)
                    command.Parameters.AddWithValue("@MAJ_MondayExempted", _MondayExempted)
                    command.Parameters.AddWithValue("@MAJ_TuesdayExempted", _TuesdayExempted)
                    command.Parameters.AddWithValue("@MAJ_WednesdayExempted", _WednesdayExempted)
                    command.Parameters.AddWithValue("@MAJ_ThursdayExempted", _ThursdayExempted)
                    command.Parameters.AddWithValue("@MAJ_FridayExempted", _FridayExempted)
                    command.Parameters.AddWithValue("@MAJ_SaturdayExempted", _SaturdayExempted)
                    command.Parameters.AddWithValue("@MAJ_SundayExempted", _SundayExempted)
                    Dim RowsAffected As Integer = command.ExecuteNonQuery()
                    myConnection.Close()
                    ' The export entry is written right after the UPDATE and before any cascade or
                    ' audit entry, so an error further down does not prevent it.
                    Dim ExpEDT As clsExportLogger = New clsExportLogger("_clsExMAJob", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    ExpEDT.UpdateNewEntry(IsFromExport)
                    If MAJob IsNot Nothing Then
                        ' Filled only by the vessel search inside whichever block below runs. Each
                        ' block searches again.
                        Dim DatabaseConnectionString As String = ""
                        ' Report items and audit entries are tied to the job by number, so a
                        ' renumbered job has to carry them along. Report items are fetched by the
                        ' old number and rewritten with the new one. Audit entries are fetched by
                        ' this job's ItemStamp.
                        If MAJob.JobNumber <> _JobNumber Then
                            ' This finds the vessel whose DatabaseConnectionString equals this
                            ' job's connection string. The local DatabaseConnectionString receives
                            ' that vessel's ItemStamp, which clsVessel is then built from. If no
                            ' vessel matches, it stays empty; if several match, the last one wins.
                            For Counter As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                                If frmZALVINIA.ZALVINIA.Vessels.ElementAt(Counter).Value.DatabaseConnectionString = _ConnectionString Then
                                    DatabaseConnectionString = frmZALVINIA.ZALVINIA.Vessels.ElementAt(Counter).Value.ItemStamp
                                End If
                            Next
                            ' clsVessel is built from the matched vessel's stamp and an empty path
                            ' collection.
                            Dim Vessel As clsVessel = New clsVessel(DatabaseConnectionString, New clsVesselPathCollection())
                            ' Report items are fetched by the old number, taken from the copy
                            ' loaded before the UPDATE.
                            Dim LogReportItemList As clsMALogReportItemList = New clsMALogReportItemList("", MAJob.JobNumber, Vessel, False)
                            For Counter As Integer = 0 To LogReportItemList.Count - 1
                                ' Each report item gets the new number and is saved at once
                                ' through its own UpdateEdit.
                                LogReportItemList(Counter).JobNumber = _JobNumber
                                LogReportItemList(Counter).UpdateEdit(False, "")
                            Next
                            ' Audit entries are fetched by this job's stamp, which does not change
                            ' with the number.
                            Dim LogItemItemList As clsMALogItemItemList = New clsMALogItemItemList(_ItemStamp, _ConnectionString)
                            For Counter As Integer = 0 To LogItemItemList.Count - 1
                                ' ItemNumber carries the job number in each audit entry, so after
                                ' this loop older entries also show the new number.
                                LogItemItemList(Counter).ItemNumber = _JobNumber
                                LogItemItemList(Counter).UpdateEdit(False, "")
                            Next
                        End If
                        ' CriticalEquipmentChanged and ConfirmRequiredChanged come from the caller
                        ' and are not compared with the stored row. Passing True rewrites every
                        ' report item of the job, even when the value is the same.
                        If CriticalEquipmentChanged Then
                            ' The vessel search is repeated, so this block works whether or not
                            ' the number changed.
                            For Counter As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                                If frmZALVINIA.ZALVINIA.Vessels.ElementAt(Counter).Value.DatabaseConnectionString = _ConnectionString Then
                                    DatabaseConnectionString = frmZALVINIA.ZALVINIA.Vessels.ElementAt(Counter).Value.ItemStamp
                                End If
                            Next
                            Dim Vessel As clsVessel = New clsVessel(DatabaseConnectionString, New clsVesselPathCollection())
                            ' This lookup uses the new number. When the job was also renumbered,
                            ' the rename block above has already moved the report items to it, so
                            ' they are found here.
                            Dim LogReportItemList As clsMALogReportItemList = New clsMALogReportItemList("", _JobNumber, Vessel, False)
                            For Counter As Integer = 0 To LogReportItemList.Count - 1
                                ' Every report item of the job gets the job's current flag,
                                ' completed items included.
                                LogReportItemList(Counter).IsCriticalEquipment = _IsCriticalEquipment
                                LogReportItemList(Counter).UpdateEdit(False, "")
                            Next
                        End If
                        ' Same vessel search and new-number lookup as the critical equipment
                        ' block.
                        If ConfirmRequiredChanged Then
                            For Counter As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                                If frmZALVINIA.ZALVINIA.Vessels.ElementAt(Counter).Value.DatabaseConnectionString = _ConnectionString Then
                                    DatabaseConnectionString = frmZALVINIA.ZALVINIA.Vessels.ElementAt(Counter).Value.ItemStamp
                                End If
                            Next
                            Dim Vessel As clsVessel = New clsVessel(DatabaseConnectionString, New clsVesselPathCollection())
                            Dim LogReportItemList As clsMALogReportItemList = New clsMALogReportItemList("", _JobNumber, Vessel, False)
                            For Counter As Integer = 0 To LogReportItemList.Count - 1
                                ' Completed reports keep the confirm settings they were filed
                                ' with. When confirmation is switched off, pending reports are
                                ' closed at 100 percent, so they no longer wait for a confirmation
                                ' the job no longer asks for.
                                If Not LogReportItemList(Counter).IsReportCompleted Then
                                    LogReportItemList(Counter).IsConfirmRequired = _IsConfirmRequired
                                    ' The confirm position is copied together with the flag, so
                                    ' pending reports ask the current position.
                                    LogReportItemList(Counter).LogConfirmPosition = _ConfirmPosition
                                    If Not _IsConfirmRequired Then
                                        LogReportItemList(Counter).WorkOrderPercent = 100
                                        LogReportItemList(Counter).IsReportCompleted = True
                                    End If
                                    ' Only items that were still pending are saved.
                                    LogReportItemList(Counter).UpdateEdit(False, "")
                                End If
                            Next
                        End If
                    End If
                    ' Each audit entry records the old and new value as readable text under this
                    ' job's current number and title.
                    If MAJob IsNot Nothing Then
                        ' The copy holds the stored values from before the UPDATE, so each
                        ' comparison below finds what this save changed.
                        If _IsActive <> MAJob.IsActive Then
                            Dim OldJobActivity As String = ""
                            Dim NewJobActivity As String = ""
                            If MAJob.IsActive Then
                                OldJobActivity = "Active job"
                            Else
                                OldJobActivity = "Not active job"
                            End If
                            If _IsActive Then
                                NewJobActivity = "Active job"
                            Else
                                NewJobActivity = "Not active job"
                            End If
                            ' Every audit entry here has the same shape: job stamp, "Job", current
                            ' number and title, the action "Edit", a field label, then the old and
                            ' the new text.
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Job activity", OldJobActivity, NewJobActivity, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _IsCriticalEquipment <> MAJob.IsCriticalEquipment Then
                            Dim OldCriticalEquipment As String = ""
                            Dim NewCriticalEquipment As String = ""
                            If MAJob.IsCriticalEquipment Then
                                OldCriticalEquipment = "Critical equipment"
                            Else
                                OldCriticalEquipment = "Not critical equipment"
                            End If
                            If _IsCriticalEquipment Then
                                NewCriticalEquipment = "Critical equipment"
                            Else
                                NewCriticalEquipment = "Not critical equipment"
                            End If
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Critical equipment", OldCriticalEquipment, NewCriticalEquipment, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _IsConfirmRequired <> MAJob.IsConfirmRequired Then
                            Dim OldConfirmRequired As String = ""
                            Dim NewConfirmRequired As String = ""
                            If MAJob.IsConfirmRequired Then
                                OldConfirmRequired = "Required"
                            Else
                                OldConfirmRequired = "Not required"
                            End If
                            If _IsConfirmRequired Then
                                NewConfirmRequired = "Required"
                            Else
                                NewConfirmRequired = "Not required"
                            End If
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Confirm required", OldConfirmRequired, NewConfirmRequired, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _JobTitle <> MAJob.JobTitle Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Job title", MAJob.JobTitle, _JobTitle, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _SurveyNumber <> MAJob.SurveyNumber Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Survey number", MAJob.SurveyNumber, _SurveyNumber, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _CriticalEquipmentNumber <> MAJob.CriticalEquipmentNumber Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Critical Equipment number", MAJob.CriticalEquipmentNumber, _CriticalEquipmentNumber, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _ComponentItemStamp <> MAJob.ComponentItemStamp Then
                            ' This reloads the component so the audit entry shows the new
                            ' component number. It also refreshes ActualRunHours in memory. Like
                            ' the other reloads below, it changes only this object, not the stored
                            ' row.
                            procGetComponentDataByItemStamp()
                            ' The old side comes from the copy, whose component number was loaded
                            ' from the old component stamp.
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Component changed", MAJob.ComponentNumber, _ComponentNumber, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _LayoutItemStamp <> MAJob.LayoutItemStamp Then
                            ' GetLayoutDataByItemStamp copies the layout's Description,
                            ' Department, Incharged, PeriodType, Period, RunHoursAlert,
                            ' AdvancedReportItemStamp, APNCode and due window settings over this
                            ' object's fields after the row has been written. The Department,
                            ' Incharged, Description, period and run hours alert comparisons that
                            ' follow therefore see the layout's values. The object can then differ
                            ' from the row just saved.
                            GetLayoutDataByItemStamp(_LayoutItemStamp)
                            ' Both layout numbers come from MAY_LayoutCodeName, the copy's from
                            ' the old layout and this object's from the one just loaded.
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Layout changed", MAJob.LayoutNumber, _LayoutNumber, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _Department <> MAJob.Department Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Department", MAJob.Department, _Department, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _Incharged <> MAJob.Incharged Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Incharged", MAJob.Incharged, _Incharged, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        ' ConfirmPosition is never copied from a layout, so both sides here are
                        ' the values read from MAJobs or set in memory.
                        If _ConfirmPosition <> MAJob.ConfirmPosition Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Job report confirm position", MAJob.ConfirmPosition, _ConfirmPosition, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _Description <> MAJob.Description Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Description", MAJob.Description, _Description, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        ' The codes are compared, and the log shows them as words.
                        If _PeriodType <> MAJob.PeriodType Then
                            Dim PeriodOldString As String = ""
                            Dim PeriodNewString As String = ""
                            ' Period codes map H, D, W, M and Y to words. Any other code logs an
                            ' empty string.
                            Select Case MAJob.PeriodType
                                Case "H"
                                    PeriodOldString = "Hours"
                                Case "D"
                                    PeriodOldString = "Days"
                                Case "W"
                                    PeriodOldString = "Weeks"
                                Case "M"
                                    PeriodOldString = "Months"
                                Case "Y"
                                    PeriodOldString = "Years"
                            End Select
                            Select Case _PeriodType
                                Case "H"
                                    PeriodNewString = "Hours"
                                Case "D"
                                    PeriodNewString = "Days"
                                Case "W"
                                    PeriodNewString = "Weeks"
                                Case "M"
                                    PeriodNewString = "Months"
                                Case "Y"
                                    PeriodNewString = "Years"
                            End Select
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Period type", PeriodOldString, PeriodNewString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        ' The logged value is the number with its unit, for example "6 Months" to
                        ' "3 Months". The units come from each side's own PeriodType.
                        If _Period <> MAJob.Period Then
                            Dim PeriodOldString As String = ""
                            Dim PeriodNewString As String = ""
                            Select Case MAJob.PeriodType
                                Case "H"
                                    PeriodOldString = "Hours"
                                Case "D"
                                    PeriodOldString = "Days"
                                Case "W"
                                    PeriodOldString = "Weeks"
                                Case "M"
                                    PeriodOldString = "Months"
                                Case "Y"
                                    PeriodOldString = "Years"
                            End Select
                            Select Case _PeriodType
                                Case "H"
                                    PeriodNewString = "Hours"
                                Case "D"
                                    PeriodNewString = "Days"
                                Case "W"
                                    PeriodNewString = "Weeks"
                                Case "M"
                                    PeriodNewString = "Months"
                                Case "Y"
                                    PeriodNewString = "Years"
                            End Select
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Period", MAJob.Period.ToString & " " & PeriodOldString, _Period.ToString & " " & PeriodNewString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        ' When IsEditAfterReport is True, a changed AdvanceDiffer is not logged.
                        ' The unit is hours for period type H and days for every other type,
                        ' matching how SetDueDatesHours applies AdvanceDiffer.
                        If Not IsEditAfterReport Then
                            If _AdvanceDiffer <> MAJob.AdvanceDiffer Then
                                Dim AdvanceDifferOldtring As String = ""
                                Dim AdvanceDifferNewString As String = ""
                                Select Case MAJob.PeriodType
                                    Case "H"
                                        AdvanceDifferOldtring = "Hours"
                                    Case Else
                                        AdvanceDifferOldtring = "Days"
                                End Select
                                Select Case _PeriodType
                                    Case "H"
                                        AdvanceDifferNewString = "Hours"
                                    Case Else
                                        AdvanceDifferNewString = "Days"
                                End Select
                                Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Period rescheduling", MAJob.AdvanceDiffer.ToString & " " & AdvanceDifferOldtring, _AdvanceDiffer.ToString & " " & AdvanceDifferNewString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                                LogItemEDIT.UpdateNew(False, "")
                            End If
                        End If
                        If _RunHoursAlert <> MAJob.RunHoursAlert Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Run hours alert", MAJob.RunHoursAlert.ToString, _RunHoursAlert.ToString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        ' Loads the new advanced report so its title goes into the log. This also
                        ' replaces the in-memory comments, file, type and XML.
                        If _AdvancedReportItemStamp <> MAJob.AdvancedReportItemStamp Then
                            GetAdvancedReportDataByItemStamp(_AdvancedReportItemStamp)
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Advanced report", MAJob.AdvancedReportTitle, _AdvancedReportTitle, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _MultireportMasterJob <> MAJob.MultireportMasterJob Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Multireport master job", MAJob.MultireportMasterJob, _MultireportMasterJob, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _APNCode <> MAJob.APNCode Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "APN code", MAJob.APNCode, _APNCode, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        ' Only APNCode is ever copied from a layout, so the unit, ranges,
                        ' location, number and function compare stored values with edited ones.
                        If _APNUnit <> MAJob.APNUnit Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "APN unit", MAJob.APNUnit, _APNUnit, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        ' Single values are compared exactly and logged with Single.ToString.
                        If _APNRangeL <> MAJob.APNRangeL Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "APN range low", MAJob.APNRangeL.ToString, _APNRangeL.ToString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _APNRangeH <> MAJob.APNRangeH Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "APN range high", MAJob.APNRangeH.ToString, _APNRangeH.ToString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _APNLocation <> MAJob.APNLocation Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "APN location", MAJob.APNLocation, _APNLocation, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _APNNumber <> MAJob.APNNumber Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "APN number", MAJob.APNNumber, _APNNumber, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _APNFunction <> MAJob.APNFunction Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "APN function", MAJob.APNFunction, _APNFunction, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                        If _DeviceTitle <> MAJob.DeviceTitle Then
                            Dim LogItemEDIT As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Edit", "Device", MAJob.DeviceTitle, _DeviceTitle, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            LogItemEDIT.UpdateNew(False, "")
                        End If
                    End If
                    ' The connection was already closed after the UPDATE. This returns the
                    ' UPDATE's count whatever the cascades and audit entries did.
                    Return RowsAffected
                Else
                    ' Missing row: nothing is written, and no export or audit entry is made.
                    myConnection.Close()
                    Return -2
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Writes the same column set as UpdateEdit but adds no export entry, no cascade to report
    ''' items and no audit entries. Its SET list must be kept in step with UpdateEdit. Return codes
    ''' are the same as UpdateEdit's.
    ''' </summary>
    Public Function UpdateEditNoExport(Optional IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "", Optional ByVal IsEditAfterReport As Boolean = False, Optional ByVal CriticalEquipmentChanged As Boolean = False, Optional ByVal ConfirmRequiredChanged As Boolean = False) As Integer
        If _ConnectionString <> "" Then
            ' The copy is built as in UpdateEdit, so the same database reads run before the
            ' update.
            Dim MAJob As clsMAJob = New clsMAJob(_ItemStamp, _ConnectionString, _VesselsConnectionString)
            Dim SQL As String = _ConnectionString
            Dim myConnection As New SqlConnection(SQL)
            SQL = "SELECT * FROM MAJobs WHERE MAJ_ItemStamp=@MAJ_ItemStamp"
            Dim myCommand As New SqlCommand(SQL, myConnection)
            myCommand.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)
            Try
                myConnection.Open()
                Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                If myReader.Read Then
                    myReader.Close()
                    ' Same column list as UpdateEdit, and MAJ_IsDeleted is left alone here as
                    ' well.
                    SQL = "UPDATE MAJobs SET MAJ_ItemStamp=@MAJ_ItemStamp, MAJ_IsActive=@MAJ_IsActive, MAJ_IsReported=@MAJ_IsReported, MAJ_IsCriticalEquipment=@MAJ_IsCriticalEquipment, MAJ_IsConfirmRequired=@MAJ_IsConfirmRequired, MAJ_Count=@MAJ_Count, MAJ_JobNumber=@MAJ_JobNumber, MAJ_JobTitle=@MAJ_JobTitle, MAJ_JobType=@MAJ_JobType, MAJ_SurveyNumber=@MAJ_SurveyNumber, MAJ_CriticalEquipmentNumber=@MAJ_CriticalEquipmentNumber, MAJ_ComponentItemStamp=@MAJ_ComponentItemStamp, MAJ_LayoutItemStamp=@MAJ_LayoutItemStamp, MAJ_Department=@MAJ_Department, MAJ_Incharged=@MAJ_Incharged, MAJ_ConfirmPosition=@MAJ_ConfirmPosition, MAJ_Description=@MAJ_Description, MAJ_Notes=@MAJ_Notes, MAJ_PeriodType=@MAJ_PeriodType, MAJ_Period=@MAJ_Period, MAJ_DueDate=@MAJ_DueDate, MAJ_DueRunHours=@MAJ_DueRunHours, MAJ_AdvanceDiffer=@MAJ_AdvanceDiffer, MAJ_RunHoursAlert=@MAJ_RunHoursAlert, MAJ_AdvancedReportItemStamp=@MAJ_AdvancedReportItemStamp, MAJ_MultireportMasterJob=@MAJ_MultireportMasterJob, MAJ_APNCode=@MAJ_APNCode, MAJ_APNUnit=@MAJ_APNUnit, MAJ_APNRangeL=@MAJ_APNRangeL, MAJ_APNRangeH=@MAJ_APNRangeH, MAJ_APNLocation=@MAJ_APNLocation, MAJ_APNNumber=@MAJ_APNNumber, MAJ_APNFunction=@MAJ_APNFunction, MAJ_DeviceTitle=@MAJ_DeviceTitle, MAJ_IsDueWindow=@MAJ_IsDueWindow, MAJ_DueWindowType=@MAJ_DueWindowType, MAJ_DueWindowValue=@MAJ_DueWindowValue, MAJ_DueWindowDate=@MAJ_DueWindowDate, MAJ_IsWeekDayReportingExempted=@MAJ_IsWeekDayReportingExempted, MAJ_MondayExempted=@MAJ_MondayExempted, MAJ_TuesdayExempted=@MAJ_TuesdayExempted, MAJ_WednesdayExempted=@MAJ_WednesdayExempted, MAJ_ThursdayExempted=@MAJ_ThursdayExempted, MAJ_FridayExempted=@MAJ_FridayExempted, MAJ_SaturdayExempted=@MAJ_SaturdayExempted, MAJ_SundayExempted=@MAJ_SundayExempted WHERE MAJ_ItemStamp=@MAJ_ItemStamp"
                    Dim command As New SqlCommand(SQL, myConnection)
                    command.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)
                    command.Parameters.AddWithValue("@MAJ_IsActive", _IsActive)
                    command.Parameters.AddWithValue("@MAJ_IsReported", _IsReported)
                    command.Parameters.AddWithValue("@MAJ_IsCriticalEquipment", _IsCriticalEquipment)
                    command.Parameters.AddWithValue("@MAJ_IsConfirmRequired", _IsConfirmRequired)
                    command.Parameters.AddWithValue("@MAJ_Count", _Count)
                    command.Parameters.AddWithValue("@MAJ_JobNumber", _JobNumber)
                    command.Parameters.AddWithValue("@MAJ_JobTitle", _JobTitle)
                    command.Parameters.AddWithValue("@MAJ_JobType", _JobType)
                    command.Parameters.AddWithValue("@MAJ_SurveyNumber", _SurveyNumber)
                    command.Parameters.AddWithValue("@MAJ_CriticalEquipmentNumber", _CriticalEquipmentNumber)
                    command.Parameters.AddWithValue("@MAJ_ComponentItemStamp", _ComponentItemStamp)
                    command.Parameters.AddWithValue("@MAJ_LayoutItemStamp", _LayoutItemStamp)
                    command.Parameters.AddWithValue("@MAJ_Department", _Department)
                    command.Parameters.AddWithValue("@MAJ_Incharged", _Incharged)
                    command.Parameters.AddWithValue("@MAJ_ConfirmPosition", _ConfirmPosition)
                    command.Parameters.AddWithValue("@MAJ_Description", _Description)
                    command.Parameters.AddWithValue("@MAJ_Notes", _Notes)
                    command.Parameters.AddWithValue("@MAJ_PeriodType", _PeriodType)
                    command.Parameters.AddWithValue("@MAJ_Period", _Period)
                    command.Parameters.AddWithValue("@MAJ_DueDate", _DueDate)
                    command.Parameters.AddWithValue("@MAJ_DueRunHours", _DueRunHours)
                    command.Parameters.AddWithValue("@MAJ_AdvanceDiffer", _AdvanceDiffer)
                    command.Parameters.AddWithValue("@MAJ_RunHoursAlert", _RunHoursAlert)
                    command.Parameters.AddWithValue("@MAJ_AdvancedReportItemStamp", _AdvancedReportItemStamp)
                    command.Parameters.AddWithValue("@MAJ_MultireportMasterJob", _MultireportMasterJob)
                    command.Parameters.AddWithValue("@MAJ_APNCode", _APNCode)
                    command.Parameters.AddWithValue("@MAJ_APNUnit", _APNUnit)
                    command.Parameters.AddWithValue("@MAJ_APNRangeL", _APNRangeL)
                    command.Parameters.AddWithValue("@MAJ_APNRangeH", _APNRangeH)
                    command.Parameters.AddWithValue("@MAJ_APNLocation", _APNLocation)
                    command.Parameters.AddWithValue("@MAJ_APNNumber", _APNNumber)
                    command.Parameters.AddWithValue("@MAJ_APNFunction", _APNFunction)
                    command.Parameters.AddWithValue("@MAJ_DeviceTitle", _DeviceTitle)
                    command.Parameters.AddWithValue("@MAJ_IsDueWindow", _IsDueWindow)
                    command.Parameters.AddWithValue("@MAJ_DueWindowType", _DueWindowType)
                    command.Parameters.AddWithValue("@MAJ_DueWindowValue", _DueWindowValue)
                    command.Parameters.AddWithValue("@MAJ_DueWindowDate", _DueWindowDate)
                    command.Parameters.AddWithValue("@MAJ_IsWeekDayReportingExempted", _IsWeekDayReportingExempted)
                    command.Parameters.AddWithValue("@MAJ_MondayExempted", _MondayExempted)
                    command.Parameters.AddWithValue("@MAJ_TuesdayExempted", _TuesdayExempted)
                    command.Parameters.AddWithValue("@MAJ_WednesdayExempted", _WednesdayExempted)
                    command.Parameters.AddWithValue("@MAJ_ThursdayExempted", _ThursdayExempted)
                    command.Parameters.AddWithValue("@MAJ_FridayExempted", _FridayExempted)
                    command.Parameters.AddWithValue("@MAJ_SaturdayExempted", _SaturdayExempted)
                    command.Parameters.AddWithValue("@MAJ_SundayExempted", _SundayExempted)
                    Dim RowsAffected As Integer = command.ExecuteNonQuery()
                    myConnection.Close()

                    Return RowsAffected
                Else
                    myConnection.Close()
                    Return -2
                End If
            Catch ex As Exception
                ' The message box title names the class and the method.
                XtraMessageBox.Show(ex.Message.ToString, "clsMAJob_UpdateEditNoExport", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Marks the job deleted but keeps the row, so its number and count stay taken for
    ''' funSetJobCount, IsNumberValid and UpdateNew. Writes an export entry of type "D" and an audit
    ''' entry "Delete". Returns the rows affected, -3 when the row is missing, -4 for an empty
    ''' connection string, and 0 after an exception.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' Without a connection string nothing is checked or written, and -4 is returned.
        If _ConnectionString <> "" Then
            Dim SQL As String = _ConnectionString
            Dim myConnection As New SqlConnection(SQL)
            SQL = "SELECT * FROM MAJobs WHERE MAJ_ItemStamp=@MAJ_ItemStamp"
            Dim myCommand As New SqlCommand(SQL, myConnection)
            myCommand.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)
            Try
                myConnection.Open()
                Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                If myReader.Read Then
                    myReader.Close()
                    ' Only the deleted flag changes. The row, its number, its reports and its
                    ' audit entries stay.
                    SQL = "UPDATE MAJobs SET MAJ_IsDeleted=@MAJ_IsDeleted WHERE MAJ_ItemStamp=@MAJ_ItemStamp"
                    Dim command As New SqlCommand(SQL, myConnection)
                    ' The flag is set on the object before binding, so the object and the row
                    ' agree after the update.
                    _IsDeleted = True
                    command.Parameters.AddWithValue("@MAJ_ItemStamp", _ItemStamp)
                    command.Parameters.AddWithValue("@MAJ_IsDeleted", _IsDeleted)
                    Dim RowsAffected As Integer = command.ExecuteNonQuery()
                    myConnection.Close()
                    ' Export type "D" is logged after the flag is stored.
                    Dim ExpDEL As clsExportLogger = New clsExportLogger("_clsExMAJob", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    ExpDEL.UpdateNewEntry(IsFromExport)
                    ' The audit entry uses the number and title held in memory.
                    Dim LogItemItem As clsMALogItemItem = New clsMALogItemItem(_ItemStamp, "Job", _JobNumber, _JobTitle, "Delete", "", "", "", frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                    LogItemItem.UpdateNew(False, "")
                    Return RowsAffected
                Else
                    myConnection.Close()
                    ' -3 marks a missing row here, while the edit methods use -2 for the same
                    ' case.
                    Return -3
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Checks by component number, not stamp, in this job's database. A query error shows the
    ''' message and returns False.
    ''' </summary>
    Public Function IsComponent(ByVal NumberComponent As String) As Boolean
        ' Starts False, so an empty connection string or a failed query gives False.
        IsComponent = False
        If NumberComponent <> "" Then
            If _ConnectionString <> "" Then
                Dim SQL As String = _ConnectionString
                Dim myConnection As New SqlConnection(SQL)
                ' Only the number column is selected, because existence is all the method tests.
                SQL = "SELECT MAC_ComponentNumber FROM MAComponents WHERE MAC_ComponentNumber=@MAC_ComponentNumber"
                Dim myCommand As New SqlCommand(SQL, myConnection)
                myCommand.Parameters.AddWithValue("@MAC_ComponentNumber", NumberComponent)
                Try
                    myConnection.Open()
                    Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                    ' Any matching row makes the result True.
                    If myReader.Read Then
                        IsComponent = True
                        myReader.Close()
                    Else
                        IsComponent = False
                        myReader.Close()
                        myConnection.Close()
                    End If
                    myConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            IsComponent = False
        End If
    End Function

    ''' <summary>
    ''' Reads the linked component's number, titles, remarks and run hours. ActualRunHours feeds
    ''' PercentGone for hour-based jobs. An empty stamp or a missing component resets these fields
    ''' and sets ActualRunHours to 0.
    ''' </summary>
    Private Sub procGetComponentDataByItemStamp()
        If _ComponentItemStamp <> "" Then
            ' With an empty connection string the component fields keep their current values. The
            ' empty-stamp case, by contrast, clears them.
            If _ConnectionString <> "" Then
                Dim SQL As String = _ConnectionString
                Dim myConnection As New SqlConnection(SQL)
                ' MAC_ComponentTitleUni fills ComponentTitle and MAC_ComponentTitleEng fills
                ' ComponentTitleEng.
                SQL = "SELECT MAC_ComponentNumber, MAC_ComponentTitleUni, MAC_ComponentTitleEng, MAC_Remarks, MAC_RunHours FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp"
                Dim myCommand As New SqlCommand(SQL, myConnection)
                myCommand.Parameters.AddWithValue("@MAC_ItemStamp", _ComponentItemStamp)
                Try
                    myConnection.Open()
                    Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                    If myReader.Read Then
                        ' ToString turns NULL text columns into empty strings, so only the run
                        ' hours column can fail on NULL.
                        _ComponentNumber = myReader("MAC_ComponentNumber").ToString
                        _ComponentTitle = myReader("MAC_ComponentTitleUni").ToString
                        _ComponentTitleEng = myReader("MAC_ComponentTitleEng").ToString
                        _ComponenentRemarks = myReader("MAC_Remarks").ToString
                        ' A NULL MAC_RunHours cannot convert and throws. The Catch shows the
                        ' message, and ActualRunHours keeps its previous value.
                        _ActualRunHours = myReader("MAC_RunHours")
                        myReader.Close()
                    Else
                        ' A stamp that matches no component clears the fields exactly as an empty
                        ' stamp does.
                        myReader.Close()
                        myConnection.Close()
                        _ComponentNumber = ""
                        _ComponentTitle = ""
                        _ComponentTitleEng = ""
                        _ComponenentRemarks = ""
                        _ActualRunHours = 0
                    End If
                    myConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _ComponentNumber = ""
            _ComponentTitle = ""
            _ComponentTitleEng = ""
            _ComponenentRemarks = ""
            _ActualRunHours = 0
        End If
    End Sub

    ''' <summary>
    ''' Only the newest non-archived report matters. Reporting is blocked only when that report
    ''' requires confirmation and is not completed. With no report on file the result is True, and
    ''' with an empty connection string it is False. On a query error the message is shown and True
    ''' is returned, the value CanBeReported starts with.
    ''' </summary>
    Public Function GetCanBeReported() As Boolean
        ' NewCanBeReported stays True throughout and is used only in the comparison below.
        Dim NewCanBeReported As Boolean = True
        Dim CanBeReported As Boolean = True
        Dim IsConfirmRequired As Boolean = False
        Dim IsReportCompleted As Boolean = False
        If _ConnectionString <> "" Then
            Dim SQL As String = _ConnectionString
            Dim myConnection As New SqlConnection(SQL)
            ' Archived reports are skipped. Rows are sorted newest first and only the first row is
            ' read.
            SQL = "SELECT MAR_DateTime, MAR_IsConfirmRequired, MAR_IsReportCompleted FROM MALogReports WHERE MAR_JobNumber=@MAR_JobNumber AND MAR_IsArchive='False' ORDER BY MAR_DateTime DESC"
            Dim myCommand As New SqlCommand(SQL, myConnection)
            ' Looked up by job number, so after a renumber the reports are found only once their
            ' MAR_JobNumber has been moved along, which UpdateEdit does.
            myCommand.Parameters.AddWithValue("@MAR_JobNumber", _JobNumber)
            Try
                myConnection.Open()
                Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                If myReader.Read Then
                    ' A NULL flag reads as False, so a report without a confirm flag never blocks
                    ' reporting.
                    If myReader("MAR_IsConfirmRequired") Is DBNull.Value Then
                        IsConfirmRequired = False
                    Else
                        IsConfirmRequired = myReader("MAR_IsConfirmRequired")
                    End If
                    If myReader("MAR_IsReportCompleted") Is DBNull.Value Then
                        IsReportCompleted = False
                    Else
                        IsReportCompleted = myReader("MAR_IsReportCompleted")
                    End If
                    ' Trace: confirm required and completed gives True. Confirm required and not
                    ' completed gives False. Confirm not required gives True whatever the
                    ' completion flag.
                    If IsConfirmRequired Then
                        If IsReportCompleted Then
                            ' IsReportCompleted is True on this path and NewCanBeReported is True,
                            ' so the condition holds and the result is True.
                            If IsReportCompleted = NewCanBeReported Then
                                CanBeReported = True
                            End If
                        Else
                            CanBeReported = False
                        End If
                    Else
                        CanBeReported = True
                    End If
                Else
                    ' No non-archived report exists for this number, so reporting is allowed.
                    CanBeReported = True
                End If
                myReader.Close()
                myConnection.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            CanBeReported = False
        End If
        Return CanBeReported
    End Function

    ''' <summary>
    ''' Loads the newest non-archived report of this job by number and sets IsReported. Without a
    ''' report it derives a last report from the due values instead. The job number, PeriodType,
    ''' Period, DueDate and AdvanceDiffer must already be set.
    ''' </summary>
    Private Sub procGetLastReportData()
        ' With an empty connection string nothing changes, IsReported included.
        If _ConnectionString <> "" Then
            Dim SQL As String = _ConnectionString
            Dim myConnection As New SqlConnection(SQL)
            ' Same newest-first query as GetCanBeReported, but only MAR_DateTime and MAR_RunHours
            ' are needed.
            SQL = "SELECT MAR_DateTime, MAR_RunHours FROM MALogReports WHERE MAR_JobNumber=@MAR_JobNumber AND MAR_IsArchive='False' ORDER BY MAR_DateTime DESC"
            Dim myCommand As New SqlCommand(SQL, myConnection)
            myCommand.Parameters.AddWithValue("@MAR_JobNumber", _JobNumber)
            Try
                myConnection.Open()
                Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                ' A NULL MAR_DateTime or MAR_RunHours cannot convert and throws. The Catch shows
                ' the message and IsReported keeps its previous value.
                If myReader.Read Then
                    ' The full date and time of the report are kept. AddDays preserves the time of
                    ' day, so the day-based due dates computed from it carry the same time.
                    _LastReportDate = myReader("MAR_DateTime")
                    _LastReportRunHours = myReader("MAR_RunHours")
                    ' DatePart uses its defaults here: weeks start on Sunday, and week 1 is the
                    ' week containing 1 January.
                    _LastReportWeekNumber = DatePart(DateInterval.WeekOfYear, _LastReportDate)
                    ' Marks the job reported, which makes SetDueDatesHours compute from this
                    ' report.
                    _IsReported = True
                    myReader.Close()
                Else
                    ' With no report on file, the last report is worked back from the stored due
                    ' date so that SetDueDatesHours reproduces that date. Example: type D, Period
                    ' 10, AdvanceDiffer 2, DueDate on the 20th gives a LastReportDate on the 8th,
                    ' and 8 + 10 + 2 brings it back to the 20th. For type H, DueRunHours 5000,
                    ' Period 500 and AdvanceDiffer 0 give LastReportRunHours 4500.
                    _IsReported = False
                    ' A PeriodType outside these cases leaves LastReportDate, LastReportRunHours
                    ' and DueWindowDate as they were.
                    Select Case _PeriodType
                        Case "H"
                            ' Type H derives only run hours. LastReportDate and DueWindowDate are
                            ' left as they were.
                            _LastReportRunHours = _DueRunHours - _Period - _AdvanceDiffer
                        Case "D"
                            _LastReportDate = _DueDate.AddDays(-_Period).AddDays(-_AdvanceDiffer)
                            ' This DueWindowDate scales DueWindowValue by the period type, not by
                            ' DueWindowType. SetDueDatesHours overwrites it unless IsDueWindow is
                            ' True and DueWindowType is H or a code outside D, W, M and Y.
                            _DueWindowDate = _DueDate.AddDays(_DueWindowValue).AddDays(_AdvanceDiffer)
                        Case "W"
                            _LastReportDate = _DueDate.AddDays(-_Period * 7).AddDays(-_AdvanceDiffer)
                            _DueWindowDate = _DueDate.AddDays(_DueWindowValue * 7).AddDays(_AdvanceDiffer)
                        Case "M"
                            _LastReportDate = _DueDate.AddDays(-_Period * 30).AddDays(-_AdvanceDiffer)
                            _DueWindowDate = _DueDate.AddDays(_DueWindowValue * 30).AddDays(_AdvanceDiffer)
                        Case "Y"
                            _LastReportDate = _DueDate.AddDays(-_Period * 365).AddDays(-_AdvanceDiffer)
                            _DueWindowDate = _DueDate.AddDays(_DueWindowValue * 365).AddDays(_AdvanceDiffer)
                    End Select
                    myReader.Close()
                End If
                myConnection.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "procGetLastReportData", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the due date or due run hours, the due window date and PercentGone from the
    ''' fields already loaded. PeriodType, Period, AdvanceDiffer, LastReportDate,
    ''' LastReportRunHours, IsReported, ActualRunHours and the exemption flags must be set first.
    ''' The due value is the last report plus Period units plus AdvanceDiffer, in hours for type H
    ''' and in days for every other type. A month counts as 30 days and a year as 365 days. A
    ''' PeriodType outside H, D, W, M and Y leaves the due values as they were.
    ''' </summary>
    Public Sub SetDueDatesHours(Optional ResetDueDateHours As Boolean = False)
        ' A reported job computes from its report. ResetDueDateHours matters only for an
        ' unreported job, and both of its branches run the same computation, so the flag does not
        ' change the result.
        If _IsReported Then
            Select Case _PeriodType
                Case "H"
                    ' Example: last report at 4500 hours, Period 500, AdvanceDiffer 0 gives
                    ' DueRunHours 5000. DueDate is not touched for hour-based jobs.
                    _DueRunHours = _LastReportRunHours + _Period + _AdvanceDiffer
                Case "D"
                    ' Example: last report on 1 March, Period 10, AdvanceDiffer 2 gives 13 March.
                    _DueDate = _LastReportDate.AddDays(_Period).AddDays(_AdvanceDiffer)
                Case "W"
                    ' Example: last report on 1 March, Period 2 weeks, AdvanceDiffer 3 days gives
                    ' 1 March + 14 + 3 = 18 March.
                    _DueDate = _LastReportDate.AddDays(_Period * 7).AddDays(_AdvanceDiffer)
                Case "M"
                    ' Months are fixed 30-day blocks, so Period 3 adds 90 days. The due day drifts
                    ' away from the report's day of the month.
                    _DueDate = _LastReportDate.AddDays(_Period * 30).AddDays(_AdvanceDiffer)
                Case "Y"
                    ' A year is a fixed 365 days, so across a leap day the due date lands one
                    ' calendar day earlier than the report's date.
                    _DueDate = _LastReportDate.AddDays(_Period * 365).AddDays(_AdvanceDiffer)
            End Select
            ' Checked only after the due value is set, so any shift comes on top of Period and
            ' AdvanceDiffer.
            If _IsWeekDayReportingExempted Then
                If IsExemptedWeekDay(_DueDate) Then
                    ' The due date only ever moves later, one day per step for at most seven
                    ' steps. If all seven weekdays are exempted, it ends seven days later on an
                    ' exempted day. This also runs for hour-based jobs, shifting their unchanged
                    ' DueDate.
                    For CounterDueDateChanging As Integer = 0 To 6
                        _DueDate = _DueDate.AddDays(1)
                        If Not IsExemptedWeekDay(_DueDate) Then
                            Exit For
                        End If
                    Next
                End If
            End If
        Else
            If ResetDueDateHours Then
                Select Case _PeriodType
                    Case "H"
                        _DueRunHours = _LastReportRunHours + _Period + _AdvanceDiffer
                    Case "D"
                        _DueDate = _LastReportDate.AddDays(_Period).AddDays(_AdvanceDiffer)
                    Case "W"
                        _DueDate = _LastReportDate.AddDays(_Period * 7).AddDays(_AdvanceDiffer)
                    Case "M"
                        _DueDate = _LastReportDate.AddDays(_Period * 30).AddDays(_AdvanceDiffer)
                    Case "Y"
                        _DueDate = _LastReportDate.AddDays(_Period * 365).AddDays(_AdvanceDiffer)
                End Select
                If _IsWeekDayReportingExempted Then
                    If IsExemptedWeekDay(_DueDate) Then
                        For CounterDueDateChanging As Integer = 0 To 6
                            _DueDate = _DueDate.AddDays(1)
                            If Not IsExemptedWeekDay(_DueDate) Then
                                Exit For
                            End If
                        Next
                    End If
                End If
            Else
                ' The same computation as the reset branch above.
                Select Case _PeriodType
                    Case "H"
                        _DueRunHours = _LastReportRunHours + _Period + _AdvanceDiffer
                    Case "D"
                        _DueDate = _LastReportDate.AddDays(_Period).AddDays(_AdvanceDiffer)
                    Case "W"
                        _DueDate = _LastReportDate.AddDays(_Period * 7).AddDays(_AdvanceDiffer)
                    Case "M"
                        _DueDate = _LastReportDate.AddDays(_Period * 30).AddDays(_AdvanceDiffer)
                    Case "Y"
                        _DueDate = _LastReportDate.AddDays(_Period * 365).AddDays(_AdvanceDiffer)
                End Select
                If _IsWeekDayReportingExempted Then
                    If IsExemptedWeekDay(_DueDate) Then
                        For CounterDueDateChanging As Integer = 0 To 6
                            _DueDate = _DueDate.AddDays(1)
                            If Not IsExemptedWeekDay(_DueDate) Then
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If
        End If
        ' The window opens DueWindowValue units before the due date. Example: due on 18 March,
        ' type D, value 3 gives 15 March; type W, value 1 gives 11 March. Type H leaves
        ' DueWindowDate unchanged. With no due window, the window date equals the due date.
        If _IsDueWindow Then
            Select Case _DueWindowType
                Case "H"
                Case "D"
                    _DueWindowDate = _DueDate.AddDays(-_DueWindowValue)
                Case "W"
                    _DueWindowDate = _DueDate.AddDays(-_DueWindowValue * 7)
                Case "M"
                    _DueWindowDate = _DueDate.AddDays(-_DueWindowValue * 30)
                Case "Y"
                    _DueWindowDate = _DueDate.AddDays(-_DueWindowValue * 365)
            End Select
            ' An exempted opening day moves later, toward the due date, by the same rule as the
            ' due date itself.
            If _IsWeekDayReportingExempted Then
                If IsExemptedWeekDay(_DueWindowDate) Then
                    For CounterDueDateChanging As Integer = 0 To 6
                        _DueWindowDate = _DueWindowDate.AddDays(1)
                        If Not IsExemptedWeekDay(_DueWindowDate) Then
                            Exit For
                        End If
                    Next
                End If
            End If
        Else
            _DueWindowDate = _DueDate
        End If
        ' PercentGone is the share of the interval used since the last report, where the interval
        ' includes AdvanceDiffer. It goes above 100 once the job is overdue and below 0 if the
        ' last report lies in the future or run hours dropped below the last reported value.
        ' Math.Round rounds halves to even, so 62.5 gives 62 and 63.5 gives 64. A PeriodType
        ' outside these cases leaves the previous PercentGone.
        Select Case _PeriodType
            Case "H"
                ' When the interval is zero, for example AdvanceDiffer equal to minus Period, the
                ' division would give Infinity or NaN and CInt would throw an OverflowException.
                ' This guard sets 0 instead.
                If (_Period + _AdvanceDiffer) <> 0 Then
                    ' Example: ActualRunHours 1200, LastReportRunHours 1000, Period 250,
                    ' AdvanceDiffer 0 gives 200 / 250 = 80 percent.
                    _PercentGone = CInt(Math.Round(((_ActualRunHours - _LastReportRunHours) / (_Period + _AdvanceDiffer) * 100), 0))
                Else
                    _PercentGone = 0
                End If
            ' Example: 6 days since the last report, Period 10 and AdvanceDiffer 2 give 6 / 12 =
            ' 50 percent. The day count runs to Date.Today, so the value moves each day without
            ' any save.
            Case "D"
                If (_Period + _AdvanceDiffer) <> 0 Then
                    _PercentGone = CInt(Math.Round((DateDiff(DateInterval.Day, _LastReportDate, Date.Today) / (_Period + _AdvanceDiffer) * 100), 0))
                Else
                    _PercentGone = 0
                End If
            Case "W"
                ' Example: 21 days since the last report, Period 2 weeks and AdvanceDiffer 0 give
                ' 21 / 14 = 150 percent, an overdue job.
                If (_Period * 7 + _AdvanceDiffer) <> 0 Then
                    _PercentGone = CInt(Math.Round((DateDiff(DateInterval.Day, _LastReportDate, Date.Today) / (_Period * 7 + _AdvanceDiffer) * 100), 0))
                Else
                    _PercentGone = 0
                End If
            Case "M"
                If (_Period * 30 + _AdvanceDiffer) <> 0 Then
                    ' In Visual Basic, / is floating-point division, so short spans do not drop to
                    ' 0. Example: 45 days since the last report with Period 3 months and
                    ' AdvanceDiffer 0 gives 45 / 90 = 50 percent.
                    _PercentGone = CInt(Math.Round((DateDiff(DateInterval.Day, _LastReportDate, Date.Today) / (_Period * 30 + _AdvanceDiffer) * 100), 0))
                Else
                    _PercentGone = 0
                End If
            Case "Y"
                ' Example: 73 days into a 1-year period with AdvanceDiffer 0 give 73 / 365 = 20
                ' percent.
                If (_Period * 365 + _AdvanceDiffer) <> 0 Then
                    _PercentGone = CInt(Math.Round((DateDiff(DateInterval.Day, _LastReportDate, Date.Today) / (_Period * 365 + _AdvanceDiffer) * 100), 0))
                Else
                    _PercentGone = 0
                End If
        End Select
    End Sub

    ''' <summary>
    ''' DayOfWeek.ToString gives the English enum name whatever the culture, so these comparisons
    ''' hold on any system. IsWeekDayReportingExempted is not checked here; callers check it first.
    ''' </summary>
    Public Function IsExemptedWeekDay(nDueDate As Date) As Boolean
        ' Starts False, and each check below can only set True, so the result is True exactly when
        ' the date's weekday has its flag set.
        IsExemptedWeekDay = False
        ' Only one weekday name can match the date, so at most one of these checks sets the
        ' result. Example: a Saturday with SaturdayExempted True returns True; with only
        ' SundayExempted True it returns False.
        If nDueDate.DayOfWeek.ToString = "Monday" And _MondayExempted Then
            IsExemptedWeekDay = True
        End If
        If nDueDate.DayOfWeek.ToString = "Tuesday" And _TuesdayExempted Then
            IsExemptedWeekDay = True
        End If
        If nDueDate.DayOfWeek.ToString = "Wednesday" And _WednesdayExempted Then
            IsExemptedWeekDay = True
        End If
        If nDueDate.DayOfWeek.ToString = "Thursday" And _ThursdayExempted Then
            IsExemptedWeekDay = True
        End If
        If nDueDate.DayOfWeek.ToString = "Friday" And _FridayExempted Then
            IsExemptedWeekDay = True
        End If
        If nDueDate.DayOfWeek.ToString = "Saturday" And _SaturdayExempted Then
            IsExemptedWeekDay = True
        End If
        If nDueDate.DayOfWeek.ToString = "Sunday" And _SundayExempted Then
            IsExemptedWeekDay = True
        End If
    End Function

    ''' <summary>
    ''' The new value replaces AdvanceDiffer; it is not added to it. A reported job is recomputed
    ''' from its last report alone.
    ''' </summary>
    Public Sub RescheduleJob(ByVal RescheduleValue As Integer)
        ' The old shift is kept so that it can be taken back off the stored due values of an
        ' unreported job.
        Dim AdvanceDifferOff As Integer = _AdvanceDiffer
        _AdvanceDiffer = RescheduleValue
        If _IsReported Then
            ' Example: last report on the 1st, type D, Period 10 and new value 5 give the 16th.
            SetDueDatesHours()
        Else
            ' A job with no report has its due values stored rather than derived, so they are
            ' shifted by the difference between the old and new AdvanceDiffer. Example: due on the
            ' 23rd, old AdvanceDiffer 2, new 5 gives the 26th. SetDueDatesHours then recomputes
            ' from the LastReportDate that procGetLastReportData worked back with the old value.
            ' With Period 10 that is the 11th, and 11 + 10 + 5 is again the 26th.
            Select Case _PeriodType
                Case "H"
                    ' Example: DueRunHours 5000, old AdvanceDiffer 0, new 100 gives 5100.
                    _DueRunHours = _DueRunHours - AdvanceDifferOff + _AdvanceDiffer
                Case Else
                    ' All date types shift by plain days, since AdvanceDiffer counts days for
                    ' them.
                    _DueDate = _DueDate.AddDays(-AdvanceDifferOff).AddDays(_AdvanceDiffer)
                    _DueWindowDate = _DueWindowDate.AddDays(-AdvanceDifferOff).AddDays(_AdvanceDiffer)
            End Select
            ' For type H with a backward-derived LastReportRunHours of 4500 and Period 500, the
            ' recomputation gives 4500 + 500 + 100 = 5100, the same as the shifted value.
            SetDueDatesHours()
        End If
    End Sub

    ''' <summary>
    ''' Builds the number as type letter, department letter, a space, then NumExtender of the count
    ''' with 5. A "-" stands for an unknown type or department. The department letter is read from
    ''' MAGeneralDepartments in the vessels database by exact title. UpdateNew takes the first two
    ''' characters as the prefix, and IsNumberValid reads the type at position 0 and the department
    ''' at position 1, so this layout relies on a one-character department letter.
    ''' </summary>
    Public Sub SetJobNumber(ByVal GeneralDepartment As String, ByVal JobType As String, ByVal RemainCount As Boolean)
        ' Both parts start as "-" and stay so unless a match is found.
        Dim GeneralDepartmentNumber As String = "-"
        Dim JobTypeNumber As String = "-"
        ' The guard tests the job database string, while the lookup runs on the vessels database
        ' string.
        If _ConnectionString <> "" Then
            Dim SQL As String = _VesselsConnectionString
            Dim myConnection As New SqlConnection(SQL)
            SQL = "SELECT MAG_GeneralDepartmentLeter FROM MAGeneralDepartments WHERE MAG_GeneralDepartmentTitle=@MAG_GeneralDepartmentTitle"
            Dim myCommand As New SqlCommand(SQL, myConnection)
            ' Matched on the exact department title passed in, not on _Department.
            myCommand.Parameters.AddWithValue("@MAG_GeneralDepartmentTitle", GeneralDepartment)
            Try
                myConnection.Open()
                Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                If myReader.Read Then
                    ' A NULL letter gives "-", as a missing department does.
                    If myReader("MAG_GeneralDepartmentLeter") Is DBNull.Value Then
                        GeneralDepartmentNumber = "-"
                    Else
                        GeneralDepartmentNumber = myReader("MAG_GeneralDepartmentLeter").ToString
                    End If
                Else
                    GeneralDepartmentNumber = "-"
                End If
                myReader.Close()
                myConnection.Close()
            Catch ex As Exception
                ' After an error the department part stays "-".
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            GeneralDepartmentNumber = "-"
        End If
        ' Only these exact titles give a letter. The default job type "Periodic Maintenance" and
        ' the empty string passed by the constructors both give "-".
        Select Case JobType
            Case "Automation"
                JobTypeNumber = "A"
            Case "Checking"
                JobTypeNumber = "C"
            Case "Inspection"
                JobTypeNumber = "I"
            Case "Megatest"
                JobTypeNumber = "M"
            Case "Overhaul"
                JobTypeNumber = "O"
            Case "Renewal"
                JobTypeNumber = "R"
            Case "Training"
                JobTypeNumber = "T"
            Case "Survey"
                JobTypeNumber = "S"
            Case Else
                JobTypeNumber = "-"
        End Select
        ' With RemainCount False, the count is taken again as MAX+1. With True, the existing count
        ' is kept, so only the prefix changes.
        If RemainCount = False Then
            _Count = funSetJobCount()
        End If
        ' Example: type "Overhaul" and department letter "E" give the prefix "OE", then a space,
        ' then NumExtender's result for the count and 5. JobNumber is rebuilt here even when
        ' RemainCount is True.
        _JobNumber = JobTypeNumber & GeneralDepartmentNumber & " " & NumExtender(_Count.ToString, 5)
    End Sub

    ''' <summary>
    ''' Any prefix that is not exactly two characters long is ignored, and the number and count are
    ''' left as they were.
    ''' </summary>
    Private Sub procSetJobNumber(ByVal JobPrefix As String)
        ' UpdateNew passes the first two characters of the current number, so this check holds
        ' whenever that Substring succeeds.
        If JobPrefix.Length = 2 Then
            ' The count is drawn fresh here, while the given prefix is kept.
            _Count = funSetJobCount()
            ' Same tail layout as SetJobNumber.
            _JobNumber = JobPrefix & " " & NumExtender(_Count.ToString, 5)
        End If
    End Sub

    ''' <summary>
    ''' Returns MAX(MAJ_Count)+1 over every row, deleted ones included, because deletion only sets a
    ''' flag. A count is therefore never handed out twice in one database. An empty table or a NULL
    ''' maximum gives 1. An empty connection string gives 1, and so does a query error after its
    ''' message is shown, because the function value starts at 1.
    ''' </summary>
    Private Function funSetJobCount() As Integer
        ' Starts at 1, so each path that does not reach the MAX branch below returns 1.
        funSetJobCount = 1
        If _ConnectionString <> "" Then
            Dim SQL As String = _ConnectionString
            Dim myConnection As New SqlConnection(SQL)
            ' MAX runs over the whole table without a filter, so deleted jobs still hold their
            ' counts.
            SQL = "SELECT MAX(MAJ_Count) AS JobCount FROM MAJobs"
            Dim myCommand As New SqlCommand(SQL, myConnection)
            Try
                myConnection.Open()
                Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                If myReader.Read Then
                    If myReader("JobCount") Is DBNull.Value Then
                        funSetJobCount = 1
                    Else
                        ' Example: a highest stored count of 41 gives 42.
                        funSetJobCount = CInt(myReader("JobCount")) + 1
                    End If
                Else
                    funSetJobCount = 1
                End If
                myReader.Close()
                myConnection.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            funSetJobCount = 1
        End If
    End Function

    ''' <summary>
    ''' Returns an empty string when the number is usable. Each problem is appended after a line
    ''' feed, so a non-empty result starts with vbLf. A number shorter than two characters makes
    ''' Substring throw here, outside any Try, so the exception reaches the caller.
    ''' </summary>
    Public Function IsNumberValid() As String
        ' Example: a number starting with "--" whose count is still free yields two lines, one for
        ' the missing type and one for the missing department.
        IsNumberValid = ""
        If _JobNumber <> "" Then
            ' Position 0 holds the type letter set by SetJobNumber.
            If _JobNumber.Substring(0, 1) = "-" Then
                IsNumberValid = IsNumberValid & vbLf & "Job type not specified."
            End If
            ' Position 1 holds the department letter.
            If _JobNumber.Substring(1, 1) = "-" Then
                IsNumberValid = IsNumberValid & vbLf & "General department not specified."
            End If
            ' The count must still equal the next free count. If another job was saved after this
            ' count was taken, this check fails.
            If funSetJobCount() <> _Count Then
                IsNumberValid = IsNumberValid & vbLf & "Invalid job number part. Number exists."
            End If
            ' For a job already saved, its own row matches, so this check reports the number as
            ' taken. The count check above does too, because its count is below MAX+1.
            If _ConnectionString <> "" Then
                Dim SQL As String = _ConnectionString
                Dim myConnection As New SqlConnection(SQL)
                SQL = "SELECT MAJ_JobNumber FROM MAJobs WHERE MAJ_JobNumber=@MAJ_JobNumber"
                Dim myCommand As New SqlCommand(SQL, myConnection)
                myCommand.Parameters.AddWithValue("@MAJ_JobNumber", _JobNumber)
                Try
                    myConnection.Open()
                    Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                    ' Any row with this number counts, deleted ones included, because deleted rows
                    ' stay in MAJobs.
                    If myReader.Read Then
                        IsNumberValid = IsNumberValid & vbLf & "Invalid job number. Number exists."
                    End If
                    myReader.Close()
                    myConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' Without a connection string, the count check above has compared against 1.
                IsNumberValid = IsNumberValid & vbLf & "Connection string error"
            End If
        Else
            ' An empty number reports only this one problem.
            IsNumberValid = IsNumberValid & vbLf & "Job number not specified"
        End If
    End Function

    ''' <summary>
    ''' Fills the advanced report fields from AdvancedReportItemStamp. An empty stamp or a missing
    ''' row clears them.
    ''' </summary>
    Private Sub procGetAdvancedReportDataByItemStamp()
        If _AdvancedReportItemStamp <> "" Then
            ' With an empty connection string the report fields keep their values.
            If _ConnectionString <> "" Then
                Dim SQL As String = _ConnectionString
                Dim myConnection As New SqlConnection(SQL)
                ' The stamp may come from MAJobs or from the layout, depending on which load ran
                ' last.
                SQL = "SELECT * FROM MAAdvancedReports WHERE MAD_ItemStamp=@MAD_ItemStamp"
                Dim myCommand As New SqlCommand(SQL, myConnection)
                myCommand.Parameters.AddWithValue("@MAD_ItemStamp", _AdvancedReportItemStamp)
                Try
                    myConnection.Open()
                    Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                    If myReader.Read Then
                        _AdvancedReportTitle = myReader("MAD_AdvancedReportTitle").ToString
                        ' MAD_AdvancedReportDescription fills AdvancedReportComments.
                        _AdvancedReportComments = myReader("MAD_AdvancedReportDescription").ToString
                        _AdvancedReportFile = myReader("MAD_AdvancedReportFile").ToString
                        _AdvancedReportType = myReader("MAD_AdvancedReportType").ToString
                        _AdvancedReportXml = myReader("MAD_AdvancedReportXml").ToString
                        myReader.Close()
                    Else
                        ' A stamp with no matching report clears the fields but keeps the stamp.
                        myReader.Close()
                        myConnection.Close()
                        _AdvancedReportTitle = ""
                        _AdvancedReportComments = ""
                        _AdvancedReportFile = ""
                        _AdvancedReportType = ""
                        _AdvancedReportXml = ""
                    End If
                    myConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _AdvancedReportTitle = ""
            _AdvancedReportComments = ""
            _AdvancedReportFile = ""
            _AdvancedReportType = ""
            _AdvancedReportXml = ""
        End If
    End Sub

    ''' <summary>
    ''' The given title is kept even when no report matches, while the stamp and other fields are
    ''' cleared. If titles repeat, the first row read wins.
    ''' </summary>
    Public Sub GetAdvancedReportDataByTitle(ByVal AdvancedReportTitle As String)
        If AdvancedReportTitle <> "" Then
            ' The title is set before the query, so it stays even when nothing matches.
            _AdvancedReportTitle = AdvancedReportTitle
            If _ConnectionString <> "" Then
                Dim SQL As String = _ConnectionString
                Dim myConnection As New SqlConnection(SQL)
                SQL = "SELECT * FROM MAAdvancedReports WHERE MAD_AdvancedReportTitle=@MAD_AdvancedReportTitle"
                Dim myCommand As New SqlCommand(SQL, myConnection)
                myCommand.Parameters.AddWithValue("@MAD_AdvancedReportTitle", _AdvancedReportTitle)
                Try
                    myConnection.Open()
                    Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                    If myReader.Read Then
                        ' A match replaces the stamp, so a later save links the job to this
                        ' report.
                        _AdvancedReportItemStamp = myReader("MAD_ItemStamp").ToString
                        _AdvancedReportComments = myReader("MAD_AdvancedReportDescription").ToString
                        _AdvancedReportFile = myReader("MAD_AdvancedReportFile").ToString
                        _AdvancedReportType = myReader("MAD_AdvancedReportType").ToString
                        _AdvancedReportXml = myReader("MAD_AdvancedReportXml").ToString
                        myReader.Close()
                    Else
                        myReader.Close()
                        myConnection.Close()
                        ' No match clears the stamp, and a later save then writes it as empty.
                        _AdvancedReportItemStamp = ""
                        _AdvancedReportComments = ""
                        _AdvancedReportFile = ""
                        _AdvancedReportType = ""
                        _AdvancedReportXml = ""
                    End If
                    myConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty title clears the stamp and content fields but leaves the title field as it
            ' was.
            _AdvancedReportItemStamp = ""
            _AdvancedReportComments = ""
            _AdvancedReportFile = ""
            _AdvancedReportType = ""
            _AdvancedReportXml = ""
        End If
    End Sub

    ''' <summary>
    ''' The given stamp is kept even when no report matches. Only the title and content fields are
    ''' cleared.
    ''' </summary>
    Public Sub GetAdvancedReportDataByItemStamp(ByVal AdvancedReportItemStamp As String)
        If AdvancedReportItemStamp <> "" Then
            ' Unlike procGetAdvancedReportDataByItemStamp, this also stores the given stamp in the
            ' job.
            _AdvancedReportItemStamp = AdvancedReportItemStamp
            If _ConnectionString <> "" Then
                Dim SQL As String = _ConnectionString
                Dim myConnection As New SqlConnection(SQL)
                SQL = "SELECT * FROM MAAdvancedReports WHERE MAD_ItemStamp=@MAD_ItemStamp"
                Dim myCommand As New SqlCommand(SQL, myConnection)
                myCommand.Parameters.AddWithValue("@MAD_ItemStamp", _AdvancedReportItemStamp)
                Try
                    myConnection.Open()
                    Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                    If myReader.Read Then
                        _AdvancedReportTitle = myReader("MAD_AdvancedReportTitle").ToString
                        _AdvancedReportComments = myReader("MAD_AdvancedReportDescription").ToString
                        _AdvancedReportFile = myReader("MAD_AdvancedReportFile").ToString
                        _AdvancedReportType = myReader("MAD_AdvancedReportType").ToString
                        _AdvancedReportXml = myReader("MAD_AdvancedReportXml").ToString
                        myReader.Close()
                    Else
                        myReader.Close()
                        myConnection.Close()
                        _AdvancedReportTitle = ""
                        _AdvancedReportComments = ""
                        _AdvancedReportFile = ""
                        _AdvancedReportType = ""
                        _AdvancedReportXml = ""
                    End If
                    myConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp clears the title and contents but keeps the current stamp field.
            _AdvancedReportTitle = ""
            _AdvancedReportComments = ""
            _AdvancedReportFile = ""
            _AdvancedReportType = ""
            _AdvancedReportXml = ""
        End If
    End Sub

    ''' <summary>
    ''' These two calls must run in this order, because SetDueDatesHours reads the IsReported,
    ''' LastReportDate and LastReportRunHours set by the first.
    ''' </summary>
    Public Sub GetLastReportData()
        ' procGetLastReportData reads reports by the current job number, so the reports of a
        ' renumbered job must carry the new number before this call finds them.
        procGetLastReportData()
        SetDueDatesHours()
    End Sub

    ''' <summary>
    ''' Returns the stamp of the newest non-archived report of this job number, or an empty string
    ''' when there is none or the query fails.
    ''' </summary>
    Public Function GetLastReportItemStamp() As String
        ' Starts empty, which is also the result for an empty connection string.
        GetLastReportItemStamp = ""
        If _ConnectionString <> "" Then
            Dim SQL As String = _ConnectionString
            Dim myConnection As New SqlConnection(SQL)
            ' Same filter and order as the other report queries, so it names the report that the
            ' due values are computed from.
            SQL = "SELECT MAR_ItemStamp FROM MALogReports WHERE MAR_JobNumber=@MAR_JobNumber AND MAR_IsArchive='False' ORDER BY MAR_DateTime DESC"
            Dim myCommand As New SqlCommand(SQL, myConnection)
            myCommand.Parameters.AddWithValue("@MAR_JobNumber", _JobNumber)
            Try
                myConnection.Open()
                Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                If myReader.Read Then
                    ' Only the first row is read.
                    GetLastReportItemStamp = myReader("MAR_ItemStamp").ToString
                    myReader.Close()
                Else
                    myReader.Close()
                End If
                myConnection.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "GetLastReportItemStamp", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Copies the layout's template values over the job's Description, Department, Incharged,
    ''' period, run hours alert, advanced report stamp, APN code and due window fields. It then
    ''' loads the advanced report that stamp points to. A missing layout clears only the number and
    ''' title; the other fields keep their values.
    ''' </summary>
    Public Sub GetLayoutDataByItemStamp(ByVal LayoutItemStamp As String)
        If LayoutItemStamp <> "" Then
            ' Stored before the query, so the link stays even when no layout row matches.
            _LayoutItemStamp = LayoutItemStamp
            ' With an empty connection string only the stamp changes.
            If _ConnectionString <> "" Then
                Dim SQL As String = _ConnectionString
                Dim myConnection As New SqlConnection(SQL)
                SQL = "SELECT * FROM MALayouts WHERE MAY_ItemStamp=@MAY_ItemStamp"
                Dim myCommand As New SqlCommand(SQL, myConnection)
                myCommand.Parameters.AddWithValue("@MAY_ItemStamp", _LayoutItemStamp)
                Try
                    myConnection.Open()
                    Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                    If myReader.Read Then
                        ' The layout number is taken from MAY_LayoutCodeName.
                        _LayoutNumber = myReader("MAY_LayoutCodeName").ToString
                        _LayoutTitle = myReader("MAY_LayoutTitle").ToString
                        _Description = myReader("MAY_Description").ToString
                        _Department = myReader("MAY_Department").ToString
                        _Incharged = myReader("MAY_Incharged").ToString
                        _PeriodType = myReader("MAY_PeriodType").ToString
                        ' These columns are converted without ToString. A NULL in MAY_Period,
                        ' MAY_RunHoursAlert, MAY_IsDueWindow or MAY_DueWindowValue throws, and the
                        ' Catch shows the message while the later fields keep their old values.
                        _Period = myReader("MAY_Period")
                        _RunHoursAlert = myReader("MAY_RunHoursAlert")
                        ' The layout's advanced report replaces the job's, and the load below
                        ' fetches its details.
                        _AdvancedReportItemStamp = myReader("MAY_AdvancedReportItemStamp").ToString
                        _APNCode = myReader("MAY_APNCode").ToString
                        ' Due values are not recomputed here. A caller that changes the layout has
                        ' to call SetDueDatesHours or GetLastReportData afterwards to see the new
                        ' period applied.
                        _IsDueWindow = myReader("MAY_IsDueWindow")
                        _DueWindowType = myReader("MAY_DueWindowType").ToString
                        _DueWindowValue = myReader("MAY_DueWindowValue")
                        ' This runs while the layout reader is still open.
                        ' procGetAdvancedReportDataByItemStamp opens its own connection, so the
                        ' open reader does not block it.
                        procGetAdvancedReportDataByItemStamp()
                        myReader.Close()
                    Else
                        myReader.Close()
                        myConnection.Close()
                        ' Only the number and title are cleared. Template fields copied from an
                        ' earlier layout remain.
                        _LayoutNumber = ""
                        _LayoutTitle = ""
                    End If
                    myConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp clears the number and title but leaves _LayoutItemStamp as it was.
            _LayoutNumber = ""
            _LayoutTitle = ""
        End If
    End Sub

    ''' <summary>
    ''' Same copy as GetLayoutDataByItemStamp, found by layout code name. A missing layout clears
    ''' the stamp and title and keeps the given number.
    ''' </summary>
    Public Sub GetLayoutDataByNumber(ByVal LayoutNumber As String)
        If LayoutNumber <> "" Then
            ' Set before the query, so it is kept when no row matches.
            _LayoutNumber = LayoutNumber
            If _ConnectionString <> "" Then
                Dim SQL As String = _ConnectionString
                Dim myConnection As New SqlConnection(SQL)
                SQL = "SELECT * FROM MALayouts WHERE MAY_LayoutCodeName=@MAY_LayoutCodeName"
                Dim myCommand As New SqlCommand(SQL, myConnection)
                ' Exact match on the code name. If several layouts share it, the first row read
                ' wins.
                myCommand.Parameters.AddWithValue("@MAY_LayoutCodeName", _LayoutNumber)
                Try
                    myConnection.Open()
                    Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                    If myReader.Read Then
                        ' The stamp is replaced, so a later save links the job to the layout
                        ' found.
                        _LayoutItemStamp = myReader("MAY_ItemStamp").ToString
                        _LayoutTitle = myReader("MAY_LayoutTitle").ToString
                        _Description = myReader("MAY_Description").ToString
                        _Department = myReader("MAY_Department").ToString
                        _Incharged = myReader("MAY_Incharged").ToString
                        _PeriodType = myReader("MAY_PeriodType").ToString
                        _Period = myReader("MAY_Period")
                        _RunHoursAlert = myReader("MAY_RunHoursAlert")
                        _AdvancedReportItemStamp = myReader("MAY_AdvancedReportItemStamp").ToString
                        _APNCode = myReader("MAY_APNCode").ToString
                        _IsDueWindow = myReader("MAY_IsDueWindow")
                        _DueWindowType = myReader("MAY_DueWindowType").ToString
                        _DueWindowValue = myReader("MAY_DueWindowValue")
                        procGetAdvancedReportDataByItemStamp()
                        myReader.Close()
                    Else
                        myReader.Close()
                        myConnection.Close()
                        ' No match clears the stamp, so a later save writes no layout link.
                        _LayoutItemStamp = ""
                        _LayoutTitle = ""
                    End If
                    myConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty number clears the stamp and title and leaves the number field as it was.
            _LayoutItemStamp = ""
            _LayoutTitle = ""
        End If
    End Sub

    ''' <summary>
    ''' Same copy, found by title. A missing layout clears the stamp and number and keeps the given
    ''' title. If titles repeat, the first row read wins.
    ''' </summary>
    Public Sub GetLayoutDataByTitle(ByVal LayoutTitle As String)
        If LayoutTitle <> "" Then
            ' Set before the query, so it is kept when no row matches.
            _LayoutTitle = LayoutTitle
            If _ConnectionString <> "" Then
                Dim SQL As String = _ConnectionString
                Dim myConnection As New SqlConnection(SQL)
                SQL = "SELECT * FROM MALayouts WHERE MAY_LayoutTitle=@MAY_LayoutTitle"
                Dim myCommand As New SqlCommand(SQL, myConnection)
                myCommand.Parameters.AddWithValue("@MAY_LayoutTitle", _LayoutTitle)
                Try
                    myConnection.Open()
                    Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                    If myReader.Read Then
                        ' The stamp and number are replaced, so a later save links the job to the
                        ' layout found.
                        _LayoutItemStamp = myReader("MAY_ItemStamp").ToString
                        _LayoutNumber = myReader("MAY_LayoutCodeName").ToString
                        ' The title is read back from the row and replaces the given one.
                        _LayoutTitle = myReader("MAY_LayoutTitle").ToString
                        _Description = myReader("MAY_Description").ToString
                        _Department = myReader("MAY_Department").ToString
                        _Incharged = myReader("MAY_Incharged").ToString
                        _PeriodType = myReader("MAY_PeriodType").ToString
                        _Period = myReader("MAY_Period")
                        _RunHoursAlert = myReader("MAY_RunHoursAlert")
                        _AdvancedReportItemStamp = myReader("MAY_AdvancedReportItemStamp").ToString
                        _APNCode = myReader("MAY_APNCode").ToString
                        _IsDueWindow = myReader("MAY_IsDueWindow")
                        _DueWindowType = myReader("MAY_DueWindowType").ToString
                        _DueWindowValue = myReader("MAY_DueWindowValue")
                        procGetAdvancedReportDataByItemStamp()
                        myReader.Close()
                    Else
                        myReader.Close()
                        myConnection.Close()
                        _LayoutItemStamp = ""
                        _LayoutNumber = ""
                    End If
                    myConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty title clears the stamp and number and leaves the title field as it was.
            _LayoutItemStamp = ""
            _LayoutNumber = ""
        End If
    End Sub

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' There is nothing to release, because every method opens and closes its own connection.
        If Not Me.disposedValue Then
            ' disposing is True for a call from Dispose() and False during finalization. Neither
            ' case has work to do here.
            If disposing Then
            End If
        End If
        ' Set outside the check, so each call marks the object disposed.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Tells the runtime not to run a finalizer for this object. The class declares none.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
