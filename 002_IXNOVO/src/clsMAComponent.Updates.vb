' Writes the in-memory state of an MA component back to the MAComponents table, each method keyed
' by the row's item stamp. Each method opens its own connection, runs a SELECT to confirm the row
' exists, closes that reader, then runs one UPDATE on the same connection. The full edit, delete
' and undelete paths also record an export-logger entry and item-log entries after the write. The
' full edit additionally compares against a separately constructed copy of the component and, when
' the component number changes, rewrites that number in related requisition, log and transaction
' records. Return values share one convention: rows affected on success, a negative code when the
' row or connection string is missing.
Imports System.Data.SqlClient

Imports DevExpress.XtraEditors
Partial Public Class clsMAComponent
    Implements IDisposable

#Region "Class Variables"

#End Region
#Region "Functions"
    ''' <summary>
    ''' Saves every editable field of this component and then runs the side effects of the edit. It
    ''' returns the row count from the UPDATE, -2 when no row has this item stamp, and -4 when there
    ''' is no connection string. If an exception is caught, the message is shown and the function
    ''' ends without a Return, so Visual Basic returns the Integer default, 0. IsFromExport and
    ''' SyncFileName are only passed through to the export logger.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        ' An empty connection string skips all database work and yields -4, so a caller can tell
        ' "not configured" apart from "row missing".
        If _ConnectionString <> "" Then
            ' The comparison copy is built from the same item stamp and connection strings before
            ' the UPDATE runs. All the change detection further down compares this copy's
            ' properties with the current fields, so it must be created before the write.
            Dim oOldMAComponent As New clsMAComponent(_ItemStamp, _ConnectionString, _VesselsConnectionString, _Language, True, True)

            Dim strConnString As String = _ConnectionString

            Dim conn As New SqlConnection(strConnString)

            ' This query only checks that the row exists. No column from it is read.
            Dim strStm As String = "SELECT * FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp"

            Dim cmd As New SqlCommand(strStm, conn)
            cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)

            Try
                conn.Open()

                Dim reader As SqlDataReader
                reader = cmd.ExecuteReader()
                ' Read returns False when no row matches the stamp, which leads to the -2 branch
                ' without writing anything.
                If reader.Read Then
                    ' The reader must be closed before cmdUpdate executes on the same
                    ' SqlConnection. Without that, ADO.NET refuses a second command while a reader
                    ' is open on the connection.
                    reader.Close()

                    ' Every column in the SET list is overwritten from the object's fields, so any
                    ' field the caller did not load is written back as whatever value the object
                    ' currently holds. MAC_ItemStamp appears in both SET and WHERE and is assigned
                    ' its own value.
                    strStm = "UPDATE MAComponents SET " &
                             "MAC_ItemStamp=@MAC_ItemStamp, " &
                             "MAC_IsLocked=@MAC_IsLocked, " &
                             "MAC_IsPart=@MAC_IsPart, " &
                             "MAC_IsRunHours=@MAC_IsRunHours, " &
                             "MAC_IsExpiryDate=@MAC_IsExpiryDate, " &
                             "MAC_IsCriticalEquipment=@MAC_IsCriticalEquipment, " &
                             "MAC_IsUsed=@MAC_IsUsed, " &
                             "MAC_IsReportRequired=@MAC_IsReportRequired, " &
                             "MAC_ComponentNumber=@MAC_ComponentNumber, " &
                             "MAC_ComponentNumberOwner=@MAC_ComponentNumberOwner, " &
                             "MAC_ComponentTreeNumber=@MAC_ComponentTreeNumber, " &
                             "MAC_ComponentTitleUni=@MAC_ComponentTitleUni, " &
                             "MAC_ComponentTitleEng=@MAC_ComponentTitleEng, " &
                             "MAC_DeviceTitle=@MAC_DeviceTitle, " &
                             "MAC_Remarks=@MAC_Remarks, " &
                             "MAC_OwnerCodeNumber=@MAC_OwnerCodeNumber, " &
                             "MAC_CodeNumber=@MAC_CodeNumber, " &
                             "MAC_Notes=@MAC_Notes, " &
                             "MAC_UnitItemStamp=@MAC_UnitItemStamp, " &
                             "MAC_LocationItemStamp=@MAC_LocationItemStamp, " &
                             "MAC_MinInStock=@MAC_MinInStock, " &
                             "MAC_MaxInStock=@MAC_MaxInStock, " &
                             "MAC_ExpiryDate=@MAC_ExpiryDate, " &
                             "MAC_CatalogNumber=@MAC_CatalogNumber, " &
                             "MAC_CatalogPrice=@MAC_CatalogPrice, " &
                             "MAC_CatalogPartDetails=@MAC_CatalogPartDetails, " &
                             "MAC_ManufacturerItemStamp=@MAC_ManufacturerItemStamp, " &
                             "MAC_DrawingItemStamp=@MAC_DrawingItemStamp, " &
                             "MAC_Replaced=@MAC_Replaced, " &
                             "MAC_ComponentType=@MAC_ComponentType " &
                             "WHERE MAC_ItemStamp=@MAC_ItemStamp"
                    Dim cmdUpdate As New SqlCommand(strStm, conn)

                    ' The tree number is always re-derived from the current component number just
                    ' before binding. The stored tree number therefore follows _ComponentNumber,
                    ' whatever value the field held before.
                    _ComponentTreeNumber = NumExtender(_ComponentNumber, 50)

                    ' Each @name in the SQL text needs exactly one parameter here. AddWithValue
                    ' infers the SQL type from the .NET value, so a field's runtime type decides
                    ' how its column is sent.
                    cmdUpdate.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@MAC_IsLocked", _IsLocked)
                    cmdUpdate.Parameters.AddWithValue("@MAC_IsPart", _IsPart)
                    cmdUpdate.Parameters.AddWithValue("@MAC_IsRunHours", _IsRunHours)
                    cmdUpdate.Parameters.AddWithValue("@MAC_IsExpiryDate", _IsExpiryDate)
                    cmdUpdate.Parameters.AddWithValue("@MAC_IsCriticalEquipment", _IsCriticalEquipment)
                    cmdUpdate.Parameters.AddWithValue("@MAC_IsUsed", _IsUsed)
                    cmdUpdate.Parameters.AddWithValue("@MAC_IsReportRequired", _IsReportRequired)
                    cmdUpdate.Parameters.AddWithValue("@MAC_ComponentNumber", _ComponentNumber)
                    cmdUpdate.Parameters.AddWithValue("@MAC_ComponentNumberOwner", _ComponentNumberOwner)
                    cmdUpdate.Parameters.AddWithValue("@MAC_ComponentTreeNumber", _ComponentTreeNumber)
                    cmdUpdate.Parameters.AddWithValue("@MAC_ComponentTitleUni", _ComponentTitleUni)
                    cmdUpdate.Parameters.AddWithValue("@MAC_ComponentTitleEng", _ComponentTitleEng)
                    cmdUpdate.Parameters.AddWithValue("@MAC_DeviceTitle", _DeviceTitle)
                    cmdUpdate.Parameters.AddWithValue("@MAC_Remarks", _Remarks)
                    cmdUpdate.Parameters.AddWithValue("@MAC_OwnerCodeNumber", _OwnerCodeNumber)
                    cmdUpdate.Parameters.AddWithValue("@MAC_CodeNumber", _CodeNumber)
                    cmdUpdate.Parameters.AddWithValue("@MAC_Notes", _Notes)
                    cmdUpdate.Parameters.AddWithValue("@MAC_UnitItemStamp", _UnitItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@MAC_LocationItemStamp", _LocationItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@MAC_MinInStock", _MinInStock)
                    cmdUpdate.Parameters.AddWithValue("@MAC_MaxInStock", _MaxInStock)
                    cmdUpdate.Parameters.AddWithValue("@MAC_ExpiryDate", _ExpiryDate)
                    cmdUpdate.Parameters.AddWithValue("@MAC_CatalogNumber", _CatalogNumber)
                    cmdUpdate.Parameters.AddWithValue("@MAC_CatalogPrice", _CatalogPrice)
                    cmdUpdate.Parameters.AddWithValue("@MAC_CatalogPartDetails", _CatalogPartDetails)
                    cmdUpdate.Parameters.AddWithValue("@MAC_ManufacturerItemStamp", _ManufacturerItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@MAC_DrawingItemStamp", _DrawingItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@MAC_Replaced", _Replaced)
                    cmdUpdate.Parameters.AddWithValue("@MAC_ComponentType", _ComponentType)

                    ' i is the number of rows the UPDATE matched. Since the stamp was just found
                    ' by the SELECT, a successful write normally gives 1.
                    Dim i As Integer = cmdUpdate.ExecuteNonQuery

                    ' The main connection is closed before the side effects run. Every later step
                    ' opens its own connections through the helper classes.
                    conn.Close()

                    ' The export entry is recorded only after a successful UPDATE. The edit path
                    ' tags it "E", while delete uses "D" and undelete uses "U".
                    Dim oExportLogger As New clsExportLogger("_clsExMAComponent", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    oExportLogger.UpdateNewEntry(IsFromExport)

                    Dim strVesselItemStamp As String
                    If Not oOldMAComponent Is Nothing Then
                        strVesselItemStamp = ""
                        ' The cascade runs only when the component number changed. For example,
                        ' with old number "100" and new number "200", every related record still
                        ' holding "100" is loaded and rewritten to "200".
                        If oOldMAComponent.ComponentNumber <> _ComponentNumber Then
                            ' The current vessel is found by matching its database connection
                            ' string with this component's. If several vessels match, the last one
                            ' enumerated wins. If none match, the stamp stays "" and the vessel
                            ' below is built from an empty stamp.
                            For Each vDBSystem As clsVessel In frmZALVINIA.ZALVINIA.Vessels.Values
                                If vDBSystem.DatabaseConnectionString = _ConnectionString Then
                                    strVesselItemStamp = vDBSystem.ItemStamp
                                End If
                            Next

                            ' This vessel supplies the connection strings for the requisition and
                            ' transaction lookups below.
                            Dim oVessel As New clsVessel(strVesselItemStamp, New clsVesselPathCollection())

                            ' Requisition order headers are looked up by the old component number
                            ' and then saved one by one with the new number.
                            Dim oROAssignedList As New clsRORequisitionOrderHeaderList(oOldMAComponent.ComponentNumber, oVessel, True)

                            For j As Integer = 0 To oROAssignedList.Count - 1
                                oROAssignedList.Item(j).ComponentNumber = _ComponentNumber
                                oROAssignedList.Item(j).UpdateEdit()
                            Next

                            ' Requisition order items are matched by the old number in the
                            ' vessel's database. The vessel's connection strings are passed in,
                            ' not this object's own.
                            Dim oREQList As New clsRORequisitionOrderItemList(oOldMAComponent.ComponentNumber, oVessel.DatabaseConnectionString, oVessel.VesselsConnectionString)

                            For j As Integer = 0 To oREQList.Count - 1
                                oREQList.Item(j).ComponentNumber = _ComponentNumber
                                oREQList.Item(j).UpdateEdit()
                            Next

                            ' Item-log entries are found by this component's item stamp, not by
                            ' number, so they are found both before and after a renumbering. Each
                            ' entry's ItemNumber is then set to the new component number.
                            Dim oMALogItemItemList As New clsMALogItemItemList(_ItemStamp, _ConnectionString)
                            For j As Integer = 0 To oMALogItemItemList.Count - 1
                                oMALogItemItemList.Item(j).ItemNumber = _ComponentNumber
                                oMALogItemItemList.Item(j).UpdateEdit()
                            Next

                            ' Log transactions are matched by the old number in the vessel
                            ' database. Each record is saved through its own UpdateEdit call, and
                            ' nothing here groups these writes into one transaction. If a later
                            ' save throws, the earlier records keep the new number, and the
                            ' exception is handled by the catch block below.
                            Dim oMALogTransactionItemList As New clsMALogTransactionItemList(oOldMAComponent.ComponentNumber, "", oVessel.DatabaseConnectionString)

                            For j As Integer = 0 To oMALogTransactionItemList.Count - 1
                                oMALogTransactionItemList.Item(j).ComponentNumber = _ComponentNumber
                                oMALogTransactionItemList.Item(j).UpdateEdit()
                            Next
                        End If

                    End If

                    If Not oOldMAComponent Is Nothing Then
                        ' Each item-log entry below is labelled "Part" or "Component" according to
                        ' _IsPart. At most one entry is written per field that differs from the
                        ' comparison copy.
                        Dim _strLogName As String = ""

                        If _IsPart = True Then
                            _strLogName = "Part"
                        Else
                            _strLogName = "Component"
                        End If

                        ' Each field comparison writes an entry with a fixed label plus the old
                        ' and new values. For example, a catalog number changed from "A1" to "B2"
                        ' gives an "Edit" entry labelled "Code number" with "A1" and "B2". Fields
                        ' that did not change produce no entry.
                        If _CatalogNumber <> oOldMAComponent.CatalogNumber Then
                            Dim oMALogItemItem As New clsMALogItemItem(_ItemStamp, _strLogName, _ComponentNumber, _ComponentTitleUni, "Edit", "Code number",
                                                                       oOldMAComponent.CatalogNumber, _CatalogNumber, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            oMALogItemItem.UpdateNew()
                        End If
                        If _OwnerCodeNumber <> oOldMAComponent.OwnerCodeNumber Then
                            Dim oMALogItemItem As New clsMALogItemItem(_ItemStamp, _strLogName, _ComponentNumber, _ComponentTitleUni, "Edit", "Owner code number",
                                                                       oOldMAComponent.OwnerCodeNumber, _OwnerCodeNumber, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            oMALogItemItem.UpdateNew()
                        End If
                        If _ComponentTitleUni <> oOldMAComponent.ComponentTitleUni Then
                            Dim oMALogItemItem As New clsMALogItemItem(_ItemStamp, _strLogName, _ComponentNumber, _ComponentTitleUni, "Edit", "Component title",
                                                                       oOldMAComponent.ComponentTitleUni, _ComponentTitleUni, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            oMALogItemItem.UpdateNew()
                        End If
                        If _ComponentTitleEng <> oOldMAComponent.ComponentTitleEng Then
                            Dim oMALogItemItem As New clsMALogItemItem(_ItemStamp, _strLogName, _ComponentNumber, _ComponentTitleUni, "Edit", "Component title english",
                                                                       oOldMAComponent.ComponentTitleEng, _ComponentTitleEng, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            oMALogItemItem.UpdateNew()
                        End If
                        If _DeviceTitle <> oOldMAComponent.DeviceTitle Then
                            Dim oMALogItemItem As New clsMALogItemItem(_ItemStamp, _strLogName, _ComponentNumber, _ComponentTitleUni, "Edit", "Device",
                                                                       oOldMAComponent.DeviceTitle, _DeviceTitle, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            oMALogItemItem.UpdateNew()
                        End If
                        If _ComponentType <> oOldMAComponent.ComponentType Then
                            Dim oMALogItemItem As New clsMALogItemItem(_ItemStamp, _strLogName, _ComponentNumber, _ComponentTitleUni, "Edit", "Component type",
                                                                       oOldMAComponent.ComponentType, _ComponentType, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            oMALogItemItem.UpdateNew()
                        End If
                        ' Boolean flags are logged as readable phrases rather than True/False.
                        ' Changing from False to True gives the old text "Not critical equipment"
                        ' and the new text "Critical equipment".
                        If _IsCriticalEquipment <> oOldMAComponent.IsCriticalEquipment Then
                            Dim str1 As String = ""
                            Dim str2 As String = ""
                            If oOldMAComponent.IsCriticalEquipment = True Then
                                str1 = "Critical equipment"
                            Else
                                str1 = "Not critical equipment"
                            End If
                            If _IsCriticalEquipment = True Then
                                str2 = "Critical equipment"
                            Else
                                str2 = "Not critical equipment"
                            End If
                            Dim oMALogItemItem As New clsMALogItemItem(_ItemStamp, _strLogName, _ComponentNumber, _ComponentTitleUni, "Edit", "Critical equipment component", str1, str2, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            oMALogItemItem.UpdateNew()
                        End If
                        ' The starting values of str1 and str2 are always overwritten by the two
                        ' If blocks that follow.
                        If _IsRunHours <> oOldMAComponent.IsRunHours Then
                            Dim str1 As String = "Run hours component"
                            Dim str2 As String = "Not run hours component"
                            If oOldMAComponent.IsRunHours = True Then
                                str1 = "Run hours component"
                            Else
                                str1 = "Not run hours component"
                            End If
                            If _IsRunHours = True Then
                                str2 = "Run hours component"
                            Else
                                str2 = "Not run hours component"
                            End If
                            ' A run-hours change is pushed to every component in the list built
                            ' from this component number. Each one gets the new flag through
                            ' UpdateIsRunHours, which writes only that column and adds no export
                            ' or log entry of its own.
                            Dim oMAComponentList As New clsMAComponentList(_ComponentNumber, _ConnectionString, _VesselsConnectionString, _Language, True, False)
                            For j As Integer = 0 To oMAComponentList.Count - 1
                                oMAComponentList.Item(j).IsRunHours = _IsRunHours
                                oMAComponentList.Item(j).UpdateIsRunHours()
                            Next
                            Dim oMALogItemItem As New clsMALogItemItem(_ItemStamp, _strLogName, _ComponentNumber, _ComponentTitleUni, "Edit", "Is run hours component", str1, str2, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            oMALogItemItem.UpdateNew()
                        End If
                        ' This comparison writes a log entry only. The spare-component flag is not
                        ' a column in the UPDATE above.
                        If _IsSpareComponent <> oOldMAComponent.IsSpareComponent Then
                            Dim str1 As String = ""
                            Dim str2 As String = ""
                            If oOldMAComponent.IsSpareComponent = True Then
                                str1 = "Spare component"
                            Else
                                str1 = "Not spare component"
                            End If
                            If _IsSpareComponent = True Then
                                str2 = "Spare component"
                            Else
                                str2 = "Not spare component"
                            End If
                            Dim oMALogItemItem As New clsMALogItemItem(_ItemStamp, _strLogName, _ComponentNumber, _ComponentTitleUni, "Edit", "Spare component", str1, str2, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            oMALogItemItem.UpdateNew()
                        End If

                        ' Unit and location are compared by their titles, not by their item
                        ' stamps. Switching to a different unit that has the same title therefore
                        ' writes no log entry.
                        If Unit.UnitTitle <> oOldMAComponent.Unit.UnitTitle Then

                            Dim str1 As String = oOldMAComponent.Unit.UnitTitle
                            Dim str2 As String = Unit.UnitTitle

                            Dim oMALogItemItem As New clsMALogItemItem(_ItemStamp, _strLogName, _ComponentNumber, _ComponentTitleUni, "Edit", "Unit", str1, str2, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            oMALogItemItem.UpdateNew()
                        End If

                        If Location.LocationTitle <> oOldMAComponent.Location.LocationTitle Then

                            Dim str1 As String = oOldMAComponent.Location.LocationTitle
                            Dim str2 As String = Location.LocationTitle

                            Dim oMALogItemItem As New clsMALogItemItem(_ItemStamp, _strLogName, _ComponentNumber, _ComponentTitleUni, "Edit", "Location", str1, str2, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            oMALogItemItem.UpdateNew()
                        End If

                    End If

                    ' The row count from the main UPDATE is returned only after all cascades and
                    ' log entries have finished.
                    Return i
                Else
                    conn.Close()
                    ' -2 means the item stamp was not found by the edit path. The narrower update
                    ' methods use -3 for the same case.
                    Return -2
                End If

            Catch ex As Exception
                ' Close can be called on a connection that is already closed, so this line is
                ' harmless whether the exception came before or after the earlier Close calls.
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        Else
            Return -4
        End If

    End Function
    ''' <summary>
    ''' Soft-deletes the component by setting MAC_IsDeleted, so the row stays in the table. It
    ''' returns the UPDATE row count, -3 when the stamp is not found, -4 without a connection
    ''' string, and 0 after a caught exception, because the function has no Return on that path.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim strConnString As String = _ConnectionString
            Dim conn As New SqlConnection(strConnString)
            Dim strStm As String = "SELECT * FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp"
            Dim cmd As New SqlCommand(strStm, conn)
            cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
            Try
                conn.Open()
                Dim reader As SqlDataReader
                reader = cmd.ExecuteReader()
                If reader.Read Then
                    reader.Close()
                    strStm = "UPDATE MAComponents SET MAC_IsDeleted=@MAC_IsDeleted WHERE MAC_ItemStamp=@MAC_ItemStamp"
                    Dim cmdUpdate As New SqlCommand(strStm, conn)

                    ' The flag is set on the object only after the UPDATE has run, so it does not
                    ' read as deleted if the UPDATE throws.
                    cmdUpdate.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@MAC_IsDeleted", True)

                    Dim i As Integer = cmdUpdate.ExecuteNonQuery
                    _IsDeleted = True

                    conn.Close()

                    ' Export and item-log entries are written only after the flag has been stored,
                    ' and only on the path where the row was found.
                    Dim oExportLogger As New clsExportLogger("_clsExMAComponent", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    oExportLogger.UpdateNewEntry(IsFromExport)

                    ' One "Delete" entry is written, with an empty field name and empty old/new
                    ' values. Only its label differs between parts and components.
                    If _IsPart = True Then
                        Dim oMALogItemItem As New clsMALogItemItem(_ItemStamp, "Part", _ComponentNumber, _ComponentTitleUni, "Delete", "",
                                                                   "", "", frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                        oMALogItemItem.UpdateNew()
                    Else
                        Dim oMALogItemItem As New clsMALogItemItem(_ItemStamp, "Component", _ComponentNumber, _ComponentTitleUni, "Delete", "",
                                                                   "", "", frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                        oMALogItemItem.UpdateNew()
                    End If

                    Return i
                Else
                    conn.Close()
                    Return -3
                End If

            Catch ex As Exception
                ' MessageBoxIcon.Stop and Hand share the same value, so all these error boxes show
                ' the same icon.
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Reverses UpdateDelete by writing False to MAC_IsDeleted. It uses the same return codes, -3
    ''' for a missing row and -4 for no connection string, and records a "U" export entry plus an
    ''' "Undelete" item-log entry.
    ''' </summary>
    Public Function UpdateUnDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim strConnString As String = _ConnectionString
            Dim conn As New SqlConnection(strConnString)
            Dim strStm As String = "SELECT * FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp"
            Dim cmd As New SqlCommand(strStm, conn)
            cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
            Try
                conn.Open()
                Dim reader As SqlDataReader
                reader = cmd.ExecuteReader()
                If reader.Read Then
                    reader.Close()
                    strStm = "UPDATE MAComponents SET MAC_IsDeleted=@MAC_IsDeleted WHERE MAC_ItemStamp=@MAC_ItemStamp"
                    Dim cmdUpdate As New SqlCommand(strStm, conn)

                    ' The object is marked as not deleted before the write.
                    _IsDeleted = False

                    cmdUpdate.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@MAC_IsDeleted", _IsDeleted)

                    Dim i As Integer = cmdUpdate.ExecuteNonQuery

                    conn.Close()

                    ' This export entry follows the same pattern as delete, but with its own tag,
                    ' so a consumer of the export log can tell undeletes apart.
                    Dim oExportLogger As New clsExportLogger("_clsExMAComponent", _ItemStamp, "U", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    oExportLogger.UpdateNewEntry(IsFromExport)

                    If _IsPart = True Then
                        Dim oMALogItemItem As New clsMALogItemItem(_ItemStamp, "Part", _ComponentNumber, _ComponentTitleUni, "Undelete", "",
                                                                   "", "", frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                        oMALogItemItem.UpdateNew()
                    Else
                        Dim oMALogItemItem As New clsMALogItemItem(_ItemStamp, "Component", _ComponentNumber, _ComponentTitleUni, "Undelete", "",
                                                                   "", "", frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                        oMALogItemItem.UpdateNew()
                    End If

                    Return i
                Else
                    conn.Close()
                    Return -3
                End If

            Catch ex As Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Writes only MAC_RunHours from _RunHours. It adds no export or item-log entry, so this change
    ''' is not recorded by the logger calls the full edit uses.
    ''' </summary>
    Public Function UpdateEditRunHours() As Integer
        If _ConnectionString <> "" Then
            Dim strConnString As String = _ConnectionString

            Dim conn As New SqlConnection(strConnString)

            Dim strStm As String = "SELECT * FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp"
            Dim cmd As New SqlCommand(strStm, conn)
            cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)

            Try
                conn.Open()

                Dim reader As SqlDataReader
                reader = cmd.ExecuteReader()
                If reader.Read Then
                    reader.Close()
                    strStm = "UPDATE MAComponents SET MAC_RunHours=@MAC_RunHours WHERE MAC_ItemStamp=@MAC_ItemStamp"
                    Dim cmdUpdate As New SqlCommand(strStm, conn)

                    cmdUpdate.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@MAC_RunHours", _RunHours)

                    ' Returns the row count, -3 when the stamp is not found, or -4 without a
                    ' connection string, matching the other single-column updates.
                    Dim i As Integer = cmdUpdate.ExecuteNonQuery

                    conn.Close()

                    Return i
                Else
                    conn.Close()
                    Return -3
                End If

            Catch ex As Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Writes only MAC_IsRunHours. UpdateEdit calls this on related components after changing their
    ''' IsRunHours property, so the property must be set before the call.
    ''' </summary>
    Public Function UpdateIsRunHours() As Integer
        If _ConnectionString <> "" Then
            Dim strConnString As String = _ConnectionString
            Dim conn As New SqlConnection(strConnString)
            Dim strStm As String = "SELECT * FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp"
            Dim cmd As New SqlCommand(strStm, conn)
            cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
            Try
                conn.Open()
                Dim reader As SqlDataReader
                reader = cmd.ExecuteReader()
                If reader.Read Then
                    reader.Close()
                    strStm = "UPDATE MAComponents SET MAC_IsRunHours=@MAC_IsRunHours WHERE MAC_ItemStamp=@MAC_ItemStamp"
                    Dim cmdUpdate As New SqlCommand(strStm, conn)

                    cmdUpdate.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@MAC_IsRunHours", _IsRunHours)

                    Dim i As Integer = cmdUpdate.ExecuteNonQuery

                    conn.Close()

                    Return i
                Else
                    conn.Close()
                    Return -3
                End If
            Catch ex As Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Writes only MAC_InStock from _InStock. VesselDBSystem takes the place of the global DB
    ''' system used by the other logger calls, which lets the caller tag the export for a specific
    ''' vessel.
    ''' </summary>
    Public Function UpdateEditInStock(ByVal VesselDBSystem As String, Optional ByVal ToExport As Boolean = True) As Integer

        If _ConnectionString <> "" Then
            Dim strConnString As String = _ConnectionString

            Dim conn As New SqlConnection(strConnString)

            Dim strStm As String = "SELECT * FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp"
            Dim cmd As New SqlCommand(strStm, conn)
            cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)

            Try
                conn.Open()

                Dim reader As SqlDataReader
                reader = cmd.ExecuteReader()
                If reader.Read Then
                    reader.Close()
                    strStm = "UPDATE MAComponents SET MAC_InStock=@MAC_InStock WHERE MAC_ItemStamp=@MAC_ItemStamp"
                    Dim cmdUpdate As New SqlCommand(strStm, conn)

                    cmdUpdate.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@MAC_InStock", _InStock)

                    Dim i As Integer = cmdUpdate.ExecuteNonQuery

                    conn.Close()

                    ' Passing ToExport = False skips the export entry entirely. When the entry is
                    ' written, UpdateNewEntry always receives False here, unlike the edit and
                    ' delete paths, which pass IsFromExport through.
                    If ToExport = True Then
                        Dim oExportLogger As New clsExportLogger("_clsExMAComponent", _ItemStamp, "E", VesselDBSystem, _ConnectionString, "", "", "")
                        oExportLogger.UpdateNewEntry(False)
                    End If

                    Return i
                Else
                    conn.Close()
                    Return -3
                End If

            Catch ex As Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        Else
            Return -4
        End If

    End Function
    ''' <summary>
    ''' Writes only MAC_UnitItemStamp. It adds no export entry and no "Unit" item-log entry, so unit
    ''' changes made here do not appear in the logs that UpdateEdit writes.
    ''' </summary>
    Public Function UpdateEditUnit() As Integer
        If _ConnectionString <> "" Then
            Dim strConnString As String = _ConnectionString

            Dim conn As New SqlConnection(strConnString)

            Dim strStm As String = "SELECT * FROM MAComponents WHERE MAC_ItemStamp=@MAC_ItemStamp"
            Dim cmd As New SqlCommand(strStm, conn)
            cmd.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)

            Try
                conn.Open()

                Dim reader As SqlDataReader
                reader = cmd.ExecuteReader()
                If reader.Read Then
                    reader.Close()
                    strStm = "UPDATE MAComponents SET MAC_UnitItemStamp=@MAC_UnitItemStamp WHERE MAC_ItemStamp=@MAC_ItemStamp"
                    Dim cmdUpdate As New SqlCommand(strStm, conn)

                    cmdUpdate.Parameters.AddWithValue("@MAC_ItemStamp", _ItemStamp)
                    cmdUpdate.Parameters.AddWithValue("@MAC_UnitItemStamp", _UnitItemStamp)

                    Dim i As Integer = cmdUpdate.ExecuteNonQuery

                    conn.Close()
                    Return i
                Else
                    conn.Close()
                    Return -3
                End If

            Catch ex As Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        Else
            Return -4
        End If
    End Function
#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' disposedValue records that disposal has run. Later calls change nothing, because the guarded
    ''' block is empty and the flag stays True.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
        End If
        disposedValue = True
    End Sub

    ''' <summary>
    ''' SuppressFinalize tells the garbage collector not to run a finalizer for this instance once
    ''' Dispose has been called.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
