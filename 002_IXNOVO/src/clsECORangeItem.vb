''' <summary>
''' Describes a span from one date-time and count to another, tagged with a ship status. The
''' parameterized constructor builds a single-point span: From and To are both set from the same
''' nDate and nTime, and CountTo equals CountFrom. The To values can only be changed later through
''' their properties. The parameterless constructor leaves the dates at DateTime.MinValue, the
''' numbers at 0 and the strings as Nothing.
''' </summary>
Public Class clsECORangeItem
    Implements IDisposable
    Private _DateTimeFrom As DateTime
    Public Property DateTimeFrom As DateTime
        Get
            Return _DateTimeFrom
        End Get
        Set(value As DateTime)
            _DateTimeFrom = value
        End Set
    End Property

    Private _DateTimeTo As DateTime
    Public Property DateTimeTo As DateTime
        Get
            Return _DateTimeTo
        End Get
        Set(value As DateTime)
            _DateTimeTo = value
        End Set
    End Property

    ''' <summary>
    ''' Set only by the parameterized constructor and exposed by no property, so callers cannot read
    ''' it back.
    ''' </summary>
    Private _CountSequence As Integer
    Private _CountFrom As Integer
    Public Property CountFrom As Integer
        Get
            Return _CountFrom
        End Get
        Set(value As Integer)
            _CountFrom = value
        End Set
    End Property

    Private _CountTo As Integer
    Public Property CountTo As Integer
        Get
            Return _CountTo
        End Get
        Set(value As Integer)
            _CountTo = value
        End Set
    End Property

    Private _ShipStatusECO As String
    Public Property ShipStatusECO As String
        Get
            Return _ShipStatusECO
        End Get
        Set(value As String)
            _ShipStatusECO = value
        End Set
    End Property

    Private _ShipStatusVOY As String
    Public Property ShipStatusVOY As String
        Get
            Return _ShipStatusVOY
        End Get
        Set(value As String)
            _ShipStatusVOY = value
        End Set
    End Property

    Private _DRItemCount As Integer
    Public Property DRItemCount As Integer
        Get
            Return _DRItemCount
        End Get
        Set(value As Integer)
            _DRItemCount = value
        End Set
    End Property

    Sub New()

    End Sub

    Sub New(ByVal nDate As Date, ByVal nTime As String, ByVal nCountSequence As Integer, ByVal nCountFrom As Integer, ByVal nStatusShipECO As String)
        ' Both ends are computed from the same nDate and nTime, so a new span starts and ends at
        ' one instant until DateTimeTo is set.
        _DateTimeFrom = GetDateTime(nDate, nTime)
        _DateTimeTo = GetDateTime(nDate, nTime)
        _CountSequence = nCountSequence
        _CountFrom = nCountFrom
        ' A one-count span: with nCountFrom 12, both CountFrom and CountTo start at 12.
        _CountTo = nCountFrom
        _ShipStatusECO = nStatusShipECO
        ' The VOY status starts empty and DRItemCount starts at 0, unlike clsECODataItem's -1.
        _ShipStatusVOY = ""
        _DRItemCount = 0
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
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
