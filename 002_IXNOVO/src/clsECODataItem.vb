''' <summary>
''' Holds one set of readings for a single date and time: integer counters, RPM and power values,
''' consumption rates, a position and a ship status. It has no logic of its own. Every value comes
''' from a field initializer, so a new instance is usable without any setup. The -1 defaults on
''' Count, CountSequence and DRItemCount let callers tell "not yet assigned" apart from a real
''' value. When an instance is added to a clsECODataItemList, the list overwrites its Count.
''' Disposal only sets a flag and releases nothing.
''' </summary>
Public Class clsECODataItem
    Implements IDisposable
    ''' <summary>
    ''' Starts at -1. After an add, clsECODataItemList writes the list size into the last item's
    ''' Count. Adding three items in turn gives them 1, 2 and 3. Removing an item does not renumber
    ''' the others.
    ''' </summary>
    Private _Count As Integer = -1
    Public Property Count As Integer
        Get
            Return _Count
        End Get
        Set(value As Integer)
            _Count = value
        End Set
    End Property

    ''' <summary>
    ''' Starts at -1, and nothing in this class sets it. A value of -1 means no caller has assigned
    ''' a sequence yet.
    ''' </summary>
    Private _CountSequence As Integer = -1
    Public Property CountSequence As Integer
        Get
            Return _CountSequence
        End Get
        Set(value As Integer)
            _CountSequence = value
        End Set
    End Property

    ''' <summary>
    ''' Starts at -1 like Count, so 0 stays available as a real item count.
    ''' </summary>
    Private _DRItemCount As Integer = -1
    Public Property DRItemCount As Integer
        Get
            Return _DRItemCount
        End Get
        Set(value As Integer)
            _DRItemCount = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as True, so a new item counts as valid until a caller clears the flag.
    ''' </summary>
    Private _IsValid As Boolean = True
    Public Property IsValid As Boolean
        Get
            Return _IsValid
        End Get
        Set(value As Boolean)
            _IsValid = value
        End Set
    End Property

    ''' <summary>
    ''' DateTime.Today already has a midnight time part, so .Date changes nothing. The value is
    ''' fixed when the instance is created. An item built just before midnight keeps the previous
    ''' day even if it is filled in later.
    ''' </summary>
    Private _DateItem As DateTime = DateTime.Today.Date
    Public Property ItemDate As DateTime
        Get
            Return _DateItem
        End Get
        Set(value As DateTime)
            _DateItem = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as text separate from ItemDate and never parsed or checked here. The "00:00" default
    ''' pairs with the midnight date above, but any string is accepted.
    ''' </summary>
    Private _TimeItem As String = "00:00"
    Public Property TimeItem As String
        Get
            Return _TimeItem
        End Get
        Set(value As String)
            _TimeItem = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to an empty string rather than Nothing, so a new item's status can be compared or
    ''' concatenated without a null check.
    ''' </summary>
    Private _ShipStatus As String = ""
    Public Property ShipStatus As String
        Get
            Return _ShipStatus
        End Get
        Set(value As String)
            _ShipStatus = value
        End Set
    End Property

    ''' <summary>
    ''' This and the following integer counters all start at 0. An unset counter therefore looks the
    ''' same as a real zero reading.
    ''' </summary>
    Private _MECounterUnit1KG As Integer = 0
    Public Property MECounterUnit1KG As Integer
        Get
            Return _MECounterUnit1KG
        End Get
        Set(value As Integer)
            _MECounterUnit1KG = value
        End Set
    End Property

    Private _MECounterUnit2KG As Integer = 0
    Public Property MECounterUnit2KG As Integer
        Get
            Return _MECounterUnit2KG
        End Get
        Set(value As Integer)
            _MECounterUnit2KG = value
        End Set
    End Property

    Private _AECounterUnit1KG As Integer = 0
    Public Property AECounterUnit1KG As Integer
        Get
            Return _AECounterUnit1KG
        End Get
        Set(value As Integer)
            _AECounterUnit1KG = value
        End Set
    End Property

    Private _AECounterUnit2KG As Integer = 0
    Public Property AECounterUnit2KG As Integer
        Get
            Return _AECounterUnit2KG
        End Get
        Set(value As Integer)
            _AECounterUnit2KG = value
        End Set
    End Property

    Private _BoilerCounterUnit1KG As Integer = 0
    Public Property BoilerCounterUnit1KG As Integer
        Get
            Return _BoilerCounterUnit1KG
        End Get
        Set(value As Integer)
            _BoilerCounterUnit1KG = value
        End Set
    End Property

    Private _BoilerCounterUnit2KG As Integer = 0
    Public Property BoilerCounterUnit2KG As Integer
        Get
            Return _BoilerCounterUnit2KG
        End Get
        Set(value As Integer)
            _BoilerCounterUnit2KG = value
        End Set
    End Property

    Private _IncineratorCounterUnit1KG As Integer = 0
    Public Property IncineratorCounterUnit1KG As Integer
        Get
            Return _IncineratorCounterUnit1KG
        End Get
        Set(value As Integer)
            _IncineratorCounterUnit1KG = value
        End Set
    End Property

    Private _IncineratorCounterUnit2KG As Integer = 0
    Public Property IncineratorCounterUnit2KG As Integer
        Get
            Return _IncineratorCounterUnit2KG
        End Get
        Set(value As Integer)
            _IncineratorCounterUnit2KG = value
        End Set
    End Property

    ''' <summary>
    ''' The Double readings from here on also start at 0. They carry no unit conversion or range
    ''' check, and a setter stores exactly what it is given.
    ''' </summary>
    Private _ME1RPM As Double = 0
    Public Property ME1RPM As Double
        Get
            Return _ME1RPM
        End Get
        Set(value As Double)
            _ME1RPM = value
        End Set
    End Property

    Private _ME2RPM As Double = 0
    Public Property ME2RPM As Double
        Get
            Return _ME2RPM
        End Get
        Set(value As Double)
            _ME2RPM = value
        End Set
    End Property

    Private _ME3RPM As Double = 0
    Public Property ME3RPM As Double
        Get
            Return _ME3RPM
        End Get
        Set(value As Double)
            _ME3RPM = value
        End Set
    End Property

    Private _ME4RPM As Double = 0
    Public Property ME4RPM As Double
        Get
            Return _ME4RPM
        End Get
        Set(value As Double)
            _ME4RPM = value
        End Set
    End Property

    Private _SG1powerKW As Double = 0
    Public Property SG1powerKW As Double
        Get
            Return _SG1powerKW
        End Get
        Set(value As Double)
            _SG1powerKW = value
        End Set
    End Property

    Private _SG2powerKW As Double = 0
    Public Property SG2powerKW As Double
        Get
            Return _SG2powerKW
        End Get
        Set(value As Double)
            _SG2powerKW = value
        End Set
    End Property

    Private _AE1powerKW As Double = 0
    Public Property AE1powerKW As Double
        Get
            Return _AE1powerKW
        End Get
        Set(value As Double)
            _AE1powerKW = value
        End Set
    End Property

    Private _AE2powerKW As Double = 0
    Public Property AE2powerKW As Double
        Get
            Return _AE2powerKW
        End Get
        Set(value As Double)
            _AE2powerKW = value
        End Set
    End Property

    Private _AE3powerKW As Double = 0
    Public Property AE3powerKW As Double
        Get
            Return _AE3powerKW
        End Get
        Set(value As Double)
            _AE3powerKW = value
        End Set
    End Property

    Private _AE1ConsumptionKGH As Double = 0
    Public Property AE1ConsumptionKGH As Double
        Get
            Return _AE1ConsumptionKGH
        End Get
        Set(value As Double)
            _AE1ConsumptionKGH = value
        End Set
    End Property

    Private _AE2ConsumptionKGH As Double = 0
    Public Property AE2ConsumptionKGH As Double
        Get
            Return _AE2ConsumptionKGH
        End Get
        Set(value As Double)
            _AE2ConsumptionKGH = value
        End Set
    End Property

    Private _AE3ConsumptionKGH As Double = 0
    Public Property AE3ConsumptionKGH As Double
        Get
            Return _AE3ConsumptionKGH
        End Get
        Set(value As Double)
            _AE3ConsumptionKGH = value
        End Set
    End Property

    ''' <summary>
    ''' Latitude and longitude both default to 0. Because 0,0 is a valid coordinate, an unset
    ''' position cannot be told apart from a real one.
    ''' </summary>
    Private _PositionLAT As Double = 0
    Public Property PositionLAT As Double
        Get
            Return _PositionLAT
        End Get
        Set(value As Double)
            _PositionLAT = value
        End Set
    End Property

    Private _PositionLON As Double = 0
    Public Property PositionLON As Double
        Get
            Return _PositionLON
        End Get
        Set(value As Double)
            _PositionLON = value
        End Set
    End Property

    ''' <summary>
    ''' Does nothing, because every default comes from the field initializers above.
    ''' </summary>
    Sub New()

    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Only records that Dispose ran. The class holds no connections, streams or handles.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' A second Dispose call finds the flag already set and does nothing.
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' The class declares no finalizer. This call only keeps the standard dispose shape.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
