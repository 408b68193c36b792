' A bindable list of clsMRVLogEvent items that inherits BindingList's change notifications. Its
' Dispose only sets a flag and releases nothing.
Imports System.ComponentModel
Public Class clsMRVLogEventList
    Inherits BindingList(Of clsMRVLogEvent)
    Implements IDisposable

    Private disposedValue As Boolean

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
        End If

        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Sub New()

    End Sub


End Class
