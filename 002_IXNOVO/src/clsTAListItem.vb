''' <summary>
''' Plain data holder for one entry of a task list: an identity stamp, vessel and location text,
''' urgency and privacy flags, title, status, dates, duration and progress. The constructor fills
''' every field with a neutral default and a fresh GUID stamp. The only setter with logic is
''' DateDue, which pushes the assigned value toward the end of the day.
''' </summary>
Public Class clsTAListItem
    Implements IDisposable

    Private _ItemStamp As String
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property
    Private _IsOverdue As Boolean
    Public Property IsOverdue() As Boolean
        Get
            Return _IsOverdue
        End Get
        Set(value As Boolean)
            _IsOverdue = value
        End Set
    End Property
    Private _Location As String
    Public Property Location() As String
        Get
            Return _Location
        End Get
        Set(value As String)
            _Location = value
        End Set
    End Property
    Private _Clipping As String
    Public Property Clipping() As String
        Get
            Return _Clipping
        End Get
        Set(value As String)
            _Clipping = value
        End Set
    End Property
    Private _VesselName As String
    Public Property VesselName() As String
        Get
            Return _VesselName
        End Get
        Set(value As String)
            _VesselName = value
        End Set
    End Property
    Private _VesselIMONo As String
    Public Property VesselIMONo() As String
        Get
            Return _VesselIMONo
        End Get
        Set(value As String)
            _VesselIMONo = value
        End Set
    End Property
    Private _IsUrgent As Boolean
    Public Property IsUrgent() As Boolean
        Get
            Return _IsUrgent
        End Get
        Set(value As Boolean)
            _IsUrgent = value
        End Set
    End Property
    Private _IsPrivate As Boolean
    Public Property IsPrivate() As Boolean
        Get
            Return _IsPrivate
        End Get
        Set(value As Boolean)
            _IsPrivate = value
        End Set
    End Property

    Private _TANumber As String
    Public Property TANumber() As String
        Get
            Return _TANumber
        End Get
        Set(value As String)
            _TANumber = value
        End Set
    End Property
    Private _Title As String
    Public Property Title() As String
        Get
            Return _Title
        End Get
        Set(value As String)
            _Title = value
        End Set
    End Property
    Private _Status As String
    Public Property Status() As String
        Get
            Return _Status
        End Get
        Set(value As String)
            _Status = value
        End Set
    End Property
    Private _DateCreated As Date
    Public Property DateCreated() As Date
        Get
            Return _DateCreated
        End Get
        Set(value As Date)
            _DateCreated = value
        End Set
    End Property
    Private _DateDue As Date
    ''' <summary>
    ''' Each assignment adds 23 hours 59 minutes to the given value, so a midnight date becomes
    ''' 23:59 of the same day. A value that already carries a time is shifted as well, so 10:00
    ''' becomes 09:59 on the next day.
    ''' </summary>
    Public Property DateDue() As Date
        Get
            Return _DateDue
        End Get
        Set(value As Date)
            _DateDue = value
            _DateDue = _DateDue.AddHours(23)
            _DateDue = _DateDue.AddMinutes(59)
        End Set
    End Property

    Private _Duration As TimeSpan
    ''' <summary>
    ''' Stored as given; it is not recalculated when DateCreated or DateDue change.
    ''' </summary>
    Property Duration As TimeSpan
        Get
            Return _Duration
        End Get
        Set(value As TimeSpan)
            _Duration = value
        End Set
    End Property

    Private _ProgressPercent As Single
    Public Property ProgressPercent() As Single
        Get
            Return _ProgressPercent
        End Get
        Set(value As Single)
            _ProgressPercent = value
        End Set
    End Property
    Private _Description As String
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(value As String)
            _Description = value
        End Set
    End Property

    ''' <summary>
    ''' Assigns _DateDue directly, bypassing the property's end-of-day adjustment, so the default
    ''' due time is midnight today.
    ''' </summary>
    Public Sub New()
        ' Each new instance gets its own GUID string, so two default items never share a stamp.
        _ItemStamp = Guid.NewGuid.ToString
        _IsOverdue = False
        _Location = ""
        _Clipping = ""
        _VesselName = ""
        _VesselIMONo = ""
        _IsUrgent = False
        _IsPrivate = False
        _TANumber = ""
        _Title = ""
        _Status = ""
        _DateCreated = Date.Today
        _DateDue = Date.Today
        ' With both dates at today's midnight, this gives a default Duration of exactly one day.
        _Duration = _DateDue.AddDays(1) - _DateCreated
        _ProgressPercent = 0
        _Description = ""
    End Sub

#Region " IDisposable Support "
    Private disposedValue As Boolean

    ''' <summary>
    ''' Only sets the flag; the class holds nothing that needs releasing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region
End Class
