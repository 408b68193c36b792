' Loads requisition order items from the ROItems table into bindable lists or a count-keyed sorted
' collection, and turns split history strings into a bindable list of from/to pairs.
' clsRORequisitionOrderItemList copies each column straight from the reader into a new item, then
' has the item run GetQuantityReceived, GetDateReceiving and SetOrderItemStatus in that order to
' refine the defaulted receiving date and status. clsRORequisitionOrderItems reads only ROI_Count
' and ROI_ItemStamp and hands the stamp to an item constructor, keying each item by its count.
' Database errors are shown in a DevExpress message box and swallowed, except in Load, which shows
' them and then rethrows. Split history pairs are matched by position in two "#"-separated
' strings.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Bindable list of order items filled once in a constructor; an empty connection string in any
''' loading overload skips the query and leaves the list empty.
''' </summary>
Public Class clsRORequisitionOrderItemList : Inherits BindingList(Of clsRORequisitionOrderItem) : Implements IDisposable

    Private disposedValue As Boolean = False        ' To detect redundant calls
    ''' <summary>
    ''' Leaves the list empty so callers can add items themselves.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Loads every row of ROItems, whatever requisition order it belongs to.
    ''' </summary>
    Public Sub New(DatabaseConnectionString As String, AllLines As Boolean, VesselsConnectioString As String)

        ' Initializations
        If DatabaseConnectionString <> "" Then
            ' Section 2 : Retrieving data
            Dim MyConnection As New SqlConnection(DatabaseConnectionString) ' Opening Database Connection
            ' Rows come back by requisition order number descending; rows sharing one order number
            ' have no stated order among themselves.
            Dim MySQLCommand As String = "SELECT * FROM ROItems ORDER BY ROI_RequisitionOrderNumber DESC" ' SQL Command
            Dim MyCommand As New SqlCommand(MySQLCommand, MyConnection) ' Creating SQL Command
            ' Open, the read loop and the closes all sit inside one Try, so a failure part way
            ' through keeps the items already added.
            Try
                MyConnection.Open()
                Dim MyReader As SqlDataReader
                MyReader = MyCommand.ExecuteReader ' Executing The SQL Command 
                ' Section 3 : Filling the list of order items
                While MyReader.Read()
                    ' Each item is built with both connection strings before any field is set from
                    ' the row.
                    Dim NewItem = New clsRORequisitionOrderItem(DatabaseConnectionString, VesselsConnectioString)
                    NewItem.ItemStamp = MyReader.Item("ROI_ItemStamp").ToString
                    ' CType on a DBNull column throws InvalidCastException, which the Catch below
                    ' handles, so one null flag or number stops loading at that row.
                    NewItem.IsDeleted = CType(MyReader.Item("ROI_IsDeleted"), Boolean)
                    NewItem.IsSplited = CType(MyReader.Item("ROI_IsSplited"), Boolean)
                    NewItem.IsCanceled = CType(MyReader.Item("ROI_IsCanceled"), Boolean)
                    ' Rows read from the table are marked as not new.
                    NewItem.IsNew = False
                    NewItem.RequisitionOrderNumber = MyReader.Item("ROI_RequisitionOrderNumber").ToString
                    NewItem.Count = CType(MyReader.Item("ROI_Count"), Integer)
                    NewItem.ComponentNumber = MyReader.Item("ROI_ComponentNumber").ToString
                    NewItem.ComponentTitle = MyReader.Item("ROI_ComponentTitle").ToString
                    NewItem.CodeNumber = MyReader.Item("ROI_CodeNumber").ToString
                    NewItem.CatalogNumber = MyReader.Item("ROI_CatalogNumber").ToString
                    NewItem.OwnerNumber = MyReader.Item("ROI_OwnerNumber").ToString
                    NewItem.UnitTitle = MyReader.Item("ROI_UnitTitle").ToString
                    NewItem.QuantityOrdered = CType(MyReader.Item("ROI_QuantityOrdered"), Integer)
                    NewItem.QuantityExpected = CType(MyReader.Item("ROI_QuantityExpected"), Integer)
                    ' Price and value are narrowed to Single whatever numeric type the column
                    ' holds.
                    NewItem.UnitPrice = CType(MyReader.Item("ROI_UnitPrice"), Single)
                    NewItem.OrderItemValue = CType(MyReader.Item("ROI_OrderItemValue"), Single)
                    NewItem.Remarks = MyReader.Item("ROI_Remarks").ToString
                    NewItem.OrderingReason = MyReader.Item("ROI_OrderingReason").ToString
                    NewItem.SplitFrom = MyReader.Item("ROI_SplitFrom").ToString
                    NewItem.SplitTo = MyReader.Item("ROI_SplitTo").ToString

                    ' Today and "Not received" are set first, so they stay in place unless the
                    ' three calls below replace them.
                    NewItem.DateReceiving = Date.Today
                    NewItem.OrderItemStatus = "Not received"
                    With NewItem
                        ' Received quantity is fetched before the receiving date, and the status
                        ' is set last with an empty argument, after both are known.
                        .GetQuantityReceived()
                        .GetDateReceiving()
                        .SetOrderItemStatus("")
                    End With

                    ' BindingList.Add raises ListChanged, so a bound grid shows each row as it is
                    ' loaded.
                    Me.Add(NewItem)
                End While
                ' The reader and connection are closed here only when every row was read; on error
                ' only the connection is closed in the Catch.
                MyReader.Close()

                MyConnection.Close()
            Catch ex As Exception ' Open connection Error
                ' The constructor still returns normally after the message, so a caller can only
                ' see the failure as a short or empty list.
                MyConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderItemList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Same loading as above, but only rows whose ROI_ComponentNumber equals the given value.
    ''' </summary>
    Public Sub New(ComponentNumber As String, DatabaseConnectionString As String, VesselsConnectioString As String)

        ' Initializations
        If DatabaseConnectionString <> "" Then
            ' Section 2 : Retrieving data
            Dim MyConnection As New SqlConnection(DatabaseConnectionString) ' Opening Database Connection
            Dim MySQLCommand As String = "SELECT * FROM ROItems WHERE ROI_ComponentNumber=@ROI_ComponentNumber ORDER BY ROI_RequisitionOrderNumber DESC" ' SQL Command
            Dim MyCommand As New SqlCommand(MySQLCommand, MyConnection) ' Creating SQL Command
            ' The value goes in as a parameter, so quotes in a component number cannot change the
            ' query text; AddWithValue types it from the String.
            MyCommand.Parameters.AddWithValue("@ROI_ComponentNumber", ComponentNumber)
            Try
                MyConnection.Open()
                Dim MyReader As SqlDataReader
                MyReader = MyCommand.ExecuteReader ' Executing The SQL Command 
                ' Section 3 : Filling the list of order items
                While MyReader.Read()
                    Dim NewItem = New clsRORequisitionOrderItem(DatabaseConnectionString, VesselsConnectioString)
                    NewItem.ItemStamp = MyReader.Item("ROI_ItemStamp").ToString
                    NewItem.IsDeleted = CType(MyReader.Item("ROI_IsDeleted"), Boolean)
                    NewItem.IsSplited = CType(MyReader.Item("ROI_IsSplited"), Boolean)
                    NewItem.IsCanceled = CType(MyReader.Item("ROI_IsCanceled"), Boolean)
                    NewItem.IsNew = False
                    NewItem.RequisitionOrderNumber = MyReader.Item("ROI_RequisitionOrderNumber").ToString
                    NewItem.Count = CType(MyReader.Item("ROI_Count"), Integer)
                    NewItem.ComponentNumber = MyReader.Item("ROI_ComponentNumber").ToString
                    NewItem.ComponentTitle = MyReader.Item("ROI_ComponentTitle").ToString
                    NewItem.CodeNumber = MyReader.Item("ROI_CodeNumber").ToString
                    NewItem.CatalogNumber = MyReader.Item("ROI_CatalogNumber").ToString
                    NewItem.OwnerNumber = MyReader.Item("ROI_OwnerNumber").ToString
                    NewItem.UnitTitle = MyReader.Item("ROI_UnitTitle").ToString
                    NewItem.QuantityOrdered = CType(MyReader.Item("ROI_QuantityOrdered"), Integer)
                    NewItem.QuantityExpected = CType(MyReader.Item("ROI_QuantityExpected"), Integer)
                    NewItem.UnitPrice = CType(MyReader.Item("ROI_UnitPrice"), Single)
                    NewItem.OrderItemValue = CType(MyReader.Item("ROI_OrderItemValue"), Single)
                    NewItem.Remarks = MyReader.Item("ROI_Remarks").ToString
                    NewItem.OrderingReason = MyReader.Item("ROI_OrderingReason").ToString
                    NewItem.SplitFrom = MyReader.Item("ROI_SplitFrom").ToString
                    NewItem.SplitTo = MyReader.Item("ROI_SplitTo").ToString

                    NewItem.DateReceiving = Date.Today
                    NewItem.OrderItemStatus = "Not received"
                    With NewItem
                        .GetQuantityReceived()
                        .GetDateReceiving()
                        .SetOrderItemStatus("")
                    End With

                    Me.Add(NewItem)
                End While
                MyReader.Close()

                MyConnection.Close()
            Catch ex As Exception ' Open connection Error
                MyConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderItemList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub


    ''' <summary>
    ''' Loads the lines of one requisition order; its parameter list differs from the
    ''' component-number overload by the Boolean.
    ''' </summary>
    Public Sub New(RequisitionOrderNumber As String, DatabaseConnectionString As String, IsRequisitionOrderNumber As Boolean, VesselsConnectioString As String)

        ' Initializations
        If DatabaseConnectionString <> "" Then
            ' Section 2 : Retrieving data
            Dim MyConnection As New SqlConnection(DatabaseConnectionString) ' Opening Database Connection
            ' Ordering by ROI_Count ascending returns the order's lines in their numbered
            ' sequence.
            Dim MySQLCommand As String = "SELECT * FROM ROItems WHERE ROI_RequisitionOrderNumber=@ROI_RequisitionOrderNumber ORDER BY ROI_Count ASC" ' SQL Command
            Dim MyCommand As New SqlCommand(MySQLCommand, MyConnection) ' Creating SQL Command
            MyCommand.Parameters.AddWithValue("@ROI_RequisitionOrderNumber", RequisitionOrderNumber)
            Try
                MyConnection.Open()
                Dim MyReader As SqlDataReader
                MyReader = MyCommand.ExecuteReader ' Executing The SQL Command 
                ' Section 3 : Filling the list of order items
                While MyReader.Read()
                    Dim NewItem = New clsRORequisitionOrderItem(DatabaseConnectionString, VesselsConnectioString)
                    NewItem.ItemStamp = MyReader.Item("ROI_ItemStamp").ToString
                    NewItem.IsDeleted = CType(MyReader.Item("ROI_IsDeleted"), Boolean)
                    NewItem.IsSplited = CType(MyReader.Item("ROI_IsSplited"), Boolean)
                    NewItem.IsCanceled = CType(MyReader.Item("ROI_IsCanceled"), Boolean)
                    NewItem.IsNew = False
                    NewItem.RequisitionOrderNumber = MyReader.Item("ROI_RequisitionOrderNumber").ToString
                    NewItem.Count = CType(MyReader.Item("ROI_Count"), Integer)
                    NewItem.ComponentNumber = MyReader.Item("ROI_ComponentNumber").ToString
                    NewItem.ComponentTitle = MyReader.Item("ROI_ComponentTitle").ToString
                    NewItem.CodeNumber = MyReader.Item("ROI_CodeNumber").ToString
                    NewItem.CatalogNumber = MyReader.Item("ROI_CatalogNumber").ToString
                    NewItem.OwnerNumber = MyReader.Item("ROI_OwnerNumber").ToString
                    NewItem.UnitTitle = MyReader.Item("ROI_UnitTitle").ToString
                    NewItem.QuantityOrdered = CType(MyReader.Item("ROI_QuantityOrdered"), Integer)
                    NewItem.QuantityExpected = CType(MyReader.Item("ROI_QuantityExpected"), Integer)
                    NewItem.UnitPrice = CType(MyReader.Item("ROI_UnitPrice"), Single)
                    NewItem.OrderItemValue = CType(MyReader.Item("ROI_OrderItemValue"), Single)
                    NewItem.Remarks = MyReader.Item("ROI_Remarks").ToString
                    NewItem.OrderingReason = MyReader.Item("ROI_OrderingReason").ToString
                    NewItem.SplitFrom = MyReader.Item("ROI_SplitFrom").ToString
                    NewItem.SplitTo = MyReader.Item("ROI_SplitTo").ToString

                    NewItem.DateReceiving = Date.Today
                    NewItem.OrderItemStatus = "Not received"
                    With NewItem
                        .GetQuantityReceived()
                        .GetDateReceiving()
                        .SetOrderItemStatus("")
                    End With

                    Me.Add(NewItem)
                End While
                MyReader.Close()

                MyConnection.Close()
            Catch ex As Exception ' Open connection Error
                MyConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsRORequisitionOrderItemList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only marks the instance disposed; the connections opened in the constructors are already
        ' closed by the time this runs.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class

''' <summary>
''' Holds the items of one requisition order in a SortedList keyed by ROI_Count, so enumeration
''' follows ascending count whatever order rows are read in. A duplicate ROI_Count within one order
''' makes SortedList.Add throw ArgumentException, which the constructor shows and swallows and Load
''' shows and rethrows.
''' </summary>
Public Class clsRORequisitionOrderItems : Implements IDisposable

    Private _RequisitionOrderNumber As String
    Private _ConnectionString As String
    Private _VesselsConnectionString As String

    Public Property RequisitionOrderNumber() As String
        Get
            Return _RequisitionOrderNumber
        End Get
        Set(ByVal Value As String)
            _RequisitionOrderNumber = Value
        End Set
    End Property

    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal Value As String)
            _ConnectionString = Value
        End Set
    End Property

    Public Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(ByVal Value As String)
            _VesselsConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Public and replaced with Nothing by DisposeMe, so any use after DisposeMe throws
    ''' NullReferenceException.
    ''' </summary>
    Public RequisitionOrderItems As New SortedList(Of Integer, clsRORequisitionOrderItem) ' Key, value

    ''' <summary>
    ''' Builds an empty holder that keeps both connection strings, ready for a later Load.
    ''' </summary>
    Public Sub New(relDatabaseConnectionString As String, relVesselsConnectionString As String, IsEmpty As Boolean)

        Me._RequisitionOrderNumber = ""
        Me._ConnectionString = relDatabaseConnectionString
        Me._VesselsConnectionString = relVesselsConnectionString
        Me.RequisitionOrderItems.Clear()

    End Sub

    ''' <summary>
    ''' Stores the order number and connection strings, then fills the collection straight away with
    ''' the same query Load uses.
    ''' </summary>
    Public Sub New(relRequisitionOrderNumber As String, relDatabaseConnectionString As String, relVesselsConnectionString As String)

        Dim CloneCount As Integer = 0
        Me._RequisitionOrderNumber = relRequisitionOrderNumber
        Me._ConnectionString = relDatabaseConnectionString
        Me._VesselsConnectionString = relVesselsConnectionString
        Me.RequisitionOrderItems.Clear()

        ' Initializations
        If Me._ConnectionString <> "" Then
            Dim sConnection As String = Me._ConnectionString
            Dim MyConnection As New SqlConnection(sConnection) ' Opening Database Connection
            Dim MySQLCommand As String = "SELECT * FROM ROItems WHERE ROI_RequisitionOrderNumber=@ROI_RequisitionOrderNumber ORDER BY ROI_Count ASC" ' SQL Command
            Dim MyCommand As New SqlCommand(MySQLCommand, MyConnection) ' Creating SQL Command
            ' Reads the property just assigned from relRequisitionOrderNumber.
            MyCommand.Parameters.AddWithValue("@ROI_RequisitionOrderNumber", Me.RequisitionOrderNumber)
            Try
                MyConnection.Open()
                Dim MyReader As SqlDataReader
                MyReader = MyCommand.ExecuteReader ' Executing The SQL Command 
                ' Reading the first row in the If and the rest in the While gives the same result
                ' as a single While loop; for rows with counts 1, 2 and 3 the keys are 1, 2 and 3.
                If MyReader.Read Then
                    CloneCount = CType(MyReader.Item("ROI_Count"), Integer)
                    ' Only the stamp, both connection strings and False are passed, so every other
                    ' field of the item comes from the clsRORequisitionOrderItem constructor, not
                    ' from this row.
                    Me.RequisitionOrderItems.Add(CloneCount, New clsRORequisitionOrderItem(MyReader.Item("ROI_ItemStamp").ToString, Me._ConnectionString, Me._VesselsConnectionString, False))
                    While MyReader.Read
                        CloneCount = CType(MyReader.Item("ROI_Count"), Integer)
                        Me.RequisitionOrderItems.Add(CloneCount, New clsRORequisitionOrderItem(MyReader.Item("ROI_ItemStamp").ToString, Me._ConnectionString, Me._VesselsConnectionString, False))
                    End While
                End If
                MyReader.Close()
                MyConnection.Close()
            Catch ex As Exception
                ' Errors are shown and construction completes with whatever items were added
                ' before the failure.
                MyConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Reloads the collection for another order number using the stored connection strings. The
    ''' collection is cleared before the query, so an empty connection string leaves it empty and a
    ''' failure leaves only the rows read so far.
    ''' </summary>
    Public Sub Load(relRequisitionOrderNumber As String)

        Dim CloneCount As Integer = 0
        Me._RequisitionOrderNumber = relRequisitionOrderNumber
        Me.RequisitionOrderItems.Clear()

        ' Initializations
        If Me._ConnectionString <> "" Then
            Dim sConnection As String = Me._ConnectionString
            Dim MyConnection As New SqlConnection(sConnection) ' Opening Database Connection
            Dim MySQLCommand As String = "SELECT * FROM ROItems WHERE ROI_RequisitionOrderNumber=@ROI_RequisitionOrderNumber ORDER BY ROI_Count ASC" ' SQL Command
            Dim MyCommand As New SqlCommand(MySQLCommand, MyConnection) ' Creating SQL Command
            MyCommand.Parameters.AddWithValue("@ROI_RequisitionOrderNumber", Me.RequisitionOrderNumber)
            Try
                MyConnection.Open()
                Dim MyReader As SqlDataReader
                MyReader = MyCommand.ExecuteReader ' Executing The SQL Command 
                If MyReader.Read Then
                    CloneCount = CType(MyReader.Item("ROI_Count"), Integer)
                    Me.RequisitionOrderItems.Add(CloneCount, New clsRORequisitionOrderItem(MyReader.Item("ROI_ItemStamp").ToString, Me._ConnectionString, Me._VesselsConnectionString, False))
                    While MyReader.Read
                        CloneCount = CType(MyReader.Item("ROI_Count"), Integer)
                        Me.RequisitionOrderItems.Add(CloneCount, New clsRORequisitionOrderItem(MyReader.Item("ROI_ItemStamp").ToString, Me._ConnectionString, Me._VesselsConnectionString, False))
                    End While
                End If
                MyReader.Close()
                MyConnection.Close()
            Catch ex As Exception
                MyConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Rethrows after the message, so unlike the constructor, Load lets callers see the
                ' error; a bare Throw keeps the original stack trace.
                Throw
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Disposes every item from the last key to the first, drops the collection and then disposes
    ''' this holder. A second call, or Load afterwards, throws NullReferenceException because the
    ''' field is Nothing.
    ''' </summary>
    Public Sub DisposeMe()
        Dim Ind As Integer
        For Ind = Me.RequisitionOrderItems.Count - 1 To 0 Step -1
            ' ElementAt takes the pair at position Ind in key order from the sorted list.
            Me.RequisitionOrderItems.ElementAt(Ind).Value.Dispose()
        Next
        Me.RequisitionOrderItems = Nothing
        Dispose()
    End Sub

    ' IDisposable
    Private disposedValue As Boolean = False        ' To detect redundant calls

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub
#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class

''' <summary>
''' One split history entry: the order number split from and the order number split to, as plain
''' strings.
''' </summary>
Public Class clsROSplitHistoryItem : Implements IDisposable

    Private _SplitFrom As String
    Private _SplitTo As String

    Public Property SplitFrom() As String
        Get
            Return _SplitFrom
        End Get
        Set(ByVal Value As String)
            _SplitFrom = Value
        End Set
    End Property

    Public Property SplitTo() As String
        Get
            Return _SplitTo
        End Get
        Set(ByVal Value As String)
            _SplitTo = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores the two numbers exactly as given, with no check for empty values.
    ''' </summary>
    Public Sub New(SplitFromRONumber As String, SplitToRONumber As String)
        Me._SplitFrom = SplitFromRONumber
        Me._SplitTo = SplitToRONumber
    End Sub

    ' IDisposable
    Private disposedValue As Boolean = False

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class

''' <summary>
''' Bindable list of split history entries, built once from two delimited strings.
''' </summary>
Public Class clsROSplitHistoryItemList : Inherits BindingList(Of clsROSplitHistoryItem) : Implements IDisposable

    ''' <summary>
    ''' Both strings are parsed with "#" as the separator, and entries are paired by position. For
    ''' example, arrays [A, B] and [C, D] give entries (A, C) and (B, D).
    ''' </summary>
    Public Sub New(SplitFromString As String, SplitToString As String)
        ' These starting ArrayLists are replaced by the results of ParseStringToArray below.
        Dim ReceivingStockItemArray As New ArrayList
        Dim StockValueArray As New ArrayList

        ReceivingStockItemArray = ParseStringToArray(SplitFromString, "#")
        StockValueArray = ParseStringToArray(SplitToString, "#")

        ' The loop runs over the from-array, so an empty from-array gives an empty list. If the
        ' to-array is shorter, indexing it throws ArgumentOutOfRangeException, and nothing here
        ' catches it.
        For Ind As Integer = 0 To ReceivingStockItemArray.Count - 1
            Dim NewSplitHistoryItem = New clsROSplitHistoryItem(ReceivingStockItemArray(Ind).ToString, StockValueArray(Ind).ToString)
            Me.Add(NewSplitHistoryItem)
        Next Ind
    End Sub


    ' IDisposable
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' Only records that disposal happened; the list's entries are not disposed here.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
