' Loads, numbers, saves and tracks the state of one requisition order header in a SQL database,
' showing errors in message boxes. Every constructor first runs procSetDefaults, which needs the
' vessel for both connection strings and the language. Loading goes through procLoad, which fills
' the fields and then, if asked, the item list, the component tree and the address cards.
' UpdateNew, UpdateEdit and funUpdateColumns each check the row by ItemStamp on an open
' connection, add the same full parameter set and write an export log entry; UpdateNew and
' UpdateEdit then store the items. The state methods change the fields in memory first, because
' the database write reads its values from those fields.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' One requisition order: a row of ROHeaders with its items (ROItems, by order number), its
''' component tree and its addresses. Twin of clsWOWorkOrderHeader for work orders; the export
''' side is _clsExRORequisitionOrderHeader and the bindable list clsRORequisitionOrderHeaderList.
''' OrderStatus is "Active", "Filed" or "Canceled"; SendingStatus "Not sent", "Sent" or "Sent
''' fixed"; ReceivingStatus "Not received", "Partly received" or "Completed".
''' </summary>
Public Class clsRORequisitionOrderHeader
    Implements IDisposable

#Region "Properties"
    ''' <summary>
    ''' A fresh Guid string from procSetDefaults, replaced by the stored stamp when a row is loaded.
    ''' Every write and existence check finds the row by this value.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' A soft-delete flag: UpdateDelete only sets it and writes that column, and the row stays in
    ''' ROHeaders.
    ''' </summary>
    Public Property IsDeleted As Boolean
    ''' <summary>
    ''' True until the header is stored by UpdateNew.
    ''' </summary>
    Public Property IsNew As Boolean
    Public Property IsUrgent As Boolean
    Public Property IsReaded As Boolean
    Public Property IsReadedTechnicalManager As Boolean
    Public Property IsApproved As Boolean
    Public Property IsConsumablesOrder As Boolean
    ''' <summary>
    ''' The running number inside RequisitionOrderNumber, shown with four digits.
    ''' funSetRequisitionOrderCount fills it.
    ''' </summary>
    Public Property Count As Integer
    ''' <summary>
    ''' Highest ROI_Count among the order's items; a new item is numbered one above it.
    ''' </summary>
    Public Property CountItemsInDatabase As Integer
    Public Property Language As String
    Public Property RequisitionOrderNumber As String
    Public Property RequisitionOrderTitle As String
    Public Property GeneralDepartment As String
    Public Property ComponentNumber As String
    Public Property ComponentTree As String
    ''' <summary>
    ''' Stored in the ROH_MachineryDescription column, not in a column named after the property.
    ''' </summary>
    Public Property TechnicalDescriptionCard As String
    ''' <summary>
    ''' The misspelt signature property names follow the column names, which end in "Singature".
    ''' </summary>
    Public Property CreatedBySingature As String
    Public Property OrderedBySignature As String
    Public Property ApprovedBySignature As String
    Public Property ReadedByTechnicalManagerSingature As String
    ''' <summary>
    ''' The dates default to today, and funDate also turns a NULL column into today, so none of them
    ''' is ever empty.
    ''' </summary>
    Public Property DateIssue As Date
    Public Property DateOrder As Date
    Public Property DateDelivery As Date
    Public Property DateSending As Date
    Public Property DateReceiving As Date
    Public Property VendorItemStamp As String
    Public Property DeliveryPlaceItemStamp As String
    Public Property DeliveryConditions As String
    Public Property AgentItemStamp As String
    Public Property TechnicalManagerItemStamp As String
    Public Property InvoicingAddressItemStamp As String
    Public Property Remarks As String
    ''' <summary>
    ''' SetOrderStatus recomputes it from the items unless a status is forced or the order is
    ''' canceled.
    ''' </summary>
    Public Property OrderStatus As String
    Public Property SendingStatus As String
    Public Property ReceivingStatus As String
    Public Property TechnicalDescriptionComponentItemStamp As String
    Public Property ManufacturerComponentItemStamp As String
    Public Property IsMonit As Boolean
    Public Property DateMonit As Date
    Public Property MonitBySignature As String
    ''' <summary>
    ''' The cards are text built by RefreshCards from the address objects. Of all of them, only
    ''' TechnicalDescriptionCard is written back.
    ''' </summary>
    Public Property ManufacturerCard As String
    Public Property VendorCard As String
    Public Property DeliveryPlaceCard As String
    Public Property AgentCard As String
    Public Property TechnicalManagerCard As String
    Public Property InvoicingAddressCard As String
    ''' <summary>
    ''' Copied from the vessel in procSetDefaults. When empty, the database methods return at once:
    ''' loads do nothing, UpdateNew, UpdateEdit and funUpdateColumns return -4, the tree is "", and
    ''' counts are 0 or 1.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Used for the department letter lookup and handed on to the item list and the component
    ''' objects.
    ''' </summary>
    Public Property VesselsConnectionString As String
#End Region

#Region "Objects"
    ''' <summary>
    ''' Must be set before procSetDefaults runs, because procSetDefaults reads its connection
    ''' strings and database language at once.
    ''' </summary>
    Public Vessel As clsVessel
    ''' <summary>
    ''' The six address objects are replaced whole by RefreshCards. The item-stamp constructor does
    ''' this only when UploadAddressesData is True, and the number constructors when their Boolean
    ''' is True. Otherwise only TechnicalManager is rebuilt.
    ''' </summary>
    Public Manufacturer As clsMAAddress
    Public VendorAddress As clsMAAddress
    Public DeliveryPlace As clsMAAddress
    Public Agent As clsMAAddress
    Public TechnicalManager As clsMAAddress
    Public InvoicingAddress As clsMAAddress
    ''' <summary>
    ''' The status, sending and cancel methods all walk this list. procLoad replaces it with a list
    ''' read by the order number.
    ''' </summary>
    Public RequisitionOrderItems As New clsRORequisitionOrderItemList
    ''' <summary>
    ''' The component and its ancestors, keyed by the component number padded to 50 characters.
    ''' </summary>
    Public ComponentsTree As New SortedList(Of String, clsMAComponent)
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Blank header for the vessel, filled field by field by clsRORequisitionOrderHeaderList.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel)
        ' Vessel is assigned first because procSetDefaults dereferences it.
        Vessel = relVessel
        procSetDefaults()
    End Sub

    ''' <summary>
    ''' New order for a component ("Consumables" for a consumables order), numbered at once from
    ''' the user's department. It is stored by UpdateNew.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, NumberComponent As String, OrderLanguage As String, Optional IsFromExport As Boolean = False)
        ' Vessel and defaults come first, then the fields that the later calls read.
        Vessel = relVessel
        procSetDefaults()
        ' Language is set before the tree is built, because funGetComponentTree picks the title
        ' language from it.
        _Language = OrderLanguage
        _ComponentNumber = NumberComponent
        _IsConsumablesOrder = (NumberComponent = "Consumables")
        _CreatedBySingature = frmZALVINIA.ZALVINIA.User.UserSignature
        ' Only a ship system takes the user's department. Elsewhere GeneralDepartment stays "",
        ' and the letter is looked up for an empty title.
        If frmZALVINIA.ZALVINIA.DBSystem = "Ship" Then _GeneralDepartment = frmZALVINIA.ZALVINIA.User.Department
        ' ComponentNumber must already be set. For "Consumables" the tree is just that word.
        _ComponentTree = funGetComponentTree()
        ' RemainCount False takes the next free count, so a new order gets MAX(ROH_Count) + 1 at
        ' once.
        SetRequisitionOrderNumber(_GeneralDepartment, False)
        ' Builds the address objects and cards from the empty default stamps.
        RefreshCards()
    End Sub

    ''' <summary>
    ''' Loads the order with this ItemStamp. If no row matches, the object stays a new order under
    ''' that stamp.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, relRequisitionOrderItemStamp As String, Optional UploadAddressesData As Boolean = True, Optional IsFromExport As Boolean = False)
        Vessel = relVessel
        procSetDefaults()
        ' With an empty stamp nothing is loaded and the Guid from procSetDefaults remains.
        If relRequisitionOrderItemStamp <> "" Then
            ' The stamp is set before loading, so an unmatched stamp still leaves the object keyed
            ' to it, as a new order.
            _ItemStamp = relRequisitionOrderItemStamp
            procLoad("ROH_ItemStamp", relRequisitionOrderItemStamp, UploadAddressesData)
        End If
    End Sub

    ''' <summary>
    ''' Loads the order with this number.
    ''' </summary>
    Public Sub New(relRequisitionOrderNumber As String, ByRef relVessel As clsVessel, Optional UploadAddressesData As Boolean = True, Optional IsFromExport As Boolean = False)
        ' This overload and the next differ only in where the number and the Boolean stand. Both
        ' end in LoadByNumber.
        Vessel = relVessel
        procSetDefaults()
        LoadByNumber(relRequisitionOrderNumber, UploadAddressesData)
    End Sub

    ''' <summary>
    ''' Loads the order with this number; UploadAddressesDataTechnicalManager chooses whether
    ''' items, tree and addresses are loaded as well.
    ''' </summary>
    Public Sub New(relRequisitionOrderNumber As String, UploadAddressesDataTechnicalManager As Boolean, ByRef relVessel As clsVessel, Optional IsFromExport As Boolean = False)
        Vessel = relVessel
        procSetDefaults()
        LoadByNumber(relRequisitionOrderNumber, UploadAddressesDataTechnicalManager)
    End Sub

    ''' <summary>
    ''' Can also be called on an existing object. procLoad overwrites fields only when a row is
    ''' found, and an empty number does nothing.
    ''' </summary>
    Public Sub LoadByNumber(relRequisitionOrderNumber As String, Optional UploadAddressesData As Boolean = True)
        If relRequisitionOrderNumber <> "" Then procLoad("ROH_RequisitionOrderNumber", relRequisitionOrderNumber, UploadAddressesData)
    End Sub

    Private Sub procSetDefaults()
        ' A new order keeps this Guid as its stamp. A successful load replaces it.
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = Vessel.DatabaseConnectionString
        _VesselsConnectionString = Vessel.VesselsConnectionString
        _IsDeleted = False
        _IsNew = True
        _IsUrgent = False
        _IsReaded = False
        _IsReadedTechnicalManager = False
        _IsApproved = False
        _IsConsumablesOrder = False
        _Count = 0
        _CountItemsInDatabase = 0
        ' The order's language starts as the vessel database language, and procLoad overwrites it
        ' from the row.
        _Language = Vessel.VesselStatus.DBLanguage
        _RequisitionOrderNumber = ""
        _RequisitionOrderTitle = ""
        _GeneralDepartment = ""
        _ComponentNumber = ""
        _ComponentTree = ""
        _TechnicalDescriptionCard = ""
        _CreatedBySingature = ""
        _OrderedBySignature = ""
        _ApprovedBySignature = ""
        _ReadedByTechnicalManagerSingature = ""
        _DateIssue = Date.Today
        _DateOrder = Date.Today
        _DateDelivery = Date.Today
        _DateSending = Date.Today
        _DateReceiving = Date.Today
        _VendorItemStamp = ""
        _DeliveryPlaceItemStamp = ""
        _DeliveryConditions = ""
        _AgentItemStamp = ""
        _TechnicalManagerItemStamp = ""
        _InvoicingAddressItemStamp = ""
        _Remarks = ""
        ' A new order starts "Active", "Not sent" and "Not received", the first value of each
        ' status list.
        _OrderStatus = "Active"
        _SendingStatus = "Not sent"
        _ReceivingStatus = "Not received"
        _TechnicalDescriptionComponentItemStamp = ""
        _ManufacturerComponentItemStamp = ""
        _IsMonit = False
        _DateMonit = Date.Today
        _MonitBySignature = ""
        _ManufacturerCard = ""
        _VendorCard = ""
        _DeliveryPlaceCard = ""
        _AgentCard = ""
        _TechnicalManagerCard = ""
        _InvoicingAddressCard = ""
        ' Address objects are created without stamps so the fields are never Nothing before
        ' RefreshCards or procLoad runs.
        Manufacturer = New clsMAAddress(_ConnectionString, False)
        VendorAddress = New clsMAAddress(_ConnectionString, False)
        DeliveryPlace = New clsMAAddress(_ConnectionString, False)
        Agent = New clsMAAddress(_ConnectionString, False)
        TechnicalManager = New clsMAAddress(_ConnectionString, False)
        InvoicingAddress = New clsMAAddress(_ConnectionString, False)
    End Sub

    ''' <summary>
    ''' Reads the first row where KeyColumn equals KeyValue. With UploadAddressesData the items,
    ''' the component tree and the address objects and cards are loaded too.
    ''' </summary>
    Private Sub procLoad(KeyColumn As String, KeyValue As String, UploadAddressesData As Boolean)
        ' Without a connection string the object simply stays a new order with defaults.
        If _ConnectionString = "" Then Exit Sub
        Dim connection As New SqlConnection(_ConnectionString)
        ' The column name is placed in the SQL text and only the value is a parameter. The callers
        ' in this class pass ROH_ItemStamp or ROH_RequisitionOrderNumber.
        Dim command As New SqlCommand("SELECT * FROM ROHeaders WHERE " & KeyColumn & "=@KeyValue", connection)
        command.Parameters.AddWithValue("@KeyValue", KeyValue)
        Dim found As Boolean = False
        Try
            connection.Open()
            Dim reader As SqlDataReader = command.ExecuteReader
            ' Only the first row returned is read. With no ORDER BY, if several rows share a
            ' number, which one is read depends on the database.
            If reader.Read Then
                found = True
                _ItemStamp = reader("ROH_ItemStamp").ToString
                _IsDeleted = funBool(reader("ROH_IsDeleted"))
                _IsUrgent = funBool(reader("ROH_IsUrgent"))
                _IsReaded = funBool(reader("ROH_IsReaded"))
                _IsReadedTechnicalManager = funBool(reader("ROH_IsReadedTechnicalManager"))
                _IsApproved = funBool(reader("ROH_IsApproved"))
                ' A NULL count becomes 0. SetRequisitionOrderNumber later treats 0 as having no
                ' count yet.
                _Count = If(reader("ROH_Count") Is DBNull.Value, 0, CInt(reader("ROH_Count")))
                _Language = reader("ROH_Language").ToString
                _RequisitionOrderNumber = reader("ROH_RequisitionOrderNumber").ToString
                _RequisitionOrderTitle = reader("ROH_RequisitionOrderTitle").ToString
                _GeneralDepartment = reader("ROH_GeneralDepartment").ToString
                _ComponentNumber = reader("ROH_ComponentNumber").ToString
                _TechnicalDescriptionCard = reader("ROH_MachineryDescription").ToString
                _CreatedBySingature = reader("ROH_CreatedBySingature").ToString
                _OrderedBySignature = reader("ROH_OrderedBySingature").ToString
                _ApprovedBySignature = reader("ROH_ApprovedBySingature").ToString
                _ReadedByTechnicalManagerSingature = reader("ROH_ReadedByTechnicalManagerSingature").ToString
                _DateIssue = funDate(reader("ROH_DateIssue"))
                _DateOrder = funDate(reader("ROH_DateOrder"))
                _DateDelivery = funDate(reader("ROH_DateDelivery"))
                _DateSending = funDate(reader("ROH_DateSending"))
                _DateReceiving = funDate(reader("ROH_DateReceiving"))
                _VendorItemStamp = reader("ROH_VendorItemStamp").ToString
                _DeliveryPlaceItemStamp = reader("ROH_DeliveryPlaceItemStamp").ToString
                _DeliveryConditions = reader("ROH_DeliveryConditions").ToString
                _AgentItemStamp = reader("ROH_AgentItemStamp").ToString
                _TechnicalManagerItemStamp = reader("ROH_TechnicalManagerItemStamp").ToString
                _InvoicingAddressItemStamp = reader("ROH_InvoicingAddressItemStamp").ToString
                _Remarks = reader("ROH_Remarks").ToString
                _OrderStatus = reader("ROH_OrderStatus").ToString
                _SendingStatus = reader("ROH_SendingStatus").ToString
                _ReceivingStatus = reader("ROH_ReceivingStatus").ToString
                _TechnicalDescriptionComponentItemStamp = reader("ROH_TechnicalDescriptionComponentItemStamp").ToString
                _ManufacturerComponentItemStamp = reader("ROH_ManufacturerComponentItemStamp").ToString
                _IsMonit = funBool(reader("ROH_IsMonit"))
                _DateMonit = funDate(reader("ROH_DateMonit"))
                _MonitBySignature = reader("ROH_MonitBySingature").ToString
            End If
            reader.Close()
            connection.Close()
        Catch ex As Exception
            connection.Close()
            XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeader_Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Everything after this point applies only to a loaded row, so an unmatched key keeps
        ' IsNew True.
        If Not found Then Exit Sub

        _IsNew = False
        _IsConsumablesOrder = (_ComponentNumber = "Consumables")
        ' Read even without UploadAddressesData, so OrderItem numbers new lines correctly after
        ' any load.
        _CountItemsInDatabase = funGetCountItemsInDatabase()
        ' Cleared even when the tree is not rebuilt, so no tree from an earlier load survives.
        ComponentsTree.Clear()
        If UploadAddressesData Then
            _ComponentTree = funGetComponentTree()
            ' Replaces the item list, so items held in memory before the load are dropped from
            ' this object.
            RequisitionOrderItems = New clsRORequisitionOrderItemList(_RequisitionOrderNumber, _ConnectionString, True, _VesselsConnectionString)
            RefreshCards()
        Else
            ' Without the full load only the technical manager address is read, which
            ' SetAsReadedTechnicalManager needs for its name check. The cards stay "".
            TechnicalManager = New clsMAAddress(_TechnicalManagerItemStamp, _ConnectionString, False)
        End If
    End Sub

    ''' <summary>
    ''' A NULL flag counts as False.
    ''' </summary>
    Private Function funBool(Value As Object) As Boolean
        If Value Is DBNull.Value Then Return False
        Return CBool(Value)
    End Function

    ''' <summary>
    ''' A NULL date becomes today, the same default procSetDefaults uses.
    ''' </summary>
    Private Function funDate(Value As Object) As Date
        If Value Is DBNull.Value Then Return Date.Today
        Return CDate(Value)
    End Function
#End Region

#Region "Cards and tree"
    ''' <summary>
    ''' Rebuilds the address objects and their text cards, and the technical description card,
    ''' from the stamps the order holds.
    ''' </summary>
    Public Sub RefreshCards()
        ' Each address is read again from its stamp, so a stamp changed in memory shows up only
        ' after this call.
        Manufacturer = New clsMAAddress(_ManufacturerComponentItemStamp, _ConnectionString, False)
        VendorAddress = New clsMAAddress(_VendorItemStamp, _ConnectionString, False)
        DeliveryPlace = New clsMAAddress(_DeliveryPlaceItemStamp, _ConnectionString, False)
        Agent = New clsMAAddress(_AgentItemStamp, _ConnectionString, False)
        TechnicalManager = New clsMAAddress(_TechnicalManagerItemStamp, _ConnectionString, False)
        InvoicingAddress = New clsMAAddress(_InvoicingAddressItemStamp, _ConnectionString, False)
        ' The cards are built after all the objects exist, each by the same formatter.
        _ManufacturerCard = funGetAddressCard(Manufacturer)
        _VendorCard = funGetAddressCard(VendorAddress)
        _DeliveryPlaceCard = funGetAddressCard(DeliveryPlace)
        _AgentCard = funGetAddressCard(Agent)
        _TechnicalManagerCard = funGetAddressCard(TechnicalManager)
        _InvoicingAddressCard = funGetAddressCard(InvoicingAddress)
        ' The technical description card is overwritten from the component, so a stored
        ' ROH_MachineryDescription is replaced whenever the cards are refreshed.
        _TechnicalDescriptionCard = funGetTechnicalDescriptionCard(_TechnicalDescriptionComponentItemStamp)
    End Sub

    ''' <summary>
    ''' "(number) title", a blank line, then the address lines and contacts that are filled in, as
    ''' clsRORequisitionOrderHeaderList builds them. An address without number gives "".
    ''' </summary>
    Private Function funGetAddressCard(Address As clsMAAddress) As String
        Dim strAddressCard As String = ""
        ' An address with no number gives an empty card, whatever else it holds.
        If Address.VOYAddressNumber <> "" Then
            With Address
                ' Chr(10) separates the lines. For example, number "12", title "T" and address
                ' line "L" give "(12) T", an empty line, then "L", each followed by a line feed.
                strAddressCard = "(" & .VOYAddressNumber & ") " & .AddressTitle & Chr(10) & Chr(10)
                If .AddressLine <> "" Then strAddressCard = strAddressCard & .AddressLine & Chr(10)
                If .AddressCountry <> "" Then strAddressCard = strAddressCard & .AddressCountry & Chr(10)
                ' The contact block opens with its own empty line, and each contact field present
                ' adds one labelled line.
                If .ContactPerson <> "" Then strAddressCard = strAddressCard & Chr(10) & "Contact person: " & .ContactPerson & Chr(10)
                If .ContactPhone <> "" Then strAddressCard = strAddressCard & "Phone: " & .ContactPhone & Chr(10)
                If .ContactMobile <> "" Then strAddressCard = strAddressCard & "Mobile: " & .ContactMobile & Chr(10)
                If .ContactFax <> "" Then strAddressCard = strAddressCard & "Fax: " & .ContactFax & Chr(10)
                If .ContactEmail <> "" Then strAddressCard = strAddressCard & "E-mail: " & .ContactEmail & Chr(10)
            End With
        End If
        Return strAddressCard
    End Function

    ''' <summary>
    ''' Plain text of the Remarks of the component describing the order, or "" without one.
    ''' </summary>
    Private Function funGetTechnicalDescriptionCard(ComponentItemStamp As String) As String
        ' No component stamp means no description.
        If ComponentItemStamp = "" Then Return ""
        Dim TempComponent As New clsMAComponent(ComponentItemStamp, _ConnectionString, _VesselsConnectionString, _Language, False, True)
        ' RTF is recognised only by its "{\rtf" prefix. The length test keeps Substring from
        ' failing on remarks shorter than five characters.
        If TempComponent.Remarks.Length >= 5 AndAlso TempComponent.Remarks.Substring(0, 5) = "{\rtf" Then
            ' A RichTextBox is used only to turn the RTF into plain text. Remarks that are not RTF
            ' are returned as stored.
            Dim tempRichTextBox As New Windows.Forms.RichTextBox
            tempRichTextBox.Rtf = TempComponent.Remarks
            Return tempRichTextBox.Text
        End If
        Return TempComponent.Remarks
    End Function

    ''' <summary>
    ''' Fills ComponentsTree with the component and each ancestor obtained by cutting its number at
    ''' every "." and returns one "number - title" line per entry in the order's language.
    ''' </summary>
    Private Function funGetComponentTree() As String
        ComponentsTree.Clear()
        ' No connection or no component gives an empty tree, and ComponentsTree stays empty.
        If _ConnectionString = "" Or _ComponentNumber = "" Then Return ""
        If _ComponentNumber = "Consumables" Then Return "Consumables"

        Dim ComponentNumbers As New ArrayList
        ' Every "." ends a prefix. For "1.2.3" the list becomes "1", "1.2" and then the full
        ' "1.2.3".
        For indexchar As Integer = 0 To _ComponentNumber.Length - 1
            If _ComponentNumber.Substring(indexchar, 1) = "." Then ComponentNumbers.Add(_ComponentNumber.Substring(0, indexchar))
        Next
        ComponentNumbers.Add(_ComponentNumber)

        Dim connection As New SqlConnection(_ConnectionString)
        Dim sqlQuery As String = "SELECT MAC_ItemStamp, MAC_ComponentNumber FROM MAComponents WHERE MAC_IsPart='False' AND MAC_IsDeleted='False' AND ("
        For indexC As Integer = 0 To ComponentNumbers.Count - 1
            ' One numbered parameter per prefix, joined by OR, so the query text has as many
            ' placeholders as there are prefixes.
            sqlQuery &= If(indexC = 0, "", " OR ") & "MAC_ComponentNumber=@MAC_ComponentNumber" & indexC.ToString
        Next
        sqlQuery &= ") ORDER BY MAC_ComponentNumber ASC"
        Dim command As New SqlCommand(sqlQuery, connection)
        For indexC As Integer = 0 To ComponentNumbers.Count - 1
            command.Parameters.AddWithValue("@MAC_ComponentNumber" & indexC.ToString, ComponentNumbers(indexC).ToString)
        Next
        Try
            connection.Open()
            Dim reader As SqlDataReader = command.ExecuteReader
            While reader.Read
                ' Rows with a NULL stamp or number are skipped.
                If reader("MAC_ItemStamp") IsNot DBNull.Value And reader("MAC_ComponentNumber") IsNot DBNull.Value Then
                    ' Left-padding to 50 characters puts a shorter number, which is an ancestor
                    ' here, before its descendants. "1" gets 49 zeros and "1.2" gets 47, so "1.2"
                    ' sorts after "1".
                    Dim TreeKey As String = reader("MAC_ComponentNumber").ToString.PadLeft(50, "0"c)
                    ' ContainsKey stops a duplicate component number from raising an exception.
                    ' The first row read wins.
                    If Not ComponentsTree.ContainsKey(TreeKey) Then ComponentsTree.Add(TreeKey, New clsMAComponent(reader("MAC_ItemStamp").ToString, _ConnectionString, _VesselsConnectionString, _Language, True, True))
                End If
            End While
            reader.Close()
            connection.Close()
        Catch ex As Exception
            ' Here errors are swallowed with no message, and the tree keeps whatever was read
            ' before the failure.
            connection.Close()
        End Try

        Dim tempComponentTree As String = ""
        For indexCT As Integer = 0 To ComponentsTree.Count - 1
            With ComponentsTree.ElementAt(indexCT).Value
                ' Polish orders use ComponentTitleUni and every other language uses
                ' ComponentTitleEng.
                tempComponentTree &= .ComponentNumber & " - " & If(_Language = "Polish", .ComponentTitleUni, .ComponentTitleEng)
            End With
            ' Lines are joined by Chr(10) with no trailing line feed, root first. For example: "1
            ' - A", line feed, "1.2 - B".
            If indexCT < ComponentsTree.Count - 1 Then tempComponentTree &= Chr(10)
        Next
        Return tempComponentTree
    End Function

    ''' <summary>
    ''' Highest ROI_Count among the order's items, deleted ones included; 0 without items.
    ''' </summary>
    Private Function funGetCountItemsInDatabase() As Integer
        ' Without a connection or an order number the count is 0, so the first line of a new order
        ' becomes 1.
        If _ConnectionString = "" Or _RequisitionOrderNumber = "" Then Return 0
        Dim connection As New SqlConnection(_ConnectionString)
        Dim command As New SqlCommand("SELECT MAX(ROI_Count) AS MaxROICount FROM ROItems WHERE ROI_RequisitionOrderNumber=@ROI_RequisitionOrderNumber", connection)
        command.Parameters.AddWithValue("@ROI_RequisitionOrderNumber", _RequisitionOrderNumber)
        Try
            connection.Open()
            Dim result As Object = command.ExecuteScalar
            connection.Close()
            ' MAX over no rows gives NULL, which becomes 0. Deleted items still count, so their
            ' line numbers are not reused.
            If result Is Nothing OrElse result Is DBNull.Value Then Return 0
            Return CInt(result)
        Catch ex As Exception
            connection.Close()
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return 0
    End Function
#End Region

#Region "Numbering"
    ''' <summary>
    ''' Number "RO-VesselNo-yy-count-letter": count is the order's count among this vessel's
    ''' orders of the current year, four digits, and letter the general department's letter, or
    ''' "-". RemainCount True keeps the current Count; False takes the next free one.
    ''' </summary>
    Public Sub SetRequisitionOrderNumber(relGeneralDepartment As String, RemainCount As Boolean)
        Dim strGroup As String = "-"
        ' Without a vessels connection the group part of the number stays "-".
        If _VesselsConnectionString <> "" Then
            Dim vConnection As New SqlConnection(_VesselsConnectionString)
            Dim commandGroup As New SqlCommand("SELECT MAG_GeneralDepartmentLeter FROM MAGeneralDepartments WHERE MAG_GeneralDepartmentTitle=@MAG_GeneralDepartmentTitle", vConnection)
            commandGroup.Parameters.AddWithValue("@MAG_GeneralDepartmentTitle", relGeneralDepartment)
            Try
                vConnection.Open()
                Dim letter As Object = commandGroup.ExecuteScalar
                ' The letter is used only when a matching department row has a non-empty value.
                ' Otherwise it stays "-".
                If letter IsNot Nothing AndAlso letter IsNot DBNull.Value AndAlso letter.ToString <> "" Then strGroup = letter.ToString
                vConnection.Close()
            Catch ex As Exception
                vConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        ' True with a count already set keeps the number stable. A count of 0 is always replaced.
        ' With False a stored order also counts its own row, so it moves past its old count.
        If RemainCount = False Or _Count = 0 Then _Count = funSetRequisitionOrderCount()
        ' Uses today's year, not DateIssue. For example, vessel "7", count 15 and letter "E" give
        ' "RO-7-yy-0015-E", with yy the last two digits of the year. A count above 9999 keeps all
        ' its digits, because PadLeft never truncates.
        _RequisitionOrderNumber = "RO-" & Vessel.VesselNo & "-" & Date.Today.Year.ToString.Substring(2, 2) & "-" & _Count.ToString.PadLeft(4, "0"c) & "-" & strGroup
    End Sub

    ''' <summary>
    ''' MAX(ROH_Count) + 1 over this vessel's orders of the current year, or 1.
    ''' </summary>
    Private Function funSetRequisitionOrderCount() As Integer
        If _ConnectionString = "" Then Return 1
        Dim connection As New SqlConnection(_ConnectionString)
        Dim command As New SqlCommand("SELECT MAX(ROH_Count) AS RequisitionOrderCount FROM ROHeaders WHERE ROH_RequisitionOrderNumber LIKE @ROH_RequisitionOrderNumberPart", connection)
        ' "%-VesselNo-yy-%" matches every order number of this vessel and year, deleted ones
        ' included, so a count is not given out twice.
        command.Parameters.AddWithValue("@ROH_RequisitionOrderNumberPart", "%-" & Vessel.VesselNo & "-" & Date.Today.Year.ToString.Substring(2, 2) & "-%")
        Try
            connection.Open()
            Dim result As Object = command.ExecuteScalar
            connection.Close()
            ' No order yet this year gives 1.
            If result Is Nothing OrElse result Is DBNull.Value Then Return 1
            Return CInt(result) + 1
        Catch ex As Exception
            connection.Close()
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' After an error the count falls back to 1.
        Return 1
    End Function
#End Region

#Region "Database"
    Private Sub procAddParameters(command As SqlCommand)
        With command.Parameters
            .AddWithValue("@ROH_ItemStamp", _ItemStamp)
            .AddWithValue("@ROH_IsDeleted", _IsDeleted)
            .AddWithValue("@ROH_IsUrgent", _IsUrgent)
            .AddWithValue("@ROH_IsReaded", _IsReaded)
            .AddWithValue("@ROH_IsReadedTechnicalManager", _IsReadedTechnicalManager)
            .AddWithValue("@ROH_Count", _Count)
            .AddWithValue("@ROH_Language", _Language)
            .AddWithValue("@ROH_RequisitionOrderNumber", _RequisitionOrderNumber)
            .AddWithValue("@ROH_RequisitionOrderTitle", _RequisitionOrderTitle)
            .AddWithValue("@ROH_GeneralDepartment", _GeneralDepartment)
            .AddWithValue("@ROH_ComponentNumber", _ComponentNumber)
            .AddWithValue("@ROH_MachineryDescription", _TechnicalDescriptionCard)
            .AddWithValue("@ROH_CreatedBySingature", _CreatedBySingature)
            .AddWithValue("@ROH_OrderedBySingature", _OrderedBySignature)
            .AddWithValue("@ROH_ReadedByTechnicalManagerSingature", _ReadedByTechnicalManagerSingature)
            .AddWithValue("@ROH_DateIssue", _DateIssue)
            .AddWithValue("@ROH_DateOrder", _DateOrder)
            .AddWithValue("@ROH_DateDelivery", _DateDelivery)
            .AddWithValue("@ROH_DateSending", _DateSending)
            .AddWithValue("@ROH_DateReceiving", _DateReceiving)
            .AddWithValue("@ROH_VendorItemStamp", _VendorItemStamp)
            .AddWithValue("@ROH_DeliveryPlaceItemStamp", _DeliveryPlaceItemStamp)
            .AddWithValue("@ROH_DeliveryConditions", _DeliveryConditions)
            .AddWithValue("@ROH_AgentItemStamp", _AgentItemStamp)
            .AddWithValue("@ROH_TechnicalManagerItemStamp", _TechnicalManagerItemStamp)
            .AddWithValue("@ROH_InvoicingAddressItemStamp", _InvoicingAddressItemStamp)
            .AddWithValue("@ROH_TechnicalDescriptionComponentItemStamp", _TechnicalDescriptionComponentItemStamp)
            .AddWithValue("@ROH_ManufacturerComponentItemStamp", _ManufacturerComponentItemStamp)
            .AddWithValue("@ROH_Remarks", _Remarks)
            .AddWithValue("@ROH_OrderStatus", _OrderStatus)
            .AddWithValue("@ROH_SendingStatus", _SendingStatus)
            .AddWithValue("@ROH_ReceivingStatus", _ReceivingStatus)
            .AddWithValue("@ROH_IsApproved", _IsApproved)
            .AddWithValue("@ROH_ApprovedBySingature", _ApprovedBySignature)
            .AddWithValue("@ROH_IsMonit", _IsMonit)
            .AddWithValue("@ROH_DateMonit", _DateMonit)
            .AddWithValue("@ROH_MonitBySingature", _MonitBySignature)
        End With
    End Sub

    ''' <summary>
    ''' Needs a connection the caller has opened. UpdateNew requires the row to be absent, while
    ''' UpdateEdit and funUpdateColumns require it to be present.
    ''' </summary>
    Private Function funRowExists(connection As SqlConnection) As Boolean
        Dim command As New SqlCommand("SELECT ROH_ItemStamp FROM ROHeaders WHERE ROH_ItemStamp=@ROH_ItemStamp", connection)
        command.Parameters.AddWithValue("@ROH_ItemStamp", _ItemStamp)
        Dim reader As SqlDataReader = command.ExecuteReader
        Dim exists As Boolean = reader.Read
        reader.Close()
        Return exists
    End Function

    ''' <summary>
    ''' Stores every item of the order under the order's number: new items are inserted, the
    ''' others updated. Returns the number of items that failed.
    ''' </summary>
    Private Function funUpdateItems(IsFromExport As Boolean, SyncFileName As String) As Integer
        ' Counts the items whose store call returns anything but 1.
        Dim failed As Integer = 0
        For Each OrderItem As clsRORequisitionOrderItem In RequisitionOrderItems
            ' The number is copied again because SetRequisitionOrderNumber may have changed it
            ' after the items were added.
            OrderItem.RequisitionOrderNumber = _RequisitionOrderNumber
            If OrderItem.IsNew Then
                If OrderItem.UpdateNew(IsFromExport, SyncFileName) <> 1 Then failed += 1
            Else
                If OrderItem.UpdateEdit(IsFromExport, SyncFileName) <> 1 Then failed += 1
            End If
        Next
        Return failed
    End Function

    ''' <summary>
    ''' Inserts the header and its items. Returns 1, -1 when the ItemStamp already exists, -4
    ''' without a connection string, and 0 after an error.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString = "" Then Return -4
        Dim connection As New SqlConnection(_ConnectionString)
        Try
            connection.Open()
            ' A stamp that is already stored gives -1 and inserts nothing.
            If funRowExists(connection) Then
                connection.Close()
                Return -1
            End If
            Dim command As New SqlCommand("INSERT INTO ROHeaders (ROH_ItemStamp, ROH_IsDeleted, ROH_IsUrgent, ROH_IsReaded, ROH_IsReadedTechnicalManager, ROH_Count, ROH_Language, ROH_RequisitionOrderNumber, ROH_RequisitionOrderTitle, ROH_GeneralDepartment, ROH_ComponentNumber, ROH_MachineryDescription, ROH_CreatedBySingature, ROH_OrderedBySingature, ROH_ReadedByTechnicalManagerSingature, ROH_DateIssue, ROH_DateOrder, ROH_DateDelivery, ROH_DateSending, ROH_DateReceiving, ROH_VendorItemStamp, ROH_DeliveryPlaceItemStamp, ROH_DeliveryConditions, ROH_AgentItemStamp, ROH_TechnicalManagerItemStamp, ROH_InvoicingAddressItemStamp, ROH_TechnicalDescriptionComponentItemStamp, ROH_ManufacturerComponentItemStamp, ROH_Remarks, ROH_OrderStatus, ROH_SendingStatus, ROH_ReceivingStatus, ROH_IsApproved, ROH_ApprovedBySingature, ROH_IsMonit, ROH_DateMonit, ROH_MonitBySingature) " &
                "VALUES (@ROH_ItemStamp, @ROH_IsDeleted, @ROH_IsUrgent, @ROH_IsReaded, @ROH_IsReadedTechnicalManager, @ROH_Count, @ROH_Language, @ROH_RequisitionOrderNumber, @ROH_RequisitionOrderTitle, @ROH_GeneralDepartment, @ROH_ComponentNumber, @ROH_MachineryDescription, @ROH_CreatedBySingature, @ROH_OrderedBySingature, @ROH_ReadedByTechnicalManagerSingature, @ROH_DateIssue, @ROH_DateOrder, @ROH_DateDelivery, @ROH_DateSending, @ROH_DateReceiving, @ROH_VendorItemStamp, @ROH_DeliveryPlaceItemStamp, @ROH_DeliveryConditions, @ROH_AgentItemStamp, @ROH_TechnicalManagerItemStamp, @ROH_InvoicingAddressItemStamp, @ROH_TechnicalDescriptionComponentItemStamp, @ROH_ManufacturerComponentItemStamp, @ROH_Remarks, @ROH_OrderStatus, @ROH_SendingStatus, @ROH_ReceivingStatus, @ROH_IsApproved, @ROH_ApprovedBySingature, @ROH_IsMonit, @ROH_DateMonit, @ROH_MonitBySingature)", connection)
            procAddParameters(command)
            ' ExecuteNonQuery gives the rows inserted, 1 for this single-row INSERT.
            Dim returnValue As Integer = command.ExecuteNonQuery
            connection.Close()
            ' Cleared right after the insert, so OrderItem and SetOrderStatus from now on write to
            ' the stored row.
            _IsNew = False

            ' "N" marks a new row in the export log for _clsExRORequisitionOrderHeader.
            ' IsFromExport and SyncFileName are passed through.
            Dim LogIt As New clsExportLogger("_clsExRORequisitionOrderHeader", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
            LogIt.UpdateNewEntry(IsFromExport)
            ' A "New" entry in the activity log, keyed by stamp, number and title.
            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Requisition order", _RequisitionOrderNumber, _RequisitionOrderTitle, "New", "", "", "", frmZALVINIA.ZALVINIA.DongleNumber, _ConnectionString)
            lLogItem.UpdateNew()

            ' The items are stored only after the header exists, each under the order's number.
            funUpdateItems(IsFromExport, SyncFileName)
            Return returnValue
        Catch ex As Exception
            connection.Close()
            XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeader_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Saves the header and its items. Returns 1, -2 when the ItemStamp is not stored, -4 without
    ''' a connection string, and 0 after an error.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString = "" Then Return -4
        Dim connection As New SqlConnection(_ConnectionString)
        Try
            connection.Open()
            ' An unstored header gives -2 and writes nothing.
            If Not funRowExists(connection) Then
                connection.Close()
                Return -2
            End If
            ' Every column but the stamp is rewritten from the in-memory fields.
            Dim command As New SqlCommand("UPDATE ROHeaders SET ROH_IsDeleted=@ROH_IsDeleted, ROH_IsUrgent=@ROH_IsUrgent, ROH_IsReaded=@ROH_IsReaded, ROH_IsReadedTechnicalManager=@ROH_IsReadedTechnicalManager, ROH_Count=@ROH_Count, ROH_Language=@ROH_Language, ROH_RequisitionOrderNumber=@ROH_RequisitionOrderNumber, ROH_RequisitionOrderTitle=@ROH_RequisitionOrderTitle, ROH_GeneralDepartment=@ROH_GeneralDepartment, ROH_ComponentNumber=@ROH_ComponentNumber, ROH_MachineryDescription=@ROH_MachineryDescription, ROH_CreatedBySingature=@ROH_CreatedBySingature, ROH_OrderedBySingature=@ROH_OrderedBySingature, ROH_ReadedByTechnicalManagerSingature=@ROH_ReadedByTechnicalManagerSingature, ROH_DateIssue=@ROH_DateIssue, ROH_DateOrder=@ROH_DateOrder, ROH_DateDelivery=@ROH_DateDelivery, ROH_DateSending=@ROH_DateSending, ROH_DateReceiving=@ROH_DateReceiving, ROH_VendorItemStamp=@ROH_VendorItemStamp, ROH_DeliveryPlaceItemStamp=@ROH_DeliveryPlaceItemStamp, ROH_DeliveryConditions=@ROH_DeliveryConditions, ROH_AgentItemStamp=@ROH_AgentItemStamp, ROH_TechnicalManagerItemStamp=@ROH_TechnicalManagerItemStamp, ROH_InvoicingAddressItemStamp=@ROH_InvoicingAddressItemStamp, ROH_TechnicalDescriptionComponentItemStamp=@ROH_TechnicalDescriptionComponentItemStamp, ROH_ManufacturerComponentItemStamp=@ROH_ManufacturerComponentItemStamp, ROH_Remarks=@ROH_Remarks, ROH_OrderStatus=@ROH_OrderStatus, ROH_SendingStatus=@ROH_SendingStatus, ROH_ReceivingStatus=@ROH_ReceivingStatus, ROH_IsApproved=@ROH_IsApproved, ROH_ApprovedBySingature=@ROH_ApprovedBySingature, ROH_IsMonit=@ROH_IsMonit, ROH_DateMonit=@ROH_DateMonit, ROH_MonitBySingature=@ROH_MonitBySingature WHERE ROH_ItemStamp=@ROH_ItemStamp", connection)
            procAddParameters(command)
            Dim returnValue As Integer = command.ExecuteNonQuery
            connection.Close()

            ' "E" marks an edit in the export log. Unlike UpdateNew, no activity log item is
            ' written here.
            Dim LogIt As New clsExportLogger("_clsExRORequisitionOrderHeader", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
            LogIt.UpdateNewEntry(IsFromExport)

            ' Items are stored as in UpdateNew: new ones inserted, the others updated.
            funUpdateItems(IsFromExport, SyncFileName)
            Return returnValue
        Catch ex As Exception
            connection.Close()
            XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeader_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Marks the header deleted. Returns 1, -3 when the ItemStamp is not stored, -4 without a
    ''' connection string, and 0 after an error.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' Set in memory first, because the write takes the value from procAddParameters. It stays
        ' True even when the write fails.
        _IsDeleted = True
        ' "D" marks a delete in the export log.
        Dim returnValue As Integer = funUpdateColumns("ROH_IsDeleted=@ROH_IsDeleted", "D", "", IsFromExport, SyncFileName)
        ' funUpdateColumns reports a missing row as -2, which is passed on as -3.
        If returnValue = -2 Then Return -3
        If returnValue = 1 Then
            Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Requisition order", _RequisitionOrderNumber, _RequisitionOrderTitle, "Delete", "", "", "", frmZALVINIA.ZALVINIA.DongleNumber, _ConnectionString)
            lLogItem.UpdateNew()
        End If
        Return returnValue
    End Function

    ''' <summary>
    ''' Writes only the given SET columns of the stored row. Returns rows affected, -2 when the
    ''' ItemStamp is not stored, -4 without a connection string, and 0 after an error.
    ''' </summary>
    Private Function funUpdateColumns(SetColumns As String, Operation As String, SupportData As String, Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' Callers pass a fixed SET list naming parameters from procAddParameters. The list is
        ' placed in the SQL text as given.
        If _ConnectionString = "" Then Return -4
        Dim connection As New SqlConnection(_ConnectionString)
        Try
            connection.Open()
            If Not funRowExists(connection) Then
                connection.Close()
                Return -2
            End If
            ' Only the listed columns change; the other stored values are left as they are.
            Dim command As New SqlCommand("UPDATE ROHeaders SET " & SetColumns & " WHERE ROH_ItemStamp=@ROH_ItemStamp", connection)
            procAddParameters(command)
            Dim returnValue As Integer = command.ExecuteNonQuery
            connection.Close()
            ' Operation and SupportData go to the export log unchanged, for example "E" with
            ' "Approved" or "Monit".
            Dim LogIt As New clsExportLogger("_clsExRORequisitionOrderHeader", _ItemStamp, Operation, frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, SupportData, SyncFileName, "")
            LogIt.UpdateNewEntry(IsFromExport)
            Return returnValue
        Catch ex As Exception
            connection.Close()
            XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderHeader", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return 0
    End Function
#End Region

#Region "Reading, approval and monit"
    ''' <summary>
    ''' Sets ROH_IsReaded when the running system may read this department: a ship reads orders of
    ''' other departments than Deck, Engine, Electrician and Hotel, the office reads those four.
    ''' Returns rows affected, -2 when not permitted, -3 when the stamp is missing, -4 without a
    ''' connection string.
    ''' </summary>
    Public Function SetAsReaded(DBSystem As String) As Integer
        ' A department counts as crew only for these four exact names. An empty department is not
        ' crew, so a ship may read it.
        Dim IsCrewDepartment As Boolean = (_GeneralDepartment = "Deck" Or _GeneralDepartment = "Engine" Or _GeneralDepartment = "Electrician" Or _GeneralDepartment = "Hotel")
        ' For example, an "Engine" order can be marked read on "Office" but gets -2 on "Ship". Any
        ' other DBSystem value reads nothing.
        Dim MayIRead As Boolean = (DBSystem = "Ship" And Not IsCrewDepartment) Or (DBSystem = "Office" And IsCrewDepartment)
        If Not MayIRead Then Return -2
        _IsReaded = True
        Dim returnValue As Integer = funUpdateColumns("ROH_IsReaded=@ROH_IsReaded", "E", "")
        ' -2 already means "not permitted", so funUpdateColumns' missing-row -2 is returned as -3.
        Return If(returnValue = -2, -3, returnValue)
    End Function

    ''' <summary>
    ''' Marks the order read by its technical manager, once only, when the name is the manager's
    ''' contact person. Returns rows affected, -3 when the stamp is missing, -4 without a
    ''' connection string, -5 when the name does not match, -6 when it is already marked.
    ''' </summary>
    Public Function SetAsReadedTechnicalManager(TechnicalManagerFirstName As String, TechnicalManagerLastName As String) As Integer
        ' Checked before the name, so a second reader gets -6 even with the right name.
        If _IsReadedTechnicalManager Then Return -6
        ' Both name orders are accepted. With first "F" and last "L", ContactPerson "F L" or "L F"
        ' matches. TechnicalManager must have been loaded by RefreshCards or the partial load.
        If Not (TechnicalManagerFirstName & " " & TechnicalManagerLastName = TechnicalManager.ContactPerson Or TechnicalManagerLastName & " " & TechnicalManagerFirstName = TechnicalManager.ContactPerson) Then Return -5
        _IsReadedTechnicalManager = True
        ' The signature is always stored first name first, whichever order matched.
        _ReadedByTechnicalManagerSingature = TechnicalManagerFirstName & " " & TechnicalManagerLastName
        Dim returnValue As Integer = funUpdateColumns("ROH_IsReadedTechnicalManager=@ROH_IsReadedTechnicalManager, ROH_ReadedByTechnicalManagerSingature=@ROH_ReadedByTechnicalManagerSingature", "E", "")
        If returnValue = 1 Then procLogChange("Readed by technical manager", _ReadedByTechnicalManagerSingature)
        Return If(returnValue = -2, -3, returnValue)
    End Function

    ''' <summary>
    ''' Sets the approval in memory, writes the two approval columns, and logs the approver on
    ''' success. Returns -3 when the stamp is not stored.
    ''' </summary>
    Public Function SetApproved(relApprovedBySignature As String) As Integer
        _IsApproved = True
        _ApprovedBySignature = relApprovedBySignature
        Dim returnValue As Integer = funUpdateColumns("ROH_IsApproved=@ROH_IsApproved, ROH_ApprovedBySingature=@ROH_ApprovedBySingature", "E", "Approved")
        If returnValue = 1 Then procLogChange("Approved by", relApprovedBySignature)
        Return If(returnValue = -2, -3, returnValue)
    End Function

    ''' <summary>
    ''' Clears the approval and its signature. The log records who canceled it.
    ''' </summary>
    Public Function SetNotApproved(NotApprovedBySignature As String) As Integer
        _IsApproved = False
        _ApprovedBySignature = ""
        Dim returnValue As Integer = funUpdateColumns("ROH_IsApproved=@ROH_IsApproved, ROH_ApprovedBySingature=@ROH_ApprovedBySingature", "E", "")
        If returnValue = 1 Then procLogChange("Cancel approval by", NotApprovedBySignature)
        Return If(returnValue = -2, -3, returnValue)
    End Function

    ''' <summary>
    ''' Stamps the monit with today's date and the signer, and writes these three columns.
    ''' </summary>
    Public Function SetMonit(relMonitBySignature As String) As Integer
        _IsMonit = True
        _DateMonit = Date.Today
        _MonitBySignature = relMonitBySignature
        Dim returnValue As Integer = funUpdateColumns("ROH_IsMonit=@ROH_IsMonit, ROH_DateMonit=@ROH_DateMonit, ROH_MonitBySingature=@ROH_MonitBySingature", "E", "Monit")
        If returnValue = 1 Then procLogChange("Monit sent by", relMonitBySignature)
        Return If(returnValue = -2, -3, returnValue)
    End Function

    ''' <summary>
    ''' The date is reset to today rather than cleared, and the signature is emptied.
    ''' </summary>
    Public Function SetNotMonit(NotMonitBySignature As String) As Integer
        _IsMonit = False
        _DateMonit = Date.Today
        _MonitBySignature = ""
        Dim returnValue As Integer = funUpdateColumns("ROH_IsMonit=@ROH_IsMonit, ROH_DateMonit=@ROH_DateMonit, ROH_MonitBySingature=@ROH_MonitBySingature", "E", "")
        If returnValue = 1 Then procLogChange("Cancel monit by", NotMonitBySignature)
        Return If(returnValue = -2, -3, returnValue)
    End Function

    ''' <summary>
    ''' Writes an "Edit" entry in the activity log with ChangeTitle and NewValue, at once and
    ''' independent of any header write.
    ''' </summary>
    Private Sub procLogChange(ChangeTitle As String, NewValue As String)
        Dim lLogItem As New clsMALogItemItem(_ItemStamp, "Requisition order", _RequisitionOrderNumber, _RequisitionOrderTitle, "Edit", ChangeTitle, "", NewValue, frmZALVINIA.ZALVINIA.DongleNumber, _ConnectionString)
        lLogItem.UpdateNew()
    End Sub
#End Region

#Region "Order state"
    ''' <summary>
    ''' Without ForceStatus the receiving status follows the items that are neither deleted nor
    ''' canceled: all completed gives "Completed" and files the order, some received gives "Partly
    ''' received", none "Not received". A canceled order stays canceled. A stored order whose
    ''' status changes is saved at once.
    ''' </summary>
    Public Sub SetOrderStatus(Optional ForceStatus As String = "")
        ' Both statuses are joined, for example "Active|Not received", so a change in either one
        ' triggers the save below.
        Dim OldStatus As String = _OrderStatus & "|" & _ReceivingStatus
        If ForceStatus <> "" Then
            ' A forced status replaces only OrderStatus. ReceivingStatus keeps its value.
            _OrderStatus = ForceStatus
        ElseIf _OrderStatus <> "Canceled" Then
            Dim ActiveItems As Integer = 0
            Dim CompletedItems As Integer = 0
            Dim ReceivedItems As Integer = 0
            Dim LastReceiving As Date = Date.MinValue
            For Each OrderItem As clsRORequisitionOrderItem In RequisitionOrderItems
                If OrderItem.IsDeleted Or OrderItem.IsCanceled Then Continue For
                ActiveItems += 1
                If OrderItem.OrderItemStatus = "Completed" Then CompletedItems += 1
                ' Completed items count as received too. For example, 3 active lines, 2
                ' "Completed" and 1 "Partly received", give ReceivedItems 3 and CompletedItems 2,
                ' so the result is "Partly received".
                If OrderItem.OrderItemStatus = "Completed" Or OrderItem.OrderItemStatus = "Partly received" Then ReceivedItems += 1
                ' Tracks the latest receiving date among lines that have a received quantity.
                If OrderItem.QuantityReceived > 0 AndAlso OrderItem.DateReceiving > LastReceiving Then LastReceiving = OrderItem.DateReceiving
            Next
            ' ActiveItems > 0 is needed because 0 = 0 would otherwise file an order with no active
            ' lines. Such an order becomes "Not received".
            If ActiveItems > 0 And CompletedItems = ActiveItems Then
                _ReceivingStatus = "Completed"
                _OrderStatus = "Filed"
                ' DateReceiving changes only when some line had a received quantity.
                If LastReceiving <> Date.MinValue Then _DateReceiving = LastReceiving
            ElseIf ReceivedItems > 0 Then
                _ReceivingStatus = "Partly received"
                _OrderStatus = "Active"
            Else
                _ReceivingStatus = "Not received"
                _OrderStatus = "Active"
            End If
        End If
        ' A new order is not written here; UpdateNew stores its status with the rest of the
        ' header.
        If Not _IsNew AndAlso OldStatus <> _OrderStatus & "|" & _ReceivingStatus Then
            ' DateReceiving is written alongside, so a date set when filing is stored too.
            funUpdateColumns("ROH_OrderStatus=@ROH_OrderStatus, ROH_ReceivingStatus=@ROH_ReceivingStatus, ROH_DateReceiving=@ROH_DateReceiving", "E", "")
        End If
    End Sub

    ''' <summary>
    ''' 1 when the order can be sent, 0 when it or one of its items is not stored yet, -1 when it
    ''' has no item that is neither deleted nor canceled.
    ''' </summary>
    Public Function CanBeSent() As Integer
        If _IsNew Then Return 0
        Dim ActiveItems As Integer = 0
        For Each OrderItem As clsRORequisitionOrderItem In RequisitionOrderItems
            ' One unstored item is enough to return 0, whatever the other items are.
            If OrderItem.IsNew Then Return 0
            If Not OrderItem.IsDeleted And Not OrderItem.IsCanceled Then ActiveItems += 1
        Next
        ' Deleted and canceled lines do not count, so an order with only such lines gives -1.
        If ActiveItems = 0 Then Return -1
        Return 1
    End Function

    ''' <summary>
    ''' Marks the order sent today by the signature given; SendBack returns it to "Not sent". Only
    ''' memory changes; the caller stores it with UpdateEdit.
    ''' </summary>
    Public Sub SendOrder(Optional relOrderedBySignature As String = "", Optional SendBack As Boolean = False)
        If SendBack Then
            _SendingStatus = "Not sent"
            ' The log entry is written at once, before the header itself is stored.
            procLogChange("Order sent back", "")
        Else
            _SendingStatus = "Sent"
            _DateSending = Date.Today
            ' Ordered-by becomes the sender's signature, which is "" when none is passed.
            _OrderedBySignature = relOrderedBySignature
            procLogChange("Order sent", relOrderedBySignature)
        End If
    End Sub

    ''' <summary>
    ''' An order can be canceled while it is active and none of its items has been received.
    ''' </summary>
    Public Function CanBeCanceled() As Boolean
        ' Filed and canceled orders cannot be canceled.
        If _OrderStatus <> "Active" Then Return False
        For Each OrderItem As clsRORequisitionOrderItem In RequisitionOrderItems
            ' Deleted and canceled lines are ignored, so a received quantity on them does not
            ' block the cancel.
            If Not OrderItem.IsDeleted And Not OrderItem.IsCanceled And OrderItem.QuantityReceived > 0 Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Cancels every item that can be canceled and the order itself, and stores them.
    ''' </summary>
    Public Function CancelRequisitionOrder() As Integer
        For Each OrderItem As clsRORequisitionOrderItem In RequisitionOrderItems
            ' Each item handles its own cancel. UpdateEdit below stores it through funUpdateItems.
            OrderItem.CancelOrderItem()
        Next
        ' Set before UpdateEdit, which writes the header's status from this field.
        _OrderStatus = "Canceled"
        ' An unstored order returns -2 here and nothing is written.
        Dim returnValue As Integer = UpdateEdit(False, "")
        If returnValue = 1 Then procLogChange("Order canceled", "")
        Return returnValue
    End Function
#End Region

#Region "Items"
    ''' <summary>
    ''' False when a line that is neither deleted nor canceled already orders the same number,
    ''' title and remarks.
    ''' </summary>
    Public Function CanAddOrderItem(relOrderItem As clsRORequisitionOrderItem) As Boolean
        For Each OrderItem As clsRORequisitionOrderItem In RequisitionOrderItems
            ' The item is compared by reference and skipped, so an item already in the list does
            ' not block itself. Deleted and canceled lines are ignored.
            If OrderItem Is relOrderItem OrElse OrderItem.IsDeleted OrElse OrderItem.IsCanceled Then Continue For
            ' All three of number, title and remarks must match. The same component with other
            ' remarks can still be added.
            If OrderItem.ComponentNumber = relOrderItem.ComponentNumber And OrderItem.ComponentTitle = relOrderItem.ComponentTitle And OrderItem.Remarks = relOrderItem.Remarks Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Adds the item as the next line of the order. A stored order stores the item at once; a new
    ''' order keeps it until UpdateNew. Returns 1 on success.
    ''' </summary>
    Public Function OrderItem(relOrderItem As clsRORequisitionOrderItem) As Integer
        relOrderItem.RequisitionOrderNumber = _RequisitionOrderNumber
        relOrderItem.Count = _CountItemsInDatabase + 1
        Dim returnValue As Integer = 1
        ' A new order only numbers the line. UpdateNew stores it later through funUpdateItems.
        If Not _IsNew Then returnValue = relOrderItem.UpdateNew(False, "")
        ' A failed store returns its code without adding the item or advancing the counter.
        If returnValue = 1 Then
            _CountItemsInDatabase += 1
            RequisitionOrderItems.Add(relOrderItem)
            ' Recomputes the statuses. A stored order whose status changes is written at once.
            SetOrderStatus()
        End If
        Return returnValue
    End Function

    ''' <summary>
    ''' Index in RequisitionOrderItems of a line still expecting delivery that orders the same
    ''' component and title as the item to be split into this order, or -1.
    ''' </summary>
    Public Function CanSplitItem(relOrderItem As clsRORequisitionOrderItem) As Integer
        For i As Integer = 0 To RequisitionOrderItems.Count - 1
            With RequisitionOrderItems(i)
                ' Only lines still expecting delivery qualify: not deleted, not canceled, not
                ' "Completed".
                If .IsDeleted Or .IsCanceled Or .OrderItemStatus = "Completed" Then Continue For
                ' Number, title and unit must all match, and the first match in list order is
                ' returned. Remarks are not compared here.
                If .ComponentNumber = relOrderItem.ComponentNumber And .ComponentTitle = relOrderItem.ComponentTitle And .UnitTitle = relOrderItem.UnitTitle Then Return i
            End With
        Next
        Return -1
    End Function
#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean

    ''' <summary>
    ''' Only records the call. The header holds nothing that it releases here.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs the dispose logic and stops the garbage collector from finalizing this object.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
