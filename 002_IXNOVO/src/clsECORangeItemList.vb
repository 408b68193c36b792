Imports System.ComponentModel

''' <summary>
''' Bindable list of ranges with no behavior of its own; Dispose only sets a flag and does not
''' dispose the ranges it holds.
''' </summary>
Public Class clsECORangeItemList
    Inherits BindingList(Of clsECORangeItem)
    Implements IDisposable

    Sub New()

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
