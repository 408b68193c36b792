' Represents one line of a requisition order, stored as a row of the ROItems table and keyed by a
' GUID item stamp. Its received quantity, receiving date and status are not stored: they are
' derived from MALogTransactions. The constructors and LoadByItemStamp either read the row or
' start a fresh item. Most of those paths then call GetQuantityReceived, GetDateReceiving and
' SetOrderItemStatus in that order, because the status depends on the quantity just read.
' UpdateNew, UpdateEdit and UpdateDelete each check for the row first, write it, and log the
' change through clsExportLogger as N, E or D. ReceiveItem and SplitPurchaseOrderItem build on
' these methods, writing log transactions or other order items and then saving this item again;
' failures are shown in an XtraMessageBox and reported as integer or string codes.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Implements IDisposable, but Dispose releases nothing. Each database method opens and closes its
''' own SqlConnection, so no connection is held between calls.
''' </summary>
Public Class clsRORequisitionOrderItem
    Implements IDisposable

    ''' <summary>
    ''' GUID text from Guid.NewGuid for new items, or the stamp passed in when loading. Every SELECT
    ''' and UPDATE on ROItems matches on it, and so does the stamp filter in GetQuantityReceived.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' Soft-delete flag. UpdateDelete sets it and writes only this column. UpdateEdit does not
    ''' write it, so an edit never changes the deleted state of the row.
    ''' </summary>
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' True for items built as new. UpdateNew sets it to False only when exactly one row was
    ''' inserted. Loading a found row leaves it at its default False, so the object counts as
    ''' existing.
    ''' </summary>
    Private _IsNew As Boolean
    ''' <summary>
    ''' Set by SplitPurchaseOrderItem on items that were moved or that received split quantities. It
    ''' is stored and loaded, but nothing in this class branches on it.
    ''' </summary>
    Private _IsSplited As Boolean
    ''' <summary>
    ''' Kept in step with the Canceled status. SetOrderItemStatus returns Canceled while this is
    ''' True, sets it True when Canceled is forced and clears it when any other status is forced.
    ''' </summary>
    Private _IsCanceled As Boolean
    Private _RequisitionOrderNumber As String
    ''' <summary>
    ''' Position of the item within its order. A split sets it to 1 in a freshly created order, or
    ''' to the target order's CountItemsInDatabase + 1.
    ''' </summary>
    Private _Count As Integer
    Private _ComponentNumber As String
    Private _ComponentTitle As String
    Private _CodeNumber As String
    Private _CatalogNumber As String
    Private _OwnerNumber As String
    Private _UnitTitle As String
    ''' <summary>
    ''' Quantity asked for. When a partly received item is split, the quantity carried over is
    ''' QuantityOrdered minus QuantityReceived.
    ''' </summary>
    Private _QuantityOrdered As Integer
    ''' <summary>
    ''' Quantity still counted as due. CompleteOrderItem lowers it to the received amount and a
    ''' forced Canceled sets it to 0. Either change makes CanBeReceived return False.
    ''' </summary>
    Private _QuantityExpected As Integer
    ''' <summary>
    ''' Not a column of ROItems. It is zeroed on load and then filled by GetQuantityReceived from
    ''' delivery transactions.
    ''' </summary>
    Private _QuantityReceived As Integer
    ''' <summary>
    ''' Kept as Single and written as given. No method here multiplies it by a quantity.
    ''' </summary>
    Private _UnitPrice As Single
    ''' <summary>
    ''' Written to ROI_OrderItemValue exactly as set from outside. This class never recomputes it
    ''' when quantities change.
    ''' </summary>
    Private _OrderItemValue As Single
    Private _Remarks As String
    Private _OrderingReason As String
    ''' <summary>
    ''' History string: each split appends the source order number followed by '#'. For example ''
    ''' becomes 'A#' after a split from order A, and 'A#B#' after a later split from B.
    ''' </summary>
    Private _SplitFrom As String
    ''' <summary>
    ''' Runs parallel to _SplitFrom, appending the target order number and '#' on each split.
    ''' </summary>
    Private _SplitTo As String
    ''' <summary>
    ''' Derived, not stored. It holds the latest delivery date from MALogTransactions, or today when
    ''' there is none or no connection string is set.
    ''' </summary>
    Private _DateReceiving As Date
    ''' <summary>
    ''' Derived, not stored. SetOrderItemStatus sets it to Not received, Partly received, Completed
    ''' or Canceled, and CanBeReceived and the split code compare against these exact strings.
    ''' </summary>
    Private _OrderItemStatus As String
    ''' <summary>
    ''' Only passed on to clsMAComponent in ReceiveItem.
    ''' </summary>
    Private _Language As String
    ''' <summary>
    ''' Vessel database used for ROItems and MALogTransactions. When it is empty the update methods
    ''' return -4 and the Get methods fall back to 0 or today.
    ''' </summary>
    Private _ConnectionString As String
    ''' <summary>
    ''' Not queried here. It is handed to clsMAComponent in ReceiveItem and to new items created
    ''' during a split.
    ''' </summary>
    Private _VesselsConnectionString As String

    ''' <summary>
    ''' Changing the stamp sends every later load, edit and delete to another row, because all
    ''' statements filter on it.
    ''' </summary>
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property
    ''' <summary>
    ''' Callers can read this to choose between UpdateNew and UpdateEdit. UpdateNew itself decides
    ''' by checking the table, not by this flag.
    ''' </summary>
    Public Property IsNew() As Boolean
        Get
            Return _IsNew
        End Get
        Set(value As Boolean)
            _IsNew = value
        End Set
    End Property
    Public Property IsSplited() As Boolean
        Get
            Return _IsSplited
        End Get
        Set(value As Boolean)
            _IsSplited = value
        End Set
    End Property
    ''' <summary>
    ''' Flag if Item is canceled or not
    ''' </summary>
    Public Property IsCanceled() As Boolean
        Get
            Return _IsCanceled
        End Get
        Set(value As Boolean)
            _IsCanceled = value
        End Set
    End Property
    ''' <summary>
    ''' All RO Items are placed to the RO Head by number.
    ''' </summary>
    Public Property RequisitionOrderNumber() As String
        Get
            Return _RequisitionOrderNumber
        End Get
        Set(value As String)
            _RequisitionOrderNumber = value
        End Set
    End Property
    ''' <summary>
    ''' Number by a sequence for the same category/type
    ''' </summary>
    Public Property Count() As Integer
        Get
            Return _Count
        End Get
        Set(value As Integer)
            _Count = value
        End Set
    End Property
    Public Property ComponentNumber() As String
        Get
            Return _ComponentNumber
        End Get
        Set(value As String)
            _ComponentNumber = value
        End Set
    End Property
    Public Property ComponentTitle() As String
        Get
            Return _ComponentTitle
        End Get
        Set(value As String)
            _ComponentTitle = value
        End Set
    End Property
    Public Property CodeNumber() As String
        Get
            Return _CodeNumber
        End Get
        Set(value As String)
            _CodeNumber = value
        End Set
    End Property
    Public Property CatalogNumber() As String
        Get
            Return _CatalogNumber
        End Get
        Set(value As String)
            _CatalogNumber = value
        End Set
    End Property
    Public Property OwnerNumber() As String
        Get
            Return _OwnerNumber
        End Get
        Set(value As String)
            _OwnerNumber = value
        End Set
    End Property
    Public Property UnitTitle() As String
        Get
            Return _UnitTitle
        End Get
        Set(value As String)
            _UnitTitle = value
        End Set
    End Property
    Public Property QuantityOrdered() As Integer
        Get
            Return _QuantityOrdered
        End Get
        Set(value As Integer)
            _QuantityOrdered = value
        End Set
    End Property
    Public Property QuantityExpected() As Integer
        Get
            Return _QuantityExpected
        End Get
        Set(value As Integer)
            _QuantityExpected = value
        End Set
    End Property
    ''' <summary>
    ''' A value set here is replaced the next time GetQuantityReceived runs, for example inside
    ''' ReceiveItem or CompleteOrderItem.
    ''' </summary>
    Public Property QuantityReceived() As Integer
        Get
            Return _QuantityReceived
        End Get
        Set(value As Integer)
            _QuantityReceived = value
        End Set
    End Property
    Public Property UnitPrice() As Single
        Get
            Return _UnitPrice
        End Get
        Set(value As Single)
            _UnitPrice = value
        End Set
    End Property
    Public Property OrderItemValue() As Single
        Get
            Return _OrderItemValue
        End Get
        Set(value As Single)
            _OrderItemValue = value
        End Set
    End Property
    Public Property Remarks() As String
        Get
            Return _Remarks
        End Get
        Set(value As String)
            _Remarks = value
        End Set
    End Property
    Public Property OrderingReason() As String
        Get
            Return _OrderingReason
        End Get
        Set(value As String)
            _OrderingReason = value
        End Set
    End Property
    ''' <summary>
    ''' Split From To for history of Items. 
    ''' Every Item splitting has own entry and as such has to have all previous Item splitting themselves 
    ''' </summary>
    Public Property SplitFrom() As String
        Get
            Return _SplitFrom
        End Get
        Set(value As String)
            _SplitFrom = value
        End Set
    End Property
    ''' <summary>
    ''' Split To To for history of Items. 
    ''' Every Item splitting has own entry and as such has to have all previous Item splitting themselves 
    ''' </summary>
    Public Property SplitTo() As String
        Get
            Return _SplitTo
        End Get
        Set(value As String)
            _SplitTo = value
        End Set
    End Property
    Public Property DateReceiving() As Date
        Get
            Return _DateReceiving
        End Get
        Set(value As Date)
            _DateReceiving = value
        End Set
    End Property
    ''' <summary>
    ''' Composition status of Not received/Partly received/Completued/Canceled
    ''' </summary>
    Public Property OrderItemStatus() As String
        Get
            Return _OrderItemStatus
        End Get
        Set(value As String)
            _OrderItemStatus = value
        End Set
    End Property
    ''' <summary>
    ''' ' Language to operate
    ''' </summary>
    Public Property Language() As String
        Get
            Return _Language
        End Get
        Set(value As String)
            _Language = value
        End Set
    End Property
    ''' <summary>
    ''' VESSEL-Connection-String assigned from clsVessel
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property
    ''' <summary>
    ''' Connection string for the shared vessels database, kept separate from the vessel's own
    ''' database in ConnectionString.
    ''' </summary>
    Public Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(value As String)
            _VesselsConnectionString = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a blank new item without touching the database. The status stays Not received and the
    ''' received quantity stays 0 until the Get methods are called. Split code fills the fields
    ''' through properties afterwards and saves with UpdateNew.
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String, ByVal VesselsConnectionString As String)
        ' Update new
        _ItemStamp = Guid.NewGuid.ToString
        ' The first argument is the vessel database used for every query in this class; the second
        ' is only forwarded to other objects.
        _ConnectionString = VesselConnectionString
        _VesselsConnectionString = VesselsConnectionString
        _IsDeleted = False
        _IsNew = True
        _IsSplited = False
        _IsCanceled = False
        _RequisitionOrderNumber = RequisitionOrderNumber
        _Count = Count
        _ComponentNumber = ""
        _ComponentTitle = ""
        _CodeNumber = ""
        _CatalogNumber = ""
        _OwnerNumber = ""
        _UnitTitle = ""
        _QuantityOrdered = 0
        _QuantityExpected = 0
        _QuantityReceived = 0
        _UnitPrice = 0
        _OrderItemValue = 0
        _Remarks = ""
        _OrderingReason = ""
        _SplitFrom = ""
        _SplitTo = ""
        ' This constructor never calls GetDateReceiving, so today is kept until one of the Get
        ' methods runs.
        _DateReceiving = Date.Today
        ' Set directly instead of through SetOrderItemStatus. Here an item with QuantityExpected 0
        ' reads Not received, while the other constructors would give Completed.
        _OrderItemStatus = "Not received"
    End Sub
    ''' <summary>
    ''' Creates a new item for a given order and component, then derives quantity, date and status
    ''' from the log at once. Booked transactions for the same order, component number and title
    ''' with an empty item stamp count toward it, because the fresh GUID cannot match a stamped row.
    ''' </summary>
    Public Sub New(ByVal RequisitionOrderNumber As String,
                   ByVal Count As Integer,
                   ByVal ComponentNumber As String,
                   ByVal ComponentTitle As String,
                   ByVal VesselConnectionString As String,
                   ByVal VesselsConnectionString As String)
        ' Update new
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString
        _VesselsConnectionString = VesselsConnectionString
        _IsDeleted = False
        _IsNew = True
        _IsSplited = False
        _IsCanceled = False
        ' The order number and component fields must be set before the three derivation calls,
        ' since both log queries filter on them.
        _RequisitionOrderNumber = RequisitionOrderNumber
        _Count = Count
        _ComponentNumber = ComponentNumber
        _ComponentTitle = ComponentTitle
        _CodeNumber = ""
        _CatalogNumber = ""
        _OwnerNumber = ""
        _UnitTitle = ""
        _QuantityOrdered = 0
        _QuantityExpected = 0
        _QuantityReceived = 0
        _UnitPrice = 0
        _OrderItemValue = 0
        _Remarks = ""
        _OrderingReason = ""
        _SplitFrom = ""
        _SplitTo = ""
        _DateReceiving = Date.Today
        _OrderItemStatus = "Not received"
        ' Order matters, because SetOrderItemStatus reads the _QuantityReceived filled here. With
        ' QuantityExpected still 0 the status ends as Completed, not Not received.
        GetQuantityReceived()
        GetDateReceiving()
        SetOrderItemStatus()
    End Sub
    ''' <summary>
    ''' Loads the ROItems row with this stamp when ItemStamp is not empty, otherwise starts a new
    ''' item with a fresh GUID. With a stamp but an empty connection string nothing is read: only
    ''' the stamp and the two connection strings are set, and every other field keeps its type
    ''' default.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselConnectionString As String, ByVal VesselsConnectionString As String, Optional ByVal IsFromExport As Boolean = False)

        If ItemStamp <> "" Then
            ' Load existing
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            _VesselsConnectionString = VesselsConnectionString
            If _ConnectionString <> "" Then


                Dim vConnectionString As String
                vConnectionString = _ConnectionString

                ' The SELECT is parameterised on the stamp, and only the first returned row is
                ' read.
                Dim MyConnection_Check As New SqlConnection(vConnectionString)
                Dim CommandText_check As String
                CommandText_check = "SELECT * FROM ROItems WHERE ROI_ItemStamp=@ROI_ItemStamp"
                Dim command_check As New SqlCommand(CommandText_check, MyConnection_Check)
                command_check.Parameters.AddWithValue("@ROI_ItemStamp", _ItemStamp)
                Try
                    MyConnection_Check.Open()
                    Dim reader As SqlDataReader = command_check.ExecuteReader()
                    If reader.Read Then
                        ' Every nullable column maps DBNull to False, an empty string or 0, so no
                        ' field of this object ever holds DBNull.
                        If reader.Item("ROI_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(reader.Item("ROI_IsDeleted"))
                        End If
                        If reader.Item("ROI_IsSplited") Is DBNull.Value Then
                            _IsSplited = False
                        Else
                            _IsSplited = CBool(reader.Item("ROI_IsSplited"))
                        End If
                        If reader.Item("ROI_IsCanceled") Is DBNull.Value Then
                            _IsCanceled = False
                        Else
                            _IsCanceled = CBool(reader.Item("ROI_IsCanceled"))
                        End If
                        If reader.Item("ROI_RequisitionOrderNumber") Is DBNull.Value Then
                            _RequisitionOrderNumber = ""
                        Else
                            ' ToString is used for text columns, so any stored type is turned into
                            ' text rather than failing a cast.
                            _RequisitionOrderNumber = reader.Item("ROI_RequisitionOrderNumber").ToString
                        End If
                        If reader.Item("ROI_Count") Is DBNull.Value Then
                            _Count = 0
                        Else
                            _Count = CInt(reader.Item("ROI_Count"))
                        End If
                        If reader.Item("ROI_ComponentNumber") Is DBNull.Value Then
                            _ComponentNumber = ""
                        Else
                            _ComponentNumber = reader.Item("ROI_ComponentNumber").ToString
                        End If
                        If reader.Item("ROI_ComponentTitle") Is DBNull.Value Then
                            _ComponentTitle = ""
                        Else
                            _ComponentTitle = reader.Item("ROI_ComponentTitle").ToString
                        End If
                        If reader.Item("ROI_CodeNumber") Is DBNull.Value Then
                            _CodeNumber = ""
                        Else
                            _CodeNumber = reader.Item("ROI_CodeNumber").ToString
                        End If
                        If reader.Item("ROI_CatalogNumber") Is DBNull.Value Then
                            _CatalogNumber = ""
                        Else
                            _CatalogNumber = reader.Item("ROI_CatalogNumber").ToString
                        End If
                        If reader.Item("ROI_OwnerNumber") Is DBNull.Value Then
                            _OwnerNumber = ""
                        Else
                            _OwnerNumber = reader.Item("ROI_OwnerNumber").ToString
                        End If
                        If reader.Item("ROI_UnitTitle") Is DBNull.Value Then
                            _UnitTitle = ""
                        Else
                            _UnitTitle = reader.Item("ROI_UnitTitle").ToString
                        End If
                        If reader.Item("ROI_QuantityOrdered") Is DBNull.Value Then
                            _QuantityOrdered = 0
                        Else
                            _QuantityOrdered = CInt(reader.Item("ROI_QuantityOrdered"))
                        End If
                        If reader.Item("ROI_QuantityExpected") Is DBNull.Value Then
                            _QuantityExpected = 0
                        Else
                            _QuantityExpected = CInt(reader.Item("ROI_QuantityExpected"))
                        End If
                        ' Received quantity is not a column. It is zeroed here and then recomputed
                        ' by GetQuantityReceived a few lines below.
                        _QuantityReceived = 0
                        If reader.Item("ROI_UnitPrice") Is DBNull.Value Then
                            _UnitPrice = 0
                        Else
                            ' CSng converts the stored price to Single, which can lose precision
                            ' on large or many-digit values.
                            _UnitPrice = CSng(reader.Item("ROI_UnitPrice"))
                        End If
                        If reader.Item("ROI_OrderItemValue") Is DBNull.Value Then
                            _OrderItemValue = 0
                        Else
                            _OrderItemValue = CSng(reader.Item("ROI_OrderItemValue"))
                        End If
                        If reader.Item("ROI_Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = reader.Item("ROI_Remarks").ToString
                        End If
                        If reader.Item("ROI_OrderingReason") Is DBNull.Value Then
                            _OrderingReason = ""
                        Else
                            _OrderingReason = reader.Item("ROI_OrderingReason").ToString
                        End If
                        If reader.Item("ROI_SplitFrom") Is DBNull.Value Then
                            _SplitFrom = ""
                        Else
                            _SplitFrom = reader.Item("ROI_SplitFrom").ToString
                        End If
                        If reader.Item("ROI_SplitTo") Is DBNull.Value Then
                            _SplitTo = ""
                        Else
                            _SplitTo = reader.Item("ROI_SplitTo").ToString
                        End If
                        ' Date and status are reset here and then recomputed by the three calls
                        ' that follow. They run in this order so the status uses the fresh
                        ' received quantity.
                        _DateReceiving = Date.Today
                        _OrderItemStatus = "Not received"
                        GetQuantityReceived()
                        GetDateReceiving()
                        SetOrderItemStatus()
                    Else
                        ' No row with this stamp exists. The object is treated as new but keeps
                        ' the requested stamp, so a later UpdateNew inserts it under that stamp.
                        _ConnectionString = VesselConnectionString
                        _VesselsConnectionString = VesselsConnectionString
                        _IsDeleted = False
                        _IsNew = True
                        _IsSplited = False
                        _IsCanceled = False
                        _RequisitionOrderNumber = RequisitionOrderNumber
                        _Count = Count
                        _ComponentNumber = ComponentNumber
                        _ComponentTitle = ComponentTitle
                        _CodeNumber = ""
                        _CatalogNumber = ""
                        _OwnerNumber = ""
                        _UnitTitle = ""
                        _QuantityOrdered = 0
                        _QuantityExpected = 0
                        _QuantityReceived = 0
                        _UnitPrice = 0
                        _OrderItemValue = 0
                        _Remarks = ""
                        _OrderingReason = ""
                        _SplitFrom = ""
                        _SplitTo = ""
                        _DateReceiving = Date.Today
                        _OrderItemStatus = "Not received"
                        GetQuantityReceived()
                        GetDateReceiving()
                        SetOrderItemStatus()
                    End If
                    ' On success both the reader and the connection are closed. On an exception
                    ' only the connection is closed and the message is shown, and any fields
                    ' already assigned keep their values.
                    reader.Close()
                    MyConnection_Check.Close()
                Catch ex As Exception
                    MyConnection_Check.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Update new
            _ItemStamp = Guid.NewGuid.ToString
            ' Empty stamp: the object gets a fresh GUID and becomes a new item with an empty order
            ' number.
            _ConnectionString = VesselConnectionString
            _VesselsConnectionString = VesselsConnectionString
            _IsDeleted = False
            _IsNew = True
            _IsSplited = False
            _IsCanceled = False
            _RequisitionOrderNumber = ""
            _Count = Count
            _ComponentNumber = ""
            _ComponentTitle = ""
            _CodeNumber = ""
            _CatalogNumber = ""
            _OwnerNumber = ""
            _UnitTitle = ""
            _QuantityOrdered = 0
            _QuantityExpected = 0
            _QuantityReceived = 0
            _UnitPrice = 0
            _OrderItemValue = 0
            _Remarks = ""
            _OrderingReason = ""
            _SplitFrom = ""
            _SplitTo = ""
            _DateReceiving = Date.Today
            _OrderItemStatus = "Not received"
            ' The derivation calls still query the vessel database here, matching log rows on
            ' empty order number and component values.
            GetQuantityReceived()
            GetDateReceiving()
            SetOrderItemStatus()
        End If
    End Sub
    ''' <summary>
    ''' Reloads this object from ROItems by stamp, using the connection strings it already holds. It
    ''' follows the same steps as the loading constructor, and IsNew is left unchanged when the row
    ''' is found. An empty stamp instead resets the object to a new item with a fresh GUID.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)

        If ItemStamp <> "" Then
            ' Load existing
            _ItemStamp = ItemStamp
            ' With no connection string only the stamp changes, and all other fields keep their
            ' previous values.
            If _ConnectionString <> "" Then


                Dim vConnectionString As String
                vConnectionString = _ConnectionString

                Dim MyConnection_Check As New SqlConnection(vConnectionString)
                Dim CommandText_check As String
                CommandText_check = "SELECT * FROM ROItems WHERE ROI_ItemStamp=@ROI_ItemStamp"
                Dim command_check As New SqlCommand(CommandText_check, MyConnection_Check)
                command_check.Parameters.AddWithValue("@ROI_ItemStamp", _ItemStamp)
                Try
                    MyConnection_Check.Open()
                    Dim reader As SqlDataReader = command_check.ExecuteReader()
                    If reader.Read Then
                        If reader.Item("ROI_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(reader.Item("ROI_IsDeleted"))
                        End If
                        If reader.Item("ROI_IsSplited") Is DBNull.Value Then
                            _IsSplited = False
                        Else
                            _IsSplited = CBool(reader.Item("ROI_IsSplited"))
                        End If
                        If reader.Item("ROI_IsCanceled") Is DBNull.Value Then
                            _IsCanceled = False
                        Else
                            _IsCanceled = CBool(reader.Item("ROI_IsCanceled"))
                        End If
                        If reader.Item("ROI_RequisitionOrderNumber") Is DBNull.Value Then
                            _RequisitionOrderNumber = ""
                        Else
                            _RequisitionOrderNumber = reader.Item("ROI_RequisitionOrderNumber").ToString
                        End If
                        If reader.Item("ROI_Count") Is DBNull.Value Then
                            _Count = 0
                        Else
                            _Count = CInt(reader.Item("ROI_Count"))
                        End If
                        If reader.Item("ROI_ComponentNumber") Is DBNull.Value Then
                            _ComponentNumber = ""
                        Else
                            _ComponentNumber = reader.Item("ROI_ComponentNumber").ToString
                        End If
                        If reader.Item("ROI_ComponentTitle") Is DBNull.Value Then
                            _ComponentTitle = ""
                        Else
                            _ComponentTitle = reader.Item("ROI_ComponentTitle").ToString
                        End If
                        If reader.Item("ROI_CodeNumber") Is DBNull.Value Then
                            _CodeNumber = ""
                        Else
                            _CodeNumber = reader.Item("ROI_CodeNumber").ToString
                        End If
                        If reader.Item("ROI_CatalogNumber") Is DBNull.Value Then
                            _CatalogNumber = ""
                        Else
                            _CatalogNumber = reader.Item("ROI_CatalogNumber").ToString
                        End If
                        If reader.Item("ROI_OwnerNumber") Is DBNull.Value Then
                            _OwnerNumber = ""
                        Else
                            _OwnerNumber = reader.Item("ROI_OwnerNumber").ToString
                        End If
                        If reader.Item("ROI_UnitTitle") Is DBNull.Value Then
                            _UnitTitle = ""
                        Else
                            _UnitTitle = reader.Item("ROI_UnitTitle").ToString
                        End If
                        If reader.Item("ROI_QuantityOrdered") Is DBNull.Value Then
                            _QuantityOrdered = 0
                        Else
                            _QuantityOrdered = CInt(reader.Item("ROI_QuantityOrdered"))
                        End If
                        If reader.Item("ROI_QuantityExpected") Is DBNull.Value Then
                            _QuantityExpected = 0
                        Else
                            _QuantityExpected = CInt(reader.Item("ROI_QuantityExpected"))
                        End If
                        ' As in the loading constructor, the stored row carries no received
                        ' quantity, so it is rebuilt from the log.
                        _QuantityReceived = 0
                        If reader.Item("ROI_UnitPrice") Is DBNull.Value Then
                            _UnitPrice = 0
                        Else
                            _UnitPrice = CSng(reader.Item("ROI_UnitPrice"))
                        End If
                        If reader.Item("ROI_OrderItemValue") Is DBNull.Value Then
                            _OrderItemValue = 0
                        Else
                            _OrderItemValue = CSng(reader.Item("ROI_OrderItemValue"))
                        End If
                        If reader.Item("ROI_Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = reader.Item("ROI_Remarks").ToString
                        End If
                        If reader.Item("ROI_OrderingReason") Is DBNull.Value Then
                            _OrderingReason = ""
                        Else
                            _OrderingReason = reader.Item("ROI_OrderingReason").ToString
                        End If
                        If reader.Item("ROI_SplitFrom") Is DBNull.Value Then
                            _SplitFrom = ""
                        Else
                            _SplitFrom = reader.Item("ROI_SplitFrom").ToString
                        End If
                        If reader.Item("ROI_SplitTo") Is DBNull.Value Then
                            _SplitTo = ""
                        Else
                            _SplitTo = reader.Item("ROI_SplitTo").ToString
                        End If
                        _DateReceiving = Date.Today
                        _OrderItemStatus = "Not received"
                        GetQuantityReceived()
                        GetDateReceiving()
                        SetOrderItemStatus()
                    Else
                        ' No row found: the object becomes new under the given stamp. Order
                        ' number, count and component fields keep their current values, because
                        ' these lines read the object's own properties; the other fields are
                        ' reset.
                        _IsDeleted = False
                        _IsNew = True
                        _IsSplited = False
                        _IsCanceled = False
                        _RequisitionOrderNumber = RequisitionOrderNumber
                        _Count = Count
                        _ComponentNumber = ComponentNumber
                        _ComponentTitle = ComponentTitle
                        _CodeNumber = ""
                        _CatalogNumber = ""
                        _OwnerNumber = ""
                        _UnitTitle = ""
                        _QuantityOrdered = 0
                        _QuantityExpected = 0
                        _QuantityReceived = 0
                        _UnitPrice = 0
                        _OrderItemValue = 0
                        _Remarks = ""
                        _OrderingReason = ""
                        _SplitFrom = ""
                        _SplitTo = ""
                        _DateReceiving = Date.Today
                        _OrderItemStatus = "Not received"
                        GetQuantityReceived()
                        GetDateReceiving()
                        SetOrderItemStatus()
                    End If
                    reader.Close()
                    MyConnection_Check.Close()
                Catch ex As Exception
                    MyConnection_Check.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Update new
            _ItemStamp = Guid.NewGuid.ToString
            ' Empty stamp: a fresh GUID is issued and the item is reset to new in the same way.
            ' Order number, count and component fields again keep their current values.
            _IsDeleted = False
            _IsNew = True
            _IsSplited = False
            _IsCanceled = False
            _RequisitionOrderNumber = RequisitionOrderNumber
            _Count = Count
            _ComponentNumber = ComponentNumber
            _ComponentTitle = ComponentTitle
            _CodeNumber = ""
            _CatalogNumber = ""
            _OwnerNumber = ""
            _UnitTitle = ""
            _QuantityOrdered = 0
            _QuantityExpected = 0
            _QuantityReceived = 0
            _UnitPrice = 0
            _OrderItemValue = 0
            _Remarks = ""
            _OrderingReason = ""
            _SplitFrom = ""
            _SplitTo = ""
            _DateReceiving = Date.Today
            _OrderItemStatus = "Not received"
            GetQuantityReceived()
            GetDateReceiving()
            SetOrderItemStatus()
        End If
    End Sub
    ''' <summary>
    ''' Inserts this item only when no row with its stamp exists. It returns the inserted row count
    ''' (1 on success), -1 if the stamp is already present and -4 without a connection string. After
    ''' a shown exception it returns 0, since that path reaches End Function without a Return.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False,
                              Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then


            Dim vConnectionString As String
            vConnectionString = _ConnectionString

            Dim MyConnection_Check As New SqlConnection(vConnectionString)
            Dim CommandText_check As String
            CommandText_check = "SELECT * FROM ROItems WHERE ROI_ItemStamp=@ROI_ItemStamp"
            Dim command_check As New SqlCommand(CommandText_check, MyConnection_Check)
            command_check.Parameters.AddWithValue("@ROI_ItemStamp", _ItemStamp)
            Try
                MyConnection_Check.Open()
                Dim reader As SqlDataReader = command_check.ExecuteReader()

                ' The existence check and the insert share one connection, so the reader is closed
                ' before the insert command runs on it.
                If reader.Read = False Then
                    reader.Close()
                    ' VALUES has no column list, so the 20 parameters must follow the table's
                    ' column order exactly. The derived status, receiving date and received
                    ' quantity are not stored.
                    CommandText_check = "INSERT INTO ROItems VALUES (@ROI_ItemStamp, @ROI_IsDeleted, @ROI_IsSplited, @ROI_IsCanceled, @ROI_RequisitionOrderNumber, @ROI_Count, @ROI_ComponentNumber, @ROI_ComponentTitle, @ROI_CodeNumber, @ROI_CatalogNumber, @ROI_OwnerNumber, @ROI_UnitTitle, @ROI_QuantityOrdered, @ROI_QuantityExpected, @ROI_UnitPrice, @ROI_OrderItemValue, @ROI_Remarks, @ROI_OrderingReason, @ROI_SplitFrom, @ROI_SplitTo)"
                    Dim commandInsert As New SqlCommand(CommandText_check, MyConnection_Check)
                    commandInsert.Parameters.AddWithValue("@ROI_ItemStamp", _ItemStamp)
                    commandInsert.Parameters.AddWithValue("@ROI_IsDeleted", _IsDeleted)
                    commandInsert.Parameters.AddWithValue("@ROI_IsSplited", _IsSplited)
                    commandInsert.Parameters.AddWithValue("@ROI_IsCanceled", _IsCanceled)
                    commandInsert.Parameters.AddWithValue("@ROI_RequisitionOrderNumber", _RequisitionOrderNumber)
                    commandInsert.Parameters.AddWithValue("@ROI_Count", _Count)
                    commandInsert.Parameters.AddWithValue("@ROI_ComponentNumber", _ComponentNumber)
                    commandInsert.Parameters.AddWithValue("@ROI_ComponentTitle", _ComponentTitle)
                    commandInsert.Parameters.AddWithValue("@ROI_CodeNumber", _CodeNumber)
                    commandInsert.Parameters.AddWithValue("@ROI_CatalogNumber", _CatalogNumber)
                    commandInsert.Parameters.AddWithValue("@ROI_OwnerNumber", _OwnerNumber)
                    commandInsert.Parameters.AddWithValue("@ROI_UnitTitle", _UnitTitle)
                    commandInsert.Parameters.AddWithValue("@ROI_QuantityOrdered", _QuantityOrdered)
                    commandInsert.Parameters.AddWithValue("@ROI_QuantityExpected", _QuantityExpected)
                    commandInsert.Parameters.AddWithValue("@ROI_UnitPrice", _UnitPrice)
                    commandInsert.Parameters.AddWithValue("@ROI_OrderItemValue", _OrderItemValue)
                    commandInsert.Parameters.AddWithValue("@ROI_Remarks", _Remarks)
                    commandInsert.Parameters.AddWithValue("@ROI_OrderingReason", _OrderingReason)
                    commandInsert.Parameters.AddWithValue("@ROI_SplitFrom", _SplitFrom)
                    commandInsert.Parameters.AddWithValue("@ROI_SplitTo", _SplitTo)
                    Dim i As Integer
                    i = commandInsert.ExecuteNonQuery
                    ' IsNew becomes False only when exactly one row was inserted.
                    If i = 1 Then
                        _IsNew = False
                    End If
                    ' The connection is closed before logging, and the logger receives the
                    ' connection string rather than this connection.
                    MyConnection_Check.Close()

                    ' Records the insert as 'N' for this stamp. It runs whenever the insert
                    ' statement ran, whatever row count came back.
                    Dim clsExportLogger As New clsExportLogger("_clsExRORequisitionOrderItem",
                                                               _ItemStamp,
                                                               "N",
                                                               frmZALVINIA.ZALVINIA.DBSystem,
                                                               ConnectionString,
                                                               "",
                                                               SyncFileName,
                                                               "")
                    ' IsFromExport goes only to the logger entry and SyncFileName only to its
                    ' constructor; neither changes what is written to ROItems.
                    clsExportLogger.UpdateNewEntry(IsFromExport)
                    Return i
                Else
                    MyConnection_Check.Close()
                    ' -1 means the stamp already exists, and nothing is written or logged.
                    Return -1
                End If
            Catch ex As Exception
                MyConnection_Check.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' -4 means there is no vessel connection string. The same code is used by UpdateEdit,
            ' UpdateDelete and ReceiveItem.
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Overwrites every stored column except ROI_IsDeleted for the row with this stamp. It returns
    ''' the affected row count, -2 if the row is missing, -4 without a connection string, and 0
    ''' after a shown exception. The split and receive code treat only 1 as success.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False,
                               Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then


            Dim vConnectionString As String
            vConnectionString = _ConnectionString

            Dim MyConnection_Check As New SqlConnection(vConnectionString)
            Dim CommandText_check As String
            CommandText_check = "SELECT * FROM ROItems WHERE ROI_ItemStamp=@ROI_ItemStamp"
            Dim command_check As New SqlCommand(CommandText_check, MyConnection_Check)
            command_check.Parameters.AddWithValue("@ROI_ItemStamp", _ItemStamp)
            Try
                MyConnection_Check.Open()
                Dim reader As SqlDataReader = command_check.ExecuteReader()
                ' The row is read only to prove it exists; none of its values are compared with
                ' the object before overwriting.
                If reader.Read Then
                    reader.Close()
                    ' ROI_ItemStamp appears in both SET and WHERE with the same value, so the key
                    ' never changes. ROI_IsDeleted is left to UpdateDelete.
                    CommandText_check = "UPDATE ROItems SET ROI_ItemStamp=@ROI_ItemStamp, ROI_IsSplited=@ROI_IsSplited, ROI_IsCanceled=@ROI_IsCanceled, ROI_RequisitionOrderNumber=@ROI_RequisitionOrderNumber, ROI_Count=@ROI_Count, ROI_ComponentNumber=@ROI_ComponentNumber, ROI_ComponentTitle=@ROI_ComponentTitle, ROI_CodeNumber=@ROI_CodeNumber, ROI_CatalogNumber=@ROI_CatalogNumber, ROI_OwnerNumber=@ROI_OwnerNumber, ROI_UnitTitle=@ROI_UnitTitle, ROI_QuantityOrdered=@ROI_QuantityOrdered, ROI_QuantityExpected=@ROI_QuantityExpected, ROI_UnitPrice=@ROI_UnitPrice, ROI_OrderItemValue=@ROI_OrderItemValue, ROI_Remarks=@ROI_Remarks, ROI_OrderingReason=@ROI_OrderingReason, ROI_SplitFrom=@ROI_SplitFrom, ROI_SplitTo=@ROI_SplitTo WHERE ROI_ItemStamp=@ROI_ItemStamp"
                    Dim commandUpdate As New SqlCommand(CommandText_check, MyConnection_Check)
                    commandUpdate.Parameters.AddWithValue("@ROI_ItemStamp", _ItemStamp)
                    commandUpdate.Parameters.AddWithValue("@ROI_IsSplited", _IsSplited)
                    commandUpdate.Parameters.AddWithValue("@ROI_IsCanceled", _IsCanceled)
                    commandUpdate.Parameters.AddWithValue("@ROI_RequisitionOrderNumber", _RequisitionOrderNumber)
                    commandUpdate.Parameters.AddWithValue("@ROI_Count", _Count)
                    commandUpdate.Parameters.AddWithValue("@ROI_ComponentNumber", _ComponentNumber)
                    commandUpdate.Parameters.AddWithValue("@ROI_ComponentTitle", _ComponentTitle)
                    commandUpdate.Parameters.AddWithValue("@ROI_CodeNumber", _CodeNumber)
                    commandUpdate.Parameters.AddWithValue("@ROI_CatalogNumber", _CatalogNumber)
                    commandUpdate.Parameters.AddWithValue("@ROI_OwnerNumber", _OwnerNumber)
                    commandUpdate.Parameters.AddWithValue("@ROI_UnitTitle", _UnitTitle)
                    commandUpdate.Parameters.AddWithValue("@ROI_QuantityOrdered", _QuantityOrdered)
                    commandUpdate.Parameters.AddWithValue("@ROI_QuantityExpected", _QuantityExpected)
                    commandUpdate.Parameters.AddWithValue("@ROI_UnitPrice", _UnitPrice)
                    commandUpdate.Parameters.AddWithValue("@ROI_OrderItemValue", _OrderItemValue)
                    commandUpdate.Parameters.AddWithValue("@ROI_Remarks", _Remarks)
                    commandUpdate.Parameters.AddWithValue("@ROI_OrderingReason", _OrderingReason)
                    commandUpdate.Parameters.AddWithValue("@ROI_SplitFrom", _SplitFrom)
                    commandUpdate.Parameters.AddWithValue("@ROI_SplitTo", _SplitTo)
                    Dim i As Integer
                    i = commandUpdate.ExecuteNonQuery
                    MyConnection_Check.Close()

                    ' Logged as 'E' after the update, even when no row changed.
                    Dim clsExportLogger As New clsExportLogger("_clsExRORequisitionOrderItem",
                                                               _ItemStamp,
                                                               "E",
                                                               frmZALVINIA.ZALVINIA.DBSystem,
                                                               ConnectionString,
                                                               "",
                                                               SyncFileName,
                                                               "")
                    clsExportLogger.UpdateNewEntry(IsFromExport)
                    Return i
                Else
                    MyConnection_Check.Close()
                    ' -2 means no row has this stamp, so an unsaved item must go through UpdateNew
                    ' first.
                    Return -2
                End If
            Catch ex As Exception
                MyConnection_Check.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Soft-deletes the item by setting ROI_IsDeleted; the row stays in ROItems. It returns the
    ''' affected row count, -3 if the row is missing, -4 without a connection string, and 0 after a
    ''' shown exception.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False,
                                 Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then


            Dim vConnectionString As String
            vConnectionString = _ConnectionString

            Dim MyConnection_Check As New SqlConnection(vConnectionString)
            Dim CommandText_check As String
            CommandText_check = "SELECT * FROM ROItems WHERE ROI_ItemStamp=@ROI_ItemStamp"
            Dim command_check As New SqlCommand(CommandText_check, MyConnection_Check)
            command_check.Parameters.AddWithValue("@ROI_ItemStamp", _ItemStamp)
            Try
                MyConnection_Check.Open()
                Dim reader As SqlDataReader = command_check.ExecuteReader()
                If reader.Read Then
                    reader.Close()
                    CommandText_check = "UPDATE ROItems SET ROI_IsDeleted=@ROI_IsDeleted WHERE ROI_ItemStamp=@ROI_ItemStamp"
                    Dim commandUpdate As New SqlCommand(CommandText_check, MyConnection_Check)
                    ' The in-memory flag is set before the statement runs. From then on
                    ' CanBeReceived, CanBeCanceled and CanBeCompleted on this object return False.
                    _IsDeleted = True
                    commandUpdate.Parameters.AddWithValue("@ROI_ItemStamp", _ItemStamp)
                    commandUpdate.Parameters.AddWithValue("@ROI_IsDeleted", _IsDeleted)
                    Dim i As Integer
                    i = commandUpdate.ExecuteNonQuery
                    MyConnection_Check.Close()

                    ' The connection string is tied to the vessel
                    Dim clsExportLogger As New clsExportLogger("_clsExRORequisitionOrderItem",
                                                               _ItemStamp,
                                                               "D",
                                                               frmZALVINIA.ZALVINIA.DBSystem,
                                                               _ConnectionString,
                                                               "",
                                                               SyncFileName,
                                                               "")
                    ' Logged as 'D' with the same logger arguments as the other updates, apart
                    ' from the operation code.
                    clsExportLogger.UpdateNewEntry(IsFromExport)
                    Return i
                Else
                    MyConnection_Check.Close()
                    ' -3 means no row has this stamp; the in-memory flag is not changed on this
                    ' path.
                    Return -3
                End If
            Catch ex As Exception
                MyConnection_Check.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' OnOrderItemSplit Open creates new spliting with properly updating itself
    ''' OnOrderItemSplit Closed there are three states to be handled 
    ''' 1) Already splited items can not be splited again
    ''' 2) Append originating unreceived items from Splited RO to the last one selected as target
    ''' 3) Append originating partly/complete received items amount to the last one selected as target
    ''' </summary>
    ''' <param name="RequisitionOrderSplitFrom">string of splited From RO</param>
    ''' <param name="RequisitionOrderNumberSplitTo">string of splited To RO</param>
    ''' <param name="SplitToNewRequisitionOrder">boolean if is set split to new RO</param>
    ''' <param name="relVessel">relative vessel object</param>
    ''' <returns>string that holds states of the cases</returns>
    Public Function SplitPurchaseOrderItem(
        ByRef RequisitionOrderSplitFrom As clsRORequisitionOrderHeader,
        ByVal RequisitionOrderNumberSplitTo As String,
        ByVal SplitToNewRequisitionOrder As Boolean,
        ByRef relVessel As clsVessel) As String
        ' Statuses that are not split leave this empty string as the result.
        Dim ReturnStatus As String = ""
        ' Holds the result of the most recent save. Each step continues only when it equals 1.
        Dim i As Integer = 0

        ' True builds a new requisition order as the target; False moves into the existing order
        ' named by RequisitionOrderNumberSplitTo.
        Select Case SplitToNewRequisitionOrder
            Case True
                ' Only Not received and Partly received items may move to a new order. For any
                ' other status the function returns before any header is created.
                If _OrderItemStatus <> "Not received" And _OrderItemStatus <> "Partly received" Then
                    Return ReturnStatus
                End If
                ' Append Items to new RO
                ' Create new RO and append items values to new RO
                Dim roh As New clsRORequisitionOrderHeader(relVessel, RequisitionOrderSplitFrom.ComponentNumber, RequisitionOrderSplitFrom.Language, False)
                ' The new header copies component, language, technical manager and department from
                ' the source order and gets a fixed title.
                roh.RequisitionOrderTitle = "[New order for split]"
                roh.TechnicalManagerItemStamp = RequisitionOrderSplitFrom.TechnicalManagerItemStamp
                roh.GeneralDepartment = RequisitionOrderSplitFrom.GeneralDepartment
                ' The new order number is assigned from the source department before the header is
                ' saved. The items written next refer to that number.
                roh.SetRequisitionOrderNumber(RequisitionOrderSplitFrom.GeneralDepartment, True)
                i = roh.UpdateNew(False)
                Dim roi As clsRORequisitionOrderItem

                ' Items are touched only after the header insert returned 1. Otherwise the result
                ' is 'ErrNewRO' and this item is unchanged.
                If i = 1 Then
                    ' Success to update head of new RO
                    ' So Add on Splited from RO Originating item appending it to new RO
                    Select Case _OrderItemStatus
                        Case "Not received"
                            ' If orignating item is not received
                            '   Simply reassign a new single Item to new RO
                            _IsSplited = True
                            ' History grows by one hop. With SplitFrom '' in source order A moving
                            ' to new order B, SplitFrom becomes 'A#' and SplitTo 'B#'.
                            _SplitFrom = _SplitFrom & _RequisitionOrderNumber & "#"
                            _SplitTo = _SplitTo & roh.RequisitionOrderNumber & "#"
                            ' The whole item moves: its own row is re-pointed at the new order,
                            ' and no new row is created.
                            _RequisitionOrderNumber = roh.RequisitionOrderNumber
                            ' It is the only item of the new order, so its position is 1.
                            _Count = 1
                            ' A single UpdateEdit stores the move, the history and the new
                            ' position together.
                            i = UpdateEdit(False)
                            If i = 1 Then
                                ' If updating of originating Item in new RO is successfull
                                ReturnStatus = "SplitWithRemove"
                            Else
                                ReturnStatus = "ErrSplitItemToNewRO"
                            End If
                        Case "Partly received"
                            ' If originating item is partly received
                            ' then create a complete new Item in new RO
                            '   assigning everything from splited Item 
                            '   and assigning quantities ordered, expected amd received
                            '   to be equal from the remains of the originating split Item quantity
                            ' and updating originating non received/expected Item to be considered received/completed
                            roi = New clsRORequisitionOrderItem(relVessel.DatabaseConnectionString, relVessel.VesselsConnectionString)
                            roi.CatalogNumber = _CatalogNumber
                            roi.CodeNumber = _CodeNumber
                            roi.ComponentNumber = _ComponentNumber
                            roi.ComponentTitle = _ComponentTitle
                            roi.IsSplited = True
                            roi.OrderingReason = _OrderingReason
                            roi.OwnerNumber = _OwnerNumber
                            ' Example of the remainder: ordered 10 with 4 received gives 6 ordered
                            ' and 6 expected on the new item.
                            roi.QuantityOrdered = _QuantityOrdered - _QuantityReceived
                            roi.QuantityExpected = roi.QuantityOrdered
                            roi.Remarks = _Remarks
                            roi.RequisitionOrderNumber = roh.RequisitionOrderNumber
                            ' Next position after the items the new order already holds in the
                            ' database.
                            roi.Count = roh.CountItemsInDatabase + 1
                            ' The new item inherits this item's history plus one hop. This item's
                            ' own SplitFrom and SplitTo stay as they were.
                            roi.SplitFrom = _SplitFrom & _RequisitionOrderNumber & "#"
                            roi.SplitTo = _SplitTo & roh.RequisitionOrderNumber & "#"
                            roi.UnitPrice = _UnitPrice
                            roi.UnitTitle = _UnitTitle
                            ' The new row is saved before this item is closed, so a failed insert
                            ' leaves the source item unchanged.
                            i = roi.UpdateNew(False)
                            If i = 1 Then
                                ' Success to update new Item in new RO

                                ' Finalizing splited from Item
                                CompleteOrderItem()
                                ' CompleteOrderItem has already lowered QuantityExpected to the
                                ' received amount, for example 4 of 10, and set status Completed.
                                ' This save stores that change.
                                i = UpdateEdit(False)
                                If i = 1 Then
                                    ' Success to update originating splited Item
                                    ReturnStatus = "SplitPartlyReceived"
                                Else
                                    ' Messageboxes should be called by invoking methods
                                    ReturnStatus = "ErrSplitItemToEditRO"
                                End If
                            Else
                                ' Messageboxes should be called by invoking methods
                                ReturnStatus = "ErrSplitItemToNewRO"
                            End If
                        ' Completed and canceled items, and a status of Nothing, are not
                        ' split. No head is created for them and "" is returned.
                        Case Else
                    End Select
                Else
                    ' Messageboxes should be called by invoking methods
                    ReturnStatus = "ErrNewRO"
                End If
            ' Existing target order: RequisitionOrderNumberSplitTo must be set. An empty value
            ' returns 'ErrEditNoSplitToNumber' without loading anything.
            Case False
                ' Append items to existent RO
                If RequisitionOrderNumberSplitTo <> "" Then

                    ' Load from and to RO objects
                    Dim rohTo As New clsRORequisitionOrderHeader(RequisitionOrderNumberSplitTo, relVessel, True, False)

                    ' Check if Item can be transfered to target RO
                    ' by searching target RO 
                    Dim position As Integer
                    ' -1 means CanSplitItem found no matching item in the target. Any other value
                    ' is used as an index into rohTo.RequisitionOrderItems.
                    position = -1
                    position = rohTo.CanSplitItem(Me)
                    Dim roi As clsRORequisitionOrderItem
                    ' There is no status guard before this point, so the target header is loaded
                    ' for every status. Only the first two cases change anything.
                    Select Case _OrderItemStatus
                        Case "Not received"
                            ' If orignating item is not received
                            ' and this Item is not located in target RO
                            '   move this entire Item to target RO
                            If position = -1 Then
                                ' Now Item can be added to Target RO
                                _IsSplited = True
                                ' The history hop is built the same way as in the new-order
                                ' branch, but uses the given target number.
                                _SplitFrom = _SplitFrom & _RequisitionOrderNumber & "#"
                                _SplitTo = _SplitTo & RequisitionOrderNumberSplitTo & "#"
                                ' The moved item now belongs to the target order and takes the
                                ' next position there.
                                _RequisitionOrderNumber = RequisitionOrderNumberSplitTo
                                _Count = rohTo.CountItemsInDatabase + 1
                                i = UpdateEdit(False)
                                If i = 1 Then
                                    ' Success to move item to target requisition order
                                    ReturnStatus = "SplitWithRemove"
                                Else
                                    ' Messageboxes should be called by invoking methods
                                    ReturnStatus = "ErrSplitItemToEditRO"
                                End If
                            Else
                                ' Item is already located in Target RO so its quantities are added there
                                rohTo.RequisitionOrderItems(position).QuantityOrdered += _QuantityOrdered
                                ' Merge into the matching target item. With the target at 5
                                ' ordered and 5 expected, and this item at 3 and 3, the target
                                ' becomes 8 and 8.
                                rohTo.RequisitionOrderItems(position).QuantityExpected += _QuantityExpected
                                rohTo.RequisitionOrderItems(position).IsSplited = True
                                ' The target's history is replaced by this item's history plus one
                                ' hop, not appended to the target's own history.
                                rohTo.RequisitionOrderItems(position).SplitFrom = _SplitFrom & _RequisitionOrderNumber & "#"
                                rohTo.RequisitionOrderItems(position).SplitTo = _SplitTo & RequisitionOrderNumberSplitTo & "#"
                                ' The target is saved first, and this item is completed only if
                                ' that save returned 1.
                                i = rohTo.RequisitionOrderItems(position).UpdateEdit(False)
                                If i = 1 Then
                                    ' This item stays in its own order. Completing it sets its
                                    ' expected quantity to the received amount, 0 for a Not
                                    ' received item, so it can no longer be received.
                                    If CanBeCompleted() Then
                                        CompleteOrderItem()
                                        i = UpdateEdit(False)
                                    End If
                                    ' When CanBeCompleted is False, i still holds 1 from the
                                    ' target save. The result is then 'SplitWithoutRemove' and
                                    ' this item is not saved.
                                    If i = 1 Then
                                        ReturnStatus = "SplitWithoutRemove"
                                    Else
                                        ' Messageboxes should be called by invoking methods
                                        ReturnStatus = "ErrSplitItemToEditRO"
                                    End If
                                Else
                                    ' Messageboxes should be called by invoking methods
                                    ReturnStatus = "ErrSplitItemToEditRO"
                                End If
                            End If
                        Case "Partly received"
                            ' If originating item is partly received
                            ' and this Item is located in target RO
                            ' then add only missing amount of items to be received
                            ' and finally complete splitting
                            If position = -1 Then
                                ' If Item can not be added to Target RO
                                ' create a completly new Item to Target
                                roi = New clsRORequisitionOrderItem(relVessel.DatabaseConnectionString, relVessel.VesselsConnectionString)
                                roi.CatalogNumber = _CatalogNumber
                                roi.CodeNumber = _CodeNumber
                                roi.ComponentNumber = _ComponentNumber
                                roi.ComponentTitle = _ComponentTitle
                                roi.IsSplited = True
                                roi.OrderingReason = _OrderingReason
                                roi.OwnerNumber = _OwnerNumber
                                ' Only the open remainder moves; the quantity already received
                                ' stays on this item.
                                roi.QuantityOrdered = _QuantityOrdered - _QuantityReceived
                                roi.QuantityExpected = roi.QuantityOrdered
                                roi.Remarks = _Remarks
                                roi.RequisitionOrderNumber = rohTo.RequisitionOrderNumber
                                ' Next position after the items the target order already holds in
                                ' the database.
                                roi.Count = rohTo.CountItemsInDatabase + 1
                                roi.SplitFrom = _SplitFrom & _RequisitionOrderNumber & "#"
                                roi.SplitTo = _SplitTo & rohTo.RequisitionOrderNumber & "#"
                                roi.UnitPrice = _UnitPrice
                                roi.UnitTitle = _UnitTitle
                                ' The new target item is written first, then this item is completed.
                                i = roi.UpdateNew(False)
                                ' As in the new-order branch, the new target row must exist before
                                ' this item is closed.
                                If i = 1 Then
                                    ' Success to update new Item in target RO
                                    CompleteOrderItem()
                                    i = UpdateEdit(False)
                                    If i = 1 Then
                                        ReturnStatus = "SplitPartlyReceived"
                                    Else
                                        ' Messageboxes should be called by invoking methods
                                        ReturnStatus = "ErrSplitItemToEditRO"
                                    End If
                                Else
                                    ' Messageboxes should be called by invoking methods
                                    ReturnStatus = "ErrSplitItemToEditRO"
                                End If
                            Else
                                ' Now Item can be added to Target RO
                                rohTo.RequisitionOrderItems(position).QuantityOrdered += _QuantityOrdered - _QuantityReceived
                                ' Both target quantities grow by the remainder. For example,
                                ' ordered 10 with 4 received adds 6 to each.
                                rohTo.RequisitionOrderItems(position).QuantityExpected += _QuantityOrdered - _QuantityReceived
                                rohTo.RequisitionOrderItems(position).IsSplited = True
                                rohTo.RequisitionOrderItems(position).SplitFrom = _SplitFrom & _RequisitionOrderNumber & "#"
                                rohTo.RequisitionOrderItems(position).SplitTo = _SplitTo & RequisitionOrderNumberSplitTo & "#"
                                i = rohTo.RequisitionOrderItems(position).UpdateEdit(False)
                                If i = 1 Then
                                    ' Completing this item sets its expected quantity to what it
                                    ' received, so it ends Completed at 4 of 4 in the example
                                    ' above.
                                    If CanBeCompleted() Then
                                        CompleteOrderItem()
                                        i = UpdateEdit(False)
                                    End If
                                    If i = 1 Then
                                        ReturnStatus = "SplitWithoutRemove"
                                    Else
                                        ' Messageboxes should be called by invoking methods
                                        ReturnStatus = "ErrSplitItemToEditRO"
                                    End If
                                Else
                                    ' Messageboxes should be called by invoking methods
                                    ReturnStatus = "ErrSplitItemToEditRO"
                                End If
                            End If

                        ' Completed, Canceled and any other status leave both orders untouched and
                        ' return an empty string.
                        Case "Completed"
                        Case "Canceled"
                        Case Else
                    End Select
                Else
                    ' Messageboxes should be called by invoking methods
                    ReturnStatus = "ErrEditNoSplitToNumber"
                End If
        End Select


        ' Possible results are an empty string, SplitWithRemove, SplitWithoutRemove,
        ' SplitPartlyReceived, or one of the Err codes; callers show any messages.
        Return ReturnStatus
    End Function
    ''' <summary>
    ''' Sets Order item rhe amount of [QuantityReceived] ready for receive
    ''' </summary>
    Public Sub SetOrderItemStatus(Optional ByVal ForceStatus As String = "")
        ' SetOrderItemStatus works only on cached fields and reads no table, so
        ' GetQuantityReceived must run first for new deliveries to affect the result.
        If ForceStatus = "" Then
            ' With parameter canceled come mess all logics
            ' so if is canceled just go back and wait ti be reset manually
            If _IsCanceled = True Then
                _OrderItemStatus = "Canceled"
                Exit Sub
            End If

            ' No Quantity Received means that is Ready to receive
            If _QuantityReceived = 0 And _QuantityExpected > 0 Then
                _OrderItemStatus = "Not received"
            End If

            ' Positive Quantity Received less than Quantity Expected means that is only Partly Received
            If _QuantityReceived > 0 And _QuantityReceived < _QuantityExpected Then
                _OrderItemStatus = "Partly received"
            End If

            ' Positive Quantity Received more than Quantity Expected means that is Completed
            If _QuantityReceived > 0 And _QuantityReceived >= _QuantityExpected Then
                _OrderItemStatus = "Completed"
            End If

            ' Zero expected forces Completed whatever was received. If received is negative while
            ' expected is above 0, none of the rules match and the previous status stays.
            If _QuantityExpected = 0 Then
                _OrderItemStatus = "Completed"
                Exit Sub
            End If
        Else
            ' The forced status is stored as given. Only Canceled also zeroes QuantityExpected;
            ' any other forced value clears IsCanceled.
            _OrderItemStatus = ForceStatus
            If _OrderItemStatus = "Canceled" Then
                _IsCanceled = True
                _QuantityExpected = 0
            Else
                _IsCanceled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Closes the item at what has actually arrived: the received quantity is refreshed from the
    ''' log, expected is set equal to it, and the status is forced to Completed. It does nothing for
    ''' deleted or canceled items, and the caller must save with UpdateEdit.
    ''' </summary>
    Public Sub CompleteOrderItem()
        If CanBeCompleted() Then
            GetQuantityReceived()
            ' Example: ordered 10 with 4 delivered leaves expected at 4, so a later
            ' SetOrderItemStatus without a forced value also yields Completed.
            _QuantityExpected = _QuantityReceived
            SetOrderItemStatus("Completed")
        End If
    End Sub
    ''' <summary>
    ''' Forces Canceled, which also zeroes QuantityExpected, only when CanBeCanceled allows it.
    ''' Nothing is saved here.
    ''' </summary>
    Public Sub CancelOrderItem()
        If CanBeCanceled() Then
            SetOrderItemStatus("Canceled")
        End If
    End Sub
    ''' <summary>
    ''' Takes Maximum date from transactions that relate this orderIteem to find the proper date of receiving
    ''' </summary>
    Public Sub GetDateReceiving()
        ' Only delivery rows ('D') for the same component number, title and order count here.
        ' Unlike GetQuantityReceived the item stamp is not filtered, so all items of that
        ' component in the order share this date.
        If _ConnectionString <> "" Then


            Dim vConnectionString As String
            vConnectionString = _ConnectionString

            Dim MyConnection_Check As New SqlConnection(vConnectionString)
            Dim CommandText_check As String
            CommandText_check = "SELECT MAX(MAT_DateTime) as MaxDate FROM MALogTransactions WHERE MAT_ComponentNumber=@MAT_ComponentNumber AND MAT_ComponentTitle=@MAT_ComponentTitle AND MAT_RequisitionOrder=@MAT_RequisitionOrder AND MAT_Operation=@MAT_Operation"
            Dim command_check As New SqlCommand(CommandText_check, MyConnection_Check)
            command_check.Parameters.AddWithValue("@MAT_ComponentNumber", _ComponentNumber)
            command_check.Parameters.AddWithValue("@MAT_ComponentTitle", _ComponentTitle)
            command_check.Parameters.AddWithValue("@MAT_RequisitionOrder", _RequisitionOrderNumber)
            ' 'D' is the delivery operation code that ReceiveItem writes for every receipt.
            command_check.Parameters.AddWithValue("@MAT_Operation", "D")
            Try
                MyConnection_Check.Open()
                Dim reader As SqlDataReader = command_check.ExecuteReader()
                If reader.Read Then
                    ' MAX over no rows still returns one row with NULL, so this branch is the
                    ' usual no-delivery case and gives today.
                    If reader.Item("MaxDate") Is DBNull.Value Then
                        _DateReceiving = Date.Today
                    Else
                        _DateReceiving = CDate(reader.Item("MaxDate"))
                    End If
                Else
                    _DateReceiving = Date.Today
                End If
                reader.Close()
                MyConnection_Check.Close()
            Catch ex As Exception
                MyConnection_Check.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            _DateReceiving = Date.Today
        End If
    End Sub
    ''' <summary>
    ''' Receives summary of quantity of this item already received from sql tables
    ''' For a particular transaction to be counted it has to relate to this orderItem
    ''' either itemStamp and ComponentNumber and ComponentTitle if from ORI or
    ''' RequisitionOrder and ComponentNumber and ComponentTitle if from MAT
    ''' </summary>
    Public Sub GetQuantityReceived()
        ' Rows with an empty MAT_ROIItemStamp count for every item with the same order, component
        ' number and title; stamped rows count only for their own item. Consumption rows ('C') are
        ' excluded, so a consumable's delivery still counts as received.
        If _ConnectionString <> "" Then


            Dim vConnectionString As String
            vConnectionString = _ConnectionString

            Dim MyConnection_Check As New SqlConnection(vConnectionString)
            Dim CommandText_check As String
            CommandText_check = "SELECT SUM(MAT_Quantity) as SumQuantity FROM MALogTransactions WHERE MAT_ComponentNumber=@MAT_ComponentNumber AND MAT_ComponentTitle=@MAT_ComponentTitle AND MAT_RequisitionOrder=@MAT_RequisitionOrder AND (MAT_ROIItemStamp=@MAT_ROIItemStamp OR MAT_ROIItemStamp='') AND MAT_Operation=@MAT_Operation"
            Dim command_check As New SqlCommand(CommandText_check, MyConnection_Check)
            command_check.Parameters.AddWithValue("@MAT_ComponentNumber", _ComponentNumber)
            command_check.Parameters.AddWithValue("@MAT_ComponentTitle", _ComponentTitle)
            command_check.Parameters.AddWithValue("@MAT_RequisitionOrder", _RequisitionOrderNumber)
            command_check.Parameters.AddWithValue("@MAT_ROIItemStamp", _ItemStamp)
            command_check.Parameters.AddWithValue("@MAT_Operation", "D")
            Try
                MyConnection_Check.Open()
                Dim reader As SqlDataReader = command_check.ExecuteReader()
                If reader.Read Then
                    ' SUM over no rows yields NULL, which is read here as 0.
                    If reader.Item("SumQuantity") Is DBNull.Value Then
                        _QuantityReceived = 0
                    Else
                        _QuantityReceived = CInt(reader.Item("SumQuantity"))
                    End If
                Else
                    _QuantityReceived = 0
                End If
                reader.Close()
                MyConnection_Check.Close()
            Catch ex As Exception
                MyConnection_Check.Close()
                ' On an error _QuantityReceived keeps its previous value, and the message box is
                ' the only signal to the caller.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            _QuantityReceived = 0
        End If
    End Sub
    ''' <summary>
    ''' Books a delivery against this item. It returns 1 on full success, 0 when a log or item save
    ''' failed, -4 without a connection string, -5 when CanBeReceived is False, and -6 when only the
    ''' component stock update failed.
    ''' </summary>
    Public Function ReceiveItem(ByVal relReceivedQuantity As Integer,
                                ByVal relDelivererName As String,
                                ByVal relInvoice As String,
                                ByVal relOperationPlace As String,
                                ByVal relRemarks As String,
                                ByVal relDeliveryDate As Date) As Integer
        Dim i As Integer = 0
        Dim rc As Integer = 0
        ' The check uses the cached status and expected quantity, so it reflects the last
        ' derivation rather than the database.
        If CanBeReceived() Then   ' validate ro item can be received if is not canceled or already completed
            If _ConnectionString <> "" Then
                ' The exact string 'Consumable' selects the path that books a delivery and an
                ' equal consumption and never changes component stock.
                If _ComponentNumber = "Consumable" Then
                    ' Create MALogTransactionItems for specific item (Delivery/stuffing)
                    '   one for delivery
                    '   one for consumption
                    Dim malt As New clsMALogTransactionItem(_ConnectionString)
                    Dim malc As New clsMALogTransactionItem(_ConnectionString)
                    With malt
                        .CodeNumber = _CodeNumber
                        .ComponentNumber = _ComponentNumber
                        .ComponentTitle = _ComponentTitle
                        .DateTime = relDeliveryDate
                        .DelivererName = relDelivererName
                        .Invoice = relInvoice
                        .IsInventarisation = False
                        .Operation = "D"
                        .OperationPlace = relOperationPlace
                        .Quantity = relReceivedQuantity
                        .Remarks = relRemarks
                        .RequisitionOrder = _RequisitionOrderNumber
                        .Unit = _UnitTitle
                        ' The stamp ties the log row to this item, so GetQuantityReceived counts
                        ' it only here.
                        .ROIItemStamp = _ItemStamp
                        ' Each successful save adds 1 to i, and the expected total decides the
                        ' result.
                        i = i + .UpdateNew(False)
                    End With
                    With malc
                        .CodeNumber = _CodeNumber
                        .ComponentNumber = _ComponentNumber
                        .ComponentTitle = _ComponentTitle
                        .DateTime = relDeliveryDate
                        .DelivererName = ""
                        .Invoice = ""
                        .IsInventarisation = False
                        ' Consumption row. GetQuantityReceived sums only 'D' rows, so it does not
                        ' reduce the received quantity.
                        .Operation = "C"
                        .OperationPlace = ""
                        .Quantity = relReceivedQuantity
                        .Remarks = ""
                        .RequisitionOrder = _RequisitionOrderNumber
                        .Unit = _UnitTitle
                        .ROIItemStamp = _ItemStamp
                        i = i + .UpdateNew(False)
                    End With
                    ' Runs after both log rows are written, so the new delivery is in the sum.
                    ' Example: with 10 expected and 4 received earlier, receiving 6 gives 10 and
                    ' status Completed, which UpdateEdit then saves.
                    GetQuantityReceived()
                    GetDateReceiving()
                    SetOrderItemStatus()
                    i = i + UpdateEdit()
                    ' Three successes are needed: two log inserts and the item update.
                    If i = 3 Then
                        rc = 1
                    Else
                        rc = 0
                    End If

                Else
                    ' Create MALogTransactionItems for specific item just as delivery
                    Dim malt As New clsMALogTransactionItem(_ConnectionString)
                    With malt
                        .CodeNumber = _CodeNumber
                        .ComponentNumber = _ComponentNumber
                        .ComponentTitle = _ComponentTitle
                        .DateTime = relDeliveryDate
                        .DelivererName = relDelivererName
                        .Invoice = relInvoice
                        .IsInventarisation = False
                        .Operation = "D"
                        .OperationPlace = relOperationPlace
                        .Quantity = relReceivedQuantity
                        .Remarks = relRemarks
                        .RequisitionOrder = _RequisitionOrderNumber
                        .Unit = _UnitTitle
                        ' Same stamp link as in the consumable path; only one delivery row is
                        ' written here.
                        .ROIItemStamp = _ItemStamp
                        i = i + .UpdateNew(False)
                    End With
                    GetQuantityReceived()
                    GetDateReceiving()
                    SetOrderItemStatus()
                    ' UpdateEdit is called with its defaults, so the export logger gets no sync
                    ' file name.
                    i = i + UpdateEdit()

                    ' Now Update component after all is set
                    If i = 2 Then
                        ' The component is loaded by number from the vessel database, together
                        ' with the vessels connection string and the item's language.
                        Dim mac As New clsMAComponent(_ComponentNumber, _ConnectionString, False, _VesselsConnectionString, _Language, True, True)
                        ' InStock grows by exactly the quantity received in this call.
                        mac.InStock += relReceivedQuantity
                        i = i + mac.UpdateEditInStock(frmZALVINIA.ZALVINIA.DBSystem, True)
                        ' rc is -6 when the delivery is already logged and the item saved but the
                        ' stock update did not return 1.
                        If i = 3 Then
                            rc = 1
                        Else
                            ' Editing of component stock values failed
                            rc = -6
                        End If
                    Else
                        ' Editing of order item values failed
                        rc = 0
                    End If
                End If
            Else
                ' VesselConnectionString is empty
                rc = -4
            End If
        Else
            ' Item is canceled or completed
            rc = -5
        End If
        Return rc
    End Function
    ''' <summary>
    ''' True only for an item not deleted, not canceled, not completed and with a non-zero
    ''' expected quantity. Deleted or canceled items reach End Function and get the default
    ''' False. Completed items do not pass.
    ''' </summary>
    Public Function CanBeReceived() As Boolean
        If _IsDeleted = False And _IsCanceled = False Then
            ' A QuantityExpected of 0, as after a cancel or on a new item with no expected
            ' quantity, blocks receiving even when the status is not Completed.
            If _QuantityExpected <> 0 And _OrderItemStatus <> "Completed" Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' This method is used for knowing if Item has already been receiving quantity 
    ''' so it can no longer be canceled
    ''' </summary>
    ''' <returns>boolean if is possible to cancel</returns>
    Public Function CanBeCanceled() As Boolean
        ' Any received quantity, even 1, blocks canceling. Deleted or canceled items reach End
        ' Function and return the default False.
        If _IsDeleted = False And _IsCanceled = False Then
            If _QuantityReceived = 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Only the deleted or canceled state blocks completion. Quantities and status are not checked,
    ''' so a Not received item can be completed at 0.
    ''' </summary>
    Public Function CanBeCompleted() As Boolean
        If _IsDeleted = False And _IsCanceled = False Then
            Return True
        Else
            Return False
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Tracks whether Dispose has run. The object holds only strings and values between calls, so
    ''' both branches below have nothing to release.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Set even on repeated calls, so the cleanup branch runs at most once.
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' The class declares no finalizer, so this call only follows the standard dispose pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
