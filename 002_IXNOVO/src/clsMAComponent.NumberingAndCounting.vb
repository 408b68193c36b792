' Manages the numbering, owner lookup, stock counting and first save of a component or part record
' held in the MAComponents table. Component numbers use "." before their trailing numeric segment
' and part numbers use "-", and that segment is what gets counted, incremented or stripped to find
' the owner. SetComponentNumber checks a number with IsFreeNumber and, for non-spare items, keeps
' advancing it with funSetNewComponentNumber until a free one turns up or the segment passes 9999.
' UpdateNew inserts the record only when its number is free; otherwise it reruns that numbering
' and returns -1, and after an insert it writes export and history log entries. Stock figures come
' from requisition, transaction and transfer tables, the transfers from a separate vessels
' database.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Windows.Forms

Partial Public Class clsMAComponent
    Implements IDisposable

#Region "Functions"

    ''' <summary>
    ''' Returns a status string rather than the number itself, which is left in _ComponentNumber.
    ''' The _IsSpareComponent field picks the branch, and spare numbers are only checked, never
    ''' advanced. For example, with "12.3" taken and "12.4" free, one pass of the loop gives "12.4"
    ''' and the result is "ComponentNumberSet".
    ''' </summary>
    Public Function SetComponentNumber(ByVal IsSpareComponent As Boolean) As String ' For Component Add of for Parts

        Dim outResult As String
        outResult = ""

        If _IsSpareComponent = True Then
            If IsFreeNumber(_ComponentNumber) = True Then
                outResult = "SpareComponentNumberSet"
            Else
                outResult = "SpareComponentNumberNotAvailable"
            End If
        Else
            If IsFreeNumber(_ComponentNumber) = True Then
                outResult = "ComponentNumberSet"
            Else

                ' The loop stops on whichever comes first: funSetNewComponentNumber gave up and
                ' returned "", the trailing segment grew past 9999, or IsFreeNumber reports the
                ' number free. Each pass runs one database query through IsFreeNumber.
                Do Until _ComponentNumber = "" OrElse funGetComponentNumberCount(_IsPart) > 9999 OrElse IsFreeNumber(_ComponentNumber) = True
                    _ComponentNumber = funSetNewComponentNumber(_ComponentNumber, _IsPart)
                Loop

                ' Rechecks the same two limits to tell which condition ended the loop. An emptied
                ' number or a segment of 10000 or more both report "ComponentNumberOverload".
                If _ComponentNumber <> "" AndAlso funGetComponentNumberCount(_IsPart) <= 9999 Then
                    outResult = "ComponentNumberSet"
                Else
                    outResult = "ComponentNumberOverload"
                End If

            End If
        End If

        Return outResult

    End Function 'SetComponentNumber

    ''' <summary>
    ''' Reads the trailing numeric segment of the _ComponentNumber field, not of any argument, after
    ''' the last "." for components or the last "-" for parts. Characters are gathered right to left
    ''' until that separator, so "12.9999" gives 9999. If no such separator is followed by a numeric
    ''' tail, it returns 0.
    ''' </summary>
    Private Function funGetComponentNumberCount(ByVal IsPart As Boolean) As Integer

        Dim CharTemp As String
        Dim result As Integer
        CharTemp = ""
        result = 0

        For i = _ComponentNumber.Length - 1 To 0 Step -1

            If IsPart = False Then
                If _ComponentNumber.Substring(i, 1) = "." Then
                    If IsNumeric(CharTemp) = True Then
                        result = CType(CharTemp, Integer)
                        Exit For
                    End If
                Else
                    CharTemp = _ComponentNumber.Substring(i, 1) & CharTemp
                End If
            Else
                If _ComponentNumber.Substring(i, 1) = "-" Then
                    If IsNumeric(CharTemp) = True Then
                        result = CType(CharTemp, Integer)
                        Exit For
                    End If
                Else
                    CharTemp = _ComponentNumber.Substring(i, 1) & CharTemp
                End If

            End If
        Next i

        Return result

    End Function 'funGetComponentNumberCount

    ''' <summary>
    ''' Builds the next number by adding one to the trailing numeric segment. It accepts either "."
    ''' or "-" as the separator while scanning, but writes "." for components and "-" for parts, so
    ''' "12.3" as a component gives "12.4". It returns "" when no separator has a numeric tail, and
    ''' SetComponentNumber treats that as the end of its search.
    ''' </summary>
    Private Function funSetNewComponentNumber(ByVal LastComponentNumber As String, ByVal IsPart As Boolean) As String

        Dim CharTemp As String
        Dim result As String
        CharTemp = ""
        result = ""

        For i = LastComponentNumber.Length - 1 To 0 Step -1

            If LastComponentNumber.Substring(i, 1) <> "." And LastComponentNumber.Substring(i, 1) <> "-" Then
                CharTemp = LastComponentNumber.Substring(i, 1) & CharTemp
            Else
                If IsNumeric(CharTemp) = True Then
                    If IsPart = False Then
                        ' Here + binds tighter than &, so the segment is incremented as a number
                        ' before it is joined: "3" becomes 4, not "31".
                        result = LastComponentNumber.Substring(0, i) & "." & CType(CharTemp, Integer) + 1
                        Exit For
                    Else
                        result = LastComponentNumber.Substring(0, i) & "-" & CType(CharTemp, Integer) + 1
                        Exit For
                    End If
                End If
            End If
        Next i

        Return result

    End Function 'funSetNewComponentNumber

    ''' <summary>
    ''' Derives the owner's number by dropping the last separator and the numeric segment after it.
    ''' For example, "12.4.7" gives "12.4" and "12.4-2" gives "12.4". It returns "" when nothing can
    ''' be stripped.
    ''' </summary>
    Public Function GetOwnerComponentNumber() As String

        Dim CharTemp As String
        Dim result As String
        CharTemp = ""
        result = ""

        ' ----- Check if is Part or Component

        If _ComponentNumber.Length <= 3 Then
            ' Short numbers are handled by position alone. One character means a top-level item
            ' and yields "-1", and two characters yield the first character. Three characters
            ' yield the first character when the middle one is a separator ("1.2" gives "1"), or
            ' else the first two. An empty number falls to Case Else and returns "".
            Select Case _ComponentNumber.Length
                Case 1
                    result = "-1"
                Case 2
                    result = _ComponentNumber.Substring(0, 1)
                Case 3
                    If _ComponentNumber.Substring(1, 1) = "." Or _ComponentNumber.Substring(1, 1) = "-" Then
                        result = _ComponentNumber.Substring(0, 1)
                    Else
                        result = _ComponentNumber.Substring(0, 2)
                    End If
                Case Else
            End Select
            Return result
        End If

        ' ----- Extract Owner of Part / Component

        For i As Integer = _ComponentNumber.Length - 1 To 0 Step -1

            If _ComponentNumber.Substring(i, 1) <> "." And _ComponentNumber.Substring(i, 1) <> "-" Then
                CharTemp = _ComponentNumber.Substring(i, 1) & CharTemp
            Else
                ' A separator only counts when the text gathered after it is numeric. Otherwise
                ' scanning continues leftward and that text is kept.
                If IsNumeric(CharTemp) = True Then

                    result = _ComponentNumber.Substring(0, i)
                    Exit For

                End If
            End If
        Next i

        ' ----- Return Result

        Return result

    End Function

    ''' <summary>
    ''' Returns True only when a connection string is set and no MAComponents row has this exact
    ''' number. A found row, an exception during the query or an empty connection string all give
    ''' False, so uncertain cases count as taken.
    ''' </summary>
    Public Function IsFreeNumber(ByVal Number As String) As Boolean

        If _ConnectionString <> "" Then

            Dim SQLconnection As New SqlConnection(_ConnectionString)
            ' Open sits before the Try, so a failure to connect is not caught here and reaches the
            ' caller.
            SQLconnection.Open()
            Dim SQLquery As String = "SELECT MAC_ComponentNumber FROM MAComponents WHERE MAC_ComponentNumber=@MAC_ComponentNumber"
            Dim SQLcommand As New SqlCommand(SQLquery, SQLconnection)
            SQLcommand.Parameters.AddWithValue("@MAC_ComponentNumber", Number)

            Try

                Dim Reader As SqlDataReader = SQLcommand.ExecuteReader

                If Reader.Read = False Then
                    Reader.Close()
                    SQLconnection.Close()
                    Return True
                Else
                    Reader.Close()
                    SQLconnection.Close()
                End If

            Catch ex As Exception
                SQLconnection.Close()
            End Try

        End If

        Return False

    End Function 'IsFreeNumber

    ''' <summary>
    ''' Checks whether a spare part exists for this component, stored as a part whose number is this
    ''' number with "-0" appended: for "12.4" it looks up "12.4-0". Only a query that runs and finds
    ''' no row returns False. An exception or an empty connection string both return True.
    ''' </summary>
    Public Function HaveSpareComponentItem() As Boolean

        If _ConnectionString <> "" Then

            Dim SQLconnection As New SqlConnection(_ConnectionString)
            SQLconnection.Open()
            Dim SQLquery As String = "SELECT MAC_ComponentNumber FROM MAComponents WHERE MAC_ComponentNumber=@MAC_ComponentNumber AND MAC_IsPart='True'"
            Dim SQLcommand As New SqlCommand(SQLquery, SQLconnection)
            SQLcommand.Parameters.AddWithValue("@MAC_ComponentNumber", _ComponentNumber & "-0")

            Try

                Dim Reader As SqlDataReader = SQLcommand.ExecuteReader

                If Reader.Read = False Then
                    Reader.Close()
                    SQLconnection.Close()
                    Return False
                Else
                    Reader.Close()
                    SQLconnection.Close()
                End If

            Catch ex As Exception
                SQLconnection.Close()
            End Try

            Return True
        End If

        Return True

    End Function 'HaveSpareComponentItem

    ''' <summary>
    ''' Parts never own parts, so they return False without a query. Otherwise the result is also
    ''' cached in _HaveParts, and deleted parts are excluded. When the query fails or no connection
    ''' string is set, both the field and the result are True.
    ''' </summary>
    Public Function HaveComponentParts() As Boolean

        If _IsPart = True Then
            Return False
        End If

        If _ConnectionString <> "" Then

            Dim SQLconnection As New SqlConnection(_ConnectionString)
            SQLconnection.Open()
            Dim SQLquery As String = "SELECT MAC_ComponentNumber FROM MAComponents WHERE MAC_ComponentNumberOwner=@MAC_ComponentNumberOwner AND MAC_IsPart='True' AND MAC_IsDeleted='False'"
            Dim SQLcommand As New SqlCommand(SQLquery, SQLconnection)
            SQLcommand.Parameters.AddWithValue("@MAC_ComponentNumberOwner", _ComponentNumber)

            Try

                Dim Reader As SqlDataReader = SQLcommand.ExecuteReader

                If Reader.Read = False Then
                    Reader.Close()
                    SQLconnection.Close()
                    _HaveParts = False
                    Return False
                Else
                    Reader.Close()
                    SQLconnection.Close()
                    _HaveParts = True
                    Return True
                End If

            Catch ex As Exception
                SQLconnection.Close()
                _HaveParts = True
                Return True
            End Try


        Else

            _HaveParts = True
            Return True

        End If

    End Function 'HaveComponentParts

    ''' <summary>
    ''' A part counts as spare when its trailing number is 0, which matches the "-0" suffix that
    ''' HaveSpareComponentItem looks for. Components and empty numbers are never spare.
    ''' </summary>
    Public Function GetIsSpareComponent() As Boolean

        With Me

            Dim _ComponentNumberCount As Integer = -1

            ' ----- Check Is Component or Part

            If _IsPart = False Then
                Return False
            End If

            If _ComponentNumber.Length = 0 Then
                Return False
            End If

            ' ----- Count numbers

            For i As Integer = _ComponentNumber.Length - 1 To 0 Step -1

                ' The suffix grows one character at a time from the right while it still reads as
                ' a number. The first non-numeric suffix ends the scan, and the last numeric value
                ' decides: "12.4-0" gives True and "12.4-3" gives False. A number whose last
                ' character is non-numeric leaves the count at -1 and gives False. A wholly
                ' numeric number runs out the loop without a Return, so the default False comes
                ' back.
                If IsNumeric(_ComponentNumber.Substring(i, _ComponentNumber.Length - i)) Then
                    _ComponentNumberCount = CInt(_ComponentNumber.Substring(i, _ComponentNumber.Length - i))
                Else

                    If _ComponentNumberCount = 0 Then
                        Return True
                    Else
                        Return False
                    End If

                End If

            Next i

        End With

    End Function 'GetIsSpareComponent

#End Region

    ''' <summary>
    ''' Fills the stock counters and builds the unit, location, manufacturer and drawing objects
    ''' from the current item stamps. Stock figures are computed only for parts, and components get
    ''' zeros. The Get...DataByTitle methods below call into the objects assigned here.
    ''' </summary>
    Public Sub GetComponentData()


        If _IsPart = True Then
            _RequiredToStock = GetRequiredToStockNumber()
            _OrderedToStock = GetOrderedToStockNumber()
            _Transferred = GetTransfersStockNumber()
        Else
            _RequiredToStock = 0
            _OrderedToStock = 0
            _Transferred = 0
        End If

        Unit = New clsMAUnit(_UnitItemStamp, _ConnectionString, _VesselsConnectionString, False)
        Location = New clsMALocation(_LocationItemStamp, _ConnectionString, False)
        Manufacturer = New clsMAAddress(_ManufacturerItemStamp, _ConnectionString, False)
        DrawingDefault = New clsMADrawing(_DrawingItemStamp, _ItemStamp, _ConnectionString, False)
        Drawings = New clsMADrawingList(_ItemStamp, _ConnectionString)


    End Sub 'GetComponentData

#Region "Manufacturer and Unit Functions"

    ''' <summary>
    ''' Loads the manufacturer by name into the object built in GetComponentData, then copies its
    ''' stamp back into ManufacturerItemStamp.
    ''' </summary>
    Public Sub GetManufacturerDataByTitle(ByVal ManufacturerName As String)

        Manufacturer.LoadByName(ManufacturerName)
        ManufacturerItemStamp = Manufacturer.ItemStamp

    End Sub 'GetManufacturerDataByTitle

    Public Sub GetUnitDataByTitle(ByVal UnitName As String, ByVal Language As String)

        ' Only "Polish" and "English" load anything. Any other language skips the load but still
        ' copies whatever stamp the Unit object already holds.
        Select Case Language
            Case "Polish"
                Unit.LoadByName(UnitName)
            Case "English"
                Unit.LoadByNameEng(UnitName)
            Case Else
        End Select
        UnitItemStamp = Unit.ItemStamp

    End Sub 'GetUnitDataByTitle

    Public Sub GetLocationDataByTitle(ByVal LocationName As String)
        Location.LoadByName(LocationName)
        LocationItemStamp = Location.ItemStamp
    End Sub 'GetLocationDataByTitle

    Public Sub GetDrawingDataByTitle(ByVal DrawingName As String)
        DrawingDefault.LoadByName(DrawingName)
        DrawingItemStamp = DrawingDefault.ItemStamp
    End Sub 'GetDrawingDataByTitle

#End Region 'Manufacturer and Unit Functions

#Region "Counting Functions"

    ''' <summary>
    ''' Computes the quantity still expected on active requisition orders. It takes the summed
    ''' expected quantity of this number's order items and subtracts the summed quantity of its "D"
    ''' transactions against those same active orders, so expected 10 and received 4 gives 6. A NULL
    ''' sum counts as 0, and a failed query shows its message and leaves that total at 0.
    ''' </summary>
    Public Function GetRequiredToStockNumber() As Integer

        Dim _TotalExpected As Integer
        _TotalExpected = 0
        Dim _TotalReceived As Integer
        _TotalReceived = 0

        If _ConnectionString <> "" Then

            Dim SQLquery As String
            Dim SQLcommand As SqlCommand
            Dim SQLconnection As New SqlConnection(_ConnectionString)


            ' ----- Count Total Expected

            SQLquery = "SELECT SUM(ROItems.ROI_QuantityExpected) AS TotalExpected " & _
                "FROM ROItems " & _
                "INNER JOIN ROHeaders " & _
                "ON ROItems.ROI_ComponentNumber=@ROI_ComponentNumber AND ROItems.ROI_RequisitionOrderNumber=ROHeaders.ROH_RequisitionOrderNumber AND ROHeaders.ROH_OrderStatus='Active'"
            SQLcommand = New SqlCommand(SQLquery, SQLconnection)
            SQLcommand.Parameters.AddWithValue("@ROI_ComponentNumber", _ComponentNumber)
            Try
                SQLconnection.Open()
                Dim Reader As SqlDataReader = SQLcommand.ExecuteReader
                If Reader.Read = True Then
                    If Reader("TotalExpected") Is DBNull.Value = True Then
                        _TotalExpected = 0
                    Else
                        _TotalExpected = CType(Reader("TotalExpected"), Integer)
                    End If
                Else
                    _TotalExpected = 0
                End If
                Reader.Close()
                ' The connection is closed after each query so the same SqlConnection can be
                ' opened again for the received total.
                SQLconnection.Close()
            Catch ex As Exception
                SQLconnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try


            ' ----- Count Total Received

            SQLquery = "SELECT SUM(MALogTransactions.MAT_Quantity) AS TotalReceived FROM MALogTransactions INNER JOIN ROHeaders ON MALogTransactions.MAT_ComponentNumber=@MAT_ComponentNumber AND MALogTransactions.MAT_Operation='D' AND MALogTransactions.MAT_RequisitionOrder=ROHeaders.ROH_RequisitionOrderNumber AND ROHeaders.ROH_OrderStatus='Active'"
            SQLcommand = New SqlCommand(SQLquery, SQLconnection)
            SQLcommand.Parameters.AddWithValue("@MAT_ComponentNumber", _ComponentNumber)
            Try
                SQLconnection.Open()
                Dim Reader As SqlDataReader = SQLcommand.ExecuteReader
                If Reader.Read = True Then
                    If Reader("TotalReceived") Is DBNull.Value = True Then
                        _TotalReceived = 0
                    Else
                        _TotalReceived = CType(Reader("TotalReceived"), Integer)
                    End If
                Else
                    _TotalReceived = 0
                End If
                Reader.Close()
                SQLconnection.Close()
            Catch ex As Exception
                SQLconnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

        Return _TotalExpected - _TotalReceived

    End Function 'GetRequiredToStockNumber

    ''' <summary>
    ''' Sums active, non-deleted transfers for this number in the vessels database. When nothing
    ''' matches, SUM yields NULL, the conversion to Integer throws, and the Catch leaves the result
    ''' at 0. An empty vessels connection string also gives 0.
    ''' </summary>
    Public Function GetTransfersStockNumber() As Integer

        Dim _Transfers As Integer
        _Transfers = 0

        If _VesselsConnectionString <> "" Then

            Dim SQLquery As String
            Dim SQLcommand As SqlCommand
            Dim SQLconnection As New SqlConnection(VesselsConnectionString)

            SQLquery = "SELECT SUM(TRA_QuantityTransfered) AS Transferred FROM MATransfers WHERE TRA_IsDeleted='False' AND TRA_Status='Active' AND TRA_TransferItemNumber=@TRA_TransferItemNumber"
            SQLcommand = New SqlCommand(SQLquery, SQLconnection)
            SQLcommand.Parameters.AddWithValue("@TRA_TransferItemNumber", _ComponentNumber)

            Try
                SQLconnection.Open()
                Dim Reader As SqlDataReader = SQLcommand.ExecuteReader
                If Reader.Read = True Then
                    _Transfers = CType(Reader("Transferred"), Integer)
                    Reader.Close()
                    SQLconnection.Close()
                End If
            Catch ex As Exception
                SQLconnection.Close()
            End Try

        End If

        Return _Transfers

    End Function 'GetTransfersStockNumber

    ''' <summary>
    ''' Always returns 0, so the ordered-to-stock figure set in GetComponentData is always 0.
    ''' </summary>
    Public Function GetOrderedToStockNumber() As Integer

        Return 0

    End Function 'GetOrderedToStockNumber

#End Region

    ''' <summary>
    ''' Left-pads the text with zeros to the given length so that numbers sort as text: "12.4" at
    ''' length 50 becomes 46 zeros followed by "12.4". Text already that long or longer comes back
    ''' unchanged, because PadLeft never shortens.
    ''' </summary>
    Public Function NumExtender(ByVal strNumber As String, ByVal Lenght As Integer) As String

        Try

            Dim TestInt As Integer = CType(strNumber, Integer)

            ' When the integer's text differs in length from the input, as with "007", the input
            ' text itself is padded. Text that cannot be converted at all, such as "12-4", reaches
            ' the Catch and gets the same padding.
            If TestInt.ToString.Length = strNumber.Length Then

                If TestInt.ToString.Length = Lenght Then
                    Return TestInt.ToString

                Else
                    If TestInt.ToString.Length = Lenght Then
                        Return TestInt.ToString
                    Else
                        Return TestInt.ToString.PadLeft(Lenght, "0")
                    End If

                End If

            Else
                If strNumber.Length = Lenght Then
                    Return strNumber
                Else
                    If strNumber.Length = Lenght Then
                        Return strNumber
                    Else
                        Return strNumber.PadLeft(Lenght, "0")
                    End If

                End If

            End If

        Catch ex As Exception

            Return strNumber.PadLeft(Lenght, "0")

        End Try


    End Function 'NumExtender

    ''' <summary>
    ''' Inserts the record only when its number is not yet in MAComponents, and returns the affected
    ''' row count. If the number is taken, it reruns SetComponentNumber, which may advance
    ''' _ComponentNumber, stores that status string in _ComponentNumberDefault and returns -1 so the
    ''' caller can retry. An empty connection string returns -4.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        If _ConnectionString <> "" Then

            Dim SQLconnection As New SqlConnection(_ConnectionString)
            Dim SQLquery As String = "SELECT * FROM MAComponents WHERE MAC_ComponentNumber=@MAC_ComponentNumber"
            Dim SQLcommand As New SqlCommand(SQLquery, SQLconnection)
            SQLcommand.Parameters.AddWithValue("@MAC_ComponentNumber", _ComponentNumber)

            Try

                SQLconnection.Open()
                Dim Reader As SqlDataReader = SQLcommand.ExecuteReader

                If Reader.Read() = False Then

                    ' The reader must be closed before the INSERT runs on the same connection,
                    ' because by default a SqlConnection allows only one open data reader at a
                    ' time.
                    Reader.Close()

                    ' The INSERT names no columns, so the parameter order here must match the
                    ' column order of MAComponents exactly.
                    SQLquery = "INSERT INTO MAComponents " & _
                              "VALUES (" & _
                        "@MAC_ItemStamp, @MAC_IsDeleted, @MAC_IsLocked, @MAC_IsPart, @MAC_IsRunHours, @MAC_IsExpiryDate, @MAC_IsCriticalEquipment, @MAC_IsUsed, @MAC_IsReportRequired, @MAC_ComponentNumber, @MAC_ComponentNumberOwner, @MAC_ComponentTreeNumber, @MAC_ComponentTitleUni, @MAC_ComponentTitleEng, @MAC_DeviceTitle, @MAC_Remarks, @MAC_OwnerCodeNumber, @MAC_CodeNumber, @MAC_RunHours, @MAC_Notes, @MAC_UnitItemStamp, @MAC_LocationItemStamp, @MAC_MinInStock, @MAC_MaxInStock, @MAC_InStock, @MAC_ExpiryDate, @MAC_CatalogNumber, @MAC_CatalogPrice, @MAC_CatalogPartDetails, @MAC_ManufacturerItemStamp, @MAC_DrawingItemStamp, @MAC_Replaced, @MAC_ComponentType)"

                    SQLcommand = New SqlCommand(SQLquery, SQLconnection)

                    ' The tree number is the component number zero-padded to 50 characters, so
                    ' tree order follows text order.
                    _ComponentTreeNumber = NumExtender(_ComponentNumber, 50)

                    SQLcommand.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
                    SQLcommand.Parameters.AddWithValue("@MAC_IsDeleted", _IsDeleted)
                    SQLcommand.Parameters.AddWithValue("@MAC_IsLocked", _IsLocked)
                    SQLcommand.Parameters.AddWithValue("@MAC_IsPart", _IsPart)
                    SQLcommand.Parameters.AddWithValue("@MAC_IsRunHours", _IsRunHours)
                    SQLcommand.Parameters.AddWithValue("@MAC_IsExpiryDate", _IsExpiryDate)
                    SQLcommand.Parameters.AddWithValue("@MAC_IsCriticalEquipment", _IsCriticalEquipment)
                    SQLcommand.Parameters.AddWithValue("@MAC_IsUsed", _IsUsed)
                    SQLcommand.Parameters.AddWithValue("@MAC_IsReportRequired", _IsReportRequired)
                    SQLcommand.Parameters.AddWithValue("@MAC_ComponentNumber", _ComponentNumber)
                    SQLcommand.Parameters.AddWithValue("@MAC_ComponentNumberOwner", _ComponentNumberOwner)
                    SQLcommand.Parameters.AddWithValue("@MAC_ComponentTreeNumber", _ComponentTreeNumber)
                    SQLcommand.Parameters.AddWithValue("@MAC_ComponentTitleUni", _ComponentTitleUni)
                    SQLcommand.Parameters.AddWithValue("@MAC_ComponentTitleEng", _ComponentTitleEng)
                    SQLcommand.Parameters.AddWithValue("@MAC_DeviceTitle", _DeviceTitle)
                    SQLcommand.Parameters.AddWithValue("@MAC_Remarks", _Remarks)
                    SQLcommand.Parameters.AddWithValue("@MAC_OwnerCodeNumber", _OwnerCodeNumber)
                    SQLcommand.Parameters.AddWithValue("@MAC_CodeNumber", _CodeNumber)
                    SQLcommand.Parameters.AddWithValue("@MAC_RunHours", _RunHours)
                    SQLcommand.Parameters.AddWithValue("@MAC_Notes", _Notes)
                    SQLcommand.Parameters.AddWithValue("@MAC_UnitItemStamp", _UnitItemStamp)
                    SQLcommand.Parameters.AddWithValue("@MAC_LocationItemStamp", _LocationItemStamp)
                    SQLcommand.Parameters.AddWithValue("@MAC_MinInStock", _MinInStock)
                    SQLcommand.Parameters.AddWithValue("@MAC_MaxInStock", _MaxInStock)
                    SQLcommand.Parameters.AddWithValue("@MAC_InStock", _InStock)
                    SQLcommand.Parameters.AddWithValue("@MAC_ExpiryDate", _ExpiryDate)
                    SQLcommand.Parameters.AddWithValue("@MAC_CatalogNumber", _CatalogNumber)
                    SQLcommand.Parameters.AddWithValue("@MAC_CatalogPrice", _CatalogPrice)
                    SQLcommand.Parameters.AddWithValue("@MAC_CatalogPartDetails", _CatalogPartDetails)
                    SQLcommand.Parameters.AddWithValue("@MAC_ManufacturerItemStamp", _ManufacturerItemStamp)
                    SQLcommand.Parameters.AddWithValue("@MAC_DrawingItemStamp", _DrawingItemStamp)
                    SQLcommand.Parameters.AddWithValue("@MAC_Replaced", _Replaced)
                    SQLcommand.Parameters.AddWithValue("@MAC_ComponentType", _ComponentType)
                    Dim I As Integer = SQLcommand.ExecuteNonQuery

                    SQLconnection.Close()

                    ' After a successful insert, an export log entry of type "N" is recorded, then
                    ' a history entry labelled "Part" or "Component" with action "New".
                    Dim ExportLogger As New clsExportLogger("_clsExMAComponent", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    ExportLogger.UpdateNewEntry(IsFromExport)

                    If _IsPart = True Then

                        Dim LogItem1 As New clsMALogItemItem(_ItemStamp, "Part", _ComponentNumber, _ComponentTitleUni, "New", "", "", "", frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                        LogItem1.UpdateNew(False, "")

                    Else

                        Dim LogItem1 As New clsMALogItemItem(_ItemStamp, "Component", _ComponentNumber, _ComponentTitleUni, "New", "", "", "", frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                        LogItem1.UpdateNew(False, "")

                    End If

                    Return I

                Else

                    SQLconnection.Close()

                    _ComponentNumberDefault = SetComponentNumber(_IsSpareComponent)
                    Return -1

                End If

            Catch ex As Exception

                ' On an exception the message is shown and no value is returned explicitly, so the
                ' function falls through and its Integer result is 0.
                SQLconnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else

            Return -4

        End If

    End Function 'UpdateNew

End Class
