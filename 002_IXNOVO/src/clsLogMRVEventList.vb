Imports System.ComponentModel

''' <summary>
''' Bindable list of clsLogMRVEvent, so bound controls see adds and removes. Dispose only sets the
''' flag; it neither clears nor disposes the items.
''' </summary>
Public Class clsLogMRVEventList
    Inherits BindingList(Of clsLogMRVEvent)
    Implements IDisposable

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub


    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
