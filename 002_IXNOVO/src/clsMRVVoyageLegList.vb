Imports System.ComponentModel

''' <summary>
''' Bindable list of voyage legs. Dispose frees nothing itself; it only sets the flag so that
''' repeated calls do nothing more.
''' </summary>
Public Class clsMRVVoyageLegList : Inherits BindingList(Of clsMRVVoyageLeg) : Implements IDisposable
    Private disposedValue As Boolean ' To detect redundant calls
    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub
#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
