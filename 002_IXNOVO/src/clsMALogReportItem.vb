' Holds one row of the MALogReports table in memory and moves it between the object and SQL
' Server, keyed by its item stamp. A caller builds the object from a clsVessel, which supplies the
' connection strings, folders, vessel name and IMO number. It is then filled either from the
' database (the second constructor, LoadByItemStamp or LoadLastReport) or by setting properties,
' and saved with UpdateNew, UpdateEdit, UpdateEditNoExport or UpdateDelete. Each save first checks
' whether a row with the current stamp exists and returns a negative code when that does not suit
' the operation. Saving a new or edited report also records an export entry and turns the attached
' advanced report (an Excel workbook or stored form data) into trend readings; edits also write
' change-log entries compared against the stored row.
Imports System.IO
Imports DevExpress.XtraEditors

Imports System.Data.SqlClient

''' <summary>
''' Every SqlConnection, SqlCommand and Excel object in this class is a local created inside the
''' method that uses it, so an instance holds no open resource between calls. The IDisposable
''' members at the end therefore only track a flag.
''' </summary>
Public Class clsMALogReportItem
    Implements IDisposable

    ''' <summary>
    ''' Key of the MALogReports row (column MAR_ItemStamp); every load, update and delete matches on
    ''' it. Whenever no stored stamp is available it becomes a new GUID string. VB keeps this
    ''' auto-implemented property in the hidden field _ItemStamp, which is the name the constructors
    ''' and loaders assign.
    ''' </summary>
    Public Property ItemStamp As String

    ''' <summary>
    ''' True in every default branch and whenever the stored column is NULL, so a report counts as
    ''' completed unless its row explicitly holds False.
    ''' </summary>
    Private _IsReportCompleted As Boolean                       '350 Nondating entry into database
    Public Property IsReportCompleted As Boolean
        Get
            Return _IsReportCompleted
        End Get
        Set(value As Boolean)
            _IsReportCompleted = value
        End Set
    End Property

    ''' <summary>
    ''' Component number and title are copied to and from MAR_ComponentNumber and MAR_ComponentTitle
    ''' unchanged; nothing here checks them against MAComponents except IsComponent, and only when a
    ''' caller asks.
    ''' </summary>
    Private _ComponentNumber As String
    Public Property ComponentNumber As String
        Get
            Return _ComponentNumber
        End Get
        Set(value As String)
            _ComponentNumber = value
        End Set
    End Property

    Private _ComponentTitle As String
    Public Property ComponentTitle As String
        Get
            Return _ComponentTitle
        End Get
        Set(value As String)
            _ComponentTitle = value
        End Set
    End Property

    ''' <summary>
    ''' The job number links the report to its job: LoadLastReport and IsLastReport select rows by
    ''' it, and every trend step and confirmation event loads the clsMAJob by this number.
    ''' funGetJobItemStamp also overwrites it with its own argument.
    ''' </summary>
    Private _JobNumber As String
    Public Property JobNumber As String
        Get
            Return _JobNumber
        End Get
        Set(value As String)
            _JobNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Used as text in the confirmation event description and as the context title of UpdateEdit's
    ''' change-log entries; a change to it is itself logged with the old title as context.
    ''' </summary>
    Private _JobTitle As String                                 '393 Enter job number into log report
    Public Property JobTitle As String
        Get
            Return _JobTitle
        End Get
        Set(value As String)
            _JobTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to DateTime.Now, also when the stored column is NULL. Besides being the report time
    ''' it identifies the report among trend rows: IsLastReport compares it exactly with the newest
    ''' stored row, and UpdateEdit finds existing trend rows by the stored value before moving them
    ''' to this one.
    ''' </summary>
    Private _DateTime As DateTime                               '449 Report time is not editable/deleatable
    Public Property DateTime As DateTime
        Get
            Return _DateTime
        End Get
        Set(value As DateTime)
            _DateTime = value
        End Set
    End Property

    ''' <summary>
    ''' Name of the user who logged the report; UpdateEdit logs a change to it as "Reported by:
    ''' name". The position beside it is stored but never compared or logged.
    ''' </summary>
    Private _LogUserName As String  '393 Your Assigned job should show who is log job (user name) 
    Public Property LogUserName As String
        Get
            Return _LogUserName
        End Get
        Set(value As String)
            _LogUserName = value
        End Set
    End Property

    Private _LogUserPosition As String '381 Log Report and User Manager (UM) "Default user when opening from Main Menu"
    Public Property LogUserPosition As String
        Get
            Return _LogUserPosition
        End Get
        Set(value As String)
            _LogUserPosition = value
        End Set
    End Property

    ''' <summary>
    ''' When True at insert time, UpdateNew raises a "Report to confirm" info-panel event.
    ''' UpdateEdit does not look at this flag, so switching it on later raises no event.
    ''' </summary>
    Private _IsConfirmRequired As Boolean
    Public Property IsConfirmRequired As Boolean
        Get
            Return _IsConfirmRequired
        End Get
        Set(value As Boolean)
            _IsConfirmRequired = value
        End Set
    End Property

    ''' <summary>
    ''' Confirming user's name; a change is logged by UpdateEdit as "Confirmed by: name". The
    ''' confirm position below is only stored.
    ''' </summary>
    Private _LogConfirmName As String
    Public Property LogConfirmName As String
        Get
            Return _LogConfirmName
        End Get
        Set(value As String)
            _LogConfirmName = value
        End Set
    End Property

    Private _LogConfirmPosition As String
    Public Property LogConfirmPosition As String
        Get
            Return _LogConfirmPosition
        End Get
        Set(value As String)
            _LogConfirmPosition = value
        End Set
    End Property

    ''' <summary>
    ''' Free-text report description; UpdateEdit compares it with the stored text and logs both
    ''' versions when they differ.
    ''' </summary>
    Private _Details As String
    Public Property Details As String
        Get
            Return _Details
        End Get
        Set(value As String)
            _Details = value
        End Set
    End Property

    ''' <summary>
    ''' For the "File" advanced-report type this is the workbook name, appended directly to a vessel
    ''' folder path when the workbook is opened. A non-empty value adds 10 to the export code in
    ''' UpdateNew.
    ''' </summary>
    Private _AdvancedReport As String
    Public Property AdvancedReport As String
        Get
            Return _AdvancedReport
        End Get
        Set(value As String)
            _AdvancedReport = value
        End Set
    End Property

    ''' <summary>
    ''' Set equal to AdvancedReport by every load that finds a row and cleared by every default
    ''' branch. Nothing in this class copies into it after a save, so it always reflects the last
    ''' load, and UpdateEdit compares against it to decide the "A" part of the export code.
    ''' </summary>
    Public Property AdvancedReportGhost As String          '328 Recalculate hour readings. When the hour run is updated (edit/delete a previous log report), now, it will run all report again.

    ''' <summary>
    ''' Copied into every trend reading created or edited from the advanced report; a change is also
    ''' logged by UpdateEdit as "Run hours".
    ''' </summary>
    Private _RunHours As Integer
    Public Property RunHours As Integer
        Get
            Return _RunHours
        End Get
        Set(value As Integer)
            _RunHours = value
        End Set
    End Property

    '337 Open Report folder automaticly
    Private _ReportSource As String
    Public Property ReportSource As String
        Get
            Return _ReportSource
        End Get
        Set(value As String)
            _ReportSource = value
        End Set
    End Property

    Private _WorkOrderPercent As Integer
    ''' <summary>
    ''' Integer defaulting to 0 on every default path and for a NULL column; UpdateEdit logs a
    ''' change to it as "Percent completion".
    ''' </summary>
    Public Property WorkOrderPercent As Integer
        Get
            Return _WorkOrderPercent
        End Get
        Set(value As Integer)
            _WorkOrderPercent = value
        End Set
    End Property

    Private _APNCode As String
    Public Property APNCode As String
        Get
            Return _APNCode
        End Get
        Set(value As String)
            _APNCode = value
        End Set
    End Property

    Private _APNValue As Single
    ''' <summary>
    ''' Single, so values read from MAR_APNValue are converted implicitly and the change check in
    ''' UpdateEdit compares Single values; the log entry shows both numbers through ToString.
    ''' </summary>
    Public Property APNValue As Single
        Get
            Return _APNValue
        End Get
        Set(value As Single)
            _APNValue = value
        End Set
    End Property

    Private _APNResult As String
    ''' <summary>
    ''' Compared and logged by UpdateEdit as "Automation test result"; APNCode is only stored.
    ''' </summary>
    Public Property APNResult As String
        Get
            Return _APNResult
        End Get
        Set(value As String)
            _APNResult = value
        End Set
    End Property

    Private _IsCriticalEquipment As Boolean
    ''' <summary>
    ''' Stored and loaded with False as the default; no method here branches on it.
    ''' </summary>
    Public Property IsCriticalEquipment As Boolean
        Get
            Return _IsCriticalEquipment
        End Get
        Set(value As Boolean)
            _IsCriticalEquipment = value
        End Set

    End Property

    Private _ExternalReportFile As String
    ''' <summary>
    ''' Name of the enclosed file. A non-empty value adds 1 to the export code in UpdateNew, and
    ''' UpdateEdit both compares it with its ghost for the export code and with the stored row for
    ''' the change log.
    ''' </summary>
    Public Property ExternalReportFile As String
        Get
            Return _ExternalReportFile
        End Get
        Set(value As String)
            _ExternalReportFile = value
        End Set
    End Property

    ''' <summary>
    ''' Copy of ExternalReportFile as last loaded, kept in the hidden field
    ''' _ExternalReportFileGhost; UpdateEdit uses it to decide the "E" part of the export code.
    ''' </summary>
    Public Property ExternalReportFileGhost As String

    Private _IsArchive As Boolean                       '393 Your Assigned job should show who is log job (user name) 
    ''' <summary>
    ''' IsLastReport leaves out rows stored with this flag set, while LoadLastReport does not filter
    ''' on it.
    ''' </summary>
    Public Property IsArchive As Boolean
        Get
            Return _IsArchive
        End Get
        Set(value As Boolean)
            _IsArchive = value
        End Set
    End Property

    Private _AdvancedReportType As String                               '356 Advanced report with data entry form
    ''' <summary>
    ''' Chooses the trend step on save: "File" reads values from the workbook named in
    ''' AdvancedReport, "Internal" reads them through clsMAAdvancedReportsData. Any other value,
    ''' including the empty default, skips trend handling altogether.
    ''' </summary>
    Public Property AdvancedReportType As String
        Get
            Return _AdvancedReportType
        End Get
        Set(value As String)
            _AdvancedReportType = value
        End Set
    End Property

    Private _AdvancedReportXml As String                                '356 Advanced report with data entry form
    ''' <summary>
    ''' Must be non-empty for the "Internal" trend step to run. The values themselves are fetched
    ''' per trend cell through clsMAAdvancedReportsData; this string is not parsed here.
    ''' </summary>
    Public Property AdvancedReportXml As String
        Get
            Return _AdvancedReportXml
        End Get
        Set(value As String)
            _AdvancedReportXml = value
        End Set
    End Property

    Private _ConnectionString As String
    ''' <summary>
    ''' Copied from Vessel.DatabaseConnectionString by the constructors. An empty string disables
    ''' every database step: loads fall back to defaults, IsComponent and IsLastReport return False,
    ''' and the update methods return -4.
    ''' </summary>
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before any database or trend work: the constructors read its
    ''' DatabaseConnectionString immediately, and the save methods use its VesselsConnectionString,
    ''' path collection, name and IMO number.
    ''' </summary>
    Public Vessel As clsVessel

    ''' <summary>
    ''' Creates a new, unsaved report without touching the database. The fresh GUID stamp cannot
    ''' match an existing row, so UpdateNew will insert it. The argument is passed ByRef but only
    ''' read.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel)

        _ItemStamp = Guid.NewGuid.ToString

        _IsReportCompleted = True                       '350 Nondating entry into database

        Vessel = relVessel

        _ConnectionString = Vessel.DatabaseConnectionString

        _ComponentNumber = ""
        _ComponentTitle = ""
        _JobNumber = ""
        _JobTitle = ""
        ' The time of construction stands as the report time until the caller assigns another, and
        ' it is what UpdateNew stores.
        _DateTime = DateTime.Now

        _LogUserName = ""
        _LogUserPosition = ""

        _IsConfirmRequired = False
        _LogConfirmName = ""
        _LogConfirmPosition = ""

        _Details = ""

        _AdvancedReport = ""
        ' Both ghosts start empty, matching the empty AdvancedReport and ExternalReportFile, so a
        ' later UpdateEdit would see a difference only where the caller sets a value.
        _AdvancedReportGhost = ""

        _RunHours = 0

        _ReportSource = "" '337 Open Report folder automaticly

        _WorkOrderPercent = 0

        _APNCode = ""
        _APNValue = 0
        _APNResult = ""

        _IsCriticalEquipment = False

        _ExternalReportFile = ""
        _ExternalReportFileGhost = ""

        _IsArchive = False                       '393 Your Assigned job should show who is log job (user name) 

        _AdvancedReportType = "" '356 Advanced report with data entry form
        _AdvancedReportXml = "" '356 Advanced report with data entry form

    End Sub

    ''' <summary>
    ''' Loads the row whose MAR_ItemStamp equals ItemStamp. An empty stamp gives the same fresh
    ''' report as the first constructor. A stamp with no matching row is kept while every other
    ''' field is reset to defaults, so a later UpdateNew inserts under that stamp. UpdateEdit uses
    ''' this constructor to read the stored version of a report before overwriting it.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByRef relVessel As clsVessel, Optional IsFromExport As Boolean = False)

        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp

            Vessel = relVessel
            _ConnectionString = Vessel.DatabaseConnectionString

            ' With an empty connection string only the stamp, Vessel and connection string are
            ' set. The remaining fields keep their .NET defaults (Nothing for strings, False, 0,
            ' DateTime.MinValue), not the empty strings and True that the other default branches
            ' assign.
            If ConnectionString <> "" Then
                Dim thisConnection As New SqlConnection(_ConnectionString)
                ' The stamp goes in as a parameter, and columns are read by name below, so the
                ' column order of SELECT * does not matter here, unlike the positional INSERT in
                ' UpdateNew.
                Dim thisCommand As New SqlCommand("SELECT * FROM MALogReports WHERE MAR_ItemStamp=@MAR_ItemStamp", thisConnection)
                thisCommand.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)
                Try
                    thisConnection.Open()
                    Dim thisReader As SqlDataReader = thisCommand.ExecuteReader
                    ' Only the first row read is used; UpdateNew refuses to insert a stamp that
                    ' already exists, so at most one row is expected.
                    If thisReader.Read Then
                        ' Every column is tested against DBNull first and replaced by the same
                        ' default the empty branches use. Non-null values are converted implicitly
                        ' to the field's type, so a value that cannot convert throws and ends in
                        ' the Catch below.
                        If thisReader("MAR_IsReportCompleted") Is DBNull.Value Then                       '350 Nondating entry into database
                            _IsReportCompleted = True
                        Else
                            _IsReportCompleted = thisReader("MAR_IsReportCompleted")
                        End If

                        If thisReader("MAR_ComponentNumber") Is DBNull.Value Then
                            _ComponentNumber = ""
                        Else
                            _ComponentNumber = thisReader("MAR_ComponentNumber").ToString
                        End If

                        If thisReader("MAR_ComponentTitle") Is DBNull.Value Then
                            _ComponentTitle = ""
                        Else
                            _ComponentTitle = thisReader("MAR_ComponentTitle").ToString
                        End If

                        If thisReader("MAR_JobNumber") Is DBNull.Value Then
                            _JobNumber = ""
                        Else
                            _JobNumber = thisReader("MAR_JobNumber").ToString
                        End If

                        If thisReader("MAR_JobTitle") Is DBNull.Value Then                       '393 Enter job number into log report
                            _JobTitle = ""
                        Else
                            _JobTitle = thisReader("MAR_JobTitle").ToString
                        End If

                        ' A NULL date becomes the current time, so two loads of the same row can
                        ' yield different DateTime values.
                        If thisReader("MAR_DateTime") Is DBNull.Value Then
                            _DateTime = DateTime.Now
                        Else
                            _DateTime = thisReader("MAR_DateTime")
                        End If

                        If thisReader("MAR_LogUserName") Is DBNull.Value Then                       '393 Your Assigned job should show who is log job (user name) 
                            _LogUserName = ""
                        Else
                            _LogUserName = thisReader("MAR_LogUserName").ToString
                        End If

                        If thisReader("MAR_LogUserPosition") Is DBNull.Value Then                       '381 Log Report and User Manager (UM) "Default user when opening from Main Menu"
                            _LogUserPosition = ""
                        Else
                            _LogUserPosition = thisReader("MAR_LogUserPosition").ToString
                        End If

                        If thisReader("MAR_IsConfirmRequired") Is DBNull.Value Then                       '350 Nondating entry into database
                            _IsConfirmRequired = False
                        Else
                            _IsConfirmRequired = thisReader("MAR_IsConfirmRequired")
                        End If

                        If thisReader("MAR_LogConfirmName") Is DBNull.Value Then                       '381 Log Report and User Manager (UM) "Default user when opening from Main Menu"
                            _LogConfirmName = ""
                        Else
                            _LogConfirmName = thisReader("MAR_LogConfirmName").ToString
                        End If

                        If thisReader("MAR_LogConfirmPosition") Is DBNull.Value Then                       '381 Log Report and User Manager (UM) "Default user when opening from Main Menu"
                            _LogConfirmPosition = ""
                        Else
                            _LogConfirmPosition = thisReader("MAR_LogConfirmPosition").ToString
                        End If

                        If thisReader("MAR_Details") Is DBNull.Value Then
                            _Details = ""
                        Else
                            _Details = thisReader("MAR_Details").ToString
                        End If

                        If thisReader("MAR_AdvancedReport") Is DBNull.Value Then
                            _AdvancedReport = ""
                        Else
                            _AdvancedReport = thisReader("MAR_AdvancedReport").ToString
                        End If
                        ' Taken right after AdvancedReport is read, so the ghost equals the stored
                        ' value. UpdateEdit later compares against it to see whether the advanced
                        ' report changed since the load.
                        _AdvancedReportGhost = _AdvancedReport          '328 Recalculate hour readings. When the hour run is updated (edit/delete a previous log report), now, it will run all report again.

                        If thisReader("MAR_RunHours") Is DBNull.Value Then
                            _RunHours = 0
                        Else
                            ' The value is converted implicitly from the column's value to
                            ' Integer.
                            _RunHours = thisReader("MAR_RunHours")
                        End If

                        '337 Open Report folder automaticly
                        If thisReader("MAR_ReportSource") Is DBNull.Value Then
                            _ReportSource = ""
                        Else
                            _ReportSource = thisReader("MAR_ReportSource").ToString
                        End If
                        '337 Open Report folder automaticly(end)

                        If thisReader("MAR_WorkOrderPercent") Is DBNull.Value Then
                            _WorkOrderPercent = 0
                        Else
                            _WorkOrderPercent = thisReader("MAR_WorkOrderPercent")
                        End If

                        If thisReader("MAR_APNCode") Is DBNull.Value Then
                            _APNCode = ""
                        Else
                            _APNCode = thisReader("MAR_APNCode").ToString
                        End If

                        If thisReader("MAR_APNValue") Is DBNull.Value Then
                            _APNValue = 0
                        Else
                            ' Converted implicitly to Single.
                            _APNValue = thisReader("MAR_APNValue")
                        End If

                        If thisReader("MAR_APNResult") Is DBNull.Value Then
                            _APNResult = ""
                        Else
                            _APNResult = thisReader("MAR_APNResult").ToString
                        End If

                        If thisReader("MAR_IsCriticalEquipment") Is DBNull.Value Then
                            _IsCriticalEquipment = False
                        Else
                            _IsCriticalEquipment = thisReader("MAR_IsCriticalEquipment")
                        End If

                        If thisReader("MAR_ExternalReportFile") Is DBNull.Value Then
                            _ExternalReportFile = ""
                        Else
                            _ExternalReportFile = thisReader("MAR_ExternalReportFile").ToString
                        End If

                        ' Snapshot of the stored enclosed-file name, taken for the same reason as
                        ' the advanced-report ghost.
                        _ExternalReportFileGhost = _ExternalReportFile

                        If thisReader("MAR_IsArchive") Is DBNull.Value Then                       '393 Your Assigned job should show who is log job (user name) 
                            _IsArchive = False
                        Else
                            _IsArchive = thisReader("MAR_IsArchive")
                        End If

                        If thisReader("MAR_AdvancedReportType") Is DBNull.Value Then
                            _AdvancedReportType = ""
                        Else
                            _AdvancedReportType = thisReader("MAR_AdvancedReportType").ToString
                        End If

                        If thisReader("MAR_AdvancedReportXml") Is DBNull.Value Then
                            _AdvancedReportXml = ""
                        Else
                            _AdvancedReportXml = thisReader("MAR_AdvancedReportXml").ToString
                        End If

                    Else
                        ' No row carries this stamp: the requested stamp stays in _ItemStamp while
                        ' every field returns to the defaults of the first constructor. The object
                        ' then acts as a new report waiting for UpdateNew.
                        _IsReportCompleted = True                           '350 Nondating entry into database

                        _ConnectionString = Vessel.DatabaseConnectionString

                        _ComponentNumber = ""
                        _ComponentTitle = ""
                        _JobNumber = ""
                        _JobTitle = ""
                        _DateTime = DateTime.Now

                        _LogUserName = ""
                        _LogUserPosition = ""

                        _IsConfirmRequired = False
                        _LogConfirmName = ""
                        _LogConfirmPosition = ""

                        _Details = ""

                        _AdvancedReport = ""
                        _AdvancedReportGhost = ""

                        _RunHours = 0

                        _ReportSource = "" '337 Open Report folder automaticly

                        _WorkOrderPercent = 0

                        _APNCode = ""
                        _APNValue = 0
                        _APNResult = ""

                        _IsCriticalEquipment = False

                        _ExternalReportFile = ""
                        _ExternalReportFileGhost = ""

                        _IsArchive = False                 '393 Your Assigned job should show who is log job (user name) 

                        _AdvancedReportType = "" '356 Advanced report with data entry form
                        _AdvancedReportXml = ""
                    End If
                    ' Reader and connection are closed here on the normal path; each later save
                    ' method opens its own connection.
                    thisReader.Close()
                    thisConnection.Close()
                Catch ex As Exception
                    ' The exception is shown and not rethrown, so the caller still receives an
                    ' object. Fields read before the failing column keep their loaded values, and
                    ' those after it keep what they held (defaults only if they had been set
                    ' earlier).
                    XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItem_New_2", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Empty stamp: a brand-new report with a fresh GUID and the same defaults as the first
            ' constructor.
            Vessel = relVessel
            _ItemStamp = Guid.NewGuid.ToString
            _IsReportCompleted = True                       '350 Nondating entry into database
            _ConnectionString = Vessel.DatabaseConnectionString
            _ComponentNumber = ""
            _ComponentTitle = ""
            _JobNumber = ""
            _JobTitle = ""
            _DateTime = DateTime.Now

            _LogUserName = ""
            _LogUserPosition = ""

            _IsConfirmRequired = False
            _LogConfirmName = ""
            _LogConfirmPosition = ""

            _Details = ""

            _AdvancedReport = ""
            _AdvancedReportGhost = ""

            _RunHours = 0

            _ReportSource = "" '337 Open Report folder automaticly

            _WorkOrderPercent = 0

            _APNCode = ""
            _APNValue = 0
            _APNResult = ""

            _IsCriticalEquipment = False

            _ExternalReportFile = ""
            _ExternalReportFileGhost = ""

            _IsArchive = False                          '393 Your Assigned job should show who is log job (user name) 

            _AdvancedReportType = "" '356 Advanced report with data entry form
            _AdvancedReportXml = "" '356 Advanced report with data entry form
        End If

    End Sub

    ''' <summary>
    ''' Refills this existing instance from the row with the given stamp, using the connection
    ''' string it already holds. The column mapping equals the second constructor's. With an empty
    ''' stamp it resets to a fresh unsaved report without contacting the database. With an empty
    ''' connection string only the stamp changes and all other fields keep their previous values.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)

        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp

            If _ConnectionString <> "" Then
                Dim thisConnection As New SqlConnection(_ConnectionString)
                Dim thisCommand As New SqlCommand("SELECT * FROM MALogReports WHERE MAR_ItemStamp=@MAR_ItemStamp", thisConnection)
                thisCommand.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)
                Try
                    thisConnection.Open()
                    Dim thisReader As SqlDataReader = thisCommand.ExecuteReader
                    If thisReader.Read Then
                        If thisReader("MAR_IsReportCompleted") Is DBNull.Value Then                       '350 Nondating entry into database
                            _IsReportCompleted = True
                        Else
                            _IsReportCompleted = thisReader("MAR_IsReportCompleted")
                        End If

                        If thisReader("MAR_ComponentNumber") Is DBNull.Value Then
                            _ComponentNumber = ""
                        Else
                            _ComponentNumber = thisReader("MAR_ComponentNumber").ToString
                        End If

                        If thisReader("MAR_ComponentTitle") Is DBNull.Value Then
                            _ComponentTitle = ""
                        Else
                            _ComponentTitle = thisReader("MAR_ComponentTitle").ToString
                        End If

                        If thisReader("MAR_JobNumber") Is DBNull.Value Then
                            _JobNumber = ""
                        Else
                            _JobNumber = thisReader("MAR_JobNumber").ToString
                        End If

                        If thisReader("MAR_JobTitle") Is DBNull.Value Then                       '393 Enter job number into log report
                            _JobTitle = ""
                        Else
                            _JobTitle = thisReader("MAR_JobTitle").ToString
                        End If

                        If thisReader("MAR_DateTime") Is DBNull.Value Then
                            _DateTime = DateTime.Now
                        Else
                            _DateTime = thisReader("MAR_DateTime")
                        End If

                        If thisReader("MAR_LogUserName") Is DBNull.Value Then                       '393 Your Assigned job should show who is log job (user name) 
                            _LogUserName = ""
                        Else
                            _LogUserName = thisReader("MAR_LogUserName").ToString
                        End If

                        If thisReader("MAR_LogUserPosition") Is DBNull.Value Then                       '381 Log Report and User Manager (UM) "Default user when opening from Main Menu"
                            _LogUserPosition = ""
                        Else
                            _LogUserPosition = thisReader("MAR_LogUserPosition").ToString
                        End If

                        If thisReader("MAR_IsConfirmRequired") Is DBNull.Value Then                       '350 Nondating entry into database
                            _IsConfirmRequired = False
                        Else
                            _IsConfirmRequired = thisReader("MAR_IsConfirmRequired")
                        End If

                        If thisReader("MAR_LogConfirmName") Is DBNull.Value Then                       '381 Log Report and User Manager (UM) "Default user when opening from Main Menu"
                            _LogConfirmName = ""
                        Else
                            _LogConfirmName = thisReader("MAR_LogConfirmName").ToString
                        End If

                        If thisReader("MAR_LogConfirmPosition") Is DBNull.Value Then                       '381 Log Report and User Manager (UM) "Default user when opening from Main Menu"
                            _LogConfirmPosition = ""
                        Else
                            _LogConfirmPosition = thisReader("MAR_LogConfirmPosition").ToString
                        End If

                        If thisReader("MAR_Details") Is DBNull.Value Then
                            _Details = ""
                        Else
                            _Details = thisReader("MAR_Details").ToString
                        End If

                        If thisReader("MAR_AdvancedReport") Is DBNull.Value Then
                            _AdvancedReport = ""
                        Else
                            _AdvancedReport = thisReader("MAR_AdvancedReport").ToString
                        End If
                        _AdvancedReportGhost = _AdvancedReport          '328 Recalculate hour readings. When the hour run is updated (edit/delete a previous log report), now, it will run all report again.

                        If thisReader("MAR_RunHours") Is DBNull.Value Then
                            _RunHours = 0
                        Else
                            _RunHours = thisReader("MAR_RunHours")
                        End If

                        '337 Open Report folder automaticly
                        If thisReader("MAR_ReportSource") Is DBNull.Value Then
                            _ReportSource = ""
                        Else
                            _ReportSource = thisReader("MAR_ReportSource").ToString
                        End If
                        '337 Open Report folder automaticly(end)

                        If thisReader("MAR_WorkOrderPercent") Is DBNull.Value Then
                            _WorkOrderPercent = 0
                        Else
                            _WorkOrderPercent = thisReader("MAR_WorkOrderPercent")
                        End If

                        If thisReader("MAR_APNCode") Is DBNull.Value Then
                            _APNCode = ""
                        Else
                            _APNCode = thisReader("MAR_APNCode").ToString
                        End If

                        If thisReader("MAR_APNValue") Is DBNull.Value Then
                            _APNValue = 0
                        Else
                            _APNValue = thisReader("MAR_APNValue")
                        End If

                        If thisReader("MAR_APNResult") Is DBNull.Value Then
                            _APNResult = ""
                        Else
                            _APNResult = thisReader("MAR_APNResult").ToString
                        End If

                        If thisReader("MAR_IsCriticalEquipment") Is DBNull.Value Then
                            _IsCriticalEquipment = False
                        Else
                            _IsCriticalEquipment = thisReader("MAR_IsCriticalEquipment")
                        End If

                        If thisReader("MAR_ExternalReportFile") Is DBNull.Value Then
                            _ExternalReportFile = ""
                        Else
                            _ExternalReportFile = thisReader("MAR_ExternalReportFile").ToString
                        End If
                        _ExternalReportFileGhost = _ExternalReportFile

                        If thisReader("MAR_IsArchive") Is DBNull.Value Then                       '393 Your Assigned job should show who is log job (user name) 
                            _IsArchive = False
                        Else
                            _IsArchive = thisReader("MAR_IsArchive")
                        End If

                        If thisReader("MAR_AdvancedReportType") Is DBNull.Value Then
                            _AdvancedReportType = ""
                        Else
                            _AdvancedReportType = thisReader("MAR_AdvancedReportType").ToString
                        End If

                        If thisReader("MAR_AdvancedReportXml") Is DBNull.Value Then
                            _AdvancedReportXml = ""
                        Else
                            _AdvancedReportXml = thisReader("MAR_AdvancedReportXml").ToString
                        End If

                    Else
                        ' No row for this stamp: the requested stamp is kept and every field is
                        ' reset, so the instance no longer carries data from any earlier load.
                        ' _ConnectionString and Vessel are left as they were.
                        _IsReportCompleted = True                                 '350 Nondating entry into database
                        _ComponentNumber = ""
                        _ComponentTitle = ""
                        _JobNumber = ""
                        _JobTitle = ""
                        _DateTime = DateTime.Now

                        _LogUserName = ""
                        _LogUserPosition = ""

                        _IsConfirmRequired = False
                        _LogConfirmName = ""
                        _LogConfirmPosition = ""

                        _Details = ""

                        _AdvancedReport = ""
                        _AdvancedReportGhost = ""

                        _RunHours = 0

                        _ReportSource = "" '337 Open Report folder automaticly

                        _WorkOrderPercent = 0

                        _APNCode = ""
                        _APNValue = 0
                        _APNResult = ""

                        _IsCriticalEquipment = False

                        _ExternalReportFile = ""
                        _ExternalReportFileGhost = ""

                        _IsArchive = False                         '393 Your Assigned job should show who is log job (user name) 

                        _AdvancedReportType = "" '356 Advanced report with data entry form
                        _AdvancedReportXml = "" '356 Advanced report with data entry form
                    End If
                    thisReader.Close()
                    thisConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItem_LoadByItemStamp", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Empty stamp: a new GUID and defaults, even if a connection string is available.
            _ItemStamp = Guid.NewGuid.ToString
            _IsReportCompleted = True                                 '350 Nondating entry into database
            _ComponentNumber = ""
            _ComponentTitle = ""
            _JobNumber = ""
            _JobTitle = ""
            _DateTime = DateTime.Now

            _LogUserName = ""
            _LogUserPosition = ""

            _IsConfirmRequired = False
            _LogConfirmName = ""
            _LogConfirmPosition = ""

            _Details = ""

            _AdvancedReport = ""
            _AdvancedReportGhost = ""

            _RunHours = 0

            _ReportSource = "" '337 Open Report folder automaticly

            _WorkOrderPercent = 0

            _APNCode = ""
            _APNValue = 0
            _APNResult = ""

            _IsCriticalEquipment = False

            _ExternalReportFile = ""
            _ExternalReportFileGhost = ""

            _IsArchive = False                       '393 Your Assigned job should show who is log job (user name) 

            _AdvancedReportType = "" '356 Advanced report with data entry form
            _AdvancedReportXml = "" '356 Advanced report with data entry form
        End If

    End Sub

    ''' <summary>
    ''' Makes this instance the newest stored report for JobCodeNumber, ordering by MAR_DateTime
    ''' descending and including archived rows. Unlike the other loaders it takes the item stamp
    ''' from the row, so UpdateEdit or UpdateDelete called afterwards act on that stored report.
    ''' When two rows share the newest time, the server's row order decides.
    ''' </summary>
    Public Sub LoadLastReport(ByVal JobCodeNumber As String)

        If ConnectionString <> "" Then
            Dim thisConnection As New SqlConnection(ConnectionString)
            Dim thisCommand As New SqlCommand("SELECT * FROM MALogReports WHERE MAR_JobNumber=@MAR_JobNumber ORDER BY MAR_DateTime DESC", thisConnection)
            thisCommand.Parameters.AddWithValue("@MAR_JobNumber", JobCodeNumber)
            Try
                thisConnection.Open()
                Dim thisReader As SqlDataReader = thisCommand.ExecuteReader
                If thisReader.Read Then
                    If thisReader("MAR_ItemStamp") Is DBNull.Value Then
                        ' A NULL stamp becomes an empty string here, not a new GUID.
                        _ItemStamp = ""
                    Else
                        _ItemStamp = thisReader("MAR_ItemStamp").ToString
                    End If

                    If thisReader("MAR_IsReportCompleted") Is DBNull.Value Then                       '350 Nondating entry into database
                        _IsReportCompleted = True
                    Else
                        _IsReportCompleted = thisReader("MAR_IsReportCompleted")
                    End If

                    If thisReader("MAR_ComponentNumber") Is DBNull.Value Then
                        _ComponentNumber = ""
                    Else
                        _ComponentNumber = thisReader("MAR_ComponentNumber").ToString
                    End If

                    If thisReader("MAR_ComponentTitle") Is DBNull.Value Then
                        _ComponentTitle = ""
                    Else
                        _ComponentTitle = thisReader("MAR_ComponentTitle").ToString
                    End If

                    If thisReader("MAR_JobNumber") Is DBNull.Value Then
                        _JobNumber = ""
                    Else
                        _JobNumber = thisReader("MAR_JobNumber").ToString
                    End If

                    If thisReader("MAR_JobTitle") Is DBNull.Value Then                       '393 Enter job number into log report
                        _JobTitle = ""
                    Else
                        _JobTitle = thisReader("MAR_JobTitle").ToString
                    End If

                    If thisReader("MAR_DateTime") Is DBNull.Value Then
                        _DateTime = DateTime.Now
                    Else
                        _DateTime = thisReader("MAR_DateTime")
                    End If

                    If thisReader("MAR_LogUserName") Is DBNull.Value Then                       '393 Your Assigned job should show who is log job (user name) 
                        _LogUserName = ""
                    Else
                        _LogUserName = thisReader("MAR_LogUserName").ToString
                    End If

                    If thisReader("MAR_LogUserPosition") Is DBNull.Value Then                       '381 Log Report and User Manager (UM) "Default user when opening from Main Menu"
                        _LogUserPosition = ""
                    Else
                        _LogUserPosition = thisReader("MAR_LogUserPosition").ToString
                    End If

                    If thisReader("MAR_IsConfirmRequired") Is DBNull.Value Then                       '350 Nondating entry into database
                        _IsConfirmRequired = False
                    Else
                        _IsConfirmRequired = thisReader("MAR_IsConfirmRequired")
                    End If

                    If thisReader("MAR_LogConfirmName") Is DBNull.Value Then                       '381 Log Report and User Manager (UM) "Default user when opening from Main Menu"
                        _LogConfirmName = ""
                    Else
                        _LogConfirmName = thisReader("MAR_LogConfirmName").ToString
                    End If

                    If thisReader("MAR_LogConfirmPosition") Is DBNull.Value Then                       '381 Log Report and User Manager (UM) "Default user when opening from Main Menu"
                        _LogConfirmPosition = ""
                    Else
                        _LogConfirmPosition = thisReader("MAR_LogConfirmPosition").ToString
                    End If

                    If thisReader("MAR_Details") Is DBNull.Value Then
                        _Details = ""
                    Else
                        _Details = thisReader("MAR_Details").ToString
                    End If

                    If thisReader("MAR_AdvancedReport") Is DBNull.Value Then
                        _AdvancedReport = ""
                    Else
                        _AdvancedReport = thisReader("MAR_AdvancedReport").ToString
                    End If
                    _AdvancedReportGhost = _AdvancedReport          '328 Recalculate hour readings. When the hour run is updated (edit/delete a previous log report), now, it will run all report again.

                    If thisReader("MAR_RunHours") Is DBNull.Value Then
                        _RunHours = 0
                    Else
                        _RunHours = thisReader("MAR_RunHours")
                    End If

                    '337 Open Report folder automaticly
                    If thisReader("MAR_ReportSource") Is DBNull.Value Then
                        _ReportSource = ""
                    Else
                        _ReportSource = thisReader("MAR_ReportSource").ToString
                    End If
                    '337 Open Report folder automaticly(end)

                    If thisReader("MAR_WorkOrderPercent") Is DBNull.Value Then
                        _WorkOrderPercent = 0
                    Else
                        _WorkOrderPercent = thisReader("MAR_WorkOrderPercent")
                    End If

                    If thisReader("MAR_APNCode") Is DBNull.Value Then
                        _APNCode = ""
                    Else
                        _APNCode = thisReader("MAR_APNCode").ToString
                    End If

                    If thisReader("MAR_APNValue") Is DBNull.Value Then
                        _APNValue = 0
                    Else
                        _APNValue = thisReader("MAR_APNValue")
                    End If

                    If thisReader("MAR_APNResult") Is DBNull.Value Then
                        _APNResult = ""
                    Else
                        _APNResult = thisReader("MAR_APNResult").ToString
                    End If

                    If thisReader("MAR_IsCriticalEquipment") Is DBNull.Value Then
                        _IsCriticalEquipment = False
                    Else
                        _IsCriticalEquipment = thisReader("MAR_IsCriticalEquipment")
                    End If

                    If thisReader("MAR_ExternalReportFile") Is DBNull.Value Then
                        _ExternalReportFile = ""
                    Else
                        _ExternalReportFile = thisReader("MAR_ExternalReportFile").ToString
                    End If
                    _ExternalReportFileGhost = _ExternalReportFile

                    If thisReader("MAR_IsArchive") Is DBNull.Value Then                       '393 Your Assigned job should show who is log job (user name) 
                        _IsArchive = False
                    Else
                        _IsArchive = thisReader("MAR_IsArchive")
                    End If

                    If thisReader("MAR_AdvancedReportType") Is DBNull.Value Then
                        _AdvancedReportType = ""
                    Else
                        _AdvancedReportType = thisReader("MAR_AdvancedReportType").ToString
                    End If

                    If thisReader("MAR_AdvancedReportXml") Is DBNull.Value Then
                        _AdvancedReportXml = ""
                    Else
                        _AdvancedReportXml = thisReader("MAR_AdvancedReportXml").ToString
                    End If


                Else
                    ' No report exists for this job: fields are reset (including _JobNumber, which
                    ' becomes "" rather than the requested number), but _ItemStamp keeps whatever
                    ' it held before the call. This differs from the no-connection branch below,
                    ' which draws a new GUID.
                    _IsReportCompleted = True                                 '350 Nondating entry into database
                    _ComponentNumber = ""
                    _ComponentTitle = ""
                    _JobNumber = ""
                    _JobTitle = ""
                    _DateTime = DateTime.Now

                    _LogUserName = ""
                    _LogUserPosition = ""

                    _IsConfirmRequired = False
                    _LogConfirmName = ""
                    _LogConfirmPosition = ""

                    _Details = ""

                    _AdvancedReport = ""
                    _AdvancedReportGhost = ""

                    _RunHours = 0

                    _ReportSource = "" '337 Open Report folder automaticly

                    _WorkOrderPercent = 0

                    _APNCode = ""
                    _APNValue = 0
                    _APNResult = ""

                    _IsCriticalEquipment = False

                    _ExternalReportFile = ""
                    _ExternalReportFileGhost = ""

                    _IsArchive = False                       '393 Your Assigned job should show who is log job (user name) 

                    _AdvancedReportType = "" '356 Advanced report with data entry form
                    _AdvancedReportXml = "" '356 Advanced report with data entry form

                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItem_LoadLastReport", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs on both the success and the exception path, so the connection is closed
                ' either way; the other loaders have no Finally.
                thisConnection.Close()
            End Try
        Else
            ' Without a connection string the instance becomes a fresh unsaved report with a new
            ' GUID, as in the first constructor.
            _ItemStamp = Guid.NewGuid.ToString
            _IsReportCompleted = True                                 '350 Nondating entry into database
            _ComponentNumber = ""
            _ComponentTitle = ""
            _JobNumber = ""
            _JobTitle = ""
            _DateTime = DateTime.Now

            _LogUserName = ""
            _LogUserPosition = ""

            _IsConfirmRequired = False
            _LogConfirmName = ""
            _LogConfirmPosition = ""

            _Details = ""

            _AdvancedReport = ""
            _AdvancedReportGhost = ""

            _RunHours = 0

            _ReportSource = "" '337 Open Report folder automaticly
            _WorkOrderPercent = 0

            _APNCode = ""
            _APNValue = 0
            _APNResult = ""

            _IsCriticalEquipment = False

            _ExternalReportFile = ""
            _ExternalReportFileGhost = ""

            _IsArchive = False                          '393 Your Assigned job should show who is log job (user name) 

            _AdvancedReportType = "" '356 Advanced report with data entry form
            _AdvancedReportXml = "" '356 Advanced report with data entry form

        End If

    End Sub

    ''' <summary>
    ''' True only when MAComponents holds a row whose MAC_ComponentNumber equals NumberComponent
    ''' under the server's string comparison. An empty number, an empty connection string or a
    ''' caught exception all give False. No field of this object is read or changed apart from
    ''' _ConnectionString.
    ''' </summary>
    Public Function IsComponent(ByVal NumberComponent As String) As Boolean

        IsComponent = False

        If NumberComponent <> "" Then
            If _ConnectionString <> "" Then
                Dim thisConnection As New SqlConnection(_ConnectionString)
                Dim thisCommand As New SqlCommand("SELECT MAC_ComponentNumber FROM MAComponents WHERE MAC_ComponentNumber=@MAC_ComponentNumber", thisConnection)
                thisCommand.Parameters.AddWithValue("@MAC_ComponentNumber", NumberComponent)
                Try
                    thisConnection.Open()
                    Dim thisReader As SqlDataReader = thisCommand.ExecuteReader

                    ' Existence of any row is enough; the selected column value is not read.
                    If thisReader.Read Then
                        IsComponent = True

                        thisReader.Close()
                    Else
                        IsComponent = False

                        thisReader.Close()
                        thisConnection.Close()
                    End If
                    thisConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItem_IsComponent", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            IsComponent = False
        End If

    End Function

    ''' <summary>
    ''' Builds a unique name for a stored copy of a file: the prefix "EXT_", a new GUID and the
    ''' source file's extension. For example "C:\docs\pump.pdf" gives "EXT_" + GUID + ".pdf"; a path
    ''' without an extension gives "EXT_" + GUID with nothing appended.
    ''' </summary>
    Public Function GenerateFileName(nBaseDocFilePath As String) As String

        ' FileInfo only parses the path, so the file need not exist. An empty path makes the
        ' FileInfo constructor throw, and nothing here catches it.
        Dim FileInf As New FileInfo(nBaseDocFilePath)
        Dim fileExtension As String = FileInf.Extension

        ' FileInfo.Extension already includes the leading dot, so none is added between the GUID
        ' and the extension.
        GenerateFileName = "EXT_" + Guid.NewGuid.ToString + fileExtension

    End Function

    ''' <summary>
    ''' Tells whether this report is the newest non-archived report of its job. It reads _JobNumber
    ''' and _DateTime from this instance, so they must be set (normally by a load) before the call.
    ''' Only the time is compared, not the stamp, so any instance whose _DateTime equals the newest
    ''' row's value gets True.
    ''' </summary>
    Public Function IsLastReport() As Boolean

        IsLastReport = False

        If ConnectionString <> "" Then

            Dim thisConnection As New SqlConnection(ConnectionString)
            ' The string 'False' is converted by SQL Server to bit 0, so archived rows are left
            ' out. Rows come back newest first and only the first is examined.
            Dim thisCommand As New SqlCommand("SELECT * FROM MALogReports WHERE MAR_JobNumber=@MAR_JobNumber AND MAR_IsArchive='False' ORDER BY MAR_DateTime DESC", thisConnection)
            thisCommand.Parameters.AddWithValue("@MAR_JobNumber", _JobNumber)
            Try
                thisConnection.Open()
                Dim thisReader As SqlDataReader = thisCommand.ExecuteReader
                If thisReader.Read Then

                    If thisReader("MAR_DateTime") Is DBNull.Value Then
                        IsLastReport = False
                    Else
                        ' Exact comparison down to the tick. An instance whose _DateTime was read
                        ' from this same column compares equal to its stored value; an edited time
                        ' in memory will not.
                        If CDate(thisReader("MAR_DateTime")) = _DateTime Then
                            IsLastReport = True
                        Else
                            IsLastReport = False
                        End If
                    End If

                    thisReader.Close()
                    thisConnection.Close()
                Else
                    thisReader.Close()
                    thisConnection.Close()
                    IsLastReport = False

                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItem_IsLastReport", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' A caught exception is shown and the answer is False.
                IsLastReport = False
            End Try
        Else
            IsLastReport = False
        End If

    End Function

    ''' <summary>
    ''' Returns MAJ_ItemStamp of the MAJobs row whose MAJ_JobNumber equals JobNumber, or "" when the
    ''' number is empty, no connection string is set, no row matches or an exception is caught.
    ''' </summary>
    Private Function funGetJobItemStamp(ByVal JobNumber As String) As String

        funGetJobItemStamp = ""

        If JobNumber <> "" Then
            ' Side effect: a non-empty argument is written into this report's _JobNumber before
            ' the lookup, whatever the lookup returns.
            _JobNumber = JobNumber

            If _ConnectionString <> "" Then
                Dim thisConnection As New SqlConnection(_ConnectionString)
                Dim thisCommand As New SqlCommand("SELECT MAJ_ItemStamp FROM MAJobs WHERE MAJ_JobNumber=@MAJ_JobNumber", thisConnection)
                thisCommand.Parameters.AddWithValue("@MAJ_JobNumber", JobNumber)
                Try
                    thisConnection.Open()
                    Dim thisReader As SqlDataReader = thisCommand.ExecuteReader

                    If thisReader.Read Then
                        ' A NULL stamp becomes "" because DBNull.ToString returns an empty string.
                        funGetJobItemStamp = thisReader("MAJ_ItemStamp").ToString
                    End If
                    thisReader.Close()
                    thisConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItem_funGetJobItemStamp", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If

    End Function

    ''' <summary>
    ''' Looks up the Prefix of a position by its Polish name in the Positions table of the vessels
    ''' database. It returns "All" when that connection string is empty, when the Prefix column is
    ''' NULL or when any exception occurs, and "" when no row matches. UpdateNew puts "+" in front,
    ''' so a missing position yields "+" and a NULL prefix yields "+All".
    ''' </summary>
    Private Function funGetUserPrefixPOL(ByVal Position As String) As String
        funGetUserPrefixPOL = ""

        ' Uses the vessel-wide connection string, not this report's database connection.
        If Vessel.VesselsConnectionString <> "" Then            '328 All users notifications to one (messages, equipment, orders etc.)
            Dim thisVesselsConnection As New SqlConnection(Vessel.VesselsConnectionString)
            Dim thisVesselsCommand As New SqlCommand("SELECT Prefix FROM Positions WHERE PositionPolish=@PositionPolish", thisVesselsConnection)
            thisVesselsCommand.Parameters.AddWithValue("@PositionPolish", Position)

            Try
                thisVesselsConnection.Open()
                Dim thisVesselsReader As SqlDataReader = thisVesselsCommand.ExecuteReader
                If thisVesselsReader.Read Then
                    ' A matching position whose Prefix is NULL is treated like an error and maps
                    ' to "All".
                    If thisVesselsReader("Prefix") Is DBNull.Value Then                       '421 Users role introduction
                        funGetUserPrefixPOL = "All"
                    Else
                        funGetUserPrefixPOL = thisVesselsReader("Prefix").ToString
                    End If

                    thisVesselsReader.Close()
                    thisVesselsConnection.Close()
                Else
                    ' No matching position: the function keeps its initial "".
                    thisVesselsReader.Close()
                    thisVesselsConnection.Close()
                End If
            Catch ex As Exception
                ' Unlike the other methods, no message box is shown; any failure quietly becomes
                ' "All".
                funGetUserPrefixPOL = "All"
            End Try
        Else
            funGetUserPrefixPOL = "All"
        End If

    End Function

    ''' <summary>
    ''' Inserts this report as a new row, then records an export entry, writes trend readings for
    ''' the advanced report, and raises a confirmation event when one is required, in that order. It
    ''' returns the rows inserted, -1 when the stamp already exists, or -4 without a connection
    ''' string. IsFromExport is passed only to the export logger; SyncFileName goes into every
    ''' export entry.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then


            Dim thisConnection As New SqlConnection(_ConnectionString)
            Dim thisCommand As New SqlCommand("SELECT * FROM MALogReports WHERE MAR_ItemStamp=@MAR_ItemStamp", thisConnection)
            thisCommand.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)
            Try
                thisConnection.Open()
                Dim thisReader As SqlDataReader = thisCommand.ExecuteReader
                ' The existence check and the insert are separate statements on the same
                ' connection, with no transaction joining them.
                If thisReader.Read = False Then
                    thisReader.Close()

                    ' The INSERT gives no column list, so its 25 parameters are taken in the
                    ' table's own column order. Adding, removing or reordering a column in
                    ' MALogReports requires changing this statement to match.
                    thisCommand = New SqlCommand("INSERT INTO MALogReports VALUES (@MAR_ItemStamp, @MAR_IsReportCompleted, @MAR_ComponentNumber, @MAR_ComponentTitle, @MAR_JobNumber, @MAR_JobTitle, @MAR_DateTime, @MAR_LogUserName, @MAR_LogUserPosition, @MAR_IsConfirmRequired, @MAR_LogConfirmName, @MAR_LogConfirmPosition, @MAR_Details, @MAR_AdvancedReport, @MAR_RunHours, @MAR_ReportSource, @MAR_WorkOrderPercent, @MAR_APNCode, @MAR_APNValue, @MAR_APNResult, @MAR_IsCriticalEquipment, @MAR_ExternalReportFile, @MAR_IsArchive, @MAR_AdvancedReportType, @MAR_AdvancedReportXml)", thisConnection)

                    thisCommand.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)
                    thisCommand.Parameters.AddWithValue("@MAR_IsReportCompleted", _IsReportCompleted)
                    thisCommand.Parameters.AddWithValue("@MAR_ComponentNumber", _ComponentNumber)
                    thisCommand.Parameters.AddWithValue("@MAR_ComponentTitle", _ComponentTitle)
                    thisCommand.Parameters.AddWithValue("@MAR_JobNumber", _JobNumber)
                    thisCommand.Parameters.AddWithValue("@MAR_JobTitle", _JobTitle)
                    thisCommand.Parameters.AddWithValue("@MAR_DateTime", _DateTime)

                    thisCommand.Parameters.AddWithValue("@MAR_LogUserName", _LogUserName)
                    thisCommand.Parameters.AddWithValue("@MAR_LogUserPosition", _LogUserPosition)

                    thisCommand.Parameters.AddWithValue("@MAR_IsConfirmRequired", _IsConfirmRequired)
                    thisCommand.Parameters.AddWithValue("@MAR_LogConfirmName", _LogConfirmName)
                    thisCommand.Parameters.AddWithValue("@MAR_LogConfirmPosition", _LogConfirmPosition)

                    thisCommand.Parameters.AddWithValue("@MAR_Details", _Details)

                    thisCommand.Parameters.AddWithValue("@MAR_AdvancedReport", _AdvancedReport)
                    thisCommand.Parameters.AddWithValue("@MAR_RunHours", _RunHours)

                    thisCommand.Parameters.AddWithValue("@MAR_ReportSource", _ReportSource) '337 Open Report folder automaticly

                    thisCommand.Parameters.AddWithValue("@MAR_WorkOrderPercent", _WorkOrderPercent)

                    thisCommand.Parameters.AddWithValue("@MAR_APNCode", _APNCode)
                    thisCommand.Parameters.AddWithValue("@MAR_APNValue", _APNValue)
                    thisCommand.Parameters.AddWithValue("@MAR_APNResult", _APNResult)

                    thisCommand.Parameters.AddWithValue("@MAR_IsCriticalEquipment", _IsCriticalEquipment)

                    thisCommand.Parameters.AddWithValue("@MAR_ExternalReportFile", _ExternalReportFile)

                    thisCommand.Parameters.AddWithValue("@MAR_IsArchive", _IsArchive)

                    thisCommand.Parameters.AddWithValue("@MAR_AdvancedReportType", _AdvancedReportType)
                    thisCommand.Parameters.AddWithValue("@MAR_AdvancedReportXml", _AdvancedReportXml)

                    ' Any exception from here on lands in the outer Catch, even though the row may
                    ' already be stored.
                    Dim RecordsAffected As Integer = thisCommand.ExecuteNonQuery
                    ' Closed before the follow-up work; the export logger, job loads, trend
                    ' classes and event each receive connection strings rather than this
                    ' connection.
                    thisConnection.Close()

                    ' The export code is made from two flags, tens for the advanced report and
                    ' units for the enclosed file. For example, a report with both a workbook name
                    ' and an enclosed file gives 10 + 1 = 11.
                    Dim ExportEntryType As Integer = 0
                    If _AdvancedReport <> "" Then
                        ExportEntryType = (ExportEntryType + 10)
                    End If

                    If _ExternalReportFile <> "" Then
                        ExportEntryType = (ExportEntryType + 1)
                    End If

                    ' Each code is passed on as a letter string: 0 as "", 1 as "E", 10 as "A" and
                    ' 11 as "AE". All four cases otherwise pass "N", the current stamp, the
                    ' DBSystem value and the connection string alike.
                    Select Case ExportEntryType
                        Case 0
                            Dim thisExportLogger As New clsExportLogger("_clsExMALogReportItem", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                            thisExportLogger.UpdateNewEntry(IsFromExport)
                        Case 1
                            Dim thisExportLogger As New clsExportLogger("_clsExMALogReportItem", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "E", SyncFileName, "")
                            thisExportLogger.UpdateNewEntry(IsFromExport)
                        Case 10
                            Dim thisExportLogger As New clsExportLogger("_clsExMALogReportItem", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "A", SyncFileName, "")
                            thisExportLogger.UpdateNewEntry(IsFromExport)
                        Case 11
                            Dim thisExportLogger As New clsExportLogger("_clsExMALogReportItem", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "AE", SyncFileName, "")
                            thisExportLogger.UpdateNewEntry(IsFromExport)
                    End Select

                    ' Only for workbook-based advanced reports that name a file. Trend definitions
                    ' come from the job, so the job must exist and have an advanced-report stamp,
                    ' or nothing happens here.
                    If _AdvancedReportType = "File" And _AdvancedReport <> "" Then          '356 Advanced report with data entry form

                        ' The job is loaded by this report's _JobNumber; its ItemStamp becomes the
                        ' JobItemStamp of each trend reading and its AdvancedReportItemStamp
                        ' selects the trend definitions.
                        Dim thisMAJob As New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
                        thisMAJob.LoadByNumber(_JobNumber, True)

                        If thisMAJob.AdvancedReportItemStamp <> "" Then
                            Dim thisTrendsList As New clsMATrendsList(thisMAJob.AdvancedReportItemStamp, Vessel.DatabaseConnectionString)
                            If thisTrendsList.Count <> 0 Then
                                Dim objApp As Object
                                Dim xlBook As Object
                                Dim xlSheet As Object
                                ' The folder is entry 5 of the vessel's path collection. It is
                                ' joined to the file name by plain string concatenation, so it
                                ' must end with a path separator.
                                Dim FileDirectory As String = Vessel.VesselPaths.VesselPathCollection(5).Path
                                ' sInfo always describes the step under way; the outer Catch shows
                                ' whichever text was set last, so the user sees which open, sheet
                                ' or cell failed.
                                Dim sInfo As String = ""           '367 Detailed info to warn
                                Try
                                    '399 Adv Report add data to local logs
                                    '367 Trend warn message correction. Trend Point were empty, error occurs and warn message couldn't explain right
                                    ' Create a new instance of Excel
                                    objApp = CreateObject("Excel.Application")
                                    sInfo = "Can not open Advanced Report:" + _AdvancedReport
                                    ' Excel is started through late-bound COM and the workbook is
                                    ' opened read-only (the third argument of Workbooks.Open), so
                                    ' nothing is written back to the file.
                                    xlBook = objApp.Workbooks.Open(FileDirectory & _AdvancedReport, , True)

                                    sInfo = _AdvancedReport + " Trend page: " + thisTrendsList(0).TrendPointPage + " - not found."             '368 Trend warn message correction. Trend Point were empty, page doesn't exist this never
                                    Try
                                        ' One trend reading is created per trend definition, each
                                        ' stamped with this report's run hours and time.
                                        For i = 0 To thisTrendsList.Count - 1
                                            '399 Adv Report add data to local logs
                                            Dim thisTrendsReport As New clsMATrendsReport(Vessel.DatabaseConnectionString)
                                            ' Selecting a sheet that does not exist throws, and
                                            ' the inner Catch below closes the workbook and passes
                                            ' the exception on.
                                            xlSheet = xlBook.Worksheets(thisTrendsList(i).TrendPointPage)                       '0. Return variable defined to worksheet (Cell page)
                                            thisTrendsReport.JobItemStamp = thisMAJob.ItemStamp                                            '1
                                            thisTrendsReport.RunHours = _RunHours                                                          '2
                                            thisTrendsReport.TrendDate = _DateTime                                             '3
                                            thisTrendsReport.TrendItemStamp = thisTrendsList(i).ItemStamp                                   '4
                                            thisTrendsReport.TrendUnitTitle = thisTrendsList(i).TrendUnitTitle                                         '5
                                            '6 Insert into MATrendsReports                   '367 Trend warn message correction. Trend Point were empty
                                            sInfo = _AdvancedReport + ". Trend address: " + thisTrendsList(i).TrendPointCell + " - not found." '368 Trend warn message correction.
                                            ' The cell is read twice, once to test and once to
                                            ' take the value. Text such as "n/a" fails IsNumeric,
                                            ' so the user is told and the reading is stored as 0
                                            ' instead of being skipped.
                                            If IsNumeric(xlSheet.Range(thisTrendsList(i).TrendPointCell).Value) Then
                                                thisTrendsReport.TrendValue = xlSheet.Range(thisTrendsList(i).TrendPointCell).Value
                                            Else
                                                sInfo = _AdvancedReport + ". Trend address: " + thisTrendsList(i).TrendPointCell + " - is not numeric."   '367 Trend warn message correction. Trend Point were empty
                                                XtraMessageBox.Show(sInfo, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                thisTrendsReport.TrendValue = 0                                                                                                        '7

                                            End If
                                            ' Each reading is saved at once, so a failure on a
                                            ' later trend leaves the earlier readings stored.
                                            thisTrendsReport.UpdateNew(False, "")
                                            thisTrendsReport = Nothing
                                        Next

                                        ' Marking the workbook as saved lets Close run without
                                        ' Excel asking to save changes.
                                        xlBook.saved = True                                                                                                       '328 Close to log is not own servise. 
                                        xlBook.close()
                                        ' Quit Excel and release the ApplicationClass object.
                                        objApp.Quit()
                                        objApp = Nothing
                                        ' The COM references are dropped and a collection is
                                        ' forced so that the runtime wrappers around the Excel
                                        ' objects can be released.
                                        GC.Collect()
                                    Catch
                                        ' On any failure inside the loop the workbook is closed
                                        ' first, and the rethrow hands the exception to the outer
                                        ' Catch, which shuts Excel down.
                                        xlBook.saved = True                                                                                                       '328 Close to log is not own servise. 
                                        xlBook.close()
                                        Throw
                                    End Try
                                Catch
                                    ' Quit is attempted inside its own Try because objApp may be
                                    ' Nothing when CreateObject itself failed. The message shown
                                    ' is sInfo, not the exception text. Nothing is rethrown, so
                                    ' UpdateNew carries on with the remaining steps and still
                                    ' returns the insert count.
                                    xlSheet = Nothing
                                    xlBook = Nothing
                                    Try
                                        objApp.Quit()
                                    Catch

                                    End Try

                                    objApp = Nothing
                                    GC.Collect()

                                    XtraMessageBox.Show(sInfo, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                End Try

                            End If
                        End If
                    End If

                    ' For form-based advanced reports the values come from
                    ' clsMAAdvancedReportsData, one per trend cell and this report's stamp,
                    ' instead of from a workbook.
                    If _AdvancedReportType = "Internal" And _AdvancedReportXml <> "" Then          '356 Advanced report with data entry form
                        Dim thisMAJob As New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
                        thisMAJob.LoadByNumber(_JobNumber, True)
                        If thisMAJob.AdvancedReportItemStamp <> "" Then
                            Dim thisTrendsList As New clsMATrendsList(thisMAJob.AdvancedReportItemStamp, Vessel.DatabaseConnectionString)
                            If thisTrendsList.Count <> 0 Then
                                Dim Info As String = ""               '393 Datta is not exist (message window)
                                For i = 0 To thisTrendsList.Count - 1
                                    Info = ""
                                    Dim thisAdvancedReportsData As New clsMAAdvancedReportsData(thisTrendsList(i).TrendPointCell, _ItemStamp, Vessel.DatabaseConnectionString)

                                    ' Only numeric data types create a reading. A type other than
                                    ' Integer, Single, Double or Bit that is also not "", "String"
                                    ' or "Date" passes this test too, and that reading is stored
                                    ' without this code assigning a TrendValue.
                                    If thisAdvancedReportsData.DataType <> "" And thisAdvancedReportsData.DataType <> "String" And thisAdvancedReportsData.DataType <> "Date" Then
                                        Dim thisTrendsReport As New clsMATrendsReport(Vessel.DatabaseConnectionString)

                                        thisTrendsReport.JobItemStamp = thisMAJob.ItemStamp
                                        thisTrendsReport.RunHours = _RunHours
                                        thisTrendsReport.TrendDate = _DateTime
                                        thisTrendsReport.TrendItemStamp = thisTrendsList(i).ItemStamp
                                        thisTrendsReport.TrendUnitTitle = thisTrendsList(i).TrendUnitTitle
                                        ' Each numeric type is read from its own property; the Bit
                                        ' value is stored as a trend value just like the numbers.
                                        Select Case thisAdvancedReportsData.DataType
                                            Case "Integer"
                                                thisTrendsReport.TrendValue = thisAdvancedReportsData.ARInteger
                                            Case "Single"
                                                thisTrendsReport.TrendValue = thisAdvancedReportsData.ARSingle
                                            Case "Double"
                                                thisTrendsReport.TrendValue = thisAdvancedReportsData.ARDouble
                                            Case "Bit"
                                                thisTrendsReport.TrendValue = thisAdvancedReportsData.ARBit
                                        End Select
                                        thisTrendsReport.UpdateNew(False, "")
                                        thisTrendsReport = Nothing

                                    Else
                                        ' Each unusable trend shows its own error box, naming the
                                        ' report's short date and the reason, and the loop
                                        ' continues with the next trend.
                                        Select Case thisAdvancedReportsData.DataType
                                            Case ""
                                                Info = "Trend data for report dated: " + _DateTime.ToShortDateString + " - not found"
                                            Case "String"
                                                Info = "Trend data for report dated: " + _DateTime.ToShortDateString + " - can not be text type"
                                            Case "Date"
                                                Info = "Trend data for report dated: " + _DateTime.ToShortDateString + " - can not be date type"
                                        End Select

                                        XtraMessageBox.Show(Info, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End If

                                Next

                            End If
                        End If
                    End If

                    ' The event is raised only when a new report is inserted with the flag set.
                    If _IsConfirmRequired = True Then
                        Dim thisEvent As New clsInfoPanelEvent

                        Dim thisMAJob As New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
                        thisMAJob.LoadByNumber(_JobNumber, True)

                        With thisEvent
                            .TimeStamp = DateTime.Now
                            .VesselName = Vessel.VesselName
                            .VesselIMONo = Vessel.VesselIMONo
                            .EventName = "Report to confirm"
                            ' The description joins the job's confirm position, the job number and
                            ' the job title; no separator is inserted between the position and the
                            ' number.
                            .EventDescription = "Report to confirm by: " + thisMAJob.ConfirmPosition + _JobNumber + " " + _JobTitle
                            .EventItemStamp = _ItemStamp
                            ' The recipients string is "+" followed by the prefix found for the
                            ' job's confirm position, for example "+All" when that position's
                            ' Prefix is NULL.
                            .UsersInterested = "+" + funGetUserPrefixPOL(thisMAJob.ConfirmPosition)               '421 Users role introduction
                            .UpdateNew(False, "")
                        End With
                        thisEvent = Nothing
                    End If

                    ' Returned only after every follow-up step has run; the follow-up steps do not
                    ' change it.
                    Return RecordsAffected
                Else
                    thisConnection.Close()
                    Return -1 'Primary key already exist.
                End If

            Catch ex As Exception
                ' The exception is shown and the function ends without a Return, so the caller
                ' receives 0, the Integer default.
                XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItem_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else
            Return -4 'Connection string was not correct
        End If
    End Function

    ''' <summary>
    ''' Overwrites the stored row with this instance, and unless NotToExport is True it records an
    ''' export entry and refreshes trend readings. It always writes change-log entries for the
    ''' audited fields that changed. It returns the rows updated, -2 when the stamp is not stored,
    ''' or -4 without a connection string. The stored version must be read before the UPDATE,
    ''' because both the trend lookups and the change log need the old values.
    ''' </summary>
    Public Function UpdateEdit(Optional NotToExport As Boolean = False, Optional SyncFileName As String = "") As Integer         '328 Recalculate hour readings. When the hour run is updated (edit/delete a previous log report), now, it will run all report again.
        If ConnectionString <> "" Then
            '350 Changes loged
            Dim thisOriginalMALogReportItem As New clsMALogReportItem(_ItemStamp, Vessel, False)                   '393 changed to old condition to find previous values


            ' thisOriginalMALogReportItem, built just above through the loading constructor, holds
            ' the row as stored before this update; the trend steps search by its DateTime and the
            ' change log compares against it.
            Dim thisConnection As New SqlConnection(_ConnectionString)
            Dim thisCommand As New SqlCommand("SELECT * FROM MALogReports WHERE MAR_ItemStamp=@MAR_ItemStamp", thisConnection)
            thisCommand.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)

            Try
                thisConnection.Open()
                Dim thisReader As SqlDataReader = thisCommand.ExecuteReader
                If thisReader.Read Then
                    thisReader.Close()
                    ' All 25 columns are rewritten, including the stamp set to itself, so fields
                    ' the caller never touched are written back with the values this instance
                    ' holds.
                    thisCommand = New SqlCommand("UPDATE MALogReports SET MAR_ItemStamp=@MAR_ItemStamp, MAR_IsReportCompleted=@MAR_IsReportCompleted, MAR_ComponentNumber=@MAR_ComponentNumber, MAR_ComponentTitle=@MAR_ComponentTitle, MAR_JobNumber=@MAR_JobNumber, MAR_JobTitle=@MAR_JobTitle, MAR_DateTime=@MAR_DateTime, MAR_LogUserName=@MAR_LogUserName, MAR_LogUserPosition=@MAR_LogUserPosition, MAR_IsConfirmRequired=@MAR_IsConfirmRequired, MAR_LogConfirmName=@MAR_LogConfirmName, MAR_LogConfirmPosition=@MAR_LogConfirmPosition, MAR_Details=@MAR_Details, MAR_AdvancedReport=@MAR_AdvancedReport, MAR_RunHours=@MAR_RunHours, MAR_ReportSource=@MAR_ReportSource, MAR_WorkOrderPercent=@MAR_WorkOrderPercent, MAR_APNCode=@MAR_APNCode, MAR_APNValue=@MAR_APNValue, MAR_APNResult=@MAR_APNResult, MAR_IsCriticalEquipment=@MAR_IsCriticalEquipment, MAR_ExternalReportFile=@MAR_ExternalReportFile, MAR_IsArchive=@MAR_IsArchive, MAR_AdvancedReportType=@MAR_AdvancedReportType, MAR_AdvancedReportXml=@MAR_AdvancedReportXml WHERE MAR_ItemStamp=@MAR_ItemStamp", thisConnection)

                    thisCommand.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)
                    thisCommand.Parameters.AddWithValue("@MAR_IsReportCompleted", _IsReportCompleted)
                    thisCommand.Parameters.AddWithValue("@MAR_ComponentNumber", _ComponentNumber)
                    thisCommand.Parameters.AddWithValue("@MAR_ComponentTitle", _ComponentTitle)
                    thisCommand.Parameters.AddWithValue("@MAR_JobNumber", _JobNumber)
                    thisCommand.Parameters.AddWithValue("@MAR_JobTitle", _JobTitle)
                    thisCommand.Parameters.AddWithValue("@MAR_DateTime", _DateTime)

                    thisCommand.Parameters.AddWithValue("@MAR_LogUserName", _LogUserName)
                    thisCommand.Parameters.AddWithValue("@MAR_LogUserPosition", _LogUserPosition)

                    thisCommand.Parameters.AddWithValue("@MAR_IsConfirmRequired", _IsConfirmRequired)
                    thisCommand.Parameters.AddWithValue("@MAR_LogConfirmName", _LogConfirmName)
                    thisCommand.Parameters.AddWithValue("@MAR_LogConfirmPosition", _LogConfirmPosition)

                    thisCommand.Parameters.AddWithValue("@MAR_Details", _Details)

                    thisCommand.Parameters.AddWithValue("@MAR_AdvancedReport", _AdvancedReport)
                    thisCommand.Parameters.AddWithValue("@MAR_RunHours", _RunHours)

                    thisCommand.Parameters.AddWithValue("@MAR_ReportSource", _ReportSource)         '337 Open Report folder automaticly

                    thisCommand.Parameters.AddWithValue("@MAR_WorkOrderPercent", _WorkOrderPercent)

                    thisCommand.Parameters.AddWithValue("@MAR_APNCode", _APNCode)
                    thisCommand.Parameters.AddWithValue("@MAR_APNValue", _APNValue)
                    thisCommand.Parameters.AddWithValue("@MAR_APNResult", _APNResult)

                    thisCommand.Parameters.AddWithValue("@MAR_IsCriticalEquipment", _IsCriticalEquipment)

                    thisCommand.Parameters.AddWithValue("@MAR_ExternalReportFile", _ExternalReportFile)

                    thisCommand.Parameters.AddWithValue("@MAR_IsArchive", _IsArchive)

                    thisCommand.Parameters.AddWithValue("@MAR_AdvancedReportType", _AdvancedReportType)
                    thisCommand.Parameters.AddWithValue("@MAR_AdvancedReportXml", _AdvancedReportXml)

                    Dim RecordsAffected As Integer = thisCommand.ExecuteNonQuery
                    thisConnection.Close()

                    ' With NotToExport True, the export entry and both trend steps are skipped,
                    ' but the change log below still runs.
                    If NotToExport = False Then

                        Dim ExportEntryType As Integer = 0

                        ' Changes are measured against the ghosts taken at load time, not against
                        ' the stored row. For example, a report loaded with no enclosed file and
                        ' now given one gives 0 + 1 = 1, which is exported with "E"; an unchanged
                        ' report exports with "".
                        If _AdvancedReport <> _AdvancedReportGhost Then
                            ExportEntryType = (ExportEntryType + 10)
                        End If

                        If _ExternalReportFile <> _ExternalReportFileGhost Then
                            ExportEntryType = (ExportEntryType + 1)
                        End If

                        Select Case ExportEntryType
                            Case 0
                                Dim thisExportLogger As New clsExportLogger("_clsExMALogReportItem", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                                thisExportLogger.UpdateNewEntry(False)
                            Case 1
                                Dim thisExportLogger As New clsExportLogger("_clsExMALogReportItem", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "E", SyncFileName, "")
                                thisExportLogger.UpdateNewEntry(False)
                            Case 10
                                Dim thisExportLogger As New clsExportLogger("_clsExMALogReportItem", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "A", SyncFileName, "")
                                thisExportLogger.UpdateNewEntry(False)
                            Case 11
                                Dim thisExportLogger As New clsExportLogger("_clsExMALogReportItem", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "AE", SyncFileName, "")
                                thisExportLogger.UpdateNewEntry(False)
                        End Select

                    End If

                    ' Existing trend readings for the workbook are edited in place; no new
                    ' readings are created here.
                    If _AdvancedReportType = "File" And _AdvancedReport <> "" And NotToExport = False Then         '356 Advanced report with data entry form

                        Dim thisMAJob As New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
                        thisMAJob.LoadByNumber(_JobNumber, True)
                        ' Readings are found by the job's stamp and the report's stored time, so
                        ' they are still found when the user has just changed _DateTime; each is
                        ' then given the new time below.
                        Dim thisTrendsReportList As New clsMATrendsReportsList(thisMAJob.ItemStamp, thisOriginalMALogReportItem.DateTime, Vessel.DatabaseConnectionString)
                        If thisTrendsReportList.Count <> 0 Then
                            Dim objApp As Object
                            Dim xlBook As Object
                            Dim xlSheet As Object
                            ' The workbook folder here is entry 2 of the vessel's path collection,
                            ' joined to the file name by plain concatenation.
                            Dim FileDirectory As String = Vessel.VesselPaths.VesselPathCollection(2).Path
                            Dim sInfo As String = ""           '367 Detailed info to warn

                            Try
                                ' Create a new instance of Excel
                                objApp = CreateObject("Excel.Application")
                                sInfo = "Can not open Advanced Report:" + _AdvancedReport
                                xlBook = objApp.Workbooks.Open(FileDirectory & _AdvancedReport, , True)
                                For i = 0 To thisTrendsReportList.Count - 1
                                    ' The trend definition behind each stored reading supplies the
                                    ' sheet, the cell and the unit title.
                                    Dim thisTrends As New clsMATrends(thisTrendsReportList(i).TrendItemStamp, Vessel.DatabaseConnectionString)

                                    '356 Advanced report with data entry form (end)
                                    sInfo = _AdvancedReport + " Trend page: " + thisTrends.TrendPointPage + " - not found."                         '368 Trend warn message correction. Trend Point were empty, page doesn't exist this never
                                    xlSheet = xlBook.Worksheets(thisTrends.TrendPointPage)

                                    ' The reading's run hours, time, unit title and value are all
                                    ' refreshed from the current report and workbook before it is
                                    ' saved.
                                    With thisTrendsReportList(i)
                                        .RunHours = _RunHours
                                        .TrendDate = _DateTime
                                        .TrendUnitTitle = thisTrends.TrendUnitTitle
                                        '6 Insert into MATrendsReports
                                        sInfo = _AdvancedReport + ". Trend address: " + thisTrends.TrendPointCell + " - not found."                 '367 Trend warn message correction. Trend Point were empty
                                        If IsNumeric(xlSheet.Range(thisTrends.TrendPointCell).Value) Then
                                            .TrendValue = xlSheet.Range(thisTrends.TrendPointCell).Value
                                        Else
                                            sInfo = _AdvancedReport + ". Trend address: " + thisTrends.TrendPointCell + " - is not numeric."           '367 Trend warn message correction. Trend Point were empty
                                            XtraMessageBox.Show(sInfo, "clsMALogReportItem_UpdateEdit_Trends_1", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                            .TrendValue = 0                     '7
                                        End If
                                        ' NotToExport is always False inside this branch, so each
                                        ' trend edit is saved with exporting enabled.
                                        .UpdateEdit(NotToExport, "")
                                    End With
                                Next
                                xlBook.saved = True                                                                                                       '328 Close to log is not own servise. 
                                xlBook.close()
                                ' Quit Excel and release the ApplicationClass object.
                                objApp.Quit()
                                objApp = Nothing
                                GC.Collect()
                            Catch
                                ' As in UpdateNew, Excel is shut down and sInfo is shown, but here
                                ' the workbook is not closed before Quit. The function still goes
                                ' on to the remaining steps and returns the update count.
                                xlSheet = Nothing
                                xlBook = Nothing

                                Try
                                    objApp.Quit()
                                Catch

                                End Try

                                objApp = Nothing
                                GC.Collect()
                                XtraMessageBox.Show(sInfo, "clsMALogReportItem_UpdateEdit_Trends_1", MessageBoxButtons.OK, MessageBoxIcon.Error)

                            End Try
                        End If
                    End If

                    ' The form-based branch edits existing trend readings, found by job stamp,
                    ' trend stamp and the stored report time, instead of inserting new ones.
                    If _AdvancedReportType = "Internal" And _AdvancedReportXml <> "" And NotToExport = False Then          '356 Advanced report with data entry form
                        Dim thisMAJob As New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
                        thisMAJob.LoadByNumber(_JobNumber, True)
                        If thisMAJob.AdvancedReportItemStamp <> "" Then
                            Dim thisTrendsList As New clsMATrendsList(thisMAJob.AdvancedReportItemStamp, Vessel.DatabaseConnectionString)
                            If thisTrendsList.Count <> 0 Then
                                Dim Info As String = ""                             '453 What develop after new advanced report value record
                                For i = 0 To thisTrendsList.Count - 1
                                    Info = ""
                                    Dim thisAdvancedReportsData As New clsMAAdvancedReportsData(thisTrendsList(i).TrendPointCell, _ItemStamp, Vessel.DatabaseConnectionString)

                                    If thisAdvancedReportsData.DataType <> "" And thisAdvancedReportsData.DataType <> "String" And thisAdvancedReportsData.DataType <> "Date" Then
                                        ' As in the file branch, the trend row here is found by
                                        ' the date the report was stored with, and then given
                                        ' the report's current _DateTime.
                                        Dim thisTrendsReport As New clsMATrendsReport(thisMAJob.ItemStamp, thisTrendsList(i).ItemStamp, thisOriginalMALogReportItem.DateTime, Vessel.DatabaseConnectionString)
                                        Dim DateChanged As Boolean = thisTrendsReport.TrendDate <> _DateTime
                                        thisTrendsReport.TrendDate = _DateTime

                                        Select Case thisAdvancedReportsData.DataType
                                            Case "Integer"

                                                ' A trend row is rewritten only when its stored
                                                ' value differs from the form value or the report's
                                                ' date changed, so saving without changes leaves the
                                                ' trend rows and their exports alone. The stored
                                                ' value is cast with CInt before the Integer
                                                ' comparison.
                                                If CInt(thisTrendsReport.TrendValue) = thisAdvancedReportsData.ARInteger And Not DateChanged Then
                                                Else
                                                    thisTrendsReport.TrendValue = thisAdvancedReportsData.ARInteger
                                                    thisTrendsReport.UpdateEdit(NotToExport, "")
                                                End If

                                            Case "Single"

                                                ' Single values are compared directly; the reading
                                                ' is saved only when the value or the report time
                                                ' differs.
                                                If thisTrendsReport.TrendValue = thisAdvancedReportsData.ARSingle And Not DateChanged Then
                                                Else
                                                    thisTrendsReport.TrendValue = thisAdvancedReportsData.ARSingle
                                                    thisTrendsReport.UpdateEdit(NotToExport, "")
                                                End If

                                            Case "Double"

                                                ' The form's Double is narrowed with CSng before the
                                                ' comparison, so values that differ only beyond
                                                ' Single precision count as equal. For example,
                                                ' 1.0000000001 against a stored 1 is treated as
                                                ' unchanged unless the date moved.
                                                If thisTrendsReport.TrendValue = CSng(thisAdvancedReportsData.ARDouble) And Not DateChanged Then
                                                Else
                                                    thisTrendsReport.TrendValue = thisAdvancedReportsData.ARDouble
                                                    thisTrendsReport.UpdateEdit(NotToExport, "")
                                                End If

                                            Case "Bit"

                                                ' Bit values follow the same rule as the numeric
                                                ' types: saved only on a value or date change.
                                                If thisTrendsReport.TrendValue = thisAdvancedReportsData.ARBit And Not DateChanged Then
                                                Else
                                                    thisTrendsReport.TrendValue = thisAdvancedReportsData.ARBit
                                                    thisTrendsReport.UpdateEdit(NotToExport, "")
                                                End If

                                        End Select

                                    Else
                                        ' The same three messages as in UpdateNew, one box per
                                        ' unusable trend. For a type matched by none of the cases
                                        ' above, the reading's new date stays in memory and is not
                                        ' saved.
                                        Select Case thisAdvancedReportsData.DataType
                                            Case ""
                                                Info = "Trend data for report dated: " + _DateTime.ToShortDateString + " - not found"
                                            Case "String"
                                                Info = "Trend data for report dated: " + _DateTime.ToShortDateString + " - can not be text type"
                                            Case "Date"
                                                Info = "Trend data for report dated: " + _DateTime.ToShortDateString + " - can not be date type"
                                        End Select

                                        XtraMessageBox.Show(Info, "", MessageBoxButtons.OK, MessageBoxIcon.Error)                                   '453 What develop after new advanced report value record
                                    End If
                                Next
                            End If
                        End If
                    End If

                    '393 Enter job number into log report  
                    If thisOriginalMALogReportItem IsNot Nothing Then           '449 Report time is not editable/deleatable
                        ' Eleven fields are audited, each compared with the stored row and logged
                        ' with both old and new text. The title entry uses the old title as its
                        ' context, while every other entry uses the current _JobTitle.
                        If _JobTitle <> thisOriginalMALogReportItem.JobTitle Then
                            Dim thisMALogItemsItem = New clsMALogItemItem(_ItemStamp, "Report", _JobNumber, thisOriginalMALogReportItem.JobTitle, "Edit", "Report title", thisOriginalMALogReportItem.JobTitle, _JobTitle, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            thisMALogItemsItem.UpdateNew(False, "")
                        End If
                        ' The full date and time are compared, but only short dates are logged.
                        ' For example, moving a report from 08:00 to 14:00 on the same day writes
                        ' an entry whose old and new values read the same.
                        If _DateTime <> thisOriginalMALogReportItem.DateTime Then
                            Dim thisMALogItemsItem = New clsMALogItemItem(_ItemStamp, "Report", _JobNumber, _JobTitle, "Edit", "Report time", thisOriginalMALogReportItem.DateTime.ToShortDateString, _DateTime.ToShortDateString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            thisMALogItemsItem.UpdateNew(False, "")
                        End If
                        If _LogUserName <> thisOriginalMALogReportItem.LogUserName Then
                            Dim thisMALogItemsItem = New clsMALogItemItem(_ItemStamp, "Report", _JobNumber, _JobTitle, "Edit", "Reported by: name", thisOriginalMALogReportItem.LogUserName, _LogUserName, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            thisMALogItemsItem.UpdateNew(False, "")
                        End If
                        If _LogConfirmName <> thisOriginalMALogReportItem.LogConfirmName Then
                            Dim thisMALogItemsItem = New clsMALogItemItem(_ItemStamp, "Report", _JobNumber, _JobTitle, "Edit", "Confirmed by: name", thisOriginalMALogReportItem.LogConfirmName, _LogConfirmName, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            thisMALogItemsItem.UpdateNew(False, "")
                        End If
                        If _Details <> thisOriginalMALogReportItem.Details Then
                            Dim thisMALogItemsItem = New clsMALogItemItem(_ItemStamp, "Report", _JobNumber, _JobTitle, "Edit", "Report description", thisOriginalMALogReportItem.Details, _Details, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            thisMALogItemsItem.UpdateNew(False, "")
                        End If
                        If _AdvancedReport <> thisOriginalMALogReportItem.AdvancedReport Then
                            Dim thisMALogItemsItem = New clsMALogItemItem(_ItemStamp, "Report", _JobNumber, _JobTitle, "Edit", "Advanced report", thisOriginalMALogReportItem.AdvancedReport, _AdvancedReport, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            thisMALogItemsItem.UpdateNew(False, "")
                        End If
                        ' Numeric fields are logged through ToString, so the log holds their text
                        ' form.
                        If _RunHours <> thisOriginalMALogReportItem.RunHours Then
                            Dim thisMALogItemsItem = New clsMALogItemItem(_ItemStamp, "Report", _JobNumber, _JobTitle, "Edit", "Run hours", thisOriginalMALogReportItem.RunHours.ToString, _RunHours.ToString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            thisMALogItemsItem.UpdateNew(False, "")
                        End If
                        If _WorkOrderPercent <> thisOriginalMALogReportItem.WorkOrderPercent Then
                            Dim thisMALogItemsItem = New clsMALogItemItem(_ItemStamp, "Report", _JobNumber, _JobTitle, "Edit", "Percent completion", thisOriginalMALogReportItem.WorkOrderPercent.ToString, _WorkOrderPercent.ToString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            thisMALogItemsItem.UpdateNew(False, "")
                        End If
                        ' The comparison is between the two Single values.
                        If _APNValue <> thisOriginalMALogReportItem.APNValue Then
                            Dim thisMALogItemsItem = New clsMALogItemItem(_ItemStamp, "Report", _JobNumber, _JobTitle, "Edit", "Automation test value", thisOriginalMALogReportItem.APNValue.ToString, _APNValue.ToString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            thisMALogItemsItem.UpdateNew(False, "")
                        End If
                        If _APNResult <> thisOriginalMALogReportItem.APNResult Then
                            Dim thisMALogItemsItem = New clsMALogItemItem(_ItemStamp, "Report", _JobNumber, _JobTitle, "Edit", "Automation test result", thisOriginalMALogReportItem.APNResult.ToString, _APNResult.ToString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            thisMALogItemsItem.UpdateNew(False, "")
                        End If
                        ' Compared with the stored row, whereas the export code above compared
                        ' with the ghost; the two can differ when the row changed after this
                        ' instance was loaded.
                        If _ExternalReportFile <> thisOriginalMALogReportItem.ExternalReportFile Then                                '482 to duble decission with defined ghost 
                            Dim thisMALogItemsItem = New clsMALogItemItem(_ItemStamp, "Report", _JobNumber, _JobTitle, "Edit", "Enclosed file", thisOriginalMALogReportItem.ExternalReportFile.ToString, _ExternalReportFile.ToString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            thisMALogItemsItem.UpdateNew(False, "")
                        End If

                    End If

                    ' Reached after the export, trend and log steps; a trend failure shown to the
                    ' user does not change this value.
                    Return RecordsAffected
                Else
                    thisConnection.Close()

                    ' The stamp is not stored: nothing is updated, exported or logged.
                    Return -2 'No records affected.
                End If
            Catch ex As Exception
                ' As in UpdateNew, a caught exception leaves the function without a Return, so 0
                ' comes back.
                XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItem_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4 'Connection string was not correct
        End If
    End Function

    ''' <summary>
    ''' Writes the same 25 columns as UpdateEdit but skips the export entry, the trend steps and the
    ''' change log, and leaves the ghosts untouched. Declared without As, it returns Object: the row
    ''' count, -2 for a missing stamp, -4 without a connection string, or Nothing after a caught
    ''' exception.
    ''' </summary>
    Public Function UpdateEditNoExport() 'For update records only (no export, trends update)
        If ConnectionString <> "" Then
            Dim thisConnection As New SqlConnection(ConnectionString)
            Dim thisCommand As New SqlCommand("SELECT * FROM MALogReports WHERE MAR_ItemStamp=@MAR_ItemStamp", thisConnection)
            thisCommand.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)
            Try
                thisConnection.Open()
                Dim thisReader As SqlDataReader = thisCommand.ExecuteReader
                If thisReader.Read Then
                    thisReader.Close()

                    thisCommand = New SqlCommand("UPDATE MALogReports SET MAR_ItemStamp=@MAR_ItemStamp, MAR_IsReportCompleted=@MAR_IsReportCompleted, MAR_ComponentNumber=@MAR_ComponentNumber, MAR_ComponentTitle=@MAR_ComponentTitle, MAR_JobNumber=@MAR_JobNumber, MAR_JobTitle=@MAR_JobTitle, MAR_DateTime=@MAR_DateTime, MAR_LogUserName=@MAR_LogUserName, MAR_LogUserPosition=@MAR_LogUserPosition, MAR_IsConfirmRequired=@MAR_IsConfirmRequired, MAR_LogConfirmName=@MAR_LogConfirmName, MAR_LogConfirmPosition=@MAR_LogConfirmPosition, MAR_Details=@MAR_Details, MAR_AdvancedReport=@MAR_AdvancedReport, MAR_RunHours=@MAR_RunHours, MAR_ReportSource=@MAR_ReportSource, MAR_WorkOrderPercent=@MAR_WorkOrderPercent, MAR_APNCode=@MAR_APNCode, MAR_APNValue=@MAR_APNValue, MAR_APNResult=@MAR_APNResult, MAR_IsCriticalEquipment=@MAR_IsCriticalEquipment, MAR_ExternalReportFile=@MAR_ExternalReportFile, MAR_IsArchive=@MAR_IsArchive, MAR_AdvancedReportType=@MAR_AdvancedReportType, MAR_AdvancedReportXml=@MAR_AdvancedReportXml WHERE MAR_ItemStamp=@MAR_ItemStamp", thisConnection)

                    thisCommand.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)
                    thisCommand.Parameters.AddWithValue("@MAR_IsReportCompleted", _IsReportCompleted)
                    thisCommand.Parameters.AddWithValue("@MAR_ComponentNumber", _ComponentNumber)
                    thisCommand.Parameters.AddWithValue("@MAR_ComponentTitle", _ComponentTitle)
                    thisCommand.Parameters.AddWithValue("@MAR_JobNumber", _JobNumber)
                    thisCommand.Parameters.AddWithValue("@MAR_JobTitle", _JobTitle)
                    thisCommand.Parameters.AddWithValue("@MAR_DateTime", _DateTime)

                    thisCommand.Parameters.AddWithValue("@MAR_LogUserName", _LogUserName)
                    thisCommand.Parameters.AddWithValue("@MAR_LogUserPosition", _LogUserPosition)

                    thisCommand.Parameters.AddWithValue("@MAR_IsConfirmRequired", _IsConfirmRequired)
                    thisCommand.Parameters.AddWithValue("@MAR_LogConfirmName", _LogConfirmName)
                    thisCommand.Parameters.AddWithValue("@MAR_LogConfirmPosition", _LogConfirmPosition)

                    thisCommand.Parameters.AddWithValue("@MAR_Details", _Details)

                    thisCommand.Parameters.AddWithValue("@MAR_AdvancedReport", _AdvancedReport)
                    thisCommand.Parameters.AddWithValue("@MAR_RunHours", _RunHours)

                    thisCommand.Parameters.AddWithValue("@MAR_ReportSource", _ReportSource)                '337 Open Report folder automaticly

                    thisCommand.Parameters.AddWithValue("@MAR_WorkOrderPercent", _WorkOrderPercent)

                    thisCommand.Parameters.AddWithValue("@MAR_APNCode", _APNCode)
                    thisCommand.Parameters.AddWithValue("@MAR_APNValue", _APNValue)
                    thisCommand.Parameters.AddWithValue("@MAR_APNResult", _APNResult)

                    thisCommand.Parameters.AddWithValue("@MAR_IsCriticalEquipment", _IsCriticalEquipment)

                    thisCommand.Parameters.AddWithValue("@MAR_ExternalReportFile", _ExternalReportFile)

                    thisCommand.Parameters.AddWithValue("@MAR_IsArchive", _IsArchive)

                    thisCommand.Parameters.AddWithValue("@MAR_AdvancedReportType", _AdvancedReportType)
                    thisCommand.Parameters.AddWithValue("@MAR_AdvancedReportXml", _AdvancedReportXml)

                    Dim RecordsAffected As Integer = thisCommand.ExecuteNonQuery
                    thisConnection.Close()

                    Return RecordsAffected
                Else
                    thisConnection.Close()

                    Return -2 'No records affected.
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItem_UpdateEditRecordOnly", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4 'Connection string was not correct
        End If
    End Function

    ''' <summary>
    ''' Deletes the row with this stamp and, unless NotToExport is True, records an export entry
    ''' with "D" and no file code. It returns the rows deleted, -3 when the stamp is not stored, -4
    ''' without a connection string, or 0 after a caught exception. Trend readings and change-log
    ''' entries for the report are not removed here.
    ''' </summary>
    Public Function UpdateDelete(Optional NotToExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim thisConnection As New SqlConnection(_ConnectionString)
            Dim thisCommand As New SqlCommand("SELECT * FROM MALogReports WHERE MAR_ItemStamp=@MAR_ItemStamp", thisConnection)
            thisCommand.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)
            Try
                thisConnection.Open()
                Dim thisReader As SqlDataReader = thisCommand.ExecuteReader
                If thisReader.Read Then
                    thisReader.Close()
                    ' T-SQL accepts DELETE without FROM; the WHERE clause limits it to this stamp.
                    thisCommand = New SqlCommand("DELETE MALogReports WHERE MAR_ItemStamp=@MAR_ItemStamp", thisConnection)
                    thisCommand.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)

                    Dim RecordsAffected As Integer = thisCommand.ExecuteNonQuery
                    thisConnection.Close()

                    ' NotToExport defaults to False, so a plain call is exported.
                    If NotToExport = False Then
                        Dim thisExportLogger As New clsExportLogger("_clsExMALogReportItem", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                        thisExportLogger.UpdateNewEntry(False)
                    End If

                    Return RecordsAffected
                Else
                    thisConnection.Close()
                    Return -3 'Primary key not exist.
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItem_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4 'Connection string was not correct
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set once Dispose(Boolean) has run; it guards against running the body twice.
    ''' </summary>
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Neither branch releases anything, because the class keeps no open resource between
        ' calls; the method only sets the flag.
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' The class declares no finalizer, so suppressing finalization only follows the standard
        ' pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
