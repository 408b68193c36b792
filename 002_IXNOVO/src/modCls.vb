''' <summary>
''' Defines small data-holding classes nested in one module. clsFrame describes a frame with
''' instance limits, an open mode, a close flag and a sorted list of clsItemSelectedKey entries
''' keyed by string, each holding a control name, an item key and a refresh flag.
''' clsAutomationImportResults is a bindable list of clsAutomationImportItem entries, with separate
''' counters for components and jobs that the list itself never updates. The other classes only
''' carry values given to their constructors or properties: six frame positions, oil totals, DR item
''' entries and a tree list node type.
''' </summary>
Public Module modCls
    Public Class clsItemSelectedKey 'Saves the last selected object key for every control that opens the frame
        Private _ControlName As String
        Public Property ControlName() As String
            Get
                Return _ControlName
            End Get
            Set(ByVal value As String)
                _ControlName = value
            End Set
        End Property
        Private _ItemKey As String
        Public Property ItemKey() As String
            Get
                Return _ItemKey
            End Get
            Set(ByVal value As String)
                _ItemKey = value
            End Set
        End Property
        ''' <summary>
        ''' This flag is only stored; nothing in this module reads it. The constructor defaults it
        ''' to False when the third argument is omitted.
        ''' </summary>
        Private _MustRefresh As Boolean
        Public Property MustRefresh() As Boolean
            Get
                Return _MustRefresh
            End Get
            Set(ByVal value As Boolean)
                _MustRefresh = value
            End Set
        End Property
        Public Sub New(ByVal ControlName As String, ByVal ItemKey As String, Optional ByVal MustRefresh As Boolean = False)
            _ControlName = ControlName
            _ItemKey = ItemKey
            _MustRefresh = MustRefresh
        End Sub
    End Class
    Public Class clsFrame
        Private _Name As String
        Public Property Name() As String
            Get
                Return _Name
            End Get
            Set(ByVal value As String)
                _Name = value
            End Set
        End Property
        ''' <summary>
        ''' MaxInstances and OpenedInstances are plain stored numbers. Nothing here increments
        ''' OpenedInstances or compares it with MaxInstances, so callers must keep the two
        ''' consistent.
        ''' </summary>
        Private _MaxInstances As Integer
        Public Property MaxInstances() As Integer
            Get
                Return _MaxInstances
            End Get
            Set(ByVal value As Integer)
                _MaxInstances = value
            End Set
        End Property
        Private _OpenedInstances As Integer
        Public Property OpenedInstances() As Integer
            Get
                Return _OpenedInstances
            End Get
            Set(ByVal value As Integer)
                _OpenedInstances = value
            End Set
        End Property
        ''' <summary>
        ''' OpenMode is free text; nothing here checks its value.
        ''' </summary>
        Private _OpenMode As String

        Public Property OpenMode() As String
            Get
                Return _OpenMode
            End Get
            Set(ByVal value As String)
                _OpenMode = value
            End Set
        End Property
        ''' <summary>
        ''' The constructor takes no argument for this flag and starts it at True; only a later set
        ''' makes it False.
        ''' </summary>
        Private _CanClose As Boolean
        Public Property CanClose() As Boolean
            Get
                Return _CanClose
            End Get
            Set(ByVal value As Boolean)
                _CanClose = value
            End Set
        End Property
        ''' <summary>
        ''' Each frame gets its own empty list. SortedList keeps entries ordered by key using the
        ''' default string comparer. Add throws ArgumentException for a key already present, while
        ''' assigning through the indexer replaces the existing entry.
        ''' </summary>
        Public ItemSelectedKeys As New SortedList(Of String, clsItemSelectedKey)
        Public Sub New(ByVal Name As String,
                       ByVal MaxInstances As Integer,
                       ByVal OpenedInstances As Integer,
                       ByVal OpenMode As String)
            _Name = Name
            _MaxInstances = MaxInstances
            _OpenedInstances = OpenedInstances
            _OpenMode = OpenMode
            _CanClose = True
        End Sub
    End Class

    Public Class clsFrameInternalSettings
        Private _Position1 As Integer
        Public Property Position1() As Integer
            Get
                Return _Position1
            End Get
            Set(ByVal value As Integer)
                _Position1 = value
            End Set
        End Property
        Private _Position2 As Integer
        Public Property Position2() As Integer
            Get
                Return _Position2
            End Get
            Set(ByVal value As Integer)
                _Position2 = value
            End Set
        End Property
        Private _Position3 As Integer
        Public Property Position3() As Integer
            Get
                Return _Position3
            End Get
            Set(ByVal value As Integer)
                _Position3 = value
            End Set
        End Property

        Private _Position4 As Integer
        Public Property Position4() As Integer
            Get
                Return _Position4
            End Get
            Set(ByVal value As Integer)
                _Position4 = value
            End Set
        End Property
        Private _Position5 As Integer
        Public Property Position5() As Integer
            Get
                Return _Position5
            End Get
            Set(ByVal value As Integer)
                _Position5 = value
            End Set
        End Property
        Private _Position6 As Integer
        Public Property Position6() As Integer
            Get
                Return _Position6
            End Get
            Set(ByVal value As Integer)
                _Position6 = value
            End Set
        End Property
        ''' <summary>
        ''' All six start at -1 instead of Integer's default of 0, so a slot never assigned can be
        ''' told apart from one set to 0.
        ''' </summary>
        Public Sub New()
            _Position1 = -1
            _Position2 = -1
            _Position3 = -1
            _Position4 = -1
            _Position5 = -1
            _Position6 = -1
        End Sub
    End Class
    ''' <summary>
    ''' One oil record: name, group, description and quantity, fixed by the constructor unless
    ''' changed later through the properties.
    ''' </summary>
    Public Class clsOilsTotals
        Private _OilName As String
        Public Property OilName() As String
            Get
                Return _OilName
            End Get
            Set(ByVal value As String)
                _OilName = value
            End Set
        End Property
        ''' <summary>
        ''' Single keeps about seven significant digits, so large quantities round; for example,
        ''' 12345678.9 is stored as 12345679.
        ''' </summary>
        Private _Quantity As Single
        Public Property Quantity() As Single
            Get
                Return _Quantity
            End Get
            Set(ByVal value As Single)
                _Quantity = value
            End Set
        End Property
        Private _OilGroup As String
        Public Property OilGroup() As String
            Get
                Return _OilGroup
            End Get
            Set(ByVal value As String)
                _OilGroup = value
            End Set
        End Property
        Private _OilDescription As String
        Public Property OilDescription() As String
            Get
                Return _OilDescription
            End Get
            Set(ByVal value As String)
                _OilDescription = value
            End Set
        End Property
        Public Sub New(ByVal OilName As String, ByVal Quantity As Single, ByVal OilGroup As String, ByVal OilDescription As String)
            _OilName = OilName
            _Quantity = Quantity
            _OilGroup = OilGroup
            _OilDescription = OilDescription
        End Sub
    End Class
    ''' <summary>
    ''' Three values set together by the constructor. The class itself orders nothing, so any
    ''' ordering depends on the collection that holds its instances.
    ''' </summary>
    Public Class clsDRItemQueue
        Private _DRItemCount As Integer
        Public Property DRItemCount() As Integer
            Get
                Return _DRItemCount
            End Get
            Set(ByVal value As Integer)
                _DRItemCount = value
            End Set
        End Property
        Private _DRItemCollectionCount As Integer
        Public Property DRItemCollectionCount() As Integer
            Get
                Return _DRItemCollectionCount
            End Get
            Set(ByVal value As Integer)
                _DRItemCollectionCount = value
            End Set
        End Property
        Private _DRItemItemStamp As String
        Public Property DRItemItemStamp() As String
            Get
                Return _DRItemItemStamp
            End Get
            Set(ByVal value As String)
                _DRItemItemStamp = value
            End Set
        End Property
        Public Sub New(DRItemCount As Integer, DRItemCollectionCount As Integer, DRItemItemStamp As String)
            _DRItemCount = DRItemCount
            _DRItemCollectionCount = DRItemCollectionCount
            _DRItemItemStamp = DRItemItemStamp
        End Sub
    End Class
    ''' <summary>
    ''' Adds no members. The constructor passes the id and the owning node collection straight to
    ''' TreeListNode, so the class behaves as a plain tree list node under its own type.
    ''' </summary>
    Public Class MyNode
        Inherits DevExpress.XtraTreeList.Nodes.TreeListNode

        Public Sub New(ByVal id As Integer, ByVal owner As DevExpress.XtraTreeList.Nodes.TreeListNodes)
            MyBase.New(id, owner)
        End Sub
    End Class
    ''' <summary>
    ''' BindingList raises ListChanged when items are added, removed or replaced, so bound controls
    ''' follow the list. The eight counters below are separate fields that adding items does not
    ''' change, so callers must update them alongside the list.
    ''' </summary>
    Public Class clsAutomationImportResults
        Inherits System.ComponentModel.BindingList(Of clsAutomationImportItem)
        Implements IDisposable
        ''' <summary>
        ''' The first four counters cover components and the next four cover jobs. All eight start
        ''' at 0 and change only when callers set them.
        ''' </summary>
        Public ComponentsConveredCount As Integer = 0
        Public ComponentsErrorsCount As Integer = 0
        Public ComponentsWarningsCount As Integer = 0
        Public ComponentsInformationsCount As Integer = 0

        Public JobsConveredCount As Integer = 0
        Public JobsErrorsCount As Integer = 0
        Public JobsWarningsCount As Integer = 0
        Public JobsInformationsCount As Integer = 0

#Region "IDisposable Support"
        Private disposedValue As Boolean ' To detect redundant calls

        ''' <summary>
        ''' Only marks the instance as disposed. The contained clsAutomationImportItem objects are
        ''' not disposed and the list is not cleared.
        ''' </summary>
        Protected Overridable Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
                Me.disposedValue = True
            End If
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
    ''' <summary>
    ''' Holds one import entry. ImportItemType comes from the constructor, and the three message
    ''' strings start as "" rather than Nothing, so they can be appended to or compared without a
    ''' null check.
    ''' </summary>
    Public Class clsAutomationImportItem
        Implements IDisposable

        Public ImportItemType As String
        Public ImportErrorCommunicate As String = ""
        Public ImportWarningCommunicate As String = ""
        Public ImportInformationCommunicate As String = ""
        Public Sub New(nImportItemType As String)
            ImportItemType = nImportItemType
        End Sub
#Region "IDisposable Support"
        Private disposedValue As Boolean ' To detect redundant calls

        ''' <summary>
        ''' As in the results list, Dispose only sets the flag.
        ''' </summary>
        Protected Overridable Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
                Me.disposedValue = True
            End If
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
            Dispose(True)
            ' No finalizer is declared, so this call only completes the standard dispose pattern.
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
End Module
