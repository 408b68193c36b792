' Holds one row of the WOItems table and saves it back through insert, edit and delete-flag
' methods. Argument order picks the constructor: vessel first builds a blank item with a fresh
' GUID, work order number first loads the stored row. Each save method looks the row up by
' ItemStamp and writes only when its existence fits the operation. It then adds an export log
' entry (N, E or D) and returns rows affected or a negative code: -1 already exists, -2 or -3 not
' found, -4 no connection string.
Imports System.Data.SqlClient
Public Class clsWOWorkOrderItem
    Implements IDisposable

    ''' <summary>
    ''' Both constructors read Vessel.DatabaseConnectionString at once, so a Nothing vessel raises a
    ''' NullReferenceException.
    ''' </summary>
    Public Vessel As clsVessel
#Region "Properties"
    ' Unique identification number
    Public Property ItemStamp As String
    ' Flag that denotes whether the subject is erased from all lists
    Public Property IsDeleted As Boolean
    ' Flag that denotes whether this Breakdown is spare part related and the spare part its records are attached to in SparePartsEnclosed
    Public Property IsSparePartsEnclosed As Boolean
    ' Flag that denotes whether this Breakdown is also attached to any Purchase Orders in PurchaseOrdersEnclosed
    Public Property IsRequisitionOrdersEnclosed As Boolean
    ' Work order number
    Public Property WorkOrderNumber As String
    ' Spare Part which this WO is associated with
    Public Property SparePartsEnclosed As String
    ' Purchase Orders associated with this WO
    Public Property RequisitionOrdersEnclosed As String
    ' The breakdown description used to form the job
    Public Property BreakDownDescription As String
    ' Ships own location to which the breakdown record is referring to
    Public Property LocationItemStamp As String
    ' Ships own location to which the job refers to
    Public Property LocationCard As String
    ''' <summary>
    ''' Copied from the vessel on construction. The loading constructor sets it to "" when no row is
    ''' found, and every save method then returns -4.
    ''' </summary>
    Public Property ConnectionString As String

    ''' <summary>
    ''' For a new or unfound item this is a clsMALocation built from the connection string alone.
    ''' </summary>
    Public Location As clsMALocation
    ''' <summary>
    ''' Built from the raw SparePartsEnclosed text only when loading. Setting the raw property later
    ''' does not rebuild it, and only the raw strings are saved.
    ''' </summary>
    Public SparePartsEnclosedList As New ArrayList
    Public RequisitionOrdersEnclosedList As New ArrayList
#End Region

#Region "Methods"
    ' Create a new instance using the Vessel to obtain the connection string
    Sub New(ByVal relVessel As clsVessel, ByVal WorkOrderNumber As String, Optional ByVal IsFromExport As Boolean = False)
        Vessel = relVessel
        ' A fresh GUID means UpdateNew finds no row with this stamp and inserts one.
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = Vessel.DatabaseConnectionString

        _IsDeleted = False
        _IsSparePartsEnclosed = False
        _IsRequisitionOrdersEnclosed = False
        _WorkOrderNumber = WorkOrderNumber
        _SparePartsEnclosed = ""
        _RequisitionOrdersEnclosed = ""
        _BreakDownDescription = ""
        _LocationItemStamp = ""
        _LocationCard = ""

        Location = New clsMALocation(Vessel.DatabaseConnectionString)

        SparePartsEnclosedList.Clear()
        RequisitionOrdersEnclosedList.Clear()
    End Sub

    ' Create a new instance using the connection string on the subject vessel
    ' Expects a work order number
    Sub New(ByVal WorkOrderNumber As String, ByVal relVessel As clsVessel, Optional ByVal IsFromExport As Boolean = False)
        Vessel = relVessel
        If WorkOrderNumber <> "" Then
            _WorkOrderNumber = WorkOrderNumber
            _ConnectionString = Vessel.DatabaseConnectionString

            ' With an empty vessel connection string nothing is read, and only WorkOrderNumber and
            ' ConnectionString are set.
            If _ConnectionString <> "" Then
                Dim sC As String = _ConnectionString
                Dim oC As New SqlConnection(sC)
                ' There is no ORDER BY, so if several rows share the number the query does not
                ' decide which one is read; only the first row returned is used.
                Dim sSQL As String = "SELECT * FROM WOItems WHERE WOI_WorkOrderNumber=@WOI_WorkOrderNumber"
                Dim oCmd As New SqlCommand(sSQL, oC)
                oCmd.Parameters.AddWithValue("@WOI_WorkOrderNumber", _WorkOrderNumber)

                Try
                    oC.Open()
                    Dim oRD As SqlDataReader = oCmd.ExecuteReader
                    If oRD.Read Then

                        ' A row without a stamp gets a new GUID in memory, so later saves look up
                        ' that new stamp, not the stored row.
                        If oRD("WOI_ItemStamp") Is System.DBNull.Value Then
                            _ItemStamp = Guid.NewGuid.ToString
                        Else
                            _ItemStamp = oRD("WOI_ItemStamp").ToString
                        End If

                        If oRD("WOI_IsDeleted") Is System.DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = oRD("WOI_IsDeleted")
                        End If

                        ' Any non-null value, even an empty string, sets IsSparePartsEnclosed;
                        ' purchase orders below also need non-empty text.
                        If oRD("WOI_SparePartsEnclosed") Is System.DBNull.Value Then
                            _SparePartsEnclosed = ""
                            _IsSparePartsEnclosed = False
                        Else
                            _SparePartsEnclosed = oRD("WOI_SparePartsEnclosed").ToString
                            _IsSparePartsEnclosed = True
                        End If

                        If oRD("WOI_PurchaseOrdersEnclosed") Is System.DBNull.Value Then
                            _RequisitionOrdersEnclosed = ""
                            _IsRequisitionOrdersEnclosed = False
                        Else
                            _RequisitionOrdersEnclosed = oRD("WOI_PurchaseOrdersEnclosed").ToString
                            If _RequisitionOrdersEnclosed = "" Then
                                _IsRequisitionOrdersEnclosed = False
                            Else
                                _IsRequisitionOrdersEnclosed = True
                            End If
                        End If

                        If oRD("WOI_BreakDownDescription") Is System.DBNull.Value Then
                            _BreakDownDescription = ""
                        Else
                            _BreakDownDescription = oRD("WOI_BreakDownDescription").ToString
                        End If

                        If oRD("WOI_LocationItemStamp") Is System.DBNull.Value Then
                            _LocationItemStamp = ""
                        Else
                            _LocationItemStamp = oRD("WOI_LocationItemStamp").ToString
                        End If

                        ' The card is title, two line feeds, then description. Example: title
                        ' "Engine room" and description "Aft" give "Engine room", a blank line,
                        ' then "Aft".
                        If _LocationItemStamp <> "" Then
                            Location = New clsMALocation(_LocationItemStamp, Vessel.DatabaseConnectionString, False)
                            _LocationCard = Location.LocationTitle & vbLf & vbLf & Location.LocationDescription
                        Else
                            Location = New clsMALocation(Vessel.DatabaseConnectionString)
                            _LocationCard = ""
                        End If

                        ' The stored strings are passed to ParseStringToArray with "#" as the
                        ' separator argument; a flag that is off empties the list instead.
                        If _IsSparePartsEnclosed Then
                            SparePartsEnclosedList = ParseStringToArray(_SparePartsEnclosed, "#")
                        Else
                            SparePartsEnclosedList.Clear()
                        End If

                        If _IsRequisitionOrdersEnclosed Then
                            RequisitionOrdersEnclosedList = ParseStringToArray(_RequisitionOrdersEnclosed, "#")
                        Else
                            RequisitionOrdersEnclosedList.Clear()
                        End If
                    Else
                        ' No row has this number, so the item is reset as blank, with
                        ' ConnectionString and WorkOrderNumber set to "". Saves then return -4
                        ' until ConnectionString is set again.
                        _ItemStamp = Guid.NewGuid.ToString
                        _ConnectionString = ""
                        _IsDeleted = False
                        _IsSparePartsEnclosed = False
                        _IsRequisitionOrdersEnclosed = False
                        _WorkOrderNumber = ""
                        _SparePartsEnclosed = ""
                        _RequisitionOrdersEnclosed = ""
                        _BreakDownDescription = ""
                        _LocationItemStamp = ""
                        _LocationCard = ""

                        Location = New clsMALocation(Vessel.DatabaseConnectionString)

                        SparePartsEnclosedList.Clear()
                        RequisitionOrdersEnclosedList.Clear()
                    End If
                    oRD.Close()
                    oC.Close()
                Catch ex As Exception
                    oC.Close()
                    ' Errors are shown, not thrown. Exit Sub leaves any field not yet assigned at
                    ' its default, Nothing or False.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    Exit Sub
                End Try
            End If
        Else
            ' An empty work order number gives the same blank reset as the not-found case.
            _ItemStamp = Guid.NewGuid.ToString
            _ConnectionString = ""
            _IsDeleted = False
            _IsSparePartsEnclosed = False
            _IsRequisitionOrdersEnclosed = False
            _WorkOrderNumber = ""
            _SparePartsEnclosed = ""
            _RequisitionOrdersEnclosed = ""
            _BreakDownDescription = ""
            _LocationItemStamp = ""
            _LocationCard = ""

            Location = New clsMALocation(Vessel.DatabaseConnectionString)

            SparePartsEnclosedList.Clear()
            RequisitionOrdersEnclosedList.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds LocationCard in the same title, blank line, description form as the loading
    ''' constructor. It does not change LocationItemStamp, which is the value that gets saved.
    ''' </summary>
    Public Sub RefreshCards()
        _LocationCard = Location.LocationTitle & vbLf & vbLf & Location.LocationDescription
    End Sub

    ' Update record which is new to the system and is meant to be added to the database
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim sC As String = _ConnectionString
            Dim oC As New SqlConnection(sC)
            Dim sSQL As String = "SELECT * FROM WOItems WHERE WOI_ItemStamp=@WOI_ItemStamp"
            Dim oCmd As New SqlCommand(sSQL, oC)
            oCmd.Parameters.AddWithValue("@WOI_ItemStamp", _ItemStamp)

            Try
                oC.Open()
                Dim oRd As SqlDataReader = oCmd.ExecuteReader
                ' Inserts only when no row has this ItemStamp. The reader is closed first because
                ' the same connection then runs the INSERT.
                If Not oRd.Read Then
                    oRd.Close()
                    ' The INSERT names no columns, so these seven values must follow the table's
                    ' column order.
                    sSQL = "INSERT INTO WOItems VALUES (@WOI_ItemStamp, @WOI_IsDeleted, @WOI_WorkOrderNumber, @WOI_SparePartsEnclosed, @WOI_PurchaseOrdersEnclosed, @WOI_BreakDownDescription, @WOI_LocationItemStamp)"
                    Dim snCmd As New SqlCommand(sSQL, oC)

                    snCmd.Parameters.AddWithValue("@WOI_ItemStamp", _ItemStamp)
                    snCmd.Parameters.AddWithValue("@WOI_IsDeleted", _IsDeleted)
                    snCmd.Parameters.AddWithValue("@WOI_WorkOrderNumber", _WorkOrderNumber)
                    snCmd.Parameters.AddWithValue("@WOI_SparePartsEnclosed", _SparePartsEnclosed)
                    snCmd.Parameters.AddWithValue("@WOI_PurchaseOrdersEnclosed", _RequisitionOrdersEnclosed)
                    snCmd.Parameters.AddWithValue("@WOI_BreakDownDescription", _BreakDownDescription)
                    snCmd.Parameters.AddWithValue("@WOI_LocationItemStamp", _LocationItemStamp)

                    Dim r As Integer = snCmd.ExecuteNonQuery
                    oC.Close()

                    ' Logged only after the insert ran, with action code N; IsFromExport and
                    ' SyncFileName are passed through to the logger.
                    Dim l As New clsExportLogger("_clsExWOWorkOrderItem", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    l.UpdateNewEntry(IsFromExport)

                    Return r
                Else
                    oC.Close()
                    Return -1
                End If
            Catch ex As Exception
                oC.Close()
                ' After the message the function ends without a Return, so it yields Integer's
                ' default, 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ' Update record which is edited
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Dim oClsOLD As clsWOWorkOrderItem

        If _ConnectionString <> "" Then
            ' Snapshot of the stored row, loaded through the other constructor by the current
            ' WorkOrderNumber rather than ItemStamp. It is compared below to detect a changed
            ' breakdown description.
            oClsOLD = New clsWOWorkOrderItem(WorkOrderNumber, Vessel, False)

            Dim sC As String = _ConnectionString
            Dim oC As New SqlConnection(sC)
            Dim sSQL As String = "SELECT * FROM WOItems WHERE WOI_ItemStamp=@WOI_ItemStamp"
            Dim oCmd As New SqlCommand(sSQL, oC)
            oCmd.Parameters.AddWithValue("@WOI_ItemStamp", _ItemStamp)

            Try
                oC.Open()
                Dim oRd As SqlDataReader = oCmd.ExecuteReader
                If oRd.Read Then
                    oRd.Close()
                    ' The UPDATE does not touch WOI_IsDeleted, so an edit neither sets nor clears
                    ' the delete flag.
                    sSQL = "UPDATE WOItems SET WOI_ItemStamp=@WOI_ItemStamp, WOI_WorkOrderNumber=@WOI_WorkOrderNumber, WOI_SparePartsEnclosed=@WOI_SparePartsEnclosed, WOI_PurchaseOrdersEnclosed=@WOI_PurchaseOrdersEnclosed, WOI_BreakDownDescription=@WOI_BreakDownDescription, WOI_LocationItemStamp=@WOI_LocationItemStamp WHERE WOI_ItemStamp=@WOI_ItemStamp"
                    Dim snCmd As New SqlCommand(sSQL, oC)

                    snCmd.Parameters.AddWithValue("@WOI_ItemStamp", _ItemStamp)
                    snCmd.Parameters.AddWithValue("@WOI_WorkOrderNumber", _WorkOrderNumber)
                    snCmd.Parameters.AddWithValue("@WOI_SparePartsEnclosed", _SparePartsEnclosed)
                    snCmd.Parameters.AddWithValue("@WOI_PurchaseOrdersEnclosed", _RequisitionOrdersEnclosed)
                    snCmd.Parameters.AddWithValue("@WOI_BreakDownDescription", _BreakDownDescription)
                    snCmd.Parameters.AddWithValue("@WOI_LocationItemStamp", _LocationItemStamp)

                    Dim r As Integer = snCmd.ExecuteNonQuery
                    oC.Close()

                    Dim l As New clsExportLogger("_clsExWOWorkOrderItem", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    l.UpdateNewEntry(IsFromExport)

                    If oClsOLD IsNot Nothing Then
                        ' Only a changed breakdown description goes to clsMALogItemItem, with old
                        ' and new text; other edited fields get only the export log entry.
                        If oClsOLD.BreakDownDescription <> BreakDownDescription Then
                            ' Log edit
                            Dim oLog As New clsMALogItemItem(_ItemStamp, "Work order", _WorkOrderNumber, "", "Edit", "Breakdown description", oClsOLD.BreakDownDescription, BreakDownDescription, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            oLog.UpdateNew(False, "")
                        End If
                    End If

                    Return r
                Else
                    oC.Close()
                    ' -2 means no row carries this ItemStamp, so nothing was updated.
                    Return -2
                End If
            Catch ex As Exception
                oC.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ' Flags the record for deletion
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim sC As String = _ConnectionString
            Dim oC As New SqlConnection(sC)
            Dim sSQL As String = "SELECT * FROM WOItems WHERE WOI_ItemStamp=@WOI_ItemStamp"
            Dim oCmd As New SqlCommand(sSQL, oC)
            oCmd.Parameters.AddWithValue("@WOI_ItemStamp", _ItemStamp)

            Try
                oC.Open()
                Dim oRd As SqlDataReader = oCmd.ExecuteReader
                If oRd.Read Then
                    oRd.Close()

                    sSQL = "UPDATE WOItems SET WOI_IsDeleted=@WOI_IsDeleted WHERE WOI_ItemStamp=@WOI_ItemStamp"
                    Dim snCmd As New SqlCommand(sSQL, oC)

                    ' Deletion is only this flag: the row stays in WOItems, and the flag is set in
                    ' memory before the write runs.
                    _IsDeleted = True
                    snCmd.Parameters.AddWithValue("@WOI_ItemStamp", _ItemStamp)
                    snCmd.Parameters.AddWithValue("@WOI_IsDeleted", _IsDeleted)

                    Dim r As Integer = snCmd.ExecuteNonQuery
                    oC.Close()

                    Dim l As New clsExportLogger("_clsExWOWorkOrderItem", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    l.UpdateNewEntry(IsFromExport)

                    ' Returns rows affected; -3 means no row with this stamp, and an exception
                    ' shows the message and returns 0.
                    Return r
                Else
                    oC.Close()
                    Return -3
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean = False ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing is held to release; only the flag is set, so repeated calls have no effect.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
