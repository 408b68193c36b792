Imports System.ComponentModel


''' <summary>
''' Bindable list of engineering report items. It has no loading constructor, so callers fill it.
''' </summary>
Public Class cls_EngineeringReportReportItemList
    Inherits System.ComponentModel.BindingList(Of cls_EngineeringReportReportItem)
    Implements IDisposable

#Region " IDisposable Support "
    ' Pour détecter les appels redondants

    Private disposedValue As Boolean = False

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Nothing is released, and the items are not disposed along with the list.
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
