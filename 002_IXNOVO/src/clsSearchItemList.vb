''' <summary>
''' Bindable list of search results. It runs no query itself: callers fill it, and the parameterless
''' constructor leaves it empty.
''' </summary>
Public Class clsSearchItemList
    Inherits System.ComponentModel.BindingList(Of clsSearchItem)
    Implements IDisposable

    Public Sub New()

    End Sub

#Region " IDisposable Support "
    ' Pour détecter les appels redondants

    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Nothing is released, and the contained items are not disposed along with the list.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Ce code est ajouté par Visual Basic pour permettre l'implémentation correcte du modèle Jetable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ne modifiez pas ce code. Placez le code de nettoyage dans Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
