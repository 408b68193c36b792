' Holds one work order header row of the WOHeaders table and applies it to a vessel database while
' a sync file is processed, reporting each outcome to an export log entry. One constructor starts
' a fresh header with a new GUID stamp and defaults drawn from the logged-in user and the running
' system. The other loads the row whose stamp it is given, or falls back to those same defaults.
' UpdateNew inserts, UpdateEdit overwrites and UpdateDelete flags the row. Each first checks by
' stamp whether the row exists, then sets Synchronized, SyncError and SyncFileName on ExportLogger
' and calls UpdateEditEntry. SendMailApproved and SendMailMonit reread the technical manager
' contact, render the work order printout to a PDF and mail it through the vessel's SMTP settings,
' so Vessel must be assigned before either runs.
Imports System.Data.SqlClient
Imports System.Net
Imports DevExpress.XtraEditors

''' <summary>
''' Implements IDisposable only through the standard pattern at the bottom. No connection, reader or
''' mail object outlives a single method call, because each method opens and closes its own.
''' </summary>
Public Class _clsExWOWorkOrderHeader
    Implements IDisposable

    ''' <summary>
    ''' Backing field of ApprovedBySignature, the one property written out in full. The other
    ''' properties are auto-implemented, and the class reads and writes their hidden backing fields
    ''' (_IsDeleted, _ItemStamp and so on) directly, so those assignments bypass the property
    ''' setters. Insert and update bind this field to the WOH_ApprovedBySingature column.
    ''' </summary>
    Private _ApproverdBySingature As String

    ''' <summary>
    ''' Stamp of the export log entry this header belongs to. Both constructors pass it, with the
    ''' vessel connection string, into the clsExportLogger they create, and keep a copy here.
    ''' </summary>
    Public Property ExportLoggerItemStamp As String
    ''' <summary>
    ''' Row key: every SELECT, the UPDATE statements and the soft delete match WOH_ItemStamp against
    ''' it. New headers get Guid.NewGuid in its default string form, 36 characters with hyphens.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' Soft-delete flag. Only UpdateDelete writes True to the database, and none of UpdateEdit's
    ''' statements include WOH_IsDeleted, so an edit can neither delete nor restore a row.
    ''' </summary>
    Public Property IsDeleted() As Boolean
    Public Property IsUrgent() As Boolean
    ''' <summary>
    ''' Defaults to True, both for new headers and when the loaded column is NULL. The other flags
    ''' default to False.
    ''' </summary>
    Public Property IsReaded() As Boolean
    Public Property IsReadedTechnicalManager() As Boolean
    Public Property IsTechnicalDataEnclosed() As Boolean
    Public Property IsApproved() As Boolean
    Public Property Count() As Integer
    ''' <summary>
    ''' Defaults to "Polish" for new headers and for a NULL column.
    ''' </summary>
    Public Property Language As String
    Public Property WorkOrderNumber As String
    Public Property WorkOrderTitle As String
    Public Property WorkOrderJobSource As String
    Public Property WorkType() As String
    Public Property WorkOrderGroupTitle() As String
    ''' <summary>
    ''' New headers, and loaded rows whose column is NULL, take frmZALVINIA.ZALVINIA.DBSystem at the
    ''' time the object is built.
    ''' </summary>
    Public Property CompanyDepartment() As String
    Public Property GeneralDepartment() As String
    Public Property ComponentNumber() As String
    Public Property ContractorType() As String
    ''' <summary>
    ''' New headers take the current user's signature, but a loaded row with NULL here becomes an
    ''' empty string, not the current user.
    ''' </summary>
    Public Property CreatedBySingature As String
    Public Property ApprovedBySignature As String
        Get
            Return _ApproverdBySingature
        End Get
        Set(value As String)
            _ApproverdBySingature = value
        End Set
    End Property
    Public Property ReadedByTechnicalManagerSingature As String
    Public Property DateIssue() As Date
    Public Property DateDueBegin() As Date
    Public Property DateDueEnd() As Date
    Public Property ReschedulingBegin() As Integer
    Public Property ReschedulingEnd() As Integer
    Public Property ReschedulingReason() As String
    ''' <summary>
    ''' Starts as "New". UpdateNew changes it to "Edit" only after binding the insert parameters, so
    ''' the inserted row keeps the earlier value while the object carries "Edit" into any later
    ''' UpdateEdit. A loaded NULL becomes "" rather than "New".
    ''' </summary>
    Public Property StatusNewEdit() As String
    ''' <summary>
    ''' New headers start as "Project" and completion as "Not completed". NULL columns for either
    ''' load as "" instead.
    ''' </summary>
    Public Property StatusGeneral() As String
    Public Property StatusCompletion As String
    Public Property WorkDescription As String
    Public Property Remarks As String
    Public Property Notes As String
    ''' <summary>
    ''' New headers take the current user's Position. A loaded NULL becomes "".
    ''' </summary>
    Public Property Incharged As String
    Public Property ContractorItemStamp As String
    ''' <summary>
    ''' Key of the clsMAAddress record for the technical manager. The load path and both mail
    ''' methods build TechnicalManager from it, and an empty value makes the mail methods return -1
    ''' without sending.
    ''' </summary>
    Public Property TechnicalManagerItemStamp As String
    Public Property ManufacturerItemStamp As String
    Public Property PercentCompleted As Integer
    ''' <summary>
    ''' Drawings joined by '#'. The constructors split it into DrawingsList with ParseStringToArray,
    ''' but insert and update bind only this string. A change made to DrawingsList reaches the
    ''' database only if Drawings is updated to match.
    ''' </summary>
    Public Property Drawings As String
    Public Property TechnicalDescriptionComponentItemStamp As String
    ''' <summary>
    ''' The monit fields travel together: SendMailMonit quotes MonitBySignature. New headers start
    ''' with IsMonit False and DateMonit set to today.
    ''' </summary>
    Public Property IsMonit() As Boolean
    Public Property DateMonit() As Date
    Public Property MonitBySignature As String
    ''' <summary>
    ''' Vessel database connection string used by every query here. When it is empty, each update
    ''' method logs error -4 and returns -4, and the loading constructor skips the read altogether.
    ''' </summary>
    Public Property ConnectionString As String
    Public Property VesselsConnectionString As String
    Public DrawingsList As ArrayList
    ''' <summary>
    ''' Replaced by a fresh clsMAAddress every time a mail method runs, so anything a caller sets on
    ''' it beforehand is discarded there.
    ''' </summary>
    Public TechnicalManager As clsMAAddress
    ''' <summary>
    ''' Source of the SMTP server, login, password, sender address, vessel name and export folder
    ''' for both mail methods. Only the first constructor assigns it; after the loading constructor
    ''' it stays Nothing until a caller sets it.
    ''' </summary>
    Public Vessel As clsVessel
    ''' <summary>
    ''' The export log entry each update method reports to. On success it gets Synchronized "Y"; on
    ''' failure it gets "Err" with a SyncError code or message. In both cases the sync file name is
    ''' set, then UpdateEditEntry(False) is called.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Builds a header that is not yet in the database: a new GUID stamp, defaults from the
    ''' logged-in user and system, and the given vessel. Nothing is read or written here; UpdateNew
    ''' is what stores it.
    ''' </summary>
    Public Sub New(ByVal parVessel As clsVessel, ByVal ExportLoggerItemStamp As String,
                   ByVal VesselConnectionString As String, ByVal VesselsConnectionString As String)
        Me.ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        Me._ExportLoggerItemStamp = ExportLoggerItemStamp
        ' Generated rather than passed in, so each call yields a distinct row key. UpdateNew
        ' relies on that key not existing yet, and returns -1 if it does.
        Me._ItemStamp = System.Guid.NewGuid.ToString
        Me._ConnectionString = VesselConnectionString
        Me._VesselsConnectionString = VesselsConnectionString
        Me._IsDeleted = False
        Me._IsUrgent = False
        Me._IsReaded = True
        Me._IsReadedTechnicalManager = False
        Me._IsTechnicalDataEnclosed = False
        Me._IsApproved = False
        Me._Count = 0
        Me._Language = "Polish"
        Me._WorkOrderNumber = ""
        Me._WorkOrderTitle = ""
        Me._WorkOrderJobSource = ""
        Me._WorkType = ""
        Me._WorkOrderGroupTitle = ""
        ' The same global expression fills a NULL WOH_CompanyDepartment on load, so both paths
        ' give the same department value.
        Me._CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
        Me._GeneralDepartment = ""
        Me._ComponentNumber = ""
        Me._ContractorType = "Service"
        ' The creator's signature and (below) Incharged come from the logged-in user at
        ' construction time, not at save time.
        Me._CreatedBySingature = frmZALVINIA.ZALVINIA.User.UserSignature
        Me._ApproverdBySingature = ""
        Me._ReadedByTechnicalManagerSingature = ""
        ' Date.Today carries no time part, so a new header's issue, due and monit dates are all
        ' today's date at midnight.
        Me._DateIssue = Date.Today
        Me._DateDueBegin = Date.Today
        Me._DateDueEnd = Date.Today
        Me._ReschedulingBegin = 0
        Me._ReschedulingEnd = 0
        Me._ReschedulingReason = ""
        Me._StatusNewEdit = "New"
        Me._StatusGeneral = "Project"
        Me._StatusCompletion = "Not completed"
        Me._WorkDescription = ""
        Me._Remarks = ""
        Me._Notes = ""
        Me._Incharged = frmZALVINIA.ZALVINIA.User.Position
        Me._ContractorItemStamp = ""
        Me._TechnicalManagerItemStamp = ""
        Me._ManufacturerItemStamp = ""
        Me._PercentCompleted = 0
        Me._Drawings = ""
        Me._TechnicalDescriptionComponentItemStamp = ""
        Me._IsMonit = False
        Me._DateMonit = Date.Today
        Me._MonitBySignature = ""

        ' DrawingsList is derived from _Drawings with '#' as separator. The two match only at the
        ' moment of construction.
        Me.DrawingsList = New ArrayList
        Me.DrawingsList = ParseStringToArray(Me._Drawings, "#")
        ' Without a technical manager stamp, the two-argument clsMAAddress form with True is used.
        ' The load path below uses the form that takes the stored stamp.
        Me.TechnicalManager = New clsMAAddress(Me._ConnectionString, True)

        Me.Vessel = parVessel

    End Sub

    ''' <summary>
    ''' Loads the header whose WOH_ItemStamp equals ItemStamp. A matching row fills every field,
    ''' each NULL column taking its own default. No match, or an empty ItemStamp, gives a new header
    ''' with a new GUID, as the other constructor does. A non-empty stamp with an empty connection
    ''' string reads nothing and applies no defaults: fields keep their type defaults (Nothing,
    ''' False, 0, Date.MinValue), and DrawingsList and TechnicalManager stay Nothing. Vessel is
    ''' never set here.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String,
                   ByVal VesselConnectionString As String, ByVal VesselsConnectionString As String)

        Me.ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        Me._ExportLoggerItemStamp = ExportLoggerItemStamp
        Me._ConnectionString = VesselConnectionString
        Me._VesselsConnectionString = VesselsConnectionString
        Me._ItemStamp = ItemStamp
        ' An empty stamp skips the database and goes to the default branch at the end of the
        ' constructor.
        If Me._ItemStamp <> "" Then
            ' Without a connection string, neither the load nor the default branch runs.
            If Me._ConnectionString <> "" Then
                Dim ConnectionString As String = Me._ConnectionString
                Dim VesselDBConnection As New SqlConnection(ConnectionString)
                Dim SelectString As String = "SELECT * FROM WOHeaders WHERE WOH_ItemStamp=@WOH_ItemStamp"
                Dim SelectCommand As New SqlCommand(SelectString, VesselDBConnection)
                ' The stamp is passed as a parameter, not concatenated into the SQL, so its
                ' content cannot change the statement.
                SelectCommand.Parameters.AddWithValue("@WOH_ItemStamp", Me._ItemStamp)
                Try
                    VesselDBConnection.Open()
                    Dim SelectReader As SqlDataReader = SelectCommand.ExecuteReader

                    ' Only the first row is read; if several rows share the stamp, the rest are
                    ' ignored.
                    If SelectReader.Read Then
                        ' Each column is tested with IsDBNull before it is assigned. Converting
                        ' DBNull to the Boolean, Integer or Date fields would throw, and calling
                        ' ToString on it would give "" instead of the chosen default.
                        If IsDBNull(SelectReader.Item("WOH_IsDeleted")) Then
                            Me._IsDeleted = False
                        Else
                            ' Item returns Object, which is converted to Boolean on assignment. A
                            ' value that cannot convert throws here and lands in the Catch,
                            ' leaving later fields unset.
                            Me._IsDeleted = SelectReader.Item("WOH_IsDeleted")
                        End If
                        If IsDBNull(SelectReader.Item("WOH_IsUrgent")) Then
                            Me._IsUrgent = False
                        Else
                            Me._IsUrgent = SelectReader.Item("WOH_IsUrgent")
                        End If
                        ' NULL means read here, matching the True default of new headers.
                        If IsDBNull(SelectReader.Item("WOH_IsReaded")) Then
                            Me._IsReaded = True
                        Else
                            Me._IsReaded = SelectReader.Item("WOH_IsReaded")
                        End If
                        If IsDBNull(SelectReader.Item("WOH_IsReadedTechnicalManager")) Then
                            Me._IsReadedTechnicalManager = False
                        Else
                            Me._IsReadedTechnicalManager = SelectReader.Item("WOH_IsReadedTechnicalManager")
                        End If
                        If IsDBNull(SelectReader.Item("WOH_IsTechnicalDataEnclosed")) Then
                            Me._IsTechnicalDataEnclosed = False
                        Else
                            Me._IsTechnicalDataEnclosed = SelectReader.Item("WOH_IsTechnicalDataEnclosed")
                        End If
                        If IsDBNull(SelectReader.Item("WOH_IsApproved")) Then
                            Me._IsApproved = False
                        Else
                            Me._IsApproved = SelectReader.Item("WOH_IsApproved")
                        End If
                        ' WOH_Count is converted to Integer on assignment. NULL gives 0.
                        If IsDBNull(SelectReader.Item("WOH_Count")) Then
                            Me._Count = 0
                        Else
                            Me._Count = SelectReader.Item("WOH_Count")
                        End If
                        If IsDBNull(SelectReader.Item("WOH_Language")) Then
                            Me._Language = "Polish"
                        Else
                            Me._Language = SelectReader.Item("WOH_Language").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_WorkOrderNumber")) Then
                            Me._WorkOrderNumber = ""
                        Else
                            Me._WorkOrderNumber = SelectReader.Item("WOH_WorkOrderNumber").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_WorkOrderTitle")) Then
                            Me._WorkOrderTitle = ""
                        Else
                            Me._WorkOrderTitle = SelectReader.Item("WOH_WorkOrderTitle").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_WorkOrderJobSource")) Then
                            Me._WorkOrderJobSource = ""
                        Else
                            Me._WorkOrderJobSource = SelectReader.Item("WOH_WorkOrderJobSource").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_WorkType")) Then
                            Me._WorkType = ""
                        Else
                            Me._WorkType = SelectReader.Item("WOH_WorkType").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_WorkOrderGroupTitle")) Then
                            Me._WorkOrderGroupTitle = ""
                        Else
                            Me._WorkOrderGroupTitle = SelectReader.Item("WOH_WorkOrderGroupTitle").ToString
                        End If
                        ' NULL falls back to the running system's DBSystem, the same value a new
                        ' header gets.
                        If IsDBNull(SelectReader.Item("WOH_CompanyDepartment")) Then
                            Me._CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
                        Else
                            Me._CompanyDepartment = SelectReader.Item("WOH_CompanyDepartment").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_GeneralDepartment")) Then
                            Me._GeneralDepartment = ""
                        Else
                            Me._GeneralDepartment = SelectReader.Item("WOH_GeneralDepartment").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_ComponentNumber")) Then
                            Me._ComponentNumber = ""
                        Else
                            Me._ComponentNumber = SelectReader.Item("WOH_ComponentNumber").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_ContractorType")) Then
                            Me._ContractorType = "Service"
                        Else
                            Me._ContractorType = SelectReader.Item("WOH_ContractorType").ToString
                        End If
                        ' Unlike a new header, NULL here leaves the creator blank instead of
                        ' taking the current user.
                        If IsDBNull(SelectReader.Item("WOH_CreatedBySingature")) Then
                            Me._CreatedBySingature = ""
                        Else
                            Me._CreatedBySingature = SelectReader.Item("WOH_CreatedBySingature").ToString
                        End If
                        ' The column WOH_ApprovedBySingature fills _ApproverdBySingature, which
                        ' ApprovedBySignature exposes.
                        If IsDBNull(SelectReader.Item("WOH_ApprovedBySingature")) Then
                            Me._ApproverdBySingature = ""
                        Else
                            Me._ApproverdBySingature = SelectReader.Item("WOH_ApprovedBySingature").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_ReadedByTechnicalManagerSingature")) Then
                            Me._ReadedByTechnicalManagerSingature = ""
                        Else
                            Me._ReadedByTechnicalManagerSingature = SelectReader.Item("WOH_ReadedByTechnicalManagerSingature").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_DateIssue")) Then
                            Me._DateIssue = Date.Today
                        Else
                            ' CDate turns the datetime value into a Date. NULL gives today's date,
                            ' so a missing issue date reads back as the day the object was loaded.
                            Me._DateIssue = CDate(SelectReader.Item("WOH_DateIssue"))
                        End If
                        If IsDBNull(SelectReader.Item("WOH_DateDueBegin")) Then
                            Me._DateDueBegin = Date.Today
                        Else
                            Me._DateDueBegin = CDate(SelectReader.Item("WOH_DateDueBegin"))
                        End If
                        If IsDBNull(SelectReader.Item("WOH_DateDueEnd")) Then
                            Me._DateDueEnd = Date.Today
                        Else
                            Me._DateDueEnd = CDate(SelectReader.Item("WOH_DateDueEnd"))
                        End If
                        If IsDBNull(SelectReader.Item("WOH_ReschedulingBegin")) Then
                            Me._ReschedulingBegin = 0
                        Else
                            ' CInt converts the stored number. A value outside Integer range
                            ' throws OverflowException, which the Catch below reports.
                            Me._ReschedulingBegin = CInt(SelectReader.Item("WOH_ReschedulingBegin"))
                        End If
                        If IsDBNull(SelectReader.Item("WOH_ReschedulingEnd")) Then
                            Me._ReschedulingEnd = 0
                        Else
                            Me._ReschedulingEnd = CInt(SelectReader.Item("WOH_ReschedulingEnd"))
                        End If
                        If IsDBNull(SelectReader.Item("WOH_ReschedulingReason")) Then
                            Me._ReschedulingReason = ""
                        Else
                            Me._ReschedulingReason = SelectReader.Item("WOH_ReschedulingReason").ToString
                        End If
                        ' NULL status columns become empty strings, not the "New", "Project" and
                        ' "Not completed" that new headers start with.
                        If IsDBNull(SelectReader.Item("WOH_StatusNewEdit")) Then
                            Me._StatusNewEdit = ""
                        Else
                            Me._StatusNewEdit = SelectReader.Item("WOH_StatusNewEdit").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_StatusGeneral")) Then
                            Me._StatusGeneral = ""
                        Else
                            Me._StatusGeneral = SelectReader.Item("WOH_StatusGeneral").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_StatusCompletion")) Then
                            Me._StatusCompletion = ""
                        Else
                            Me._StatusCompletion = SelectReader.Item("WOH_StatusCompletion").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_WorkDescription")) Then
                            Me._WorkDescription = ""
                        Else
                            Me._WorkDescription = SelectReader.Item("WOH_WorkDescription").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_Remarks")) Then
                            Me._Remarks = ""
                        Else
                            Me._Remarks = SelectReader.Item("WOH_Remarks").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_Notes")) Then
                            Me._Notes = ""
                        Else
                            Me._Notes = SelectReader.Item("WOH_Notes").ToString
                        End If
                        ' A NULL person in charge stays blank, not the current user's Position.
                        If IsDBNull(SelectReader.Item("WOH_Incharged")) Then
                            Me._Incharged = ""
                        Else
                            Me._Incharged = SelectReader.Item("WOH_Incharged").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_ContractorItemStamp")) Then
                            Me._ContractorItemStamp = ""
                        Else
                            Me._ContractorItemStamp = SelectReader.Item("WOH_ContractorItemStamp").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_TechnicalManagerItemStamp")) Then
                            Me._TechnicalManagerItemStamp = ""
                        Else
                            Me._TechnicalManagerItemStamp = SelectReader.Item("WOH_TechnicalManagerItemStamp").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_ManufacturerItemStamp")) Then
                            Me._ManufacturerItemStamp = ""
                        Else
                            Me._ManufacturerItemStamp = SelectReader.Item("WOH_ManufacturerItemStamp").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_PercentCompleted")) Then
                            Me._PercentCompleted = 0
                        Else
                            ' Converted to Integer on assignment. NULL gives 0 percent.
                            Me._PercentCompleted = SelectReader.Item("WOH_PercentCompleted")
                        End If
                        If IsDBNull(SelectReader.Item("WOH_Drawings")) Then
                            Me._Drawings = ""
                        Else
                            ' NULL gives "", so DrawingsList is built from an empty string.
                            Me._Drawings = SelectReader.Item("WOH_Drawings").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_TechnicalDescriptionComponentItemStamp")) Then
                            Me._TechnicalDescriptionComponentItemStamp = ""
                        Else
                            Me._TechnicalDescriptionComponentItemStamp = SelectReader.Item("WOH_TechnicalDescriptionComponentItemStamp").ToString
                        End If
                        If IsDBNull(SelectReader.Item("WOH_IsMonit")) Then
                            Me._IsMonit = False
                        Else
                            Me._IsMonit = SelectReader.Item("WOH_IsMonit")
                        End If
                        If IsDBNull(SelectReader.Item("WOH_DateMonit")) Then
                            Me._DateMonit = Date.Today
                        Else
                            Me._DateMonit = CDate(SelectReader.Item("WOH_DateMonit"))
                        End If
                        If IsDBNull(SelectReader.Item("WOH_MonitBySingature")) Then
                            ' The column WOH_MonitBySingature fills _MonitBySignature, exposed as
                            ' MonitBySignature.
                            Me._MonitBySignature = ""
                        Else
                            Me._MonitBySignature = SelectReader.Item("WOH_MonitBySingature").ToString
                        End If

                        ' DrawingsList is rebuilt from the loaded Drawings string using '#' as
                        ' separator.
                        Me.DrawingsList = New ArrayList
                        Me.DrawingsList = ParseStringToArray(Me._Drawings, "#")
                        ' Loaded headers look up the technical manager by the stamp just read,
                        ' through the three-argument clsMAAddress form with False.
                        Me.TechnicalManager = New clsMAAddress(Me._TechnicalManagerItemStamp, Me._ConnectionString, False)

                    Else
                        ' No row matches, so the requested stamp is replaced. For example, asking
                        ' for stamp "abc" when WOHeaders has no such row yields a header whose
                        ' ItemStamp is a new GUID. UpdateNew would then insert it under that GUID,
                        ' not "abc".
                        Me._ItemStamp = System.Guid.NewGuid.ToString
                        Me._IsDeleted = False
                        Me._IsUrgent = False
                        Me._IsReaded = True
                        Me._IsReadedTechnicalManager = False
                        Me._IsTechnicalDataEnclosed = False
                        Me._IsApproved = False
                        Me._Count = 0
                        Me._Language = "Polish"
                        Me._WorkOrderNumber = ""
                        Me._WorkOrderTitle = ""
                        Me._WorkOrderJobSource = ""
                        Me._WorkType = ""
                        Me._WorkOrderGroupTitle = ""
                        Me._CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
                        Me._GeneralDepartment = ""
                        Me._ComponentNumber = ""
                        Me._ContractorType = "Service"
                        Me._CreatedBySingature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Me._ApproverdBySingature = ""
                        Me._ReadedByTechnicalManagerSingature = ""
                        Me._DateIssue = Date.Today
                        Me._DateDueBegin = Date.Today
                        Me._DateDueEnd = Date.Today
                        Me._ReschedulingBegin = 0
                        Me._ReschedulingEnd = 0
                        Me._ReschedulingReason = ""
                        Me._StatusNewEdit = "New"
                        Me._StatusGeneral = "Project"
                        Me._StatusCompletion = "Not completed"
                        Me._WorkDescription = ""
                        Me._Remarks = ""
                        Me._Notes = ""
                        Me._Incharged = frmZALVINIA.ZALVINIA.User.Position
                        Me._ContractorItemStamp = ""
                        Me._TechnicalManagerItemStamp = ""
                        Me._ManufacturerItemStamp = ""
                        Me._PercentCompleted = 0
                        Me._Drawings = ""
                        Me._TechnicalDescriptionComponentItemStamp = ""
                        Me._IsMonit = False
                        Me._DateMonit = Date.Today
                        Me._MonitBySignature = ""

                        Me.DrawingsList = New ArrayList
                        Me.DrawingsList = ParseStringToArray(Me._Drawings, "#")
                        Me.TechnicalManager = New clsMAAddress(Me._ConnectionString, True)
                    End If
                    ' On success, the reader is closed before its connection. The Catch closes
                    ' only the connection.
                    SelectReader.Close()
                    VesselDBConnection.Close()

                Catch Exception As Exception
                    ' Any failure (connection, missing column, cast or overflow) shows an error
                    ' box and returns normally. The fields assigned before the failure keep their
                    ' values, and the rest keep their type defaults.
                    VesselDBConnection.Close()
                    XtraMessageBox.Show(Exception.Message.ToString, "_clsExWOWorkOrderHeader_New",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If
        Else
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp
            ' Empty stamp: same defaults as the first constructor, with a new GUID, but Vessel is
            ' left Nothing.
            Me._ItemStamp = System.Guid.NewGuid.ToString
            Me._IsDeleted = False
            Me._IsUrgent = False
            Me._IsReaded = True
            Me._IsReadedTechnicalManager = False
            Me._IsTechnicalDataEnclosed = False
            Me._IsApproved = False
            Me._Count = 0
            Me._Language = "Polish"
            Me._WorkOrderNumber = ""
            Me._WorkOrderTitle = ""
            Me._WorkOrderJobSource = ""
            Me._WorkType = ""
            Me._WorkOrderGroupTitle = ""
            Me._CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
            Me._GeneralDepartment = ""
            Me._ComponentNumber = ""
            Me._ContractorType = "Service"
            Me._CreatedBySingature = frmZALVINIA.ZALVINIA.User.UserSignature
            Me._ApproverdBySingature = ""
            Me._ReadedByTechnicalManagerSingature = ""
            Me._DateIssue = Date.Today
            Me._DateDueBegin = Date.Today
            Me._DateDueEnd = Date.Today
            Me._ReschedulingBegin = 0
            Me._ReschedulingEnd = 0
            Me._ReschedulingReason = ""
            Me._StatusNewEdit = "New"
            Me._StatusGeneral = "Project"
            Me._StatusCompletion = "Not completed"
            Me._WorkDescription = ""
            Me._Remarks = ""
            Me._Notes = ""
            Me._Incharged = frmZALVINIA.ZALVINIA.User.Position
            Me._ContractorItemStamp = ""
            Me._TechnicalManagerItemStamp = ""
            Me._ManufacturerItemStamp = ""
            Me._PercentCompleted = 0
            Me._Drawings = ""
            Me._TechnicalDescriptionComponentItemStamp = ""
            Me._IsMonit = False
            Me._DateMonit = Date.Today
            Me._MonitBySignature = ""

            Me.DrawingsList = New ArrayList
            Me.DrawingsList = ParseStringToArray(Me._Drawings, "#")
            Me.TechnicalManager = New clsMAAddress(Me._ConnectionString, True)
        End If

    End Sub

    ''' <summary>
    ''' Inserts this header into WOHeaders if no row with its stamp exists yet, and logs the result.
    ''' Returns the inserted row count on success, -1 when the row already exists (nothing is
    ''' written), and -4 without a connection string. When an exception is caught, the function
    ''' shows and logs the message and falls out, so the caller gets Integer's default of 0.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer

        If Me._ConnectionString <> "" Then
            Dim ConnectionString As String = Me._ConnectionString
            Dim VesselDBConnection As New SqlConnection(ConnectionString)
            Dim SelectString As String = "SELECT * FROM WOHeaders WHERE WOH_ItemStamp=@WOH_ItemStamp"
            Dim SelectCommand As New SqlCommand(SelectString, VesselDBConnection)
            SelectCommand.Parameters.AddWithValue("@WOH_ItemStamp", Me._ItemStamp)
            Try
                VesselDBConnection.Open()
                ' The existence check reads the whole row, but only whether a row came back is
                ' used.
                Dim SelectReader As SqlDataReader = SelectCommand.ExecuteReader

                ' The empty Then branch means an existing row skips straight past End If to the -1
                ' error path.
                If SelectReader.Read Then
                Else
                    ' The reader must be closed before another command runs on the same
                    ' connection. Otherwise, unless MARS is enabled, the ExecuteNonQuery below
                    ' fails because a DataReader is still open.
                    SelectReader.Close()
                    ' The INSERT names no columns, so its 43 placeholders must follow WOHeaders'
                    ' column order exactly. IsApproved, ApprovedBySingature and the three monit
                    ' values come last. Adding a table column, or reordering this list, makes the
                    ' insert fail or put values in the wrong columns.
                    SelectString = "INSERT INTO WOHeaders VALUES " &
                       "(@WOH_ItemStamp, @WOH_IsDeleted, @WOH_IsUrgent, @WOH_IsReaded, " &
                       "@WOH_IsReadedTechnicalManager, @WOH_IsTechnicalDataEnclosed, @WOH_Count, @WOH_Language, " &
                       "@WOH_WorkOrderNumber, @WOH_WorkOrderTitle, @WOH_WorkOrderJobSource, @WOH_WorkType, " &
                       "@WOH_WorkOrderGroupTitle, @WOH_CompanyDepartment, @WOH_GeneralDepartment, @WOH_ComponentNumber, " &
                       "@WOH_ContractorType, @WOH_CreatedBySingature, @WOH_ReadedByTechnicalManagerSingature, " &
                       "@WOH_DateIssue, @WOH_DateDueBegin, @WOH_DateDueEnd, @WOH_ReschedulingBegin, " &
                       "@WOH_ReschedulingEnd, @WOH_ReschedulingReason, @WOH_StatusNewEdit, @WOH_StatusGeneral, " &
                       "@WOH_StatusCompletion, @WOH_WorkDescription, @WOH_Remarks, @WOH_Notes, @WOH_Incharged, " &
                       "@WOH_ContractorItemStamp, @WOH_TechnicalManagerItemStamp, @WOH_ManufacturerItemStamp, " &
                       "@WOH_PercentCompleted, @WOH_Drawings, @WOH_TechnicalDescriptionComponentItemStamp, " &
                       "@WOH_IsApproved, @WOH_ApprovedBySingature, @WOH_IsMonit, @WOH_DateMonit, @WOH_MonitBySingature)"
                    ' The INSERT text is stored in SelectString and runs on the connection the
                    ' existence check opened.
                    Dim InsertCommand As New SqlCommand(SelectString, VesselDBConnection)
                    ' Parameters bind by name, so their order here need not match the VALUES list.
                    ' AddWithValue infers each SQL type from the .NET value: String becomes
                    ' nvarchar, Date becomes datetime, Boolean becomes bit, Integer becomes int.
                    InsertCommand.Parameters.AddWithValue("@WOH_ItemStamp", Me._ItemStamp)
                    InsertCommand.Parameters.AddWithValue("@WOH_IsDeleted", Me._IsDeleted)
                    InsertCommand.Parameters.AddWithValue("@WOH_IsUrgent", Me._IsUrgent)
                    InsertCommand.Parameters.AddWithValue("@WOH_IsReaded", Me._IsReaded)
                    InsertCommand.Parameters.AddWithValue("@WOH_IsReadedTechnicalManager", Me._IsReadedTechnicalManager)
                    InsertCommand.Parameters.AddWithValue("@WOH_IsTechnicalDataEnclosed", Me._IsTechnicalDataEnclosed)
                    InsertCommand.Parameters.AddWithValue("@WOH_IsApproved", Me._IsApproved)
                    InsertCommand.Parameters.AddWithValue("@WOH_Count", Me._Count)
                    InsertCommand.Parameters.AddWithValue("@WOH_Language", Me._Language)
                    InsertCommand.Parameters.AddWithValue("@WOH_WorkOrderNumber", Me._WorkOrderNumber)
                    InsertCommand.Parameters.AddWithValue("@WOH_WorkOrderTitle", Me._WorkOrderTitle)
                    InsertCommand.Parameters.AddWithValue("@WOH_WorkOrderJobSource", Me._WorkOrderJobSource)
                    InsertCommand.Parameters.AddWithValue("@WOH_WorkType", Me._WorkType)
                    InsertCommand.Parameters.AddWithValue("@WOH_WorkOrderGroupTitle", Me._WorkOrderGroupTitle)
                    InsertCommand.Parameters.AddWithValue("@WOH_CompanyDepartment", Me._CompanyDepartment)
                    InsertCommand.Parameters.AddWithValue("@WOH_GeneralDepartment", Me._GeneralDepartment)
                    InsertCommand.Parameters.AddWithValue("@WOH_ComponentNumber", Me._ComponentNumber)
                    InsertCommand.Parameters.AddWithValue("@WOH_ContractorType", Me._ContractorType)
                    InsertCommand.Parameters.AddWithValue("@WOH_CreatedBySingature", Me._CreatedBySingature)
                    InsertCommand.Parameters.AddWithValue("@WOH_ApprovedBySingature", Me._ApproverdBySingature)
                    InsertCommand.Parameters.AddWithValue("@WOH_ReadedByTechnicalManagerSingature", Me._ReadedByTechnicalManagerSingature)
                    InsertCommand.Parameters.AddWithValue("@WOH_DateIssue", Me._DateIssue)
                    InsertCommand.Parameters.AddWithValue("@WOH_DateDueBegin", Me._DateDueBegin)
                    InsertCommand.Parameters.AddWithValue("@WOH_DateDueEnd", Me._DateDueEnd)
                    InsertCommand.Parameters.AddWithValue("@WOH_ReschedulingBegin", Me._ReschedulingBegin)
                    InsertCommand.Parameters.AddWithValue("@WOH_ReschedulingEnd", Me._ReschedulingEnd)
                    InsertCommand.Parameters.AddWithValue("@WOH_ReschedulingReason", Me._ReschedulingReason)
                    InsertCommand.Parameters.AddWithValue("@WOH_StatusNewEdit", Me._StatusNewEdit)
                    InsertCommand.Parameters.AddWithValue("@WOH_StatusGeneral", Me._StatusGeneral)
                    InsertCommand.Parameters.AddWithValue("@WOH_StatusCompletion", Me._StatusCompletion)
                    InsertCommand.Parameters.AddWithValue("@WOH_WorkDescription", Me._WorkDescription)
                    InsertCommand.Parameters.AddWithValue("@WOH_Remarks", Me._Remarks)
                    InsertCommand.Parameters.AddWithValue("@WOH_Notes", Me._Notes)
                    InsertCommand.Parameters.AddWithValue("@WOH_Incharged", Me._Incharged)
                    InsertCommand.Parameters.AddWithValue("@WOH_ContractorItemStamp", Me._ContractorItemStamp)
                    InsertCommand.Parameters.AddWithValue("@WOH_TechnicalManagerItemStamp", Me._TechnicalManagerItemStamp)
                    InsertCommand.Parameters.AddWithValue("@WOH_ManufacturerItemStamp", Me._ManufacturerItemStamp)
                    InsertCommand.Parameters.AddWithValue("@WOH_PercentCompleted", Me._PercentCompleted)
                    InsertCommand.Parameters.AddWithValue("@WOH_Drawings", Me._Drawings)
                    InsertCommand.Parameters.AddWithValue("@WOH_TechnicalDescriptionComponentItemStamp", Me._TechnicalDescriptionComponentItemStamp)
                    InsertCommand.Parameters.AddWithValue("@WOH_IsMonit", Me._IsMonit)
                    InsertCommand.Parameters.AddWithValue("@WOH_DateMonit", Me._DateMonit)
                    InsertCommand.Parameters.AddWithValue("@WOH_MonitBySingature", Me._MonitBySignature)

                    ' Changed after binding: the parameter already holds the old string, so the
                    ' row is stored with the previous status while the object now reports "Edit".
                    Me._StatusNewEdit = "Edit"

                    ' ExecuteNonQuery returns the number of rows inserted, 1 for this single
                    ' VALUES row. That number becomes the return value.
                    Dim insertedRows As Integer = InsertCommand.ExecuteNonQuery()
                    VesselDBConnection.Close()

                    ' Success is logged only after the insert completes, with the sync file name
                    ' tying the log entry to the file being applied.
                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return insertedRows
                End If
                ' Reached only when the row already existed: the insert is skipped and the log is
                ' marked "Err" with code -1.
                SelectReader.Close()
                VesselDBConnection.Close()
                Me.ExportLogger.Synchronized = "Err"
                Me.ExportLogger.SyncError = -1
                Me.ExportLogger.SyncFileName = SyncFileName
                Me.ExportLogger.UpdateEditEntry(False)

                Return (-1)
            Catch Exception As Exception
                ' Any exception during the check or insert is shown in an XtraMessageBox, then its
                ' message is stored as SyncError. No Return follows, so the function yields 0.
                VesselDBConnection.Close()
                XtraMessageBox.Show(Exception.Message.ToString, "_clsExWOWorkOrderHeader_UpdateNew",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.ExportLogger.Synchronized = "Err"
                Me.ExportLogger.SyncError = Exception.Message
                Me.ExportLogger.SyncFileName = SyncFileName
                Me.ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            ' Without a connection string, nothing is attempted; the log gets code -4.
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)

            Return (-4)
        End If

    End Function

    ''' <summary>
    ''' Overwrites the existing WOHeaders row that has this header's stamp and logs the outcome.
    ''' Returns the number of rows updated on success, -2 if no row has the stamp (no insert is
    ''' tried), -4 without a connection string, and 0 after a caught exception, as in UpdateNew. The
    ''' row's deleted flag is never touched here.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer

        If Me._ConnectionString <> "" Then

            Dim ConnectionString As String = Me._ConnectionString
            Dim VesselDBConnection As New SqlConnection(ConnectionString)
            Dim SelectString As String = "SELECT * FROM WOHeaders WHERE WOH_ItemStamp=@WOH_ItemStamp"
            Dim SelectCommand As New SqlCommand(SelectString, VesselDBConnection)
            SelectCommand.Parameters.AddWithValue("@WOH_ItemStamp", Me._ItemStamp)
            Try
                VesselDBConnection.Open()
                Dim SelectReader As SqlDataReader = SelectCommand.ExecuteReader

                ' The row must already exist; otherwise control drops to the -2 path after End If.
                If SelectReader.Read Then
                    ' Closed before building the UPDATE, because the same connection runs the next
                    ' command.
                    SelectReader.Close()
                    ' Which columns get overwritten depends on where this program runs
                    ' (frmZALVINIA.ZALVINIA.DBSystem) and on the DBSystem recorded in the export
                    ' log entry being applied.
                    Select Case frmZALVINIA.ZALVINIA.DBSystem
                        Case "Ship"
                            Select Case Me.ExportLogger.DBSystem
                                Case "Ship"
                                    ' Ship applying a Ship entry: WOH_IsReaded,
                                    ' WOH_IsReadedTechnicalManager and
                                    ' WOH_ReadedByTechnicalManagerSingature are left out of SET,
                                    ' so the read state already on the row survives. WOH_ItemStamp
                                    ' is set to the value it is matched on, so the key itself
                                    ' never changes.
                                    SelectString = "UPDATE WOHeaders SET " &
                                         "WOH_ItemStamp=@WOH_ItemStamp, " &
                                         "WOH_IsUrgent=@WOH_IsUrgent, " &
                                         "WOH_IsTechnicalDataEnclosed=@WOH_IsTechnicalDataEnclosed, " &
                                         "WOH_Count=@WOH_Count, " &
                                         "WOH_Language=@WOH_Language, " &
                                         "WOH_WorkOrderNumber=@WOH_WorkOrderNumber, " &
                                         "WOH_WorkOrderTitle=@WOH_WorkOrderTitle, " &
                                         "WOH_WorkOrderJobSource=@WOH_WorkOrderJobSource, " &
                                         "WOH_WorkType=@WOH_WorkType, " &
                                         "WOH_WorkOrderGroupTitle=@WOH_WorkOrderGroupTitle, " &
                                         "WOH_CompanyDepartment=@WOH_CompanyDepartment, " &
                                         "WOH_GeneralDepartment=@WOH_GeneralDepartment, " &
                                         "WOH_ComponentNumber=@WOH_ComponentNumber, " &
                                         "WOH_ContractorType=@WOH_ContractorType, " &
                                         "WOH_CreatedBySingature=@WOH_CreatedBySingature, " &
                                         "WOH_DateIssue=@WOH_DateIssue, " &
                                         "WOH_DateDueBegin=@WOH_DateDueBegin, " &
                                         "WOH_DateDueEnd=@WOH_DateDueEnd, " &
                                         "WOH_ReschedulingBegin=@WOH_ReschedulingBegin, " &
                                         "WOH_ReschedulingEnd=@WOH_ReschedulingEnd, " &
                                         "WOH_ReschedulingReason=@WOH_ReschedulingReason, " &
                                         "WOH_StatusNewEdit=@WOH_StatusNewEdit, " &
                                         "WOH_StatusGeneral=@WOH_StatusGeneral, " &
                                         "WOH_StatusCompletion=@WOH_StatusCompletion, " &
                                         "WOH_WorkDescription=@WOH_WorkDescription, " &
                                         "WOH_Remarks=@WOH_Remarks, " &
                                         "WOH_Notes=@WOH_Notes, " &
                                         "WOH_Incharged=@WOH_Incharged, " &
                                         "WOH_ContractorItemStamp=@WOH_ContractorItemStamp, " &
                                         "WOH_TechnicalManagerItemStamp=@WOH_TechnicalManagerItemStamp, " &
                                         "WOH_ManufacturerItemStamp=@WOH_ManufacturerItemStamp, " &
                                         "WOH_PercentCompleted=@WOH_PercentCompleted, " &
                                         "WOH_Drawings=@WOH_Drawings, " &
                                         "WOH_TechnicalDescriptionComponentItemStamp=@WOH_TechnicalDescriptionComponentItemStamp, " &
                                         "WOH_IsApproved=@WOH_IsApproved, " &
                                         "WOH_ApprovedBySingature=@WOH_ApprovedBySingature, " &
                                         "WOH_IsMonit=@WOH_IsMonit, " &
                                         "WOH_DateMonit=@WOH_DateMonit, " &
                                         "WOH_MonitBySingature=@WOH_MonitBySingature " &
                                         "WHERE WOH_ItemStamp=@WOH_ItemStamp"
                                ' Ship applying an Office entry: the full column set, including
                                ' the three read-state columns the Ship-to-Ship statement skips.
                                Case "Office"
                                    SelectString = "UPDATE WOHeaders SET " &
                                         "WOH_ItemStamp=@WOH_ItemStamp, " &
                                         "WOH_IsUrgent=@WOH_IsUrgent, " &
                                         "WOH_IsReaded=@WOH_IsReaded, " &
                                         "WOH_IsReadedTechnicalManager=@WOH_IsReadedTechnicalManager, " &
                                         "WOH_IsTechnicalDataEnclosed=@WOH_IsTechnicalDataEnclosed, " &
                                         "WOH_Count=@WOH_Count, " &
                                         "WOH_Language=@WOH_Language, " &
                                         "WOH_WorkOrderNumber=@WOH_WorkOrderNumber, " &
                                         "WOH_WorkOrderTitle=@WOH_WorkOrderTitle, " &
                                         "WOH_WorkOrderJobSource=@WOH_WorkOrderJobSource, " &
                                         "WOH_WorkType=@WOH_WorkType, " &
                                         "WOH_WorkOrderGroupTitle=@WOH_WorkOrderGroupTitle, " &
                                         "WOH_CompanyDepartment=@WOH_CompanyDepartment, " &
                                         "WOH_GeneralDepartment=@WOH_GeneralDepartment, " &
                                         "WOH_ComponentNumber=@WOH_ComponentNumber, " &
                                         "WOH_ContractorType=@WOH_ContractorType, " &
                                         "WOH_CreatedBySingature=@WOH_CreatedBySingature, " &
                                         "WOH_ReadedByTechnicalManagerSingature=@WOH_ReadedByTechnicalManagerSingature, " &
                                         "WOH_DateIssue=@WOH_DateIssue, " &
                                         "WOH_DateDueBegin=@WOH_DateDueBegin, " &
                                         "WOH_DateDueEnd=@WOH_DateDueEnd, " &
                                         "WOH_ReschedulingBegin=@WOH_ReschedulingBegin, " &
                                         "WOH_ReschedulingEnd=@WOH_ReschedulingEnd, " &
                                         "WOH_ReschedulingReason=@WOH_ReschedulingReason, " &
                                         "WOH_StatusNewEdit=@WOH_StatusNewEdit, " &
                                         "WOH_StatusGeneral=@WOH_StatusGeneral, " &
                                         "WOH_StatusCompletion=@WOH_StatusCompletion, " &
                                         "WOH_WorkDescription=@WOH_WorkDescription, " &
                                         "WOH_Remarks=@WOH_Remarks, " &
                                         "WOH_Notes=@WOH_Notes, " &
                                         "WOH_Incharged=@WOH_Incharged, " &
                                         "WOH_ContractorItemStamp=@WOH_ContractorItemStamp, " &
                                         "WOH_TechnicalManagerItemStamp=@WOH_TechnicalManagerItemStamp, " &
                                         "WOH_ManufacturerItemStamp=@WOH_ManufacturerItemStamp, " &
                                         "WOH_PercentCompleted=@WOH_PercentCompleted, " &
                                         "WOH_Drawings=@WOH_Drawings, " &
                                         "WOH_TechnicalDescriptionComponentItemStamp=@WOH_TechnicalDescriptionComponentItemStamp, " &
                                         "WOH_IsApproved=@WOH_IsApproved, " &
                                         "WOH_ApprovedBySingature=@WOH_ApprovedBySingature, " &
                                         "WOH_IsMonit=@WOH_IsMonit, " &
                                         "WOH_DateMonit=@WOH_DateMonit, " &
                                         "WOH_MonitBySingature=@WOH_MonitBySingature " &
                                         "WHERE WOH_ItemStamp=@WOH_ItemStamp"
                            End Select
                        ' Running as Office: the same full column set as the Ship/Office case,
                        ' whatever the entry's origin.
                        Case "Office"
                            SelectString = "UPDATE WOHeaders SET " &
                                         "WOH_ItemStamp=@WOH_ItemStamp, " &
                                         "WOH_IsUrgent=@WOH_IsUrgent, " &
                                         "WOH_IsReaded=@WOH_IsReaded, " &
                                         "WOH_IsReadedTechnicalManager=@WOH_IsReadedTechnicalManager, " &
                                         "WOH_IsTechnicalDataEnclosed=@WOH_IsTechnicalDataEnclosed, " &
                                         "WOH_Count=@WOH_Count, " &
                                         "WOH_Language=@WOH_Language, " &
                                         "WOH_WorkOrderNumber=@WOH_WorkOrderNumber, " &
                                         "WOH_WorkOrderTitle=@WOH_WorkOrderTitle, " &
                                         "WOH_WorkOrderJobSource=@WOH_WorkOrderJobSource, " &
                                         "WOH_WorkType=@WOH_WorkType, " &
                                         "WOH_WorkOrderGroupTitle=@WOH_WorkOrderGroupTitle, " &
                                         "WOH_CompanyDepartment=@WOH_CompanyDepartment, " &
                                         "WOH_GeneralDepartment=@WOH_GeneralDepartment, " &
                                         "WOH_ComponentNumber=@WOH_ComponentNumber, " &
                                         "WOH_ContractorType=@WOH_ContractorType, " &
                                         "WOH_CreatedBySingature=@WOH_CreatedBySingature, " &
                                         "WOH_ReadedByTechnicalManagerSingature=@WOH_ReadedByTechnicalManagerSingature, " &
                                         "WOH_DateIssue=@WOH_DateIssue, " &
                                         "WOH_DateDueBegin=@WOH_DateDueBegin, " &
                                         "WOH_DateDueEnd=@WOH_DateDueEnd, " &
                                         "WOH_ReschedulingBegin=@WOH_ReschedulingBegin, " &
                                         "WOH_ReschedulingEnd=@WOH_ReschedulingEnd, " &
                                         "WOH_ReschedulingReason=@WOH_ReschedulingReason, " &
                                         "WOH_StatusNewEdit=@WOH_StatusNewEdit, " &
                                         "WOH_StatusGeneral=@WOH_StatusGeneral, " &
                                         "WOH_StatusCompletion=@WOH_StatusCompletion, " &
                                         "WOH_WorkDescription=@WOH_WorkDescription, " &
                                         "WOH_Remarks=@WOH_Remarks, " &
                                         "WOH_Notes=@WOH_Notes, " &
                                         "WOH_Incharged=@WOH_Incharged, " &
                                         "WOH_ContractorItemStamp=@WOH_ContractorItemStamp, " &
                                         "WOH_TechnicalManagerItemStamp=@WOH_TechnicalManagerItemStamp, " &
                                         "WOH_ManufacturerItemStamp=@WOH_ManufacturerItemStamp, " &
                                         "WOH_PercentCompleted=@WOH_PercentCompleted, " &
                                         "WOH_Drawings=@WOH_Drawings, " &
                                         "WOH_TechnicalDescriptionComponentItemStamp=@WOH_TechnicalDescriptionComponentItemStamp, " &
                                         "WOH_IsApproved=@WOH_IsApproved, " &
                                         "WOH_ApprovedBySingature=@WOH_ApprovedBySingature, " &
                                         "WOH_IsMonit=@WOH_IsMonit, " &
                                         "WOH_DateMonit=@WOH_DateMonit, " &
                                         "WOH_MonitBySingature=@WOH_MonitBySingature " &
                                         "WHERE WOH_ItemStamp=@WOH_ItemStamp"
                    End Select

                    ' A single parameter set serves all three statements. Because parameters bind
                    ' by name, the Ship/Ship statement simply never refers to the three read-state
                    ' parameters added below.
                    Dim UpdateCommand As New SqlCommand(SelectString, VesselDBConnection)
                    UpdateCommand.Parameters.AddWithValue("@WOH_ItemStamp", Me._ItemStamp)
                    UpdateCommand.Parameters.AddWithValue("@WOH_IsUrgent", Me._IsUrgent)
                    UpdateCommand.Parameters.AddWithValue("@WOH_IsReaded", Me._IsReaded)
                    UpdateCommand.Parameters.AddWithValue("@WOH_IsReadedTechnicalManager", Me._IsReadedTechnicalManager)
                    UpdateCommand.Parameters.AddWithValue("@WOH_IsTechnicalDataEnclosed", Me._IsTechnicalDataEnclosed)
                    UpdateCommand.Parameters.AddWithValue("@WOH_IsApproved", Me._IsApproved)
                    UpdateCommand.Parameters.AddWithValue("@WOH_Count", Me._Count)
                    UpdateCommand.Parameters.AddWithValue("@WOH_Language", Me._Language)
                    UpdateCommand.Parameters.AddWithValue("@WOH_WorkOrderNumber", Me._WorkOrderNumber)
                    UpdateCommand.Parameters.AddWithValue("@WOH_WorkOrderTitle", Me._WorkOrderTitle)
                    UpdateCommand.Parameters.AddWithValue("@WOH_WorkOrderJobSource", Me._WorkOrderJobSource)
                    UpdateCommand.Parameters.AddWithValue("@WOH_WorkType", Me._WorkType)
                    UpdateCommand.Parameters.AddWithValue("@WOH_WorkOrderGroupTitle", Me._WorkOrderGroupTitle)
                    UpdateCommand.Parameters.AddWithValue("@WOH_CompanyDepartment", Me._CompanyDepartment)
                    UpdateCommand.Parameters.AddWithValue("@WOH_GeneralDepartment", Me._GeneralDepartment)
                    UpdateCommand.Parameters.AddWithValue("@WOH_ComponentNumber", Me._ComponentNumber)
                    UpdateCommand.Parameters.AddWithValue("@WOH_ContractorType", Me._ContractorType)
                    UpdateCommand.Parameters.AddWithValue("@WOH_CreatedBySingature", Me._CreatedBySingature)
                    UpdateCommand.Parameters.AddWithValue("@WOH_ApprovedBySingature", Me._ApproverdBySingature)
                    UpdateCommand.Parameters.AddWithValue("@WOH_ReadedByTechnicalManagerSingature", Me._ReadedByTechnicalManagerSingature)
                    UpdateCommand.Parameters.AddWithValue("@WOH_DateIssue", Me._DateIssue)
                    UpdateCommand.Parameters.AddWithValue("@WOH_DateDueBegin", Me._DateDueBegin)
                    UpdateCommand.Parameters.AddWithValue("@WOH_DateDueEnd", Me._DateDueEnd)
                    UpdateCommand.Parameters.AddWithValue("@WOH_ReschedulingBegin", Me._ReschedulingBegin)
                    UpdateCommand.Parameters.AddWithValue("@WOH_ReschedulingEnd", Me._ReschedulingEnd)
                    UpdateCommand.Parameters.AddWithValue("@WOH_ReschedulingReason", Me._ReschedulingReason)
                    UpdateCommand.Parameters.AddWithValue("@WOH_StatusNewEdit", Me._StatusNewEdit)
                    UpdateCommand.Parameters.AddWithValue("@WOH_StatusGeneral", Me._StatusGeneral)
                    UpdateCommand.Parameters.AddWithValue("@WOH_StatusCompletion", Me._StatusCompletion)
                    UpdateCommand.Parameters.AddWithValue("@WOH_WorkDescription", Me._WorkDescription)
                    UpdateCommand.Parameters.AddWithValue("@WOH_Remarks", Me._Remarks)
                    UpdateCommand.Parameters.AddWithValue("@WOH_Notes", Me._Notes)
                    UpdateCommand.Parameters.AddWithValue("@WOH_Incharged", Me._Incharged)
                    UpdateCommand.Parameters.AddWithValue("@WOH_ContractorItemStamp", Me._ContractorItemStamp)
                    UpdateCommand.Parameters.AddWithValue("@WOH_TechnicalManagerItemStamp", Me._TechnicalManagerItemStamp)
                    UpdateCommand.Parameters.AddWithValue("@WOH_ManufacturerItemStamp", Me._ManufacturerItemStamp)
                    UpdateCommand.Parameters.AddWithValue("@WOH_PercentCompleted", Me._PercentCompleted)
                    UpdateCommand.Parameters.AddWithValue("@WOH_Drawings", Me._Drawings)
                    UpdateCommand.Parameters.AddWithValue("@WOH_TechnicalDescriptionComponentItemStamp", Me._TechnicalDescriptionComponentItemStamp)
                    UpdateCommand.Parameters.AddWithValue("@WOH_IsMonit", Me._IsMonit)
                    UpdateCommand.Parameters.AddWithValue("@WOH_DateMonit", Me._DateMonit)
                    UpdateCommand.Parameters.AddWithValue("@WOH_MonitBySingature", Me._MonitBySignature)

                    ' Counts the rows matching the stamp, normally 1. That count is returned after
                    ' the success is logged.
                    Dim updatedRows As Integer = UpdateCommand.ExecuteNonQuery()
                    VesselDBConnection.Close()

                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return updatedRows
                End If
                ' No row with this stamp: nothing is updated and the log gets code -2.
                SelectReader.Close()
                VesselDBConnection.Close()
                Me.ExportLogger.Synchronized = "Err"
                Me.ExportLogger.SyncError = -2
                Me.ExportLogger.SyncFileName = SyncFileName
                Me.ExportLogger.UpdateEditEntry(False)

                Return (-2)
            Catch Exception As Exception
                ' As in UpdateNew: the message box, then the message as SyncError, then a return
                ' value of 0.
                VesselDBConnection.Close()
                XtraMessageBox.Show(Exception.Message.ToString, "_clsExWOWorkOrderHeader_UpdateEdit",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.ExportLogger.Synchronized = "Err"
                Me.ExportLogger.SyncError = Exception.Message
                Me.ExportLogger.SyncFileName = SyncFileName
                Me.ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            ' An empty connection string gives -4 without touching the database.
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)

            Return (-4)
        End If

    End Function

    ''' <summary>
    ''' Soft-deletes: sets WOH_IsDeleted to True on the row with this stamp, changing no other
    ''' column, then mirrors that in _IsDeleted. Returns the rows updated, -3 when no row matches,
    ''' -4 without a connection string, and 0 after a caught exception.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer

        If Me._ConnectionString <> "" Then
            Dim ConnectionString As String = Me._ConnectionString
            Dim VesselDBConnection As New SqlConnection(ConnectionString)
            Dim SelectString As String = "SELECT * FROM WOHeaders WHERE WOH_ItemStamp=@WOH_ItemStamp"
            Dim SelectCommand As New SqlCommand(SelectString, VesselDBConnection)

            SelectCommand.Parameters.AddWithValue("@WOH_ItemStamp", Me._ItemStamp)

            Try
                VesselDBConnection.Open()
                Dim SelectReader As SqlDataReader = SelectCommand.ExecuteReader

                If SelectReader.Read Then
                    ' The reader is released so the UPDATE can run on the same open connection.
                    SelectReader.Close()
                    SelectString = "UPDATE WOHeaders SET WOH_IsDeleted=@WOH_IsDeleted WHERE WOH_ItemStamp=@WOH_ItemStamp"
                    Dim UpdateCommand As New SqlCommand(SelectString, VesselDBConnection)

                    UpdateCommand.Parameters.AddWithValue("@WOH_ItemStamp", Me._ItemStamp)
                    ' The value is always True, whatever the object's own IsDeleted holds.
                    UpdateCommand.Parameters.AddWithValue("@WOH_IsDeleted", True)

                    Dim updatedRows As Integer = UpdateCommand.ExecuteNonQuery()
                    ' Set only after ExecuteNonQuery returns, so an update that throws leaves the
                    ' object flag unchanged.
                    Me._IsDeleted = True
                    VesselDBConnection.Close()

                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return updatedRows
                End If
                SelectReader.Close()
                VesselDBConnection.Close()
                ' No matching row: nothing changes and the log is marked "Err" with code -3.
                Me.ExportLogger.Synchronized = "Err"
                Me.ExportLogger.SyncError = -3
                Me.ExportLogger.SyncFileName = SyncFileName
                Me.ExportLogger.UpdateEditEntry(False)

                Return (-3)
            Catch Exception As Exception
                VesselDBConnection.Close()
                XtraMessageBox.Show(Exception.Message.ToString, "_clsExWOWorkOrderHeader_UpdateDelete",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.ExportLogger.Synchronized = "Err"
                Me.ExportLogger.SyncError = Exception.Message
                Me.ExportLogger.SyncFileName = SyncFileName
                Me.ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            ' Same -4 handling as the other update methods.
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)

            Return (-4)
        End If

    End Function

    ''' <summary>
    ''' Mails the technical manager that the work order was approved, with its PDF printout
    ''' attached. Returns -1 with no technical manager stamp, -2 when that contact has no e-mail
    ''' address, -3 when Send throws, and 0 when the mail is sent. It returns 1 when anything else
    ''' throws (address parsing, report building, PDF export), because Outcome goes from 0 to 1
    ''' once. Reads SMTP settings and paths from Vessel.
    ''' </summary>
    Public Function SendMailApproved() As Integer

        Dim Outcome As Integer = 0
        Dim WOWorkOrderPrintoutFileName As String = ""
        Try
            If Me._TechnicalManagerItemStamp <> "" Then
                ' Rebuilt from the stored stamp on each call, so the current contact address is
                ' used rather than whatever TechnicalManager held before.
                Me.TechnicalManager = New clsMAAddress(Me._TechnicalManagerItemStamp, Me._ConnectionString, False)
                If Me.TechnicalManager.ContactEmail <> "" Then

                    ' Port 25 with EnableSsl: SmtpClient upgrades the plain connection using
                    ' STARTTLS. A server that does not offer it makes Send throw, and the method
                    ' returns -3.
                    Dim smtp As New Mail.SmtpClient(Me.Vessel.VoyagerSMTPServer, 25)
                    smtp.Credentials = New Net.NetworkCredential(Me.Vessel.VoyagerMailLogin,
                                                                 Me.Vessel.VoyagerMailPassword)
                    smtp.EnableSsl = True

                    ' adrFrom holds the technical manager's address and is added to To. The sender
                    ' is the vessel's own mail address.
                    Dim adrFrom As New Mail.MailAddress(Me.TechnicalManager.ContactEmail)
                    Dim WOMailMessage As New Mail.MailMessage

                    WOMailMessage.From = New Mail.MailAddress(Me.Vessel.VoyagerMailAddress)
                    WOMailMessage.To.Add(adrFrom)
                    WOMailMessage.IsBodyHtml = False
                    ' With VesselName "Alpha", number "17" and title "Pump overhaul", the subject
                    ' reads "Alpha - Work Order no: 17 - Pump overhaul (approved)".
                    WOMailMessage.Subject = Me.Vessel.VesselName + " - Work Order no: " + Me._WorkOrderNumber +
                                            " - " + Me._WorkOrderTitle + " (approved)"
                    ' Body lines are separated by vbLf alone, and the approver signature comes
                    ' from _ApproverdBySingature.
                    WOMailMessage.Body = "VOYAGER message - do not respond." + vbLf + vbLf +
                                         "Work Order no: " + Me._WorkOrderNumber + " - " + Me._WorkOrderTitle + vbLf +
                                         "approved by " + Me._ApproverdBySingature + " - forwarded to realization." + vbLf + vbLf +
                                         "See enclosed file."

                        ' ****************************************************************************************************
                        ' Report :: Printout
                        ' ****************************************************************************************************
                        Dim parWOWorkOrder As New clsWOWorkOrderHeader(Me.Vessel, Me._ItemStamp, True, False)     ' Read item
                        ' The printout is built from a clsWOWorkOrderHeader constructed from
                        ' Vessel and this stamp, plus a clsWOWorkOrderItem looked up by work order
                        ' number, rather than from this object's own fields.
                        Dim parWOwork As New clsWOWorkOrderItem(Me._WorkOrderNumber, Me.Vessel, False)
                        ' The file name is the work order number plus ".pdf", for example
                        ' "17.pdf". It is appended directly to entry 5 of VesselPathCollection, so
                        ' that path must end with a directory separator.
                        WOWorkOrderPrintoutFileName = Me._WorkOrderNumber + ".pdf"
                        Dim WOReportPrintout As New repWorkOrderPrintout(parWOWorkOrder, parWOwork, Me.Vessel,
                                                                                     frmZALVINIA.ZALVINIA.StatusSystem)
                        WOReportPrintout.CreateDocument()
                        ' The PDF is written to disk first, then attached from there. Two work
                        ' orders with the same number therefore share one file name in that
                        ' folder.
                        WOReportPrintout.ExportToPdf(Me.Vessel.VesselPaths.VesselPathCollection(5).Path +
                                                     WOWorkOrderPrintoutFileName)
 
                        ' If the export left no file, the mail still goes out, with a note in the
                        ' body instead of an attachment.
                        If System.IO.File.Exists(Me.Vessel.VesselPaths.VesselPathCollection(5).Path +
                                                        WOWorkOrderPrintoutFileName) Then
                            Dim attachment As New Mail.Attachment(Me.Vessel.VesselPaths.VesselPathCollection(5).Path +
                                                                  WOWorkOrderPrintoutFileName)
                            ' The Attachment holds the file open. Disposing WOMailMessage in the
                            ' Finally below also disposes its attachments, which releases the
                            ' file.
                            WOMailMessage.Attachments.Add(attachment)
                        Else
                            WOMailMessage.Body = WOMailMessage.Body + vbLf + "Enclosed file not found"
                        End If

                        Try
                            ' Finally runs before either Return completes, so the message and
                            ' client are disposed whether the send succeeds or fails.
                            smtp.Send(WOMailMessage)
                            Return 0
                        Catch ex As Exception
                            Return -3
                        Finally
                            WOMailMessage.Dispose()
                            smtp.Dispose()
                        End Try
                Else
                    ' The contact exists but has no e-mail address, so nothing is built or sent.
                    Return -2
                End If
            Else
                Return -1
            End If

        Catch Exception As Exception
            ' Any exception outside the inner send block lands here and turns Outcome from 0 into
            ' 1. Unlike the update methods, it shows no message box.
            Outcome = Outcome + 1
        End Try

        ' Reached only through the outer Catch; every other path has already returned.
        Return Outcome

    End Function

    ''' <summary>
    ''' Same flow and return codes as SendMailApproved, for the monit notice. It quotes
    ''' MonitBySignature instead of the approver, adds the stored work description to the body, and
    ''' sets UTF-8 encoding for the subject and body.
    ''' </summary>
    Public Function SendMailMonit() As Integer

        Dim Outcome As Integer = 0
        Dim WOWorkOrderPrintoutFileName As String = ""
        Try
            If Me._TechnicalManagerItemStamp <> "" Then
                ' Reloaded from the stamp, as in SendMailApproved, so the latest contact e-mail is
                ' used.
                Me.TechnicalManager = New clsMAAddress(Me._TechnicalManagerItemStamp, Me._ConnectionString, False)
                If Me.TechnicalManager.ContactEmail <> "" Then

                    ' Same STARTTLS-on-port-25 setup as the approval mail; a failed handshake or
                    ' login shows up as -3 from the Send block.
                    Dim smtp As New Mail.SmtpClient(Me.Vessel.VoyagerSMTPServer, 25)
                    smtp.Credentials = New Net.NetworkCredential(Me.Vessel.VoyagerMailLogin,
                                                                 Me.Vessel.VoyagerMailPassword)
                    smtp.EnableSsl = True

                    Dim adrFrom As New Mail.MailAddress(Me.TechnicalManager.ContactEmail)
                    Dim WOMailMessage As New Mail.MailMessage

                    WOMailMessage.From = New Mail.MailAddress(Me.Vessel.VoyagerMailAddress)
                    WOMailMessage.To.Add(adrFrom)
                    WOMailMessage.IsBodyHtml = False
                    ' UTF-8 keeps non-ASCII characters in the title and work description intact in
                    ' the subject header and body.
                    WOMailMessage.SubjectEncoding = System.Text.Encoding.UTF8
                    WOMailMessage.BodyEncoding = System.Text.Encoding.UTF8
                    ' With VesselName "Alpha", number "17" and title "Pump overhaul", the subject
                    ' reads "Alpha - Work Order no: 17 - Pump overhaul (monit !)".
                    WOMailMessage.Subject = Me.Vessel.VesselName + " - Work Order no: " + Me._WorkOrderNumber + " - " +
                                            Me._WorkOrderTitle + " (monit !)"
                    WOMailMessage.Body = "VOYAGER message - do not respond." + vbLf + vbLf +
                                         "Work Order no: " + Me._WorkOrderNumber + " - " + Me._WorkOrderTitle + vbLf +
                                         "monited by " + Me._MonitBySignature + " - realization required." + vbLf

                    ' The body grows in steps: header lines, then a "Work Order description:"
                    ' heading, then the raw _WorkDescription text as stored, with any line breaks
                    ' it contains kept.
                    WOMailMessage.Body = WOMailMessage.Body + vbLf + "Work Order description:" + vbLf
                    WOMailMessage.Body = WOMailMessage.Body + Me._WorkDescription

                    WOMailMessage.Body = WOMailMessage.Body + vbLf + vbLf + "See enclosed file " +
                                         "for order details."

                    ' ****************************************************************************************************
                    ' Report :: Printout
                    ' ****************************************************************************************************
                    Dim parWOWorkOrder As New clsWOWorkOrderHeader(Me.Vessel, Me._ItemStamp, True, False)     ' Read item
                    ' As in the approval mail, the report takes its data from objects built by
                    ' stamp and number, not from this object's fields.
                    Dim parWOwork As New clsWOWorkOrderItem(Me._WorkOrderNumber, Me.Vessel, False)
                    WOWorkOrderPrintoutFileName = Me._WorkOrderNumber + ".pdf"
                    Dim WOReportPrintout As New repWorkOrderPrintout(parWOWorkOrder, parWOwork, Me.Vessel,
                                                                     frmZALVINIA.ZALVINIA.StatusSystem)
                    WOReportPrintout.CreateDocument()
                    ' Export goes to entry 5 of VesselPathCollection plus "<number>.pdf", so it
                    ' overwrites or shares the file the approval mail uses for the same number.
                    WOReportPrintout.ExportToPdf(Me.Vessel.VesselPaths.VesselPathCollection(5).Path +
                                                 WOWorkOrderPrintoutFileName)

                    ' A missing file adds "Enclosed file not found" to the body instead of
                    ' aborting the mail.
                    If System.IO.File.Exists(Me.Vessel.VesselPaths.VesselPathCollection(5).Path +
                                             WOWorkOrderPrintoutFileName) Then
                        Dim attachment As New Mail.Attachment(Me.Vessel.VesselPaths.VesselPathCollection(5).Path +
                                                              WOWorkOrderPrintoutFileName)
                        WOMailMessage.Attachments.Add(attachment)
                    Else
                        WOMailMessage.Body = WOMailMessage.Body + vbLf + "Enclosed file not found"
                    End If

                    ' The inner Try separates send failures (-3) from earlier failures, which
                    ' reach the outer Catch and return 1.
                    Try
                        smtp.Send(WOMailMessage)
                        Return 0
                    Catch ex As Exception
                        Return -3
                    Finally
                        WOMailMessage.Dispose()
                        smtp.Dispose()
                    End Try
                Else
                    Return -2
                End If
            Else
                Return -1
            End If

        Catch Exception As Exception
            ' Exceptions while building the address, report or PDF end here, and the method
            ' returns 1.
            Outcome = Outcome + 1
        End Try

        Return Outcome

    End Function

#Region " IDisposable Support "

    ''' <summary>
    ''' Set once the first Dispose call completes, so repeated calls do nothing more.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Neither branch releases anything; the method only records that Dispose has run.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Public entry of the dispose pattern. SuppressFinalize stops the runtime from queueing this
    ''' object for finalization.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
