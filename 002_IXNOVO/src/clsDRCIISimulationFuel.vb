' Holds one fuel entry of a CII simulation: its name and type, the quantity used, the factor CF
' and the resulting CO2 amount. clsDRCIISimulationFuelList.RecalculateEmisions sets CO2Emited to
' Quantity times CF times 1000, rounded to a whole number. CO2Emited therefore stays stale after
' Quantity or CF change until that method runs again.
Imports DevExpress.Utils.Extensions
Public Class clsDRCIISimulationFuel
    Implements IDisposable

#Region "Attributes"

    Private _FuelName As String = ""
    Private _FuelType As String = ""
    Private _Quantity As Single = 0
    Private _CF As Single = 0
    ''' <summary>
    ''' Kept as a Double, unlike the Single inputs. For example, Quantity 2.5 and CF 3.114 give 2.5
    ''' x 3.114 x 1000 = 7785 after rounding.
    ''' </summary>
    Private _CO2Emited As Double = 0

#End Region

#Region "Properties"

    Public Property FuelName As String
        Get
            Return _FuelName
        End Get
        Set(value As String)
            _FuelName = value
        End Set
    End Property
    Public Property FuelType As String
        Get
            Return _FuelType
        End Get
        Set(value As String)
            _FuelType = value
        End Set
    End Property
    Public Property Quantity As Single
        Get
            Return _Quantity
        End Get
        Set(value As Single)
            _Quantity = value
        End Set
    End Property
    Public Property CF As Single
        Get
            Return _CF
        End Get
        Set(value As Single)
            _CF = value
        End Set
    End Property
    Public Property CO2Emited As Double
        Get
            Return _CO2Emited
        End Get
        Set(value As Double)
            _CO2Emited = value
        End Set
    End Property

#End Region

#Region "Methods"

    Public Sub New()

    End Sub

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing is held to release, so Dispose only records that it has run.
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
