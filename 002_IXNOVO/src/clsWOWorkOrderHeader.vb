' Holds one work-order header row of the WOHeaders table and moves it between SQL Server and the
' screens that edit it. Constructors either build a fresh order from defaults and the logged-in
' user, or read an existing row by number or by item stamp; when no row matches they fall back to
' a new order with a new stamp. Save methods first confirm by item stamp that the row exists, then
' write it, then pass the stamp to clsExportLogger and usually to clsMALogItemItem. Rescheduled
' dates, due status, address cards and the component tree are recomputed in memory rather than
' read from the row.
Option Strict On
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Every save, state change and log call finds its row by _ItemStamp, not by the work order number.
''' The stamp read or generated by a constructor must therefore stay unchanged until the object is
''' saved. The work order number is a readable key built from department, vessel number, year, a
''' running count and a department letter. SetWorkOrderNumber or procSetWorkOrderNumber can rebuild
''' it.
''' </summary>
Public Class clsWOWorkOrderHeader
    Implements IDisposable

    ''' <summary>
    ''' These are auto-implemented properties, so VB creates a private backing field with a leading
    ''' underscore for each. The constructors and methods below write those fields directly, which
    ''' is why names such as _IsDeleted compile without visible declarations. ItemStamp holds the
    ''' GUID text that keys every SELECT and UPDATE on WOHeaders.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' Soft-delete flag. UpdateDelete sets only this column, and none of the SELECT statements in
    ''' this class filter on it, so a deleted row can still be loaded by number or by stamp.
    ''' </summary>
    Public Property IsDeleted As Boolean
    Public Property IsUrgent As Boolean
    ''' <summary>
    ''' Written to the table only by SetAsReaded, which checks the department rule first. UpdateEdit
    ''' does not include this column, so setting the property and saving leaves the stored value
    ''' unchanged.
    ''' </summary>
    Public Property IsReaded As Boolean
    ''' <summary>
    ''' Written together with ReadedByTechnicalManagerSingature by SetAsReadedTechnicalManager,
    ''' which refuses a second call once this is True and returns -6.
    ''' </summary>
    Public Property IsReadedTechnicalManager As Boolean
    Public Property IsTechnicalDataEnclosed As Boolean
    ''' <summary>
    ''' Derived from ComponentNumber by SetIsPart: True only when the number contains a hyphen. It
    ''' is not among the inserted or updated columns.
    ''' </summary>
    Public Property IsPart As Boolean
    ''' <summary>
    ''' After creation, only SetApproved and SetNotApproved write this column. UpdateNew inserts it,
    ''' but UpdateEdit leaves it unchanged.
    ''' </summary>
    Public Property IsApproved As Boolean
    ''' <summary>
    ''' Running number of the order within one vessel and one two-digit year. funSetWorkOrderCount
    ''' supplies it as the stored maximum plus one, and it is embedded in WorkOrderNumber.
    ''' </summary>
    Public Property Count As Integer
    Public Property Language As String
    ''' <summary>
    ''' Readable key for the order. Constructors may regenerate it, and UpdateNew rebuilds its count
    ''' part just before inserting, so the value shown before the first save can differ from the one
    ''' stored.
    ''' </summary>
    Public Property WorkOrderNumber As String
    Public Property WorkOrderTitle As String
    ''' <summary>
    ''' Job references joined by '#'. GetWorkOrderJobSourceList passes this text to
    ''' modCom.ParseStringToArray, and IsJobSource searches it as plain text.
    ''' </summary>
    Public Property WorkOrderJobSource As String
    Public Property WorkType As String
    Public Property WorkOrderGroupTitle As String
    ''' <summary>
    ''' The shown branches handle "Ship" and "Office". The value chooses the default
    ''' GeneralDepartment, the two-letter prefix of the number and which departments SetAsReaded
    ''' accepts.
    ''' </summary>
    Public Property CompanyDepartment As String
    Public Property GeneralDepartment As String
    ''' <summary>
    ''' Component reference such as "1.2.3" or "12-4". A hyphen marks a part (see SetIsPart), and
    ''' funGetComponentTree looks up each prefix cut at a '.' or '-'.
    ''' </summary>
    Public Property ComponentNumber As String
    ''' <summary>
    ''' Multi-line text built by funGetComponentTree from ComponentsTree, one "number - title" line
    ''' per component. It is empty on the lightweight load paths.
    ''' </summary>
    Public Property ComponentTree As String
    Public Property ContractorType As String
    ''' <summary>
    ''' Signature of the user who created the order. New orders take it from
    ''' frmZALVINIA.ZALVINIA.User; loaded orders read it from WOH_CreatedBySingature.
    ''' </summary>
    Public Property CreatedBySingature As String

    ''' <summary>
    ''' Backing field with its own spelling. All methods in this class read and write this field, so
    ''' the ApprovedBySignature property exposes exactly what they store.
    ''' </summary>
    Private _ApproverdBySingature As String
    ''' <summary>
    ''' Plain pass-through to _ApproverdBySingature with no checks. UpdateNew inserts it and
    ''' SetApproved and SetNotApproved write it, but UpdateEdit does not.
    ''' </summary>
    Public Property ApprovedBySignature As String
        Get
            Return _ApproverdBySingature
        End Get
        Set(value As String)
            _ApproverdBySingature = value
        End Set
    End Property

    Public Property ReadedByTechnicalManagerSingature As String
    Public Property DateIssue As Date
    ''' <summary>
    ''' The due window as planned. The working window is DateDueBeginRescheduled to
    ''' DateDueEndRescheduled, each equal to its planned date plus the ReschedulingBegin or
    ''' ReschedulingEnd day offset.
    ''' </summary>
    Public Property DateDueBegin As Date
    Public Property DateDueEnd As Date
    Public Property DateDueBeginRescheduled As Date
    Public Property DateDueEndRescheduled As Date
    ''' <summary>
    ''' Whole days from the rescheduled begin to the rescheduled end. For a begin on day 10 and an
    ''' end on day 22 of the same month it is 12. It is recomputed on every load, never stored.
    ''' </summary>
    Public Property DateRange As Integer
    ''' <summary>
    ''' Day offsets added to the planned dates. The offsets are stored; the shifted dates are
    ''' derived from them whenever a row is loaded or RefreshReshedulingData runs. A negative offset
    ''' moves the date earlier.
    ''' </summary>
    Public Property ReschedulingBegin As Integer
    Public Property ReschedulingEnd As Integer
    Public Property ReschedulingReason As String
    ''' <summary>
    ''' "New" for an order not yet inserted. UpdateNew switches it to "Edit" after binding its
    ''' parameters.
    ''' </summary>
    Public Property StatusNewEdit As String
    Public Property StatusGeneral As String
    Public Property StatusCompletion As String
    ''' <summary>
    ''' Holds "Planned", "Delay", "In window" or an empty string, produced by funSetStatusDue from
    ''' today's date. This class neither reads nor writes it in WOHeaders.
    ''' </summary>
    Public Property StatusDue As String
    Public Property WorkDescription As String
    Public Property Remarks As String
    Public Property Notes As String
    Public Property Incharged As String
    ''' <summary>
    ''' Each ItemStamp points at an address row and is the value that gets stored. The matching Card
    ''' is display text built by funGetAddressCard, and the Contractor, TechnicalManager and
    ''' Manufacturer objects are loaded from the same stamps.
    ''' </summary>
    Public Property ContractorItemStamp As String
    Public Property ContractorCard As String
    Public Property TechnicalManagerItemStamp As String
    Public Property TechnicalManagerCard As String
    Public Property ManufacturerItemStamp As String
    Public Property ManufacturerCard As String
    ''' <summary>
    ''' Stored and loaded as a whole number; no range check is applied in this class.
    ''' </summary>
    Public Property PercentCompleted As Integer
    ''' <summary>
    ''' Drawings joined by '#'. The load paths that fetch addresses split it into DrawingsList; the
    ''' other paths leave DrawingsList empty.
    ''' </summary>
    Public Property Drawings As String
    Public Property TechnicalDescriptionComponentItemStamp As String
    ''' <summary>
    ''' SetMonit sets this flag and SetNotMonit clears it; both also set DateMonit to today.
    ''' </summary>
    Public Property IsMonit As Boolean
    Public Property DateMonit As Date
    Public Property MonitBySignature As String
    ''' <summary>
    ''' Database that holds WOHeaders, MAComponents and the address rows, copied from the vessel.
    ''' With an empty value every database method returns -4 or skips its query.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Used only by SetWorkOrderNumber, to read the department letter from MAGeneralDepartments.
    ''' </summary>
    Public Property VesselsConnectionString As String

    ''' <summary>
    ''' Supplies both connection strings, the VesselNo used for numbering and counting, and the
    ''' language passed to each clsMAComponent.
    ''' </summary>
    Public Vessel As clsVessel
    ''' <summary>
    ''' Address objects loaded from the three item stamps. UpdateEdit decides what to log by
    ''' comparing TechnicalManager.ContactPerson and Contractor.VOYAddressNumber with the stored
    ''' order. After a stamp changes, these objects need reloading (RefreshCards) for the change to
    ''' be logged.
    ''' </summary>
    Public Contractor As clsMAAddress
    Public TechnicalManager As clsMAAddress
    Public Manufacturer As clsMAAddress
    ''' <summary>
    ''' Drawings split from _Drawings on the full load paths; otherwise a new empty list.
    ''' </summary>
    Public DrawingsList As ArrayList
    ''' <summary>
    ''' Unassigned until GetWorkOrderJobSourceList runs with a non-empty job source.
    ''' </summary>
    Public WorkOrderJobSourceList As ArrayList
    ''' <summary>
    ''' Components on the path to ComponentNumber, keyed by the component number left-padded to a
    ''' common width of 50 characters. funGetComponentTree clears and refills it.
    ''' </summary>
    Public ComponentsTree As New SortedList(Of String, clsMAComponent)

    ''' <summary>
    ''' Builds a blank new order in the given language, with no component and no due status. The
    ''' count is read from the database, but SetWorkOrderNumber is not called, so WorkOrderNumber
    ''' stays empty until a caller sets it. UpdateNew's procSetWorkOrderNumber slices that number at
    ''' fixed positions, so it must be filled before saving.
    ''' </summary>
    Public Sub New(WorkOrderLanguage As String, ByRef relVessel As clsVessel)
        Vessel = relVessel
        ' A fresh GUID for each new object is the row key that every later update uses.
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = Vessel.DatabaseConnectionString
        _VesselsConnectionString = Vessel.VesselsConnectionString

        _IsDeleted = False
        _IsUrgent = False
        _IsReaded = False
        _IsReadedTechnicalManager = False
        _IsTechnicalDataEnclosed = False
        'General Data
        _IsApproved = False
        ' Needs Vessel and _ConnectionString to be set above, because funSetWorkOrderCount reads
        ' both. With an empty connection string the count is 1.
        _Count = funSetWorkOrderCount()
        _Language = WorkOrderLanguage
        _WorkOrderNumber = ""
        _WorkOrderTitle = ""
        _WorkOrderJobSource = ""
        _WorkType = ""
        _WorkOrderGroupTitle = ""
        _CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
        ' Only "Ship" and "Office" are handled; any other DBSystem value leaves _GeneralDepartment
        ' at Nothing.
        Select Case _CompanyDepartment
            Case "Ship"
                _GeneralDepartment = frmZALVINIA.ZALVINIA.User.Department
            Case "Office"
                _GeneralDepartment = ""
        End Select
        _ComponentNumber = ""
        _IsPart = False
        _ComponentTree = ""
        ' New orders start with contractor type "Service" and the creator's signature. The
        ' approval and technical-manager signatures start empty.
        _ContractorType = "Service" '--> Service
        _CreatedBySingature = frmZALVINIA.ZALVINIA.User.UserSignature
        _ApproverdBySingature = "" '--> Approver
        _ReadedByTechnicalManagerSingature = "" '--> Readed by Technical Manager
        ' All dates start at Date.Today, which carries a midnight time, so date comparisons in
        ' funSetStatusDue work on whole days.
        _DateIssue = Date.Today '--> Issue date
        _DateDueBegin = Date.Today '--> Begin
        _DateDueEnd = Date.Today '--> end
        _ReschedulingBegin = 0 '--> Reschedule begin
        _ReschedulingEnd = 0 '--> Reschedule end
        _ReschedulingReason = "" '--> Reason
        ' With both offsets zero the rescheduled dates equal the planned ones, so _DateRange is 0
        ' for a new order.
        _DateDueBeginRescheduled = _DateDueBegin.AddDays(_ReschedulingBegin)
        _DateDueEndRescheduled = _DateDueEnd.AddDays(_ReschedulingEnd)
        _DateRange = CInt(DateDiff(DateInterval.Day, _DateDueBeginRescheduled, _DateDueEndRescheduled))
        ' Other methods compare against these status strings. UpdateEdit logs only moves to
        ' "Canceled", "Filed" or "Completed", and SendWorkOrder logs only the step from "Project"
        ' to "Sent".
        _StatusNewEdit = "New"
        _StatusGeneral = "Project"
        _StatusCompletion = "Not completed"
        ' Left empty here rather than computed. The other constructors call funSetStatusDue, which
        ' with begin and end both today would also return an empty string.
        _StatusDue = ""
        _WorkDescription = "" '--> Work description
        _Remarks = "" '--> Remarks
        _Notes = "" '--> Notes 
        ' The in-charge text defaults to the logged-in user's position.
        _Incharged = frmZALVINIA.ZALVINIA.User.Position '--> Incharged person
        _ContractorItemStamp = ""
        _TechnicalManagerItemStamp = ""
        _ManufacturerItemStamp = ""
        _PercentCompleted = 0
        _Drawings = ""
        _TechnicalDescriptionComponentItemStamp = ""
        _IsMonit = False
        _DateMonit = Date.Today
        _MonitBySignature = ""


        ' The address objects get only the connection string, and the cards are empty because no
        ' address stamps exist yet.
        Contractor = New clsMAAddress(_ConnectionString, False)
        TechnicalManager = New clsMAAddress(_ConnectionString, False)
        Manufacturer = New clsMAAddress(_ConnectionString, False)
        DrawingsList = New ArrayList
        _ContractorCard = ""
        _TechnicalManagerCard = ""
        _ManufacturerCard = ""
    End Sub

    ''' <summary>
    ''' Builds a new order tied to a component. It stores the component number, derives IsPart and
    ''' the component tree, computes the due status and generates a full work order number.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, NumberComponent As String, WorkOrderLanguage As String, Optional IsFromExport As Boolean = False)
        Vessel = relVessel
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = Vessel.DatabaseConnectionString
        _VesselsConnectionString = Vessel.VesselsConnectionString

        _IsDeleted = False
        _IsUrgent = False
        _IsReaded = False
        _IsReadedTechnicalManager = False
        _IsTechnicalDataEnclosed = False
        'General Data
        _IsApproved = False
        ' This count is read here and read again by SetWorkOrderNumber below; the second read
        ' replaces it.
        _Count = funSetWorkOrderCount()
        _Language = WorkOrderLanguage
        _WorkOrderNumber = ""
        _WorkOrderTitle = ""
        _WorkOrderJobSource = ""
        _WorkType = ""
        _WorkOrderGroupTitle = ""
        _CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
        Select Case _CompanyDepartment
            Case "Ship"
                _GeneralDepartment = frmZALVINIA.ZALVINIA.User.Department
            Case "Office"
                _GeneralDepartment = ""
        End Select
        ' Order matters here. SetIsPart and funGetComponentTree read _ComponentNumber, and
        ' funGetComponentTree picks titles by _Language, which is assigned above.
        _ComponentNumber = NumberComponent
        SetIsPart()
        _ComponentTree = funGetComponentTree()
        _ContractorType = "Service" '--> Service
        _CreatedBySingature = frmZALVINIA.ZALVINIA.User.UserSignature
        _ApproverdBySingature = "" '--> Approver
        _ReadedByTechnicalManagerSingature = "" '--> Readed by Technical Manager
        _DateIssue = Date.Today '--> Issue date
        _DateDueBegin = Date.Today '--> Begin
        _DateDueEnd = Date.Today '--> end
        _ReschedulingBegin = 0 '--> Reschedule begin
        _ReschedulingEnd = 0 '--> Reschedule end
        _ReschedulingReason = "" '--> Reason 
        _DateDueBeginRescheduled = _DateDueBegin.AddDays(_ReschedulingBegin)
        _DateDueEndRescheduled = _DateDueEnd.AddDays(_ReschedulingEnd)
        _DateRange = CInt(DateDiff(DateInterval.Day, _DateDueBeginRescheduled, _DateDueEndRescheduled))
        _StatusNewEdit = "New"
        _StatusGeneral = "Project"
        _StatusCompletion = "Not completed"
        ' Computed from today. With both dates today, neither "before begin" nor "after end"
        ' holds, and today is not before end, so the status is empty.
        _StatusDue = funSetStatusDue(_DateDueBeginRescheduled, _DateDueEndRescheduled)
        _WorkDescription = "" '--> Work description
        _Remarks = "" '--> Remarks
        _Notes = "" '--> Notes 
        _Incharged = frmZALVINIA.ZALVINIA.User.Position '--> Incharged person
        _ContractorItemStamp = ""
        _TechnicalManagerItemStamp = ""
        _ManufacturerItemStamp = ""
        _PercentCompleted = 0
        _Drawings = ""
        _TechnicalDescriptionComponentItemStamp = ""
        _IsMonit = False
        _DateMonit = Date.Today
        _MonitBySignature = ""

        ' False asks for a new count. The number combines the department prefix, vessel number,
        ' two-digit year, count and the department letter looked up for _GeneralDepartment.
        SetWorkOrderNumber(_CompanyDepartment, _GeneralDepartment, False)

        Contractor = New clsMAAddress(_ConnectionString, False)
        TechnicalManager = New clsMAAddress(_ConnectionString, False)
        Manufacturer = New clsMAAddress(_ConnectionString, False)
        DrawingsList = New ArrayList
        ' The stamps are still empty here. A card is built only if the address loaded for a stamp
        ' has a VOYAddressNumber.
        _ContractorCard = funGetAddressCard(_ContractorItemStamp)
        _TechnicalManagerCard = funGetAddressCard(_TechnicalManagerItemStamp)
        _ManufacturerCard = funGetAddressCard(_ManufacturerItemStamp)
    End Sub


    ''' <summary>
    ''' Loads the row whose WOH_WorkOrderNumber equals the given number. If the number is empty or
    ''' no row matches, it builds a new order instead: new stamp, "Polish" language and a freshly
    ''' generated number. A caller can detect this by comparing WorkOrderNumber with the requested
    ''' number. UploadAddressesData chooses whether the address objects, cards, component tree and
    ''' drawings list are loaded, at the cost of further queries.
    ''' </summary>
    Public Sub New(relWorkOrderNumber As String, ByRef relVessel As clsVessel, Optional UploadAddressesData As Boolean = True, Optional IsFromExport As Boolean = False)
        Vessel = relVessel
        _ConnectionString = Vessel.DatabaseConnectionString
        _VesselsConnectionString = Vessel.VesselsConnectionString

        'WorkOrderNumber
        _WorkOrderNumber = relWorkOrderNumber
        ' An empty number skips the database read and goes straight to the new-order defaults in
        ' the outer Else.
        If _WorkOrderNumber <> "" Then
            ' If the number is set but the connection string is empty, only the vessel, connection
            ' strings, number and ComponentsTree are set. All other fields, including the address
            ' objects, keep their type defaults.
            If _ConnectionString <> "" Then
                Dim connection As New SqlConnection(_ConnectionString)
                ' Parameterised query. If several rows share the number, only the first row read
                ' is used.
                Dim sqlQuery As String = "SELECT * FROM WOHeaders WHERE WOH_WorkOrderNumber=@WOH_WorkOrderNumber"
                Dim command As New SqlCommand(sqlQuery, connection)
                command.Parameters.AddWithValue("@WOH_WorkOrderNumber", _WorkOrderNumber)
                ' From here on, any exception is shown in a message box, and the constructor
                ' finishes with whatever fields were assigned before the failure.
                Try
                    connection.Open()
                    Dim reader As SqlDataReader = command.ExecuteReader
                    'If reader has any row printout vlaues
                    If reader.Read Then
                        'ItemStamp
                        If reader("WOH_ItemStamp") Is DBNull.Value Then
                            ' Each column is tested for DBNull first, because CBool or CDate on
                            ' DBNull would throw and ToString would not give the chosen default. A
                            ' null stamp becomes an empty string, so later stamp-based updates
                            ' search for ''.
                            _ItemStamp = ""
                        Else
                            _ItemStamp = reader("WOH_ItemStamp").ToString
                        End If
                        'IsDeleted
                        If reader("WOH_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' CBool converts the bit value that SQL Server returns as a Boolean.
                            ' Any other non-null type that cannot convert would throw and end the
                            ' load in the Catch.
                            _IsDeleted = CBool(reader("WOH_IsDeleted"))
                        End If
                        'IsUrgent
                        If reader("WOH_IsUrgent") Is DBNull.Value Then
                            _IsUrgent = False
                        Else
                            _IsUrgent = CBool(reader("WOH_IsUrgent"))
                        End If
                        'IsReaded
                        If reader("WOH_IsReaded") Is DBNull.Value Then
                            _IsReaded = False
                        Else
                            _IsReaded = CBool(reader("WOH_IsReaded"))
                        End If
                        'IsReadedTechnicalManager
                        If reader("WOH_IsReadedTechnicalManager") Is DBNull.Value Then
                            _IsReadedTechnicalManager = False
                        Else
                            _IsReadedTechnicalManager = CBool(reader("WOH_IsReadedTechnicalManager"))
                        End If
                        'IsTechnicalDataEnclosed
                        If reader("WOH_IsTechnicalDataEnclosed") Is DBNull.Value Then
                            _IsTechnicalDataEnclosed = False
                        Else
                            _IsTechnicalDataEnclosed = CBool(reader("WOH_IsTechnicalDataEnclosed"))
                        End If
                        'isApproved
                        If reader("WOH_IsApproved") Is DBNull.Value Then
                            _IsApproved = False
                        Else
                            _IsApproved = CBool(reader("WOH_IsApproved"))
                        End If
                        'Count
                        If reader("WOH_Count") Is DBNull.Value Then
                            _Count = 0
                        Else
                            ' The stored count is kept as read; loading an existing order never
                            ' asks funSetWorkOrderCount for a new one in this branch.
                            _Count = CInt(reader("WOH_Count"))
                        End If
                        'Language
                        If reader("WOH_Language") Is DBNull.Value Then
                            ' A missing language falls back to "Polish", the same default the
                            ' not-found branch uses. funGetComponentTree produces titles only for
                            ' "Polish" and "English".
                            _Language = "Polish"
                        Else
                            _Language = reader("WOH_Language").ToString
                        End If
                        'WorkOrderTitle
                        If reader("WOH_WorkOrderTitle") Is DBNull.Value Then
                            _WorkOrderTitle = ""
                        Else
                            _WorkOrderTitle = reader("WOH_WorkOrderTitle").ToString
                        End If
                        'WorkOrderJobSource
                        If reader("WOH_WorkOrderJobSource") Is DBNull.Value Then
                            _WorkOrderJobSource = ""
                        Else
                            _WorkOrderJobSource = reader("WOH_WorkOrderJobSource").ToString
                        End If
                        'WorkType
                        If reader("WOH_WorkType") Is DBNull.Value Then
                            _WorkType = ""
                        Else
                            _WorkType = reader("WOH_WorkType").ToString
                        End If
                        'WorkOrderGroupTitle
                        If reader("WOH_WorkOrderGroupTitle") Is DBNull.Value Then
                            _WorkOrderGroupTitle = ""
                        Else
                            _WorkOrderGroupTitle = reader("WOH_WorkOrderGroupTitle").ToString
                        End If
                        'CompanyDepartment
                        If reader("WOH_CompanyDepartment") Is DBNull.Value Then
                            ' Missing department values fall back to the current system and user,
                            ' as for a new order.
                            _CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
                        Else
                            _CompanyDepartment = reader("WOH_CompanyDepartment").ToString
                        End If
                        'Department
                        If reader("WOH_GeneralDepartment") Is DBNull.Value Then
                            Select Case _CompanyDepartment
                                Case "Ship"
                                    _GeneralDepartment = frmZALVINIA.ZALVINIA.User.Department
                                Case "Office"
                                    _GeneralDepartment = ""
                            End Select
                        Else
                            ' A stored department is taken as is, even when it is empty text
                            ' rather than NULL; only NULL falls back to the user's department.
                            _GeneralDepartment = reader("WOH_GeneralDepartment").ToString
                        End If
                        'ComponentNumber
                        If reader("WOH_ComponentNumber") Is DBNull.Value Then
                            _ComponentNumber = ""
                        Else
                            ' The component number is read here, before SetIsPart and
                            ' funGetComponentTree run further down, since both depend on it.
                            _ComponentNumber = reader("WOH_ComponentNumber").ToString
                        End If
                        'ContractorType
                        If reader("WOH_ContractorType") Is DBNull.Value Then
                            _ContractorType = "Service" '--> Service
                        Else
                            _ContractorType = reader("WOH_ContractorType").ToString
                        End If
                        'CreatedBySingature
                        If reader("WOH_CreatedBySingature") Is DBNull.Value Then
                            _CreatedBySingature = ""
                        Else
                            _CreatedBySingature = reader("WOH_CreatedBySingature").ToString
                        End If
                        'ApproverdBySingature
                        If reader("WOH_ApprovedBySingature") Is DBNull.Value Then
                            _ApproverdBySingature = "" '--> Approver
                        Else
                            _ApproverdBySingature = reader("WOH_ApprovedBySingature").ToString
                        End If
                        'ReadedByTechnicalManagerSingature
                        If reader("WOH_ReadedByTechnicalManagerSingature") Is DBNull.Value Then
                            _ReadedByTechnicalManagerSingature = "" '--> Readed by Technical Manager
                        Else
                            _ReadedByTechnicalManagerSingature = reader("WOH_ReadedByTechnicalManagerSingature").ToString
                        End If
                        'DateIssue
                        If reader("WOH_DateIssue") Is DBNull.Value Then
                            _DateIssue = Date.Today '--> Issue date
                        Else
                            ' CDate keeps any time of day stored in the column. funSetStatusDue
                            ' compares against Date.Today at midnight, so a stored time can change
                            ' the result on the boundary day.
                            _DateIssue = CDate(reader("WOH_DateIssue"))
                        End If
                        'DateDueBegin
                        If reader("WOH_DateDueBegin") Is DBNull.Value Then
                            _DateDueBegin = Date.Today '--> Begin
                        Else
                            _DateDueBegin = CDate(reader("WOH_DateDueBegin"))
                        End If
                        'DateDueEnd
                        If reader("WOH_DateDueEnd") Is DBNull.Value Then
                            _DateDueEnd = Date.Today '--> end
                        Else
                            _DateDueEnd = CDate(reader("WOH_DateDueEnd"))
                        End If
                        'ReschedulingBegin
                        If reader("WOH_ReschedulingBegin") Is DBNull.Value Then
                            _ReschedulingBegin = 0 '--> Reschedule begin
                        Else
                            ' Offsets are stored as whole days; a positive value moves the date
                            ' later, a negative one earlier.
                            _ReschedulingBegin = CInt(reader("WOH_ReschedulingBegin"))
                        End If
                        'ReschedulingEnd
                        If reader("WOH_ReschedulingEnd") Is DBNull.Value Then
                            _ReschedulingEnd = 0 '--> Reschedule end
                        Else
                            _ReschedulingEnd = CInt(reader("WOH_ReschedulingEnd"))
                        End If
                        'ReschedulingReason
                        If reader("WOH_ReschedulingReason") Is DBNull.Value Then
                            _ReschedulingReason = "" '--> Reason 
                        Else
                            _ReschedulingReason = reader("WOH_ReschedulingReason").ToString
                        End If
                        'DateDueBeginRescheduled
                        _DateDueBeginRescheduled = _DateDueBegin.AddDays(_ReschedulingBegin)
                        'DateDueEndRescheduled
                        _DateDueEndRescheduled = _DateDueEnd.AddDays(_ReschedulingEnd)
                        ' Derived, not read: the shifted dates and the range are recomputed from
                        ' the stored dates and offsets. Example: begin on day 5 with offset 2
                        ' gives day 7, and end on day 15 with offset 1 gives day 16, so _DateRange
                        ' is 9.
                        _DateRange = CInt(DateDiff(DateInterval.Day, _DateDueBeginRescheduled, _DateDueEndRescheduled))
                        'StatusNewEdit
                        If reader("WOH_StatusNewEdit") Is DBNull.Value Then
                            ' A null status becomes empty here, unlike the new-order defaults
                            ' "New", "Project" and "Not completed".
                            _StatusNewEdit = ""
                        Else
                            _StatusNewEdit = reader("WOH_StatusNewEdit").ToString
                        End If
                        'StatusGeneral
                        If reader("WOH_StatusGeneral") Is DBNull.Value Then
                            _StatusGeneral = ""
                        Else
                            _StatusGeneral = reader("WOH_StatusGeneral").ToString
                        End If
                        'StatusCompletion
                        If reader("WOH_StatusCompletion") Is DBNull.Value Then
                            _StatusCompletion = ""
                        Else
                            _StatusCompletion = reader("WOH_StatusCompletion").ToString
                        End If
                        'StatusDue
                        _StatusDue = funSetStatusDue(_DateDueBeginRescheduled, _DateDueEndRescheduled)
                        'WorkDescription
                        If reader("WOH_WorkDescription") Is DBNull.Value Then
                            _WorkDescription = ""
                        Else
                            _WorkDescription = reader("WOH_WorkDescription").ToString
                        End If
                        'Remarks
                        If reader("WOH_Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = reader("WOH_Remarks").ToString
                        End If
                        'Notes
                        If reader("WOH_Notes") Is DBNull.Value Then
                            _Notes = "" '--> Notes 
                        Else
                            _Notes = reader("WOH_Notes").ToString
                        End If
                        'Incharged
                        If reader("WOH_Incharged") Is DBNull.Value Then
                            _Incharged = "" '--> Incharged person
                        Else
                            ' A null in-charge value becomes empty, not the current user's
                            ' position used for new orders.
                            _Incharged = reader("WOH_Incharged").ToString
                        End If
                        'ContractorItemStamp
                        If reader("WOH_ContractorItemStamp") Is DBNull.Value Then
                            _ContractorItemStamp = ""
                        Else
                            ' Only the address stamps are stored; the card texts are rebuilt from
                            ' them below.
                            _ContractorItemStamp = reader("WOH_ContractorItemStamp").ToString
                        End If
                        'TechnicalManagerItemStamp
                        If reader("WOH_TechnicalManagerItemStamp") Is DBNull.Value Then
                            _TechnicalManagerItemStamp = ""
                        Else
                            _TechnicalManagerItemStamp = reader("WOH_TechnicalManagerItemStamp").ToString
                        End If
                        'ManufacturerItemStamp
                        If reader("WOH_ManufacturerItemStamp") Is DBNull.Value Then
                            _ManufacturerItemStamp = ""
                        Else
                            _ManufacturerItemStamp = reader("WOH_ManufacturerItemStamp").ToString
                        End If
                        'PercentComplited
                        If reader("WOH_PercentCompleted") Is DBNull.Value Then
                            _PercentCompleted = 0
                        Else
                            _PercentCompleted = CInt(reader("WOH_PercentCompleted"))
                        End If
                        'Drawings
                        If reader("WOH_Drawings") Is DBNull.Value Then
                            _Drawings = ""
                        Else
                            ' Kept as the raw '#'-joined text; DrawingsList is derived from it
                            ' only on the full load path.
                            _Drawings = reader("WOH_Drawings").ToString
                        End If
                        'TechnicalDescriptionComponentItemStamp
                        If reader("WOH_TechnicalDescriptionComponentItemStamp") Is DBNull.Value Then
                            _TechnicalDescriptionComponentItemStamp = ""
                        Else
                            _TechnicalDescriptionComponentItemStamp = reader("WOH_TechnicalDescriptionComponentItemStamp").ToString
                        End If
                        'IsMonit
                        If reader("WOH_IsMonit") Is DBNull.Value Then
                            _IsMonit = False
                        Else
                            _IsMonit = CBool(reader("WOH_IsMonit"))
                        End If
                        'DateMonit
                        If reader("WOH_DateMonit") Is DBNull.Value Then
                            _DateMonit = Date.Today
                        Else
                            ' A null monit date reads as today.
                            _DateMonit = CDate(reader("WOH_DateMonit"))
                        End If
                        'MonitBySignature
                        If reader("WOH_MonitBySingature") Is DBNull.Value Then
                            _MonitBySignature = ""
                        Else
                            _MonitBySignature = reader("WOH_MonitBySingature").ToString
                        End If

                        'IsPart
                        SetIsPart()
                        ' SetIsPart runs first, so IsPart follows the component number just read.
                        ' On the full path each address is constructed twice, once as an object
                        ' and once inside funGetAddressCard. The component tree adds one query
                        ' plus one clsMAComponent per path element.
                        If UploadAddressesData Then
                            Contractor = New clsMAAddress(_ContractorItemStamp, _ConnectionString, False)
                            TechnicalManager = New clsMAAddress(_TechnicalManagerItemStamp, _ConnectionString, False)
                            Manufacturer = New clsMAAddress(_ManufacturerItemStamp, _ConnectionString, False)
                            DrawingsList = New ArrayList
                            _ContractorCard = funGetAddressCard(_ContractorItemStamp)
                            _TechnicalManagerCard = funGetAddressCard(_TechnicalManagerItemStamp)
                            _ManufacturerCard = funGetAddressCard(_ManufacturerItemStamp)
                            _ComponentTree = funGetComponentTree()
                            ' This list replaces the empty list created a few lines above.
                            DrawingsList = modCom.ParseStringToArray(_Drawings, "#")
                        Else
                            ' Lightweight load: the address objects get only the connection
                            ' string, the contractor and technical-manager cards are empty, and
                            ' there is no component tree and no drawings.
                            Contractor = New clsMAAddress(_ConnectionString, False)
                            TechnicalManager = New clsMAAddress(_ConnectionString, False)
                            Manufacturer = New clsMAAddress(_ConnectionString, False)
                            DrawingsList = New ArrayList
                            _ContractorCard = ""
                            _TechnicalManagerCard = ""
                            _ComponentTree = ""
                        End If

                    Else
                        ' No row has this number, so the object becomes a new order with its own
                        ' stamp. _WorkOrderNumber is cleared and then rebuilt by
                        ' SetWorkOrderNumber, so the requested number is not kept.
                        _ItemStamp = Guid.NewGuid.ToString
                        _IsDeleted = False
                        _IsUrgent = False
                        _IsReaded = False
                        _IsReadedTechnicalManager = False
                        _IsTechnicalDataEnclosed = False
                        'General Data
                        _IsApproved = False
                        ' This count is replaced when SetWorkOrderNumber reads it again at the end
                        ' of this branch.
                        _Count = funSetWorkOrderCount()
                        _Language = "Polish"
                        _WorkOrderNumber = ""
                        _WorkOrderTitle = ""
                        _WorkOrderJobSource = ""
                        _WorkType = ""
                        _WorkOrderGroupTitle = ""
                        _CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
                        Select Case _CompanyDepartment
                            Case "Ship"
                                _GeneralDepartment = frmZALVINIA.ZALVINIA.User.Department
                            Case "Office"
                                _GeneralDepartment = ""
                        End Select
                        _ComponentNumber = ""
                        _IsPart = False
                        _ComponentTree = ""
                        _ContractorType = "Service" '--> Service
                        _CreatedBySingature = frmZALVINIA.ZALVINIA.User.UserSignature
                        _ApproverdBySingature = "" '--> Approver
                        _ReadedByTechnicalManagerSingature = "" '--> Readed by Technical Manager
                        _DateIssue = Date.Today '--> Issue date
                        _DateDueBegin = Date.Today '--> Begin
                        _DateDueEnd = Date.Today '--> end
                        _ReschedulingBegin = 0 '--> Reschedule begin
                        _ReschedulingEnd = 0 '--> Reschedule end
                        _ReschedulingReason = "" '--> Reason 
                        _DateDueBeginRescheduled = _DateDueBegin.AddDays(_ReschedulingBegin)
                        _DateDueEndRescheduled = _DateDueEnd.AddDays(_ReschedulingEnd)
                        _DateRange = CInt(DateDiff(DateInterval.Day, _DateDueBeginRescheduled, _DateDueEndRescheduled))
                        _StatusNewEdit = "New"
                        _StatusGeneral = "Project"
                        _StatusCompletion = "Not completed"
                        _StatusDue = funSetStatusDue(_DateDueBeginRescheduled, _DateDueEndRescheduled)
                        _WorkDescription = "" '--> Work description
                        _Remarks = "" '--> Remarks
                        _Notes = "" '--> Notes 
                        _Incharged = frmZALVINIA.ZALVINIA.User.Position '--> Incharged person
                        _ContractorItemStamp = ""
                        _ContractorCard = ""
                        _TechnicalManagerItemStamp = ""
                        _TechnicalManagerCard = ""
                        _ManufacturerItemStamp = ""
                        _ManufacturerCard = ""
                        _PercentCompleted = 0
                        _Drawings = ""
                        _TechnicalDescriptionComponentItemStamp = ""
                        _IsMonit = False
                        _DateMonit = Date.Today
                        _MonitBySignature = ""

                        ' Builds the number from the department defaults just set; the
                        ' department-letter query runs on the vessels database.
                        SetWorkOrderNumber(_CompanyDepartment, _GeneralDepartment, False)
                        Contractor = New clsMAAddress(_ConnectionString, False)
                        TechnicalManager = New clsMAAddress(_ConnectionString, False)
                        Manufacturer = New clsMAAddress(_ConnectionString, False)
                        DrawingsList = New ArrayList
                        _ContractorCard = funGetAddressCard(_ContractorItemStamp)
                        _TechnicalManagerCard = funGetAddressCard(_TechnicalManagerItemStamp)
                        _ManufacturerCard = funGetAddressCard(_ManufacturerItemStamp)
                    End If
                    ' The reader and connection are closed explicitly because no Using block is
                    ' used; the Catch closes the connection on failure.
                    reader.Close()
                    connection.Close()
                Catch ex As Exception
                    ' The error text is only shown to the user, not rethrown, so the caller
                    ' receives a partly filled object.
                    connection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Empty number: the same new-order defaults as the not-found branch, without reading
            ' any row.
            _ItemStamp = Guid.NewGuid.ToString
            _IsDeleted = False
            _IsUrgent = False
            _IsReaded = False
            _IsReadedTechnicalManager = False
            _IsTechnicalDataEnclosed = False
            'General Data
            _IsApproved = False
            _Count = funSetWorkOrderCount()
            _Language = "Polish"
            _WorkOrderNumber = ""
            _WorkOrderTitle = ""
            _WorkOrderJobSource = ""
            _WorkType = ""
            _WorkOrderGroupTitle = ""
            _CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
            Select Case _CompanyDepartment
                Case "Ship"
                    _GeneralDepartment = frmZALVINIA.ZALVINIA.User.Department
                Case "Office"
                    _GeneralDepartment = ""
            End Select
            _ComponentNumber = ""
            _IsPart = False
            _ComponentTree = ""
            _ContractorType = "Service" '--> Service
            _CreatedBySingature = frmZALVINIA.ZALVINIA.User.UserSignature
            _ApproverdBySingature = "" '--> Approver
            _ReadedByTechnicalManagerSingature = "" '--> Readed by Technical Manager
            _DateIssue = Date.Today '--> Issue date
            _DateDueBegin = Date.Today '--> Begin
            _DateDueEnd = Date.Today '--> end
            _ReschedulingBegin = 0 '--> Reschedule begin
            _ReschedulingEnd = 0 '--> Reschedule end
            _ReschedulingReason = "" '--> Reason 
            _DateDueBeginRescheduled = _DateDueBegin.AddDays(_ReschedulingBegin)
            _DateDueEndRescheduled = _DateDueEnd.AddDays(_ReschedulingEnd)
            _DateRange = CInt(DateDiff(DateInterval.Day, _DateDueBeginRescheduled, _DateDueEndRescheduled))
            _StatusNewEdit = "New"
            _StatusGeneral = "Project"
            _StatusCompletion = "Not completed"
            _StatusDue = funSetStatusDue(_DateDueBeginRescheduled, _DateDueEndRescheduled)
            _WorkDescription = "" '--> Work description
            _Remarks = "" '--> Remarks
            _Notes = "" '--> Notes 
            _Incharged = frmZALVINIA.ZALVINIA.User.Position '--> Incharged person
            _ContractorItemStamp = ""
            _ContractorCard = ""
            _TechnicalManagerItemStamp = ""
            _TechnicalManagerCard = ""
            _ManufacturerItemStamp = ""
            _ManufacturerCard = ""
            _PercentCompleted = 0
            _Drawings = ""
            _TechnicalDescriptionComponentItemStamp = ""
            _IsMonit = False
            _DateMonit = Date.Today
            _MonitBySignature = ""

            SetWorkOrderNumber(_CompanyDepartment, _GeneralDepartment, False)
            Contractor = New clsMAAddress(_ConnectionString, False)
            TechnicalManager = New clsMAAddress(_ConnectionString, False)
            Manufacturer = New clsMAAddress(_ConnectionString, False)
            DrawingsList = New ArrayList
            _ContractorCard = funGetAddressCard(_ContractorItemStamp)
            _TechnicalManagerCard = funGetAddressCard(_TechnicalManagerItemStamp)
            _ManufacturerCard = funGetAddressCard(_ManufacturerItemStamp)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup by number as the constructor above; the parameter order (number, Boolean,
    ''' vessel) separates the two overloads. Here the Boolean decides only whether TechnicalManager
    ''' is loaded. In the found branch Contractor and Manufacturer are left Nothing, no cards are
    ''' built and DrawingsList is empty.
    ''' </summary>
    Public Sub New(relWorkOrderNumber As String, UploadAddressesDataTechnicalManager As Boolean, ByRef relVessel As clsVessel, Optional IsFromExport As Boolean = False)
        Vessel = relVessel
        _ConnectionString = Vessel.DatabaseConnectionString
        _VesselsConnectionString = Vessel.VesselsConnectionString

        'WorkOrderNumber
        _WorkOrderNumber = relWorkOrderNumber
        ' An empty number falls through to the new-order defaults in the outer Else.
        If _WorkOrderNumber <> "" Then
            If _ConnectionString <> "" Then
                Dim connection As New SqlConnection(_ConnectionString)
                Dim sqlQuery As String = "SELECT * FROM WOHeaders WHERE WOH_WorkOrderNumber=@WOH_WorkOrderNumber"
                Dim command As New SqlCommand(sqlQuery, connection)
                command.Parameters.AddWithValue("@WOH_WorkOrderNumber", _WorkOrderNumber)
                Try
                    connection.Open()
                    Dim reader As SqlDataReader = command.ExecuteReader
                    'If reader has any row printout vlaues
                    If reader.Read Then
                        'ItemStamp
                        If reader("WOH_ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = reader("WOH_ItemStamp").ToString
                        End If
                        'IsDeleted
                        If reader("WOH_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(reader("WOH_IsDeleted"))
                        End If
                        'IsUrgent
                        If reader("WOH_IsUrgent") Is DBNull.Value Then
                            _IsUrgent = False
                        Else
                            _IsUrgent = CBool(reader("WOH_IsUrgent"))
                        End If
                        'IsReaded
                        If reader("WOH_IsReaded") Is DBNull.Value Then
                            _IsReaded = False
                        Else
                            _IsReaded = CBool(reader("WOH_IsReaded"))
                        End If
                        'IsReadedTechnicalManager
                        If reader("WOH_IsReadedTechnicalManager") Is DBNull.Value Then
                            _IsReadedTechnicalManager = False
                        Else
                            _IsReadedTechnicalManager = CBool(reader("WOH_IsReadedTechnicalManager"))
                        End If
                        'IsTechnicalDataEnclosed
                        If reader("WOH_IsTechnicalDataEnclosed") Is DBNull.Value Then
                            _IsTechnicalDataEnclosed = False
                        Else
                            _IsTechnicalDataEnclosed = CBool(reader("WOH_IsTechnicalDataEnclosed"))
                        End If
                        'isApproved
                        If reader("WOH_IsApproved") Is DBNull.Value Then
                            _IsApproved = False
                        Else
                            _IsApproved = CBool(reader("WOH_IsApproved"))
                        End If
                        'Count
                        If reader("WOH_Count") Is DBNull.Value Then
                            _Count = 0
                        Else
                            _Count = CInt(reader("WOH_Count"))
                        End If
                        'Language
                        If reader("WOH_Language") Is DBNull.Value Then
                            _Language = "Polish"
                        Else
                            _Language = reader("WOH_Language").ToString
                        End If
                        'WorkOrderTitle
                        If reader("WOH_WorkOrderTitle") Is DBNull.Value Then
                            _WorkOrderTitle = ""
                        Else
                            _WorkOrderTitle = reader("WOH_WorkOrderTitle").ToString
                        End If
                        'WorkOrderJobSource
                        If reader("WOH_WorkOrderJobSource") Is DBNull.Value Then
                            _WorkOrderJobSource = ""
                        Else
                            _WorkOrderJobSource = reader("WOH_WorkOrderJobSource").ToString
                        End If
                        'WorkType
                        If reader("WOH_WorkType") Is DBNull.Value Then
                            _WorkType = ""
                        Else
                            _WorkType = reader("WOH_WorkType").ToString
                        End If
                        'WorkOrderGroupTitle
                        If reader("WOH_WorkOrderGroupTitle") Is DBNull.Value Then
                            _WorkOrderGroupTitle = ""
                        Else
                            _WorkOrderGroupTitle = reader("WOH_WorkOrderGroupTitle").ToString
                        End If
                        'CompanyDepartment
                        If reader("WOH_CompanyDepartment") Is DBNull.Value Then
                            _CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
                        Else
                            _CompanyDepartment = reader("WOH_CompanyDepartment").ToString
                        End If
                        'Department
                        If reader("WOH_GeneralDepartment") Is DBNull.Value Then
                            Select Case _CompanyDepartment
                                Case "Ship"
                                    _GeneralDepartment = frmZALVINIA.ZALVINIA.User.Department
                                Case "Office"
                                    _GeneralDepartment = ""
                            End Select
                        Else
                            _GeneralDepartment = reader("WOH_GeneralDepartment").ToString
                        End If
                        'ComponentNumber
                        If reader("WOH_ComponentNumber") Is DBNull.Value Then
                            _ComponentNumber = ""
                        Else
                            _ComponentNumber = reader("WOH_ComponentNumber").ToString
                        End If
                        'ContractorType
                        If reader("WOH_ContractorType") Is DBNull.Value Then
                            _ContractorType = "Service" '--> Service
                        Else
                            _ContractorType = reader("WOH_ContractorType").ToString
                        End If
                        'CreatedBySingature
                        If reader("WOH_CreatedBySingature") Is DBNull.Value Then
                            _CreatedBySingature = ""
                        Else
                            _CreatedBySingature = reader("WOH_CreatedBySingature").ToString
                        End If
                        'ApproverdBySingature
                        If reader("WOH_ApprovedBySingature") Is DBNull.Value Then
                            _ApproverdBySingature = "" '--> Approver
                        Else
                            _ApproverdBySingature = reader("WOH_ApprovedBySingature").ToString
                        End If
                        'ReadedByTechnicalManagerSingature
                        If reader("WOH_ReadedByTechnicalManagerSingature") Is DBNull.Value Then
                            _ReadedByTechnicalManagerSingature = "" '--> Readed by Technical Manager
                        Else
                            _ReadedByTechnicalManagerSingature = reader("WOH_ReadedByTechnicalManagerSingature").ToString
                        End If
                        'DateIssue
                        If reader("WOH_DateIssue") Is DBNull.Value Then
                            _DateIssue = Date.Today '--> Issue date
                        Else
                            _DateIssue = CDate(reader("WOH_DateIssue"))
                        End If
                        'DateDueBegin
                        If reader("WOH_DateDueBegin") Is DBNull.Value Then
                            _DateDueBegin = Date.Today '--> Begin
                        Else
                            _DateDueBegin = CDate(reader("WOH_DateDueBegin"))
                        End If
                        'DateDueEnd
                        If reader("WOH_DateDueEnd") Is DBNull.Value Then
                            _DateDueEnd = Date.Today '--> end
                        Else
                            _DateDueEnd = CDate(reader("WOH_DateDueEnd"))
                        End If
                        'ReschedulingBegin
                        If reader("WOH_ReschedulingBegin") Is DBNull.Value Then
                            _ReschedulingBegin = 0 '--> Reschedule begin
                        Else
                            _ReschedulingBegin = CInt(reader("WOH_ReschedulingBegin"))
                        End If
                        'ReschedulingEnd
                        If reader("WOH_ReschedulingEnd") Is DBNull.Value Then
                            _ReschedulingEnd = 0 '--> Reschedule end
                        Else
                            _ReschedulingEnd = CInt(reader("WOH_ReschedulingEnd"))
                        End If
                        'ReschedulingReason
                        If reader("WOH_ReschedulingReason") Is DBNull.Value Then
                            _ReschedulingReason = "" '--> Reason 
                        Else
                            _ReschedulingReason = reader("WOH_ReschedulingReason").ToString
                        End If
                        'DateDueBeginRescheduled
                        _DateDueBeginRescheduled = _DateDueBegin.AddDays(_ReschedulingBegin)
                        'DateDueEndRescheduled
                        _DateDueEndRescheduled = _DateDueEnd.AddDays(_ReschedulingEnd)
                        _DateRange = CInt(DateDiff(DateInterval.Day, _DateDueBeginRescheduled, _DateDueEndRescheduled))
                        'StatusNewEdit
                        If reader("WOH_StatusNewEdit") Is DBNull.Value Then
                            _StatusNewEdit = ""
                        Else
                            _StatusNewEdit = reader("WOH_StatusNewEdit").ToString
                        End If
                        'StatusGeneral
                        If reader("WOH_StatusGeneral") Is DBNull.Value Then
                            _StatusGeneral = ""
                        Else
                            _StatusGeneral = reader("WOH_StatusGeneral").ToString
                        End If
                        'StatusCompletion
                        If reader("WOH_StatusCompletion") Is DBNull.Value Then
                            _StatusCompletion = ""
                        Else
                            _StatusCompletion = reader("WOH_StatusCompletion").ToString
                        End If
                        'StatusDue
                        _StatusDue = funSetStatusDue(_DateDueBeginRescheduled, _DateDueEndRescheduled)
                        'WorkDescription
                        If reader("WOH_WorkDescription") Is DBNull.Value Then
                            _WorkDescription = ""
                        Else
                            _WorkDescription = reader("WOH_WorkDescription").ToString
                        End If
                        'Remarks
                        If reader("WOH_Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = reader("WOH_Remarks").ToString
                        End If
                        'Notes
                        If reader("WOH_Notes") Is DBNull.Value Then
                            _Notes = "" '--> Notes 
                        Else
                            _Notes = reader("WOH_Notes").ToString
                        End If
                        'Incharged
                        If reader("WOH_Incharged") Is DBNull.Value Then
                            _Incharged = "" '--> Incharged person
                        Else
                            _Incharged = reader("WOH_Incharged").ToString
                        End If
                        'ContractorItemStamp
                        If reader("WOH_ContractorItemStamp") Is DBNull.Value Then
                            _ContractorItemStamp = ""
                        Else
                            _ContractorItemStamp = reader("WOH_ContractorItemStamp").ToString
                        End If
                        'TechnicalManagerItemStamp
                        If reader("WOH_TechnicalManagerItemStamp") Is DBNull.Value Then
                            _TechnicalManagerItemStamp = ""
                        Else
                            _TechnicalManagerItemStamp = reader("WOH_TechnicalManagerItemStamp").ToString
                        End If
                        'ManufacturerItemStamp
                        If reader("WOH_ManufacturerItemStamp") Is DBNull.Value Then
                            _ManufacturerItemStamp = ""
                        Else
                            _ManufacturerItemStamp = reader("WOH_ManufacturerItemStamp").ToString
                        End If
                        'PercentComplited
                        If reader("WOH_PercentCompleted") Is DBNull.Value Then
                            _PercentCompleted = 0
                        Else
                            _PercentCompleted = CInt(reader("WOH_PercentCompleted"))
                        End If
                        'Drawings
                        If reader("WOH_Drawings") Is DBNull.Value Then
                            _Drawings = ""
                        Else
                            _Drawings = reader("WOH_Drawings").ToString
                        End If
                        'TechnicalDescriptionComponentItemStamp
                        If reader("WOH_TechnicalDescriptionComponentItemStamp") Is DBNull.Value Then
                            _TechnicalDescriptionComponentItemStamp = ""
                        Else
                            _TechnicalDescriptionComponentItemStamp = reader("WOH_TechnicalDescriptionComponentItemStamp").ToString
                        End If
                        'IsMonit
                        If reader("WOH_IsMonit") Is DBNull.Value Then
                            _IsMonit = False
                        Else
                            _IsMonit = CBool(reader("WOH_IsMonit"))
                        End If
                        'DateMonit
                        If reader("WOH_DateMonit") Is DBNull.Value Then
                            _DateMonit = Date.Today
                        Else
                            _DateMonit = CDate(reader("WOH_DateMonit"))
                        End If
                        'MonitBySignature
                        If reader("WOH_MonitBySingature") Is DBNull.Value Then
                            _MonitBySignature = ""
                        Else
                            _MonitBySignature = reader("WOH_MonitBySingature").ToString
                        End If

                        'IsPart
                        SetIsPart()
                        ' Only the technical manager is loaded, which is the object
                        ' SetAsReadedTechnicalManager compares names against.
                        If UploadAddressesDataTechnicalManager Then
                            TechnicalManager = New clsMAAddress(_TechnicalManagerItemStamp, _ConnectionString, False)
                        Else
                            ' Without the technical manager, the cards and the component tree are
                            ' set empty, and TechnicalManager stays Nothing like the other two
                            ' address objects.
                            _ContractorCard = ""
                            _TechnicalManagerCard = ""
                            _ComponentTree = ""
                        End If
                        ' DrawingsList is a fresh empty list here in both cases; _Drawings is read
                        ' but not split.
                        DrawingsList = New ArrayList

                    Else
                        ' Not found: the same new-order defaults as in the other constructors,
                        ' with a freshly generated number.
                        _ItemStamp = Guid.NewGuid.ToString
                        _IsDeleted = False
                        _IsUrgent = False
                        _IsReaded = False
                        _IsReadedTechnicalManager = False
                        _IsTechnicalDataEnclosed = False
                        'General Data
                        _IsApproved = False
                        _Count = funSetWorkOrderCount()
                        _Language = "Polish"
                        _WorkOrderNumber = ""
                        _WorkOrderTitle = ""
                        _WorkOrderJobSource = ""
                        _WorkType = ""
                        _WorkOrderGroupTitle = ""
                        _CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
                        Select Case _CompanyDepartment
                            Case "Ship"
                                _GeneralDepartment = frmZALVINIA.ZALVINIA.User.Department
                            Case "Office"
                                _GeneralDepartment = ""
                        End Select
                        _ComponentNumber = ""
                        _IsPart = False
                        _ComponentTree = ""
                        _ContractorType = "Service" '--> Service
                        _CreatedBySingature = frmZALVINIA.ZALVINIA.User.UserSignature
                        _ApproverdBySingature = "" '--> Approver
                        _ReadedByTechnicalManagerSingature = "" '--> Readed by Technical Manager
                        _DateIssue = Date.Today '--> Issue date
                        _DateDueBegin = Date.Today '--> Begin
                        _DateDueEnd = Date.Today '--> end
                        _ReschedulingBegin = 0 '--> Reschedule begin
                        _ReschedulingEnd = 0 '--> Reschedule end
                        _ReschedulingReason = "" '--> Reason 
                        _DateDueBeginRescheduled = _DateDueBegin.AddDays(_ReschedulingBegin)
                        _DateDueEndRescheduled = _DateDueEnd.AddDays(_ReschedulingEnd)
                        _DateRange = CInt(DateDiff(DateInterval.Day, _DateDueBeginRescheduled, _DateDueEndRescheduled))
                        _StatusNewEdit = "New"
                        _StatusGeneral = "Project"
                        _StatusCompletion = "Not completed"
                        _StatusDue = funSetStatusDue(_DateDueBeginRescheduled, _DateDueEndRescheduled)
                        _WorkDescription = "" '--> Work description
                        _Remarks = "" '--> Remarks
                        _Notes = "" '--> Notes 
                        _Incharged = frmZALVINIA.ZALVINIA.User.Position '--> Incharged person
                        _ContractorItemStamp = ""
                        _ContractorCard = ""
                        _TechnicalManagerItemStamp = ""
                        _TechnicalManagerCard = ""
                        _ManufacturerItemStamp = ""
                        _ManufacturerCard = ""
                        _PercentCompleted = 0
                        _Drawings = ""
                        _TechnicalDescriptionComponentItemStamp = ""
                        _IsMonit = False
                        _DateMonit = Date.Today
                        _MonitBySignature = ""

                        SetWorkOrderNumber(_CompanyDepartment, _GeneralDepartment, False)
                        Contractor = New clsMAAddress(_ConnectionString, False)
                        TechnicalManager = New clsMAAddress(_ConnectionString, False)
                        Manufacturer = New clsMAAddress(_ConnectionString, False)
                        DrawingsList = New ArrayList
                        _ContractorCard = funGetAddressCard(_ContractorItemStamp)
                        _TechnicalManagerCard = funGetAddressCard(_TechnicalManagerItemStamp)
                        _ManufacturerCard = funGetAddressCard(_ManufacturerItemStamp)
                    End If

                    reader.Close()
                    connection.Close()
                Catch ex As Exception
                    connection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString
            _IsDeleted = False
            _IsUrgent = False
            _IsReaded = False
            _IsReadedTechnicalManager = False
            _IsTechnicalDataEnclosed = False
            'General Data
            _IsApproved = False
            _Count = funSetWorkOrderCount()
            _Language = "Polish"
            _WorkOrderNumber = ""
            _WorkOrderTitle = ""
            _WorkOrderJobSource = ""
            _WorkType = ""
            _WorkOrderGroupTitle = ""
            _CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
            Select Case _CompanyDepartment
                Case "Ship"
                    _GeneralDepartment = frmZALVINIA.ZALVINIA.User.Department
                Case "Office"
                    _GeneralDepartment = ""
            End Select
            _ComponentNumber = ""
            _IsPart = False
            _ComponentTree = ""
            _ContractorType = "Service" '--> Service
            _CreatedBySingature = frmZALVINIA.ZALVINIA.User.UserSignature
            _ApproverdBySingature = "" '--> Approver
            _ReadedByTechnicalManagerSingature = "" '--> Readed by Technical Manager
            _DateIssue = Date.Today '--> Issue date
            _DateDueBegin = Date.Today '--> Begin
            _DateDueEnd = Date.Today '--> end
            _ReschedulingBegin = 0 '--> Reschedule begin
            _ReschedulingEnd = 0 '--> Reschedule end
            _ReschedulingReason = "" '--> Reason 
            _DateDueBeginRescheduled = _DateDueBegin.AddDays(_ReschedulingBegin)
            _DateDueEndRescheduled = _DateDueEnd.AddDays(_ReschedulingEnd)
            _DateRange = CInt(DateDiff(DateInterval.Day, _DateDueBeginRescheduled, _DateDueEndRescheduled))
            _StatusNewEdit = "New"
            _StatusGeneral = "Project"
            _StatusCompletion = "Not completed"
            _StatusDue = funSetStatusDue(_DateDueBeginRescheduled, _DateDueEndRescheduled)
            _WorkDescription = "" '--> Work description
            _Remarks = "" '--> Remarks
            _Notes = "" '--> Notes 
            _Incharged = frmZALVINIA.ZALVINIA.User.Position '--> Incharged person
            _ContractorItemStamp = ""
            _ContractorCard = ""
            _TechnicalManagerItemStamp = ""
            _TechnicalManagerCard = ""
            _ManufacturerItemStamp = ""
            _ManufacturerCard = ""
            _PercentCompleted = 0
            _Drawings = ""
            _TechnicalDescriptionComponentItemStamp = ""
            _IsMonit = False
            _DateMonit = Date.Today
            _MonitBySignature = ""

            SetWorkOrderNumber(_CompanyDepartment, _GeneralDepartment, False)
            Contractor = New clsMAAddress(_ConnectionString, False)
            TechnicalManager = New clsMAAddress(_ConnectionString, False)
            Manufacturer = New clsMAAddress(_ConnectionString, False)
            DrawingsList = New ArrayList
            _ContractorCard = funGetAddressCard(_ContractorItemStamp)
            _TechnicalManagerCard = funGetAddressCard(_TechnicalManagerItemStamp)
            _ManufacturerCard = funGetAddressCard(_ManufacturerItemStamp)
        End If
    End Sub

    ''' <summary>
    ''' Loads the row by its item stamp, the key every save uses, so UpdateEdit and SendWorkOrder
    ''' build their before-change snapshot with this overload. Unlike the number-based loaders, it
    ''' reads WOH_WorkOrderNumber from the row. An empty stamp or a missing row yields a new order
    ''' whose stamp is a new GUID, so comparing ItemStamp with the requested stamp shows whether the
    ''' row was found.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, relWorkOrderItemStamp As String, Optional UploadAddressesData As Boolean = True, Optional IsFromExport As Boolean = False)
        Vessel = relVessel
        _ConnectionString = Vessel.DatabaseConnectionString
        _VesselsConnectionString = Vessel.VesselsConnectionString

        'WorkOrderNumber
        _ItemStamp = relWorkOrderItemStamp
        ' An empty stamp skips the query, and the outer Else builds a new order.
        If _ItemStamp <> "" Then
            If _ConnectionString <> "" Then
                Dim connection As New SqlConnection(_ConnectionString)
                ' The match is on WOH_ItemStamp, so the stamp passed in is kept as the key and
                ' that column is not read back.
                Dim sqlQuery As String = "SELECT * FROM WOHeaders WHERE WOH_ItemStamp=@WOH_ItemStamp"
                Dim command As New SqlCommand(sqlQuery, connection)
                command.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
                Try
                    connection.Open()
                    Dim reader As SqlDataReader = command.ExecuteReader
                    'If reader has any row printout vlaues
                    If reader.Read Then
                        'IsDeleted
                        If reader("WOH_IsDeleted") Is DBNull.Value Then
                            ' Apart from the stamp and number, the same null rules apply as in the
                            ' number-based constructor.
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(reader("WOH_IsDeleted"))
                        End If
                        'IsUrgent
                        If reader("WOH_IsUrgent") Is DBNull.Value Then
                            _IsUrgent = False
                        Else
                            _IsUrgent = CBool(reader("WOH_IsUrgent"))
                        End If
                        'IsReaded
                        If reader("WOH_IsReaded") Is DBNull.Value Then
                            _IsReaded = False
                        Else
                            _IsReaded = CBool(reader("WOH_IsReaded"))
                        End If
                        'IsReadedTechnicalManager
                        If reader("WOH_IsReadedTechnicalManager") Is DBNull.Value Then
                            _IsReadedTechnicalManager = False
                        Else
                            _IsReadedTechnicalManager = CBool(reader("WOH_IsReadedTechnicalManager"))
                        End If
                        'IsTechnicalDataEnclosed
                        If reader("WOH_IsTechnicalDataEnclosed") Is DBNull.Value Then
                            _IsTechnicalDataEnclosed = False
                        Else
                            _IsTechnicalDataEnclosed = CBool(reader("WOH_IsTechnicalDataEnclosed"))
                        End If
                        'isApproved
                        If reader("WOH_IsApproved") Is DBNull.Value Then
                            _IsApproved = False
                        Else
                            _IsApproved = CBool(reader("WOH_IsApproved"))
                        End If
                        'Count
                        If reader("WOH_Count") Is DBNull.Value Then
                            _Count = 0
                        Else
                            _Count = CInt(reader("WOH_Count"))
                        End If
                        'Language
                        If reader("WOH_Language") Is DBNull.Value Then
                            _Language = "Polish"
                        Else
                            _Language = reader("WOH_Language").ToString
                        End If
                        'WorkOrderNumber
                        If reader("WOH_WorkOrderNumber") Is DBNull.Value Then
                            ' The number comes from the row here, because the lookup key was the
                            ' stamp.
                            _WorkOrderNumber = ""
                        Else
                            _WorkOrderNumber = reader("WOH_WorkOrderNumber").ToString
                        End If
                        'WorkOrderTitle
                        If reader("WOH_WorkOrderTitle") Is DBNull.Value Then
                            _WorkOrderTitle = ""
                        Else
                            _WorkOrderTitle = reader("WOH_WorkOrderTitle").ToString
                        End If
                        'WorkOrderJobSource
                        If reader("WOH_WorkOrderJobSource") Is DBNull.Value Then
                            _WorkOrderJobSource = ""
                        Else
                            _WorkOrderJobSource = reader("WOH_WorkOrderJobSource").ToString
                        End If
                        'WorkType
                        If reader("WOH_WorkType") Is DBNull.Value Then
                            _WorkType = ""
                        Else
                            _WorkType = reader("WOH_WorkType").ToString
                        End If
                        'WorkOrderGroupTitle
                        If reader("WOH_WorkOrderGroupTitle") Is DBNull.Value Then
                            _WorkOrderGroupTitle = ""
                        Else
                            _WorkOrderGroupTitle = reader("WOH_WorkOrderGroupTitle").ToString
                        End If
                        'CompanyDepartment
                        If reader("WOH_CompanyDepartment") Is DBNull.Value Then
                            _CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
                        Else
                            _CompanyDepartment = reader("WOH_CompanyDepartment").ToString
                        End If
                        'Department
                        If reader("WOH_GeneralDepartment") Is DBNull.Value Then
                            Select Case _CompanyDepartment
                                Case "Ship"
                                    _GeneralDepartment = frmZALVINIA.ZALVINIA.User.Department
                                Case "Office"
                                    _GeneralDepartment = ""
                            End Select
                        Else
                            _GeneralDepartment = reader("WOH_GeneralDepartment").ToString
                        End If
                        'ComponentNumber
                        If reader("WOH_ComponentNumber") Is DBNull.Value Then
                            _ComponentNumber = ""
                        Else
                            _ComponentNumber = reader("WOH_ComponentNumber").ToString
                        End If
                        'ContractorType
                        If reader("WOH_ContractorType") Is DBNull.Value Then
                            _ContractorType = "Service" '--> Service
                        Else
                            _ContractorType = reader("WOH_ContractorType").ToString
                        End If
                        'CreatedBySingature
                        If reader("WOH_CreatedBySingature") Is DBNull.Value Then
                            _CreatedBySingature = ""
                        Else
                            _CreatedBySingature = reader("WOH_CreatedBySingature").ToString
                        End If
                        'ApproverdBySingature
                        If reader("WOH_ApprovedBySingature") Is DBNull.Value Then
                            _ApproverdBySingature = "" '--> Approver
                        Else
                            _ApproverdBySingature = reader("WOH_ApprovedBySingature").ToString
                        End If
                        'ReadedByTechnicalManagerSingature
                        If reader("WOH_ReadedByTechnicalManagerSingature") Is DBNull.Value Then
                            _ReadedByTechnicalManagerSingature = "" '--> Readed by Technical Manager
                        Else
                            _ReadedByTechnicalManagerSingature = reader("WOH_ReadedByTechnicalManagerSingature").ToString
                        End If
                        'DateIssue
                        If reader("WOH_DateIssue") Is DBNull.Value Then
                            _DateIssue = Date.Today '--> Issue date
                        Else
                            _DateIssue = CDate(reader("WOH_DateIssue"))
                        End If
                        'DateDueBegin
                        If reader("WOH_DateDueBegin") Is DBNull.Value Then
                            _DateDueBegin = Date.Today '--> Begin
                        Else
                            _DateDueBegin = CDate(reader("WOH_DateDueBegin"))
                        End If
                        'DateDueEnd
                        If reader("WOH_DateDueEnd") Is DBNull.Value Then
                            _DateDueEnd = Date.Today '--> end
                        Else
                            _DateDueEnd = CDate(reader("WOH_DateDueEnd"))
                        End If
                        'ReschedulingBegin
                        If reader("WOH_ReschedulingBegin") Is DBNull.Value Then
                            _ReschedulingBegin = 0 '--> Reschedule begin
                        Else
                            _ReschedulingBegin = CInt(reader("WOH_ReschedulingBegin"))
                        End If
                        'ReschedulingEnd
                        If reader("WOH_ReschedulingEnd") Is DBNull.Value Then
                            _ReschedulingEnd = 0 '--> Reschedule end
                        Else
                            _ReschedulingEnd = CInt(reader("WOH_ReschedulingEnd"))
                        End If
                        'ReschedulingReason
                        If reader("WOH_ReschedulingReason") Is DBNull.Value Then
                            _ReschedulingReason = "" '--> Reason 
                        Else
                            _ReschedulingReason = reader("WOH_ReschedulingReason").ToString
                        End If
                        'DateDueBeginRescheduled
                        _DateDueBeginRescheduled = _DateDueBegin.AddDays(_ReschedulingBegin)
                        'DateDueEndRescheduled
                        _DateDueEndRescheduled = _DateDueEnd.AddDays(_ReschedulingEnd)
                        _DateRange = CInt(DateDiff(DateInterval.Day, _DateDueBeginRescheduled, _DateDueEndRescheduled))
                        'StatusNewEdit
                        If reader("WOH_StatusNewEdit") Is DBNull.Value Then
                            _StatusNewEdit = ""
                        Else
                            _StatusNewEdit = reader("WOH_StatusNewEdit").ToString
                        End If
                        'StatusGeneral
                        If reader("WOH_StatusGeneral") Is DBNull.Value Then
                            _StatusGeneral = ""
                        Else
                            _StatusGeneral = reader("WOH_StatusGeneral").ToString
                        End If
                        'StatusCompletion
                        If reader("WOH_StatusCompletion") Is DBNull.Value Then
                            _StatusCompletion = ""
                        Else
                            _StatusCompletion = reader("WOH_StatusCompletion").ToString
                        End If
                        'StatusDue
                        _StatusDue = funSetStatusDue(_DateDueBeginRescheduled, _DateDueEndRescheduled)
                        'WorkDescription
                        If reader("WOH_WorkDescription") Is DBNull.Value Then
                            _WorkDescription = ""
                        Else
                            _WorkDescription = reader("WOH_WorkDescription").ToString
                        End If
                        'Remarks
                        If reader("WOH_Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = reader("WOH_Remarks").ToString
                        End If
                        'Notes
                        If reader("WOH_Notes") Is DBNull.Value Then
                            _Notes = "" '--> Notes 
                        Else
                            _Notes = reader("WOH_Notes").ToString
                        End If
                        'Incharged
                        If reader("WOH_Incharged") Is DBNull.Value Then
                            _Incharged = "" '--> Incharged person
                        Else
                            _Incharged = reader("WOH_Incharged").ToString
                        End If
                        'ContractorItemStamp
                        If reader("WOH_ContractorItemStamp") Is DBNull.Value Then
                            _ContractorItemStamp = ""
                        Else
                            _ContractorItemStamp = reader("WOH_ContractorItemStamp").ToString
                        End If
                        'TechnicalManagerItemStamp
                        If reader("WOH_TechnicalManagerItemStamp") Is DBNull.Value Then
                            _TechnicalManagerItemStamp = ""
                        Else
                            _TechnicalManagerItemStamp = reader("WOH_TechnicalManagerItemStamp").ToString
                        End If
                        'ManufacturerItemStamp
                        If reader("WOH_ManufacturerItemStamp") Is DBNull.Value Then
                            _ManufacturerItemStamp = ""
                        Else
                            _ManufacturerItemStamp = reader("WOH_ManufacturerItemStamp").ToString
                        End If
                        'PercentComplited
                        If reader("WOH_PercentCompleted") Is DBNull.Value Then
                            _PercentCompleted = 0
                        Else
                            _PercentCompleted = CInt(reader("WOH_PercentCompleted"))
                        End If
                        'Drawings
                        If reader("WOH_Drawings") Is DBNull.Value Then
                            _Drawings = ""
                        Else
                            _Drawings = reader("WOH_Drawings").ToString
                        End If
                        'TechnicalDescriptionComponentItemStamp
                        If reader("WOH_TechnicalDescriptionComponentItemStamp") Is DBNull.Value Then
                            _TechnicalDescriptionComponentItemStamp = ""
                        Else
                            _TechnicalDescriptionComponentItemStamp = reader("WOH_TechnicalDescriptionComponentItemStamp").ToString
                        End If
                        'IsMonit
                        If reader("WOH_IsMonit") Is DBNull.Value Then
                            _IsMonit = False
                        Else
                            _IsMonit = CBool(reader("WOH_IsMonit"))
                        End If
                        'DateMonit
                        If reader("WOH_DateMonit") Is DBNull.Value Then
                            _DateMonit = Date.Today
                        Else
                            _DateMonit = CDate(reader("WOH_DateMonit"))
                        End If
                        'MonitBySignature
                        If reader("WOH_MonitBySingature") Is DBNull.Value Then
                            _MonitBySignature = ""
                        Else
                            _MonitBySignature = reader("WOH_MonitBySingature").ToString
                        End If

                        'IsPart
                        SetIsPart()
                        ' Defaults to True, so the snapshots created by UpdateEdit and
                        ' SendWorkOrder also load addresses, cards and the component tree, which
                        ' lets UpdateEdit compare TechnicalManager and Contractor.
                        If UploadAddressesData Then
                            Contractor = New clsMAAddress(_ContractorItemStamp, _ConnectionString, False)
                            TechnicalManager = New clsMAAddress(_TechnicalManagerItemStamp, _ConnectionString, False)
                            Manufacturer = New clsMAAddress(_ManufacturerItemStamp, _ConnectionString, False)
                            DrawingsList = New ArrayList
                            _ContractorCard = funGetAddressCard(_ContractorItemStamp)
                            _TechnicalManagerCard = funGetAddressCard(_TechnicalManagerItemStamp)
                            _ManufacturerCard = funGetAddressCard(_ManufacturerItemStamp)
                            _ComponentTree = funGetComponentTree()
                            DrawingsList = modCom.ParseStringToArray(_Drawings, "#")
                        Else
                            Contractor = New clsMAAddress(_ConnectionString, False)
                            TechnicalManager = New clsMAAddress(_ConnectionString, False)
                            Manufacturer = New clsMAAddress(_ConnectionString, False)
                            DrawingsList = New ArrayList
                            _ContractorCard = ""
                            _TechnicalManagerCard = ""
                            _ComponentTree = ""
                        End If
                    Else
                        ' The requested stamp matched no row, so a new GUID replaces it. A save
                        ' afterwards inserts a new order rather than updating the one asked for.
                        _ItemStamp = Guid.NewGuid.ToString
                        _IsDeleted = False
                        _IsUrgent = False
                        _IsReaded = False
                        _IsReadedTechnicalManager = False
                        _IsTechnicalDataEnclosed = False
                        'General Data
                        _IsApproved = False
                        _Count = funSetWorkOrderCount()
                        _Language = "Polish"
                        _WorkOrderNumber = ""
                        _WorkOrderTitle = ""
                        _WorkOrderJobSource = ""
                        _WorkType = ""
                        _WorkOrderGroupTitle = ""
                        _CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
                        Select Case _CompanyDepartment
                            Case "Ship"
                                _GeneralDepartment = frmZALVINIA.ZALVINIA.User.Department
                            Case "Office"
                                _GeneralDepartment = ""
                        End Select
                        _ComponentNumber = ""
                        _IsPart = False
                        _ComponentTree = ""
                        _ContractorType = "Service" '--> Service
                        _CreatedBySingature = frmZALVINIA.ZALVINIA.User.UserSignature
                        _ApproverdBySingature = "" '--> Approver
                        _ReadedByTechnicalManagerSingature = "" '--> Readed by Technical Manager
                        _DateIssue = Date.Today '--> Issue date
                        _DateDueBegin = Date.Today '--> Begin
                        _DateDueEnd = Date.Today '--> end
                        _ReschedulingBegin = 0 '--> Reschedule begin
                        _ReschedulingEnd = 0 '--> Reschedule end
                        _ReschedulingReason = "" '--> Reason 
                        _DateDueBeginRescheduled = _DateDueBegin.AddDays(_ReschedulingBegin)
                        _DateDueEndRescheduled = _DateDueEnd.AddDays(_ReschedulingEnd)
                        _DateRange = CInt(DateDiff(DateInterval.Day, _DateDueBeginRescheduled, _DateDueEndRescheduled))
                        _StatusNewEdit = "New"
                        _StatusGeneral = "Project"
                        _StatusCompletion = "Not completed"
                        _StatusDue = funSetStatusDue(_DateDueBeginRescheduled, _DateDueEndRescheduled)
                        _WorkDescription = "" '--> Work description
                        _Remarks = "" '--> Remarks
                        _Notes = "" '--> Notes 
                        _Incharged = frmZALVINIA.ZALVINIA.User.Position '--> Incharged person
                        _ContractorItemStamp = ""
                        _ContractorCard = ""
                        _TechnicalManagerItemStamp = ""
                        _TechnicalManagerCard = ""
                        _ManufacturerItemStamp = ""
                        _ManufacturerCard = ""
                        _PercentCompleted = 0
                        _Drawings = ""
                        _TechnicalDescriptionComponentItemStamp = ""
                        _IsMonit = False
                        _DateMonit = Date.Today
                        _MonitBySignature = ""

                        SetWorkOrderNumber(_CompanyDepartment, _GeneralDepartment, False)
                        Contractor = New clsMAAddress(_ConnectionString, False)
                        TechnicalManager = New clsMAAddress(_ConnectionString, False)
                        Manufacturer = New clsMAAddress(_ConnectionString, False)
                        DrawingsList = New ArrayList
                        _ContractorCard = funGetAddressCard(_ContractorItemStamp)
                        _TechnicalManagerCard = funGetAddressCard(_TechnicalManagerItemStamp)
                        _ManufacturerCard = funGetAddressCard(_ManufacturerItemStamp)
                    End If

                    reader.Close()
                    connection.Close()
                Catch ex As Exception
                    connection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Empty stamp: a new order with a new GUID and a generated number.
            _ItemStamp = Guid.NewGuid.ToString
            _IsDeleted = False
            _IsUrgent = False
            _IsReaded = False
            _IsReadedTechnicalManager = False
            _IsTechnicalDataEnclosed = False
            'General Data
            _IsApproved = False
            _Count = funSetWorkOrderCount()
            _Language = "Polish"
            _WorkOrderNumber = ""
            _WorkOrderTitle = ""
            _WorkOrderJobSource = ""
            _WorkType = ""
            _WorkOrderGroupTitle = ""
            _CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
            Select Case _CompanyDepartment
                Case "Ship"
                    _GeneralDepartment = frmZALVINIA.ZALVINIA.User.Department
                Case "Office"
                    _GeneralDepartment = ""
            End Select
            _ComponentNumber = ""
            _IsPart = False
            _ComponentTree = ""
            _ContractorType = "Service" '--> Service
            _CreatedBySingature = frmZALVINIA.ZALVINIA.User.UserSignature
            _ApproverdBySingature = "" '--> Approver
            _ReadedByTechnicalManagerSingature = "" '--> Readed by Technical Manager
            _DateIssue = Date.Today '--> Issue date
            _DateDueBegin = Date.Today '--> Begin
            _DateDueEnd = Date.Today '--> end
            _ReschedulingBegin = 0 '--> Reschedule begin
            _ReschedulingEnd = 0 '--> Reschedule end
            _ReschedulingReason = "" '--> Reason 
            _DateDueBeginRescheduled = _DateDueBegin.AddDays(_ReschedulingBegin)
            _DateDueEndRescheduled = _DateDueEnd.AddDays(_ReschedulingEnd)
            _DateRange = CInt(DateDiff(DateInterval.Day, _DateDueBeginRescheduled, _DateDueEndRescheduled))
            _StatusNewEdit = "New"
            _StatusGeneral = "Project"
            _StatusCompletion = "Not completed"
            _StatusDue = funSetStatusDue(_DateDueBeginRescheduled, _DateDueEndRescheduled)
            _WorkDescription = "" '--> Work description
            _Remarks = "" '--> Remarks
            _Notes = "" '--> Notes 
            _Incharged = frmZALVINIA.ZALVINIA.User.Position '--> Incharged person
            _ContractorItemStamp = ""
            _ContractorCard = ""
            _TechnicalManagerItemStamp = ""
            _TechnicalManagerCard = ""
            _ManufacturerItemStamp = ""
            _ManufacturerCard = ""
            _PercentCompleted = 0
            _Drawings = ""
            _TechnicalDescriptionComponentItemStamp = ""
            _IsMonit = False
            _DateMonit = Date.Today
            _MonitBySignature = ""

            SetWorkOrderNumber(_CompanyDepartment, _GeneralDepartment, False)
            Contractor = New clsMAAddress(_ConnectionString, False)
            TechnicalManager = New clsMAAddress(_ConnectionString, False)
            Manufacturer = New clsMAAddress(_ConnectionString, False)
            DrawingsList = New ArrayList
            _ContractorCard = funGetAddressCard(_ContractorItemStamp)
            _TechnicalManagerCard = funGetAddressCard(_TechnicalManagerItemStamp)
            _ManufacturerCard = funGetAddressCard(_ManufacturerItemStamp)
        End If
    End Sub
    ''' <summary>
    ''' Reloads an existing object in place by work order number, with the same field rules as the
    ''' number-based constructor. It relies on Vessel and _ConnectionString already set by a
    ''' constructor. An empty or unknown number resets the object to a new order with a new stamp
    ''' and a generated number.
    ''' </summary>
    Public Sub LoadByNumber(WorkOrderNumber As String, Optional UploadAddressesData As Boolean = True)

        'WorkOrderNumber
        _WorkOrderNumber = WorkOrderNumber
        ' An empty number resets the object to new-order defaults without reading any row.
        If _WorkOrderNumber <> "" Then
            If _ConnectionString <> "" Then
                Dim connection As New SqlConnection(_ConnectionString)
                Dim sqlQuery As String = "SELECT * FROM WOHeaders WHERE WOH_WorkOrderNumber=@WOH_WorkOrderNumber"
                Dim command As New SqlCommand(sqlQuery, connection)
                ' Same lookup as the number-based constructor; only the fields of this object
                ' change, not Vessel or the connection strings.
                command.Parameters.AddWithValue("@WOH_WorkOrderNumber", _WorkOrderNumber)
                Try
                    connection.Open()
                    Dim reader As SqlDataReader = command.ExecuteReader
                    'If reader has any row printout vlaues
                    If reader.Read Then
                        'ItemStamp
                        If reader("WOH_ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = reader("WOH_ItemStamp").ToString
                        End If
                        'IsDeleted
                        If reader("WOH_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(reader("WOH_IsDeleted"))
                        End If
                        'IsUrgent
                        If reader("WOH_IsUrgent") Is DBNull.Value Then
                            _IsUrgent = False
                        Else
                            _IsUrgent = CBool(reader("WOH_IsUrgent"))
                        End If
                        'IsReaded
                        If reader("WOH_IsReaded") Is DBNull.Value Then
                            _IsReaded = False
                        Else
                            _IsReaded = CBool(reader("WOH_IsReaded"))
                        End If
                        'IsReadedTechnicalManager
                        If reader("WOH_IsReadedTechnicalManager") Is DBNull.Value Then
                            _IsReadedTechnicalManager = False
                        Else
                            _IsReadedTechnicalManager = CBool(reader("WOH_IsReadedTechnicalManager"))
                        End If
                        'IsTechnicalDataEnclosed
                        If reader("WOH_IsTechnicalDataEnclosed") Is DBNull.Value Then
                            _IsTechnicalDataEnclosed = False
                        Else
                            _IsTechnicalDataEnclosed = CBool(reader("WOH_IsTechnicalDataEnclosed"))
                        End If
                        'isApproved
                        If reader("WOH_IsApproved") Is DBNull.Value Then
                            _IsApproved = False
                        Else
                            _IsApproved = CBool(reader("WOH_IsApproved"))
                        End If
                        'Count
                        If reader("WOH_Count") Is DBNull.Value Then
                            _Count = 0
                        Else
                            _Count = CInt(reader("WOH_Count"))
                        End If
                        'Language
                        If reader("WOH_Language") Is DBNull.Value Then
                            _Language = "Polish"
                        Else
                            _Language = reader("WOH_Language").ToString
                        End If
                        'WorkOrderTitle
                        If reader("WOH_WorkOrderTitle") Is DBNull.Value Then
                            _WorkOrderTitle = ""
                        Else
                            _WorkOrderTitle = reader("WOH_WorkOrderTitle").ToString
                        End If
                        'WorkOrderJobSource
                        If reader("WOH_WorkOrderJobSource") Is DBNull.Value Then
                            _WorkOrderJobSource = ""
                        Else
                            _WorkOrderJobSource = reader("WOH_WorkOrderJobSource").ToString
                        End If
                        'WorkType
                        If reader("WOH_WorkType") Is DBNull.Value Then
                            _WorkType = ""
                        Else
                            _WorkType = reader("WOH_WorkType").ToString
                        End If
                        'WorkOrderGroupTitle
                        If reader("WOH_WorkOrderGroupTitle") Is DBNull.Value Then
                            _WorkOrderGroupTitle = ""
                        Else
                            _WorkOrderGroupTitle = reader("WOH_WorkOrderGroupTitle").ToString
                        End If
                        'CompanyDepartment
                        If reader("WOH_CompanyDepartment") Is DBNull.Value Then
                            _CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
                        Else
                            _CompanyDepartment = reader("WOH_CompanyDepartment").ToString
                        End If
                        'Department
                        If reader("WOH_GeneralDepartment") Is DBNull.Value Then
                            Select Case _CompanyDepartment
                                Case "Ship"
                                    _GeneralDepartment = frmZALVINIA.ZALVINIA.User.Department
                                Case "Office"
                                    _GeneralDepartment = ""
                            End Select
                        Else
                            _GeneralDepartment = reader("WOH_GeneralDepartment").ToString
                        End If
                        'ComponentNumber
                        If reader("WOH_ComponentNumber") Is DBNull.Value Then
                            _ComponentNumber = ""
                        Else
                            _ComponentNumber = reader("WOH_ComponentNumber").ToString
                        End If
                        'ContractorType
                        If reader("WOH_ContractorType") Is DBNull.Value Then
                            _ContractorType = "Service" '--> Service
                        Else
                            _ContractorType = reader("WOH_ContractorType").ToString
                        End If
                        'CreatedBySingature
                        If reader("WOH_CreatedBySingature") Is DBNull.Value Then
                            _CreatedBySingature = ""
                        Else
                            _CreatedBySingature = reader("WOH_CreatedBySingature").ToString
                        End If
                        'ApproverdBySingature
                        If reader("WOH_ApprovedBySingature") Is DBNull.Value Then
                            _ApproverdBySingature = "" '--> Approver
                        Else
                            _ApproverdBySingature = reader("WOH_ApprovedBySingature").ToString
                        End If
                        'ReadedByTechnicalManagerSingature
                        If reader("WOH_ReadedByTechnicalManagerSingature") Is DBNull.Value Then
                            _ReadedByTechnicalManagerSingature = "" '--> Readed by Technical Manager
                        Else
                            _ReadedByTechnicalManagerSingature = reader("WOH_ReadedByTechnicalManagerSingature").ToString
                        End If
                        'DateIssue
                        If reader("WOH_DateIssue") Is DBNull.Value Then
                            _DateIssue = Date.Today '--> Issue date
                        Else
                            _DateIssue = CDate(reader("WOH_DateIssue"))
                        End If
                        'DateDueBegin
                        If reader("WOH_DateDueBegin") Is DBNull.Value Then
                            _DateDueBegin = Date.Today '--> Begin
                        Else
                            _DateDueBegin = CDate(reader("WOH_DateDueBegin"))
                        End If
                        'DateDueEnd
                        If reader("WOH_DateDueEnd") Is DBNull.Value Then
                            _DateDueEnd = Date.Today '--> end
                        Else
                            _DateDueEnd = CDate(reader("WOH_DateDueEnd"))
                        End If
                        'ReschedulingBegin
                        If reader("WOH_ReschedulingBegin") Is DBNull.Value Then
                            _ReschedulingBegin = 0 '--> Reschedule begin
                        Else
                            _ReschedulingBegin = CInt(reader("WOH_ReschedulingBegin"))
                        End If
                        'ReschedulingEnd
                        If reader("WOH_ReschedulingEnd") Is DBNull.Value Then
                            _ReschedulingEnd = 0 '--> Reschedule end
                        Else
                            _ReschedulingEnd = CInt(reader("WOH_ReschedulingEnd"))
                        End If
                        'ReschedulingReason
                        If reader("WOH_ReschedulingReason") Is DBNull.Value Then
                            _ReschedulingReason = "" '--> Reason 
                        Else
                            _ReschedulingReason = reader("WOH_ReschedulingReason").ToString
                        End If
                        'DateDueBeginRescheduled
                        _DateDueBeginRescheduled = _DateDueBegin.AddDays(_ReschedulingBegin)
                        'DateDueEndRescheduled
                        _DateDueEndRescheduled = _DateDueEnd.AddDays(_ReschedulingEnd)
                        _DateRange = CInt(DateDiff(DateInterval.Day, _DateDueBeginRescheduled, _DateDueEndRescheduled))
                        'StatusNewEdit
                        If reader("WOH_StatusNewEdit") Is DBNull.Value Then
                            _StatusNewEdit = ""
                        Else
                            _StatusNewEdit = reader("WOH_StatusNewEdit").ToString
                        End If
                        'StatusGeneral
                        If reader("WOH_StatusGeneral") Is DBNull.Value Then
                            _StatusGeneral = ""
                        Else
                            _StatusGeneral = reader("WOH_StatusGeneral").ToString
                        End If
                        'StatusCompletion
                        If reader("WOH_StatusCompletion") Is DBNull.Value Then
                            _StatusCompletion = ""
                        Else
                            _StatusCompletion = reader("WOH_StatusCompletion").ToString
                        End If
                        'StatusDue
                        _StatusDue = funSetStatusDue(_DateDueBeginRescheduled, _DateDueEndRescheduled)
                        'WorkDescription
                        If reader("WOH_WorkDescription") Is DBNull.Value Then
                            _WorkDescription = ""
                        Else
                            _WorkDescription = reader("WOH_WorkDescription").ToString
                        End If
                        'Remarks
                        If reader("WOH_Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = reader("WOH_Remarks").ToString
                        End If
                        'Notes
                        If reader("WOH_Notes") Is DBNull.Value Then
                            _Notes = "" '--> Notes 
                        Else
                            _Notes = reader("WOH_Notes").ToString
                        End If
                        'Incharged
                        If reader("WOH_Incharged") Is DBNull.Value Then
                            _Incharged = "" '--> Incharged person
                        Else
                            _Incharged = reader("WOH_Incharged").ToString
                        End If
                        'ContractorItemStamp
                        If reader("WOH_ContractorItemStamp") Is DBNull.Value Then
                            _ContractorItemStamp = ""
                        Else
                            _ContractorItemStamp = reader("WOH_ContractorItemStamp").ToString
                        End If
                        'TechnicalManagerItemStamp
                        If reader("WOH_TechnicalManagerItemStamp") Is DBNull.Value Then
                            _TechnicalManagerItemStamp = ""
                        Else
                            _TechnicalManagerItemStamp = reader("WOH_TechnicalManagerItemStamp").ToString
                        End If
                        'ManufacturerItemStamp
                        If reader("WOH_ManufacturerItemStamp") Is DBNull.Value Then
                            _ManufacturerItemStamp = ""
                        Else
                            _ManufacturerItemStamp = reader("WOH_ManufacturerItemStamp").ToString
                        End If
                        'PercentComplited
                        If reader("WOH_PercentCompleted") Is DBNull.Value Then
                            _PercentCompleted = 0
                        Else
                            _PercentCompleted = CInt(reader("WOH_PercentCompleted"))
                        End If
                        'Drawings
                        If reader("WOH_Drawings") Is DBNull.Value Then
                            _Drawings = ""
                        Else
                            _Drawings = reader("WOH_Drawings").ToString
                        End If
                        'TechnicalDescriptionComponentItemStamp
                        If reader("WOH_TechnicalDescriptionComponentItemStamp") Is DBNull.Value Then
                            _TechnicalDescriptionComponentItemStamp = ""
                        Else
                            _TechnicalDescriptionComponentItemStamp = reader("WOH_TechnicalDescriptionComponentItemStamp").ToString
                        End If
                        'IsMonit
                        If reader("WOH_IsMonit") Is DBNull.Value Then
                            _IsMonit = False
                        Else
                            _IsMonit = CBool(reader("WOH_IsMonit"))
                        End If
                        'DateMonit
                        If reader("WOH_DateMonit") Is DBNull.Value Then
                            _DateMonit = Date.Today
                        Else
                            _DateMonit = CDate(reader("WOH_DateMonit"))
                        End If
                        'MonitBySignature
                        If reader("WOH_MonitBySingature") Is DBNull.Value Then
                            _MonitBySignature = ""
                        Else
                            _MonitBySignature = reader("WOH_MonitBySingature").ToString
                        End If

                        'IsPart
                        SetIsPart()
                        ' The same choice between full and lightweight load as in the constructor
                        ' taking UploadAddressesData.
                        If UploadAddressesData Then
                            Contractor = New clsMAAddress(_ContractorItemStamp, _ConnectionString, False)
                            TechnicalManager = New clsMAAddress(_TechnicalManagerItemStamp, _ConnectionString, False)
                            Manufacturer = New clsMAAddress(_ManufacturerItemStamp, _ConnectionString, False)
                            DrawingsList = New ArrayList
                            _ContractorCard = funGetAddressCard(_ContractorItemStamp)
                            _TechnicalManagerCard = funGetAddressCard(_TechnicalManagerItemStamp)
                            _ManufacturerCard = funGetAddressCard(_ManufacturerItemStamp)
                            _ComponentTree = funGetComponentTree()
                            DrawingsList = modCom.ParseStringToArray(_Drawings, "#")
                        Else
                            Contractor = New clsMAAddress(_ConnectionString, False)
                            TechnicalManager = New clsMAAddress(_ConnectionString, False)
                            Manufacturer = New clsMAAddress(_ConnectionString, False)
                            DrawingsList = New ArrayList
                            _ContractorCard = ""
                            _TechnicalManagerCard = ""
                            _ComponentTree = ""
                        End If

                    Else
                        ' As in the constructors, this not-found branch assigns a new
                        ' _ItemStamp, so a later UpdateEdit or UpdateDelete does not act on the
                        ' earlier row.
                        _ItemStamp = Guid.NewGuid.ToString
                        _IsDeleted = False
                        _IsUrgent = False
                        _IsReaded = False
                        _IsReadedTechnicalManager = False
                        _IsTechnicalDataEnclosed = False
                        'General Data
                        _IsApproved = False
                        _Count = funSetWorkOrderCount()
                        _Language = "Polish"
                        _WorkOrderNumber = ""
                        _WorkOrderTitle = ""
                        _WorkOrderJobSource = ""
                        _WorkType = ""
                        _WorkOrderGroupTitle = ""
                        _CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
                        Select Case _CompanyDepartment
                            Case "Ship"
                                _GeneralDepartment = frmZALVINIA.ZALVINIA.User.Department
                            Case "Office"
                                _GeneralDepartment = ""
                        End Select
                        _ComponentNumber = ""
                        _IsPart = False
                        _ComponentTree = ""
                        _ContractorType = "Service" '--> Service
                        _CreatedBySingature = frmZALVINIA.ZALVINIA.User.UserSignature
                        _ApproverdBySingature = "" '--> Approver
                        _DateIssue = Date.Today '--> Issue date
                        _DateDueBegin = Date.Today '--> Begin
                        _DateDueEnd = Date.Today '--> end
                        _ReschedulingBegin = 0 '--> Reschedule begin
                        _ReschedulingEnd = 0 '--> Reschedule end
                        _ReschedulingReason = "" '--> Reason 
                        _DateDueBeginRescheduled = _DateDueBegin.AddDays(_ReschedulingBegin)
                        _DateDueEndRescheduled = _DateDueEnd.AddDays(_ReschedulingEnd)
                        _DateRange = CInt(DateDiff(DateInterval.Day, _DateDueBeginRescheduled, _DateDueEndRescheduled))
                        _StatusNewEdit = "New"
                        _StatusGeneral = "Project"
                        _StatusCompletion = "Not completed"
                        _StatusDue = funSetStatusDue(_DateDueBeginRescheduled, _DateDueEndRescheduled)
                        _WorkDescription = "" '--> Work description
                        _Remarks = "" '--> Remarks
                        _Notes = "" '--> Notes 
                        _Incharged = frmZALVINIA.ZALVINIA.User.Position '--> Incharged person
                        _ContractorItemStamp = ""
                        _ContractorCard = ""
                        _TechnicalManagerItemStamp = ""
                        _TechnicalManagerCard = ""
                        _ManufacturerItemStamp = ""
                        _ManufacturerCard = ""
                        _PercentCompleted = 0
                        _Drawings = ""
                        _TechnicalDescriptionComponentItemStamp = ""
                        _IsMonit = False
                        _DateMonit = Date.Today
                        _MonitBySignature = ""

                        ' The generated number replaces the one that was requested and not found.
                        SetWorkOrderNumber(_CompanyDepartment, _GeneralDepartment, False)
                        Contractor = New clsMAAddress(_ConnectionString, False)
                        TechnicalManager = New clsMAAddress(_ConnectionString, False)
                        Manufacturer = New clsMAAddress(_ConnectionString, False)
                        DrawingsList = New ArrayList
                        _ContractorCard = funGetAddressCard(_ContractorItemStamp)
                        _TechnicalManagerCard = funGetAddressCard(_TechnicalManagerItemStamp)
                        _ManufacturerCard = funGetAddressCard(_ManufacturerItemStamp)
                    End If
                    reader.Close()
                    connection.Close()
                Catch ex As Exception
                    connection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Reset path for an empty number: each field assigned below gets its new-order value,
            ' and a new number is generated.
            _ItemStamp = Guid.NewGuid.ToString
            _IsDeleted = False
            _IsUrgent = False
            _IsReaded = False
            _IsReadedTechnicalManager = False
            _IsTechnicalDataEnclosed = False
            'General Data
            _IsApproved = False
            _Count = funSetWorkOrderCount()
            _Language = "Polish"
            _WorkOrderNumber = ""
            _WorkOrderTitle = ""
            _WorkOrderJobSource = ""
            _WorkType = ""
            _WorkOrderGroupTitle = ""
            _CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
            Select Case _CompanyDepartment
                Case "Ship"
                    _GeneralDepartment = frmZALVINIA.ZALVINIA.User.Department
                Case "Office"
                    _GeneralDepartment = ""
            End Select
            _ComponentNumber = ""
            _IsPart = False
            _ComponentTree = ""
            _ContractorType = "Service" '--> Service
            _CreatedBySingature = frmZALVINIA.ZALVINIA.User.UserSignature
            _ApproverdBySingature = "" '--> Approver
            _DateIssue = Date.Today '--> Issue date
            _DateDueBegin = Date.Today '--> Begin
            _DateDueEnd = Date.Today '--> end
            _ReschedulingBegin = 0 '--> Reschedule begin
            _ReschedulingEnd = 0 '--> Reschedule end
            _ReschedulingReason = "" '--> Reason 
            _DateDueBeginRescheduled = _DateDueBegin.AddDays(_ReschedulingBegin)
            _DateDueEndRescheduled = _DateDueEnd.AddDays(_ReschedulingEnd)
            _DateRange = CInt(DateDiff(DateInterval.Day, _DateDueBeginRescheduled, _DateDueEndRescheduled))
            _StatusNewEdit = "New"
            _StatusGeneral = "Project"
            _StatusCompletion = "Not completed"
            _StatusDue = funSetStatusDue(_DateDueBeginRescheduled, _DateDueEndRescheduled)
            _WorkDescription = "" '--> Work description
            _Remarks = "" '--> Remarks
            _Notes = "" '--> Notes 
            _Incharged = frmZALVINIA.ZALVINIA.User.Position '--> Incharged person
            _ContractorItemStamp = ""
            _ContractorCard = ""
            _TechnicalManagerItemStamp = ""
            _TechnicalManagerCard = ""
            _ManufacturerItemStamp = ""
            _ManufacturerCard = ""
            _PercentCompleted = 0
            _Drawings = ""
            _TechnicalDescriptionComponentItemStamp = ""
            _IsMonit = False
            _DateMonit = Date.Today
            _MonitBySignature = ""

            SetWorkOrderNumber(_CompanyDepartment, _GeneralDepartment, False)
            Contractor = New clsMAAddress(_ConnectionString, False)
            TechnicalManager = New clsMAAddress(_ConnectionString, False)
            Manufacturer = New clsMAAddress(_ConnectionString, False)
            DrawingsList = New ArrayList
            _ContractorCard = funGetAddressCard(_ContractorItemStamp)
            _TechnicalManagerCard = funGetAddressCard(_TechnicalManagerItemStamp)
            _ManufacturerCard = funGetAddressCard(_ManufacturerItemStamp)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the three cards and address objects from the current item stamps. Call it after
    ''' changing a stamp so that the display text and the objects UpdateEdit compares match what
    ''' will be stored.
    ''' </summary>
    Public Sub RefreshCards()
        _ContractorCard = funGetAddressCard(_ContractorItemStamp)
        _TechnicalManagerCard = funGetAddressCard(_TechnicalManagerItemStamp)
        _ManufacturerCard = funGetAddressCard(_ManufacturerItemStamp)

        ' The cards and the objects each construct their own clsMAAddress, so this makes two loads
        ' per address.
        Contractor = New clsMAAddress(_ContractorItemStamp, _ConnectionString, False)
        TechnicalManager = New clsMAAddress(_TechnicalManagerItemStamp, _ConnectionString, False)
        Manufacturer = New clsMAAddress(_ManufacturerItemStamp, _ConnectionString, False)
    End Sub
    ''' <summary>
    ''' Recomputes the shifted dates, range and due status from the current planned dates and
    ''' offsets, then saves the whole header through UpdateEdit, so any other unsaved changes are
    ''' stored as well. Example: planned end on day 20 with ReschedulingEnd 3 gives day 23; on day
    ''' 21, with the begin not after today, the status becomes "In window".
    ''' </summary>
    Public Sub RefreshReshedulingData()
        _DateDueBeginRescheduled = _DateDueBegin.AddDays(_ReschedulingBegin)
        _DateDueEndRescheduled = _DateDueEnd.AddDays(_ReschedulingEnd)
        _DateRange = CInt(DateDiff(DateInterval.Day, _DateDueBeginRescheduled, _DateDueEndRescheduled))
        ' The status itself is not stored. The shifted dates matter to UpdateEdit, which logs
        ' due-date changes by comparing them with the stored row's recomputed dates.
        _StatusDue = funSetStatusDue(_DateDueBeginRescheduled, _DateDueEndRescheduled)
        ' Called as not from export and with no sync file; the result code of UpdateEdit is
        ' discarded.
        UpdateEdit(False, "")
    End Sub
    ''' <summary>
    ''' Inserts this header as a new row. It first checks that no row has the same stamp (-1 if one
    ''' does), then rebuilds the count part of the number, inserts the stored columns and switches
    ''' StatusNewEdit to "Edit". It then calls clsExportLogger with code "N" and clsMALogItemItem
    ''' with "New". Returns the ExecuteNonQuery row count, or -4 without a connection string; after
    ''' a shown exception the function ends without a Return, so the caller gets 0.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If _ConnectionString <> "" Then
            Dim connection As New SqlConnection(_ConnectionString)
            Dim sqlQuery As String = "SELECT * FROM WOHeaders WHERE WOH_ItemStamp=@WOH_ItemStamp"
            Dim command As New SqlCommand(sqlQuery, connection)
            ' The duplicate check compares item stamps only; it does not look at work order
            ' numbers.
            command.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                'If reader has any row printout vlaues
                If reader.Read Then
                    ' A duplicate stamp returns -1 before anything is written.
                    connection.Close()
                    Return -1
                Else
                    reader.Close()
                    ' INSERT without a column list, so the placeholders must follow the column
                    ' order of WOHeaders exactly. The order of the AddWithValue calls below does
                    ' not matter, because parameters are matched by name. A new table column needs
                    ' its placeholder added in the right position here.
                    sqlQuery = "INSERT INTO WOHeaders VALUES " &
                            "(@WOH_ItemStamp, @WOH_IsDeleted, @WOH_IsUrgent, @WOH_IsReaded, " &
                            "@WOH_IsReadedTechnicalManager, @WOH_IsTechnicalDataEnclosed, @WOH_Count, @WOH_Language, " &
                            "@WOH_WorkOrderNumber, @WOH_WorkOrderTitle, @WOH_WorkOrderJobSource, " &
                            "@WOH_WorkType, @WOH_WorkOrderGroupTitle, @WOH_CompanyDepartment, " &
                            "@WOH_GeneralDepartment, @WOH_ComponentNumber, @WOH_ContractorType, " &
                            "@WOH_CreatedBySingature, @WOH_ReadedByTechnicalManagerSingature, @WOH_DateIssue, " &
                            "@WOH_DateDueBegin, @WOH_DateDueEnd, @WOH_ReschedulingBegin, " &
                            "@WOH_ReschedulingEnd, @WOH_ReschedulingReason, @WOH_StatusNewEdit, " &
                            "@WOH_StatusGeneral, @WOH_StatusCompletion, @WOH_WorkDescription, " &
                            "@WOH_Remarks, @WOH_Notes, @WOH_Incharged, @WOH_ContractorItemStamp, " &
                            "@WOH_TechnicalManagerItemStamp, @WOH_ManufacturerItemStamp, @WOH_PercentCompleted, " &
                            "@WOH_Drawings, @WOH_TechnicalDescriptionComponentItemStamp, @WOH_IsApproved, " &
                            "@WOH_ApprovedBySingature, @WOH_IsMonit, @WOH_DateMonit, @WOH_MonitBySingature)"
                    ' A second command can run on the same connection because the first reader was
                    ' closed just above.
                    Dim commandNew As New SqlCommand(sqlQuery, connection)
                    commandNew.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
                    commandNew.Parameters.AddWithValue("@WOH_IsDeleted", _IsDeleted)
                    commandNew.Parameters.AddWithValue("@WOH_IsUrgent", _IsUrgent)
                    commandNew.Parameters.AddWithValue("@WOH_IsReaded", _IsReaded)
                    commandNew.Parameters.AddWithValue("@WOH_IsReadedTechnicalManager", _IsReadedTechnicalManager)
                    commandNew.Parameters.AddWithValue("@WOH_IsTechnicalDataEnclosed", _IsTechnicalDataEnclosed)
                    commandNew.Parameters.AddWithValue("@WOH_IsApproved", _IsApproved)
                    ' @WOH_Count is bound with the current _Count before procSetWorkOrderNumber
                    ' runs. The Integer is boxed at this point, so the later change to _Count does
                    ' not alter this parameter.
                    commandNew.Parameters.AddWithValue("@WOH_Count", _Count)
                    commandNew.Parameters.AddWithValue("@WOH_Language", _Language)
                    ' Re-reads the count and rebuilds _WorkOrderNumber right before it is bound,
                    ' so the stored number uses the highest count at insert time plus one. It
                    ' slices the number at fixed positions, so _WorkOrderNumber must already be in
                    ' the generated format.
                    procSetWorkOrderNumber()
                    commandNew.Parameters.AddWithValue("@WOH_WorkOrderNumber", _WorkOrderNumber)
                    commandNew.Parameters.AddWithValue("@WOH_WorkOrderTitle", _WorkOrderTitle)
                    commandNew.Parameters.AddWithValue("@WOH_WorkOrderJobSource", _WorkOrderJobSource)
                    commandNew.Parameters.AddWithValue("@WOH_WorkType", _WorkType)
                    commandNew.Parameters.AddWithValue("@WOH_WorkOrderGroupTitle", _WorkOrderGroupTitle)
                    commandNew.Parameters.AddWithValue("@WOH_CompanyDepartment", _CompanyDepartment)
                    commandNew.Parameters.AddWithValue("@WOH_GeneralDepartment", _GeneralDepartment)
                    commandNew.Parameters.AddWithValue("@WOH_ComponentNumber", _ComponentNumber)
                    commandNew.Parameters.AddWithValue("@WOH_ContractorType", _ContractorType)
                    commandNew.Parameters.AddWithValue("@WOH_CreatedBySingature", _CreatedBySingature)
                    commandNew.Parameters.AddWithValue("@WOH_ApprovedBySingature", _ApproverdBySingature)
                    commandNew.Parameters.AddWithValue("@WOH_ReadedByTechnicalManagerSingature", _ReadedByTechnicalManagerSingature)
                    commandNew.Parameters.AddWithValue("@WOH_DateIssue", _DateIssue)
                    commandNew.Parameters.AddWithValue("@WOH_DateDueBegin", _DateDueBegin)
                    commandNew.Parameters.AddWithValue("@WOH_DateDueEnd", _DateDueEnd)
                    commandNew.Parameters.AddWithValue("@WOH_ReschedulingBegin", _ReschedulingBegin)
                    commandNew.Parameters.AddWithValue("@WOH_ReschedulingEnd", _ReschedulingEnd)
                    commandNew.Parameters.AddWithValue("@WOH_ReschedulingReason", _ReschedulingReason)
                    commandNew.Parameters.AddWithValue("@WOH_StatusNewEdit", _StatusNewEdit)
                    commandNew.Parameters.AddWithValue("@WOH_StatusGeneral", _StatusGeneral)
                    commandNew.Parameters.AddWithValue("@WOH_StatusCompletion", _StatusCompletion)
                    commandNew.Parameters.AddWithValue("@WOH_WorkDescription", _WorkDescription)
                    commandNew.Parameters.AddWithValue("@WOH_Remarks", _Remarks)
                    commandNew.Parameters.AddWithValue("@WOH_Notes", _Notes)
                    commandNew.Parameters.AddWithValue("@WOH_Incharged", _Incharged)
                    commandNew.Parameters.AddWithValue("@WOH_ContractorItemStamp", _ContractorItemStamp)
                    commandNew.Parameters.AddWithValue("@WOH_TechnicalManagerItemStamp", _TechnicalManagerItemStamp)
                    commandNew.Parameters.AddWithValue("@WOH_ManufacturerItemStamp", _ManufacturerItemStamp)
                    commandNew.Parameters.AddWithValue("@WOH_PercentCompleted", _PercentCompleted)
                    commandNew.Parameters.AddWithValue("@WOH_Drawings", _Drawings)
                    commandNew.Parameters.AddWithValue("@WOH_TechnicalDescriptionComponentItemStamp", _TechnicalDescriptionComponentItemStamp)
                    commandNew.Parameters.AddWithValue("@WOH_IsMonit", _IsMonit)
                    commandNew.Parameters.AddWithValue("@WOH_DateMonit", _DateMonit)
                    commandNew.Parameters.AddWithValue("@WOH_MonitBySingature", _MonitBySignature)
                    ' The parameter already holds "New" (strings are immutable), so the new row
                    ' stores "New" while the object now reports "Edit" for later UpdateEdit calls.
                    _StatusNewEdit = "Edit"

                    'ExportLoger
                    Dim ReturnValue = commandNew.ExecuteNonQuery
                    ' Closed before logging; each logger below receives the connection string, not
                    ' this connection.
                    connection.Close()
                    ' Export entry with action "N" for the new stamp; SyncFileName and
                    ' IsFromExport are passed through unchanged.
                    Dim LogIt As New clsExportLogger("_clsExWOWorkOrderHeader", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem,
                             ConnectionString, "", SyncFileName, "")
                    LogIt.UpdateNewEntry(IsFromExport)

                    'LogItem
                    Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "New", "", "", "", frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                    ' Change-log entry for the creation, with the number and title as they stand
                    ' after the rebuild above.
                    lLogItem.UpdateNew()

                    Return ReturnValue
                End If
            Catch ex As Exception
                connection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' -4 is the code every save method in this class uses for a missing connection string.
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Writes all editable columns of the existing row found by stamp and logs what changed. Before
    ''' writing, it loads the stored row into excWOWorkOrderHeader through the stamp constructor. It
    ''' then compares title, in-charge, urgency, technical manager, contractor type, contractor,
    ''' description, shifted due dates and status transitions, creating one change-log entry per
    ''' difference. Returns the affected row count, -2 when the stamp is not stored, -4 without a
    ''' connection string.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            ' The snapshot must be built before the UPDATE runs, or it would read the new values
            ' and log no differences. If the stamp is not stored, the snapshot falls back to a
            ' new-order object and generates a number, but that object goes unused because the
            ' method returns -2.
            Dim excWOWorkOrderHeader As New clsWOWorkOrderHeader(Vessel, _ItemStamp)
            Dim connection As New SqlConnection(_ConnectionString)
            Dim sqlQuery As String = "SELECT * FROM WOHeaders WHERE WOH_ItemStamp=@WOH_ItemStamp"
            Dim command As New SqlCommand(sqlQuery, connection)
            command.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                'If reader has any row printout vlaues
                If reader.Read Then
                    reader.Close()
                    ' The SET list leaves out IsDeleted, IsReaded, IsReadedTechnicalManager,
                    ' ReadedByTechnicalManagerSingature, IsApproved and ApprovedBySingature, which
                    ' change only through their own methods. WOH_ItemStamp is set to itself, so
                    ' the key does not change here.
                    sqlQuery = "UPDATE WOHeaders SET WOH_ItemStamp=@WOH_ItemStamp, WOH_IsUrgent=@WOH_IsUrgent, " &
                            "WOH_IsTechnicalDataEnclosed=@WOH_IsTechnicalDataEnclosed, " &
                            "WOH_Count=@WOH_Count, WOH_Language=@WOH_Language, WOH_WorkOrderNumber=@WOH_WorkOrderNumber, " &
                            "WOH_WorkOrderTitle=@WOH_WorkOrderTitle, WOH_WorkOrderJobSource=@WOH_WorkOrderJobSource, " &
                            "WOH_WorkType=@WOH_WorkType, WOH_WorkOrderGroupTitle=@WOH_WorkOrderGroupTitle, " &
                            "WOH_CompanyDepartment=@WOH_CompanyDepartment, WOH_GeneralDepartment=@WOH_GeneralDepartment, " &
                            "WOH_ComponentNumber=@WOH_ComponentNumber, WOH_ContractorType=@WOH_ContractorType, " &
                            "WOH_CreatedBySingature=@WOH_CreatedBySingature, " &
                            "WOH_DateIssue=@WOH_DateIssue, WOH_DateDueBegin=@WOH_DateDueBegin, WOH_DateDueEnd=@WOH_DateDueEnd, " &
                            "WOH_ReschedulingBegin=@WOH_ReschedulingBegin, WOH_ReschedulingEnd=@WOH_ReschedulingEnd, " &
                            "WOH_ReschedulingReason=@WOH_ReschedulingReason, " &
                            "WOH_StatusNewEdit=@WOH_StatusNewEdit, WOH_StatusGeneral=@WOH_StatusGeneral, " &
                            "WOH_StatusCompletion=@WOH_StatusCompletion, WOH_WorkDescription=@WOH_WorkDescription, " &
                            "WOH_Remarks=@WOH_Remarks, WOH_Notes=@WOH_Notes, WOH_Incharged=@WOH_Incharged, " &
                            "WOH_ContractorItemStamp=@WOH_ContractorItemStamp, " &
                            "WOH_TechnicalManagerItemStamp=@WOH_TechnicalManagerItemStamp, " &
                            "WOH_ManufacturerItemStamp=@WOH_ManufacturerItemStamp, WOH_PercentCompleted=@WOH_PercentCompleted, " &
                            "WOH_Drawings=@WOH_Drawings, " &
                            "WOH_TechnicalDescriptionComponentItemStamp=@WOH_TechnicalDescriptionComponentItemStamp, " &
                            "WOH_IsMonit=@WOH_IsMonit, WOH_DateMonit=@WOH_DateMonit, WOH_MonitBySingature=@WOH_MonitBySingature WHERE WOH_ItemStamp=@WOH_ItemStamp"
                    ' As in UpdateNew, the order of the bindings does not matter; each name must
                    ' match the SET text.
                    Dim commandEdit As New SqlCommand(sqlQuery, connection)
                    commandEdit.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
                    commandEdit.Parameters.AddWithValue("@WOH_IsUrgent", _IsUrgent)
                    commandEdit.Parameters.AddWithValue("@WOH_IsTechnicalDataEnclosed", _IsTechnicalDataEnclosed)
                    commandEdit.Parameters.AddWithValue("@WOH_Count", _Count)
                    commandEdit.Parameters.AddWithValue("@WOH_Language", _Language)
                    commandEdit.Parameters.AddWithValue("@WOH_WorkOrderNumber", _WorkOrderNumber)
                    commandEdit.Parameters.AddWithValue("@WOH_WorkOrderTitle", _WorkOrderTitle)
                    commandEdit.Parameters.AddWithValue("@WOH_WorkOrderJobSource", _WorkOrderJobSource)
                    commandEdit.Parameters.AddWithValue("@WOH_WorkType", _WorkType)
                    commandEdit.Parameters.AddWithValue("@WOH_WorkOrderGroupTitle", _WorkOrderGroupTitle)
                    commandEdit.Parameters.AddWithValue("@WOH_CompanyDepartment", _CompanyDepartment)
                    commandEdit.Parameters.AddWithValue("@WOH_GeneralDepartment", _GeneralDepartment)
                    commandEdit.Parameters.AddWithValue("@WOH_ComponentNumber", _ComponentNumber)
                    commandEdit.Parameters.AddWithValue("@WOH_ContractorType", _ContractorType)
                    commandEdit.Parameters.AddWithValue("@WOH_CreatedBySingature", _CreatedBySingature)
                    commandEdit.Parameters.AddWithValue("@WOH_DateIssue", _DateIssue)
                    commandEdit.Parameters.AddWithValue("@WOH_DateDueBegin", _DateDueBegin)
                    commandEdit.Parameters.AddWithValue("@WOH_DateDueEnd", _DateDueEnd)
                    commandEdit.Parameters.AddWithValue("@WOH_ReschedulingBegin", _ReschedulingBegin)
                    commandEdit.Parameters.AddWithValue("@WOH_ReschedulingEnd", _ReschedulingEnd)
                    commandEdit.Parameters.AddWithValue("@WOH_ReschedulingReason", _ReschedulingReason)
                    commandEdit.Parameters.AddWithValue("@WOH_StatusNewEdit", _StatusNewEdit)
                    commandEdit.Parameters.AddWithValue("@WOH_StatusGeneral", _StatusGeneral)
                    commandEdit.Parameters.AddWithValue("@WOH_StatusCompletion", _StatusCompletion)
                    commandEdit.Parameters.AddWithValue("@WOH_WorkDescription", _WorkDescription)
                    commandEdit.Parameters.AddWithValue("@WOH_Remarks", _Remarks)
                    commandEdit.Parameters.AddWithValue("@WOH_Notes", _Notes)
                    commandEdit.Parameters.AddWithValue("@WOH_Incharged", _Incharged)
                    commandEdit.Parameters.AddWithValue("@WOH_ContractorItemStamp", _ContractorItemStamp)
                    commandEdit.Parameters.AddWithValue("@WOH_TechnicalManagerItemStamp", _TechnicalManagerItemStamp)
                    commandEdit.Parameters.AddWithValue("@WOH_ManufacturerItemStamp", _ManufacturerItemStamp)
                    commandEdit.Parameters.AddWithValue("@WOH_PercentCompleted", _PercentCompleted)
                    commandEdit.Parameters.AddWithValue("@WOH_Drawings", _Drawings)
                    commandEdit.Parameters.AddWithValue("@WOH_TechnicalDescriptionComponentItemStamp", _TechnicalDescriptionComponentItemStamp)
                    commandEdit.Parameters.AddWithValue("@WOH_IsMonit", _IsMonit)
                    commandEdit.Parameters.AddWithValue("@WOH_DateMonit", _DateMonit)
                    commandEdit.Parameters.AddWithValue("@WOH_MonitBySingature", _MonitBySignature)
                    ' Row count of the UPDATE; the stamp was found just before, so normally 1.
                    Dim returnValue = commandEdit.ExecuteNonQuery
                    connection.Close()
                    ' Export entry with action "E". It is written before the change checks and
                    ' even when no compared field differs.
                    Dim LogIt As New clsExportLogger("_clsExWOWorkOrderHeader", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem,
                             ConnectionString, "", SyncFileName, "")
                    LogIt.UpdateNewEntry(IsFromExport)
                    'LogItem
                    If Not excWOWorkOrderHeader Is Nothing Then
                        ' Each comparison below creates its own change-log entry holding the old
                        ' and new values, so one save can write several entries.
                        If excWOWorkOrderHeader.WorkOrderTitle <> WorkOrderTitle Then
                            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Title",
                                                                 excWOWorkOrderHeader.WorkOrderTitle, WorkOrderTitle, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            lLogItem.UpdateNew()
                        End If
                        ' The in-charge check is plain text equality between the stored and
                        ' current values.
                        If excWOWorkOrderHeader.Incharged <> Incharged Then
                            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Incharged person",
                                                                 excWOWorkOrderHeader.Incharged, Incharged, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            lLogItem.UpdateNew()
                        End If

                        ' Urgency is logged as the words "Urgent" or "Not urgent", not as Boolean
                        ' values.
                        If excWOWorkOrderHeader.IsUrgent <> IsUrgent Then
                            Dim PrevisuosPriority As String = ""
                            Dim NewPriority As String = ""
                            If excWOWorkOrderHeader.IsUrgent Then
                                PrevisuosPriority = "Urgent"
                            Else
                                PrevisuosPriority = "Not urgent"
                            End If
                            If IsUrgent Then
                                NewPriority = "Urgent"
                            Else
                                NewPriority = "Not urgent"
                            End If

                            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Order priority",
                                                                 PrevisuosPriority, NewPriority, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            lLogItem.UpdateNew()

                        End If

                        ' The technical manager is compared by contact-person name and the
                        ' contractor by VOYAddressNumber, both from the loaded address objects
                        ' rather than the item stamps. If this object's address objects were not
                        ' reloaded after a stamp changed, no entry is written.
                        If excWOWorkOrderHeader.TechnicalManager.ContactPerson <> TechnicalManager.ContactPerson Then
                            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Technical manager",
                                                                 excWOWorkOrderHeader.TechnicalManager.ContactPerson, TechnicalManager.ContactPerson, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            lLogItem.UpdateNew()
                        End If
                        ' Contractor type is compared as text; new orders and null rows default to
                        ' "Service".
                        If excWOWorkOrderHeader.ContractorType <> ContractorType Then
                            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Contractor type",
                                                                 excWOWorkOrderHeader.ContractorType, ContractorType, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            lLogItem.UpdateNew()
                        End If
                        If excWOWorkOrderHeader.Contractor.VOYAddressNumber <> Contractor.VOYAddressNumber Then
                            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Contractor",
                                                                 excWOWorkOrderHeader.Contractor.VOYAddressNumber, Contractor.VOYAddressNumber, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            lLogItem.UpdateNew()
                        End If

                        ' A changed work description logs the full old and new text.
                        If excWOWorkOrderHeader.WorkDescription <> WorkDescription Then
                            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Work description",
                                                                 excWOWorkOrderHeader.WorkDescription, WorkDescription, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            lLogItem.UpdateNew()
                        End If
                        ' Dates are compared as short date strings of the shifted dates, so a
                        ' change in time of day alone is not logged. A planned-date change
                        ' cancelled by the offset is not logged either: begin day 10 with offset
                        ' 0, changed to begin day 8 with offset 2, gives day 10 both times.
                        If excWOWorkOrderHeader.DateDueBeginRescheduled.ToShortDateString <> DateDueBeginRescheduled.ToShortDateString Then
                            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Due date begin",
                                                                 excWOWorkOrderHeader.DateDueBeginRescheduled.ToShortDateString, DateDueBeginRescheduled.ToShortDateString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            lLogItem.UpdateNew()
                        End If
                        ' Same rule as for the begin date, applied to the shifted end date.
                        If excWOWorkOrderHeader.DateDueEndRescheduled.ToShortDateString <> DateDueEndRescheduled.ToShortDateString Then
                            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Due date end",
                                                                 excWOWorkOrderHeader.DateDueEndRescheduled.ToShortDateString, DateDueEndRescheduled.ToShortDateString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            lLogItem.UpdateNew()
                        End If

                        ' Status moves are logged only when they arrive at "Canceled" or "Filed";
                        ' moving away from them writes no entry. The logged new value is today's
                        ' short date.
                        If excWOWorkOrderHeader.StatusGeneral <> StatusGeneral And StatusGeneral = "Canceled" Then
                            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Order canceled",
                                                                 "", Date.Today.ToShortDateString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            lLogItem.UpdateNew()
                        End If
                        If excWOWorkOrderHeader.StatusGeneral <> StatusGeneral And StatusGeneral = "Filed" Then
                            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Order filed",
                                                                 "", Date.Today.ToShortDateString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            lLogItem.UpdateNew()
                        End If

                        ' Likewise, only a change to "Completed" is logged, with today's date.
                        If excWOWorkOrderHeader.StatusCompletion <> StatusCompletion And StatusCompletion = "Completed" Then
                            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Order completed",
                                                                 "", Date.Today.ToShortDateString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            lLogItem.UpdateNew()
                        End If
                    End If

                    ' Returned only after all the logging above has run.
                    Return returnValue
                End If
                connection.Close()
                ' -2 means no row with this stamp exists; nothing was updated or logged.
                Return -2
            Catch ex As Exception
                connection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft delete: sets WOH_IsDeleted to True on the row with this stamp and leaves every other
    ''' column as it is. It then writes an export entry with action "D" and a "Delete" change-log
    ''' entry. Returns the affected row count, -3 when the stamp is not stored, -4 without a
    ''' connection string.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If _ConnectionString <> "" Then
            Dim connection As New SqlConnection(_ConnectionString)
            Dim sqlQuery As String = "SELECT * FROM WOHeaders WHERE WOH_ItemStamp=@WOH_ItemStamp"
            Dim command As New SqlCommand(sqlQuery, connection)
            command.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                'If reader has any row printout vlaues
                If reader.Read Then
                    reader.Close()
                    ' The row stays in the table, and only the flag changes, so loads by number or
                    ' stamp still find it.
                    sqlQuery = "UPDATE WOHeaders SET WOH_IsDeleted=@WOH_IsDeleted WHERE WOH_ItemStamp=@WOH_ItemStamp"
                    Dim commandDelete As New SqlCommand(sqlQuery, connection)
                    ' The in-memory flag is set only after the row was found, and before binding,
                    ' so the parameter and the object agree.
                    _IsDeleted = True
                    commandDelete.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
                    commandDelete.Parameters.AddWithValue("@WOH_IsDeleted", _IsDeleted)
                    Dim returnValue = commandDelete.ExecuteNonQuery
                    connection.Close()

                    ' Passes _ConnectionString, the same value that the ConnectionString property
                    ' used by the other methods returns.
                    Dim LogIt As New clsExportLogger("_clsExWOWorkOrderHeader", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem,
                             _ConnectionString, "", SyncFileName, "")
                    LogIt.UpdateNewEntry(IsFromExport)
                    'LogItem
                    Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Delete", "",
                                                        "", "", frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                    lLogItem.UpdateNew()

                    Return returnValue
                End If
                connection.Close()
                ' -3: no row with this stamp; the in-memory flag also stays as it was.
                Return -3
            Catch ex As Exception
                connection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Loads the three address objects, their cards, the component tree and the drawings list for
    ''' an object built on a lightweight path, bringing it to the state of a full load. Each address
    ''' is constructed twice, and the tree runs its own queries.
    ''' </summary>
    Public Sub UploadAddressesData()
        Contractor = New clsMAAddress(_ContractorItemStamp, _ConnectionString, False)
        TechnicalManager = New clsMAAddress(_TechnicalManagerItemStamp, _ConnectionString, False)
        Manufacturer = New clsMAAddress(_ManufacturerItemStamp, _ConnectionString, False)
        DrawingsList = New ArrayList

        _ContractorCard = funGetAddressCard(_ContractorItemStamp)
        _TechnicalManagerCard = funGetAddressCard(_TechnicalManagerItemStamp)
        _ManufacturerCard = funGetAddressCard(_ManufacturerItemStamp)

        _ComponentTree = funGetComponentTree()
        DrawingsList = modCom.ParseStringToArray(_Drawings, "#")
    End Sub

    ''' <summary>
    ''' True when JobNumber occurs anywhere in the '#'-joined job source, because InStr does a plain
    ''' substring search. With source "#12#34#", both "12" and "34" match, and so does "2#3". An
    ''' empty JobNumber returns True for any non-empty source, since InStr then returns 1.
    ''' </summary>
    Public Function IsJobSource(JobNumber As String) As Boolean
        If InStr(_WorkOrderJobSource, JobNumber) <> 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Marks the stored order as sent by setting only WOH_StatusGeneral to "Sent". It writes an
    ''' export entry with action "E" and extra value "Sent", and adds an "Order sent" change-log
    ''' entry only if the stored status before the call was "Project". Returns the row count, -3
    ''' when the stamp is not stored, -4 without a connection string.
    ''' </summary>
    Public Function SendWorkOrder(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If _ConnectionString <> "" Then
            ' The snapshot captures the stored status before the UPDATE, which the "Project" check
            ' below relies on.
            Dim excWOWorkOrderHeader As New clsWOWorkOrderHeader(Vessel, _ItemStamp)
            Dim connection As New SqlConnection(_ConnectionString)
            Dim sqlQuery As String = "SELECT * FROM WOHeaders WHERE WOH_ItemStamp=@WOH_ItemStamp"
            Dim command As New SqlCommand(sqlQuery, connection)
            command.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                'If reader has any row printout vlaues
                If reader.Read Then
                    reader.Close()
                    ' Only WOH_StatusGeneral is written; other unsaved edits on the object are not
                    ' stored by this call.
                    sqlQuery = "UPDATE WOHeaders SET WOH_StatusGeneral=@WOH_StatusGeneral WHERE WOH_ItemStamp=@WOH_ItemStamp"
                    Dim commandDelete As New SqlCommand(sqlQuery, connection)
                    commandDelete.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
                    ' The object changes in memory only after the row was found, so a missing row
                    ' leaves _StatusGeneral as it was.
                    _StatusGeneral = "Sent"
                    commandDelete.Parameters.AddWithValue("@WOH_StatusGeneral", _StatusGeneral)
                    Dim returnValue = commandDelete.ExecuteNonQuery
                    connection.Close()

                    Dim LogIt As New clsExportLogger("_clsExWOWorkOrderHeader", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem,
                         _ConnectionString, "Sent", SyncFileName, "")
                    LogIt.UpdateNewEntry(IsFromExport)

                    If Not excWOWorkOrderHeader Is Nothing Then
                        ' Sending an order whose stored status was not "Project" still updates the
                        ' row, but writes no change-log entry.
                        If excWOWorkOrderHeader.StatusGeneral = "Project" And StatusGeneral = "Sent" Then
                            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Order sent",
                                                                 "", Date.Today.ToShortDateString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            lLogItem.UpdateNew()
                        End If
                    End If
                    Return returnValue
                End If
                connection.Close()
                ' -3: the stamp is not stored, and the object's status is unchanged.
                Return -3
            Catch ex As Exception
                connection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If

    End Function
    ''' <summary>
    ''' Builds the number as prefix-vessel-year-count-letter. The prefix is "SH" for "Ship", "OF"
    ''' for "Office" and "-" otherwise; then the vessel's VesselNo, the last two digits of the
    ''' current year, and the count passed through modCom.NumExtender with width 4. Last comes the
    ''' letter read for GeneralDepartment, or "-" when none is found. RemainCount False reads a new
    ''' count first; True reuses _Count.
    ''' </summary>
    Public Sub SetWorkOrderNumber(CompanyDepartment As String, GeneralDepartment As String, RemainCount As Boolean)
        'WorkOrderNumber
        'WO-SB-001-13-001-4.2.1
        'WorkOrderNumber: WO - Subject of order: Departmens Wo-Ofice/SH-Ship - yy-XXX-Number from WO book-Group title
        'WorkOrderNumber: WO - Department - Ship Number - Yar -  3 Number of enterend WO in current year -  Group numeral

        'WO sign
        Dim strGroup As String = "-"
        ' Both connection strings must be set: this test checks the database string, while the
        ' query below opens the vessels string.
        If _ConnectionString <> "" Then
            ' A separate connection, because the department letters are read from the vessels
            ' database.
            Dim vConnection As New SqlConnection(_VesselsConnectionString)
            Dim sqlQueryGroup As String = "SELECT MAG_GeneralDepartmentLeter FROM MAGeneralDepartments WHERE MAG_GeneralDepartmentTitle=@MAG_GeneralDepartmentTitle"
            Dim commandGroup As New SqlCommand(sqlQueryGroup, vConnection)
            ' The letter is matched on the department title exactly as held in GeneralDepartment;
            ' no matching row and a null letter both give "-".
            commandGroup.Parameters.AddWithValue("@MAG_GeneralDepartmentTitle", GeneralDepartment)
            Try
                vConnection.Open()
                Dim readerGroup As SqlDataReader = commandGroup.ExecuteReader
                'If reader has any row printout vlaues
                If readerGroup.Read Then
                    If readerGroup("MAG_GeneralDepartmentLeter") Is DBNull.Value Then
                        strGroup = "-"
                    Else
                        strGroup = readerGroup("MAG_GeneralDepartmentLeter").ToString
                    End If
                Else
                    strGroup = "-"
                End If
                readerGroup.Close()
                vConnection.Close()
            Catch ex As Exception
                vConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' Without a database connection string no lookup is attempted, and the letter part is
            ' "-".
            strGroup = "-"
        End If

        ' Any department other than "Ship" and "Office" keeps the prefix "-".
        Dim WOS As String = "-"
        Select Case CompanyDepartment
            Case "Ship"
                WOS = "SH"
            Case "Office"
                WOS = "OF"
        End Select

        ' Both branches build the same string; the only difference is whether _Count is refreshed
        ' from funSetWorkOrderCount first. Substring(2, 2) on the four-digit year gives its last
        ' two digits.
        If RemainCount = False Then
            _Count = funSetWorkOrderCount()
            'WorkOrderNumber
            'WO-SB-001-13-001-4.2.1
            'WorkOrderNumber: WO - Subject of order: Departmens Wo-Ofice/SH-Ship - yy-XXX-Number from WO book-Group title
            'WorkOrderNumber: WO - Department - Ship Number - Yar -  3 Number of enterend WO in current year -  Group numeral

            'WO sign
            _WorkOrderNumber = WOS & "-" & Vessel.VesselNo & "-" & Date.Today.Year.ToString.Substring(2, 2) & "-" & modCom.NumExtender(_Count.ToString, 4) & "-" & strGroup
        Else
            'WorkOrderNumber
            'WO-SB-001-13-001-4.2.1
            'WorkOrderNumber: WO - Subject of order: Departmens Wo-Ofice/SH-Ship - yy-XXX-Number from WO book-Group title
            'WorkOrderNumber: WO - Department - Ship Number - Yar -  3 Number of enterend WO in current year -  Group numeral

            'WO sign
            _WorkOrderNumber = WOS & "-" & Vessel.VesselNo & "-" & Date.Today.Year.ToString.Substring(2, 2) & "-" & modCom.NumExtender(_Count.ToString, 4) & "-" & strGroup
        End If
    End Sub
    ''' <summary>
    ''' Sets the read flag, subject to a department rule. A ship system may set it only when the
    ''' order's department is not Deck, Engine, Electrician or Hotel; an office system only when it
    ''' is one of those four. Any other DBSystem, or a refused department, returns -2 without
    ''' touching the database. On success only WOH_IsReaded changes and an export entry with action
    ''' "E" is written; no change-log entry is made.
    ''' </summary>
    Public Function SetAsReaded(DBSystem As String) As Integer
        'TechnicalnManager IsReaded
        Dim MayIRead As Boolean = False
        ' Example: DBSystem "Ship" with department "Engine" returns -2, while "Office" with
        ' "Engine" updates the row.
        Select Case DBSystem
            Case "Ship"
                If _GeneralDepartment = "Deck" Or _GeneralDepartment = "Engine" Or _GeneralDepartment = "Electrician" Or _GeneralDepartment = "Hotel" Then
                    MayIRead = False
                Else
                    MayIRead = True
                End If
            Case "Office"
                If _GeneralDepartment = "Deck" Or _GeneralDepartment = "Engine" Or _GeneralDepartment = "Electrician" Or _GeneralDepartment = "Hotel" Then
                    MayIRead = True
                Else
                    MayIRead = False
                End If
        End Select
        ' Once permission is granted, -4 and -3 mean the same as in the other save methods.
        If MayIRead = True Then
            If _ConnectionString <> "" Then
                Dim connection As New SqlConnection(_ConnectionString)
                Dim sqlQuery As String = "SELECT * FROM WOHeaders WHERE WOH_ItemStamp=@WOH_ItemStamp"
                Dim command As New SqlCommand(sqlQuery, connection)
                command.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
                Try
                    connection.Open()
                    Dim reader As SqlDataReader = command.ExecuteReader
                    'If reader has any row printout vlaues
                    If reader.Read Then
                        reader.Close()
                        ' Writes only WOH_IsReaded; no signature or date is kept for this flag.
                        sqlQuery = "UPDATE WOHeaders SET WOH_IsReaded=@WOH_IsReaded WHERE WOH_ItemStamp=@WOH_ItemStamp"
                        Dim commandAsReaded As New SqlCommand(sqlQuery, connection)
                        ' The flag is set in memory only once the row is known to exist.
                        _IsReaded = True
                        commandAsReaded.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
                        commandAsReaded.Parameters.AddWithValue("@WOH_IsReaded", _IsReaded)
                        Dim returnValue = commandAsReaded.ExecuteNonQuery
                        connection.Close()

                        ' IsFromExport is passed as False and the sync file name as empty.
                        Dim LogIt As New clsExportLogger("_clsExWOWorkOrderHeader", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem,
                                 ConnectionString, "", "", "")
                        LogIt.UpdateNewEntry(False)
                        Return returnValue
                    End If
                    connection.Close()
                    Return -3
                Catch ex As Exception
                    connection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Else
                Return -4
            End If
        Else
            ' -2 here means the department rule refused the change, not that the row is missing.
            Return -2
        End If

    End Function
    ''' <summary>
    ''' Marks the order as read by its technical manager. It runs only once (-6 when already marked)
    ''' and only when the given names match TechnicalManager.ContactPerson as "First Last" or "Last
    ''' First" (-5 otherwise). It then sets the flag and stores the signature as "First Last" in the
    ''' object and the row, and writes export and change-log entries.
    ''' </summary>
    Public Function SetAsReadedTechnicalManager(TechnicalManagerFirstName As String, TechnicalManagerLastName As String) As Integer
        'TechnicalnManager IsReaded
        If _IsReadedTechnicalManager = False Then
            ' Example: ContactPerson "A B" matches both first "A", last "B" and first "B", last
            ' "A". TechnicalManager must have been loaded by a full load, RefreshCards, or the
            ' fourth constructor with its Boolean set.
            If TechnicalManagerFirstName & " " & TechnicalManagerLastName = TechnicalManager.ContactPerson Or TechnicalManagerLastName & " " & TechnicalManagerFirstName = TechnicalManager.ContactPerson Then

                ' The name checks above run in memory before any database access, so a refused
                ' call makes no query.
                If _ConnectionString <> "" Then
                    Dim connection As New SqlConnection(_ConnectionString)
                    Dim sqlQuery As String = "SELECT * FROM WOHeaders WHERE WOH_ItemStamp=@WOH_ItemStamp"
                    Dim command As New SqlCommand(sqlQuery, connection)
                    command.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
                    Try
                        connection.Open()
                        Dim reader As SqlDataReader = command.ExecuteReader
                        'If reader has any row printout vlaues
                        If reader.Read Then
                            reader.Close()
                            ' Flag and signature are written in one UPDATE statement, so both
                            ' columns change together.
                            sqlQuery = "UPDATE WOHeaders SET " &
                               "WOH_IsReadedTechnicalManager=@WOH_IsReadedTechnicalManager, " &
                               "WOH_ReadedByTechnicalManagerSingature=@WOH_ReadedByTechnicalManagerSingature WHERE WOH_ItemStamp=@WOH_ItemStamp"
                            Dim commandAsReadedTechnicalManager As New SqlCommand(sqlQuery, connection)
                            _IsReadedTechnicalManager = True
                            ' The signature follows the order in which the names were given, so
                            ' for a "Last First" match it is the reverse of ContactPerson.
                            _ReadedByTechnicalManagerSingature = TechnicalManagerFirstName & " " & TechnicalManagerLastName
                            commandAsReadedTechnicalManager.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
                            commandAsReadedTechnicalManager.Parameters.AddWithValue("@WOH_IsReadedTechnicalManager", _IsReadedTechnicalManager)
                            commandAsReadedTechnicalManager.Parameters.AddWithValue("@WOH_ReadedByTechnicalManagerSingature", _ReadedByTechnicalManagerSingature)
                            Dim returnValue = commandAsReadedTechnicalManager.ExecuteNonQuery
                            connection.Close()

                            Dim LogIt As New clsExportLogger("_clsExWOWorkOrderHeader", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem,
                                     ConnectionString, "", "", "")
                            LogIt.UpdateNewEntry(False)
                            'LogItem
                            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Readed by technical manager",
                                                                 "", _ReadedByTechnicalManagerSingature, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            lLogItem.UpdateNew()

                            Return returnValue
                        End If
                        reader.Close()
                        connection.Close()
                        ' -3: the stamp is not stored, and the in-memory flag stays False.
                        Return -3
                    Catch ex As Exception
                        connection.Close()
                        XtraMessageBox.Show(ex.Message.ToString, "Info",
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                Else
                    Return -4
                End If
            Else
                ' -5: the names do not match the assigned technical manager's contact person.
                Return -5
            End If
        Else
            ' -6: already marked read; this method does not clear the flag.
            Return -6
        End If
    End Function
    ''' <summary>
    ''' Replaces only the count part of an already built number. It keeps the first nine characters
    ''' and the two characters from index 13, and puts between them a newly read count passed
    ''' through modCom.NumExtender with width 4. It depends on the fixed layout from
    ''' SetWorkOrderNumber; a number shorter than 15 characters makes Substring throw, which
    ''' surfaces in the caller's Catch.
    ''' </summary>
    Private Sub procSetWorkOrderNumber()
        'WorkOrderNumber
        'WO-SB-001-13-001-4.2.1
        'WorkOrderNumber: WO - Subject of order: Departmens Wo-Ofice/SH-Ship - yy-XXX-Number from WO book-Group title
        'WorkOrderNumber: WO - Department - Ship Number - Yar -  3 Number of enterend WO in current year -  Group numeral

        'WO sign
        Dim wostart As String = _WorkOrderNumber.Substring(0, 9)
        'WO ending
        Dim woend As String = _WorkOrderNumber.Substring(13, 2)

        ' Also overwrites _Count with the new value, after UpdateNew has already bound its count
        ' parameter.
        _Count = funSetWorkOrderCount()
        _WorkOrderNumber = wostart & modCom.NumExtender(_Count.ToString, 4) & woend

    End Sub
    ''' <summary>
    ''' Returns one more than the highest WOH_Count among numbers containing "-VesselNo-yy-" for the
    ''' current year, so the count restarts at 1 each year and is kept per vessel. Example: stored
    ''' counts 3 and 7 give 8; no matching row makes MAX return NULL and the result 1. An empty
    ''' connection string also gives 1.
    ''' </summary>
    Private Function funSetWorkOrderCount() As Integer
        Dim strCount As Integer = 1
        If _ConnectionString <> "" Then
            Dim connection As New SqlConnection(_ConnectionString)
            ' The query has no condition on WOH_IsDeleted, so deleted orders are counted too and
            ' their counts are not reused.
            Dim sqlQuery As String = "SELECT MAX(WOH_Count) AS WorkOrderCount FROM WOHeaders WHERE WOH_WorkOrderNumber LIKE @WOH_WorkOrderNumberPart"
            Dim command As New SqlCommand(sqlQuery, connection)
            ' The LIKE pattern matches vessel and year between hyphens whatever the prefix or
            ' department letter, so ship and office orders share one sequence.
            command.Parameters.AddWithValue("@WOH_WorkOrderNumberPart", "%-" & Vessel.VesselNo & "-" & Date.Today.Year.ToString.Substring(2, 2) & "-%")
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                'If reader has any row printout vlaues
                If reader.Read Then
                    ' MAX over no rows still returns one row holding NULL, so this DBNull test,
                    ' not the Else below, handles the empty case.
                    If reader("WorkOrderCount") Is DBNull.Value Then
                        strCount = 1
                    Else
                        strCount = CInt(reader("WorkOrderCount")) + 1
                    End If

                Else
                    strCount = 1
                End If
                reader.Close()
                connection.Close()
            Catch ex As Exception
                connection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' Empty connection string: the first count, 1.
            strCount = 1
        End If

        Return strCount
    End Function
    ''' <summary>
    ''' Classifies today against the shifted window: before the begin date gives "Planned", after
    ''' the end date "Delay", and from begin up to but not including the end date "In window".
    ''' Example with begin day 10 and end day 20: day 5 is "Planned", day 15 "In window", day 25
    ''' "Delay", and day 20 matches no test, giving an empty string.
    ''' </summary>
    Private Function funSetStatusDue(DateBegin As Date, DateEnd As Date) As String
        Dim strStatusDue As String = ""
        ' Date.Today has a midnight time, so a due date with a later time of day counts as after
        ' today on that same day.
        If Date.Today < DateBegin Then
            strStatusDue = "Planned"
        End If
        ' When begin is after end, a day between them is both before the begin and after the end;
        ' this later assignment wins, so the result is "Delay".
        If Date.Today > DateEnd Then
            strStatusDue = "Delay"
        End If
        If Date.Today >= DateBegin And Date.Today < DateEnd Then
            strStatusDue = "In window"
        End If

        Return strStatusDue
    End Function

    ''' <summary>
    ''' Builds the display card for one address stamp. The card starts with "(number) title" and a
    ''' blank line, then the address line and country, then each non-empty contact field with a
    ''' label. Lines end with vbLf only. An address whose VOYAddressNumber is empty gives an empty
    ''' card.
    ''' </summary>
    Private Function funGetAddressCard(AddressItemStamp As String) As String
        ' Each call constructs a new clsMAAddress, even when an address object for the same stamp
        ' already exists on this instance.
        Dim relAddress As New clsMAAddress(AddressItemStamp, _ConnectionString, False)
        Dim Card As String = ""
        If relAddress.VOYAddressNumber <> "" Then
            With relAddress
                ' Example: number "A7", title "Dock" and only a phone "123" give "(A7) Dock", an
                ' empty line, then "Phone: 123", each ended by a line feed.
                Card = "(" & .VOYAddressNumber & ") " & .AddressTitle & vbLf & vbLf
                If .AddressLine <> "" Then
                    Card = Card & .AddressLine & vbLf
                End If
                If .AddressCountry <> "" Then
                    Card = Card & .AddressCountry & vbLf
                End If
                If .ContactPerson <> "" Then
                    ' The blank line before the contact block appears only when a contact person
                    ' is set; phone, mobile, fax and e-mail follow without one.
                    Card = Card & vbLf & "Contact person: " & .ContactPerson & vbLf
                End If
                If .ContactPhone <> "" Then
                    Card = Card & "Phone: " & .ContactPhone & vbLf
                End If
                If .ContactMobile <> "" Then
                    Card = Card & "Mobile: " & .ContactMobile & vbLf
                End If
                If .ContactFax <> "" Then
                    Card = Card & "Fax: " & .ContactFax & vbLf
                End If
                If .ContactEmail <> "" Then
                    Card = Card & "E-mail: " & .ContactEmail & vbLf
                End If
            End With

        End If
        Return Card
    End Function
    ''' <summary>
    ''' Fills ComponentsTree with the component and its prefixes, and returns them as text: one
    ''' "number - title" line per entry, with titles in Polish or English according to _Language.
    ''' Prefixes are the parts of ComponentNumber cut at each '.' or '-'. Each row found also
    ''' constructs a clsMAComponent, so the cost grows with the depth of the number.
    ''' </summary>
    Private Function funGetComponentTree() As String

        ' Reads the vessel's connection string directly; this is the same value the constructors
        ' copy into _ConnectionString.
        Dim strRelConnectionString As String = Vessel.DatabaseConnectionString
        Dim strComponentTree As String = ""
        Dim arrNumList As New ArrayList
        ' Without a component number or a connection string, ComponentsTree is left as it was, not
        ' cleared.
        If strRelConnectionString <> "" And _ComponentNumber <> "" Then
            Dim connection As New SqlConnection(strRelConnectionString)
            Dim sqlQuery As String = ""

            ' Cleared before filling so that a reload does not keep components from a previous
            ' number; Add would also throw on a key already present.
            ComponentsTree.Clear()
            ' Numbers of up to three characters are looked up alone, without their prefixes. For
            ' "1.2" only "1.2" is read, while "1.2.3" also reads "1" and "1.2".
            If _ComponentNumber.Length <= 3 Then
                sqlQuery = "SELECT MAC_ItemStamp, MAC_ComponentNumber FROM MAComponents " &
                           "WHERE MAC_ComponentNumber=@MAC_ComponentNumber AND MAC_IsDeleted='False' " &
                           "ORDER BY MAC_ComponentNumber ASC"
            Else
                'Get users component subordinited
                Dim First As Boolean = True
                Dim sqlQueryItemStamp As String = " AND ("
                Dim numSgn As String = ""


                ' Walks the characters: each '.' or '-' adds the text before it, and the last
                ' character adds the whole number. Example: "12-4.1" gives "12", "12-4" and
                ' "12-4.1". A number ending in a separator, such as "1.2.", gives "1", "1.2" and
                ' "1.2.".
                For i As Integer = 0 To _ComponentNumber.Length - 1
                    If _ComponentNumber.Substring(i, 1) = "." Or _ComponentNumber.Substring(i, 1) = "-" Then
                        numSgn = _ComponentNumber.Substring(0, i)
                        arrNumList.Add(numSgn)
                    End If
                    If i = _ComponentNumber.Length - 1 Then
                        numSgn = _ComponentNumber.Substring(0, i + 1)
                        arrNumList.Add(numSgn)
                    End If
                Next

                ' Appends "MAC_ComponentNumber=@MAC_ComponentNumberN" for each prefix, joined by
                ' OR. The opening " AND (" is already in sqlQueryItemStamp, and the closing
                ' bracket is added in the SELECT below.
                For i As Integer = 0 To arrNumList.Count - 1
                    If First = True Then
                        sqlQueryItemStamp = sqlQueryItemStamp & "MAC_ComponentNumber=@MAC_ComponentNumber" & i.ToString
                        First = False
                    Else
                        sqlQueryItemStamp = sqlQueryItemStamp & " OR MAC_ComponentNumber=@MAC_ComponentNumber" & i.ToString
                    End If
                Next

                ' MAC_IsDeleted='False' excludes components marked deleted, in both forms of the
                ' query.
                sqlQuery = "SELECT MAC_ItemStamp, MAC_ComponentNumber FROM MAComponents " &
                               "WHERE MAC_IsDeleted='False'" & sqlQueryItemStamp & ") " &
                               "ORDER BY MAC_ComponentNumber ASC"
            End If

            Dim command As New SqlCommand(sqlQuery, connection)
            ' Parameter names bound here must match the ones placed in the query text above, index
            ' for index.
            If _ComponentNumber.Length <= 3 Then
                command.Parameters.AddWithValue("@MAC_ComponentNumber", _ComponentNumber)
            Else
                For i As Integer = 0 To arrNumList.Count - 1
                    command.Parameters.AddWithValue("@MAC_ComponentNumber" & i.ToString, arrNumList(i).ToString)
                Next
            End If
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                'If reader has any row printout vlaues
                Do While reader.Read
                    'ItemStamp
                    If reader("MAC_ItemStamp") IsNot DBNull.Value And
                               reader("MAC_ComponentNumber") IsNot DBNull.Value Then
                        ' Keys are the component number left-padded with zeros to 50 characters by
                        ' this class's NumExtender. Rows with a null stamp or number are skipped.
                        ' A component number read twice makes Add throw, and the Catch below then
                        ' ends the read without a message.
                        ComponentsTree.Add(NumExtender(reader("MAC_ComponentNumber").ToString, 50), New clsMAComponent(reader("MAC_ItemStamp").ToString, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True))
                    End If
                Loop
                reader.Close()
                connection.Close()
            Catch ex As Exception
                ' Errors here are not shown, unlike elsewhere in the class; the text is then built
                ' from whatever was added before the failure.
                connection.Close()
            End Try
            ' Only "Polish" and "English" produce text; any other language returns an empty
            ' string. Entries are joined by line feeds with no trailing one, e.g. three components
            ' give three lines.
            Select Case _Language
                Case "Polish"
                    For i As Integer = 0 To ComponentsTree.Count - 1
                        strComponentTree = strComponentTree & ComponentsTree.ElementAt(i).Value.ComponentNumber & " - " & ComponentsTree.ElementAt(i).Value.ComponentTitleUni
                        If i < ComponentsTree.Count - 1 Then
                            strComponentTree = strComponentTree & vbLf
                        End If
                    Next
                Case "English"
                    For i As Integer = 0 To ComponentsTree.Count - 1
                        strComponentTree = strComponentTree & ComponentsTree.ElementAt(i).Value.ComponentNumber & " - " & ComponentsTree.ElementAt(i).Value.ComponentTitleEng
                        If i < ComponentsTree.Count - 1 Then
                            strComponentTree = strComponentTree & vbLf
                        End If
                    Next
            End Select


            Return strComponentTree
        End If
    End Function

    ''' <summary>
    ''' Left-pads a number with zeros to the given width. If the text converts to an Integer and
    ''' keeps its length, the integer's text is padded; otherwise the original text is padded.
    ''' PadLeft never shortens, so longer input comes back unchanged. Examples with width 4: "7"
    ''' gives "0007", "007" gives "0007", "12345" stays "12345", and "x1" gives "00x1".
    ''' </summary>
    Public Function NumExtender(strNumber As String, Lenght As Integer) As String
        Dim strExt As String = ""
        Try
            ' For text with separators, this line either throws into the Catch or yields a number
            ' of different length; both lead to padding the original text.
            Dim intNumber As Integer = CInt(strNumber)

            ' Equal lengths mean the text round-trips exactly, so padding the integer's text is
            ' the same as padding the input.
            If intNumber.ToString.Length = strNumber.Length Then
                If intNumber.ToString.Length = Lenght Then
                    strExt = intNumber.ToString
                    Return strExt
                End If
                If intNumber.ToString.Length = Lenght Then
                    strExt = intNumber.ToString
                    Return strExt
                End If
                strExt = intNumber.ToString.PadLeft(Lenght, "0"c)
                Return strExt
            Else
                ' Reached when the text converted but changed length, as with "007"; the original
                ' text is padded, keeping its form.
                If strNumber.Length = Lenght Then
                    strExt = strNumber
                    Return strExt
                End If
                If strNumber.Length = Lenght Then
                    strExt = strNumber
                    Return strExt
                End If
                strExt = strNumber.PadLeft(Lenght, "0"c)
                Return strExt
            End If
        Catch ex As Exception
            ' Text that is not numeric, or too large for Integer, is padded as it stands.
            strExt = strNumber.PadLeft(Lenght, "0"c)
            Return strExt
        End Try
    End Function

    ''' <summary>
    ''' Returns whether the component number contains a hyphen, without changing IsPart; an empty
    ''' number gives False. Example: "12-4" gives True and "1.2" gives False.
    ''' </summary>
    Public Function GetIsPart() As Boolean
        Dim Result As Boolean = False
        If _ComponentNumber <> "" Then
            If _ComponentNumber.IndexOf("-") = -1 Then
                Result = False
            Else
                Result = True
            End If
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Keeps IsPart in line with _ComponentNumber using the same hyphen rule as GetIsPart. The
    ''' constructors and LoadByNumber call it after the number is set.
    ''' </summary>
    Private Sub SetIsPart()
        If _ComponentNumber <> "" Then
            If _ComponentNumber.IndexOf("-") = -1 Then
                _IsPart = False
            Else
                _IsPart = True
            End If
        Else
            _IsPart = False
        End If
    End Sub

    ''' <summary>
    ''' Splits the job source on '#' into WorkOrderJobSourceList. With an empty source the list is
    ''' not touched, so it keeps its previous value, possibly Nothing.
    ''' </summary>
    Public Sub GetWorkOrderJobSourceList()
        If _WorkOrderJobSource <> "" Then
            WorkOrderJobSourceList = modCom.ParseStringToArray(_WorkOrderJobSource, "#")
        End If
    End Sub

    ''' <summary>
    ''' Sets the approval flag and signature in memory, then writes only those two columns to the
    ''' row with this stamp. It logs an export entry with extra value "Approved" and an "Approved
    ''' by" change-log entry. The fields change before the row check, so a -3 (row missing) or -4
    ''' result still leaves the object marked approved.
    ''' </summary>
    Public Function SetApproved(ApprovedBySignature As String) As Integer
        _IsApproved = True
        _ApproverdBySingature = ApprovedBySignature

        If _ConnectionString <> "" Then
            Dim connection As New SqlConnection(_ConnectionString)
            Dim sqlQuery As String = "SELECT * FROM WOHeaders WHERE WOH_ItemStamp=@WOH_ItemStamp"
            Dim command As New SqlCommand(sqlQuery, connection)
            command.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                'If reader has any row printout vlaues
                If reader.Read Then
                    reader.Close()
                    sqlQuery = "UPDATE WOHeaders SET WOH_IsApproved=@WOH_IsApproved, " &
                    "WOH_ApprovedBySingature=@WOH_ApprovedBySingature WHERE WOH_ItemStamp=@WOH_ItemStamp"
                    Dim commandEdit As New SqlCommand(sqlQuery, connection)
                    commandEdit.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
                    commandEdit.Parameters.AddWithValue("@WOH_IsApproved", _IsApproved)
                    commandEdit.Parameters.AddWithValue("@WOH_ApprovedBySingature", _ApproverdBySingature)
                    Dim returnValue = commandEdit.ExecuteNonQuery
                    connection.Close()

                    Dim LogIt As New clsExportLogger("_clsExWOWorkOrderHeader", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem,
                             ConnectionString, "Approved", "", "")
                    LogIt.UpdateNewEntry(False)
                    'LogItem
                    Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Approved by",
                                                                 "", ApprovedBySignature, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                    lLogItem.UpdateNew()
                    Return returnValue
                End If
                reader.Close()
                connection.Close()
                ' -3: no row with this stamp; nothing was written or logged.
                Return -3
            Catch ex As Exception
                connection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsExWOWorkOrderHeader_SetApproved",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Counterpart of SetApproved: clears the flag and signature in memory before the row check,
    ''' writes both columns, and logs an export entry with no extra value plus a "Cancel approval
    ''' by" entry. The signature passed in is only logged, not stored.
    ''' </summary>
    Public Function SetNotApproved(NotApprovedBySignature As String) As Integer
        _IsApproved = False
        _ApproverdBySingature = ""

        If _ConnectionString <> "" Then
            Dim connection As New SqlConnection(_ConnectionString)
            Dim sqlQuery As String = "SELECT * FROM WOHeaders WHERE WOH_ItemStamp=@WOH_ItemStamp"
            Dim command As New SqlCommand(sqlQuery, connection)
            command.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                'If reader has any row printout vlaues
                If reader.Read Then
                    reader.Close()
                    ' The same two columns as in SetApproved, now holding False and an empty
                    ' signature.
                    sqlQuery = "UPDATE WOHeaders SET WOH_IsApproved=@WOH_IsApproved, " &
                    "WOH_ApprovedBySingature=@WOH_ApprovedBySingature WHERE WOH_ItemStamp=@WOH_ItemStamp"
                    Dim commandEdit As New SqlCommand(sqlQuery, connection)
                    commandEdit.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
                    commandEdit.Parameters.AddWithValue("@WOH_IsApproved", _IsApproved)
                    commandEdit.Parameters.AddWithValue("@WOH_ApprovedBySingature", _ApproverdBySingature)
                    Dim returnValue = commandEdit.ExecuteNonQuery
                    connection.Close()

                    Dim LogIt As New clsExportLogger("_clsExWOWorkOrderHeader", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem,
                             ConnectionString, "", "", "")
                    LogIt.UpdateNewEntry(False)
                    'LogItem
                    Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Cancel approval by",
                                                                 "", NotApprovedBySignature, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                    lLogItem.UpdateNew()
                    Return returnValue
                End If
                reader.Close()
                connection.Close()
                Return -3
            Catch ex As Exception
                connection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsExWOWorkOrderHeader_SetNotApproved",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Sets the monit flag, today's date and the signature in memory before the row check, then
    ''' writes the three columns. It logs an export entry carrying "Monit" and a "Monit sent by"
    ''' change-log entry. A repeat call overwrites the date with the new day.
    ''' </summary>
    Public Function SetMonit(MonitBySignature As String) As Integer
        _IsMonit = True
        _DateMonit = Date.Today
        _MonitBySignature = MonitBySignature

        If _ConnectionString <> "" Then
            Dim connection As New SqlConnection(_ConnectionString)
            Dim sqlQuery As String = "SELECT * FROM WOHeaders WHERE WOH_ItemStamp=@WOH_ItemStamp"
            Dim command As New SqlCommand(sqlQuery, connection)
            command.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                'If reader has any row printout vlaues
                If reader.Read Then
                    reader.Close()
                    ' Flag, date and signature are written in one statement. UpdateEdit also
                    ' writes these three columns from the object's current values.
                    sqlQuery = "UPDATE WOHeaders SET WOH_IsMonit=@WOH_IsMonit, " &
                    "WOH_DateMonit=@WOH_DateMonit, WOH_MonitBySingature=@WOH_MonitBySingature WHERE WOH_ItemStamp=@WOH_ItemStamp"
                    Dim commandEdit As New SqlCommand(sqlQuery, connection)
                    commandEdit.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
                    commandEdit.Parameters.AddWithValue("@WOH_IsMonit", _IsMonit)
                    commandEdit.Parameters.AddWithValue("@WOH_DateMonit", _DateMonit)
                    commandEdit.Parameters.AddWithValue("@WOH_MonitBySingature", _MonitBySignature)
                    Dim returnValue = commandEdit.ExecuteNonQuery
                    connection.Close()

                    Dim LogIt As New clsExportLogger("_clsExWOWorkOrderHeader", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem,
                             ConnectionString, "Monit", "", "")
                    LogIt.UpdateNewEntry(False)
                    'LogItem
                    Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Monit sent by",
                                                                 "", MonitBySignature, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                    lLogItem.UpdateNew()
                    Return returnValue
                End If
                reader.Close()
                connection.Close()
                Return -3
            Catch ex As Exception
                connection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsExWOWorkOrderHeader_SetMonit",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Clears the monit flag and signature but still sets DateMonit to today, so the stored date is
    ''' the day of clearing. The signature passed in is only logged, as "Cancel monit by".
    ''' </summary>
    Public Function SetNotMonit(NotMonitBySignature As String) As Integer
        _IsMonit = False
        _DateMonit = Date.Today
        _MonitBySignature = ""

        If _ConnectionString <> "" Then
            Dim connection As New SqlConnection(_ConnectionString)
            Dim sqlQuery As String = "SELECT * FROM WOHeaders WHERE WOH_ItemStamp=@WOH_ItemStamp"
            Dim command As New SqlCommand(sqlQuery, connection)
            command.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                'If reader has any row printout vlaues
                If reader.Read Then
                    reader.Close()
                    ' The same statement as in SetMonit, with the cleared values.
                    sqlQuery = "UPDATE WOHeaders SET WOH_IsMonit=@WOH_IsMonit, " &
                    "WOH_DateMonit=@WOH_DateMonit, WOH_MonitBySingature=@WOH_MonitBySingature WHERE WOH_ItemStamp=@WOH_ItemStamp"
                    Dim commandEdit As New SqlCommand(sqlQuery, connection)
                    commandEdit.Parameters.AddWithValue("@WOH_ItemStamp", _ItemStamp)
                    commandEdit.Parameters.AddWithValue("@WOH_IsMonit", _IsMonit)
                    commandEdit.Parameters.AddWithValue("@WOH_DateMonit", _DateMonit)
                    commandEdit.Parameters.AddWithValue("@WOH_MonitBySingature", _MonitBySignature)
                    Dim returnValue = commandEdit.ExecuteNonQuery
                    connection.Close()

                    Dim LogIt As New clsExportLogger("_clsExWOWorkOrderHeader", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem,
                             ConnectionString, "", "", "")
                    LogIt.UpdateNewEntry(False)
                    'LogItem
                    Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, _WorkOrderTitle, "Edit", "Cancel monit by",
                                                                 "", NotMonitBySignature, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                    lLogItem.UpdateNew()
                    Return returnValue
                End If
                reader.Close()
                connection.Close()
                Return -3
            Catch ex As Exception
                connection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsExWOWorkOrderHeader_SetNotMonit",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Returns a new unique name "PIC_" plus a GUID plus the extension of the given path:
    ''' "photo.jpg" gives "PIC_&lt;guid&gt;.jpg", and a path without an extension gives
    ''' "PIC_&lt;guid&gt;". FileInfo only parses the path, so the file need not exist, but an empty
    ''' or invalid path makes the constructor throw.
    ''' </summary>
    Public Function GenerateFileName(nBasePictureFilePath As String) As String
        Dim localPicFileInfo As New IO.FileInfo(nBasePictureFilePath)
        Dim localExt As String = localPicFileInfo.Extension
        ' The extension includes its leading dot, so it is appended directly.
        Dim localFName As String = "PIC_" + Guid.NewGuid.ToString + localExt
        Return localFName
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set by the first Dispose call; the dispose code below releases no field of this class.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' This check has an empty body, so disposing changes only the flag; each method opens and
        ' closes its own connections.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Public Dispose runs the shared routine and calls GC.SuppressFinalize; the class declares no
    ''' finalizer of its own.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
