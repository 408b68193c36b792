''' <summary>
''' One picture entry: the file name exactly as given, plus its position in a list.
''' </summary>
Public Class clsMAPicture
    Implements IDisposable
    ''' <summary>
    ''' A 1-based position assigned by clsMAPictureList. It stays 0 when the object is created on
    ''' its own.
    ''' </summary>
    Private _Count As Integer
    Public Property Count() As Integer
        Get
            Return _Count
        End Get
        Set(ByVal Value As Integer)
            _Count = Value
        End Set
    End Property

    Private _PictureFileName As String
    Public Property PictureFileName() As String
        Get
            Return _PictureFileName
        End Get
        Set(ByVal Value As String)
            _PictureFileName = Value
        End Set
    End Property

#Region " IDisposable Support "
    Private disposedValue As Boolean = False        ' To detect redundant calls

    Public Sub New(relPictureFileName As String)
        _PictureFileName = relPictureFileName
    End Sub
    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region
End Class
