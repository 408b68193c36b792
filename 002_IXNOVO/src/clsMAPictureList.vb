Imports System.ComponentModel


Public Class clsMAPictureList
    Inherits BindingList(Of clsMAPicture)
    Implements IDisposable

    Private disposedValue As Boolean = False        ' To detect redundant calls

#Region "Sub New"

    ''' <summary>
    ''' Each element's ToString becomes the file name, and Count is i + 1, so the first picture is
    ''' 1. An empty array gives an empty list.
    ''' </summary>
    Public Sub New(PicturesArray As ArrayList)
        For i = 0 To PicturesArray.Count - 1
            Dim myPicture As New clsMAPicture(PicturesArray(i).ToString)
            myPicture.Count = i + 1
            Me.Add(myPicture)
        Next
    End Sub

#End Region


    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then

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
