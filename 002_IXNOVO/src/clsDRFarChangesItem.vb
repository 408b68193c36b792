''' <summary>
''' Carries one logged change to a daily report; the clsDRFarChanges constructor fills it field by
''' field from a LogChanges row joined to its report header. Its own constructor gives it a fresh
''' GUID stamp, empty strings, today's date for both dates, a DaysSpan of 0 and a LogPicture of "0".
''' An item that is never filled therefore holds no Nothing strings. LogUserNamePosition receives
''' the log's user name, and LogUserPosition receives the user's position. Dispose releases nothing
''' and only records that it ran.
''' </summary>
Public Class clsDRFarChangesItem
    Implements System.IDisposable

#Region "Variables & propeties"

#Region "Data"

    Private _DRFarChangesItemStamp As String
    Public Property DRFarChangesItemStamp() As String
        Get
            Return _DRFarChangesItemStamp
        End Get
        Set(ByVal value As String)
            _DRFarChangesItemStamp = value
        End Set
    End Property

    Private _DailyReportNumber As String
    Public Property DailyReportNumber() As String
        Get
            Return _DailyReportNumber
        End Get
        Set(ByVal value As String)
            _DailyReportNumber = value
        End Set
    End Property

    Private _DailyReportDate As Date
    Public Property DailyReportDate() As Date
        Get
            Return _DailyReportDate
        End Get
        Set(ByVal value As Date)
            _DailyReportDate = value
        End Set
    End Property

    Private _ElementItemStamp As String
    Public Property ElementItemStamp() As String
        Get
            Return _ElementItemStamp
        End Get
        Set(ByVal value As String)
            _ElementItemStamp = value
        End Set
    End Property

    Private _ElementNumber As String
    Public Property ElementNumber() As String
        Get
            Return _ElementNumber
        End Get
        Set(ByVal value As String)
            _ElementNumber = value
        End Set
    End Property

    Private _ElementDescription As String
    Public Property ElementDescription() As String
        Get
            Return _ElementDescription
        End Get
        Set(ByVal value As String)
            _ElementDescription = value
        End Set
    End Property

    Private _DaysSpan As Integer
    Public Property DaysSpan() As Integer
        Get
            Return _DaysSpan
        End Get
        Set(ByVal value As Integer)
            _DaysSpan = value
        End Set
    End Property

    Private _LogDateTime As Date
    Public Property LogDateTime() As Date
        Get
            Return _LogDateTime
        End Get
        Set(ByVal value As Date)
            _LogDateTime = value
        End Set
    End Property

    Private _LogUserNamePosition As String
    Public Property LogUserNamePosition() As String
        Get
            Return _LogUserNamePosition
        End Get
        Set(ByVal value As String)
            _LogUserNamePosition = value
        End Set
    End Property

    Private _LogUserPosition As String
    Public Property LogUserPosition() As String
        Get
            Return _LogUserPosition
        End Get
        Set(ByVal value As String)
            _LogUserPosition = value
        End Set
    End Property

    Private _FromValue As String
    Public Property FromValue() As String
        Get
            Return _FromValue
        End Get
        Set(ByVal value As String)
            _FromValue = value
        End Set
    End Property

    Private _ToValue As String
    Public Property ToValue() As String
        Get
            Return _ToValue
        End Get
        Set(ByVal value As String)
            _ToValue = value
        End Set
    End Property

    Private _LogPicture As String
    Public Property LogPicture() As String
        Get
            Return _LogPicture
        End Get
        Set(ByVal value As String)
            _LogPicture = value
        End Set
    End Property

#End Region

#End Region

#Region "Methods and functions"

#Region "Subs and functions"

    Public Sub New()
        _DRFarChangesItemStamp = System.Guid.NewGuid.ToString
        _DailyReportNumber = ""
        _DailyReportDate = Date.Today
        _ElementItemStamp = ""
        _ElementNumber = ""
        _ElementDescription = ""
        _DaysSpan = 0
        _LogDateTime = Date.Today
        _LogUserNamePosition = ""
        _LogUserPosition = ""
        _FromValue = ""
        _ToValue = ""
        _LogPicture = "0"
    End Sub

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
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

#End Region

End Class
