' Holds one event record as plain data, plus a bindable list of such records. No member computes,
' validates or cross-checks anything, so values come out exactly as they were set.
Imports System.ComponentModel

Public Class clsDRIEvent
    Implements IDisposable

    ''' <summary>
    ''' Identifying stamp; it is the only field whose starting value comes from the constructor.
    ''' </summary>
    Private _DRIItemStamp As String
    Private _DRNumber As String
    ''' <summary>
    ''' The current and next number and type fields are independent; nothing keeps them consistent
    ''' with each other.
    ''' </summary>
    Private _DRNumberNext As String
    Private _DRICount As Integer
    Private _DRIType As String
    Private _DRITypeNext As String
    Private _EventType As String
    Private _EventDNV As String
    ''' <summary>
    ''' Starts at zero and changes only through its setter.
    ''' </summary>
    Private _EventCount As Integer
    Private _VoyageFrom As String
    Private _VoyageTo As String
    Private _Remarks As String

    Public Property DRIItemStamp() As String
        Get
            Return _DRIItemStamp
        End Get
        Set(ByVal value As String)
            _DRIItemStamp = value

        End Set
    End Property
    Public Property DRNumber() As String
        Get
            Return _DRNumber
        End Get
        Set(ByVal value As String)
            _DRNumber = value
        End Set
    End Property
    Public Property DRNumberNext() As String
        Get
            Return _DRNumberNext
        End Get
        Set(ByVal value As String)
            _DRNumberNext = value
        End Set
    End Property
    Public Property DRICount() As Integer
        Get
            Return _DRICount
        End Get
        Set(ByVal value As Integer)
            _DRICount = value
        End Set
    End Property
    Public Property DRIType() As String
        Get
            Return _DRIType
        End Get
        Set(ByVal value As String)
            _DRIType = value
        End Set
    End Property
    Public Property DRITypeNext() As String
        Get
            Return _DRITypeNext
        End Get
        Set(ByVal value As String)
            _DRITypeNext = value
        End Set
    End Property
    Public Property EventType() As String
        Get
            Return _EventType
        End Get
        Set(ByVal value As String)
            _EventType = value
        End Set
    End Property

    Public Property EventDNV() As String
        Get
            Return _EventDNV
        End Get
        Set(ByVal value As String)
            _EventDNV = value
        End Set
    End Property
    Public Property EventCount() As Integer
        Get
            Return _EventCount
        End Get
        Set(ByVal value As Integer)
            _EventCount = value
        End Set
    End Property


    Public Property VoyageFrom() As String
        Get
            Return _VoyageFrom
        End Get
        Set(ByVal value As String)
            _VoyageFrom = value
        End Set
    End Property



    Public Property VoyageTo() As String
        Get
            Return _VoyageTo
        End Get
        Set(ByVal value As String)
            _VoyageTo = value
        End Set
    End Property
    Public Property Remarks() As String

        Get
            Return _Remarks
        End Get
        Set(ByVal value As String)
            _Remarks = value
        End Set
    End Property


#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue is set whether or not it was already set, and nothing else is released, so
        ' Dispose may be called any number of times.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic To correctly implement the disposable pattern.
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Do Not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ''' <summary>
    ''' Every string field except the stamp starts as an empty string and both counts start at zero,
    ''' so code reading a new record gets "" rather than Nothing. The stamp is stored as passed,
    ''' Nothing included.
    ''' </summary>
    Public Sub New(ByVal nDRIItemStamp As String)
        _DRIItemStamp = nDRIItemStamp
        _DRNumber = ""
        _DRNumberNext = ""
        _DRICount = 0
        _DRIType = ""
        _DRITypeNext = ""
        _EventType = ""
        _EventDNV = ""
        _EventCount = 0
        _VoyageFrom = ""
        _VoyageTo = ""
        _Remarks = ""

    End Sub
End Class
''' <summary>
''' BindingList subclass, so grids bound to it see adds and removals; it adds no members besides a
''' Dispose that only sets a flag.
''' </summary>
Public Class clsDRIEventList
    Inherits BindingList(Of clsDRIEvent)
    Implements IDisposable

    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Sub New()

    End Sub
End Class
