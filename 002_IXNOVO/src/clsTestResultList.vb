Imports System.ComponentModel

''' <summary>
''' BindingList raises ListChanged on add and remove, so bound controls refresh by themselves.
''' Dispose only sets a flag.
''' </summary>
Public Class clsTestResultList
  Inherits BindingList(Of clsTestResult)
  Implements IDisposable

#Region "Constructores"

  Public Sub New()

  End Sub

#End Region

#Region "IDispose"
  Private disposedValue As Boolean

  Protected Overridable Sub Dispose(disposing As Boolean)
    If Not disposedValue Then
      disposedValue = True
    End If
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    ' No cambie este código. Coloque el código de limpieza en el método "Dispose(disposing As Boolean)".
    Dispose(disposing:=True)
    GC.SuppressFinalize(Me)
  End Sub

#End Region

End Class
