Imports System.ComponentModel

''' <summary>
''' Bindable list of ETS report items (clsETSReport fills one for on-hire and one for off-hire
''' events).
''' </summary>
Public Class clsETSReportItemList
    Inherits BindingList(Of clsETSReportItem)
    Implements IDisposable

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
