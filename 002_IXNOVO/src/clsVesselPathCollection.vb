' Holds a list of path and description pairs. clsVesselPathCollection exposes a public List of
' clsVesselPath that callers fill and read directly, and each clsVesselPath is a plain two-string
' record set through its constructor or its properties.
Imports System.Data.SqlClient
Public Class clsVesselPathCollection : Implements IDisposable

    ''' <summary>
    ''' A public field, so callers can add to, remove from or replace the list itself; the
    ''' constructor starts it empty rather than Nothing.
    ''' </summary>
    Public VesselPathCollection As List(Of clsVesselPath)
    Public Sub New()
        VesselPathCollection = New List(Of clsVesselPath)
    End Sub

    Private disposedValue As Boolean = False        ' To detect redundant calls
    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class

Public Class clsVesselPath
    Private _Path As String
    Public Property Path() As String
        Get
            Path = _Path
        End Get
        Set(value As String)
            _Path = value
        End Set
    End Property
    Private _PathDescription As String
    Public Property PathDescription() As String
        Get
            PathDescription = _PathDescription
        End Get
        Set(value As String)
            _PathDescription = value
        End Set
    End Property
    Public Sub New(Path As String, PathDescription As String)
        _Path = Path
        _PathDescription = PathDescription
    End Sub
End Class
