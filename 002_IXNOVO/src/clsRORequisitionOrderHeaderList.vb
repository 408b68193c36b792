Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
''' <summary>
''' A BindingList, so adding or removing a header raises list-change notifications to any bound
''' control while a constructor is still filling it, including the add-then-remove done by the
''' Office filter below.
''' </summary>
Public Class clsRORequisitionOrderHeaderList
    Inherits System.ComponentModel.BindingList(Of clsRORequisitionOrderHeader)
    Implements IDisposable
    ''' <summary>
    ''' The header currently being filled by a constructor loop. funGetComponentTree,
    ''' funGetCountItemsInDatabase, funGetAddressCard and funGetTechnicalDescriptionCard take no
    ''' header argument and read this field instead, so they must only run after it has been
    ''' assigned and after the columns they depend on have been copied.
    ''' </summary>
    Private myROHeader As clsRORequisitionOrderHeader
    ''' <summary>
    ''' Set by every constructor except the parameterless one. funGetComponentTree and
    ''' funGetTechnicalDescriptionCard read its connection strings and language, so those helpers
    ''' need it set first.
    ''' </summary>
    Public Vessel As clsVessel


    ''' <summary>
    ''' Leaves the list empty and Vessel as Nothing. Find and GetForRequisitionOrderOrders take
    ''' their connection strings as arguments and never touch Vessel, so they can be called on an
    ''' instance made this way.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Loads every header row, deleted ones included, newest order number first. Because
    ''' UploadAddressesData defaults to True, a plain call also runs the per-row helper queries,
    ''' which adds about a dozen extra database reads for every order.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, Optional ByVal UploadAddressesData As Boolean = True) ' Constructor for all requisition orders

        Vessel = relVessel

        ' An empty connection string skips all database work and leaves an empty list without any
        ' message.
        If Vessel.DatabaseConnectionString <> "" Then

            Dim relConnection As SqlConnection = New SqlConnection(Vessel.DatabaseConnectionString)
            ' There is no WHERE clause, so headers with ROH_IsDeleted set are also returned. Which
            ' rows the list keeps is decided only by the Office filter after each Add.
            Dim relSqlString As String = "SELECT * FROM ROHeaders ORDER BY ROH_RequisitionOrderNumber DESC"
            Dim relSqlCommand As SqlCommand = New SqlCommand(relSqlString, relConnection)

            Try
                relConnection.Open()
                ' This reader keeps relConnection busy until it is closed. That is why the helpers
                ' called inside the loop build their own SqlConnection objects instead of reusing
                ' this one.
                Dim relDataReader As SqlDataReader = relSqlCommand.ExecuteReader()
                While relDataReader.Read()

                    ' A new header is created for each row and stored in the shared field before
                    ' anything else, because the helpers called later in the With block read
                    ' myROHeader rather than taking it as a parameter.
                    myROHeader = New clsRORequisitionOrderHeader(Vessel)
                    With myROHeader

                        ' For the text columns, calling ToString on a DBNull value gives an empty
                        ' string, so NULL text columns become "" rather than Nothing.
                        .ItemStamp = relDataReader("ROH_ItemStamp").ToString
                        ' The Boolean, number and date columns are assigned straight from the
                        ' Object the reader returns, which relies on late-bound conversion. A NULL
                        ' in any of them makes the conversion throw, which jumps to the Catch and
                        ' leaves only the headers read before that row.
                        .IsDeleted = relDataReader("ROH_IsDeleted")

                        ' Marks the header as coming from the database, unlike a header created
                        ' for a new order.
                        .IsNew = False
                        .IsUrgent = relDataReader("ROH_IsUrgent")
                        .IsReaded = relDataReader("ROH_IsReaded")
                        .IsApproved = relDataReader("ROH_IsApproved")
                        .IsReadedTechnicalManager = relDataReader("ROH_IsReadedTechnicalManager")
                        .Count = relDataReader("ROH_Count")

                        .Language = relDataReader("ROH_Language").ToString
                        .RequisitionOrderNumber = relDataReader("ROH_RequisitionOrderNumber").ToString
                        .RequisitionOrderTitle = relDataReader("ROH_RequisitionOrderTitle").ToString
                        .GeneralDepartment = relDataReader("ROH_GeneralDepartment").ToString
                        .ComponentNumber = relDataReader("ROH_ComponentNumber").ToString
                        ' Only the exact, case-sensitive text "Consumables" marks a consumables
                        ' order. funGetComponentTree checks the same value to skip the component
                        ' lookup.
                        If .ComponentNumber = "Consumables" Then
                            .IsConsumablesOrder = True
                        Else
                            .IsConsumablesOrder = False
                        End If
                        ' This value from ROH_MachineryDescription is kept only until the branch
                        ' below runs. Both branches reassign TechnicalDescriptionCard, either from
                        ' the linked component's remarks or to an empty string.
                        .TechnicalDescriptionCard = relDataReader("ROH_MachineryDescription").ToString
                        .CreatedBySingature = relDataReader("ROH_CreatedBySingature").ToString
                        .OrderedBySignature = relDataReader("ROH_OrderedBySingature").ToString
                        .ApprovedBySignature = relDataReader("ROH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = relDataReader("ROH_ReadedByTechnicalManagerSingature").ToString

                        ' These date columns go through the same late-bound conversion, so a NULL
                        ' date also throws and ends the load early.
                        .DateIssue = relDataReader("ROH_DateIssue")
                        .DateOrder = relDataReader("ROH_DateOrder")
                        .DateDelivery = relDataReader("ROH_DateDelivery")
                        .DateSending = relDataReader("ROH_DateSending")
                        .DateReceiving = relDataReader("ROH_DateReceiving")

                        .VendorItemStamp = relDataReader("ROH_VendorItemStamp").ToString
                        .DeliveryPlaceItemStamp = relDataReader("ROH_DeliveryPlaceItemStamp").ToString
                        .DeliveryConditions = relDataReader("ROH_DeliveryConditions").ToString
                        .AgentItemStamp = relDataReader("ROH_AgentItemStamp").ToString
                        .TechnicalManagerItemStamp = relDataReader("ROH_TechnicalManagerItemStamp").ToString
                        .InvoicingAddressItemStamp = relDataReader("ROH_InvoicingAddressItemStamp").ToString
                        .Remarks = relDataReader("ROH_Remarks").ToString
                        .OrderStatus = relDataReader("ROH_OrderStatus").ToString
                        .SendingStatus = relDataReader("ROH_SendingStatus").ToString
                        .ReceivingStatus = relDataReader("ROH_ReceivingStatus").ToString

                        .TechnicalDescriptionComponentItemStamp = relDataReader("ROH_TechnicalDescriptionComponentItemStamp").ToString
                        .ManufacturerComponentItemStamp = relDataReader("ROH_ManufacturerComponentItemStamp").ToString
                        .IsMonit = relDataReader("ROH_IsMonit")
                        .DateMonit = relDataReader("ROH_DateMonit")
                        .MonitBySignature = relDataReader("ROH_MonitBySingature").ToString

                        ' When UploadAddressesData is True, the header is enriched with component,
                        ' item and address data, which needs several queries per row. When it is
                        ' False, only the columns above are filled and every display string is
                        ' cleared.
                        If UploadAddressesData = True Then
                            ' The order matters here: funGetComponentTree reads
                            ' myROHeader.ComponentNumber and Language, and
                            ' funGetCountItemsInDatabase reads RequisitionOrderNumber and
                            ' ConnectionString, so both must run after those values have been
                            ' copied above.
                            .ComponentTree = funGetComponentTree()
                            .CountItemsInDatabase = funGetCountItemsInDatabase()
                            ' This replaces the ROH_MachineryDescription text with plain text
                            ' taken from the remarks of the component referenced by
                            ' TechnicalDescriptionComponentItemStamp, or with "" when that stamp
                            ' is empty.
                            .TechnicalDescriptionCard = funGetTechnicalDescriptionCard(.TechnicalDescriptionComponentItemStamp)
                            ' Each card is a multi-line text block built from one address record.
                            ' An address stamp that finds no record with a VOYAddressNumber
                            ' produces an empty card.
                            .ManufacturerCard = funGetAddressCard(.ManufacturerComponentItemStamp)
                            .VendorCard = funGetAddressCard(.VendorItemStamp)
                            .DeliveryPlaceCard = funGetAddressCard(.DeliveryPlaceItemStamp)
                            .AgentCard = funGetAddressCard(.AgentItemStamp)
                            .TechnicalManagerCard = funGetAddressCard(.TechnicalManagerItemStamp)
                            .InvoicingAddressCard = funGetAddressCard(.InvoicingAddressItemStamp)

                            ' The same address stamps are loaded again, this time into
                            ' clsMAAddress objects kept on the header. Each address is therefore
                            ' read twice per row: once for the card text and once for the object.
                            .Manufacturer = New clsMAAddress(.ManufacturerComponentItemStamp, .ConnectionString, False)
                            .VendorAddress = New clsMAAddress(.VendorItemStamp, .ConnectionString, False)
                            .DeliveryPlace = New clsMAAddress(.DeliveryPlaceItemStamp, .ConnectionString, False)
                            .Agent = New clsMAAddress(.AgentItemStamp, .ConnectionString, False)
                            .TechnicalManager = New clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)
                            .InvoicingAddress = New clsMAAddress(.InvoicingAddressItemStamp, .ConnectionString, False)
                            ' Loads the order's item rows using the vessel's database and vessels
                            ' connection strings. The True argument is passed through to
                            ' clsRORequisitionOrderItemList unchanged.
                            .RequisitionOrderItems = New clsRORequisitionOrderItemList(.RequisitionOrderNumber, Vessel.DatabaseConnectionString, True, Vessel.VesselsConnectionString)
                            .SetOrderStatus("")
                        Else
                            ' With the extra data turned off, the display fields are reset to
                            ' empty values. This also clears the ROH_MachineryDescription text
                            ' copied earlier.
                            .ComponentTree = ""
                            .CountItemsInDatabase = 0
                            .TechnicalDescriptionCard = ""
                            .ManufacturerCard = ""
                            .VendorCard = ""
                            .DeliveryPlaceCard = ""
                            .AgentCard = ""
                            .TechnicalManagerCard = ""
                            .InvoicingAddressCard = ""
                        End If
                    End With
                    ' The header is added before the Office test runs. The next line then checks
                    ' the last list entry, which is this same header.
                    Me.Add(myROHeader)

                    ' When DBSystem is "Office", a header whose SendingStatus is exactly "Not
                    ' sent" is removed again right after being added, so Office users see only
                    ' orders that have been sent. On other systems every row stays.
                    If frmZALVINIA.ZALVINIA.DBSystem = "Office" And Me.Item(Me.Count - 1).SendingStatus = "Not sent" Then Me.RemoveAt(Me.Count - 1)
                End While
                ' Closing here runs only on success. On an exception the Catch closes the
                ' connection instead, and the list keeps whatever headers were added before the
                ' failure.
                relDataReader.Close()
                relConnection.Close()
            Catch ex As Exception
                relConnection.Close()
                ' The caption names the constructor ("New1" up to "New10"), so a message shown to
                ' the user can be traced back to the query that failed.
                XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeaderList_New1", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Loads headers that are not deleted, whose ROH_OrderStatus is 'Active', whose sending status
    ''' is anything other than 'Not sent', and whose ROH_IsApproved equals Approved. The row mapping
    ''' and the optional enrichment are the same as in the all-orders constructor.
    ''' </summary>
    Public Sub New(ByVal Approved As Boolean, ByRef relVessel As clsVessel, Optional ByVal UploadAddressesData As Boolean = True)  ' Constructor for active approved/not approved requisition orders

        Vessel = relVessel

        If Vessel.DatabaseConnectionString <> "" Then

            Dim relConnection As SqlConnection = New SqlConnection(Vessel.DatabaseConnectionString)
            ' The deleted, active and sending-status conditions are written into the SQL as
            ' literals. Only the approval flag is sent as a parameter.
            Dim relSqlString As String = "SELECT * FROM ROHeaders WHERE ROH_IsDeleted='False' AND ROH_IsApproved=@ROH_IsApproved AND ROH_OrderStatus='Active'" _
                                         & " AND ROH_SendingStatus<>'Not sent'" _
                                         & " ORDER BY ROH_RequisitionOrderNumber DESC"
            Dim relSqlCommand As SqlCommand = New SqlCommand(relSqlString, relConnection)
            ' AddWithValue infers the parameter type from the .NET Boolean, so the database
            ' compares ROH_IsApproved against a bit value of 0 or 1.
            relSqlCommand.Parameters.AddWithValue("@ROH_IsApproved", Approved)

            Try
                relConnection.Open()
                Dim relDataReader As SqlDataReader = relSqlCommand.ExecuteReader()
                While relDataReader.Read()

                    myROHeader = New clsRORequisitionOrderHeader(Vessel)
                    With myROHeader
                        .ItemStamp = relDataReader("ROH_ItemStamp").ToString
                        .IsDeleted = relDataReader("ROH_IsDeleted")

                        .IsNew = False
                        .IsUrgent = relDataReader("ROH_IsUrgent")
                        .IsReaded = relDataReader("ROH_IsReaded")
                        .IsApproved = relDataReader("ROH_IsApproved")
                        .IsReadedTechnicalManager = relDataReader("ROH_IsReadedTechnicalManager")
                        .Count = relDataReader("ROH_Count")

                        .Language = relDataReader("ROH_Language").ToString
                        .RequisitionOrderNumber = relDataReader("ROH_RequisitionOrderNumber").ToString
                        .RequisitionOrderTitle = relDataReader("ROH_RequisitionOrderTitle").ToString
                        .GeneralDepartment = relDataReader("ROH_GeneralDepartment").ToString
                        .ComponentNumber = relDataReader("ROH_ComponentNumber").ToString
                        If .ComponentNumber = "Consumables" Then
                            .IsConsumablesOrder = True
                        Else
                            .IsConsumablesOrder = False
                        End If
                        .TechnicalDescriptionCard = relDataReader("ROH_MachineryDescription").ToString
                        .CreatedBySingature = relDataReader("ROH_CreatedBySingature").ToString
                        .OrderedBySignature = relDataReader("ROH_OrderedBySingature").ToString
                        .ApprovedBySignature = relDataReader("ROH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = relDataReader("ROH_ReadedByTechnicalManagerSingature").ToString

                        .DateIssue = relDataReader("ROH_DateIssue")
                        .DateOrder = relDataReader("ROH_DateOrder")
                        .DateDelivery = relDataReader("ROH_DateDelivery")
                        .DateSending = relDataReader("ROH_DateSending")
                        .DateReceiving = relDataReader("ROH_DateReceiving")

                        .VendorItemStamp = relDataReader("ROH_VendorItemStamp").ToString
                        .DeliveryPlaceItemStamp = relDataReader("ROH_DeliveryPlaceItemStamp").ToString
                        .DeliveryConditions = relDataReader("ROH_DeliveryConditions").ToString
                        .AgentItemStamp = relDataReader("ROH_AgentItemStamp").ToString
                        .TechnicalManagerItemStamp = relDataReader("ROH_TechnicalManagerItemStamp").ToString
                        .InvoicingAddressItemStamp = relDataReader("ROH_InvoicingAddressItemStamp").ToString
                        .Remarks = relDataReader("ROH_Remarks").ToString
                        .OrderStatus = relDataReader("ROH_OrderStatus").ToString
                        .SendingStatus = relDataReader("ROH_SendingStatus").ToString
                        .ReceivingStatus = relDataReader("ROH_ReceivingStatus").ToString

                        .TechnicalDescriptionComponentItemStamp = relDataReader("ROH_TechnicalDescriptionComponentItemStamp").ToString
                        .ManufacturerComponentItemStamp = relDataReader("ROH_ManufacturerComponentItemStamp").ToString
                        .IsMonit = relDataReader("ROH_IsMonit")
                        .DateMonit = relDataReader("ROH_DateMonit")
                        .MonitBySignature = relDataReader("ROH_MonitBySingature").ToString

                        ' The same enrichment as in the first constructor: the component tree,
                        ' item count and cards first, then the address objects and the item list.
                        If UploadAddressesData = True Then

                            .ComponentTree = funGetComponentTree()
                            .CountItemsInDatabase = funGetCountItemsInDatabase()
                            .TechnicalDescriptionCard = funGetTechnicalDescriptionCard(.TechnicalDescriptionComponentItemStamp)
                            .ManufacturerCard = funGetAddressCard(.ManufacturerComponentItemStamp)
                            .VendorCard = funGetAddressCard(.VendorItemStamp)
                            .DeliveryPlaceCard = funGetAddressCard(.DeliveryPlaceItemStamp)
                            .AgentCard = funGetAddressCard(.AgentItemStamp)
                            .TechnicalManagerCard = funGetAddressCard(.TechnicalManagerItemStamp)
                            .InvoicingAddressCard = funGetAddressCard(.InvoicingAddressItemStamp)


                            .Manufacturer = New clsMAAddress(.ManufacturerComponentItemStamp, .ConnectionString, False)
                            .VendorAddress = New clsMAAddress(.VendorItemStamp, .ConnectionString, False)
                            .DeliveryPlace = New clsMAAddress(.DeliveryPlaceItemStamp, .ConnectionString, False)
                            .Agent = New clsMAAddress(.AgentItemStamp, .ConnectionString, False)
                            .TechnicalManager = New clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)
                            .InvoicingAddress = New clsMAAddress(.InvoicingAddressItemStamp, .ConnectionString, False)
                            .RequisitionOrderItems = New clsRORequisitionOrderItemList(.RequisitionOrderNumber, Vessel.DatabaseConnectionString, True, Vessel.VesselsConnectionString)
                            .SetOrderStatus("")
                        Else
                            .ComponentTree = ""
                            .CountItemsInDatabase = 0
                            .TechnicalDescriptionCard = ""
                            .ManufacturerCard = ""
                            .VendorCard = ""
                            .DeliveryPlaceCard = ""
                            .AgentCard = ""
                            .TechnicalManagerCard = ""
                            .InvoicingAddressCard = ""
                        End If
                    End With
                    Me.Add(myROHeader)

                    If frmZALVINIA.ZALVINIA.DBSystem = "Office" And Me.Item(Me.Count - 1).SendingStatus = "Not sent" Then Me.RemoveAt(Me.Count - 1)
                End While
                relDataReader.Close()
                relConnection.Close()
            Catch ex As Exception
                relConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeaderList_New2", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Loads filed or canceled orders for exactly one component number. With three arguments this
    ''' overload is chosen over the four-argument one below, because that one needs a fourth
    ''' Boolean.
    ''' </summary>
    Public Sub New(ByVal ComponentNumber As String, ByRef relVessel As clsVessel, Optional ByVal UploadAddressesData As Boolean = True) 'Constructor for filed/canceled requisition orders

        Vessel = relVessel

        If Vessel.DatabaseConnectionString <> "" Then
            Dim relConnection As SqlConnection = New SqlConnection(Vessel.DatabaseConnectionString)
            ' This query does not test ROH_IsDeleted, so deleted headers with a matching component
            ' number and a Filed or Canceled status are included.
            Dim relSqlString As String = "SELECT * FROM ROHeaders WHERE ROH_ComponentNumber=@ROH_ComponentNumber AND (ROH_OrderStatus='Filed' OR ROH_OrderStatus='Canceled')" _
                                         & " ORDER BY ROH_RequisitionOrderNumber DESC"
            Dim relSqlCommand As SqlCommand = New SqlCommand(relSqlString, relConnection)
            ' This is an exact match: "601" finds only headers whose ROH_ComponentNumber equals
            ' "601", not "601.02".
            relSqlCommand.Parameters.AddWithValue("@ROH_ComponentNumber", ComponentNumber)
            Try
                relConnection.Open()
                Dim relDataReader As SqlDataReader = relSqlCommand.ExecuteReader()
                While relDataReader.Read()

                    ' The header receives relVessel directly. Vessel was just set to the same
                    ' reference, so the header and the helpers see the same vessel.
                    myROHeader = New clsRORequisitionOrderHeader(relVessel)
                    With myROHeader
                        .ItemStamp = relDataReader("ROH_ItemStamp").ToString
                        .IsDeleted = relDataReader("ROH_IsDeleted")

                        .IsNew = False
                        .IsUrgent = relDataReader("ROH_IsUrgent")
                        .IsReaded = relDataReader("ROH_IsReaded")
                        .IsReadedTechnicalManager = relDataReader("ROH_IsReadedTechnicalManager")
                        .IsApproved = relDataReader("ROH_IsApproved")
                        .Count = relDataReader("ROH_Count")

                        .Language = relDataReader("ROH_Language").ToString
                        .RequisitionOrderNumber = relDataReader("ROH_RequisitionOrderNumber").ToString
                        .RequisitionOrderTitle = relDataReader("ROH_RequisitionOrderTitle").ToString
                        .GeneralDepartment = relDataReader("ROH_GeneralDepartment").ToString
                        .ComponentNumber = relDataReader("ROH_ComponentNumber").ToString
                        If .ComponentNumber = "Consumables" Then
                            .IsConsumablesOrder = True
                        Else
                            .IsConsumablesOrder = False
                        End If
                        .TechnicalDescriptionCard = relDataReader("ROH_MachineryDescription").ToString
                        .CreatedBySingature = relDataReader("ROH_CreatedBySingature").ToString
                        .OrderedBySignature = relDataReader("ROH_OrderedBySingature").ToString
                        .ApprovedBySignature = relDataReader("ROH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = relDataReader("ROH_ReadedByTechnicalManagerSingature").ToString

                        .DateIssue = relDataReader("ROH_DateIssue")
                        .DateOrder = relDataReader("ROH_DateOrder")
                        .DateDelivery = relDataReader("ROH_DateDelivery")
                        .DateSending = relDataReader("ROH_DateSending")
                        .DateReceiving = relDataReader("ROH_DateReceiving")

                        .VendorItemStamp = relDataReader("ROH_VendorItemStamp").ToString
                        .DeliveryPlaceItemStamp = relDataReader("ROH_DeliveryPlaceItemStamp").ToString
                        .DeliveryConditions = relDataReader("ROH_DeliveryConditions").ToString
                        .AgentItemStamp = relDataReader("ROH_AgentItemStamp").ToString
                        .TechnicalManagerItemStamp = relDataReader("ROH_TechnicalManagerItemStamp").ToString
                        .InvoicingAddressItemStamp = relDataReader("ROH_InvoicingAddressItemStamp").ToString
                        .Remarks = relDataReader("ROH_Remarks").ToString
                        .OrderStatus = relDataReader("ROH_OrderStatus").ToString
                        .SendingStatus = relDataReader("ROH_SendingStatus").ToString
                        .ReceivingStatus = relDataReader("ROH_ReceivingStatus").ToString

                        .TechnicalDescriptionComponentItemStamp = relDataReader("ROH_TechnicalDescriptionComponentItemStamp").ToString
                        .ManufacturerComponentItemStamp = relDataReader("ROH_ManufacturerComponentItemStamp").ToString
                        .IsMonit = relDataReader("ROH_IsMonit")
                        .DateMonit = relDataReader("ROH_DateMonit")
                        .MonitBySignature = relDataReader("ROH_MonitBySingature").ToString

                        If UploadAddressesData = True Then

                            .ComponentTree = funGetComponentTree()
                            .CountItemsInDatabase = funGetCountItemsInDatabase()
                            .TechnicalDescriptionCard = funGetTechnicalDescriptionCard(.TechnicalDescriptionComponentItemStamp)
                            .ManufacturerCard = funGetAddressCard(.ManufacturerComponentItemStamp)
                            .VendorCard = funGetAddressCard(.VendorItemStamp)
                            .DeliveryPlaceCard = funGetAddressCard(.DeliveryPlaceItemStamp)
                            .AgentCard = funGetAddressCard(.AgentItemStamp)
                            .TechnicalManagerCard = funGetAddressCard(.TechnicalManagerItemStamp)
                            .InvoicingAddressCard = funGetAddressCard(.InvoicingAddressItemStamp)

                            .Manufacturer = New clsMAAddress(.ManufacturerComponentItemStamp, .ConnectionString, False)
                            .VendorAddress = New clsMAAddress(.VendorItemStamp, .ConnectionString, False)
                            .DeliveryPlace = New clsMAAddress(.DeliveryPlaceItemStamp, .ConnectionString, False)
                            .Agent = New clsMAAddress(.AgentItemStamp, .ConnectionString, False)
                            .TechnicalManager = New clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)
                            .InvoicingAddress = New clsMAAddress(.InvoicingAddressItemStamp, .ConnectionString, False)
                            .RequisitionOrderItems = New clsRORequisitionOrderItemList(.RequisitionOrderNumber, Vessel.DatabaseConnectionString, True, Vessel.VesselsConnectionString)
                            .SetOrderStatus("")
                        Else
                            .ComponentTree = ""
                            .CountItemsInDatabase = 0
                            .TechnicalDescriptionCard = ""
                            .ManufacturerCard = ""
                            .VendorCard = ""
                            .DeliveryPlaceCard = ""
                            .AgentCard = ""
                            .TechnicalManagerCard = ""
                            .InvoicingAddressCard = ""
                        End If
                    End With
                    ' This constructor has no Office filter, so unsent filed or canceled orders
                    ' are kept in every DBSystem mode.
                    Me.Add(myROHeader)

                End While
                relDataReader.Close()
                relConnection.Close()
            Catch ex As Exception
                relConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeaderList_New3", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Loads non-deleted filed or canceled orders for one component number. WithSubcomponents
    ''' chooses between an exact match and a prefix match, and both Boolean arguments are required,
    ''' which is how calls reach this overload rather than the optional-argument one above.
    ''' </summary>
    Public Sub New(ByVal ComponentNumber As String, ByRef relVessel As clsVessel, ByVal WithSubcomponents As Boolean, ByVal UploadAddressesData As Boolean) 'Constructor for filed/canceled requisition orders

        Vessel = relVessel
        ' Exits early with an empty list when there is no database connection string, as the other
        ' constructors do.
        If Vessel.DatabaseConnectionString = "" Then Exit Sub
        Dim relConnection As SqlConnection = New SqlConnection(Vessel.DatabaseConnectionString)
        Dim relSqlString As String = ""
        ' Only the comparison operator differs between the two queries: = for one component, LIKE
        ' for a prefix.
        Select Case WithSubcomponents
            Case False
                relSqlString = "SELECT * FROM ROHeaders WHERE ROH_ComponentNumber = @ROH_ComponentNumber AND ROH_IsDeleted='False' AND (ROH_OrderStatus='Filed' OR ROH_OrderStatus='Canceled')" _
                                        & " ORDER BY ROH_RequisitionOrderNumber DESC"
            Case True
                relSqlString = "SELECT * FROM ROHeaders WHERE ROH_ComponentNumber LIKE @ROH_ComponentNumber AND ROH_IsDeleted='False' AND (ROH_OrderStatus='Filed' OR ROH_OrderStatus='Canceled')" _
                                        & " ORDER BY ROH_RequisitionOrderNumber DESC"
        End Select

        Dim relSqlCommand As SqlCommand = New SqlCommand(relSqlString, relConnection)

        Select Case WithSubcomponents
            Case False
                relSqlCommand.Parameters.AddWithValue("@ROH_ComponentNumber", ComponentNumber)
            Case True
                ' The appended "%" turns the number into a prefix. For example, "601" matches
                ' "601", "601.02" and "601.02.03", but also any number starting with the same
                ' characters, such as "6010". Any % or _ inside ComponentNumber also acts as a
                ' LIKE wildcard.
                relSqlCommand.Parameters.AddWithValue("@ROH_ComponentNumber", ComponentNumber & "%")
        End Select

        Try
            relConnection.Open()
            Dim relDataReader As SqlDataReader = relSqlCommand.ExecuteReader()
            While relDataReader.Read()

                myROHeader = New clsRORequisitionOrderHeader(relVessel)

                With myROHeader
                    .ItemStamp = relDataReader("ROH_ItemStamp").ToString
                    .IsDeleted = relDataReader("ROH_IsDeleted")

                    .IsNew = False
                    .IsUrgent = relDataReader("ROH_IsUrgent")
                    .IsReaded = relDataReader("ROH_IsReaded")
                    .IsReadedTechnicalManager = relDataReader("ROH_IsReadedTechnicalManager")
                    .IsApproved = relDataReader("ROH_IsApproved")
                    .Count = relDataReader("ROH_Count")

                    .Language = relDataReader("ROH_Language").ToString
                    .RequisitionOrderNumber = relDataReader("ROH_RequisitionOrderNumber").ToString
                    .RequisitionOrderTitle = relDataReader("ROH_RequisitionOrderTitle").ToString
                    .GeneralDepartment = relDataReader("ROH_GeneralDepartment").ToString
                    .ComponentNumber = relDataReader("ROH_ComponentNumber").ToString
                    If .ComponentNumber = "Consumables" Then
                        .IsConsumablesOrder = True
                    Else
                        .IsConsumablesOrder = False
                    End If
                    .TechnicalDescriptionCard = relDataReader("ROH_MachineryDescription").ToString
                    .CreatedBySingature = relDataReader("ROH_CreatedBySingature").ToString
                    .OrderedBySignature = relDataReader("ROH_OrderedBySingature").ToString
                    .ApprovedBySignature = relDataReader("ROH_ApprovedBySingature").ToString
                    .ReadedByTechnicalManagerSingature = relDataReader("ROH_ReadedByTechnicalManagerSingature").ToString

                    .DateIssue = relDataReader("ROH_DateIssue")
                    .DateOrder = relDataReader("ROH_DateOrder")
                    .DateDelivery = relDataReader("ROH_DateDelivery")
                    .DateSending = relDataReader("ROH_DateSending")
                    .DateReceiving = relDataReader("ROH_DateReceiving")

                    .VendorItemStamp = relDataReader("ROH_VendorItemStamp").ToString
                    .DeliveryPlaceItemStamp = relDataReader("ROH_DeliveryPlaceItemStamp").ToString
                    .DeliveryConditions = relDataReader("ROH_DeliveryConditions").ToString
                    .AgentItemStamp = relDataReader("ROH_AgentItemStamp").ToString
                    .TechnicalManagerItemStamp = relDataReader("ROH_TechnicalManagerItemStamp").ToString
                    .InvoicingAddressItemStamp = relDataReader("ROH_InvoicingAddressItemStamp").ToString
                    .Remarks = relDataReader("ROH_Remarks").ToString
                    .OrderStatus = relDataReader("ROH_OrderStatus").ToString
                    .SendingStatus = relDataReader("ROH_SendingStatus").ToString
                    .ReceivingStatus = relDataReader("ROH_ReceivingStatus").ToString

                    .TechnicalDescriptionComponentItemStamp = relDataReader("ROH_TechnicalDescriptionComponentItemStamp").ToString
                    .ManufacturerComponentItemStamp = relDataReader("ROH_ManufacturerComponentItemStamp").ToString
                    .IsMonit = relDataReader("ROH_IsMonit")
                    .DateMonit = relDataReader("ROH_DateMonit")
                    .MonitBySignature = relDataReader("ROH_MonitBySingature").ToString

                    If UploadAddressesData = True Then

                        .ComponentTree = funGetComponentTree()
                        .CountItemsInDatabase = funGetCountItemsInDatabase()
                        .TechnicalDescriptionCard = funGetTechnicalDescriptionCard(.TechnicalDescriptionComponentItemStamp)
                        .ManufacturerCard = funGetAddressCard(.ManufacturerComponentItemStamp)
                        .VendorCard = funGetAddressCard(.VendorItemStamp)
                        .DeliveryPlaceCard = funGetAddressCard(.DeliveryPlaceItemStamp)
                        .AgentCard = funGetAddressCard(.AgentItemStamp)
                        .TechnicalManagerCard = funGetAddressCard(.TechnicalManagerItemStamp)
                        .InvoicingAddressCard = funGetAddressCard(.InvoicingAddressItemStamp)

                        .Manufacturer = New clsMAAddress(.ManufacturerComponentItemStamp, .ConnectionString, False)
                        .VendorAddress = New clsMAAddress(.VendorItemStamp, .ConnectionString, False)
                        .DeliveryPlace = New clsMAAddress(.DeliveryPlaceItemStamp, .ConnectionString, False)
                        .Agent = New clsMAAddress(.AgentItemStamp, .ConnectionString, False)
                        .TechnicalManager = New clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)
                        .InvoicingAddress = New clsMAAddress(.InvoicingAddressItemStamp, .ConnectionString, False)
                        .RequisitionOrderItems = New clsRORequisitionOrderItemList(.RequisitionOrderNumber, Vessel.DatabaseConnectionString, True, Vessel.VesselsConnectionString)
                        .SetOrderStatus("")
                    Else
                        .ComponentTree = ""
                        .CountItemsInDatabase = 0
                        .TechnicalDescriptionCard = ""
                        .ManufacturerCard = ""
                        .VendorCard = ""
                        .DeliveryPlaceCard = ""
                        .AgentCard = ""
                        .TechnicalManagerCard = ""
                        .InvoicingAddressCard = ""
                    End If
                End With
                    Me.Add(myROHeader)

            End While
            relDataReader.Close()
            relConnection.Close()
        Catch ex As Exception
            relConnection.Close()
            XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeaderList_New4", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Loads open orders, meaning not deleted, not received as 'Completed' and not 'Canceled', for
    ''' a component number and everything under it. Its Boolean sits before the vessel, which tells
    ''' it apart from the four-argument constructor above.
    ''' </summary>
    Public Sub New(ByVal ComponentNumber As String, ByVal IncludeSubcomponents As Boolean, ByRef relVessel As clsVessel, Optional ByVal UploadAddressesDataTechnicalManager As Boolean = True)  ' Constructor for active requisition orders by choosen componennt Number

        Vessel = relVessel

        If Vessel.DatabaseConnectionString <> "" Then

            Dim relConnection As SqlConnection = New SqlConnection(Vessel.DatabaseConnectionString)
            ' "Open" here means ROH_ReceivingStatus is not 'Completed' and ROH_OrderStatus is not
            ' 'Canceled'. Both conditions must hold for a row to be returned.
            Dim relSqlString As String = "SELECT * FROM ROHeaders WHERE ROH_ComponentNumber LIKE @ROH_ComponentNumber AND ROH_IsDeleted='False' AND ROH_ReceivingStatus<>'Completed' AND ROH_OrderStatus<>'Canceled'" _
                                         & " ORDER BY ROH_RequisitionOrderNumber DESC"
            Dim relSqlCommand As SqlCommand = New SqlCommand(relSqlString, relConnection)

            ' The pattern always ends in "%", so every call here is a prefix search over the
            ' component number.
            relSqlCommand.Parameters.AddWithValue("@ROH_ComponentNumber", ComponentNumber & "%")

            Try
                relConnection.Open()
                Dim relDataReader As SqlDataReader = relSqlCommand.ExecuteReader()
                While relDataReader.Read()

                    myROHeader = New clsRORequisitionOrderHeader(relVessel)

                    With myROHeader
                        .ItemStamp = relDataReader("ROH_ItemStamp").ToString
                        .IsDeleted = relDataReader("ROH_IsDeleted")

                        .IsNew = False
                        .IsUrgent = relDataReader("ROH_IsUrgent")
                        .IsReaded = relDataReader("ROH_IsReaded")
                        .IsReadedTechnicalManager = relDataReader("ROH_IsReadedTechnicalManager")
                        .IsApproved = relDataReader("ROH_IsApproved")
                        .Count = relDataReader("ROH_Count")

                        .Language = relDataReader("ROH_Language").ToString
                        .RequisitionOrderNumber = relDataReader("ROH_RequisitionOrderNumber").ToString
                        .RequisitionOrderTitle = relDataReader("ROH_RequisitionOrderTitle").ToString
                        .GeneralDepartment = relDataReader("ROH_GeneralDepartment").ToString
                        .ComponentNumber = relDataReader("ROH_ComponentNumber").ToString
                        If .ComponentNumber = "Consumables" Then
                            .IsConsumablesOrder = True
                        Else
                            .IsConsumablesOrder = False
                        End If
                        .TechnicalDescriptionCard = relDataReader("ROH_MachineryDescription").ToString
                        .CreatedBySingature = relDataReader("ROH_CreatedBySingature").ToString
                        .OrderedBySignature = relDataReader("ROH_OrderedBySingature").ToString
                        .ApprovedBySignature = relDataReader("ROH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = relDataReader("ROH_ReadedByTechnicalManagerSingature").ToString

                        .DateIssue = relDataReader("ROH_DateIssue")
                        .DateOrder = relDataReader("ROH_DateOrder")
                        .DateDelivery = relDataReader("ROH_DateDelivery")
                        .DateSending = relDataReader("ROH_DateSending")
                        .DateReceiving = relDataReader("ROH_DateReceiving")

                        .VendorItemStamp = relDataReader("ROH_VendorItemStamp").ToString
                        .DeliveryPlaceItemStamp = relDataReader("ROH_DeliveryPlaceItemStamp").ToString
                        .DeliveryConditions = relDataReader("ROH_DeliveryConditions").ToString
                        .AgentItemStamp = relDataReader("ROH_AgentItemStamp").ToString
                        .TechnicalManagerItemStamp = relDataReader("ROH_TechnicalManagerItemStamp").ToString
                        .InvoicingAddressItemStamp = relDataReader("ROH_InvoicingAddressItemStamp").ToString
                        .Remarks = relDataReader("ROH_Remarks").ToString
                        .OrderStatus = relDataReader("ROH_OrderStatus").ToString
                        .SendingStatus = relDataReader("ROH_SendingStatus").ToString
                        .ReceivingStatus = relDataReader("ROH_ReceivingStatus").ToString

                        .TechnicalDescriptionComponentItemStamp = relDataReader("ROH_TechnicalDescriptionComponentItemStamp").ToString
                        .ManufacturerComponentItemStamp = relDataReader("ROH_ManufacturerComponentItemStamp").ToString
                        .IsMonit = relDataReader("ROH_IsMonit")
                        .DateMonit = relDataReader("ROH_DateMonit")
                        .MonitBySignature = relDataReader("ROH_MonitBySingature").ToString

                        ' With the flag True, only the TechnicalManager address object is loaded.
                        ' The component tree, item count and every card are still left empty,
                        ' unlike the full enrichment in the first constructors.
                        If UploadAddressesDataTechnicalManager = True Then

                            .ComponentTree = ""
                            .CountItemsInDatabase = 0
                            .TechnicalDescriptionCard = ""
                            .ManufacturerCard = ""
                            .VendorCard = ""
                            .DeliveryPlaceCard = ""
                            .AgentCard = ""
                            .TechnicalManagerCard = ""
                            .InvoicingAddressCard = ""

                            ' A single address query per row, which keeps this list much cheaper
                            ' to load than the constructors that also fetch items and cards.
                            .TechnicalManager = New clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)

                        Else
                            .ComponentTree = ""
                            .CountItemsInDatabase = 0
                            .TechnicalDescriptionCard = ""
                            .ManufacturerCard = ""
                            .VendorCard = ""
                            .DeliveryPlaceCard = ""
                            .AgentCard = ""
                            .TechnicalManagerCard = ""
                            .InvoicingAddressCard = ""
                        End If
                    End With
                    ' The header is never added when DBSystem is "Office", SendingStatus is "Not
                    ' sent" and OrderStatus is not "Canceled". Because the query already excludes
                    ' canceled orders, in Office mode this skips every unsent row.
                    If frmZALVINIA.ZALVINIA.DBSystem = "Office" And myROHeader.SendingStatus = "Not sent" And myROHeader.OrderStatus <> "Canceled" Then Continue While

                    Me.Add(myROHeader)
                End While
                relDataReader.Close()
                relConnection.Close()
            Catch ex As Exception
                relConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeaderList_New5", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Loads open orders that have not been sent, in one general department, whose component number
    ''' starts with the same first three characters as ComponentNumber.
    ''' </summary>
    Public Sub New(ByVal ComponentNumber As String, ByVal IncludeSubcomponents As Boolean, ByVal relGeneralDepartment As String, ByRef relVessel As clsVessel, Optional ByVal UploadAddressesDataTechnicalManager As Boolean = True)  ' Constructor for active requisition orders by choosen componennt Number and GeneralDepartment

        Vessel = relVessel

        If Vessel.DatabaseConnectionString <> "" Then

            Dim tempComponentNumber As String = ""
            Dim relConnection As SqlConnection = New SqlConnection(Vessel.DatabaseConnectionString)
            ' Besides the open-order conditions, this query requires ROH_SendingStatus to equal
            ' 'Not sent' and ROH_GeneralDepartment to match exactly.
            Dim relSqlString As String = "SELECT * FROM ROHeaders WHERE ROH_ComponentNumber LIKE @ROH_ComponentNumber AND ROH_GeneralDepartment=@ROH_GeneralDepartment AND ROH_IsDeleted='False' AND ROH_ReceivingStatus<>'Completed' AND ROH_OrderStatus<>'Canceled' AND ROH_SendingStatus='Not sent'" _
                                         & " ORDER BY ROH_RequisitionOrderNumber DESC"
            Dim relSqlCommand As SqlCommand = New SqlCommand(relSqlString, relConnection)

            ' Only the first three characters are used as a prefix. For example, "601.02.03"
            ' becomes "601" and the pattern "601%", while a two-character "12" is used whole as
            ' "12%". An empty string gives "%", which matches every component number.
            If ComponentNumber.Length >= 3 Then
                tempComponentNumber = ComponentNumber.Substring(0, 3)
            Else
                tempComponentNumber = ComponentNumber
            End If

            relSqlCommand.Parameters.AddWithValue("@ROH_ComponentNumber", tempComponentNumber & "%")
            relSqlCommand.Parameters.AddWithValue("@ROH_GeneralDepartment", relGeneralDepartment)

            Try
                relConnection.Open()
                Dim relDataReader As SqlDataReader = relSqlCommand.ExecuteReader()
                While relDataReader.Read()

                    myROHeader = New clsRORequisitionOrderHeader(relVessel)

                    With myROHeader
                        .ItemStamp = relDataReader("ROH_ItemStamp").ToString
                        .IsDeleted = relDataReader("ROH_IsDeleted")

                        .IsNew = False
                        .IsUrgent = relDataReader("ROH_IsUrgent")
                        .IsReaded = relDataReader("ROH_IsReaded")
                        .IsReadedTechnicalManager = relDataReader("ROH_IsReadedTechnicalManager")
                        .IsApproved = relDataReader("ROH_IsApproved")
                        .Count = relDataReader("ROH_Count")

                        .Language = relDataReader("ROH_Language").ToString
                        .RequisitionOrderNumber = relDataReader("ROH_RequisitionOrderNumber").ToString
                        .RequisitionOrderTitle = relDataReader("ROH_RequisitionOrderTitle").ToString
                        .GeneralDepartment = relDataReader("ROH_GeneralDepartment").ToString
                        .ComponentNumber = relDataReader("ROH_ComponentNumber").ToString
                        If .ComponentNumber = "Consumables" Then
                            .IsConsumablesOrder = True
                        Else
                            .IsConsumablesOrder = False
                        End If
                        .TechnicalDescriptionCard = relDataReader("ROH_MachineryDescription").ToString
                        .CreatedBySingature = relDataReader("ROH_CreatedBySingature").ToString
                        .OrderedBySignature = relDataReader("ROH_OrderedBySingature").ToString
                        .ApprovedBySignature = relDataReader("ROH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = relDataReader("ROH_ReadedByTechnicalManagerSingature").ToString

                        .DateIssue = relDataReader("ROH_DateIssue")
                        .DateOrder = relDataReader("ROH_DateOrder")
                        .DateDelivery = relDataReader("ROH_DateDelivery")
                        .DateSending = relDataReader("ROH_DateSending")
                        .DateReceiving = relDataReader("ROH_DateReceiving")

                        .VendorItemStamp = relDataReader("ROH_VendorItemStamp").ToString
                        .DeliveryPlaceItemStamp = relDataReader("ROH_DeliveryPlaceItemStamp").ToString
                        .DeliveryConditions = relDataReader("ROH_DeliveryConditions").ToString
                        .AgentItemStamp = relDataReader("ROH_AgentItemStamp").ToString
                        .TechnicalManagerItemStamp = relDataReader("ROH_TechnicalManagerItemStamp").ToString
                        .InvoicingAddressItemStamp = relDataReader("ROH_InvoicingAddressItemStamp").ToString
                        .Remarks = relDataReader("ROH_Remarks").ToString
                        .OrderStatus = relDataReader("ROH_OrderStatus").ToString
                        .SendingStatus = relDataReader("ROH_SendingStatus").ToString
                        .ReceivingStatus = relDataReader("ROH_ReceivingStatus").ToString

                        .TechnicalDescriptionComponentItemStamp = relDataReader("ROH_TechnicalDescriptionComponentItemStamp").ToString
                        .ManufacturerComponentItemStamp = relDataReader("ROH_ManufacturerComponentItemStamp").ToString
                        .IsMonit = relDataReader("ROH_IsMonit")
                        .DateMonit = relDataReader("ROH_DateMonit")
                        .MonitBySignature = relDataReader("ROH_MonitBySingature").ToString

                        If UploadAddressesDataTechnicalManager = True Then

                            .ComponentTree = ""
                            .CountItemsInDatabase = 0
                            .TechnicalDescriptionCard = ""
                            .ManufacturerCard = ""
                            .VendorCard = ""
                            .DeliveryPlaceCard = ""
                            .AgentCard = ""
                            .TechnicalManagerCard = ""
                            .InvoicingAddressCard = ""

                            .TechnicalManager = New clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)

                        Else
                            .ComponentTree = ""
                            .CountItemsInDatabase = 0
                            .TechnicalDescriptionCard = ""
                            .ManufacturerCard = ""
                            .VendorCard = ""
                            .DeliveryPlaceCard = ""
                            .AgentCard = ""
                            .TechnicalManagerCard = ""
                            .InvoicingAddressCard = ""
                        End If
                    End With
                    ' The same Office test as in the previous constructor, applied before Add so
                    ' that skipped headers never enter the list.
                    If frmZALVINIA.ZALVINIA.DBSystem = "Office" And myROHeader.SendingStatus = "Not sent" And myROHeader.OrderStatus <> "Canceled" Then Continue While

                    Me.Add(myROHeader)
                End While
                relDataReader.Close()
                relConnection.Close()
            Catch ex As Exception
                relConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeaderList_New6", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Finds open orders that contain a non-deleted, non-canceled item with this part number.
    ''' Orders where that item is already 'Completed' are then dropped. Each order is loaded in full
    ''' by clsRORequisitionOrderHeader, not from the row read here.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, ByVal PartNumber As String, Optional ByVal UploadAddressesData As Boolean = True)  ' Constructor for active requisition orders by choosen partNumber

        Vessel = relVessel

        If Vessel.DatabaseConnectionString <> "" Then

            Dim relConnection As SqlConnection = New SqlConnection(Vessel.DatabaseConnectionString)
            ' The join conditions on the item and the header are all placed in the ON clause.
            ' DISTINCT makes sure an order with several matching items is returned only once.
            Dim relSqlString As String = "SELECT DISTINCT ROItems.ROI_RequisitionOrderNumber FROM ROItems INNER JOIN ROHeaders ON ROItems.ROI_RequisitionOrderNumber=ROHeaders.ROH_RequisitionOrderNumber AND ROItems.ROI_ComponentNumber=@ROI_ComponentNumber AND ROItems.ROI_IsDeleted='False'" _
                                         & " AND ROItems.ROI_IsCanceled='False'" _
                                         & " AND ROHeaders.ROH_IsDeleted='False' AND ROHeaders.ROH_ReceivingStatus<>'Completed' AND ROHeaders.ROH_OrderStatus<>'Canceled'" _
                                         & " ORDER BY ROItems.ROI_RequisitionOrderNumber DESC"
            Dim relSqlCommand As SqlCommand = New SqlCommand(relSqlString, relConnection)

            ' The part number is compared to ROI_ComponentNumber, the item's component number,
            ' with an exact match.
            relSqlCommand.Parameters.AddWithValue("@ROI_ComponentNumber", PartNumber)

            Try
                relConnection.Open()
                Dim relDataReader As SqlDataReader = relSqlCommand.ExecuteReader()
                While relDataReader.Read()
                    ' This overload takes the order number, then UploadAddressesData, then the
                    ' vessel. What it loads depends on clsRORequisitionOrderHeader, and the loop
                    ' below reads its RequisitionOrderItems collection.
                    myROHeader = New clsRORequisitionOrderHeader(relDataReader("ROI_RequisitionOrderNumber").ToString, UploadAddressesData, Vessel, False)
                    ' The header is skipped only when all three hold: DBSystem is "Office",
                    ' SendingStatus is "Not sent" and OrderStatus is "Canceled".
                    If Not (frmZALVINIA.ZALVINIA.DBSystem = "Office" And myROHeader.SendingStatus = "Not sent" And myROHeader.OrderStatus = "Canceled") Then Me.Add(myROHeader)

                    ' This walks the items of the last header in the list. The first item whose
                    ' ComponentNumber equals PartNumber and whose OrderItemStatus is "Completed"
                    ' removes that header, and Exit For stops the loop because the header is gone.
                    For indexROI = 0 To Me.Item(Me.Count - 1).RequisitionOrderItems.Count - 1

                        If Me.Item(Me.Count - 1).RequisitionOrderItems.Item(indexROI).ComponentNumber = PartNumber Then
                            If Me.Item(Me.Count - 1).RequisitionOrderItems.Item(indexROI).OrderItemStatus = "Completed" Then
                                Me.RemoveAt(Me.Count - 1)
                                Exit For
                            End If
                        End If
                    Next

                End While
                relDataReader.Close()
                relConnection.Close()
            Catch ex As Exception
                relConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeaderList_New7", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Loads orders that contain a non-deleted item with this part number and are finished, meaning
    ''' received as 'Completed' or 'Canceled'. The extra Boolean before PartNumber is what
    ''' distinguishes this overload from the active-orders one above.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, ByVal InactiveOnly As Boolean, ByVal PartNumber As String, Optional ByVal UploadAddressesData As Boolean = True)  ' Constructor for non-active requisition orders by choosen partNumber

        Vessel = relVessel

        If Vessel.DatabaseConnectionString <> "" Then

            Dim relConnection As SqlConnection = New SqlConnection(Vessel.DatabaseConnectionString)
            ' Unlike the active query, this one does not check ROI_IsCanceled, so orders whose
            ' only matching item was canceled are included as well.
            Dim relSqlString As String = "SELECT DISTINCT ROItems.ROI_RequisitionOrderNumber FROM ROItems INNER JOIN ROHeaders ON ROItems.ROI_RequisitionOrderNumber=ROHeaders.ROH_RequisitionOrderNumber AND ROItems.ROI_ComponentNumber=@ROI_ComponentNumber AND ROItems.ROI_IsDeleted='False'" _
                                         & " AND ROHeaders.ROH_IsDeleted='False' AND (ROHeaders.ROH_ReceivingStatus='Completed' OR ROHeaders.ROH_OrderStatus='Canceled')" _
                                         & " ORDER BY ROItems.ROI_RequisitionOrderNumber DESC"
            Dim relSqlCommand As SqlCommand = New SqlCommand(relSqlString, relConnection)

            relSqlCommand.Parameters.AddWithValue("@ROI_ComponentNumber", PartNumber)

            Try
                relConnection.Open()
                Dim relDataReader As SqlDataReader = relSqlCommand.ExecuteReader()
                While relDataReader.Read()
                    ' This uses a different clsRORequisitionOrderHeader overload: order number,
                    ' vessel, UploadAddressesData, then False. There is no Office filter and no
                    ' item-status check here.
                    Dim TempROH As New clsRORequisitionOrderHeader(relDataReader("ROI_RequisitionOrderNumber").ToString, Vessel, UploadAddressesData, False)
                    Me.Add(TempROH)

                End While
                relDataReader.Close()
                relConnection.Close()
            Catch ex As Exception
                relConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeaderList_New8", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Builds its WHERE clause from up to four optional filters: status group, general department,
    ''' priority and issue years. Each filter fragment is added with either " WHERE
    ''' ROH_IsDeleted='False' AND" or " AND", depending on whether a WHERE has been written yet.
    ''' </summary>
    Public Sub New(ByVal IsNotSent As Boolean, ByVal IsSent As Boolean, ByVal IsFiled As Boolean, ByVal IsCanceled As Boolean, ByVal GeneralDepartment As String, ByVal Priority As String, ByVal YearsArrayList As ArrayList, ByVal UploadAddressesDataTechnicalManager As Boolean, ByRef relVessel As clsVessel)  ' Constructor for active requisition orders

        Dim relSqlString As String = "SELECT * FROM ROHeaders"
        Dim relSqlStringWhere As String = ""
        Dim relSqlStringWhere1 As String = ""
        Dim relSqlStringWhere2 As String = ""
        Dim YearsSqlStringWhere As String = ""
        ' Records whether a WHERE keyword has already been written, so that each later filter
        ' starts with " AND" instead of a second " WHERE".
        Dim WhereFlag As Boolean = False

        Vessel = relVessel

        ' Both the database and vessels connection strings must be non-empty. Otherwise nothing is
        ' queried and the list stays empty.
        If Not Vessel.DatabaseConnectionString = "" And Not Vessel.VesselsConnectionString = "" Then

            ' Tracks whether the status group already holds a condition, so the first one is
            ' written without a leading " OR".
            Dim firstLoop As Boolean = True

            ' The status flags are ORed together inside one pair of brackets. If none of the four
            ' is set, this part is skipped entirely and no status condition is applied.
            If IsNotSent Or IsSent Or IsFiled Or IsCanceled Then
                relSqlStringWhere = " WHERE ROH_IsDeleted='False' AND ("

                WhereFlag = True

                If IsNotSent Then
                    If firstLoop = True Then
                        relSqlStringWhere = relSqlStringWhere & "(ROH_SendingStatus='Not sent' AND ROH_OrderStatus='Active')"
                        firstLoop = False
                    Else
                        relSqlStringWhere = relSqlStringWhere & " OR (ROH_SendingStatus='Not sent' AND ROH_OrderStatus='Active')"
                    End If
                End If
                If IsSent Then
                    If firstLoop = True Then
                        ' "Sent" covers two sending statuses, 'Sent' and 'Sent fixed', both
                        ' limited to active orders.
                        relSqlStringWhere = relSqlStringWhere & "(ROH_SendingStatus='Sent' AND ROH_OrderStatus='Active') OR (ROH_SendingStatus='Sent fixed' AND ROH_OrderStatus='Active')"
                        firstLoop = False
                    Else
                        relSqlStringWhere = relSqlStringWhere & " OR (ROH_SendingStatus='Sent' AND ROH_OrderStatus='Active') OR (ROH_SendingStatus='Sent fixed' AND ROH_OrderStatus='Active')"
                    End If

                End If
                If IsFiled Then
                    If firstLoop = True Then
                        ' Filed and canceled orders match on ROH_OrderStatus alone, whatever their
                        ' sending status.
                        relSqlStringWhere = relSqlStringWhere & "ROH_OrderStatus='Filed'"
                        firstLoop = False
                    Else
                        relSqlStringWhere = relSqlStringWhere & " OR ROH_OrderStatus='Filed'"
                    End If
                End If
                If IsCanceled Then
                    If firstLoop = True Then
                        relSqlStringWhere = relSqlStringWhere & "ROH_OrderStatus='Canceled'"
                        firstLoop = False
                    Else
                        relSqlStringWhere = relSqlStringWhere & " OR ROH_OrderStatus='Canceled'"
                    End If
                End If

                ' Closes the bracket opened by " AND (", so the ORs stay grouped before any later
                ' " AND" filter is added.
                relSqlStringWhere = relSqlStringWhere & ")"

            End If

            ' An empty GeneralDepartment means no department filter at all, not a match on an
            ' empty department.
            If GeneralDepartment <> "" Then
                If Not WhereFlag Then
                    relSqlStringWhere1 = " WHERE ROH_IsDeleted='False' AND ROH_GeneralDepartment=@ROH_GeneralDepartment"
                    WhereFlag = True
                Else
                    relSqlStringWhere1 = " AND ROH_GeneralDepartment=@ROH_GeneralDepartment"
                End If
            End If

            If Priority <> "" Then
                If Not WhereFlag Then
                    ' Only "Not urgent" and "Urgent" add a condition. Any other text leaves
                    ' relSqlStringWhere2 empty.
                    Select Case Priority
                        Case "Not urgent"
                            relSqlStringWhere2 = " WHERE ROH_IsDeleted='False' AND ROH_IsUrgent='False'"
                        Case "Urgent"
                            relSqlStringWhere2 = " WHERE ROH_IsDeleted='False' AND ROH_IsUrgent='True'"
                    End Select

                    ' WhereFlag is set only when a priority condition was actually written. An
                    ' unrecognised Priority text therefore does not stop the next filter from
                    ' starting the WHERE.
                    WhereFlag = (relSqlStringWhere2 <> "")
                Else
                    Select Case Priority
                        Case "Not urgent"
                            relSqlStringWhere2 = " AND ROH_IsUrgent='False'"
                        Case "Urgent"
                            relSqlStringWhere2 = " AND ROH_IsUrgent='True'"
                    End Select

                End If
            End If


            ' Each entry in YearsArrayList adds its own numbered parameter. The entries are ORed
            ' inside one pair of brackets and compared with the year part of ROH_DateIssue.
            If Not YearsArrayList.Count = 0 Then
                Dim YearfirstLoop As Boolean = True
                If Not WhereFlag Then
                    YearsSqlStringWhere = " WHERE ROH_IsDeleted='False' AND ("

                    WhereFlag = True
                Else
                    YearsSqlStringWhere = " AND ("
                End If

                For indexYear = 0 To YearsArrayList.Count - 1

                    If YearfirstLoop Then
                        ' The placeholder names are @ROYear0, @ROYear1 and so on, in list order.
                        ' They must match the names added in the parameter loop below.
                        YearsSqlStringWhere = YearsSqlStringWhere & "DATEPART(yyyy, ROH_DateIssue)=@ROYear" & indexYear.ToString
                        YearfirstLoop = False
                    Else
                        YearsSqlStringWhere = YearsSqlStringWhere & " OR DATEPART(yyyy, ROH_DateIssue)=@ROYear" & indexYear.ToString
                    End If
                Next
                YearsSqlStringWhere = YearsSqlStringWhere & ")"
            End If


            Dim relConnectionString As String = Vessel.DatabaseConnectionString
            Dim relConnection As SqlConnection = New SqlConnection(relConnectionString)
            ' For example, with IsNotSent and IsFiled set, a department, Priority "Urgent" and two
            ' years, the text becomes: SELECT * FROM ROHeaders WHERE ROH_IsDeleted='False' AND
            ' ((ROH_SendingStatus='Not sent' AND ROH_OrderStatus='Active') OR
            ' ROH_OrderStatus='Filed') AND ROH_GeneralDepartment=@ROH_GeneralDepartment AND
            ' ROH_IsUrgent='True' AND (DATEPART(yyyy, ROH_DateIssue)=@ROYear0 OR DATEPART(yyyy,
            ' ROH_DateIssue)=@ROYear1) ORDER BY ROH_RequisitionOrderNumber DESC. With no filters
            ' at all, every row is returned, deleted ones included.
            Dim relSqlString1 As String = relSqlString & relSqlStringWhere & relSqlStringWhere1 & relSqlStringWhere2 & YearsSqlStringWhere & " ORDER BY ROH_RequisitionOrderNumber DESC"
            Dim relSqlCommand As SqlCommand = New SqlCommand(relSqlString1, relConnection)
            ' This parameter is added on every call. When GeneralDepartment is empty, the command
            ' text contains no matching placeholder.
            relSqlCommand.Parameters.AddWithValue("@ROH_GeneralDepartment", GeneralDepartment)
            For indexYear = 0 To YearsArrayList.Count - 1
                ' Years are sent as strings, and SQL Server converts them to int to compare with
                ' DATEPART. An entry that is not a number makes the query fail, and the error is
                ' shown by the Catch.
                relSqlCommand.Parameters.AddWithValue("@ROYear" & indexYear.ToString, YearsArrayList.Item(indexYear).ToString)
            Next

            Try
                relConnection.Open()
                Dim relDataReader As SqlDataReader = relSqlCommand.ExecuteReader()
                While relDataReader.Read()

                    myROHeader = New clsRORequisitionOrderHeader(relVessel)

                    With myROHeader
                        .ItemStamp = relDataReader("ROH_ItemStamp").ToString
                        .IsDeleted = relDataReader("ROH_IsDeleted")

                        .IsNew = False
                        .IsUrgent = relDataReader("ROH_IsUrgent")
                        .IsReaded = relDataReader("ROH_IsReaded")
                        .IsReadedTechnicalManager = relDataReader("ROH_IsReadedTechnicalManager")
                        .IsApproved = relDataReader("ROH_IsApproved")
                        .Count = relDataReader("ROH_Count")

                        .Language = relDataReader("ROH_Language").ToString
                        .RequisitionOrderNumber = relDataReader("ROH_RequisitionOrderNumber").ToString
                        .RequisitionOrderTitle = relDataReader("ROH_RequisitionOrderTitle").ToString
                        .GeneralDepartment = relDataReader("ROH_GeneralDepartment").ToString
                        .ComponentNumber = relDataReader("ROH_ComponentNumber").ToString
                        If .ComponentNumber = "Consumables" Then
                            .IsConsumablesOrder = True
                        Else
                            .IsConsumablesOrder = False
                        End If
                        .TechnicalDescriptionCard = relDataReader("ROH_MachineryDescription").ToString
                        .CreatedBySingature = relDataReader("ROH_CreatedBySingature").ToString
                        .OrderedBySignature = relDataReader("ROH_OrderedBySingature").ToString
                        .ApprovedBySignature = relDataReader("ROH_ApprovedBySingature").ToString
                        .ReadedByTechnicalManagerSingature = relDataReader("ROH_ReadedByTechnicalManagerSingature").ToString

                        .DateIssue = relDataReader("ROH_DateIssue")
                        .DateOrder = relDataReader("ROH_DateOrder")
                        .DateDelivery = relDataReader("ROH_DateDelivery")
                        .DateSending = relDataReader("ROH_DateSending")
                        .DateReceiving = relDataReader("ROH_DateReceiving")

                        .VendorItemStamp = relDataReader("ROH_VendorItemStamp").ToString
                        .DeliveryPlaceItemStamp = relDataReader("ROH_DeliveryPlaceItemStamp").ToString
                        .DeliveryConditions = relDataReader("ROH_DeliveryConditions").ToString
                        .AgentItemStamp = relDataReader("ROH_AgentItemStamp").ToString
                        .TechnicalManagerItemStamp = relDataReader("ROH_TechnicalManagerItemStamp").ToString
                        .InvoicingAddressItemStamp = relDataReader("ROH_InvoicingAddressItemStamp").ToString
                        .Remarks = relDataReader("ROH_Remarks").ToString
                        .OrderStatus = relDataReader("ROH_OrderStatus").ToString
                        .SendingStatus = relDataReader("ROH_SendingStatus").ToString
                        .ReceivingStatus = relDataReader("ROH_ReceivingStatus").ToString

                        .TechnicalDescriptionComponentItemStamp = relDataReader("ROH_TechnicalDescriptionComponentItemStamp").ToString
                        .ManufacturerComponentItemStamp = relDataReader("ROH_ManufacturerComponentItemStamp").ToString
                        .IsMonit = relDataReader("ROH_IsMonit")
                        .DateMonit = relDataReader("ROH_DateMonit")
                        .MonitBySignature = relDataReader("ROH_MonitBySingature").ToString

                        ' As in the component constructors, only the TechnicalManager address
                        ' object is loaded. Every card and the component tree stay empty.
                        If UploadAddressesDataTechnicalManager Then

                            .ComponentTree = ""
                            .CountItemsInDatabase = 0
                            .TechnicalDescriptionCard = ""
                            .ManufacturerCard = ""
                            .VendorCard = ""
                            .DeliveryPlaceCard = ""
                            .AgentCard = ""
                            .TechnicalManagerCard = ""
                            .InvoicingAddressCard = ""

                            .TechnicalManager = New clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)

                        Else
                            .ComponentTree = ""
                            .CountItemsInDatabase = 0
                            .TechnicalDescriptionCard = ""
                            .ManufacturerCard = ""
                            .VendorCard = ""
                            .DeliveryPlaceCard = ""
                            .AgentCard = ""
                            .TechnicalManagerCard = ""
                            .InvoicingAddressCard = ""
                        End If
                    End With
                    ' Office mode leaves out unsent orders that are not canceled. If IsNotSent was
                    ' the only status chosen, the Office list therefore ends up empty.
                    If frmZALVINIA.ZALVINIA.DBSystem = "Office" And myROHeader.SendingStatus = "Not sent" And myROHeader.OrderStatus <> "Canceled" Then Continue While

                    Me.Add(myROHeader)
                End While
                relDataReader.Close()
                relConnection.Close()
            Catch ex As Exception
                relConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeaderList_New9", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Loads open orders (not deleted, not received as 'Completed', not 'Canceled') that either
    ''' belong to the given technical manager stamp or belong to anyone else, depending on
    ''' ElectricSuperintendentOnly.
    ''' </summary>
    Public Sub New(ByVal ElectricSuperintendentOnly As Boolean, ByVal ElectricSuperintendentItemStamp As String, ByRef relVessel As clsVessel, Optional ByVal UploadAddressesData As Boolean = True) ' Constructor for active hidden or not requisition orders for ElectricSuperintendent

        Vessel = relVessel

        If Vessel.DatabaseConnectionString = "" Then Exit Sub
        Dim relConnection As SqlConnection = New SqlConnection(Vessel.DatabaseConnectionString)
        Dim relSqlString As String = ""
        ' True compares ROH_TechnicalManagerItemStamp with =, and False compares with <>. Together
        ' the two queries split the open orders into two non-overlapping groups, except for rows
        ' with a NULL stamp, which match neither comparison.
        Select Case ElectricSuperintendentOnly
            Case True
                relSqlString = "SELECT * FROM ROHeaders WHERE ROH_IsDeleted='False' AND ROH_ReceivingStatus<>'Completed' AND ROH_OrderStatus<>'Canceled' AND ROH_TechnicalManagerItemStamp=@ROH_TechnicalManagerItemStamp" _
                                      & " ORDER BY ROH_RequisitionOrderNumber DESC"
            Case False
                relSqlString = "SELECT * FROM ROHeaders WHERE ROH_IsDeleted='False' AND ROH_ReceivingStatus<>'Completed' AND ROH_OrderStatus<>'Canceled' AND ROH_TechnicalManagerItemStamp<>@ROH_TechnicalManagerItemStamp" _
                                      & " ORDER BY ROH_RequisitionOrderNumber DESC"
        End Select

        Dim relSqlCommand As SqlCommand = New SqlCommand(relSqlString, relConnection)
        ' The same parameter serves both queries, so only the operator changes between the two
        ' cases.
        relSqlCommand.Parameters.AddWithValue("@ROH_TechnicalManagerItemStamp", ElectricSuperintendentItemStamp)

        Try
            relConnection.Open()
            Dim relDataReader As SqlDataReader = relSqlCommand.ExecuteReader()
            While relDataReader.Read()

                myROHeader = New clsRORequisitionOrderHeader(relVessel)
                With myROHeader
                    .ItemStamp = relDataReader("ROH_ItemStamp").ToString
                    .IsDeleted = relDataReader("ROH_IsDeleted")

                    .IsNew = False
                    .IsUrgent = relDataReader("ROH_IsUrgent")
                    .IsReaded = relDataReader("ROH_IsReaded")
                    .IsReadedTechnicalManager = relDataReader("ROH_IsReadedTechnicalManager")
                    .IsApproved = relDataReader("ROH_IsApproved")
                    .Count = relDataReader("ROH_Count")

                    .Language = relDataReader("ROH_Language").ToString
                    .RequisitionOrderNumber = relDataReader("ROH_RequisitionOrderNumber").ToString
                    .RequisitionOrderTitle = relDataReader("ROH_RequisitionOrderTitle").ToString
                    .GeneralDepartment = relDataReader("ROH_GeneralDepartment").ToString
                    .ComponentNumber = relDataReader("ROH_ComponentNumber").ToString
                    If .ComponentNumber = "Consumables" Then
                        .IsConsumablesOrder = True
                    Else
                        .IsConsumablesOrder = False
                    End If
                    .TechnicalDescriptionCard = relDataReader("ROH_MachineryDescription").ToString
                    .CreatedBySingature = relDataReader("ROH_CreatedBySingature").ToString
                    .OrderedBySignature = relDataReader("ROH_OrderedBySingature").ToString
                    .ApprovedBySignature = relDataReader("ROH_ApprovedBySingature").ToString
                    .ReadedByTechnicalManagerSingature = relDataReader("ROH_ReadedByTechnicalManagerSingature").ToString

                    .DateIssue = relDataReader("ROH_DateIssue")
                    .DateOrder = relDataReader("ROH_DateOrder")
                    .DateDelivery = relDataReader("ROH_DateDelivery")
                    .DateSending = relDataReader("ROH_DateSending")
                    .DateReceiving = relDataReader("ROH_DateReceiving")

                    .VendorItemStamp = relDataReader("ROH_VendorItemStamp").ToString
                    .DeliveryPlaceItemStamp = relDataReader("ROH_DeliveryPlaceItemStamp").ToString
                    .DeliveryConditions = relDataReader("ROH_DeliveryConditions").ToString
                    .AgentItemStamp = relDataReader("ROH_AgentItemStamp").ToString
                    .TechnicalManagerItemStamp = relDataReader("ROH_TechnicalManagerItemStamp").ToString
                    .InvoicingAddressItemStamp = relDataReader("ROH_InvoicingAddressItemStamp").ToString
                    .Remarks = relDataReader("ROH_Remarks").ToString
                    .OrderStatus = relDataReader("ROH_OrderStatus").ToString
                    .SendingStatus = relDataReader("ROH_SendingStatus").ToString
                    .ReceivingStatus = relDataReader("ROH_ReceivingStatus").ToString

                    .TechnicalDescriptionComponentItemStamp = relDataReader("ROH_TechnicalDescriptionComponentItemStamp").ToString
                    .ManufacturerComponentItemStamp = relDataReader("ROH_ManufacturerComponentItemStamp").ToString
                    .IsMonit = relDataReader("ROH_IsMonit")
                    .DateMonit = relDataReader("ROH_DateMonit")
                    .MonitBySignature = relDataReader("ROH_MonitBySingature").ToString

                    ' With the flag set, only the TechnicalManager address object is loaded. The
                    ' rest of the display fields stay empty, as in the other lighter constructors.
                    If UploadAddressesData = True Then

                        .ComponentTree = ""
                        .CountItemsInDatabase = 0
                        .TechnicalDescriptionCard = ""
                        .ManufacturerCard = ""
                        .VendorCard = ""
                        .DeliveryPlaceCard = ""
                        .AgentCard = ""
                        .TechnicalManagerCard = ""
                        .InvoicingAddressCard = ""
                        .TechnicalManager = New clsMAAddress(.TechnicalManagerItemStamp, .ConnectionString, False)

                    Else
                        .ComponentTree = ""
                        .CountItemsInDatabase = 0
                        .TechnicalDescriptionCard = ""
                        .ManufacturerCard = ""
                        .VendorCard = ""
                        .DeliveryPlaceCard = ""
                        .AgentCard = ""
                        .TechnicalManagerCard = ""
                        .InvoicingAddressCard = ""
                    End If
                End With
                ' The same Office rule as the other active-order constructors: unsent headers that
                ' are not canceled are never added.
                If frmZALVINIA.ZALVINIA.DBSystem = "Office" And myROHeader.SendingStatus = "Not sent" And myROHeader.OrderStatus <> "Canceled" Then Continue While

                Me.Add(myROHeader)
            End While
            relDataReader.Close()
            relConnection.Close()
        Catch ex As Exception
            relConnection.Close()
            XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeaderList_New10", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Returns order numbers, not headers, of open orders where StringToFind occurs in any listed
    ''' field of a non-deleted, non-canceled item. Errors are shown in a message box, and a failure
    ''' returns the numbers read so far, possibly none.
    ''' </summary>
    Public Function Find(ByVal StringToFind As String, ByVal VesselConnectionString As String) As ArrayList

        ' The connection string comes from the argument, not from Vessel, so this works even on a
        ' list created with the parameterless constructor.
        Dim relConnectionString As String = VesselConnectionString
        Dim RequisitionOrderNumberList As New ArrayList

        If relConnectionString <> "" Then

            Dim relConnection As SqlConnection = New SqlConnection(relConnectionString)
            ' DISTINCT on the stamp and the order number means an order whose items match several
            ' times, or match in several columns, appears only once. Header deletion is not
            ' tested, only item deletion and cancelation.
            Dim relSqlString As String = "SELECT DISTINCT ROHeaders.ROH_ItemStamp, ROHeaders.ROH_RequisitionOrderNumber FROM ROHeaders INNER JOIN ROItems ON ROHeaders.ROH_RequisitionOrderNumber=ROItems.ROI_RequisitionOrderNumber WHERE (ROItems.ROI_ComponentNumber LIKE @Description OR" _
                                         & " ROItems.ROI_RequisitionOrderNumber LIKE @Description OR" _
                                         & " ROItems.ROI_ComponentTitle LIKE @Description OR" _
                                         & " ROItems.ROI_CodeNumber LIKE @Description OR" _
                                         & " ROItems.ROI_CatalogNumber LIKE @Description OR" _
                                         & " ROItems.ROI_Remarks LIKE @Description)" _
                                         & " AND ROItems.ROI_IsDeleted='False' AND ROItems.ROI_IsCanceled='False'" _
                                         & " AND ROHeaders.ROH_ReceivingStatus<>'Completed' AND ROHeaders.ROH_OrderStatus<>'Canceled'" _
                                         & " ORDER BY ROHeaders.ROH_RequisitionOrderNumber DESC"
            Dim relSqlCommand As SqlCommand = New SqlCommand(relSqlString, relConnection)
            ' The search text is wrapped in "%" on both sides, so it matches anywhere in each
            ' column. Any % or _ typed by the user is also treated as a LIKE wildcard. An empty
            ' search string matches every non-NULL value.
            relSqlCommand.Parameters.AddWithValue("@Description", "%" & StringToFind & "%")

            Try
                relConnection.Open()
                Dim relDataReader As SqlDataReader = relSqlCommand.ExecuteReader()
                While relDataReader.Read()

                    ' Only the order number is kept, in the query's descending order. Callers have
                    ' to load the headers themselves if they need them.
                    RequisitionOrderNumberList.Add(relDataReader("ROH_RequisitionOrderNumber").ToString)
                End While
                relDataReader.Close()
                relConnection.Close()
            Catch ex As Exception
                relConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeaderList_Find", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

        Return RequisitionOrderNumberList

    End Function
    ''' <summary>
    ''' Returns the not-canceled, non-deleted orders of one general department as pairs of order
    ''' number and title, for use where one order has to be chosen from another.
    ''' </summary>
    Public Function GetForRequisitionOrderOrders(ByVal GeneralDepartment As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String) As SortedList(Of String, String)
        Dim RequisitionOrderForRequisitionOrderOrdersList As New SortedList(Of String, String)
        ' An empty connection string returns Nothing rather than an empty list, so callers must
        ' test for Nothing before using the result.
        If DatabaseConnectionString = "" Then Return Nothing

        Dim relConnection As SqlConnection = New SqlConnection(DatabaseConnectionString)
        Dim relSqlString As String = "SELECT ROH_RequisitionOrderNumber, ROH_RequisitionOrderTitle FROM ROHeaders WHERE ROH_GeneralDepartment=@ROH_GeneralDepartment AND ROH_OrderStatus<>@ROH_OrderStatus AND ROH_IsDeleted='False' ORDER BY ROH_RequisitionOrderNumber DESC"
        Dim relSqlCommand As SqlCommand = New SqlCommand(relSqlString, relConnection)
        relSqlCommand.Parameters.AddWithValue("@ROH_GeneralDepartment", GeneralDepartment)
        ' "Canceled" is passed as a parameter here, while the other queries write it into the SQL
        ' as a literal. The comparison is the same either way.
        relSqlCommand.Parameters.AddWithValue("@ROH_OrderStatus", "Canceled")

        Try
            relConnection.Open()
            Dim relDataReader As SqlDataReader = relSqlCommand.ExecuteReader()
            While relDataReader.Read()
                ' SortedList keeps its keys sorted ascending with the default string comparer, so
                ' the DESC order from the query is not kept. A repeated order number makes Add
                ' throw; the Catch shows the message and the list returned holds the entries added
                ' before it.
                RequisitionOrderForRequisitionOrderOrdersList.Add(relDataReader("ROH_RequisitionOrderNumber").ToString, relDataReader("ROH_RequisitionOrderTitle").ToString)
            End While
            relDataReader.Close()
            relConnection.Close()
        Catch ex As Exception
            relConnection.Close()
            XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeaderList_GetForRequisitionOrderOrders", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return RequisitionOrderForRequisitionOrderOrdersList
    End Function

    ' Functions sub-blocks

    Private Function funGetComponentTree() As String
        ' Builds the text shown as the component tree: one line per matching non-part component,
        ' from the order's ComponentNumber up through each parent prefix. The components are also
        ' added to myROHeader.ComponentsTree.
        Dim connectionString As String = Vessel.DatabaseConnectionString
        Dim tempComponentTree As String = ""
        Dim ComponentNumberArrayList As New ArrayList
        ' An empty database connection string or an empty component number returns "" without any
        ' query.
        If connectionString <> "" And myROHeader.ComponentNumber <> "" Then
            ' Consumables orders have no component hierarchy, so the tree text is just the word
            ' "Consumables".
            If myROHeader.ComponentNumber = "Consumables" Then tempComponentTree = "Consumables" : Return tempComponentTree


            Dim tempConnection As SqlConnection = New SqlConnection(connectionString)
            Dim tempSqlString As String = ""
            Dim tempSqlCommand As SqlCommand
            ' Numbers up to three characters are looked up with one exact match. Longer numbers
            ' are split into their dot-separated prefixes below.
            If myROHeader.ComponentNumber.Length <= 3 Then
                tempSqlString = "SELECT MAC_ItemStamp, MAC_ComponentNumber FROM MAComponents WHERE MAC_ComponentNumber=@MAC_ComponentNumber AND MAC_IsPart='False' AND MAC_IsDeleted='False' ORDER BY MAC_ComponentNumber ASC"
            Else

                Dim firstLoop As Boolean = True

                Dim tempSqlString2 As String = " AND ("
                Dim tempCN As String = ""
                ' Each dot adds the prefix before it, and the last character adds the whole
                ' number. For example, "601.02.03" gives "601", "601.02" and "601.02.03", which
                ' become parameters @MAC_ComponentNumber0 to @MAC_ComponentNumber2.
                For indexchar = 0 To myROHeader.ComponentNumber.Length - 1
                    If myROHeader.ComponentNumber.Substring(indexchar, 1) = "." Then
                        tempCN = myROHeader.ComponentNumber.Substring(0, indexchar)
                        ComponentNumberArrayList.Add(tempCN)
                    End If
                    If indexchar = myROHeader.ComponentNumber.Length - 1 Then
                        tempCN = myROHeader.ComponentNumber.Substring(0, indexchar + 1)
                        ComponentNumberArrayList.Add(tempCN)
                    End If
                Next
                For indexC = 0 To ComponentNumberArrayList.Count - 1
                    If firstLoop Then
                        tempSqlString2 = tempSqlString2 & "MAC_ComponentNumber=@MAC_ComponentNumber" & indexC.ToString
                        firstLoop = False
                    Else
                        tempSqlString2 = tempSqlString2 & " OR MAC_ComponentNumber=@MAC_ComponentNumber" & indexC.ToString
                    End If
                Next
                ' The parenthesis opened in tempSqlString2 is closed here, so the ORed numbers
                ' stay grouped apart from the IsPart and IsDeleted conditions.
                tempSqlString = "SELECT MAC_ItemStamp, MAC_ComponentNumber FROM MAComponents WHERE MAC_IsPart='False' AND MAC_IsDeleted='False'" & tempSqlString2 & ") ORDER BY MAC_ComponentNumber ASC"
            End If


            tempSqlCommand = New SqlCommand(tempSqlString, tempConnection)
            ' For short numbers, the list of prefixes is empty, so the loop below adds nothing and
            ' this single unnumbered parameter is the only one.
            If myROHeader.ComponentNumber.Length <= 3 Then tempSqlCommand.Parameters.AddWithValue("@MAC_ComponentNumber", myROHeader.ComponentNumber)
            For indexC = 0 To ComponentNumberArrayList.Count - 1
                tempSqlCommand.Parameters.AddWithValue("@MAC_ComponentNumber" & indexC.ToString, ComponentNumberArrayList.Item(indexC).ToString)
            Next
            Try
                tempConnection.Open()
                Dim tempDatareader As SqlDataReader = tempSqlCommand.ExecuteReader()

                While tempDatareader.Read()
                    ' Rows missing either the stamp or the number are skipped, because both are
                    ' needed to build the key and to load the component.
                    If tempDatareader("MAC_ItemStamp") IsNot DBNull.Value And tempDatareader("MAC_ComponentNumber") IsNot DBNull.Value Then
                        ' The key is the component number padded with leading zeros to 50
                        ' characters by NumExtender, so shorter numbers get more zeros. Each
                        ' clsMAComponent is loaded with its own query using the vessel's
                        ' connection strings and DBLanguage.
                        myROHeader.ComponentsTree.Add(NumExtender(tempDatareader("MAC_ComponentNumber").ToString, 50), New clsMAComponent(tempDatareader("MAC_ItemStamp").ToString, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True))
                    End If

                End While

                tempDatareader.Close()
                tempConnection.Close()
            Catch ex As Exception
                ' Errors here are not shown. The tree text is built from whatever components were
                ' added before the failure, which may be none.
                tempConnection.Close()
            End Try

            ' The header's Language chooses the title column: "Polish" uses ComponentTitleUni,
            ' "English" uses ComponentTitleEng, and any other value leaves the text empty even
            ' though ComponentsTree was filled.
            Select Case myROHeader.Language
                Case "Polish"
                    For indexCT = 0 To myROHeader.ComponentsTree.Count - 1
                        tempComponentTree = tempComponentTree & myROHeader.ComponentsTree.ElementAt(indexCT).Value.ComponentNumber & " - " & myROHeader.ComponentsTree.ElementAt(indexCT).Value.ComponentTitleUni
                        ' Lines are joined with Chr(10) only between entries, so the text has no
                        ' trailing line feed. For example: "601 - title" then a line feed, then
                        ' "601.02 - title".
                        If indexCT < myROHeader.ComponentsTree.Count - 1 Then tempComponentTree = tempComponentTree & Chr(10)
                    Next
                Case "English"
                    For indexCT = 0 To myROHeader.ComponentsTree.Count - 1
                        tempComponentTree = tempComponentTree & myROHeader.ComponentsTree.ElementAt(indexCT).Value.ComponentNumber & " - " & myROHeader.ComponentsTree.ElementAt(indexCT).Value.ComponentTitleEng
                        If indexCT < myROHeader.ComponentsTree.Count - 1 Then tempComponentTree = tempComponentTree & Chr(10)
                    Next

            End Select

        End If

        Return tempComponentTree
    End Function
    ''' <summary>
    ''' Returns the highest ROI_Count among all item rows of the current order, with no deletion
    ''' filter. It returns 0 when there are no rows, when the maximum is NULL, when the connection
    ''' string is empty, or after an error, because a VB Function that ends without Return gives
    ''' Integer's default of 0.
    ''' </summary>
    Private Function funGetCountItemsInDatabase() As Integer
        If myROHeader.ConnectionString <> "" Then
            Dim connectionString As String = myROHeader.ConnectionString

            Dim relConnection As SqlConnection = New SqlConnection(connectionString)
            ' MAX over no rows still returns one row holding NULL. That NULL is handled below as
            ' 0.
            Dim relSqlString As String = "SELECT MAX(ROI_Count) as MaxROICount FROM ROItems WHERE ROI_RequisitionOrderNumber=@ROI_RequisitionOrderNumber"
            Dim relSqlCommand As SqlCommand = New SqlCommand(relSqlString, relConnection)
            relSqlCommand.Parameters.AddWithValue("@ROI_RequisitionOrderNumber", myROHeader.RequisitionOrderNumber)
            Try
                relConnection.Open()
                Dim relDataReader As SqlDataReader = relSqlCommand.ExecuteReader()
                If relDataReader.Read() Then
                    If relDataReader("MaxROICount") Is DBNull.Value Then
                        Return 0
                    Else
                        ' CInt converts the MAX value. The reader is not closed explicitly;
                        ' closing the connection in Finally also ends it.
                        Return CInt(relDataReader("MaxROICount"))
                    End If
                Else
                    Return 0
                End If
            Catch ex As Exception
                ' After the message, the function falls through to its end and returns 0.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Finally runs even after the Return statements above, so the connection is closed
                ' on every path through the Try.
                relConnection.Close()
            End Try
        End If
    End Function
    ''' <summary>
    ''' Builds a multi-line address card from one address record, using myROHeader.ConnectionString
    ''' to load it. The result is empty when the record has no VOYAddressNumber, which covers an
    ''' empty or unknown stamp as far as clsMAAddress leaves that field empty.
    ''' </summary>
    Private Function funGetAddressCard(ByVal AddressItemStamp As String) As String
        Dim relMAAddress As New clsMAAddress(AddressItemStamp, myROHeader.ConnectionString, False)
        Dim strAddressCard As String = ""
        ' The VOYAddressNumber decides whether any card is built. The other fields are only added
        ' when they are non-empty.
        If Not relMAAddress.VOYAddressNumber = "" Then
            With relMAAddress
                ' For example, number "12" and title "Title" start the card as "(12) Title"
                ' followed by two line feeds. The address line and country follow, each on its own
                ' line.
                strAddressCard = "(" & .VOYAddressNumber & ") " & .AddressTitle & Chr(10) & Chr(10)
                If Not .AddressLine = "" Then strAddressCard = strAddressCard & .AddressLine & Chr(10)
                If Not .AddressCountry = "" Then strAddressCard = strAddressCard & .AddressCountry & Chr(10)
                ' The contact block is separated from the address by a blank line. Each contact
                ' field is added only if present, with a label such as "Phone: " in front and a
                ' line feed after.
                If Not .ContactPerson = "" Then strAddressCard = strAddressCard & Chr(10) & "Contact person: " & .ContactPerson & Chr(10)
                If Not .ContactPhone = "" Then strAddressCard = strAddressCard & "Phone: " & .ContactPhone & Chr(10)
                If Not .ContactMobile = "" Then strAddressCard = strAddressCard & "Mobile: " & .ContactMobile & Chr(10)
                If Not .ContactFax = "" Then strAddressCard = strAddressCard & "Fax: " & .ContactFax & Chr(10)
                If Not .ContactEmail = "" Then strAddressCard = strAddressCard & "E-mail: " & .ContactEmail & Chr(10)
            End With
        End If

        Return strAddressCard
    End Function
    ''' <summary>
    ''' Returns the remarks of the component identified by the stamp as plain text. Remarks stored
    ''' as RTF are converted through a RichTextBox, and any other text is returned unchanged.
    ''' </summary>
    Private Function funGetTechnicalDescriptionCard(ByVal TechnicalDescriptionComponentItemStamp As String) As String
        Dim TechnicalDescriptionCardString As String = ""
        ' An empty stamp returns at once, before any component is loaded or control is created.
        If TechnicalDescriptionComponentItemStamp = "" Then Return ""
        ' Mixes two sources for its settings: the connection strings come from the current header,
        ' while the language comes from Vessel.
        Dim TempComponent As New clsMAComponent(TechnicalDescriptionComponentItemStamp, myROHeader.ConnectionString, myROHeader.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, False, True)
        Dim tempRichTextBox As New Windows.Forms.RichTextBox
        If TempComponent.Remarks.Length = 0 Then
            TechnicalDescriptionCardString = ""
        Else
            ' Text starting with "{\rtf" is treated as RTF. AndAlso stops Substring from being
            ' called on remarks shorter than five characters.
            If TempComponent.Remarks.Length >= 5 AndAlso TempComponent.Remarks.Substring(0, 5) = "{\rtf" Then
                ' Setting Rtf parses the markup, and Text then gives the visible characters only,
                ' with the formatting removed.
                tempRichTextBox.Rtf = TempComponent.Remarks
                TechnicalDescriptionCardString = tempRichTextBox.Text
            Else
                TechnicalDescriptionCardString = TempComponent.Remarks
            End If
        End If
        ' The temporary control is created on every call that gets this far and is disposed here
        ' whichever branch ran.
        tempRichTextBox.Dispose()
        Return TechnicalDescriptionCardString
    End Function



    ''' <summary>
    ''' Pads a number string with leading zeros to Lenght characters, so that keys of different
    ''' lengths line up. A string that is already Lenght characters or longer comes back unchanged,
    ''' because PadLeft never cuts text.
    ''' </summary>
    Public Function NumExtender(ByVal strNumber As String, ByVal Lenght As Integer) As String

        Dim tempNumber As Integer
        Dim tempStrNumber As String

        Try
            ' A string that cannot be converted makes CInt throw, and the Catch then pads the
            ' original text.
            tempNumber = CInt(strNumber)
            ' The integer form is used only when it has the same length as the input. For example,
            ' "42" gives "42" padded to Lenght, while "007" becomes 7, whose length differs, so
            ' "007" itself is padded.
            If tempNumber.ToString.Length = strNumber.Length Then
                If tempNumber.ToString.Length = Lenght Then
                    tempStrNumber = tempNumber.ToString
                ElseIf tempNumber.ToString.Length = Lenght Then
                    tempStrNumber = tempNumber.ToString
                Else
                    tempStrNumber = tempNumber.ToString.PadLeft(Lenght, "0")
                End If
            Else
                ' Inputs such as "601.02" end up here or in the Catch, depending on whether CInt
                ' can convert them. Either way the original text, dots included, is what gets
                ' padded.
                If strNumber.Length = Lenght Then
                    tempStrNumber = strNumber
                ElseIf strNumber.Length = Lenght Then
                    tempStrNumber = strNumber
                Else
                    tempStrNumber = strNumber.PadLeft(Lenght, "0")
                End If
            End If
        Catch ex As Exception
            tempStrNumber = strNumber.PadLeft(Lenght, "0")
        End Try

        Return tempStrNumber
    End Function

#Region " IDisposable Support "
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The list owns no unmanaged resources of its own. Disposing it neither clears nor
        ' disposes the headers it holds.
        If Not Me.disposedValue Then
            If disposing Then

            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Dispose(True) has already run, so the finalizer call for this object is skipped.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
