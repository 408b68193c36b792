' Builds bindable lists of component and part records from the MAComponents table of a SQL Server
' database. Each loading constructor chooses rows with its own filter: running-hour components,
' the parts of one owner, the whole table, the chain of ancestors, a subtree, or parts matched by
' a filter. Every row is copied column by column into a new clsMAComponent and appended. Depending
' on the flags, an item either gets zero counts and sub-objects built from connection strings
' alone, or calls its own count members and builds its sub-objects from the stamps it just read.
' On an error during the read, a loader closes its connection, shows a DevExpress message box and
' keeps the rows it already added. The functions after the constructors run their own queries or
' pad strings, and they neither read nor change the list.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' A bindable list of clsMAComponent rows from the MAComponents table. Each constructor runs one
''' query and fills the list with the rows it returns. Nothing in this class writes back to the
''' database.
''' </summary>
Public Class clsMAComponentList
    Inherits BindingList(Of clsMAComponent)
    Implements IDisposable

    ''' <summary>
    ''' Public and empty at the start. Only the subtree constructor fills it, so for a list built by
    ''' any other constructor it remains an empty string.
    ''' </summary>
    Public StringToReplace As String = ""
    ''' <summary>
    ''' Starts False and becomes True on the first Dispose call. A later call only sets it to True
    ''' again.
    ''' </summary>
    Private disposedValue As Boolean = False

    ''' <summary>
    ''' Runs no query and needs no connection string. It leaves an empty BindingList that callers
    ''' fill through the inherited Add or Insert.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Loads the running-hour components that have an owner code. Parts and deleted rows are left
    ''' out, and the rows are ordered by tree number. Sub-objects are built from connection strings
    ''' only, and the stock counts are left at 0.
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String, ByVal relVesselsConnectionString As String, ByVal Language As String)
        ' The query runs only when a connection string is supplied. With an empty one the
        ' constructor ends at once, leaving the list empty and showing no message.
        Dim ConStr As String = VesselConnectionString
        If ConStr <> "" Then
            '
            Dim SC As New SqlConnection(ConStr)
            ' The flags are compared with the text 'True' and 'False'. MAC_OwnerCodeNumber<>''
            ' also drops rows whose owner code is NULL, because in SQL a comparison with NULL is
            ' never true, so only rows with a real owner code come back.
            Dim sqlQuery As String = "SELECT * FROM MAComponents WHERE MAC_OwnerCodeNumber<>'' AND MAC_IsRunHours='True' AND MAC_IsPart='False' AND MAC_IsDeleted='False' ORDER BY MAC_ComponentTreeNumber"
            ' The query is fixed text with no parameters, so no caller value is placed in the SQL.
            Dim SqlCmd As New SqlCommand(sqlQuery, SC)
            '
            Try
                ' Opening inside the Try means an unreachable server or a bad connection string is
                ' reported through the same message box as a failure while reading rows.
                SC.Open()
                ' The reader moves forward once through the result, so items are appended in ORDER
                ' BY sequence and the list index follows tree-number order.
                Dim sdr As SqlDataReader = SqlCmd.ExecuteReader
                While sdr.Read
                    ' A row with a NULL MAC_ItemStamp is skipped. A NULL in any column converted
                    ' with CBool, CInt, CSng or CDate throws, and that exception is caught below.
                    If sdr.Item("MAC_ItemStamp") IsNot DBNull.Value Then
                        ' Each row gets its own new object, so no item shares state with another.
                        ' The fourth argument is True here and in the constructor that takes
                        ' UploadUnitOnly, and False in every other loader of this class.
                        Dim MACo As New clsMAComponent(VesselConnectionString, relVesselsConnectionString, Language, True)
                        With MACo
                            ' Text columns go through ToString, so a NULL becomes an empty string
                            ' instead of throwing. Only the Boolean, integer, single and date
                            ' conversions can stop the load.
                            .ItemStamp = sdr.Item("MAC_ItemStamp").ToString
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            ' CBool accepts a Boolean value or the text 'True' or 'False' from the
                            ' reader. Any other text, such as 'yes', throws InvalidCastException,
                            ' which ends the load in the Catch below.
                            .IsDeleted = CBool(sdr.Item("MAC_IsDeleted"))
                            .IsLocked = CBool(sdr.Item("MAC_IsLocked"))
                            .IsPart = CBool(sdr.Item("MAC_IsPart"))
                            .IsRunHours = CBool(sdr.Item("MAC_IsRunHours"))
                            .IsExpiryDate = CBool(sdr.Item("MAC_IsExpiryDate"))
                            .IsCriticalEquipment = CBool(sdr.Item("MAC_IsCriticalEquipment"))
                            .IsUsed = CBool(sdr.Item("MAC_IsUsed"))
                            .IsReportRequired = CBool(sdr.Item("MAC_IsReportRequired"))
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            .ComponentNumberOwner = sdr.Item("MAC_ComponentNumberOwner").ToString
                            .ComponentTreeNumber = sdr.Item("MAC_ComponentTreeNumber").ToString
                            ' GetIsSpareComponent is called only after ComponentNumber,
                            ' ComponentNumberOwner and ComponentTreeNumber are assigned. If it
                            ' reads any of them, it sees this row's values. Moving the call higher
                            ' would run it before those fields are filled.
                            .IsSpareComponent = .GetIsSpareComponent
                            ' HaveParts, IsFound and IsSearched get fixed starting values, not
                            ' column values. This loader never checks whether a component owns
                            ' parts, so HaveParts is False for every item here.
                            .HaveParts = False
                            .IsFound = True
                            .IsSearched = False
                            .ComponentNumberDefault = ""
                            ' Both title columns are copied whatever Language is. In this block
                            ' the Language argument reaches the item only through its constructor.
                            .ComponentTitleUni = sdr.Item("MAC_ComponentTitleUni").ToString
                            .ComponentTitleEng = sdr.Item("MAC_ComponentTitleEng").ToString
                            .DeviceTitle = sdr.Item("MAC_DeviceTitle").ToString
                            .Remarks = sdr.Item("MAC_Remarks").ToString
                            .OwnerCodeNumber = sdr.Item("MAC_OwnerCodeNumber").ToString
                            .CodeNumber = sdr.Item("MAC_CodeNumber").ToString
                            ' CInt throws OverflowException for a value outside the Integer range
                            ' and rounds a fractional value. An overflow goes to the Catch below
                            ' and stops the load at this row.
                            .RunHours = CInt(sdr.Item("MAC_RunHours"))
                            .Notes = sdr.Item("MAC_Notes").ToString
                            ' The unit and location stamps are stored here as text. In this loader
                            ' neither is used to look anything up.
                            .UnitItemStamp = sdr.Item("MAC_UnitItemStamp").ToString
                            .LocationItemStamp = sdr.Item("MAC_LocationItemStamp").ToString
                            ' MinInStock, MaxInStock and InStock come straight from the row. They
                            ' are separate from the three counts set to 0 further down.
                            .MinInStock = CInt(sdr.Item("MAC_MinInStock"))
                            .MaxInStock = CInt(sdr.Item("MAC_MaxInStock"))
                            .InStock = CInt(sdr.Item("MAC_InStock"))
                            .ExpiryDate = CDate(sdr.Item("MAC_ExpiryDate"))
                            .CatalogNumber = sdr.Item("MAC_CatalogNumber").ToString
                            ' CSng stores the price as a Single, which keeps about seven
                            ' significant digits, so a large or very precise price from the
                            ' database can come back rounded.
                            .CatalogPrice = CSng(sdr.Item("MAC_CatalogPrice"))
                            .CatalogPartDetails = sdr.Item("MAC_CatalogPartDetails").ToString
                            .ManufacturerItemStamp = sdr.Item("MAC_ManufacturerItemStamp").ToString
                            .DrawingItemStamp = sdr.Item("MAC_DrawingItemStamp").ToString
                            .Replaced = sdr.Item("MAC_Replaced").ToString
                            .ComponentType = sdr.Item("MAC_ComponentType").ToString
                            ' The three counts are set to 0 without calling the Get...Number
                            ' members that other loaders call. In this list they do not reflect
                            ' stock requests, orders or transfers.
                            .RequiredToStock = 0
                            .OrderedToStock = 0
                            .Transferred = 0
                            ' The sub-objects receive only connection strings, not the stamps read
                            ' above. The unit, location, manufacturer and drawing stamps stay
                            ' unchanged on the component.
                            .Unit = New clsMAUnit(.ConnectionString, .VesselsConnectionString)
                            .Location = New clsMALocation(.ConnectionString)
                            .Manufacturer = New clsMAAddress(.ConnectionString, True)
                            .DrawingDefault = New clsMADrawing(.ConnectionString)
                            .Drawings = New clsMADrawingList
                        End With
                        ' Add is the inherited BindingList method. Because it runs inside the
                        ' constructor, no outside handler can be attached to ListChanged yet, so
                        ' no bound control reacts to these additions.
                        Me.Add(MACo)
                    End If
                End While
                ' These two Close calls run only when every row was read without an error. The
                ' Catch closes the connection on its own.
                sdr.Close()
                SC.Close()
            Catch ex As Exception
                SC.Close()
                ' The error is shown and not thrown, so the caller gets no exception and keeps
                ' every row added before the failing one. A partial list can then look complete.
                XtraMessageBox.Show(ex.Message.ToString, "clsMAComponentsList", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Exit Sub has the same effect as falling through here, because nothing follows
                ' the Try in this constructor.
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads the non-deleted parts owned by ComponentNumber. UploadData chooses between loading
    ''' stock counts and sub-objects by their stamps, or leaving counts at 0 with placeholder
    ''' sub-objects.
    ''' </summary>
    Public Sub New(ByVal UploadData As Boolean, ByVal ComponentNumber As String, ByVal relVesselConnectionString As String, ByVal relVesselsConnectionString As String, ByVal Language As String)
        '
        Dim ConStr As String = relVesselConnectionString
        ' With an empty connection string no query runs and the list stays empty, whatever
        ' UploadData and ComponentNumber are.
        If ConStr <> "" Then
            '
            Dim SC As New SqlConnection(ConStr)
            ' Only rows whose owner number equals ComponentNumber exactly come back, so a part of
            ' '4.2.1' is not found when asking for '4.2'. Unlike the running-hour loader,
            ' MAC_IsRunHours and MAC_OwnerCodeNumber are not tested.
            Dim sqlQuery As String = "SELECT * FROM MAComponents WHERE MAC_ComponentNumberOwner=@MAC_ComponentNumberOwner AND MAC_IsPart='True' AND MAC_IsDeleted='False' ORDER BY MAC_ComponentTreeNumber"
            Dim SqlCmd As New SqlCommand(sqlQuery, SC)
            ' AddWithValue sends the String as an nvarchar parameter, so the owner number needs no
            ' quoting and any character in it is matched literally by the = test.
            SqlCmd.Parameters.AddWithValue("@MAC_ComponentNumberOwner", ComponentNumber)
            '
            Try
                ' Opening inside the Try sends a connection failure to the same message box as a
                ' read failure, instead of throwing it to the caller.
                SC.Open()
                Dim sdr As SqlDataReader = SqlCmd.ExecuteReader
                While sdr.Read
                    If sdr.Item("MAC_ItemStamp") IsNot DBNull.Value Then
                        ' The fourth argument is False here, unlike the running-hour loader and
                        ' the UploadUnitOnly loader.
                        Dim MACo As New clsMAComponent(relVesselConnectionString, relVesselsConnectionString, Language, False)
                        With MACo
                            .ItemStamp = sdr.Item("MAC_ItemStamp").ToString
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            .IsDeleted = CBool(sdr.Item("MAC_IsDeleted"))
                            .IsLocked = CBool(sdr.Item("MAC_IsLocked"))
                            .IsPart = CBool(sdr.Item("MAC_IsPart"))
                            .IsRunHours = CBool(sdr.Item("MAC_IsRunHours"))
                            .IsExpiryDate = CBool(sdr.Item("MAC_IsExpiryDate"))
                            .IsCriticalEquipment = CBool(sdr.Item("MAC_IsCriticalEquipment"))
                            .IsUsed = CBool(sdr.Item("MAC_IsUsed"))
                            .IsReportRequired = CBool(sdr.Item("MAC_IsReportRequired"))
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            .ComponentNumberOwner = sdr.Item("MAC_ComponentNumberOwner").ToString
                            .ComponentTreeNumber = sdr.Item("MAC_ComponentTreeNumber").ToString
                            .IsSpareComponent = .GetIsSpareComponent
                            .HaveParts = False
                            .IsFound = True
                            .IsSearched = False
                            .ComponentNumberDefault = ""
                            .ComponentTitleUni = sdr.Item("MAC_ComponentTitleUni").ToString
                            .ComponentTitleEng = sdr.Item("MAC_ComponentTitleEng").ToString
                            .DeviceTitle = sdr.Item("MAC_DeviceTitle").ToString
                            .Remarks = sdr.Item("MAC_Remarks").ToString
                            .OwnerCodeNumber = sdr.Item("MAC_OwnerCodeNumber").ToString
                            .CodeNumber = sdr.Item("MAC_CodeNumber").ToString
                            .RunHours = CInt(sdr.Item("MAC_RunHours"))
                            .Notes = sdr.Item("MAC_Notes").ToString
                            .UnitItemStamp = sdr.Item("MAC_UnitItemStamp").ToString
                            .LocationItemStamp = sdr.Item("MAC_LocationItemStamp").ToString
                            .MinInStock = CInt(sdr.Item("MAC_MinInStock"))
                            .MaxInStock = CInt(sdr.Item("MAC_MaxInStock"))
                            .InStock = CInt(sdr.Item("MAC_InStock"))
                            .ExpiryDate = CDate(sdr.Item("MAC_ExpiryDate"))
                            .CatalogNumber = sdr.Item("MAC_CatalogNumber").ToString
                            .CatalogPrice = CSng(sdr.Item("MAC_CatalogPrice"))
                            .CatalogPartDetails = sdr.Item("MAC_CatalogPartDetails").ToString
                            .ManufacturerItemStamp = sdr.Item("MAC_ManufacturerItemStamp").ToString
                            .DrawingItemStamp = sdr.Item("MAC_DrawingItemStamp").ToString
                            .Replaced = sdr.Item("MAC_Replaced").ToString
                            .ComponentType = sdr.Item("MAC_ComponentType").ToString
                            ' The flag is read once per row, but it is the same for every row, so
                            ' either all parts are loaded with counts and stamped sub-objects or
                            ' none are. With False, each part gets the same zero counts and empty
                            ' sub-objects as the running-hour loader.
                            If UploadData Then
                                .RequiredToStock = .GetRequiredToStockNumber
                                .OrderedToStock = .GetOrderedToStockNumber
                                .Transferred = .GetTransfersStockNumber
                                ' The unit is the only stamped sub-object that also receives the
                                ' vessels connection string. Every stamped build in this class
                                ' passes False as its last argument.
                                .Unit = New clsMAUnit(.UnitItemStamp, .ConnectionString, .VesselsConnectionString, False)
                                .Location = New clsMALocation(.LocationItemStamp, .ConnectionString, False)
                                .Manufacturer = New clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)
                                ' DrawingDefault receives the drawing's own stamp and also the
                                ' component's ItemStamp. ItemStamp must already be set, which the
                                ' first assignment in this block ensures.
                                .DrawingDefault = New clsMADrawing(.DrawingItemStamp, .ItemStamp, .ConnectionString, False)
                                ' The drawing list is built from the component's ItemStamp and not
                                ' from DrawingItemStamp. It relies on ItemStamp being assigned at
                                ' the top of this block.
                                .Drawings = New clsMADrawingList(.ItemStamp, .ConnectionString)
                            Else
                                .RequiredToStock = 0
                                .OrderedToStock = 0
                                .Transferred = 0
                                .Unit = New clsMAUnit(.ConnectionString, .VesselsConnectionString)
                                .Location = New clsMALocation(.ConnectionString)
                                ' Among the placeholders, only the manufacturer takes a Boolean,
                                ' and it is True. The other placeholders take only connection
                                ' strings.
                                .Manufacturer = New clsMAAddress(.ConnectionString, True)
                                .DrawingDefault = New clsMADrawing(.ConnectionString)
                                .Drawings = New clsMADrawingList
                            End If
                        End With
                        Me.Add(MACo)
                    End If
                End While
                sdr.Close()
                SC.Close()
            Catch ex As Exception
                ' The reader is not closed on this path. Closing the connection is the only
                ' cleanup, and the rows added so far remain in the list.
                SC.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsMAComponentsList", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If
        '
    End Sub

    ''' <summary>
    ''' Loads the same parts as the previous constructor, but the stock counts are always 0. With
    ''' UploadUnitOnly, only the unit is loaded by its stamp. Otherwise unit, location, manufacturer
    ''' and drawings are all loaded.
    ''' </summary>
    Public Sub New(ByVal UploadData As Boolean, ByVal UploadUnitOnly As Boolean, ByVal ComponentNumber As String, ByVal VesselConnectionString As String, ByVal relVesselsConnectionString As String, ByVal Language As String)
        ' As in the other loaders, an empty connection string means no query and an empty list.
        Dim ConStr As String = VesselConnectionString
        If ConStr <> "" Then
            '
            Dim SC As New SqlConnection(ConStr)
            ' The filter is identical to the previous constructor, so for the same owner both
            ' return the same rows in the same order. They differ only in what each item loads
            ' afterwards.
            Dim sqlQuery As String = "SELECT * FROM MAComponents WHERE MAC_ComponentNumberOwner=@MAC_ComponentNumberOwner AND MAC_IsPart='True' AND MAC_IsDeleted='False' ORDER BY MAC_ComponentTreeNumber"
            Dim SqlCmd As New SqlCommand(sqlQuery, SC)
            SqlCmd.Parameters.AddWithValue("@MAC_ComponentNumberOwner", ComponentNumber)
            '
            Try
                SC.Open()
                Dim sdr As SqlDataReader = SqlCmd.ExecuteReader
                While sdr.Read
                    If sdr.Item("MAC_ItemStamp") IsNot DBNull.Value Then
                        ' The fourth argument is True here, matching the running-hour loader,
                        ' while the previous part loader passes False.
                        Dim MACo As New clsMAComponent(VesselConnectionString, relVesselsConnectionString, Language, True)
                        With MACo
                            .ItemStamp = sdr.Item("MAC_ItemStamp").ToString
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            .IsDeleted = CBool(sdr.Item("MAC_IsDeleted"))
                            .IsLocked = CBool(sdr.Item("MAC_IsLocked"))
                            .IsPart = CBool(sdr.Item("MAC_IsPart"))
                            .IsRunHours = CBool(sdr.Item("MAC_IsRunHours"))
                            .IsExpiryDate = CBool(sdr.Item("MAC_IsExpiryDate"))
                            .IsCriticalEquipment = CBool(sdr.Item("MAC_IsCriticalEquipment"))
                            .IsUsed = CBool(sdr.Item("MAC_IsUsed"))
                            .IsReportRequired = CBool(sdr.Item("MAC_IsReportRequired"))
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            .ComponentNumberOwner = sdr.Item("MAC_ComponentNumberOwner").ToString
                            .ComponentTreeNumber = sdr.Item("MAC_ComponentTreeNumber").ToString
                            .IsSpareComponent = .GetIsSpareComponent
                            .HaveParts = False
                            .IsFound = True
                            .IsSearched = False
                            .ComponentNumberDefault = ""
                            .ComponentTitleUni = sdr.Item("MAC_ComponentTitleUni").ToString
                            .ComponentTitleEng = sdr.Item("MAC_ComponentTitleEng").ToString
                            .DeviceTitle = sdr.Item("MAC_DeviceTitle").ToString
                            .Remarks = sdr.Item("MAC_Remarks").ToString
                            .OwnerCodeNumber = sdr.Item("MAC_OwnerCodeNumber").ToString
                            .CodeNumber = sdr.Item("MAC_CodeNumber").ToString
                            .RunHours = CInt(sdr.Item("MAC_RunHours"))
                            .Notes = sdr.Item("MAC_Notes").ToString
                            .UnitItemStamp = sdr.Item("MAC_UnitItemStamp").ToString
                            .LocationItemStamp = sdr.Item("MAC_LocationItemStamp").ToString
                            .MinInStock = CInt(sdr.Item("MAC_MinInStock"))
                            .MaxInStock = CInt(sdr.Item("MAC_MaxInStock"))
                            .InStock = CInt(sdr.Item("MAC_InStock"))
                            .ExpiryDate = CDate(sdr.Item("MAC_ExpiryDate"))
                            .CatalogNumber = sdr.Item("MAC_CatalogNumber").ToString
                            .CatalogPrice = CSng(sdr.Item("MAC_CatalogPrice"))
                            .CatalogPartDetails = sdr.Item("MAC_CatalogPartDetails").ToString
                            .ManufacturerItemStamp = sdr.Item("MAC_ManufacturerItemStamp").ToString
                            .DrawingItemStamp = sdr.Item("MAC_DrawingItemStamp").ToString
                            .Replaced = sdr.Item("MAC_Replaced").ToString
                            .ComponentType = sdr.Item("MAC_ComponentType").ToString
                            ' The counts are fixed at 0 before the branch, so none of the three
                            ' Get...Number members runs for any row of this list.
                            .RequiredToStock = 0
                            .OrderedToStock = 0
                            .Transferred = 0
                            ' Both branches build the unit from UnitItemStamp. Only the location,
                            ' manufacturer, default drawing and drawing list differ. With
                            ' UploadUnitOnly True those four are built from connection strings
                            ' alone.
                            If UploadUnitOnly Then
                                ' UnitItemStamp was assigned earlier in this block, so the unit is
                                ' built from this row's own stamp.
                                .Unit = New clsMAUnit(.UnitItemStamp, .ConnectionString, .VesselsConnectionString, False)
                                .Location = New clsMALocation(.ConnectionString)
                                .Manufacturer = New clsMAAddress(.ConnectionString, True)
                                .DrawingDefault = New clsMADrawing(.ConnectionString)
                                .Drawings = New clsMADrawingList
                            Else
                                .Unit = New clsMAUnit(.UnitItemStamp, .ConnectionString, .VesselsConnectionString, False)
                                .Location = New clsMALocation(.LocationItemStamp, .ConnectionString, False)
                                .Manufacturer = New clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)
                                .DrawingDefault = New clsMADrawing(.DrawingItemStamp, .ItemStamp, .ConnectionString, False)
                                ' The full branch builds the drawing list from ItemStamp, as the
                                ' stamped branches of the other loaders do.
                                .Drawings = New clsMADrawingList(.ItemStamp, .ConnectionString)
                            End If
                        End With
                        Me.Add(MACo)
                    End If
                End While
                sdr.Close()
                SC.Close()
            Catch ex As Exception
                SC.Close()
                ' Rows read before the error stay in the list, and those after it are never read.
                XtraMessageBox.Show(ex.Message.ToString, "clsMAComponentsList", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If
        '
    End Sub

    ''' <summary>
    ''' Loads every non-deleted component, together with the parts if WithParts is True. With
    ''' UploadData, each row makes further queries for counts and sub-objects, so the cost grows
    ''' with the size of the table.
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String, ByVal relVesselsConnectionString As String, ByVal Language As String, ByVal UploadData As Boolean, ByVal WithParts As Boolean)
        '
        Dim ConStr As String = VesselConnectionString
        ' Everything, including the choice of query, happens only when the connection string is
        ' not empty.
        If ConStr <> "" Then
            '
            Dim SC As New SqlConnection(ConStr)
            Dim sqlQuery As String = ""
            ' WithParts True drops the IsPart test and returns parts and components mixed in
            ' tree-number order. False keeps only components.
            If WithParts Then
                sqlQuery = "SELECT * FROM MAComponents WHERE MAC_IsDeleted='False' ORDER BY MAC_ComponentTreeNumber"
            Else
                sqlQuery = "SELECT * FROM MAComponents WHERE MAC_IsDeleted='False' AND MAC_IsPart='False' ORDER BY MAC_ComponentTreeNumber"
            End If
            ' Both query texts are fixed and take no parameters.
            Dim SqlCmd As New SqlCommand(sqlQuery, SC)
            '
            Try
                SC.Open()
                Dim sdr As SqlDataReader = SqlCmd.ExecuteReader
                While sdr.Read
                    If sdr.Item("MAC_ItemStamp") IsNot DBNull.Value Then
                        ' Each item receives the caller's two connection strings and language
                        ' unchanged, with False as the fourth argument.
                        Dim MACo As New clsMAComponent(VesselConnectionString, relVesselsConnectionString, Language, False)
                        With MACo
                            .ItemStamp = sdr.Item("MAC_ItemStamp").ToString
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            .IsDeleted = CBool(sdr.Item("MAC_IsDeleted"))
                            .IsLocked = CBool(sdr.Item("MAC_IsLocked"))
                            .IsPart = CBool(sdr.Item("MAC_IsPart"))
                            .IsRunHours = CBool(sdr.Item("MAC_IsRunHours"))
                            .IsExpiryDate = CBool(sdr.Item("MAC_IsExpiryDate"))
                            .IsCriticalEquipment = CBool(sdr.Item("MAC_IsCriticalEquipment"))
                            .IsUsed = CBool(sdr.Item("MAC_IsUsed"))
                            .IsReportRequired = CBool(sdr.Item("MAC_IsReportRequired"))
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            .ComponentNumberOwner = sdr.Item("MAC_ComponentNumberOwner").ToString
                            .ComponentTreeNumber = sdr.Item("MAC_ComponentTreeNumber").ToString
                            .IsSpareComponent = .GetIsSpareComponent
                            .HaveParts = False
                            .IsFound = True
                            .IsSearched = False
                            .ComponentNumberDefault = ""
                            .ComponentTitleUni = sdr.Item("MAC_ComponentTitleUni").ToString
                            .ComponentTitleEng = sdr.Item("MAC_ComponentTitleEng").ToString
                            .DeviceTitle = sdr.Item("MAC_DeviceTitle").ToString
                            .Remarks = sdr.Item("MAC_Remarks").ToString
                            .OwnerCodeNumber = sdr.Item("MAC_OwnerCodeNumber").ToString
                            .CodeNumber = sdr.Item("MAC_CodeNumber").ToString
                            .RunHours = CInt(sdr.Item("MAC_RunHours"))
                            .Notes = sdr.Item("MAC_Notes").ToString
                            .UnitItemStamp = sdr.Item("MAC_UnitItemStamp").ToString
                            .LocationItemStamp = sdr.Item("MAC_LocationItemStamp").ToString
                            .MinInStock = CInt(sdr.Item("MAC_MinInStock"))
                            .MaxInStock = CInt(sdr.Item("MAC_MaxInStock"))
                            .InStock = CInt(sdr.Item("MAC_InStock"))
                            .ExpiryDate = CDate(sdr.Item("MAC_ExpiryDate"))
                            .CatalogNumber = sdr.Item("MAC_CatalogNumber").ToString
                            .CatalogPrice = CSng(sdr.Item("MAC_CatalogPrice"))
                            .CatalogPartDetails = sdr.Item("MAC_CatalogPartDetails").ToString
                            .ManufacturerItemStamp = sdr.Item("MAC_ManufacturerItemStamp").ToString
                            .DrawingItemStamp = sdr.Item("MAC_DrawingItemStamp").ToString
                            .Replaced = sdr.Item("MAC_Replaced").ToString
                            .ComponentType = sdr.Item("MAC_ComponentType").ToString
                            ' The same flag decides for every row, so the whole list is either
                            ' fully loaded or left with zero counts and empty sub-objects. No row
                            ' is loaded differently from the others.
                            If UploadData Then
                                .RequiredToStock = .GetRequiredToStockNumber
                                .OrderedToStock = .GetOrderedToStockNumber
                                .Transferred = .GetTransfersStockNumber
                                .Unit = New clsMAUnit(.UnitItemStamp, .ConnectionString, .VesselsConnectionString, False)
                                .Location = New clsMALocation(.LocationItemStamp, .ConnectionString, False)
                                .Manufacturer = New clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)
                                .DrawingDefault = New clsMADrawing(.DrawingItemStamp, .ItemStamp, .ConnectionString, False)
                                .Drawings = New clsMADrawingList(.ItemStamp, .ConnectionString)
                            Else
                                .RequiredToStock = 0
                                .OrderedToStock = 0
                                .Transferred = 0
                                .Unit = New clsMAUnit(.ConnectionString, .VesselsConnectionString)
                                .Location = New clsMALocation(.ConnectionString)
                                .Manufacturer = New clsMAAddress(.ConnectionString, True)
                                .DrawingDefault = New clsMADrawing(.ConnectionString)
                                .Drawings = New clsMADrawingList
                            End If
                        End With
                        ' Rows with a NULL stamp were skipped by the test above, so the list can
                        ' be shorter than the query result.
                        Me.Add(MACo)
                    End If
                End While
                sdr.Close()
                SC.Close()
            Catch ex As Exception
                SC.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsMAComponentsList", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If
        '
    End Sub

    ''' <summary>
    ''' Loads every non-deleted part, or every non-deleted row when PartsOnly is False, with counts
    ''' and sub-objects always loaded.
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String, ByVal relVesselsConnectionString As String, ByVal PartsOnly As Boolean, ByVal Language As String)
        Dim ConStr As String = VesselConnectionString
        ' With no connection string the constructor does nothing, even when PartsOnly is set.
        If ConStr <> "" Then
            '
            Dim SC As New SqlConnection(ConStr)
            Dim sqlQuery As String = ""
            ' The Boolean comes third, between the connection strings and Language, and that sets
            ' this overload apart from the three-String running-hour loader. PartsOnly True keeps
            ' only parts. False returns components and parts together.
            If PartsOnly Then
                sqlQuery = "SELECT * FROM MAComponents WHERE MAC_IsDeleted='False' AND MAC_IsPart='True' ORDER BY MAC_ComponentTreeNumber"
            Else
                sqlQuery = "SELECT * FROM MAComponents WHERE MAC_IsDeleted='False' ORDER BY MAC_ComponentTreeNumber"
            End If
            Dim SqlCmd As New SqlCommand(sqlQuery, SC)
            '
            Try
                SC.Open()
                Dim sdr As SqlDataReader = SqlCmd.ExecuteReader
                While sdr.Read
                    If sdr.Item("MAC_ItemStamp") IsNot DBNull.Value Then
                        ' The fourth argument is False, as in most loaders here.
                        Dim MACo As New clsMAComponent(VesselConnectionString, relVesselsConnectionString, Language, False)
                        With MACo
                            .ItemStamp = sdr.Item("MAC_ItemStamp").ToString
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            .IsDeleted = CBool(sdr.Item("MAC_IsDeleted"))
                            .IsLocked = CBool(sdr.Item("MAC_IsLocked"))
                            .IsPart = CBool(sdr.Item("MAC_IsPart"))
                            .IsRunHours = CBool(sdr.Item("MAC_IsRunHours"))
                            .IsExpiryDate = CBool(sdr.Item("MAC_IsExpiryDate"))
                            .IsCriticalEquipment = CBool(sdr.Item("MAC_IsCriticalEquipment"))
                            .IsUsed = CBool(sdr.Item("MAC_IsUsed"))
                            .IsReportRequired = CBool(sdr.Item("MAC_IsReportRequired"))
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            .ComponentNumberOwner = sdr.Item("MAC_ComponentNumberOwner").ToString
                            .ComponentTreeNumber = sdr.Item("MAC_ComponentTreeNumber").ToString
                            .IsSpareComponent = .GetIsSpareComponent
                            .HaveParts = False
                            .IsFound = True
                            .IsSearched = False
                            .ComponentNumberDefault = ""
                            .ComponentTitleUni = sdr.Item("MAC_ComponentTitleUni").ToString
                            .ComponentTitleEng = sdr.Item("MAC_ComponentTitleEng").ToString
                            .DeviceTitle = sdr.Item("MAC_DeviceTitle").ToString
                            .Remarks = sdr.Item("MAC_Remarks").ToString
                            .OwnerCodeNumber = sdr.Item("MAC_OwnerCodeNumber").ToString
                            .CodeNumber = sdr.Item("MAC_CodeNumber").ToString
                            .RunHours = CInt(sdr.Item("MAC_RunHours"))
                            .Notes = sdr.Item("MAC_Notes").ToString
                            .UnitItemStamp = sdr.Item("MAC_UnitItemStamp").ToString
                            .LocationItemStamp = sdr.Item("MAC_LocationItemStamp").ToString
                            .MinInStock = CInt(sdr.Item("MAC_MinInStock"))
                            .MaxInStock = CInt(sdr.Item("MAC_MaxInStock"))
                            .InStock = CInt(sdr.Item("MAC_InStock"))
                            .ExpiryDate = CDate(sdr.Item("MAC_ExpiryDate"))
                            .CatalogNumber = sdr.Item("MAC_CatalogNumber").ToString
                            .CatalogPrice = CSng(sdr.Item("MAC_CatalogPrice"))
                            .CatalogPartDetails = sdr.Item("MAC_CatalogPartDetails").ToString
                            .ManufacturerItemStamp = sdr.Item("MAC_ManufacturerItemStamp").ToString
                            .DrawingItemStamp = sdr.Item("MAC_DrawingItemStamp").ToString
                            .Replaced = sdr.Item("MAC_Replaced").ToString
                            .ComponentType = sdr.Item("MAC_ComponentType").ToString
                            ' No flag guards the count members here, so every row always runs
                            ' them. A caller that only needs numbers or titles still pays for
                            ' those lookups.
                            .RequiredToStock = .GetRequiredToStockNumber
                            .OrderedToStock = .GetOrderedToStockNumber
                            .Transferred = .GetTransfersStockNumber
                            .Unit = New clsMAUnit(.UnitItemStamp, .ConnectionString, .VesselsConnectionString, False)
                            .Location = New clsMALocation(.LocationItemStamp, .ConnectionString, False)
                            .Manufacturer = New clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)
                            .DrawingDefault = New clsMADrawing(.DrawingItemStamp, .ItemStamp, .ConnectionString, False)
                            .Drawings = New clsMADrawingList(.ItemStamp, .ConnectionString)
                        End With
                        Me.Add(MACo)
                    End If
                End While
                sdr.Close()
                SC.Close()
            Catch ex As Exception
                SC.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsMAComponentsList", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the WithParts constructor above. Here UploadQuantities can skip the three
    ''' count queries while sub-objects are still loaded.
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String, ByVal relVesselsConnectionString As String, ByVal Language As String, ByVal UploadData As Boolean, ByVal WithParts As Boolean, ByVal UploadQuantities As Boolean)
        '
        Dim ConStr As String = VesselConnectionString
        ' The connection string guard is the same as in the other loaders. Without it nothing is
        ' queried and the list stays empty.
        If ConStr <> "" Then
            '
            Dim SC As New SqlConnection(ConStr)
            Dim sqlQuery As String = ""
            ' The WithParts choice and both query texts match the five-argument constructor above.
            If WithParts Then
                sqlQuery = "SELECT * FROM MAComponents WHERE MAC_IsDeleted='False' ORDER BY MAC_ComponentTreeNumber"
            Else
                sqlQuery = "SELECT * FROM MAComponents WHERE MAC_IsDeleted='False' AND MAC_IsPart='False' ORDER BY MAC_ComponentTreeNumber"
            End If
            Dim SqlCmd As New SqlCommand(sqlQuery, SC)
            '
            Try
                SC.Open()
                Dim sdr As SqlDataReader = SqlCmd.ExecuteReader
                ' Every row read becomes an item, so with the same flags this list can be longer
                ' than the one the five-argument loader builds.
                While sdr.Read
                    ' Unlike the other loaders, every row is added with no check on MAC_ItemStamp,
                    ' and IsFound starts as False.
                    Dim MACo As New clsMAComponent(VesselConnectionString, relVesselsConnectionString, Language, False)
                    With MACo
                        ' Connection strings are assigned again after construction, to the same
                        ' values that were passed to the constructor.
                        .ConnectionString = VesselConnectionString
                        .VesselsConnectionString = relVesselsConnectionString
                        ' There is no DBNull test on the stamp here, so a NULL stamp becomes an
                        ' empty string through ToString and the row is still built and added.
                        .ItemStamp = sdr.Item("MAC_ItemStamp").ToString
                        .IsDeleted = CBool(sdr.Item("MAC_IsDeleted"))
                        .IsLocked = CBool(sdr.Item("MAC_IsLocked"))
                        .IsPart = CBool(sdr.Item("MAC_IsPart"))
                        .IsRunHours = CBool(sdr.Item("MAC_IsRunHours"))
                        .IsExpiryDate = CBool(sdr.Item("MAC_IsExpiryDate"))
                        .IsCriticalEquipment = CBool(sdr.Item("MAC_IsCriticalEquipment"))
                        .IsUsed = CBool(sdr.Item("MAC_IsUsed"))
                        .IsReportRequired = CBool(sdr.Item("MAC_IsReportRequired"))
                        ' ComponentNumber is assigned once, before the owner and tree number, so
                        ' all three are in place before GetIsSpareComponent is called.
                        .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                        .ComponentNumberOwner = sdr.Item("MAC_ComponentNumberOwner").ToString
                        .ComponentTreeNumber = sdr.Item("MAC_ComponentTreeNumber").ToString
                        .IsSpareComponent = .GetIsSpareComponent
                        .HaveParts = False
                        ' IsSearched is not assigned in this loader, so each item keeps whatever
                        ' value its clsMAComponent constructor left.
                        .IsFound = False
                        .ComponentNumberDefault = ""
                        .ComponentTitleUni = sdr.Item("MAC_ComponentTitleUni").ToString
                        .ComponentTitleEng = sdr.Item("MAC_ComponentTitleEng").ToString
                        .DeviceTitle = sdr.Item("MAC_DeviceTitle").ToString
                        .Remarks = sdr.Item("MAC_Remarks").ToString
                        .OwnerCodeNumber = sdr.Item("MAC_OwnerCodeNumber").ToString
                        .CodeNumber = sdr.Item("MAC_CodeNumber").ToString
                        .RunHours = CInt(sdr.Item("MAC_RunHours"))
                        .Notes = sdr.Item("MAC_Notes").ToString
                        .UnitItemStamp = sdr.Item("MAC_UnitItemStamp").ToString
                        .LocationItemStamp = sdr.Item("MAC_LocationItemStamp").ToString
                        .MinInStock = CInt(sdr.Item("MAC_MinInStock"))
                        .MaxInStock = CInt(sdr.Item("MAC_MaxInStock"))
                        .InStock = CInt(sdr.Item("MAC_InStock"))
                        .ExpiryDate = CDate(sdr.Item("MAC_ExpiryDate"))
                        .CatalogNumber = sdr.Item("MAC_CatalogNumber").ToString
                        .CatalogPrice = CSng(sdr.Item("MAC_CatalogPrice"))
                        .CatalogPartDetails = sdr.Item("MAC_CatalogPartDetails").ToString
                        .ManufacturerItemStamp = sdr.Item("MAC_ManufacturerItemStamp").ToString
                        .DrawingItemStamp = sdr.Item("MAC_DrawingItemStamp").ToString
                        .Replaced = sdr.Item("MAC_Replaced").ToString
                        .ComponentType = sdr.Item("MAC_ComponentType").ToString
                        ' The two flags give three outcomes. UploadData False gives zero counts
                        ' and empty sub-objects whatever UploadQuantities is. True with
                        ' UploadQuantities False gives stamped sub-objects and zero counts. True
                        ' with True loads both.
                        If UploadData Then
                            If UploadQuantities Then
                                .RequiredToStock = .GetRequiredToStockNumber
                                .OrderedToStock = .GetOrderedToStockNumber
                                .Transferred = .GetTransfersStockNumber
                            Else
                                .RequiredToStock = 0
                                .OrderedToStock = 0
                                .Transferred = 0
                            End If
                            ' The sub-objects are built from their stamps whatever
                            ' UploadQuantities is, so turning quantities off saves only the three
                            ' count calls per row.
                            .Unit = New clsMAUnit(.UnitItemStamp, .ConnectionString, .VesselsConnectionString, False)
                            .Location = New clsMALocation(.LocationItemStamp, .ConnectionString, False)
                            .Manufacturer = New clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)
                            .DrawingDefault = New clsMADrawing(.DrawingItemStamp, .ItemStamp, .ConnectionString, False)
                            .Drawings = New clsMADrawingList(.ItemStamp, .ConnectionString)
                        Else
                            .RequiredToStock = 0
                            .OrderedToStock = 0
                            .Transferred = 0
                            .Unit = New clsMAUnit(.ConnectionString, .VesselsConnectionString)
                            .Location = New clsMALocation(.ConnectionString)
                            .Manufacturer = New clsMAAddress(.ConnectionString, True)
                            .DrawingDefault = New clsMADrawing(.ConnectionString)
                            .Drawings = New clsMADrawingList
                        End If
                    End With
                    Me.Add(MACo)
                End While
                sdr.Close()
                SC.Close()
            Catch ex As Exception
                SC.Close()
                ' On an error the message shows, and every item already added stays in the list,
                ' including those without a stamp.
                XtraMessageBox.Show(ex.Message.ToString, "clsMAComponentsList", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If
        '
    End Sub

    ''' <summary>
    ''' Loads the chain of components from the top root down to ComponentTopRootNumber itself. Parts
    ''' and deleted rows are left out, and the rows are ordered by tree number. An empty root number
    ''' or an empty connection string leaves the list empty.
    ''' </summary>
    Public Sub New(ByVal ComponentTopRootNumber As String, ByVal RootTree As Boolean, ByVal Language As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
        ' ConStr is only tested against the empty string. The connection itself opens inside the
        ' Try further down.
        Dim ConStr As String = DatabaseConnectionString
        ' RootNumbers collects the ancestor prefixes and is filled only when the number contains a
        ' dot. ArrayList stores the entries as Object, so each is read back with ToString.
        Dim RootNumbers As New ArrayList
        ' And evaluates both tests. An empty root number skips the query the same way an empty
        ' connection string does.
        If ConStr <> "" And ComponentTopRootNumber <> "" Then
            '
            Dim SC As New SqlConnection(ConStr)
            Dim sqlQuery As String = ""
            ' sqlQuery2 collects the bracketed OR group and stays empty when the number has no
            ' dot.
            Dim sqlQuery2 As String = ""
            ' A number with no dot is matched directly as a single component.
            ' RootNumbers stays empty on this path.
            If ComponentTopRootNumber.IndexOf(".") < 0 Then
                ' A number without a dot is matched exactly. If that row is a part or is deleted,
                ' nothing comes back and the list stays empty.
                sqlQuery = "SELECT * FROM MAComponents WHERE MAC_ComponentNumber=@MAC_ComponentNumber AND MAC_IsPart='False' AND MAC_IsDeleted='False' ORDER BY MAC_ComponentTreeNumber ASC"
            Else
                Dim FirstR As Boolean = True
                ' The base text has no trailing space, which is why sqlQuery2 starts with ' AND
                ' ('.
                sqlQuery = "SELECT * FROM MAComponents WHERE MAC_IsPart='False' AND MAC_IsDeleted='False'"
                sqlQuery2 = " AND ("
                ' str is reused for each prefix. Strings cannot change once made, so assigning str
                ' again does not alter entries already added to RootNumbers.
                Dim str As String = ""
                ' Builds every ancestor prefix by cutting the number at each dot, and then adds
                ' the whole number. For example, "12.3.45" gives "12", "12.3" and "12.3.45".
                For i = 0 To ComponentTopRootNumber.Length - 1
                    ' Substring(i, 1) looks at one character at a time. Every dot found ends a
                    ' prefix, so 'a.b.c' gives 'a' and then 'a.b'.
                    If ComponentTopRootNumber.Substring(i, 1) = "." Then
                        str = ComponentTopRootNumber.Substring(0, i)
                        RootNumbers.Add(str)
                    End If
                    ' On the last character the whole number is added, so the root itself is
                    ' always the final prefix. A trailing dot, as in '12.', gives '12' and then
                    ' '12.' as two entries.
                    If i = ComponentTopRootNumber.Length - 1 Then
                        str = ComponentTopRootNumber.Substring(0, i + 1)
                        RootNumbers.Add(str)
                    End If
                Next
                ' The prefixes are joined with OR into one group. Each prefix gets its own
                ' numbered parameter, @MAC_ComponentNumber0, 1 and so on, in the same order as the
                ' parameters added below.
                For i = 0 To RootNumbers.Count - 1
                    If FirstR = True Then
                        sqlQuery2 = sqlQuery2 & "MAC_ComponentNumber=@MAC_ComponentNumber" & i.ToString
                        FirstR = False
                    Else
                        sqlQuery2 = sqlQuery2 & " OR MAC_ComponentNumber=@MAC_ComponentNumber" & i.ToString
                    End If
                Next
                ' For '12.3.45' the finished query ends with ' AND
                ' (MAC_ComponentNumber=@MAC_ComponentNumber0 OR
                ' MAC_ComponentNumber=@MAC_ComponentNumber1 OR
                ' MAC_ComponentNumber=@MAC_ComponentNumber2) ORDER BY MAC_ComponentTreeNumber
                ' ASC'.
                sqlQuery = sqlQuery & sqlQuery2 & ") ORDER BY MAC_ComponentTreeNumber ASC"
            End If
            Dim SqlCmd As New SqlCommand(sqlQuery, SC)
            ' The dot test is repeated so that the parameters match the query text built above.
            ' The dotless case uses one unnumbered name, and the dotted case uses numbered names.
            If ComponentTopRootNumber.IndexOf(".") < 0 Then
                SqlCmd.Parameters.AddWithValue("@MAC_ComponentNumber", ComponentTopRootNumber)
            Else
                For i = 0 To RootNumbers.Count - 1
                    ' Parameters are added in the same index order as their names were written
                    ' into the query, so @MAC_ComponentNumber0 holds RootNumbers(0).
                    SqlCmd.Parameters.AddWithValue("@MAC_ComponentNumber" & i.ToString, RootNumbers(i).ToString)
                Next
            End If
            '
            Try
                SC.Open()
                Dim sdr As SqlDataReader = SqlCmd.ExecuteReader
                While sdr.Read
                    If sdr.Item("MAC_ItemStamp") IsNot DBNull.Value Then
                        ' Each ancestor found becomes one item. An ancestor that is deleted, is a
                        ' part, or is not in the table is simply absent, so the chain can have
                        ' gaps.
                        Dim MACo As New clsMAComponent(DatabaseConnectionString, VesselsConnectionString, Language, False)
                        With MACo
                            .ItemStamp = sdr.Item("MAC_ItemStamp").ToString
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            .IsDeleted = CBool(sdr.Item("MAC_IsDeleted"))
                            .IsLocked = CBool(sdr.Item("MAC_IsLocked"))
                            .IsPart = CBool(sdr.Item("MAC_IsPart"))
                            .IsRunHours = CBool(sdr.Item("MAC_IsRunHours"))
                            .IsExpiryDate = CBool(sdr.Item("MAC_IsExpiryDate"))
                            .IsCriticalEquipment = CBool(sdr.Item("MAC_IsCriticalEquipment"))
                            .IsUsed = CBool(sdr.Item("MAC_IsUsed"))
                            .IsReportRequired = CBool(sdr.Item("MAC_IsReportRequired"))
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            .ComponentNumberOwner = sdr.Item("MAC_ComponentNumberOwner").ToString
                            .ComponentTreeNumber = sdr.Item("MAC_ComponentTreeNumber").ToString
                            .IsSpareComponent = .GetIsSpareComponent
                            .HaveParts = False
                            .IsFound = True
                            .IsSearched = False
                            .ComponentNumberDefault = ""
                            .ComponentTitleUni = sdr.Item("MAC_ComponentTitleUni").ToString
                            .ComponentTitleEng = sdr.Item("MAC_ComponentTitleEng").ToString
                            .DeviceTitle = sdr.Item("MAC_DeviceTitle").ToString
                            .Remarks = sdr.Item("MAC_Remarks").ToString
                            .OwnerCodeNumber = sdr.Item("MAC_OwnerCodeNumber").ToString
                            .CodeNumber = sdr.Item("MAC_CodeNumber").ToString
                            .RunHours = CInt(sdr.Item("MAC_RunHours"))
                            .Notes = sdr.Item("MAC_Notes").ToString
                            .UnitItemStamp = sdr.Item("MAC_UnitItemStamp").ToString
                            .LocationItemStamp = sdr.Item("MAC_LocationItemStamp").ToString
                            .MinInStock = CInt(sdr.Item("MAC_MinInStock"))
                            .MaxInStock = CInt(sdr.Item("MAC_MaxInStock"))
                            .InStock = CInt(sdr.Item("MAC_InStock"))
                            .ExpiryDate = CDate(sdr.Item("MAC_ExpiryDate"))
                            .CatalogNumber = sdr.Item("MAC_CatalogNumber").ToString
                            .CatalogPrice = CSng(sdr.Item("MAC_CatalogPrice"))
                            .CatalogPartDetails = sdr.Item("MAC_CatalogPartDetails").ToString
                            .ManufacturerItemStamp = sdr.Item("MAC_ManufacturerItemStamp").ToString
                            .DrawingItemStamp = sdr.Item("MAC_DrawingItemStamp").ToString
                            .Replaced = sdr.Item("MAC_Replaced").ToString
                            .ComponentType = sdr.Item("MAC_ComponentType").ToString
                            ' Counts and stamped sub-objects are always loaded here, so each
                            ' ancestor costs the extra lookups that the flagged loaders can skip.
                            .RequiredToStock = .GetRequiredToStockNumber
                            .OrderedToStock = .GetOrderedToStockNumber
                            .Transferred = .GetTransfersStockNumber
                            .Unit = New clsMAUnit(.UnitItemStamp, .ConnectionString, .VesselsConnectionString, False)
                            .Location = New clsMALocation(.LocationItemStamp, .ConnectionString, False)
                            .Manufacturer = New clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)
                            .DrawingDefault = New clsMADrawing(.DrawingItemStamp, .ItemStamp, .ConnectionString, False)
                            .Drawings = New clsMADrawingList(.ItemStamp, .ConnectionString)
                        End With
                        Me.Add(MACo)
                    End If
                End While
                sdr.Close()
                SC.Close()
            Catch ex As Exception
                SC.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsMAComponentsList", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads the subtree under TreeComponentNumber. Parts are included unless WithParts is False,
    ''' and deleted rows are left out. Sub-objects and stock quantities are always loaded, so this
    ''' costs extra queries per row.
    ''' </summary>
    Public Sub New(ByVal TreeComponentNumber As String, ByVal VesselConnectionString As String, ByVal VesselsConnectionString As String, ByVal Language As String, Optional ByVal DeepTree As Boolean = False, Optional WithParts As Boolean = True)
        ' The connection string is checked only after StringToReplace is set, so the field is
        ' filled even when no query runs.
        Dim ConStr As String = VesselConnectionString
        ' StringToReplace is set here and nowhere else in this class. It keeps the branch number
        ' that the list was loaded for.
        StringToReplace = TreeComponentNumber
        If ConStr <> "" Then
            '
            Dim SC As New SqlConnection(ConStr)
            Dim sqlQuery As String = ""
            ' WithParts defaults to True, so by default the parts inside the branch come back
            ' mixed with components in tree order.
            If WithParts Then
                sqlQuery = "SELECT * FROM MAComponents WHERE MAC_ComponentNumber LIKE @MAC_ComponentNumber AND MAC_IsDeleted='False' ORDER BY MAC_ComponentTreeNumber ASC"
            Else
                sqlQuery = "SELECT * FROM MAComponents WHERE MAC_ComponentNumber LIKE @MAC_ComponentNumber AND MAC_IsPart='False' AND MAC_IsDeleted='False' ORDER BY MAC_ComponentTreeNumber ASC"
            End If
            ' With the '.%' pattern, a part numbered with a dash directly under the branch is not
            ' matched. '12.3-10', the first part number GetPredictedNewPartNumber suggests for
            ' '12.3', fails '12.3.%' because a dash and not a dot follows '12.3'.
            Dim SqlCmd As New SqlCommand(sqlQuery, SC)
            ' Select Case on a Boolean acts as an If. Case True and Case False cover every value,
            ' so exactly one parameter is always added.
            Select Case DeepTree
                ' With DeepTree and a number shorter than three characters, the pattern has no
                ' dot. "1%" therefore also matches "1", "10", "12.4" and so on, including the
                ' component itself.
                Case True
                    If TreeComponentNumber.Length < 3 Then
                        SqlCmd.Parameters.AddWithValue("@MAC_ComponentNumber", TreeComponentNumber & "%")
                    Else
                        ' The ".%" pattern matches only descendants such as "12.3.1" and
                        ' "12.3.1-10". It never matches "12.3" itself, and it never matches a
                        ' sibling such as "12.30".
                        SqlCmd.Parameters.AddWithValue("@MAC_ComponentNumber", TreeComponentNumber & ".%")
                    End If
                ' Without DeepTree the pattern is always the number plus '.%', so DeepTree changes
                ' the result only for numbers shorter than three characters. '12.3' gives '12.3.%'
                ' either way, while '7' gives '7.%' here and '7%' with DeepTree.
                Case False
                    SqlCmd.Parameters.AddWithValue("@MAC_ComponentNumber", TreeComponentNumber & ".%")
            End Select
            '
            Try
                SC.Open()
                Dim sdr As SqlDataReader = SqlCmd.ExecuteReader
                While sdr.Read
                    If sdr.Item("MAC_ItemStamp") IsNot DBNull.Value Then
                        ' Every item gets the same two connection strings and language, with False
                        ' as the fourth argument.
                        Dim MACo As New clsMAComponent(VesselConnectionString, VesselsConnectionString, Language, False)
                        With MACo
                            .ItemStamp = sdr.Item("MAC_ItemStamp").ToString
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            .IsDeleted = CBool(sdr.Item("MAC_IsDeleted"))
                            .IsLocked = CBool(sdr.Item("MAC_IsLocked"))
                            .IsPart = CBool(sdr.Item("MAC_IsPart"))
                            .IsRunHours = CBool(sdr.Item("MAC_IsRunHours"))
                            .IsExpiryDate = CBool(sdr.Item("MAC_IsExpiryDate"))
                            .IsCriticalEquipment = CBool(sdr.Item("MAC_IsCriticalEquipment"))
                            .IsUsed = CBool(sdr.Item("MAC_IsUsed"))
                            .IsReportRequired = CBool(sdr.Item("MAC_IsReportRequired"))
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            .ComponentNumberOwner = sdr.Item("MAC_ComponentNumberOwner").ToString
                            .ComponentTreeNumber = sdr.Item("MAC_ComponentTreeNumber").ToString
                            .IsSpareComponent = .GetIsSpareComponent
                            .HaveParts = False
                            .IsFound = True
                            .IsSearched = False
                            .ComponentNumberDefault = ""
                            .ComponentTitleUni = sdr.Item("MAC_ComponentTitleUni").ToString
                            .ComponentTitleEng = sdr.Item("MAC_ComponentTitleEng").ToString
                            .DeviceTitle = sdr.Item("MAC_DeviceTitle").ToString
                            .Remarks = sdr.Item("MAC_Remarks").ToString
                            .OwnerCodeNumber = sdr.Item("MAC_OwnerCodeNumber").ToString
                            .CodeNumber = sdr.Item("MAC_CodeNumber").ToString
                            .RunHours = CInt(sdr.Item("MAC_RunHours"))
                            .Notes = sdr.Item("MAC_Notes").ToString
                            .UnitItemStamp = sdr.Item("MAC_UnitItemStamp").ToString
                            .LocationItemStamp = sdr.Item("MAC_LocationItemStamp").ToString
                            .MinInStock = CInt(sdr.Item("MAC_MinInStock"))
                            .MaxInStock = CInt(sdr.Item("MAC_MaxInStock"))
                            .InStock = CInt(sdr.Item("MAC_InStock"))
                            .ExpiryDate = CDate(sdr.Item("MAC_ExpiryDate"))
                            .CatalogNumber = sdr.Item("MAC_CatalogNumber").ToString
                            .CatalogPrice = CSng(sdr.Item("MAC_CatalogPrice"))
                            .CatalogPartDetails = sdr.Item("MAC_CatalogPartDetails").ToString
                            .ManufacturerItemStamp = sdr.Item("MAC_ManufacturerItemStamp").ToString
                            .DrawingItemStamp = sdr.Item("MAC_DrawingItemStamp").ToString
                            .Replaced = sdr.Item("MAC_Replaced").ToString
                            .ComponentType = sdr.Item("MAC_ComponentType").ToString
                            .RequiredToStock = .GetRequiredToStockNumber
                            .OrderedToStock = .GetOrderedToStockNumber
                            .Transferred = .GetTransfersStockNumber
                            .Unit = New clsMAUnit(.UnitItemStamp, .ConnectionString, .VesselsConnectionString, False)
                            .Location = New clsMALocation(.LocationItemStamp, .ConnectionString, False)
                            .Manufacturer = New clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)
                            .DrawingDefault = New clsMADrawing(.DrawingItemStamp, .ItemStamp, .ConnectionString, False)
                            .Drawings = New clsMADrawingList(.ItemStamp, .ConnectionString)
                        End With
                        Me.Add(MACo)
                    End If
                End While
                sdr.Close()
                SC.Close()
            Catch ex As Exception
                SC.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsMAComponentsList", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Leaving here keeps the subtree rows read before the error, in tree order.
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads spare parts filtered by any mix of expiry, stock, location, device, type and part
    ''' number. Only non-deleted parts are ever returned, ordered by MAC_ComponentNumber rather than
    ''' by tree number. An empty list argument adds no filter for that field. None of the list
    ''' arguments may be Nothing, because Count is read on each one.
    ''' </summary>
    Public Sub New(ByVal IsExpiryDate As Boolean, ByVal ExpiryDate As Date, ByVal IsNonZeroInStockOnly As Boolean, ByVal LocationsList As ArrayList, ByVal DevicesList As ArrayList, ByVal ComponentTypesList As ArrayList, ByVal PartsNumbersList As ArrayList, ByVal relVessel As clsVessel, Optional UploadAddressesData As Boolean = True, Optional UploadQuantities As Boolean = True)
        ' ConStr has no value until the filter text is built, and then it is set from
        ' relVessel.DatabaseConnectionString.
        Dim ConStr As String
        ' The base has no WHERE. Each filter string below either opens or extends it, and they are
        ' joined in the order declared here.
        Dim SqlQueryBase As String = "SELECT * FROM MAComponents"
        Dim IsExpiryDateStr As String = ""
        Dim IsNonZeroInStockOnlyStr As String = ""
        Dim LocationsListStr As String = ""
        Dim DevicesListStr As String = ""
        Dim ComponentTypesListStr As String = ""
        Dim PartsNumbersListStr As String = ""
        Dim IsPartNotDeletedStr As String = ""
        ' SomeBeforeExist makes the first clause that is added start with WHERE, and every later
        ' clause start with AND. The closing IsPart/IsDeleted clause is always appended, so the
        ' query always has a WHERE.
        Dim SomeBeforeExist As Boolean = False
        '
        If relVessel.DatabaseConnectionString <> "" And relVessel.VesselsConnectionString <> "" Then
            '
            If IsExpiryDate = True Then
                ' Expiry is the first filter tested, so when it is on it always opens the WHERE
                ' clause.
                If SomeBeforeExist = False Then
                    ' Expiry is a cut-off date. Only parts that are flagged for expiry and expire
                    ' on or before ExpiryDate pass.
                    IsExpiryDateStr = " WHERE (MAC_IsExpiryDate='True' AND MAC_ExpiryDate<=@MAC_ExpiryDate)"
                    SomeBeforeExist = True
                Else
                    IsExpiryDateStr = " AND (MAC_IsExpiryDate='True' AND MAC_ExpiryDate<=@MAC_ExpiryDate)"
                End If
            End If
            If IsNonZeroInStockOnly = True Then
                If SomeBeforeExist = False Then
                    ' When this filter is on, only rows with MAC_InStock above '0' pass. With it
                    ' off, parts with no stock are returned as well.
                    IsNonZeroInStockOnlyStr = " WHERE MAC_InStock>'0'"
                    SomeBeforeExist = True
                Else
                    IsNonZeroInStockOnlyStr = " AND MAC_InStock>'0'"
                End If
            End If
            ' The values inside one list are ORed together, and the different lists are ANDed. For
            ' example, two locations and one device give "(loc0 OR loc1) AND (dev0)".
            If LocationsList.Count <> 0 Then
                ' Locfirst keeps ' OR ' off the first location, so two titles give
                ' '(MAC_LocationItemStamp=@MAC_LocationItemStamp0 OR
                ' MAC_LocationItemStamp=@MAC_LocationItemStamp1)'.
                Dim Locfirst As Boolean = True
                If SomeBeforeExist = False Then
                    LocationsListStr = " WHERE ("
                    SomeBeforeExist = True
                Else
                    LocationsListStr = " AND ("
                End If
                For i = 0 To LocationsList.Count - 1
                    If Locfirst = True Then
                        LocationsListStr = LocationsListStr & "MAC_LocationItemStamp=@MAC_LocationItemStamp" & i.ToString
                        Locfirst = False
                    Else
                        LocationsListStr = LocationsListStr & " OR MAC_LocationItemStamp=@MAC_LocationItemStamp" & i.ToString
                    End If
                Next
                ' The closing bracket keeps the OR group together, so the ANDs that follow apply
                ' to the whole group and not only to its last term.
                LocationsListStr = LocationsListStr & ")"
            End If
            If DevicesList.Count <> 0 Then
                ' Devices are matched on the exact title text and not on a stamp, so the titles in
                ' DevicesList go straight into their parameters.
                Dim devfirst As Boolean = True
                If SomeBeforeExist = False Then
                    DevicesListStr = " WHERE ("
                    SomeBeforeExist = True
                Else
                    DevicesListStr = " AND ("
                End If
                For i = 0 To DevicesList.Count - 1
                    If devfirst = True Then
                        DevicesListStr = DevicesListStr & "MAC_DeviceTitle=@MAC_DeviceTitle" & i.ToString
                        devfirst = False
                    Else
                        DevicesListStr = DevicesListStr & " OR MAC_DeviceTitle=@MAC_DeviceTitle" & i.ToString
                    End If
                Next
                DevicesListStr = DevicesListStr & ")"
            End If
            If ComponentTypesList.Count <> 0 Then
                ' Component types follow the same pattern: exact text matches joined with OR
                ' inside one bracketed group.
                Dim comptypefirst As Boolean = True
                If SomeBeforeExist = False Then
                    ComponentTypesListStr = " WHERE ("
                    SomeBeforeExist = True
                Else
                    ComponentTypesListStr = " AND ("
                End If
                For i = 0 To ComponentTypesList.Count - 1
                    If comptypefirst = True Then
                        ComponentTypesListStr = ComponentTypesListStr & "MAC_ComponentType=@MAC_ComponentType" & i.ToString
                        comptypefirst = False
                    Else
                        ComponentTypesListStr = ComponentTypesListStr & " OR MAC_ComponentType=@MAC_ComponentType" & i.ToString
                    End If
                Next
                ComponentTypesListStr = ComponentTypesListStr & ")"
            End If
            If PartsNumbersList.Count <> 0 Then
                ' Part numbers are compared with = and not LIKE, so '4.2.1' does not match
                ' '4.2.1-10'.
                Dim partnumbersfirst As Boolean = True
                If SomeBeforeExist = False Then
                    PartsNumbersListStr = " WHERE ("
                    SomeBeforeExist = True
                Else
                    PartsNumbersListStr = " AND ("
                End If
                For i = 0 To PartsNumbersList.Count - 1
                    If partnumbersfirst = True Then
                        PartsNumbersListStr = PartsNumbersListStr & "MAC_ComponentNumber=@MAC_ComponentNumber" & i.ToString
                        partnumbersfirst = False
                    Else
                        PartsNumbersListStr = PartsNumbersListStr & " OR MAC_ComponentNumber=@MAC_ComponentNumber" & i.ToString
                    End If
                Next
                PartsNumbersListStr = PartsNumbersListStr & ")"
            End If
            ' This clause is added last. When no filter is on it opens the WHERE itself, so a call
            ' with every filter off returns every non-deleted part.
            If SomeBeforeExist = False Then
                IsPartNotDeletedStr = " WHERE MAC_IsPart='True' AND MAC_IsDeleted='False'"
                SomeBeforeExist = True
            Else
                IsPartNotDeletedStr = " AND MAC_IsPart='True' AND MAC_IsDeleted='False'"
            End If
            '
            ConStr = relVessel.DatabaseConnectionString
            Dim SC As New SqlConnection(ConStr)
            ' With IsExpiryDate and one device this gives 'SELECT * FROM MAComponents WHERE
            ' (MAC_IsExpiryDate='True' AND MAC_ExpiryDate<=@MAC_ExpiryDate) AND
            ' (MAC_DeviceTitle=@MAC_DeviceTitle0) AND MAC_IsPart='True' AND MAC_IsDeleted='False'
            ' ORDER BY MAC_ComponentNumber ASC'.
            Dim sqlQuery As String = SqlQueryBase & IsExpiryDateStr & IsNonZeroInStockOnlyStr & LocationsListStr & DevicesListStr & ComponentTypesListStr & PartsNumbersListStr & IsPartNotDeletedStr & " ORDER BY MAC_ComponentNumber ASC"
            Dim SqlCmd As New SqlCommand(sqlQuery, SC)
            ' This parameter is always added. The query ignores it when IsExpiryDate is False.
            SqlCmd.Parameters.AddWithValue("@MAC_ExpiryDate", ExpiryDate)
            ' The location list is loaded on every call, even when LocationsList is empty and no
            ' location parameter is needed.
            Dim MyLinkLoc As New clsMALocationList(relVessel.DatabaseConnectionString)
            ' The keys are location titles and the values are stamps. The map is used only to
            ' translate LocationsList below.
            Dim MySLLoc As New SortedList(Of String, String)
            ' Builds a map from location title to ItemStamp. Add throws on a duplicate title, and
            ' that exception is swallowed, so the first location with a given title wins.
            For i = 0 To MyLinkLoc.Count - 1
                Try
                    MySLLoc.Add(MyLinkLoc(i).LocationTitle, MyLinkLoc(i).ItemStamp)
                Catch ex As Exception
                End Try
            Next
            ' LocationsList holds location titles, not stamps. Each title is turned into its
            ' ItemStamp here. A title with no matching location throws here, before the Try, so
            ' the exception reaches the caller.
            For i = 0 To LocationsList.Count - 1
                SqlCmd.Parameters.AddWithValue("@MAC_LocationItemStamp" & i.ToString, MySLLoc(LocationsList(i).ToString).ToString)
            Next
            For i = 0 To DevicesList.Count - 1
                ' Device titles are sent unchanged, so case and trailing spaces are compared by
                ' the column's collation rules.
                SqlCmd.Parameters.AddWithValue("@MAC_DeviceTitle" & i.ToString, DevicesList(i).ToString)
            Next
            For i = 0 To ComponentTypesList.Count - 1
                SqlCmd.Parameters.AddWithValue("@MAC_ComponentType" & i.ToString, ComponentTypesList(i).ToString)
            Next
            ' Part-number parameters are named @MAC_ComponentNumber0 and onwards, matching the
            ' clause built above. The other groups use their own prefixes, so the names never
            ' collide.
            For i = 0 To PartsNumbersList.Count - 1
                SqlCmd.Parameters.AddWithValue("@MAC_ComponentNumber" & i.ToString, PartsNumbersList(i).ToString)
            Next
            ' Only opening, reading and item building are inside this Try. An exception while
            ' building the query or the location map above goes to the caller instead of the
            ' message box.
            Try
                SC.Open()
                Dim sdr As SqlDataReader = SqlCmd.ExecuteReader
                While sdr.Read
                    If sdr.Item("MAC_ItemStamp") IsNot DBNull.Value Then
                        ' The language comes from relVessel.VesselStatus.DBLanguage and not from
                        ' an argument, so every item uses the vessel's database language.
                        Dim MACo As New clsMAComponent(relVessel.DatabaseConnectionString, relVessel.VesselsConnectionString, relVessel.VesselStatus.DBLanguage, False)
                        With MACo
                            .ItemStamp = sdr.Item("MAC_ItemStamp").ToString
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            .IsDeleted = CBool(sdr.Item("MAC_IsDeleted"))
                            .IsLocked = CBool(sdr.Item("MAC_IsLocked"))
                            .IsPart = CBool(sdr.Item("MAC_IsPart"))
                            .IsRunHours = CBool(sdr.Item("MAC_IsRunHours"))
                            .IsExpiryDate = CBool(sdr.Item("MAC_IsExpiryDate"))
                            .IsCriticalEquipment = CBool(sdr.Item("MAC_IsCriticalEquipment"))
                            .IsUsed = CBool(sdr.Item("MAC_IsUsed"))
                            .IsReportRequired = CBool(sdr.Item("MAC_IsReportRequired"))
                            .ComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                            .ComponentNumberOwner = sdr.Item("MAC_ComponentNumberOwner").ToString
                            .ComponentTreeNumber = sdr.Item("MAC_ComponentTreeNumber").ToString
                            .IsSpareComponent = .GetIsSpareComponent
                            .HaveParts = False
                            .IsFound = True
                            .IsSearched = False
                            .ComponentNumberDefault = ""
                            .ComponentTitleUni = sdr.Item("MAC_ComponentTitleUni").ToString
                            .ComponentTitleEng = sdr.Item("MAC_ComponentTitleEng").ToString
                            .DeviceTitle = sdr.Item("MAC_DeviceTitle").ToString
                            .Remarks = sdr.Item("MAC_Remarks").ToString
                            .OwnerCodeNumber = sdr.Item("MAC_OwnerCodeNumber").ToString
                            .CodeNumber = sdr.Item("MAC_CodeNumber").ToString
                            .RunHours = CInt(sdr.Item("MAC_RunHours"))
                            .Notes = sdr.Item("MAC_Notes").ToString
                            .UnitItemStamp = sdr.Item("MAC_UnitItemStamp").ToString
                            .LocationItemStamp = sdr.Item("MAC_LocationItemStamp").ToString
                            .MinInStock = CInt(sdr.Item("MAC_MinInStock"))
                            .MaxInStock = CInt(sdr.Item("MAC_MaxInStock"))
                            .InStock = CInt(sdr.Item("MAC_InStock"))
                            .ExpiryDate = CDate(sdr.Item("MAC_ExpiryDate"))
                            .CatalogNumber = sdr.Item("MAC_CatalogNumber").ToString
                            .CatalogPrice = CSng(sdr.Item("MAC_CatalogPrice"))
                            .CatalogPartDetails = sdr.Item("MAC_CatalogPartDetails").ToString
                            .ManufacturerItemStamp = sdr.Item("MAC_ManufacturerItemStamp").ToString
                            .DrawingItemStamp = sdr.Item("MAC_DrawingItemStamp").ToString
                            .Replaced = sdr.Item("MAC_Replaced").ToString
                            .ComponentType = sdr.Item("MAC_ComponentType").ToString
                            ' UploadAddressesData controls loading unit, location, manufacturer
                            ' and drawings by their stamps. UploadQuantities is only read when
                            ' UploadAddressesData is True. Otherwise all three counts stay 0.
                            If UploadAddressesData Then
                                If UploadQuantities Then
                                    .RequiredToStock = .GetRequiredToStockNumber
                                    .OrderedToStock = .GetOrderedToStockNumber
                                    .Transferred = .GetTransfersStockNumber
                                Else
                                    .RequiredToStock = 0
                                    .OrderedToStock = 0
                                    .Transferred = 0
                                End If
                                .Unit = New clsMAUnit(.UnitItemStamp, .ConnectionString, .VesselsConnectionString, False)
                                .Location = New clsMALocation(.LocationItemStamp, .ConnectionString, False)
                                .Manufacturer = New clsMAAddress(.ManufacturerItemStamp, .ConnectionString, False)
                                .DrawingDefault = New clsMADrawing(.DrawingItemStamp, .ItemStamp, .ConnectionString, False)
                                .Drawings = New clsMADrawingList(.ItemStamp, .ConnectionString)
                            Else
                                .RequiredToStock = 0
                                .OrderedToStock = 0
                                .Transferred = 0
                                .Unit = New clsMAUnit(.ConnectionString, .VesselsConnectionString)
                                .Location = New clsMALocation(.ConnectionString)
                                .Manufacturer = New clsMAAddress(.ConnectionString, True)
                                .DrawingDefault = New clsMADrawing(.ConnectionString)
                                .Drawings = New clsMADrawingList
                            End If
                        End With
                        Me.Add(MACo)
                    End If
                End While
                sdr.Close()
                SC.Close()
            Catch ex As Exception
                SC.Close()
                ' As in the other loaders, a read error shows a message and keeps the rows
                ' gathered so far.
                XtraMessageBox.Show(ex.Message.ToString, "clsMAComponentsList", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' True when any row, including a deleted one, carries this number as a component and not a
    ''' part. A connection or query error returns False, the same as "not found".
    ''' </summary>
    Public Function IsComponentNumber(ByVal ComponentNumber As String, ByVal VesselConnectionString As String) As Boolean
        ' With an empty connection string no query runs and the function returns False.
        Dim ConStr As String = VesselConnectionString
        Dim Res As Boolean = False
        '
        If ConStr <> "" Then
            Dim SC As New SqlConnection(ConStr)
            ' Only the number column is selected, because the function only needs to know whether
            ' a row exists. The number must match exactly, with no wildcard.
            Dim sqlQuery As String = "SELECT MAC_ComponentNumber FROM MAComponents WHERE MAC_ComponentNumber=@MAC_ComponentNumber AND MAC_IsPart='False'"
            Dim SqlCmd As New SqlCommand(sqlQuery, SC)
            SqlCmd.Parameters.AddWithValue("@MAC_ComponentNumber", ComponentNumber)
            '
            Try
                SC.Open()
                Dim sdr As SqlDataReader = SqlCmd.ExecuteReader
                ' Any row sets Res. The loop reads to the end, so several rows with the same
                ' number still give True.
                While sdr.Read
                    Res = True
                End While
                sdr.Close()
                SC.Close()
            Catch ex As Exception
                ' Unlike the constructors, no message is shown. The error is swallowed and Res
                ' keeps False.
                SC.Close()
            End Try
        End If
        '
        Return Res
    End Function

    ''' <summary>
    ''' True when any row, including a deleted one, carries this number as a part. An error returns
    ''' False, the same as "not found".
    ''' </summary>
    Public Function IsPartNumber(ByVal PartNumber As String, ByVal VesselConnectionString As String) As Boolean
        Dim ConStr As String = VesselConnectionString
        Dim Res As Boolean = False
        '
        If ConStr <> "" Then
            Dim SC As New SqlConnection(ConStr)
            ' This is the same test with MAC_IsPart='True'. A number present once as a part and
            ' once as a component makes both this function and IsComponentNumber return True.
            Dim sqlQuery As String = "SELECT MAC_ComponentNumber FROM MAComponents WHERE MAC_ComponentNumber=@MAC_ComponentNumber AND MAC_IsPart='True'"
            Dim SqlCmd As New SqlCommand(sqlQuery, SC)
            SqlCmd.Parameters.AddWithValue("@MAC_ComponentNumber", PartNumber)
            '
            Try
                SC.Open()
                Dim sdr As SqlDataReader = SqlCmd.ExecuteReader
                While sdr.Read
                    Res = True
                End While
                sdr.Close()
                SC.Close()
            Catch ex As Exception
                ' A failure is not reported, so the caller cannot tell it apart from a number that
                ' is not in use.
                SC.Close()
            End Try
        End If
        '
        Return Res
    End Function

    ''' <summary>
    ''' Suggests the next part number for a component. The query includes deleted parts, so a number
    ''' used by a deleted part still counts as taken. Rows are ordered by MAC_ComponentTreeNumber
    ''' descending, so the part with the highest tree number is taken as the last one, not the part
    ''' with the highest number after the dash.
    ''' </summary>
    Public Function GetPredictedNewPartNumber(ByVal ForComponentNumber As String, ByVal VesselConnectionString As String) As String
        ' With an empty connection string no query runs, LastPartNumber stays empty, and the
        ' function still returns ForComponentNumber & '-10' as if the component had no parts.
        Dim ConStr As String = VesselConnectionString
        Dim LastPartNumber As String = ""
        Dim Res As String = ""
        ' num gathers the characters after the last dash, built from right to left by prepending
        ' each one.
        Dim num As String = ""
        '
        If ConStr <> "" Then
            Dim SC As New SqlConnection(ConStr)
            ' Only MAC_ComponentNumber is read, and deleted parts are not filtered out.
            Dim sqlQuery As String = "SELECT MAC_ComponentNumber FROM MAComponents WHERE MAC_ComponentNumberOwner=@MAC_ComponentNumberOwner AND MAC_IsPart='True' ORDER BY MAC_ComponentTreeNumber DESC"
            Dim SqlCmd As New SqlCommand(sqlQuery, SC)
            SqlCmd.Parameters.AddWithValue("@MAC_ComponentNumberOwner", ForComponentNumber)
            '
            Try
                SC.Open()
                Dim sdr As SqlDataReader = SqlCmd.ExecuteReader
                ' Only the first row is used. With the DESC order that is the part with the
                ' highest tree number.
                If sdr.Read Then
                    LastPartNumber = sdr.Item("MAC_ComponentNumber").ToString
                Else
                    LastPartNumber = ""
                End If
                sdr.Close()
                SC.Close()
            Catch ex As Exception
                SC.Close()
                ' A query error returns '' at once. The no-parts case, by contrast, suggests
                ' '-10'.
                Return ""
            End Try
        End If
        '
        If LastPartNumber <> "" Then
            ' Scans the last part number from the right, collecting characters until it reaches a
            ' dash. For example, "4.2.1-30" collects "30", and the result is "4.2.1-40". The step
            ' is always 10. If no dash has a numeric tail before it, Res stays "".
            For i = LastPartNumber.Length - 1 To 0 Step -1
                If LastPartNumber.Substring(i, 1) <> "-" Then
                    num = LastPartNumber.Substring(i, 1) & num
                Else
                    ' The dash is accepted only when the collected tail is numeric. CInt drops
                    ' leading zeros, so '4.2.1-030' becomes '4.2.1-40'.
                    If IsNumeric(num) = True Then
                        ' Substring(0, i) keeps everything before this dash, so only the text
                        ' after the last dash changes.
                        Res = LastPartNumber.Substring(0, i) & "-" & (CInt(num) + 10)
                        Exit For
                    End If
                End If
            Next
        Else
            ' A component with no parts yet starts at "-10". For example, "4.2.1" gives
            ' "4.2.1-10".
            Res = ForComponentNumber & "-10"
        End If
        '
        Return Res
    End Function

    ''' <summary>
    ''' Suggests the next child component number under ForComponentNumber. Parts are excluded, and
    ''' deleted components are included, so their numbers are not handed out again. The newest child
    ''' is the one with the highest MAC_ComponentTreeNumber.
    ''' </summary>
    Public Function GetPredictedNewComponentNumber(ByVal ForComponentNumber As String, ByVal VesselConnectionString As String) As String
        ' With an empty connection string no query runs, and the function returns
        ' ForComponentNumber & '.1' as if there were no children.
        Dim ConStr As String = VesselConnectionString
        Dim LastComponentNumber As String = ""
        Dim Res As String = ""
        ' pointfindFlag records whether any dot was met during the scan. It stays False only for a
        ' number with no dot, and that sends control to the top-level branch at the end.
        Dim pointfindFlag As Boolean = False
        ' lastRMunit collects characters from right to left by prepending. It is not cleared at a
        ' dot, so text already collected stays in it if the scan goes on.
        Dim lastRMunit As String = ""
        '
        If ConStr <> "" Then
            Dim SC As New SqlConnection(ConStr)
            ' Only children that are components count. Their tree numbers decide which child is
            ' newest.
            Dim sqlQuery As String = "SELECT MAC_ComponentNumber FROM MAComponents WHERE MAC_ComponentNumberOwner=@MAC_ComponentNumberOwner AND MAC_IsPart='False' ORDER BY MAC_ComponentTreeNumber DESC"
            Dim SqlCmd As New SqlCommand(sqlQuery, SC)
            SqlCmd.Parameters.AddWithValue("@MAC_ComponentNumberOwner", ForComponentNumber)
            '
            Try
                SC.Open()
                Dim sdr As SqlDataReader = SqlCmd.ExecuteReader
                ' Only the first row is used. Deleted children still count, because the query does
                ' not test MAC_IsDeleted.
                If sdr.Read Then
                    LastComponentNumber = sdr.Item("MAC_ComponentNumber").ToString
                Else
                    LastComponentNumber = ""
                End If
                sdr.Close()
                SC.Close()
            Catch ex As Exception
                SC.Close()
                ' A query error returns '' at once and skips the top-level rule below.
                Return ""
            End Try
        End If
        '
        If LastComponentNumber <> "" Then
            ' Reads the segment after the last dot and adds 1. For example, "4.2.7" gives "4.2.8",
            ' and "4.2.9" gives "4.2.10". If that segment is not numeric, the scan goes on towards
            ' earlier dots.
            For i = LastComponentNumber.Length - 1 To 0 Step -1
                If LastComponentNumber.Substring(i, 1) <> "." Then
                    lastRMunit = LastComponentNumber.Substring(i, 1) & lastRMunit
                Else
                    pointfindFlag = True
                    If IsNumeric(lastRMunit) = True Then
                        ' CInt turns '09' into 9, so '4.2.09' gives '4.2.10'. The Integer sum is
                        ' joined to the text by the & operator.
                        Res = LastComponentNumber.Substring(0, i) & "." & (CInt(lastRMunit) + 1)
                        Exit For
                    End If
                End If
            Next
        Else
            ' With no existing child, numbering starts at ".1". For example, "4.2" gives "4.2.1".
            ' pointfindFlag is set so that the top-level branch below is skipped.
            pointfindFlag = True
            Res = ForComponentNumber & ".1"
        End If
        '
        If pointfindFlag = False Then
            If IsNumeric(lastRMunit) = True Then
                ' A top-level number ending in "9" gets no suggestion and returns "". For example,
                ' "8" gives "9", but "9" and "19" both give "".
                If lastRMunit.Substring(lastRMunit.Length - 1, 1) <> "9" Then
                    ' The Integer sum is converted to text when it is assigned to Res.
                    Res = CInt(lastRMunit) + 1
                Else
                    Res = ""
                End If
            Else
                Res = ""
            End If
        End If
        '
        Return Res
    End Function

    ''' <summary>
    ''' Returns the component numbers that match, in tree order. Parts are included and deleted rows
    ''' are not. An empty connection string or a query error gives an empty list, or a partial one.
    ''' </summary>
    Public Function Find(ByVal StringToFind As String, ByVal VesselConnectionString As String) As ArrayList
        Dim ConStr As String = VesselConnectionString
        ' Res holds component numbers as strings. The stamps selected by both queries are used
        ' only in the NULL test and are not returned.
        Dim Res As New ArrayList
        '
        If ConStr <> "" Then
            ' The keyword must match exactly, including its brackets and spacing. Any other text,
            ' even a close variant, is searched as plain text.
            Select Case StringToFind
                ' This exact bracketed text is a keyword for a search by the critical-equipment
                ' flag, not by text.
                Case "[Critical equipment]"
                    Dim SC As New SqlConnection(ConStr)
                    ' This branch does not test MAC_IsPart, so critical parts come back together
                    ' with critical components.
                    Dim sqlQuery As String = "SELECT MAC_ItemStamp, MAC_ComponentNumber FROM MAComponents WHERE MAC_IsCriticalEquipment='True' AND MAC_IsDeleted='False' ORDER BY MAC_ComponentTreeNumber ASC"
                    Dim SqlCmd As New SqlCommand(sqlQuery, SC)
                    '
                    Try
                        SC.Open()
                        Dim sdr As SqlDataReader = SqlCmd.ExecuteReader
                        While sdr.Read
                            ' And evaluates both column tests every time. A row is listed only
                            ' when neither its stamp nor its number is NULL.
                            If sdr.Item("MAC_ItemStamp") IsNot DBNull.Value And sdr.Item("MAC_ComponentNumber") IsNot DBNull.Value Then
                                Res.Add(sdr.Item("MAC_ComponentNumber").ToString)
                            End If
                        End While
                        sdr.Close()
                        SC.Close()
                    Catch ex As Exception
                        SC.Close()
                    End Try
                ' Every other value, including an empty string, goes to the text search.
                Case Else
                    Dim SC As New SqlConnection(ConStr)
                    ' An empty StringToFind becomes '%%', which matches every non-deleted row
                    ' where at least one of the eleven columns is not NULL.
                    Dim sqlQuery As String = "SELECT MAC_ItemStamp, MAC_ComponentNumber FROM MAComponents WHERE (MAC_ComponentNumber LIKE @Description OR MAC_ComponentTitleUni LIKE @Description OR MAC_ComponentTitleEng LIKE @Description OR MAC_DeviceTitle LIKE @Description OR MAC_Remarks LIKE @Description OR MAC_OwnerCodeNumber LIKE @Description OR MAC_CodeNumber LIKE @Description OR MAC_Notes LIKE @Description OR MAC_CatalogNumber LIKE @Description OR MAC_CatalogPartDetails LIKE @Description OR MAC_ComponentType LIKE @Description) AND MAC_IsDeleted='False' ORDER BY MAC_ComponentTreeNumber ASC"
                    Dim SqlCmd As New SqlCommand(sqlQuery, SC)
                    ' Substring match across eleven text columns. The text is not escaped, so %, _
                    ' and [ in StringToFind act as LIKE wildcards.
                    SqlCmd.Parameters.AddWithValue("@Description", "%" & StringToFind & "%")
                    '
                    Try
                        SC.Open()
                        Dim sdr As SqlDataReader = SqlCmd.ExecuteReader
                        While sdr.Read
                            If sdr.Item("MAC_ItemStamp") IsNot DBNull.Value And sdr.Item("MAC_ComponentNumber") IsNot DBNull.Value Then
                                ' A row that matches in several columns is still listed once,
                                ' because each row is read only once.
                                Res.Add(sdr.Item("MAC_ComponentNumber").ToString)
                            End If
                        End While
                        sdr.Close()
                        SC.Close()
                    Catch ex As Exception
                        SC.Close()
                    End Try
            End Select
        End If
        '
        Return Res
    End Function

    ''' <summary>
    ''' Left-pads a number with zeros up to Lenght. For example, "7" with 3 gives "007". A string
    ''' that already has leading zeros, such as "007", is returned as given. A string longer than
    ''' Lenght is never shortened, and a non-numeric string is padded the same way: "A" gives "00A".
    ''' </summary>
    Public Function NumExtender(ByVal strNumber As String, ByVal Lenght As Integer) As String
        ' Any conversion failure, such as text that is not a number or a value too large for
        ' Integer, goes to the Catch, which pads the original text.
        Try
            ' CInt rounds a decimal, so '7.6' becomes 8. Its length then differs from the text's,
            ' and the second branch pads '7.6' as given.
            Dim Nu As Integer = CInt(strNumber)
            ' CInt drops leading zeros, so equal lengths mean the text had none. In that case the
            ' numeric form is used.
            If Nu.ToString.Length = strNumber.Length Then
                If Nu.ToString.Length = Lenght Then Return Nu.ToString
                If Nu.ToString.Length = Lenght Then Return Nu.ToString
                ' '0' with 3 gives '000', because CInt('0') has the same length as the text and
                ' the numeric form is padded.
                Return Nu.ToString.PadLeft(Lenght, "0"c)
            Else
                ' This branch keeps the caller's own zeros: '07' with 3 gives '007'.
                If strNumber.Length = Lenght Then Return strNumber
                If strNumber.Length = Lenght Then Return strNumber
                Return strNumber.PadLeft(Lenght, "0"c)
            End If
        Catch ex As Exception
            ' Text that is not a number is padded the same way, so '12a' with 5 gives '0012a'.
            Return strNumber.PadLeft(Lenght, "0"c)
        End Try
    End Function

    ''' <summary>
    ''' Right-pads with zeros up to Lenght. For example, "7" with 3 gives "700". A longer string is
    ''' never shortened, and a non-numeric string is padded in the same way.
    ''' </summary>
    Public Function NumCompleter(ByVal strNumber As String, ByVal Lenght As Integer) As String
        Try
            ' The conversion test is the same as in NumExtender, but the zeros go on the right,
            ' which changes the value: '12' with 4 gives '1200'.
            Dim Nu As Integer = CInt(strNumber)
            If Nu.ToString.Length = strNumber.Length Then
                If Nu.ToString.Length = Lenght Then Return Nu.ToString
                If Nu.ToString.Length = Lenght Then Return Nu.ToString
                Return Nu.ToString.PadRight(Lenght, "0"c)
            Else
                ' Leading zeros are kept, and the zeros are added after them: '007' with 5 gives
                ' '00700'.
                If strNumber.Length = Lenght Then Return strNumber
                If strNumber.Length = Lenght Then Return strNumber
                Return strNumber.PadRight(Lenght, "0"c)
            End If
        Catch ex As Exception
            ' Text that is not a number, or an Integer overflow, ends up here and is padded on the
            ' right as given. For example, 'A' with 3 gives 'A00'.
            Return strNumber.PadRight(Lenght, "0"c)
        End Try
    End Function

    ''' <summary>
    ''' No resources are released here. disposedValue only records that Dispose was called.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        ' The flag is set after the check on every call, so it stays True once any Dispose has
        ' run.
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Dispose leaves the list and its items as they are. The components remain in the list and can
    ''' still be read afterwards.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' There is no finalizer in this class, so this call has no effect on this type itself.
        GC.SuppressFinalize(Me)
    End Sub

End Class
