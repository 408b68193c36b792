Imports DevExpress.XtraEditors
Public Class clsDRCIISimulationFuelList
    Inherits System.ComponentModel.BindingList(Of IXNOVO.clsDRCIISimulationFuel)
    Implements IDisposable

#Region "Properties"

    Public Property SimulationFinalDate As DateTime = DateTime.Now
    Public Property SimulationDistanceGone As Single = 0
    Public Property SimulationCOEmited As Double = 0

#End Region

#Region "Methods"

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Rebuilds every line and the total from Quantity and CF. For example, Quantity 2 and CF 3.5
    ''' give 2 × 3.5 × 1000 = 7000. Results are whole numbers, and exact halves round to even.
    ''' </summary>
    Public Sub RecalculateEmisions()
        ' Reset first so repeated calls do not add to the old total.
        _SimulationCOEmited = 0
        For vloop = 0 To Me.Count - 1
            Me(vloop).CO2Emited = Math.Round(Me(vloop).Quantity * Me(vloop).CF * 1000, 0)
            _SimulationCOEmited += Me(vloop).CO2Emited
        Next
    End Sub

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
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
