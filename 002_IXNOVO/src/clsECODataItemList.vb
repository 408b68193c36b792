Imports System.ComponentModel

Public Class clsECODataItemList
    Inherits BindingList(Of clsECODataItem)
    Implements IDisposable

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

    Sub New()

    End Sub

    Private Sub clsECODataItemList_ListChanged(sender As Object, e As ListChangedEventArgs) Handles Me.ListChanged
        If e.ListChangedType = ListChangedType.ItemAdded Then
            ' Runs after the add, so Count already includes the new item: adding the first item
            ' sets its Count to 1. clsECODataItem raises no change events, so this assignment does
            ' not re-enter the handler.
            Item(Count - 1).Count = Count
        End If
    End Sub
End Class
