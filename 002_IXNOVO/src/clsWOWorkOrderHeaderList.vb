' Loads work order header rows from the WOHeaders table of a vessel database into a bindable list;
' the constructors differ mainly in the WHERE clause they build and in which rows they leave out
' after reading. The loading constructors all follow one path: build a parameterized SELECT, turn
' each row into a new clsWOWorkOrderHeader, derive rescheduled dates and a due status, optionally
' load address cards and a component tree, then add the header unless a department or project rule
' drops it. The helpers funGetAddressCard and funGetComponentTree read the header being filled
' from the myWorkOrder field, so that field must be set first. Read errors in the constructors end
' in a message box and keep the rows added before the failure.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress.XtraEditors

''' <summary>
''' Each element is one work order header. The list is filled only inside the constructors; Find
''' queries the database on its own and neither reads nor changes the elements.
''' </summary>
Public Class clsWOWorkOrderHeaderList
    Inherits BindingList(Of IXNOVO.clsWOWorkOrderHeader)
    Implements IDisposable

    'Vessel of the WorkOrderHeaderList
    Public Vessel As IXNOVO.clsVessel
    ''' <summary>
    ''' Header currently being built by a constructor loop. It is reassigned for every row and is
    ''' the hidden input of funGetAddressCard and funGetComponentTree, which would fail on their
    ''' first member access if called while it is still Nothing. After construction it keeps
    ''' pointing at the last header read, even when that header was removed from the list or never
    ''' added.
    ''' </summary>
    Dim myWorkOrder As IXNOVO.clsWOWorkOrderHeader

#Region " Class constructors and finalizier "

    ''' <summary>
    ''' Creates an empty list with Vessel left as Nothing, and nothing is read from any database.
    ''' Only Find can be used on such an instance, because it takes its connection string as an
    ''' argument.
    ''' </summary>
    Public Sub New()

        MyBase.New()

    End Sub

    ''' <summary>
    ''' Loads every header not flagged as deleted, whatever its status or completion. With
    ''' UploadAddressesData False no clsMAAddress objects, address cards or component lookups are
    ''' made for the rows, and the card and tree texts are set to empty strings instead.
    ''' </summary>
    Public Sub New(ByRef relVessel As IXNOVO.clsVessel, Optional ByVal UploadAddressesData As Boolean = True)

        MyBase.New()

        'Set vessel and connection string
        Vessel = relVessel

        ' An empty connection string returns an empty list without any message. relVessel must not
        ' be Nothing: this test runs outside the Try, so a missing vessel throws straight to the
        ' caller.
        If Vessel.DatabaseConnectionString <> "" Then

            'Read from the database each workorder to the DBList
            Dim DBConnection As New SqlConnection(Vessel.DatabaseConnectionString)
            ' The deleted flag is compared with the literal 'False', so this query needs no
            ' parameter. Rows come back with the highest WOH_WorkOrderNumber first, and adding
            ' them one by one keeps that order in the list.
            Dim SQLString As String = "SELECT * FROM WOHeaders WHERE WOH_IsDeleted='False' ORDER BY WOH_WorkOrderNumber DESC"
            Dim DBCommand As New SqlCommand(SQLString, DBConnection)

            ' Anything thrown between opening the connection and closing the reader, including a
            ' column value that cannot be converted, jumps to the Catch below: the connection is
            ' closed, a message box is shown and the constructor returns normally with the headers
            ' added so far.
            Try

                'Open connection
                DBConnection.Open()

                'Execute DBReader
                Dim DBReader As SqlDataReader
                ' The reader moves forward only, so each header is built completely and added
                ' before the next row is fetched.
                DBReader = DBCommand.ExecuteReader

                'Store values
                While DBReader.Read

                    ' Each header is created with an empty stamp and then filled field by field
                    ' from the current row. After it is added to the list, it is removed again
                    ' when StatusGeneral is "Project" and CompanyDepartment differs from
                    ' frmZALVINIA.ZALVINIA.DBSystem. Bound controls therefore see an add followed by a
                    ' remove for such rows.
                    myWorkOrder = New IXNOVO.clsWOWorkOrderHeader("", relVessel)

                    ' Columns read with ToString become empty strings when the database value is
                    ' NULL, because DBNull converts to an empty string. Columns read without
                    ' ToString (flags, counts, dates, day offsets, percentage) are converted to
                    ' the property types on assignment, so a NULL or unexpected value there throws
                    ' and ends the whole load through the Catch.
                    With myWorkOrder
                        .ItemStamp = DBReader("WOH_ItemStamp").ToString
                        .IsDeleted = DBReader("WOH_IsDeleted")
                        .IsUrgent = DBReader("WOH_IsUrgent")
                        .IsReaded = DBReader("WOH_IsReaded")
                        .IsReadedTechnicalManager = DBReader("WOH_IsReadedTechnicalManager")
                        .IsTechnicalDataEnclosed = DBReader("WOH_IsTechnicalDataEnclosed")
                        .IsApproved = DBReader("WOH_IsApproved")
                        ' Inside the With block .Count is the header's own Count property, filled
                        ' from WOH_Count; it is not the list's Count that is used after Add to
                        ' reach the last item.
                        .Count = DBReader("WOH_Count")
                        .Language = DBReader("WOH_Language").ToString
                        .WorkOrderNumber = DBReader("WOH_WorkOrderNumber").ToString
                        .WorkOrderTitle = DBReader("WOH_WorkOrderTitle").ToString
                        .WorkOrderJobSource = DBReader("WOH_WorkOrderJobSource").ToString
                        .WorkType = DBReader("WOH_WorkType").ToString
                        .WorkOrderGroupTitle = DBReader("WOH_WorkOrderGroupTitle").ToString
                        .CompanyDepartment = DBReader("WOH_CompanyDepartment").ToString
                        .GeneralDepartment = DBReader("WOH_GeneralDepartment").ToString
                        .ComponentNumber = DBReader("WOH_ComponentNumber").ToString
                        .ContractorType = DBReader("WOH_ContractorType").ToString
                        ' Several columns are spelled Singature while some properties say
                        ' Signature, for example ApprovedBySignature reads
                        ' WOH_ApprovedBySingature. The reader's indexer throws for a name the
                        ' table lacks, so a column name changed here ends the load at the first
                        ' row.
                        .CreatedBySingature = DBReader("WOH_CreatedBySingature").ToString
                        .ApprovedBySignature = DBReader("WOH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = DBReader("WOH_ReadedByTechnicalManagerSingature").ToString
                        ' DateDueBegin and DateDueEnd are kept as stored; they are also the base
                        ' for the rescheduled dates derived a few statements below.
                        .DateIssue = DBReader("WOH_DateIssue")
                        .DateDueBegin = DBReader("WOH_DateDueBegin")
                        .DateDueEnd = DBReader("WOH_DateDueEnd")
                        .ReschedulingBegin = DBReader("WOH_ReschedulingBegin")
                        .ReschedulingEnd = DBReader("WOH_ReschedulingEnd")
                        .ReschedulingReason = DBReader("WOH_ReschedulingReason").ToString
                        ' The rescheduled window shifts each end by its own day offset. Example:
                        ' DateDueBegin on day D with ReschedulingBegin 5 gives D+5; DateDueEnd on
                        ' day D+9 with ReschedulingEnd 7 gives D+16. A negative offset moves a
                        ' date earlier. These lines read the values just assigned to the header,
                        ' so they must stay after the four date and offset columns.
                        .DateDueBeginRescheduled = .DateDueBegin.AddDays(.ReschedulingBegin)
                        .DateDueEndRescheduled = .DateDueEnd.AddDays(.ReschedulingEnd)
                        ' Whole days from the rescheduled begin to the rescheduled end: with D+5
                        ' and D+16 from the example above DateRange is 11, and it is negative when
                        ' the end falls before the begin.
                        .DateRange = DateDiff(Microsoft.VisualBasic.DateInterval.Day, .DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .StatusNewEdit = DBReader("WOH_StatusNewEdit").ToString
                        ' StatusGeneral must be filled inside this block, because the test after
                        ' Add reads it back from the list to decide whether the header stays.
                        .StatusGeneral = DBReader("WOH_StatusGeneral").ToString
                        .StatusCompletion = DBReader("WOH_StatusCompletion").ToString
                        ' Uses the rescheduled dates, not the stored ones, and today's date at the
                        ' moment of loading, so the same row can get another StatusDue when loaded
                        ' on a different day. funSetStatusDue lists the cases.
                        .StatusDue = funSetStatusDue(.DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .WorkDescription = DBReader("WOH_WorkDescription").ToString
                        .Remarks = DBReader("WOH_Remarks").ToString
                        .Notes = DBReader("WOH_Notes").ToString
                        .Incharged = DBReader("WOH_Incharged").ToString
                        .ContractorItemStamp = DBReader("WOH_ContractorItemStamp").ToString
                        .TechnicalManagerItemStamp = DBReader("WOH_TechnicalManagerItemStamp").ToString
                        .ManufacturerItemStamp = DBReader("WOH_ManufacturerItemStamp").ToString
                        .PercentCompleted = DBReader("WOH_PercentCompleted")
                        .Drawings = DBReader("WOH_Drawings").ToString
                        .TechnicalDescriptionComponentItemStamp = DBReader("WOH_TechnicalDescriptionComponentItemStamp").ToString
                        .IsMonit = DBReader("WOH_IsMonit")
                        .DateMonit = DBReader("WOH_DateMonit")
                        .MonitBySignature = DBReader("WOH_MonitBySingature").ToString

                        'Set if part of groupWO
                        .GetIsPart()

                        ' Chooses between a full and a light load of the related data. Only the
                        ' full branch sets Contractor, TechnicalManager and Manufacturer; in the
                        ' light branch those keep whatever the header constructor gave them, while
                        ' the card texts, ComponentTree and DrawingsList are reset.
                        If UploadAddressesData = True Then

                            'Create and store addresses
                            .Contractor = New IXNOVO.clsMAAddress(.ContractorItemStamp, .ConnectionString, False)
                            .TechnicalManager = New IXNOVO.clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)
                            .Manufacturer = New IXNOVO.clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)

                            .DrawingsList = New ArrayList

                            'Parse data
                            .ContractorCard = funGetAddressCard(.ContractorItemStamp)
                            .TechnicalManagerCard = funGetAddressCard(.TechnicalManagerItemStamp)
                            .ManufacturerCard = funGetAddressCard(.ManufacturerItemStamp)
                            ' Depends on ComponentNumber and Language set earlier in this block
                            ' and fills myWorkOrder.ComponentsTree as a side effect. For a row
                            ' with an empty component number the helper never assigns its result,
                            ' so ComponentTree receives Nothing rather than an empty string.
                            .ComponentTree = funGetComponentTree()
                            ' The stored Drawings text is split at each '#' by ParseStringToArray,
                            ' and the result replaces the empty list created above.
                            .DrawingsList = ParseStringToArray(.Drawings, "#")

                        Else

                            ' Light load: no address objects and no component lookup, so
                            ' ComponentsTree is neither cleared nor filled for this header here.
                            .DrawingsList = New ArrayList
                            .ContractorCard = ""
                            .TechnicalManagerCard = ""
                            .ManufacturerCard = ""
                            .ComponentTree = ""

                        End If

                    End With

                    'Add value to collection
                    Me.Add(myWorkOrder)

                    'If work order is a project from another department than the same like from VOY database, remove this workorder from the list
                    If Me(Me.Count - 1).CompanyDepartment <> frmZALVINIA.ZALVINIA.DBSystem And Me(Me.Count - 1).StatusGeneral = "Project" Then
                        'Remove last item on the list
                        Me.RemoveAt(Me.Count - 1)
                    End If

                End While

                ' The reader is closed before its connection; these two calls run only when every
                ' row was read without an exception.
                DBReader.Close()
                DBConnection.Close()

            Catch ex As Exception

                ' Close may be called even when Open itself failed, since closing a connection
                ' that is not open has no effect. The exception is not rethrown, so a caller can
                ' tell a failed load from an empty result only through the message box.
                DBConnection.Close()

                ' The caption ends in (1) here and (2) in the next constructor; the remaining
                ' constructors share the plain class name as caption, so their messages do not say
                ' which query failed.
                XtraMessageBox.Show(ex.Message.ToString, "clsWOWorkOrderHeaderList_NEW (1)", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    'Constructor for all sent work orders of given Approved status
    Public Sub New(ByVal Approved As Boolean, ByRef relVessel As IXNOVO.clsVessel, Optional ByVal UploadAddressesData As Boolean = True)

        ' Loads non-deleted headers whose general status is Sent, split by approval: Approved True
        ' returns rows whose WOH_IsApproved is true, False those whose flag is false. The rest
        ' mirrors the first constructor, including the optional light load and the removal after
        ' Add.
        MyBase.New()

        'Set vessel and connection string
        Vessel = relVessel

        If Vessel.DatabaseConnectionString <> "" Then

            'Read from the database each workorder to the DBList
            Dim DBConnection As New SqlConnection(Vessel.DatabaseConnectionString)
            ' Status and deleted flag are literals in the text; only the approval flag comes from
            ' the caller, through @WOH_IsApproved.
            Dim SQLString As String = "SELECT * FROM WOHeaders WHERE WOH_IsDeleted='False' AND WOH_IsApproved=@WOH_IsApproved AND WOH_StatusGeneral='Sent' ORDER BY WOH_WorkOrderNumber DESC"
            Dim DBCommand As New SqlCommand(SQLString, DBConnection)

            ' AddWithValue infers the parameter type from the Boolean argument, so it is sent as a
            ' bit and compared with WOH_IsApproved directly.
            DBCommand.Parameters.AddWithValue("@WOH_IsApproved", Approved)

            Try
                'Open connection
                DBConnection.Open()

                'Execute DBReader
                Dim DBReader As SqlDataReader
                DBReader = DBCommand.ExecuteReader

                'Store values
                While DBReader.Read

                    ' The header starts with an empty stamp; ItemStamp and every other field come
                    ' from the row right after.
                    myWorkOrder = New IXNOVO.clsWOWorkOrderHeader("", relVessel)

                    With myWorkOrder
                        .ItemStamp = DBReader("WOH_ItemStamp").ToString
                        .IsDeleted = DBReader("WOH_IsDeleted")
                        .IsUrgent = DBReader("WOH_IsUrgent")
                        .IsReaded = DBReader("WOH_IsReaded")
                        .IsReadedTechnicalManager = DBReader("WOH_IsReadedTechnicalManager")
                        .IsTechnicalDataEnclosed = DBReader("WOH_IsTechnicalDataEnclosed")
                        ' IsApproved comes from the same column the query filtered on, so every
                        ' header loaded here carries the Approved value passed in.
                        .IsApproved = DBReader("WOH_IsApproved")
                        .Count = DBReader("WOH_Count")
                        .Language = DBReader("WOH_Language").ToString
                        .WorkOrderNumber = DBReader("WOH_WorkOrderNumber").ToString
                        .WorkOrderTitle = DBReader("WOH_WorkOrderTitle").ToString
                        .WorkOrderJobSource = DBReader("WOH_WorkOrderJobSource").ToString
                        .WorkType = DBReader("WOH_WorkType").ToString
                        .WorkOrderGroupTitle = DBReader("WOH_WorkOrderGroupTitle").ToString
                        .CompanyDepartment = DBReader("WOH_CompanyDepartment").ToString
                        .GeneralDepartment = DBReader("WOH_GeneralDepartment").ToString
                        .ComponentNumber = DBReader("WOH_ComponentNumber").ToString
                        .ContractorType = DBReader("WOH_ContractorType").ToString
                        .CreatedBySingature = DBReader("WOH_CreatedBySingature").ToString
                        .ApprovedBySignature = DBReader("WOH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = DBReader("WOH_ReadedByTechnicalManagerSingature").ToString
                        .DateIssue = DBReader("WOH_DateIssue")
                        .DateDueBegin = DBReader("WOH_DateDueBegin")
                        .DateDueEnd = DBReader("WOH_DateDueEnd")
                        .ReschedulingBegin = DBReader("WOH_ReschedulingBegin")
                        .ReschedulingEnd = DBReader("WOH_ReschedulingEnd")
                        .ReschedulingReason = DBReader("WOH_ReschedulingReason").ToString
                        .DateDueBeginRescheduled = .DateDueBegin.AddDays(.ReschedulingBegin)
                        .DateDueEndRescheduled = .DateDueEnd.AddDays(.ReschedulingEnd)
                        .DateRange = DateDiff(Microsoft.VisualBasic.DateInterval.Day, .DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .StatusNewEdit = DBReader("WOH_StatusNewEdit").ToString
                        .StatusGeneral = DBReader("WOH_StatusGeneral").ToString
                        .StatusCompletion = DBReader("WOH_StatusCompletion").ToString
                        .StatusDue = funSetStatusDue(.DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .WorkDescription = DBReader("WOH_WorkDescription").ToString
                        .Remarks = DBReader("WOH_Remarks").ToString
                        .Notes = DBReader("WOH_Notes").ToString
                        .Incharged = DBReader("WOH_Incharged").ToString
                        .ContractorItemStamp = DBReader("WOH_ContractorItemStamp").ToString
                        .TechnicalManagerItemStamp = DBReader("WOH_TechnicalManagerItemStamp").ToString
                        .ManufacturerItemStamp = DBReader("WOH_ManufacturerItemStamp").ToString
                        .PercentCompleted = DBReader("WOH_PercentCompleted")
                        .Drawings = DBReader("WOH_Drawings").ToString
                        .TechnicalDescriptionComponentItemStamp = DBReader("WOH_TechnicalDescriptionComponentItemStamp").ToString
                        .IsMonit = DBReader("WOH_IsMonit")
                        .DateMonit = DBReader("WOH_DateMonit")
                        .MonitBySignature = DBReader("WOH_MonitBySingature").ToString

                        'Set if part of groupWO
                        .GetIsPart()

                        If UploadAddressesData = True Then

                            'Create and store addresses
                            .Contractor = New IXNOVO.clsMAAddress(.ContractorItemStamp, .ConnectionString, False)
                            .TechnicalManager = New IXNOVO.clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)
                            .Manufacturer = New IXNOVO.clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)

                            .DrawingsList = New ArrayList

                            'Parse data
                            .ContractorCard = funGetAddressCard(.ContractorItemStamp)
                            .TechnicalManagerCard = funGetAddressCard(.TechnicalManagerItemStamp)
                            .ManufacturerCard = funGetAddressCard(.ManufacturerItemStamp)
                            .ComponentTree = funGetComponentTree()
                            .DrawingsList = ParseStringToArray(.Drawings, "#")

                        Else

                            .DrawingsList = New ArrayList
                            .ContractorCard = ""
                            .TechnicalManagerCard = ""
                            .ManufacturerCard = ""
                            .ComponentTree = ""

                        End If

                    End With

                    'Add value to collection
                    Me.Add(myWorkOrder)

                    'If work order is a project from another department than the same like from VOY database, remove this workorder from the list
                    If Me(Me.Count - 1).CompanyDepartment <> frmZALVINIA.ZALVINIA.DBSystem And Me(Me.Count - 1).StatusGeneral = "Project" Then
                        'Remove last item on the list
                        Me.RemoveAt(Me.Count - 1)
                    End If

                End While

                DBReader.Close()
                DBConnection.Close()

            Catch ex As Exception

                DBConnection.Close()

                ' The (2) in the caption separates this query's failures from those of the first
                ' constructor.
                XtraMessageBox.Show(ex.Message.ToString, "clsWOWorkOrderHeaderList_NEW (2)", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    'Constructor gets all work orders for a component
    Public Sub New(ByRef relVessel As IXNOVO.clsVessel, ByVal ComponentNumber As String, ByVal WithSubcomponents As Boolean, Optional ByVal UploadAddressesData As Boolean = True)

        ' Loads filed or canceled non-deleted headers for one component. WithSubcomponents chooses
        ' between an exact match on WOH_ComponentNumber and a prefix match that also returns every
        ' number beginning with the given text.
        MyBase.New()

        'Set vessel and connection string
        Vessel = relVessel

        If Vessel.DatabaseConnectionString <> "" Then

            'Read from the database each workorder to the DBList
            Dim DBConnection As New SqlConnection(Vessel.DatabaseConnectionString)
            ' Filled by the Select Case below; both Boolean values are covered, so the command is
            ' never created with an empty text.
            Dim SQLString As String = ""

            Select Case WithSubcomponents

                Case False

                    ' Exact match: only rows whose component number equals the argument.
                    SQLString = "SELECT * FROM WOHeaders WHERE WOH_ComponentNumber=@WOH_ComponentNumber AND WOH_IsDeleted='False' AND (WOH_StatusGeneral='Filed' OR WOH_StatusGeneral='Canceled') ORDER BY WOH_WorkOrderNumber DESC"

                Case True

                    ' Prefix match through LIKE: with ComponentNumber '200.22' the parameter
                    ' becomes '200.22%', which matches '200.22', '200.22.003' and also '200.220',
                    ' since no dot is required after the prefix. A '%' or '_' inside
                    ' ComponentNumber acts as a LIKE wildcard as well.
                    SQLString = "SELECT * FROM WOHeaders WHERE WOH_ComponentNumber LIKE @WOH_ComponentNumber AND WOH_IsDeleted='False' AND (WOH_StatusGeneral='Filed' OR WOH_StatusGeneral='Canceled') ORDER BY WOH_WorkOrderNumber DESC"

            End Select

            Dim DBCommand As New SqlCommand(SQLString, DBConnection)

            ' The parameter value must agree with the query chosen above: the plain number for
            ' '=', the number plus '%' for LIKE. Changing one Select Case without the other
            ' changes which rows match.
            Select Case WithSubcomponents
                Case False
                    DBCommand.Parameters.AddWithValue("@WOH_ComponentNumber", ComponentNumber)
                Case True
                    DBCommand.Parameters.AddWithValue("@WOH_ComponentNumber", (ComponentNumber & "%"))
            End Select

            ' No header is removed after adding in this constructor, so projects of any department
            ' are kept; the query itself returns only Filed or Canceled rows.
            Try

                'Open connection
                DBConnection.Open()

                'Execute DBReader
                Dim DBReader As SqlDataReader
                DBReader = DBCommand.ExecuteReader

                'Store values
                While DBReader.Read

                    'Call constructor clsWOWorkOrderHeader with the item stamp and pass as reference the ConnectionString string variable
                    myWorkOrder = New IXNOVO.clsWOWorkOrderHeader("", relVessel)

                    ' Row mapping, rescheduling arithmetic and due status match the first
                    ' constructor; a change to any column or derived field has to be repeated in
                    ' the block of every constructor.
                    With myWorkOrder
                        .ItemStamp = DBReader("WOH_ItemStamp").ToString
                        .IsDeleted = DBReader("WOH_IsDeleted")
                        .IsUrgent = DBReader("WOH_IsUrgent")
                        .IsReaded = DBReader("WOH_IsReaded")
                        .IsReadedTechnicalManager = DBReader("WOH_IsReadedTechnicalManager")
                        .IsTechnicalDataEnclosed = DBReader("WOH_IsTechnicalDataEnclosed")
                        .IsApproved = DBReader("WOH_IsApproved")
                        .Count = DBReader("WOH_Count")
                        .Language = DBReader("WOH_Language").ToString
                        .WorkOrderNumber = DBReader("WOH_WorkOrderNumber").ToString
                        .WorkOrderTitle = DBReader("WOH_WorkOrderTitle").ToString
                        .WorkOrderJobSource = DBReader("WOH_WorkOrderJobSource").ToString
                        .WorkType = DBReader("WOH_WorkType").ToString
                        .WorkOrderGroupTitle = DBReader("WOH_WorkOrderGroupTitle").ToString
                        .CompanyDepartment = DBReader("WOH_CompanyDepartment").ToString
                        .GeneralDepartment = DBReader("WOH_GeneralDepartment").ToString
                        ' With the prefix search this is the row's own number, which may be longer
                        ' than the one requested; funGetComponentTree builds the tree from this
                        ' value, not from the argument.
                        .ComponentNumber = DBReader("WOH_ComponentNumber").ToString
                        .ContractorType = DBReader("WOH_ContractorType").ToString
                        .CreatedBySingature = DBReader("WOH_CreatedBySingature").ToString
                        .ApprovedBySignature = DBReader("WOH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = DBReader("WOH_ReadedByTechnicalManagerSingature").ToString
                        .DateIssue = DBReader("WOH_DateIssue")
                        .DateDueBegin = DBReader("WOH_DateDueBegin")
                        .DateDueEnd = DBReader("WOH_DateDueEnd")
                        .ReschedulingBegin = DBReader("WOH_ReschedulingBegin")
                        .ReschedulingEnd = DBReader("WOH_ReschedulingEnd")
                        .ReschedulingReason = DBReader("WOH_ReschedulingReason").ToString
                        .DateDueBeginRescheduled = .DateDueBegin.AddDays(.ReschedulingBegin)
                        .DateDueEndRescheduled = .DateDueEnd.AddDays(.ReschedulingEnd)
                        .DateRange = DateDiff(Microsoft.VisualBasic.DateInterval.Day, .DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .StatusNewEdit = DBReader("WOH_StatusNewEdit").ToString
                        .StatusGeneral = DBReader("WOH_StatusGeneral").ToString
                        .StatusCompletion = DBReader("WOH_StatusCompletion").ToString
                        .StatusDue = funSetStatusDue(.DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .WorkDescription = DBReader("WOH_WorkDescription").ToString
                        .Remarks = DBReader("WOH_Remarks").ToString
                        .Notes = DBReader("WOH_Notes").ToString
                        .Incharged = DBReader("WOH_Incharged").ToString
                        .ContractorItemStamp = DBReader("WOH_ContractorItemStamp").ToString
                        .TechnicalManagerItemStamp = DBReader("WOH_TechnicalManagerItemStamp").ToString
                        .ManufacturerItemStamp = DBReader("WOH_ManufacturerItemStamp").ToString
                        .PercentCompleted = DBReader("WOH_PercentCompleted")
                        .Drawings = DBReader("WOH_Drawings").ToString
                        .TechnicalDescriptionComponentItemStamp = DBReader("WOH_TechnicalDescriptionComponentItemStamp").ToString
                        .IsMonit = DBReader("WOH_IsMonit")
                        .DateMonit = DBReader("WOH_DateMonit")
                        .MonitBySignature = DBReader("WOH_MonitBySingature").ToString

                        'Set if part of groupWO
                        .GetIsPart()

                        If UploadAddressesData = True Then

                            'Create and store addresses
                            .Contractor = New IXNOVO.clsMAAddress(.ContractorItemStamp, .ConnectionString, False)
                            .TechnicalManager = New IXNOVO.clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)
                            .Manufacturer = New IXNOVO.clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)

                            .DrawingsList = New ArrayList

                            'Parse data
                            .ContractorCard = funGetAddressCard(.ContractorItemStamp)
                            .TechnicalManagerCard = funGetAddressCard(.TechnicalManagerItemStamp)
                            .ManufacturerCard = funGetAddressCard(.ManufacturerItemStamp)
                            .ComponentTree = funGetComponentTree()
                            .DrawingsList = ParseStringToArray(.Drawings, "#")

                        Else

                            .DrawingsList = New ArrayList
                            .ContractorCard = ""
                            .TechnicalManagerCard = ""
                            .ManufacturerCard = ""
                            .ComponentTree = ""

                        End If

                    End With

                    'Add value to collection
                    Me.Add(myWorkOrder)

                End While

                DBReader.Close()
                DBConnection.Close()

            Catch ex As Exception

                DBConnection.Close()

                XtraMessageBox.Show(ex.Message.ToString, "clsWOWorkOrderHeaderList", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    'Constructor gets all work orders for a component
    Public Sub New(ByVal ComponentNumber As String, ByRef relVessel As IXNOVO.clsVessel)

        ' Loads every header with one exact component number, with no condition on deletion,
        ' status or completion, so deleted, filed and canceled rows are included. There is no
        ' light-load option: address objects, cards and the component tree are built for each row.
        MyBase.New()

        'Set vessel and connection string
        Vessel = relVessel

        If Vessel.DatabaseConnectionString <> "" Then

            'Read from the database each workorder to the DBList
            Dim DBConnection As New SqlConnection(Vessel.DatabaseConnectionString)
            ' The component number is the only restriction on the rows.
            Dim SQLString As String = "SELECT * FROM WOHeaders WHERE WOH_ComponentNumber=@WOH_ComponentNumber ORDER BY WOH_WorkOrderNumber DESC"
            Dim DBCommand As New SqlCommand(SQLString, DBConnection)

            DBCommand.Parameters.AddWithValue("@WOH_ComponentNumber", ComponentNumber)

            ' As with the component search above, no header is removed after adding.
            Try

                'Open connection
                DBConnection.Open()

                'Execute DBReader
                Dim DBReader As SqlDataReader
                DBReader = DBCommand.ExecuteReader

                'Store values
                While DBReader.Read

                    'Call constructor clsWOWorkOrderHeader with the item stamp and pass as reference the ConnectionString string variable
                    myWorkOrder = New IXNOVO.clsWOWorkOrderHeader("", relVessel)

                    With myWorkOrder
                        .ItemStamp = DBReader("WOH_ItemStamp").ToString
                        .IsDeleted = DBReader("WOH_IsDeleted")
                        .IsUrgent = DBReader("WOH_IsUrgent")
                        .IsReaded = DBReader("WOH_IsReaded")
                        .IsReadedTechnicalManager = DBReader("WOH_IsReadedTechnicalManager")
                        .IsTechnicalDataEnclosed = DBReader("WOH_IsTechnicalDataEnclosed")
                        .IsApproved = DBReader("WOH_IsApproved")
                        .Count = DBReader("WOH_Count")
                        .Language = DBReader("WOH_Language").ToString
                        .WorkOrderNumber = DBReader("WOH_WorkOrderNumber").ToString
                        .WorkOrderTitle = DBReader("WOH_WorkOrderTitle").ToString
                        .WorkOrderJobSource = DBReader("WOH_WorkOrderJobSource").ToString
                        .WorkType = DBReader("WOH_WorkType").ToString
                        .WorkOrderGroupTitle = DBReader("WOH_WorkOrderGroupTitle").ToString
                        .CompanyDepartment = DBReader("WOH_CompanyDepartment").ToString
                        .GeneralDepartment = DBReader("WOH_GeneralDepartment").ToString
                        .ComponentNumber = DBReader("WOH_ComponentNumber").ToString
                        .ContractorType = DBReader("WOH_ContractorType").ToString
                        .CreatedBySingature = DBReader("WOH_CreatedBySingature").ToString
                        .ApprovedBySignature = DBReader("WOH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = DBReader("WOH_ReadedByTechnicalManagerSingature").ToString
                        .DateIssue = DBReader("WOH_DateIssue")
                        .DateDueBegin = DBReader("WOH_DateDueBegin")
                        .DateDueEnd = DBReader("WOH_DateDueEnd")
                        .ReschedulingBegin = DBReader("WOH_ReschedulingBegin")
                        .ReschedulingEnd = DBReader("WOH_ReschedulingEnd")
                        .ReschedulingReason = DBReader("WOH_ReschedulingReason").ToString
                        .DateDueBeginRescheduled = .DateDueBegin.AddDays(.ReschedulingBegin)
                        .DateDueEndRescheduled = .DateDueEnd.AddDays(.ReschedulingEnd)
                        .DateRange = DateDiff(Microsoft.VisualBasic.DateInterval.Day, .DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .StatusNewEdit = DBReader("WOH_StatusNewEdit").ToString
                        .StatusGeneral = DBReader("WOH_StatusGeneral").ToString
                        .StatusCompletion = DBReader("WOH_StatusCompletion").ToString
                        .StatusDue = funSetStatusDue(.DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .WorkDescription = DBReader("WOH_WorkDescription").ToString
                        .Remarks = DBReader("WOH_Remarks").ToString
                        .Notes = DBReader("WOH_Notes").ToString
                        .Incharged = DBReader("WOH_Incharged").ToString
                        .ContractorItemStamp = DBReader("WOH_ContractorItemStamp").ToString
                        .TechnicalManagerItemStamp = DBReader("WOH_TechnicalManagerItemStamp").ToString
                        .ManufacturerItemStamp = DBReader("WOH_ManufacturerItemStamp").ToString
                        .PercentCompleted = DBReader("WOH_PercentCompleted")
                        .Drawings = DBReader("WOH_Drawings").ToString
                        .TechnicalDescriptionComponentItemStamp = DBReader("WOH_TechnicalDescriptionComponentItemStamp").ToString
                        .IsMonit = DBReader("WOH_IsMonit")
                        .DateMonit = DBReader("WOH_DateMonit")
                        .MonitBySignature = DBReader("WOH_MonitBySingature").ToString

                        'Set if part of groupWO
                        .GetIsPart()

                        'Create and store addresses
                        .Contractor = New IXNOVO.clsMAAddress(.ContractorItemStamp, .ConnectionString, False)
                        ' Runs for every row of this constructor, so each header costs three
                        ' address objects, three address cards and, for a non-empty component
                        ' number, one component query.
                        .TechnicalManager = New IXNOVO.clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)
                        .Manufacturer = New IXNOVO.clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)

                        .DrawingsList = New ArrayList

                        .ContractorCard = funGetAddressCard(.ContractorItemStamp)
                        .TechnicalManagerCard = funGetAddressCard(.TechnicalManagerItemStamp)
                        .ManufacturerCard = funGetAddressCard(.ManufacturerItemStamp)
                        .ComponentTree = funGetComponentTree()
                        .DrawingsList = ParseStringToArray(.Drawings, "#")

                    End With

                    'Add value to collection
                    Me.Add(myWorkOrder)

                End While

                DBReader.Close()
                DBConnection.Close()

            Catch ex As Exception

                DBConnection.Close()

                XtraMessageBox.Show(ex.Message.ToString, "clsWOWorkOrderHeaderList", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    'Constructor gets all work orders for a Job Number
    Public Sub New(ByRef relVessel As IXNOVO.clsVessel, ByVal JobNumber As String, Optional ByVal UploadAddressesData As Boolean = True)

        ' Loads filed or canceled non-deleted headers whose job source text contains JobNumber
        ' anywhere, not only at its start.
        MyBase.New()

        'Set vessel and connection string
        Vessel = relVessel

        If Vessel.DatabaseConnectionString <> "" Then

            'Read from the database each workorder to the DBList
            Dim DBConnection As New SqlConnection(Vessel.DatabaseConnectionString)
            Dim SQLString As String = "SELECT * FROM WOHeaders WHERE WOH_WorkOrderJobSource LIKE @WOH_WorkOrderJobSource AND WOH_IsDeleted='False' AND (WOH_StatusGeneral='Filed' OR WOH_StatusGeneral='Canceled') ORDER BY WOH_WorkOrderNumber DESC"
            Dim DBCommand As New SqlCommand(SQLString, DBConnection)

            ' Wrapping the value in '%' on both sides makes a contains search: JobNumber '12'
            ' matches job sources '12', 'A-123' and '512'. An empty JobNumber gives '%%', which
            ' matches every non-NULL job source.
            DBCommand.Parameters.AddWithValue("@WOH_WorkOrderJobSource", "%" & JobNumber & "%")

            ' No header is removed after adding here, so projects of other departments stay in the
            ' list; the query returns only Filed or Canceled rows.
            Try

                'Open connection
                DBConnection.Open()

                'Execute DBReader
                Dim DBReader As SqlDataReader
                DBReader = DBCommand.ExecuteReader

                'Store values
                While DBReader.Read

                    'Call constructor clsWOWorkOrderHeader with the item stamp and pass as reference the ConnectionString string variable
                    myWorkOrder = New IXNOVO.clsWOWorkOrderHeader("", relVessel)

                    With myWorkOrder
                        .ItemStamp = DBReader("WOH_ItemStamp").ToString
                        .IsDeleted = DBReader("WOH_IsDeleted")
                        .IsUrgent = DBReader("WOH_IsUrgent")
                        .IsReaded = DBReader("WOH_IsReaded")
                        .IsReadedTechnicalManager = DBReader("WOH_IsReadedTechnicalManager")
                        .IsTechnicalDataEnclosed = DBReader("WOH_IsTechnicalDataEnclosed")
                        .IsApproved = DBReader("WOH_IsApproved")
                        .Count = DBReader("WOH_Count")
                        .Language = DBReader("WOH_Language").ToString
                        .WorkOrderNumber = DBReader("WOH_WorkOrderNumber").ToString
                        .WorkOrderTitle = DBReader("WOH_WorkOrderTitle").ToString
                        ' Holds the full stored job source text in which JobNumber was found, not
                        ' JobNumber itself.
                        .WorkOrderJobSource = DBReader("WOH_WorkOrderJobSource").ToString
                        .WorkType = DBReader("WOH_WorkType").ToString
                        .WorkOrderGroupTitle = DBReader("WOH_WorkOrderGroupTitle").ToString
                        .CompanyDepartment = DBReader("WOH_CompanyDepartment").ToString
                        .GeneralDepartment = DBReader("WOH_GeneralDepartment").ToString
                        .ComponentNumber = DBReader("WOH_ComponentNumber").ToString
                        .ContractorType = DBReader("WOH_ContractorType").ToString
                        .CreatedBySingature = DBReader("WOH_CreatedBySingature").ToString
                        .ApprovedBySignature = DBReader("WOH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = DBReader("WOH_ReadedByTechnicalManagerSingature").ToString
                        .DateIssue = DBReader("WOH_DateIssue")
                        .DateDueBegin = DBReader("WOH_DateDueBegin")
                        .DateDueEnd = DBReader("WOH_DateDueEnd")
                        .ReschedulingBegin = DBReader("WOH_ReschedulingBegin")
                        .ReschedulingEnd = DBReader("WOH_ReschedulingEnd")
                        .ReschedulingReason = DBReader("WOH_ReschedulingReason").ToString
                        .DateDueBeginRescheduled = .DateDueBegin.AddDays(.ReschedulingBegin)
                        .DateDueEndRescheduled = .DateDueEnd.AddDays(.ReschedulingEnd)
                        .DateRange = DateDiff(Microsoft.VisualBasic.DateInterval.Day, .DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .StatusNewEdit = DBReader("WOH_StatusNewEdit").ToString
                        .StatusGeneral = DBReader("WOH_StatusGeneral").ToString
                        .StatusCompletion = DBReader("WOH_StatusCompletion").ToString
                        .StatusDue = funSetStatusDue(.DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .WorkDescription = DBReader("WOH_WorkDescription").ToString
                        .Remarks = DBReader("WOH_Remarks").ToString
                        .Notes = DBReader("WOH_Notes").ToString
                        .Incharged = DBReader("WOH_Incharged").ToString
                        .ContractorItemStamp = DBReader("WOH_ContractorItemStamp").ToString
                        .TechnicalManagerItemStamp = DBReader("WOH_TechnicalManagerItemStamp").ToString
                        .ManufacturerItemStamp = DBReader("WOH_ManufacturerItemStamp").ToString
                        .PercentCompleted = DBReader("WOH_PercentCompleted")
                        .Drawings = DBReader("WOH_Drawings").ToString
                        .TechnicalDescriptionComponentItemStamp = DBReader("WOH_TechnicalDescriptionComponentItemStamp").ToString
                        .IsMonit = DBReader("WOH_IsMonit")
                        .DateMonit = DBReader("WOH_DateMonit")
                        .MonitBySignature = DBReader("WOH_MonitBySingature").ToString

                        'Set if part of groupWO
                        .GetIsPart()

                        If UploadAddressesData = True Then

                            'Create and store addresses
                            .Contractor = New IXNOVO.clsMAAddress(.ContractorItemStamp, .ConnectionString, False)
                            .TechnicalManager = New IXNOVO.clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)
                            .Manufacturer = New IXNOVO.clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)

                            .DrawingsList = New ArrayList

                            'Parse data
                            .ContractorCard = funGetAddressCard(.ContractorItemStamp)
                            .TechnicalManagerCard = funGetAddressCard(.TechnicalManagerItemStamp)
                            .ManufacturerCard = funGetAddressCard(.ManufacturerItemStamp)
                            .ComponentTree = funGetComponentTree()
                            .DrawingsList = ParseStringToArray(.Drawings, "#")

                        Else

                            .DrawingsList = New ArrayList
                            .ContractorCard = ""
                            .TechnicalManagerCard = ""
                            .ManufacturerCard = ""
                            .ComponentTree = ""

                        End If

                    End With

                    'Add value to collection
                    Me.Add(myWorkOrder)

                End While

                DBReader.Close()
                DBConnection.Close()

            Catch ex As Exception

                DBConnection.Close()

                XtraMessageBox.Show(ex.Message.ToString, "clsWOWorkOrderHeaderList", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    'Constructor gets all Not completed work orders for a component including subcomponents
    Public Sub New(ByVal ComponentNumber As String, ByVal IncludeSubcomponents As Boolean, ByRef relVessel As IXNOVO.clsVessel, Optional ByVal UploadAddressesData As Boolean = True)

        ' Loads open headers of a component and of every number that starts with it: not deleted,
        ' completion 'Not completed' and general status other than 'Canceled'. Project headers of
        ' another department are dropped after Add, as in the first constructor.
        MyBase.New()

        'Set vessel and connection string
        Vessel = relVessel

        If Vessel.DatabaseConnectionString <> "" Then

            'Read from the database each workorder to the DBList
            Dim DBConnection As New SqlConnection(Vessel.DatabaseConnectionString)
            ' WOH_StatusGeneral<>'Canceled' also leaves out any row whose status is NULL, because
            ' a comparison with NULL is never true in SQL.
            Dim SQLString As String = "SELECT * FROM WOHeaders WHERE WOH_ComponentNumber LIKE @WOH_ComponentNumber AND WOH_IsDeleted='False' AND WOH_StatusCompletion='Not completed' AND WOH_StatusGeneral<>'Canceled' ORDER BY WOH_WorkOrderNumber DESC"
            Dim DBCommand As New SqlCommand(SQLString, DBConnection)

            ' The search is always by prefix: ComponentNumber '200' becomes '200%', returning
            ' component 200 and every number that begins with those characters.
            DBCommand.Parameters.AddWithValue("@WOH_ComponentNumber", (ComponentNumber & "%"))

            Try

                'Open connection
                DBConnection.Open()

                'Execute DBReader
                Dim DBReader As SqlDataReader
                DBReader = DBCommand.ExecuteReader

                'Store values
                While DBReader.Read

                    'Call constructor clsWOWorkOrderHeader with the item stamp and pass as reference the ConnectionString string variable
                    myWorkOrder = New IXNOVO.clsWOWorkOrderHeader("", Vessel)

                    ' The header receives Vessel rather than relVessel; both refer to the same
                    ' object, since Vessel was assigned from relVessel at the start.
                    With myWorkOrder
                        .ItemStamp = DBReader("WOH_ItemStamp").ToString
                        .IsDeleted = DBReader("WOH_IsDeleted")
                        .IsUrgent = DBReader("WOH_IsUrgent")
                        .IsReaded = DBReader("WOH_IsReaded")
                        .IsReadedTechnicalManager = DBReader("WOH_IsReadedTechnicalManager")
                        .IsTechnicalDataEnclosed = DBReader("WOH_IsTechnicalDataEnclosed")
                        .IsApproved = DBReader("WOH_IsApproved")
                        .Count = DBReader("WOH_Count")
                        .Language = DBReader("WOH_Language").ToString
                        .WorkOrderNumber = DBReader("WOH_WorkOrderNumber").ToString
                        .WorkOrderTitle = DBReader("WOH_WorkOrderTitle").ToString
                        .WorkOrderJobSource = DBReader("WOH_WorkOrderJobSource").ToString
                        .WorkType = DBReader("WOH_WorkType").ToString
                        .WorkOrderGroupTitle = DBReader("WOH_WorkOrderGroupTitle").ToString
                        .CompanyDepartment = DBReader("WOH_CompanyDepartment").ToString
                        .GeneralDepartment = DBReader("WOH_GeneralDepartment").ToString
                        .ComponentNumber = DBReader("WOH_ComponentNumber").ToString
                        .ContractorType = DBReader("WOH_ContractorType").ToString
                        .CreatedBySingature = DBReader("WOH_CreatedBySingature").ToString
                        .ApprovedBySignature = DBReader("WOH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = DBReader("WOH_ReadedByTechnicalManagerSingature").ToString
                        .DateIssue = DBReader("WOH_DateIssue")
                        .DateDueBegin = DBReader("WOH_DateDueBegin")
                        .DateDueEnd = DBReader("WOH_DateDueEnd")
                        .ReschedulingBegin = DBReader("WOH_ReschedulingBegin")
                        .ReschedulingEnd = DBReader("WOH_ReschedulingEnd")
                        .ReschedulingReason = DBReader("WOH_ReschedulingReason").ToString
                        .DateDueBeginRescheduled = .DateDueBegin.AddDays(.ReschedulingBegin)
                        .DateDueEndRescheduled = .DateDueEnd.AddDays(.ReschedulingEnd)
                        .DateRange = DateDiff(Microsoft.VisualBasic.DateInterval.Day, .DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .StatusNewEdit = DBReader("WOH_StatusNewEdit").ToString
                        .StatusGeneral = DBReader("WOH_StatusGeneral").ToString
                        .StatusCompletion = DBReader("WOH_StatusCompletion").ToString
                        .StatusDue = funSetStatusDue(.DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .WorkDescription = DBReader("WOH_WorkDescription").ToString
                        .Remarks = DBReader("WOH_Remarks").ToString
                        .Notes = DBReader("WOH_Notes").ToString
                        .Incharged = DBReader("WOH_Incharged").ToString
                        .ContractorItemStamp = DBReader("WOH_ContractorItemStamp").ToString
                        .TechnicalManagerItemStamp = DBReader("WOH_TechnicalManagerItemStamp").ToString
                        .ManufacturerItemStamp = DBReader("WOH_ManufacturerItemStamp").ToString
                        .PercentCompleted = DBReader("WOH_PercentCompleted")
                        .Drawings = DBReader("WOH_Drawings").ToString
                        .TechnicalDescriptionComponentItemStamp = DBReader("WOH_TechnicalDescriptionComponentItemStamp").ToString
                        .IsMonit = DBReader("WOH_IsMonit")
                        .DateMonit = DBReader("WOH_DateMonit")
                        .MonitBySignature = DBReader("WOH_MonitBySingature").ToString

                        'Set if part of groupWO
                        .GetIsPart()

                        If UploadAddressesData = True Then

                            'Create and store addresses
                            .Contractor = New IXNOVO.clsMAAddress(.ContractorItemStamp, .ConnectionString, False)
                            .TechnicalManager = New IXNOVO.clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)
                            .Manufacturer = New IXNOVO.clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)

                            .DrawingsList = New ArrayList

                            'Parse data
                            .ContractorCard = funGetAddressCard(.ContractorItemStamp)
                            .TechnicalManagerCard = funGetAddressCard(.TechnicalManagerItemStamp)
                            .ManufacturerCard = funGetAddressCard(.ManufacturerItemStamp)
                            .ComponentTree = funGetComponentTree()
                            .DrawingsList = ParseStringToArray(.Drawings, "#")

                        Else

                            .DrawingsList = New ArrayList
                            .ContractorCard = ""
                            .TechnicalManagerCard = ""
                            .ManufacturerCard = ""
                            .ComponentTree = ""

                        End If

                    End With

                    'Add value to collection
                    Me.Add(myWorkOrder)

                    'If work order is a project from another department than the same like from VOY database, remove this workorder from the list
                    If Me(Me.Count - 1).CompanyDepartment <> frmZALVINIA.ZALVINIA.DBSystem And Me(Me.Count - 1).StatusGeneral = "Project" Then
                        'Remove last item on the list
                        Me.RemoveAt(Me.Count - 1)
                    End If

                End While

                DBReader.Close()
                DBConnection.Close()

            Catch ex As Exception

                DBConnection.Close()

                XtraMessageBox.Show(ex.Message.ToString, "clsWOWorkOrderHeaderList", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Loads open headers (not deleted, not completed, not canceled) of one work order group,
    ''' matched exactly on WOH_WorkOrderGroupTitle. UploadAddressesData has no default in this
    ''' overload, so every call states whether related data is loaded.
    ''' </summary>
    Public Sub New(ByVal WorkOrderGroupTitle As String, ByRef relVessel As IXNOVO.clsVessel, ByVal IsWorkOrderGroup As Boolean, ByVal UploadAddressesData As Boolean)

        MyBase.New()

        'Set vessel and connection string
        Vessel = relVessel

        If Vessel.DatabaseConnectionString <> "" Then

            'Read from the database each workorder to the DBList
            Dim DBConnection As New SqlConnection(Vessel.DatabaseConnectionString)
            ' Equality on the title means a group title that differs in spelling or spacing is not
            ' returned.
            Dim SQLString As String = "SELECT * FROM WOHeaders WHERE WOH_WorkOrderGroupTitle=@WOH_WorkOrderGroupTitle AND WOH_IsDeleted='False' AND WOH_StatusCompletion='Not completed' AND WOH_StatusGeneral<>'Canceled' ORDER BY WOH_WorkOrderNumber DESC"
            Dim DBCommand As New SqlCommand(SQLString, DBConnection)

            DBCommand.Parameters.AddWithValue("@WOH_WorkOrderGroupTitle", WorkOrderGroupTitle)

            Try

                'Open connection
                DBConnection.Open()

                'Execute DBReader
                Dim DBReader As SqlDataReader
                DBReader = DBCommand.ExecuteReader

                'Store values
                While DBReader.Read

                    'Call constructor clsWOWorkOrderHeader with the item stamp and pass as reference the ConnectionString string variable
                    myWorkOrder = New IXNOVO.clsWOWorkOrderHeader("", relVessel)

                    With myWorkOrder
                        .ItemStamp = DBReader("WOH_ItemStamp").ToString
                        .IsDeleted = DBReader("WOH_IsDeleted")
                        .IsUrgent = DBReader("WOH_IsUrgent")
                        .IsReaded = DBReader("WOH_IsReaded")
                        .IsReadedTechnicalManager = DBReader("WOH_IsReadedTechnicalManager")
                        .IsTechnicalDataEnclosed = DBReader("WOH_IsTechnicalDataEnclosed")
                        .IsApproved = DBReader("WOH_IsApproved")
                        .Count = DBReader("WOH_Count")
                        .Language = DBReader("WOH_Language").ToString
                        .WorkOrderNumber = DBReader("WOH_WorkOrderNumber").ToString
                        .WorkOrderTitle = DBReader("WOH_WorkOrderTitle").ToString
                        .WorkOrderJobSource = DBReader("WOH_WorkOrderJobSource").ToString
                        .WorkType = DBReader("WOH_WorkType").ToString
                        ' Every header loaded here has a group title that the database treats as
                        ' equal to the argument.
                        .WorkOrderGroupTitle = DBReader("WOH_WorkOrderGroupTitle").ToString
                        .CompanyDepartment = DBReader("WOH_CompanyDepartment").ToString
                        .GeneralDepartment = DBReader("WOH_GeneralDepartment").ToString
                        .ComponentNumber = DBReader("WOH_ComponentNumber").ToString
                        .ContractorType = DBReader("WOH_ContractorType").ToString
                        .CreatedBySingature = DBReader("WOH_CreatedBySingature").ToString
                        .ApprovedBySignature = DBReader("WOH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = DBReader("WOH_ReadedByTechnicalManagerSingature").ToString
                        .DateIssue = DBReader("WOH_DateIssue")
                        .DateDueBegin = DBReader("WOH_DateDueBegin")
                        .DateDueEnd = DBReader("WOH_DateDueEnd")
                        .ReschedulingBegin = DBReader("WOH_ReschedulingBegin")
                        .ReschedulingEnd = DBReader("WOH_ReschedulingEnd")
                        .ReschedulingReason = DBReader("WOH_ReschedulingReason").ToString
                        .DateDueBeginRescheduled = .DateDueBegin.AddDays(.ReschedulingBegin)
                        .DateDueEndRescheduled = .DateDueEnd.AddDays(.ReschedulingEnd)
                        .DateRange = DateDiff(Microsoft.VisualBasic.DateInterval.Day, .DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .StatusNewEdit = DBReader("WOH_StatusNewEdit").ToString
                        .StatusGeneral = DBReader("WOH_StatusGeneral").ToString
                        .StatusCompletion = DBReader("WOH_StatusCompletion").ToString
                        .StatusDue = funSetStatusDue(.DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .WorkDescription = DBReader("WOH_WorkDescription").ToString
                        .Remarks = DBReader("WOH_Remarks").ToString
                        .Notes = DBReader("WOH_Notes").ToString
                        .Incharged = DBReader("WOH_Incharged").ToString
                        .ContractorItemStamp = DBReader("WOH_ContractorItemStamp").ToString
                        .TechnicalManagerItemStamp = DBReader("WOH_TechnicalManagerItemStamp").ToString
                        .ManufacturerItemStamp = DBReader("WOH_ManufacturerItemStamp").ToString
                        .PercentCompleted = DBReader("WOH_PercentCompleted")
                        .Drawings = DBReader("WOH_Drawings").ToString
                        .TechnicalDescriptionComponentItemStamp = DBReader("WOH_TechnicalDescriptionComponentItemStamp").ToString
                        .IsMonit = DBReader("WOH_IsMonit")
                        .DateMonit = DBReader("WOH_DateMonit")
                        .MonitBySignature = DBReader("WOH_MonitBySingature").ToString

                        'Set if part of groupWO
                        .GetIsPart()

                        If UploadAddressesData = True Then

                            'Create and store addresses
                            .Contractor = New IXNOVO.clsMAAddress(.ContractorItemStamp, .ConnectionString, False)
                            .TechnicalManager = New IXNOVO.clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)
                            .Manufacturer = New IXNOVO.clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)

                            .DrawingsList = New ArrayList

                            'Parse data
                            .ContractorCard = funGetAddressCard(.ContractorItemStamp)
                            .TechnicalManagerCard = funGetAddressCard(.TechnicalManagerItemStamp)
                            .ManufacturerCard = funGetAddressCard(.ManufacturerItemStamp)
                            .ComponentTree = funGetComponentTree()
                            .DrawingsList = ParseStringToArray(.Drawings, "#")

                        Else

                            .DrawingsList = New ArrayList
                            .ContractorCard = ""
                            .TechnicalManagerCard = ""
                            .ManufacturerCard = ""
                            .ComponentTree = ""

                        End If

                    End With

                    'Add value to collection
                    Me.Add(myWorkOrder)

                    'If work order is a project from another department than the same like from VOY database, remove this workorder from the list
                    If Me(Me.Count - 1).CompanyDepartment <> frmZALVINIA.ZALVINIA.DBSystem And Me(Me.Count - 1).StatusGeneral = "Project" Then
                        'Remove last item on the list
                        Me.RemoveAt(Me.Count - 1)
                    End If

                End While

                DBReader.Close()
                DBConnection.Close()

            Catch ex As Exception

                DBConnection.Close()

                XtraMessageBox.Show(ex.Message.ToString, "clsWOWorkOrderHeaderList", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    'Constructor gets all work orders for a given filter of selected fields
    'Use it for any monitoring or follow up action
    Public Sub New(ByVal IsProject As Boolean, ByVal IsSent As Boolean, ByVal IsFiled As Boolean, ByVal IsCanceled As Boolean, ByVal CompanyDepartment As String, ByVal GeneralDepartment As String, ByVal Priority As String, ByVal Incharged As String, ByVal YearsArrayList As ArrayList, ByVal GroupsArrayList As ArrayList, ByRef relVessel As IXNOVO.clsVessel, Optional ByVal UploadAddressesData As Boolean = True)

        ' Builds its query from independent filters, each left out when its argument is empty or
        ' False: status flags joined by OR, company department, general department, priority,
        ' person in charge, issue years and group titles, each list joined by OR. The filters are
        ' joined by AND. No condition on deletion or completion is added, so deleted and completed
        ' rows can be returned.
        MyBase.New()

        ' The final text is assembled in a fixed order: main, status, department, general
        ' department, priority, in charge, years, groups, then ORDER BY. Each piece starts with '
        ' WHERE' or ' AND' depending on whether an earlier piece has already opened the WHERE
        ' clause.
        Dim SQLStringMain As String = "SELECT * FROM WOHeaders"
        Dim SQLStringStatus As String = ""
        Dim SQLStringDepartment As String = ""
        Dim SQLStringGeneralDepartment As String = ""
        Dim SQLStringPriority As String = ""
        Dim SQLStringIncharged As String = ""
        Dim SQLStringYear As String = ""
        Dim SQLStringGroupTitle As String = ""
        ' Tracks whether a WHERE has been written. Every block below reads and sets it, so the
        ' order of the blocks must match the order in which the pieces are concatenated into
        ' SQLString.
        Dim WhereWritten As Boolean = False

        'Set vessel and connection string
        Vessel = relVessel

        ' Both connection strings must be non-empty, although only DatabaseConnectionString is
        ' used for this query; VesselsConnectionString is passed to the component objects built in
        ' funGetComponentTree. YearsArrayList and GroupsArrayList must not be Nothing, as their
        ' Count is read outside the Try.
        If Vessel.DatabaseConnectionString <> "" And Vessel.VesselsConnectionString <> "" Then

            'Add where section of SQLString STATUS

            Dim FirstPredicate As Boolean = True

            ' Status flags are joined by OR inside one pair of parentheses. Example: IsSent and
            ' IsFiled True give " WHERE (WOH_StatusGeneral='Sent' OR WOH_StatusGeneral='Filed')".
            ' With all four False no status condition is written and rows of every status are
            ' returned.
            If IsProject = True Or IsSent = True Or IsFiled = True Or IsCanceled = True Then

                'Read from the database each workorder to the DBList
                SQLStringStatus = " WHERE ("

                'Since atleast one parameter is passed, set where flag as true
                WhereWritten = True

                ' FirstPredicate decides whether ' OR ' is needed: the first chosen status is
                ' written bare and every later one gets the ' OR ' prefix.
                If IsProject = True Then

                    If FirstPredicate Then
                        SQLStringStatus = SQLStringStatus & "WOH_StatusGeneral='Project'"
                        FirstPredicate = False
                    Else
                        SQLStringStatus = SQLStringStatus & " OR WOH_StatusGeneral='Project'"
                    End If

                End If

                If IsSent = True Then

                    If FirstPredicate Then
                        SQLStringStatus = SQLStringStatus & "WOH_StatusGeneral='Sent'"
                        FirstPredicate = False
                    Else
                        SQLStringStatus = SQLStringStatus & " OR WOH_StatusGeneral='Sent'"
                    End If

                End If

                If IsFiled = True Then

                    If FirstPredicate Then
                        SQLStringStatus = SQLStringStatus & "WOH_StatusGeneral='Filed'"
                        FirstPredicate = False
                    Else
                        SQLStringStatus = SQLStringStatus & " OR WOH_StatusGeneral='Filed'"
                    End If

                End If

                If IsCanceled = True Then

                    If FirstPredicate Then
                        SQLStringStatus = SQLStringStatus & "WOH_StatusGeneral='Canceled'"
                        FirstPredicate = False
                    Else
                        SQLStringStatus = SQLStringStatus & " OR WOH_StatusGeneral='Canceled'"
                    End If

                End If

                ' Closing the parenthesis keeps the OR-ed statuses together before any AND filter
                ' that follows.
                SQLStringStatus = SQLStringStatus & ")"

            End If

            'Add where section of SQLString DEPARTMENT

            If CompanyDepartment <> "" Then

                ' The department text itself goes through @WOH_CompanyDepartment; only the leading
                ' keyword depends on WhereWritten.
                If WhereWritten = False Then
                    SQLStringDepartment = " WHERE WOH_CompanyDepartment=@WOH_CompanyDepartment"
                    WhereWritten = True
                Else
                    SQLStringDepartment = " AND WOH_CompanyDepartment=@WOH_CompanyDepartment"
                End If

            End If

            'Add where section of SQLString GENERAL DEPARTMENT

            If GeneralDepartment <> "" Then

                If WhereWritten = False Then
                    SQLStringGeneralDepartment = " WHERE WOH_GeneralDepartment=@WOH_GeneralDepartment"
                    WhereWritten = True
                Else
                    SQLStringGeneralDepartment = " AND WOH_GeneralDepartment=@WOH_GeneralDepartment"
                End If

            End If

            'Add where section of SQLString PRIORITY

            If Priority <> "" Then

                If WhereWritten = False Then

                    ' Priority is matched against two fixed words: 'Not urgent' adds
                    ' WOH_IsUrgent='False' and 'Urgent' adds WOH_IsUrgent='True'. The flag values
                    ' are written literally, so priority needs no parameter.
                    Select Case Priority
                        Case "Not urgent"
                            SQLStringPriority = " WHERE WOH_IsUrgent='False'"
                        Case "Urgent"
                            SQLStringPriority = " WHERE WOH_IsUrgent='True'"
                    End Select

                    WhereWritten = True

                Else

                    Select Case Priority
                        Case "Not urgent"
                            SQLStringPriority = " AND WOH_IsUrgent='False'"
                        Case "Urgent"
                            SQLStringPriority = " AND WOH_IsUrgent='True'"
                    End Select

                End If

            End If

            'Add where section of SQLString INCHARGED

            If Incharged <> "" Then

                If WhereWritten = False Then
                    SQLStringIncharged = " WHERE WOH_Incharged=@WOH_Incharged"
                    WhereWritten = True
                Else
                    SQLStringIncharged = " AND WOH_Incharged=@WOH_Incharged"
                End If

            End If

            'Add where section of SQLString YEAR if Years ArrayList is not empty

            If YearsArrayList.Count <> 0 Then

                'Store here the year
                Dim FirstPredicate_YEARS As Boolean = True

                ' Years form one OR group. Two entries give " AND (DATEPART(yyyy,
                ' WOH_DateIssue)=@WOYear0 OR DATEPART(yyyy, WOH_DateIssue)=@WOYear1)" when an
                ' earlier filter exists and start with " WHERE (" otherwise. The year is taken
                ' from the issue date, not from the due dates.
                If WhereWritten = False Then
                    SQLStringYear = " WHERE ("
                    WhereWritten = True
                Else
                    SQLStringYear = " AND ("
                End If

                'Loop thru items of the YearsArrayList
                For i As Integer = 0 To YearsArrayList.Count - 1

                    'Set predicate
                    If FirstPredicate_YEARS = True Then
                        ' Each parameter name carries the loop index, which must match the index
                        ' used when the values are added after the text is complete.
                        SQLStringYear = SQLStringYear & "DATEPART(yyyy, WOH_DateIssue)=@WOYear" & i.ToString
                        FirstPredicate_YEARS = False
                    Else
                        SQLStringYear = SQLStringYear & " OR DATEPART(yyyy, WOH_DateIssue)=@WOYear" & i.ToString
                    End If

                Next

                SQLStringYear = SQLStringYear & ")"

            End If

            'Add where section of SQLString GROUP TITLE if GroupsArrayList is not empty

            If GroupsArrayList.Count <> 0 Then

                'Store here the group title
                Dim FirstPredicate_GROUPS As Boolean = True

                ' Group titles follow the same scheme as years: one OR group in parentheses with
                ' parameters @WOH_WorkOrderGroupTitle0, @WOH_WorkOrderGroupTitle1 and so on, each
                ' an exact match on the title.
                If WhereWritten = False Then
                    SQLStringGroupTitle = " WHERE ("
                    WhereWritten = True
                Else
                    SQLStringGroupTitle = " AND ("
                End If

                'Loop thru items of the GrpupsArrayList
                For i As Integer = 0 To GroupsArrayList.Count - 1

                    'Set predicate
                    If FirstPredicate_GROUPS = True Then
                        SQLStringGroupTitle = SQLStringGroupTitle & "WOH_WorkOrderGroupTitle=@WOH_WorkOrderGroupTitle" & i.ToString
                        FirstPredicate_GROUPS = False
                    Else
                        SQLStringGroupTitle = SQLStringGroupTitle & " OR WOH_WorkOrderGroupTitle=@WOH_WorkOrderGroupTitle" & i.ToString
                    End If

                Next

                SQLStringGroupTitle = SQLStringGroupTitle & ")"

            End If

            ' The command is created only now, after every piece of the WHERE text is known.
            Dim ConnectionString As String = Vessel.DatabaseConnectionString
            Dim DBConnection As New SqlConnection(ConnectionString)

            ' Worked case: IsProject True, GeneralDepartment set, one group title, everything else
            ' empty gives "SELECT * FROM WOHeaders WHERE (WOH_StatusGeneral='Project') AND
            ' WOH_GeneralDepartment=@WOH_GeneralDepartment AND
            ' (WOH_WorkOrderGroupTitle=@WOH_WorkOrderGroupTitle0) ORDER BY WOH_WorkOrderNumber
            ' DESC". With no filter at all the whole table is read in descending number order.
            Dim SQLString As String = SQLStringMain & SQLStringStatus & SQLStringDepartment & SQLStringGeneralDepartment & SQLStringPriority & SQLStringIncharged & SQLStringYear & SQLStringGroupTitle & " ORDER BY WOH_WorkOrderNumber DESC"
            Dim DBCommand As New SqlCommand(SQLString, DBConnection)

            ' These three parameters are added whenever the query runs, even when their filter was
            ' skipped and the text does not refer to them.
            DBCommand.Parameters.AddWithValue("@WOH_CompanyDepartment", CompanyDepartment)
            DBCommand.Parameters.AddWithValue("@WOH_GeneralDepartment", GeneralDepartment)
            DBCommand.Parameters.AddWithValue("@WOH_Incharged", Incharged)

            'Add elements to the parameters
            For i As Integer = 0 To YearsArrayList.Count - 1

                ' Each year is sent as text built with ToString, one parameter per index; the
                ' comparison with the integer DATEPART result relies on the server converting that
                ' text, so each entry has to be a plain number.
                DBCommand.Parameters.AddWithValue("@WOYear" & i.ToString, YearsArrayList(i).ToString)

            Next

            For i As Integer = 0 To GroupsArrayList.Count - 1

                ' Values are added with the same indexes as the loop that wrote the names into the
                ' text, so both loops walk GroupsArrayList in the same order.
                DBCommand.Parameters.AddWithValue("@WOH_WorkOrderGroupTitle" & i.ToString, GroupsArrayList(i).ToString)

            Next

            ' Rows are mapped as in the other constructors, but the rule for leaving headers out
            ' differs: a header is not added when the global DBSystem setting is 'Office' and its
            ' general status is 'Project', whatever its department; under any other setting every
            ' returned row is added.
            Try
                'Open connection
                DBConnection.Open()

                'Execute DBReader
                Dim DBReader As SqlDataReader
                DBReader = DBCommand.ExecuteReader

                'Store values
                While DBReader.Read

                    'Call constructor clsWOWorkOrderHeader with the item stamp and pass as reference the ConnectionString string variable
                    myWorkOrder = New IXNOVO.clsWOWorkOrderHeader("", relVessel)

                    With myWorkOrder
                        .ItemStamp = DBReader("WOH_ItemStamp").ToString
                        .IsDeleted = DBReader("WOH_IsDeleted")
                        .IsUrgent = DBReader("WOH_IsUrgent")
                        .IsReaded = DBReader("WOH_IsReaded")
                        .IsReadedTechnicalManager = DBReader("WOH_IsReadedTechnicalManager")
                        .IsTechnicalDataEnclosed = DBReader("WOH_IsTechnicalDataEnclosed")
                        .IsApproved = DBReader("WOH_IsApproved")
                        .Count = DBReader("WOH_Count")
                        .Language = DBReader("WOH_Language").ToString
                        .WorkOrderNumber = DBReader("WOH_WorkOrderNumber").ToString
                        .WorkOrderTitle = DBReader("WOH_WorkOrderTitle").ToString
                        .WorkOrderJobSource = DBReader("WOH_WorkOrderJobSource").ToString
                        .WorkType = DBReader("WOH_WorkType").ToString
                        .WorkOrderGroupTitle = DBReader("WOH_WorkOrderGroupTitle").ToString
                        .CompanyDepartment = DBReader("WOH_CompanyDepartment").ToString
                        .GeneralDepartment = DBReader("WOH_GeneralDepartment").ToString
                        .ComponentNumber = DBReader("WOH_ComponentNumber").ToString
                        .ContractorType = DBReader("WOH_ContractorType").ToString
                        .CreatedBySingature = DBReader("WOH_CreatedBySingature").ToString
                        .ApprovedBySignature = DBReader("WOH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = DBReader("WOH_ReadedByTechnicalManagerSingature").ToString
                        .DateIssue = DBReader("WOH_DateIssue")
                        .DateDueBegin = DBReader("WOH_DateDueBegin")
                        .DateDueEnd = DBReader("WOH_DateDueEnd")
                        .ReschedulingBegin = DBReader("WOH_ReschedulingBegin")
                        .ReschedulingEnd = DBReader("WOH_ReschedulingEnd")
                        .ReschedulingReason = DBReader("WOH_ReschedulingReason").ToString
                        .DateDueBeginRescheduled = .DateDueBegin.AddDays(.ReschedulingBegin)
                        .DateDueEndRescheduled = .DateDueEnd.AddDays(.ReschedulingEnd)
                        .DateRange = DateDiff(Microsoft.VisualBasic.DateInterval.Day, .DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .StatusNewEdit = DBReader("WOH_StatusNewEdit").ToString
                        .StatusGeneral = DBReader("WOH_StatusGeneral").ToString
                        .StatusCompletion = DBReader("WOH_StatusCompletion").ToString
                        .StatusDue = funSetStatusDue(.DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .WorkDescription = DBReader("WOH_WorkDescription").ToString
                        .Remarks = DBReader("WOH_Remarks").ToString
                        .Notes = DBReader("WOH_Notes").ToString
                        .Incharged = DBReader("WOH_Incharged").ToString
                        .ContractorItemStamp = DBReader("WOH_ContractorItemStamp").ToString
                        .TechnicalManagerItemStamp = DBReader("WOH_TechnicalManagerItemStamp").ToString
                        .ManufacturerItemStamp = DBReader("WOH_ManufacturerItemStamp").ToString
                        .PercentCompleted = DBReader("WOH_PercentCompleted")
                        .Drawings = DBReader("WOH_Drawings").ToString
                        .TechnicalDescriptionComponentItemStamp = DBReader("WOH_TechnicalDescriptionComponentItemStamp").ToString
                        .IsMonit = DBReader("WOH_IsMonit")
                        .DateMonit = DBReader("WOH_DateMonit")
                        .MonitBySignature = DBReader("WOH_MonitBySingature").ToString

                        'Set if part of groupWO
                        .GetIsPart()

                        If UploadAddressesData = True Then

                            'Create and store addresses

                            .Contractor = New IXNOVO.clsMAAddress(.ContractorItemStamp, .ConnectionString, False)
                            .TechnicalManager = New IXNOVO.clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)
                            .Manufacturer = New IXNOVO.clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)

                            .DrawingsList = New ArrayList

                            'Parse data
                            .ContractorCard = funGetAddressCard(.ContractorItemStamp)
                            .TechnicalManagerCard = funGetAddressCard(.TechnicalManagerItemStamp)
                            .ManufacturerCard = funGetAddressCard(.ManufacturerItemStamp)
                            .ComponentTree = funGetComponentTree()
                            .DrawingsList = ParseStringToArray(.Drawings, "#")

                        Else

                            .DrawingsList = New ArrayList
                            .ContractorCard = ""
                            .TechnicalManagerCard = ""
                            .ManufacturerCard = ""
                            .ComponentTree = ""

                        End If

                    End With

                    'Add value to collection
                    If frmZALVINIA.ZALVINIA.DBSystem = "Office" And myWorkOrder.StatusGeneral = "Project" Then
                        'DO NOTHING THE project of OTHER DEPARTMENT is NOT ADDED IN THE LIST
                    Else
                        'ADD the work order
                        Me.Add(myWorkOrder)
                    End If

                End While

                DBReader.Close()
                DBConnection.Close()

            Catch ex As Exception

                DBConnection.Close()

                XtraMessageBox.Show(ex.Message.ToString, "clsWOWorkOrderHeaderList", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    'Constructor gets all work orders for a given filter of selected fields
    'Use it for follow up actions
    Public Sub New(ByVal IsProject As Boolean, ByVal IsSent As Boolean, ByVal IsFiled As Boolean, ByVal IsCanceled As Boolean, ByVal CompanyDepartment As String, ByVal GeneralDepartment As String, ByVal Priority As String, ByVal Incharged As String, ByVal YearsArrayList As ArrayList, ByVal GroupsArrayList As ArrayList, ByVal UploadAddressesDataTechnicalManager As Boolean, ByRef relVessel As IXNOVO.clsVessel)

        ' Filter building, parameters and the Office/Project add rule are the same as in the
        ' previous constructor and have to be kept in step with it. Only the related-data step
        ' differs: UploadAddressesDataTechnicalManager True builds just the TechnicalManager
        ' address object, and no argument of this overload fills the contractor or manufacturer
        ' objects, the address cards or the component tree.
        MyBase.New()

        Dim SQLStringMain As String = "SELECT * FROM WOHeaders"
        Dim SQLStringStatus As String = ""
        Dim SQLStringDepartment As String = ""
        Dim SQLStringGeneralDepartment As String = ""
        Dim SQLStringPriority As String = ""
        Dim SQLStringIncharged As String = ""
        Dim SQLStringYear As String = ""
        Dim SQLStringGroupTitle As String = ""
        Dim WhereWritten As Boolean = False

        'Set vessel and connection string
        Vessel = relVessel

        If Vessel.DatabaseConnectionString <> "" And Vessel.VesselsConnectionString <> "" Then

            'Add where section of SQLString STATUS

            Dim FirstPredicate As Boolean = True

            If IsProject = True Or IsSent = True Or IsFiled = True Or IsCanceled = True Then

                'Read from the database each workorder to the DBList
                SQLStringStatus = " WHERE ("

                'Since atleast one parameter is passed, set where flag as true
                WhereWritten = True

                If IsProject = True Then

                    If FirstPredicate Then
                        SQLStringStatus = SQLStringStatus & "WOH_StatusGeneral='Project'"
                        FirstPredicate = False
                    Else
                        SQLStringStatus = SQLStringStatus & " OR WOH_StatusGeneral='Project'"
                    End If

                End If

                If IsSent = True Then

                    If FirstPredicate Then
                        SQLStringStatus = SQLStringStatus & "WOH_StatusGeneral='Sent'"
                        FirstPredicate = False
                    Else
                        SQLStringStatus = SQLStringStatus & " OR WOH_StatusGeneral='Sent'"
                    End If

                End If

                If IsFiled = True Then

                    If FirstPredicate Then
                        SQLStringStatus = SQLStringStatus & "WOH_StatusGeneral='Filed'"
                        FirstPredicate = False
                    Else
                        SQLStringStatus = SQLStringStatus & " OR WOH_StatusGeneral='Filed'"
                    End If

                End If

                If IsCanceled = True Then

                    If FirstPredicate Then
                        SQLStringStatus = SQLStringStatus & "WOH_StatusGeneral='Canceled'"
                        FirstPredicate = False
                    Else
                        SQLStringStatus = SQLStringStatus & " OR WOH_StatusGeneral='Canceled'"
                    End If

                End If

                SQLStringStatus = SQLStringStatus & ")"

            End If

            'Add where section of SQLString DEPARTMENT

            If CompanyDepartment <> "" Then

                If WhereWritten = False Then
                    SQLStringDepartment = " WHERE WOH_CompanyDepartment=@WOH_CompanyDepartment"
                    WhereWritten = True
                Else
                    SQLStringDepartment = " AND WOH_CompanyDepartment=@WOH_CompanyDepartment"
                End If

            End If

            'Add where section of SQLString GENERAL DEPARTMENT

            If GeneralDepartment <> "" Then

                If WhereWritten = False Then
                    SQLStringGeneralDepartment = " WHERE WOH_GeneralDepartment=@WOH_GeneralDepartment"
                    WhereWritten = True
                Else
                    SQLStringGeneralDepartment = " AND WOH_GeneralDepartment=@WOH_GeneralDepartment"
                End If

            End If

            'Add where section of SQLString PRIORITY

            If Priority <> "" Then

                If WhereWritten = False Then

                    Select Case Priority
                        Case "Not urgent"
                            SQLStringPriority = " WHERE WOH_IsUrgent='False'"
                        Case "Urgent"
                            SQLStringPriority = " WHERE WOH_IsUrgent='True'"
                    End Select

                    WhereWritten = True

                Else

                    Select Case Priority
                        Case "Not urgent"
                            SQLStringPriority = " AND WOH_IsUrgent='False'"
                        Case "Urgent"
                            SQLStringPriority = " AND WOH_IsUrgent='True'"
                    End Select

                End If

            End If

            'Add where section of SQLString INCHARGED

            If Incharged <> "" Then

                If WhereWritten = False Then
                    SQLStringIncharged = " WHERE WOH_Incharged=@WOH_Incharged"
                    WhereWritten = True
                Else
                    SQLStringIncharged = " AND WOH_Incharged=@WOH_Incharged"
                End If

            End If

            'Add where section of SQLString YEAR if Years ArrayList is not empty

            If YearsArrayList.Count <> 0 Then

                'Store here the year
                Dim FirstPredicate_YEARS As Boolean = True

                If WhereWritten = False Then
                    SQLStringYear = " WHERE ("
                    WhereWritten = True
                Else
                    SQLStringYear = " AND ("
                End If

                'Loop thru items of the YearsArrayList
                For i As Integer = 0 To YearsArrayList.Count - 1

                    'Set predicate
                    If FirstPredicate_YEARS = True Then
                        SQLStringYear = SQLStringYear & "DATEPART(yyyy, WOH_DateIssue)=@WOYear" & i.ToString
                        FirstPredicate_YEARS = False
                    Else
                        SQLStringYear = SQLStringYear & " OR DATEPART(yyyy, WOH_DateIssue)=@WOYear" & i.ToString
                    End If

                Next

                SQLStringYear = SQLStringYear & ")"

            End If

            'Add where section of SQLString GROUP TITLE if GroupsArrayList is not empty

            If GroupsArrayList.Count <> 0 Then

                'Store here the group title
                Dim FirstPredicate_GROUPS As Boolean = True

                If WhereWritten = False Then
                    SQLStringGroupTitle = " WHERE ("
                    WhereWritten = True
                Else
                    SQLStringGroupTitle = " AND ("
                End If

                'Loop thru items of the GrpupsArrayList
                For i As Integer = 0 To GroupsArrayList.Count - 1

                    'Set predicate
                    If FirstPredicate_GROUPS = True Then
                        SQLStringGroupTitle = SQLStringGroupTitle & "WOH_WorkOrderGroupTitle=@WOH_WorkOrderGroupTitle" & i.ToString
                        FirstPredicate_GROUPS = False
                    Else
                        SQLStringGroupTitle = SQLStringGroupTitle & " OR WOH_WorkOrderGroupTitle=@WOH_WorkOrderGroupTitle" & i.ToString
                    End If

                Next

                SQLStringGroupTitle = SQLStringGroupTitle & ")"

            End If

            Dim ConnectionString As String = Vessel.DatabaseConnectionString
            Dim DBConnection As New SqlConnection(ConnectionString)

            Dim SQLString As String = SQLStringMain & SQLStringStatus & SQLStringDepartment & SQLStringGeneralDepartment & SQLStringPriority & SQLStringIncharged & SQLStringYear & SQLStringGroupTitle & " ORDER BY WOH_WorkOrderNumber DESC"
            Dim DBCommand As New SqlCommand(SQLString, DBConnection)

            DBCommand.Parameters.AddWithValue("@WOH_CompanyDepartment", CompanyDepartment)
            DBCommand.Parameters.AddWithValue("@WOH_GeneralDepartment", GeneralDepartment)
            DBCommand.Parameters.AddWithValue("@WOH_Incharged", Incharged)

            'Add elements to the parameters
            For i As Integer = 0 To YearsArrayList.Count - 1

                DBCommand.Parameters.AddWithValue("@WOYear" & i.ToString, YearsArrayList(i).ToString)

            Next

            For i As Integer = 0 To GroupsArrayList.Count - 1

                DBCommand.Parameters.AddWithValue("@WOH_WorkOrderGroupTitle" & i.ToString, GroupsArrayList(i).ToString)

            Next

            Try
                'Open connection
                DBConnection.Open()

                'Execute DBReader
                Dim DBReader As SqlDataReader
                DBReader = DBCommand.ExecuteReader

                'Store values
                While DBReader.Read

                    'Call constructor clsWOWorkOrderHeader with the item stamp and pass as reference the ConnectionString string variable
                    myWorkOrder = New IXNOVO.clsWOWorkOrderHeader("", relVessel)

                    ' The row mapping matches the other constructors; only the step after
                    ' GetIsPart differs here.
                    With myWorkOrder
                        .ItemStamp = DBReader("WOH_ItemStamp").ToString
                        .IsDeleted = DBReader("WOH_IsDeleted")
                        .IsUrgent = DBReader("WOH_IsUrgent")
                        .IsReaded = DBReader("WOH_IsReaded")
                        .IsReadedTechnicalManager = DBReader("WOH_IsReadedTechnicalManager")
                        .IsTechnicalDataEnclosed = DBReader("WOH_IsTechnicalDataEnclosed")
                        .IsApproved = DBReader("WOH_IsApproved")
                        .Count = DBReader("WOH_Count")
                        .Language = DBReader("WOH_Language").ToString
                        .WorkOrderNumber = DBReader("WOH_WorkOrderNumber").ToString
                        .WorkOrderTitle = DBReader("WOH_WorkOrderTitle").ToString
                        .WorkOrderJobSource = DBReader("WOH_WorkOrderJobSource").ToString
                        .WorkType = DBReader("WOH_WorkType").ToString
                        .WorkOrderGroupTitle = DBReader("WOH_WorkOrderGroupTitle").ToString
                        .CompanyDepartment = DBReader("WOH_CompanyDepartment").ToString
                        .GeneralDepartment = DBReader("WOH_GeneralDepartment").ToString
                        .ComponentNumber = DBReader("WOH_ComponentNumber").ToString
                        .ContractorType = DBReader("WOH_ContractorType").ToString
                        .CreatedBySingature = DBReader("WOH_CreatedBySingature").ToString
                        .ApprovedBySignature = DBReader("WOH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = DBReader("WOH_ReadedByTechnicalManagerSingature").ToString
                        .DateIssue = DBReader("WOH_DateIssue")
                        .DateDueBegin = DBReader("WOH_DateDueBegin")
                        .DateDueEnd = DBReader("WOH_DateDueEnd")
                        .ReschedulingBegin = DBReader("WOH_ReschedulingBegin")
                        .ReschedulingEnd = DBReader("WOH_ReschedulingEnd")
                        .ReschedulingReason = DBReader("WOH_ReschedulingReason").ToString
                        .DateDueBeginRescheduled = .DateDueBegin.AddDays(.ReschedulingBegin)
                        .DateDueEndRescheduled = .DateDueEnd.AddDays(.ReschedulingEnd)
                        .DateRange = DateDiff(Microsoft.VisualBasic.DateInterval.Day, .DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .StatusNewEdit = DBReader("WOH_StatusNewEdit").ToString
                        .StatusGeneral = DBReader("WOH_StatusGeneral").ToString
                        .StatusCompletion = DBReader("WOH_StatusCompletion").ToString
                        .StatusDue = funSetStatusDue(.DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .WorkDescription = DBReader("WOH_WorkDescription").ToString
                        .Remarks = DBReader("WOH_Remarks").ToString
                        .Notes = DBReader("WOH_Notes").ToString
                        .Incharged = DBReader("WOH_Incharged").ToString
                        .ContractorItemStamp = DBReader("WOH_ContractorItemStamp").ToString
                        .TechnicalManagerItemStamp = DBReader("WOH_TechnicalManagerItemStamp").ToString
                        .ManufacturerItemStamp = DBReader("WOH_ManufacturerItemStamp").ToString
                        .PercentCompleted = DBReader("WOH_PercentCompleted")
                        .Drawings = DBReader("WOH_Drawings").ToString
                        .TechnicalDescriptionComponentItemStamp = DBReader("WOH_TechnicalDescriptionComponentItemStamp").ToString
                        .IsMonit = DBReader("WOH_IsMonit")
                        .DateMonit = DBReader("WOH_DateMonit")
                        .MonitBySignature = DBReader("WOH_MonitBySingature").ToString

                        'Set if part of groupWO
                        .GetIsPart()

                        ' Only the technical manager's address object is created; its card text
                        ' stays empty even in this branch, so TechnicalManagerCard is always blank
                        ' for headers from this constructor.
                        If UploadAddressesDataTechnicalManager = True Then

                            'Create and store addresses for TECHNICAL MANAGER
                            .TechnicalManager = New IXNOVO.clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)

                            .DrawingsList = New ArrayList

                            .ContractorCard = ""
                            .TechnicalManagerCard = ""
                            .ComponentTree = ""

                        Else

                            ' Both branches blank the same three texts; ManufacturerCard is
                            ' assigned in neither, and neither are Contractor and Manufacturer.
                            .DrawingsList = New ArrayList
                            .ContractorCard = ""
                            .TechnicalManagerCard = ""
                            .ComponentTree = ""

                        End If

                    End With

                    'Add value to collection
                    If frmZALVINIA.ZALVINIA.DBSystem = "Office" And myWorkOrder.StatusGeneral = "Project" Then
                        'DO NOTHING THE project of OTHER DEPARTMENT is NOT ADDED IN THE LIST
                    Else
                        'ADD the work order
                        Me.Add(myWorkOrder)
                    End If

                End While

                DBReader.Close()
                DBConnection.Close()

            Catch ex As Exception

                DBConnection.Close()

                XtraMessageBox.Show(ex.Message.ToString, "clsWOWorkOrderHeaderList", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    'Constructor gets all work orders for ElectricSuperintendent
    Public Sub New(ByRef relVessel As IXNOVO.clsVessel, ByVal ElectricSuperintendentOnly As Boolean, ByVal ElectricSuperintendentItemStamp As String, Optional ByVal UploadAddressesData As Boolean = True)

        ' Loads open headers (not deleted, not completed, not canceled) split by technical manager
        ' stamp: ElectricSuperintendentOnly True keeps rows whose WOH_TechnicalManagerItemStamp
        ' equals ElectricSuperintendentItemStamp, False keeps rows whose stamp differs. Project
        ' headers of another department are removed after Add, as in the first constructor.
        MyBase.New()

        'Set vessel and connection string
        Vessel = relVessel

        If Vessel.DatabaseConnectionString <> "" Then

            'Read from the database each workorder to the DBList
            Dim DBConnection As New SqlConnection(Vessel.DatabaseConnectionString)
            Dim SQLString As String = ""

            Select Case ElectricSuperintendentOnly

                Case True

                    SQLString = "SELECT * FROM WOHeaders WHERE WOH_IsDeleted='False' AND WOH_StatusCompletion='Not completed' AND WOH_StatusGeneral<>'Canceled' AND WOH_TechnicalManagerItemStamp=@WOH_TechnicalManagerItemStamp ORDER BY WOH_WorkOrderNumber DESC"

                Case False

                    ' The '<>' form does not return rows whose stamp column is NULL, because SQL
                    ' comparisons with NULL are not true; such rows appear in neither result.
                    SQLString = "SELECT * FROM WOHeaders WHERE WOH_IsDeleted='False' AND WOH_StatusCompletion='Not completed' AND WOH_StatusGeneral<>'Canceled' AND WOH_TechnicalManagerItemStamp<>@WOH_TechnicalManagerItemStamp ORDER BY WOH_WorkOrderNumber DESC"

            End Select

            Dim DBCommand As New SqlCommand(SQLString, DBConnection)

            ' One parameter serves both query forms, since they use the same name.
            DBCommand.Parameters.AddWithValue("@WOH_TechnicalManagerItemStamp", ElectricSuperintendentItemStamp)

            Try

                'Open connection
                DBConnection.Open()

                'Execute DBReader
                Dim DBReader As SqlDataReader
                DBReader = DBCommand.ExecuteReader

                'Store values
                While DBReader.Read

                    'Call constructor clsWOWorkOrderHeader with the item stamp and pass as reference the ConnectionString string variable
                    myWorkOrder = New IXNOVO.clsWOWorkOrderHeader("", Vessel)

                    With myWorkOrder
                        .ItemStamp = DBReader("WOH_ItemStamp").ToString
                        .IsDeleted = DBReader("WOH_IsDeleted")
                        .IsUrgent = DBReader("WOH_IsUrgent")
                        .IsReaded = DBReader("WOH_IsReaded")
                        .IsReadedTechnicalManager = DBReader("WOH_IsReadedTechnicalManager")
                        .IsTechnicalDataEnclosed = DBReader("WOH_IsTechnicalDataEnclosed")
                        .IsApproved = DBReader("WOH_IsApproved")
                        .Count = DBReader("WOH_Count")
                        .Language = DBReader("WOH_Language").ToString
                        .WorkOrderNumber = DBReader("WOH_WorkOrderNumber").ToString
                        .WorkOrderTitle = DBReader("WOH_WorkOrderTitle").ToString
                        .WorkOrderJobSource = DBReader("WOH_WorkOrderJobSource").ToString
                        .WorkType = DBReader("WOH_WorkType").ToString
                        .WorkOrderGroupTitle = DBReader("WOH_WorkOrderGroupTitle").ToString
                        .CompanyDepartment = DBReader("WOH_CompanyDepartment").ToString
                        .GeneralDepartment = DBReader("WOH_GeneralDepartment").ToString
                        .ComponentNumber = DBReader("WOH_ComponentNumber").ToString
                        .ContractorType = DBReader("WOH_ContractorType").ToString
                        .CreatedBySingature = DBReader("WOH_CreatedBySingature").ToString
                        .ApprovedBySignature = DBReader("WOH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = DBReader("WOH_ReadedByTechnicalManagerSingature").ToString
                        .DateIssue = DBReader("WOH_DateIssue")
                        .DateDueBegin = DBReader("WOH_DateDueBegin")
                        .DateDueEnd = DBReader("WOH_DateDueEnd")
                        .ReschedulingBegin = DBReader("WOH_ReschedulingBegin")
                        .ReschedulingEnd = DBReader("WOH_ReschedulingEnd")
                        .ReschedulingReason = DBReader("WOH_ReschedulingReason").ToString
                        .DateDueBeginRescheduled = .DateDueBegin.AddDays(.ReschedulingBegin)
                        .DateDueEndRescheduled = .DateDueEnd.AddDays(.ReschedulingEnd)
                        .DateRange = DateDiff(Microsoft.VisualBasic.DateInterval.Day, .DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .StatusNewEdit = DBReader("WOH_StatusNewEdit").ToString
                        .StatusGeneral = DBReader("WOH_StatusGeneral").ToString
                        .StatusCompletion = DBReader("WOH_StatusCompletion").ToString
                        .StatusDue = funSetStatusDue(.DateDueBeginRescheduled, .DateDueEndRescheduled)
                        .WorkDescription = DBReader("WOH_WorkDescription").ToString
                        .Remarks = DBReader("WOH_Remarks").ToString
                        .Notes = DBReader("WOH_Notes").ToString
                        .Incharged = DBReader("WOH_Incharged").ToString
                        .ContractorItemStamp = DBReader("WOH_ContractorItemStamp").ToString
                        .TechnicalManagerItemStamp = DBReader("WOH_TechnicalManagerItemStamp").ToString
                        .ManufacturerItemStamp = DBReader("WOH_ManufacturerItemStamp").ToString
                        .PercentCompleted = DBReader("WOH_PercentCompleted")
                        .Drawings = DBReader("WOH_Drawings").ToString
                        .TechnicalDescriptionComponentItemStamp = DBReader("WOH_TechnicalDescriptionComponentItemStamp").ToString
                        .IsMonit = DBReader("WOH_IsMonit")
                        .DateMonit = DBReader("WOH_DateMonit")
                        .MonitBySignature = DBReader("WOH_MonitBySingature").ToString

                        'Set if part of groupWO
                        .GetIsPart()

                        If UploadAddressesData = True Then

                            'Create and store addresses
                            .Contractor = New IXNOVO.clsMAAddress(.ContractorItemStamp, .ConnectionString, False)
                            .TechnicalManager = New IXNOVO.clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)
                            .Manufacturer = New IXNOVO.clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)

                            .DrawingsList = New ArrayList

                            'Parse data
                            .ContractorCard = funGetAddressCard(.ContractorItemStamp)
                            .TechnicalManagerCard = funGetAddressCard(.TechnicalManagerItemStamp)
                            .ManufacturerCard = funGetAddressCard(.ManufacturerItemStamp)
                            .ComponentTree = funGetComponentTree()
                            .DrawingsList = ParseStringToArray(.Drawings, "#")

                        Else

                            .DrawingsList = New ArrayList
                            .ContractorCard = ""
                            .TechnicalManagerCard = ""
                            .ManufacturerCard = ""
                            .ComponentTree = ""

                        End If

                    End With

                    'Add value to collection
                    Me.Add(myWorkOrder)

                    'If work order is a project from another department than the same like from VOY database, remove this workorder from the list
                    If Me(Me.Count - 1).CompanyDepartment <> frmZALVINIA.ZALVINIA.DBSystem And Me(Me.Count - 1).StatusGeneral = "Project" Then
                        'Remove last item on the list
                        Me.RemoveAt(Me.Count - 1)
                    End If

                End While

                DBReader.Close()
                DBConnection.Close()

            Catch ex As Exception

                DBConnection.Close()

                XtraMessageBox.Show(ex.Message.ToString, "clsWOWorkOrderHeaderList", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

#End Region

    'Public function to find the given string in the vessel's work order headers table
    Public Function Find(ByVal StringToFind As String, ByVal VesselConnectionString As String) As ArrayList

        'ConnectionString
        Dim ConnectionString As String = VesselConnectionString
        ' Searches the table at the given connection string rather than at Vessel's, and returns
        ' only work order numbers as strings; the list's own elements are not involved, so the
        ' result can include headers that are not in this list.
        Dim FoundStringListArray As New ArrayList

        ' An empty connection string skips the query and returns an empty ArrayList.
        Select Case ConnectionString

            Case ""
                'Empty code

            Case Else

                Dim DBConnection As New SqlConnection(ConnectionString)
                ' Thirteen text columns are tested against one shared pattern joined by OR, and
                ' only rows that are not deleted, not completed and not canceled count. Numbers
                ' come back in ascending order, the reverse of the constructors' order.
                Dim SQLString As String = "SELECT WOH_ItemStamp, WOH_WorkOrderNumber FROM WOHeaders WHERE (WOH_WorkOrderNumber LIKE @Description OR WOH_WorkOrderTitle LIKE @Description OR WOH_WorkOrderJobSource LIKE @Description OR WOH_WorkType LIKE @Description OR WOH_WorkOrderGroupTitle LIKE @Description OR WOH_GeneralDepartment LIKE @Description OR WOH_ComponentNumber LIKE @Description OR WOH_CreatedBySingature LIKE @Description OR WOH_ReschedulingReason LIKE @Description OR WOH_WorkDescription LIKE @Description OR WOH_Remarks LIKE @Description OR WOH_Notes LIKE @Description OR WOH_Incharged LIKE @Description) AND WOH_IsDeleted='False' AND WOH_StatusCompletion='Not completed' AND WOH_StatusGeneral<>'Canceled' ORDER BY WOH_WorkOrderNumber ASC"
                Dim DBCommand As New SqlCommand(SQLString, DBConnection)

                ' Contains search: StringToFind 'pump' becomes '%pump%'. An empty string gives
                ' '%%', which matches any row where at least one searched column is not NULL.
                DBCommand.Parameters.AddWithValue("@Description", "%" & StringToFind & "%")

                Try
                    DBConnection.Open()

                    'Execute DBReader
                    Dim DBReader As SqlDataReader
                    DBReader = DBCommand.ExecuteReader

                    'Store values
                    While DBReader.Read

                        ' A row is reported only when both the stamp and the number are present;
                        ' DBNull.Value is one shared instance, so IsNot compares against it by
                        ' reference.
                        If DBReader("WOH_ItemStamp") IsNot DBNull.Value And DBReader("WOH_WorkOrderNumber") IsNot DBNull.Value Then
                            FoundStringListArray.Add(DBReader("WOH_WorkOrderNumber").ToString)
                        End If

                    End While

                    DBReader.Close()
                    DBConnection.Close()

                Catch ex As Exception

                    ' Errors are swallowed without a message: the caller gets the numbers
                    ' collected before the failure, or an empty list.
                    DBConnection.Close()

                End Try

        End Select

        Return FoundStringListArray

    End Function

    'Private function to set the status DUE of the wo
    Private Function funSetStatusDue(ByVal DateBegin As Date, ByVal DateEnd As Date) As String

        ' The three tests run in order and a later match overwrites an earlier one. With begin B
        ' before end E: today before B gives 'Planned', from B up to the day before E gives 'In
        ' window', after E gives 'Delay', and today equal to E matches none and returns the empty
        ' string. If E falls before B, a today between them is first set to 'Planned' and then
        ' overwritten with 'Delay'. Date.Today has no time part, so a time stored in B or E shifts
        ' these boundaries.
        Dim StatusToReturn As String = ""

        'Planned
        If Date.Today < DateBegin Then StatusToReturn = "Planned"

        'Delay
        If Date.Today > DateEnd Then StatusToReturn = "Delay"

        'In window
        If Date.Today >= DateBegin And Date.Today < DateEnd Then StatusToReturn = "In window"

        Return StatusToReturn

    End Function

    'Private function returns the address data from the given item stamp 
    Private Function funGetAddressCard(ByVal AddressItemStamp As String) As String

        ' A second address object, independent of the ones the constructors store on the header,
        ' is loaded from the stamp with the connection string of the header in myWorkOrder.
        Dim AddressObject As New IXNOVO.clsMAAddress(AddressItemStamp, myWorkOrder.ConnectionString, False)
        ' Stays empty when VOYAddressNumber is empty, so an address without that number gives no
        ' card at all, even if its other fields are filled.
        Dim AddressText As String = ""

        'Fill address box
        If AddressObject.VOYAddressNumber <> "" Then

            With AddressObject

                ' The card starts with the number in parentheses and the title, then a blank line,
                ' then one line per non-empty field, each ended by ControlChars.Lf alone. Example:
                ' number 12, title 'Yard', address line 'L1', phone 'P' and nothing else give
                ' "(12) Yard", an empty line, "L1" and "Phone: P".
                AddressText = "(" & .VOYAddressNumber & ") " & .AddressTitle & ControlChars.Lf & ControlChars.Lf

                If .AddressLine <> "" Then AddressText = AddressText & .AddressLine & ControlChars.Lf
                If .AddressCountry <> "" Then AddressText = AddressText & .AddressCountry & ControlChars.Lf

                'ADD CONATACT PERSON CODE

                If .ContactPerson <> "" Then AddressText = AddressText & ControlChars.Lf & "Contact person: " & .ContactPerson & ControlChars.Lf

                ' The empty line before the contact block is written only when a contact person
                ' exists; the phone, mobile, fax and e-mail lines follow without one, each with
                ' its label.
                If .ContactPhone <> "" Then AddressText = AddressText & "Phone: " & .ContactPhone & ControlChars.Lf

                If .ContactMobile <> "" Then AddressText = AddressText & "Mobile: " & .ContactMobile & ControlChars.Lf

                If .ContactFax <> "" Then AddressText = AddressText & "Fax: " & .ContactFax & ControlChars.Lf

                If .ContactEmail <> "" Then AddressText = AddressText & "E-mail: " & .ContactEmail & ControlChars.Lf

            End With

        End If

        Return AddressText

    End Function

    'Private function returns the component tree for the selected workorder
    Private Function funGetComponentTree() As String

        ' The component lookup uses the vessel's database, not the header's ConnectionString.
        ' ComponentArrayList collects the prefixes of the component number that become query
        ' parameters.
        Dim ConnectionString As String = Vessel.DatabaseConnectionString
        Dim ComponentTree As String = ""
        Dim ComponentArrayList As New ArrayList

        ' Both values must be non-empty for any work; otherwise ComponentsTree is left as it was
        ' and the function result is never assigned, so it is Nothing. And evaluates both sides,
        ' so myWorkOrder must not be Nothing even when the connection string is empty.
        If ConnectionString <> "" And myWorkOrder.ComponentNumber <> "" Then

            Dim DBConnection As New SqlConnection(ConnectionString)
            Dim SQLString As String = ""

            'Empty the tree of components of this WorkOrder
            myWorkOrder.ComponentsTree.Clear()

            'If componentNumber root - 1 digit only

            If myWorkOrder.ComponentNumber.Length <= 3 Then  'MAXIMUM of 3 digits

                ' Numbers of up to three characters, such as '200', are looked up with one exact
                ' match. The tree was cleared just above, so after a failed query it is empty or
                ' only partly filled rather than holding entries of an earlier lookup.
                SQLString = "SELECT MAC_ItemStamp, MAC_ComponentNumber FROM MAComponents WHERE MAC_ComponentNumber=@MAC_ComponentNumber AND MAC_IsPart='False' AND MAC_IsDeleted='False' ORDER BY MAC_ComponentNumber ASC"

            Else

                'Scan the component number and find . in the string and add it to the componentnumber
                'add the full number automatically to the arraylist for the  last digit
                'Create the sql string

                'For component number 200.22.003 this construct selects the components 200, 200.22 and 200.22.003

                Dim FirstPredicateCompNum As Boolean = True
                ' Opens the OR group that follows the fixed conditions; the closing parenthesis is
                ' added when SQLString is assembled.
                Dim SQLStringCriteria As String = " AND ("
                Dim WorkingString As String = ""

                'Scan the string and when the character "." is found, add the Component number to the arraylist
                For i As Integer = 0 To myWorkOrder.ComponentNumber.Length - 1

                    'If the character . is found, add the component number
                    If myWorkOrder.ComponentNumber.Substring(i, 1) = "." Then
                        ' Each dot closes a prefix. For '10.4.12' the scan adds '10' at the first
                        ' dot (index 2) and '10.4' at the second (index 4).
                        WorkingString = myWorkOrder.ComponentNumber.Substring(0, i)
                        ComponentArrayList.Add(WorkingString)
                    End If

                    'if the last one, add the last string
                    If i = (myWorkOrder.ComponentNumber.Length - 1) Then
                        ' The last character always adds the whole number, so '10.4.12' ends with
                        ' three entries: '10', '10.4' and '10.4.12'. A number longer than three
                        ' characters with no dot yields only itself; one ending in a dot, such as
                        ' '10.4.', yields '10', '10.4' and '10.4.'.
                        WorkingString = myWorkOrder.ComponentNumber.Substring(0, i + 1)
                        ComponentArrayList.Add(WorkingString)
                    End If

                Next

                'Create the string
                For i As Integer = 0 To ComponentArrayList.Count - 1

                    'Set predicate
                    If FirstPredicateCompNum = True Then
                        ' Parameter names are numbered by position in ComponentArrayList, and the
                        ' same indexes are used when the values are added.
                        SQLStringCriteria = SQLStringCriteria & "MAC_ComponentNumber=@MAC_ComponentNumber" & i.ToString
                        FirstPredicateCompNum = False
                    Else
                        SQLStringCriteria = SQLStringCriteria & " OR MAC_ComponentNumber=@MAC_ComponentNumber" & i.ToString
                    End If

                Next

                ' For '10.4.12' this gives "... AND (MAC_ComponentNumber=@MAC_ComponentNumber0 OR
                ' MAC_ComponentNumber=@MAC_ComponentNumber1 OR
                ' MAC_ComponentNumber=@MAC_ComponentNumber2) ORDER BY MAC_ComponentNumber ASC",
                ' leaving out rows flagged as parts or deleted.
                SQLString = "SELECT MAC_ItemStamp, MAC_ComponentNumber FROM MAComponents WHERE MAC_IsPart='False' AND MAC_IsDeleted='False'" & SQLStringCriteria & ") ORDER BY MAC_ComponentNumber ASC"

            End If

            Dim DBCommand As New SqlCommand(SQLString, DBConnection)

            ' Must use the same three-character split as the choice of SQL above, because the
            ' short form expects one unnumbered parameter and the long form the numbered ones.
            If myWorkOrder.ComponentNumber.Length <= 3 Then
                'add an option if the component is only one digit

                DBCommand.Parameters.AddWithValue("@MAC_ComponentNumber", myWorkOrder.ComponentNumber)

            Else

                For i As Integer = 0 To ComponentArrayList.Count - 1
                    ' Values are the prefixes as text, in the order the scan found them.
                    DBCommand.Parameters.AddWithValue("@MAC_ComponentNumber" & i.ToString, ComponentArrayList(i).ToString)
                Next

            End If

            Try

                'Open connection
                DBConnection.Open()

                'Execute DBReader
                Dim DBReader As SqlDataReader
                DBReader = DBCommand.ExecuteReader

                'Store values
                While DBReader.Read

                    ' Rows without a stamp or number are skipped. Each kept row becomes a
                    ' component object keyed by its number padded to 50 characters with
                    ' NumExtender, so '200' becomes 47 zeros followed by '200'.
                    If DBReader("MAC_ItemStamp") IsNot DBNull.Value And DBReader("MAC_ComponentNumber") IsNot DBNull.Value Then
                        ' The component object is built with the vessel's database and vessels
                        ' connection strings and the language from Vessel.VesselStatus; these are
                        ' read for every row, and an exception here ends the loop through the
                        ' Catch.
                        myWorkOrder.ComponentsTree.Add(NumExtender(DBReader("MAC_ComponentNumber").ToString, 50), New IXNOVO.clsMAComponent(DBReader("MAC_ItemStamp").ToString, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True))
                    End If

                End While

                DBReader.Close()
                DBConnection.Close()

            Catch ex As Exception

                ' Failures are swallowed: the tree keeps the entries added before the error, and
                ' the text below is built from those.
                DBConnection.Close()

            End Try

            'parse the value of the dictionary and show the list of the components

            Select Case myWorkOrder.Language

                ' The text is built from ComponentsTree in its enumeration order, one "number -
                ' title" per entry joined by Lf with no trailing line feed. 'Polish' uses
                ' ComponentTitleUni and 'English' uses ComponentTitleEng; any other Language
                ' leaves the text empty even though ComponentsTree has been filled.
                Case "Polish"

                    For i As Integer = 0 To myWorkOrder.ComponentsTree.Count - 1

                        ComponentTree = ComponentTree & myWorkOrder.ComponentsTree.ElementAt(i).Value.ComponentNumber & " - " & myWorkOrder.ComponentsTree.ElementAt(i).Value.ComponentTitleUni
                        If i < myWorkOrder.ComponentsTree.Count - 1 Then ComponentTree = ComponentTree & ControlChars.Lf

                    Next i

                Case "English"

                    For i As Integer = 0 To myWorkOrder.ComponentsTree.Count - 1

                        ComponentTree = ComponentTree & myWorkOrder.ComponentsTree.ElementAt(i).Value.ComponentNumber & " - " & myWorkOrder.ComponentsTree.ElementAt(i).Value.ComponentTitleEng
                        If i < myWorkOrder.ComponentsTree.Count - 1 Then ComponentTree = ComponentTree & ControlChars.Lf
                    Next i

            End Select

            funGetComponentTree = ComponentTree

        End If

    End Function

    'Function to extend the number to a given number of digits
    Public Function NumExtender(ByVal strNumber As String, ByVal Lenght As Integer) As String

        ' Returns strNumber padded on the left with '0' to Lenght characters; text already Lenght
        ' characters long or longer comes back unchanged, since PadLeft never shortens.
        Try
            ' CInt accepts plain integer text and throws for text such as '1.2.3' or letters, and
            ' for values too large for Integer; any of these sends control to the Catch.
            Dim DigitESMNumberInt As Integer = CInt(strNumber)

            ' Equal lengths mean the integer's text has the same characters as the input, so it is
            ' padded directly. Example with Lenght 5: '42' becomes '00042'.
            If DigitESMNumberInt.ToString.Length = strNumber.Length Then

                If DigitESMNumberInt.ToString.Length = Lenght Then

                    Return DigitESMNumberInt.ToString

                Else

                    Return DigitESMNumberInt.ToString.PadLeft(Lenght, "0")

                End If

            Else

                ' Lengths differ when the integer's text lost characters, such as leading zeros:
                ' '007' parses to 7, so the original '007' is padded, giving '00007' for Lenght 5
                ' and keeping its own zeros.
                If strNumber.Length = Lenght Then

                    Return strNumber   'Do nothing

                Else

                    Return strNumber.PadLeft(Lenght, "0")

                End If

            End If

        Catch ex As Exception

            ' Text CInt rejects is padded as it stands: '1.2.3' with Lenght 7 becomes '001.2.3'.
            ' With Lenght 50, as used for the component keys, numbers of equal length line up
            ' character by character.
            Return strNumber.PadLeft(Lenght, "0") 'different number or letters

        End Try

    End Function

    ''' <summary>
    ''' Calls the overridable Dispose with True and suppresses finalization; no resources are
    ''' released, so the list and its headers stay usable afterwards.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The disposing branch is empty, so cleanup can only come from a derived class that
        ' overrides this method.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Set on every call, including repeated ones, so later calls never enter the branch above.
        Me.disposedValue = True
    End Sub
    ''' <summary>
    ''' Starts False; only Dispose(Boolean) reads or changes it.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls

End Class
