' Parses fixed-layout latitude and longitude text into calendar positions, and provides bindable
' lists of calendar items and positions. The position constructor runs both validators before
' converting anything. When both texts pass, they are kept and turned into signed decimal degrees.
' If either fails, both texts become placeholder strings and both coordinates become zero. The two
' list classes add nothing to BindingList beyond a Dispose that sets a flag.
Imports System.ComponentModel

''' <summary>
''' Elements are clsDRCalendarItem objects; BindingList raises ListChanged on adds, removals and
''' replacements, so bound controls refresh without extra code here.
''' </summary>
Public Class clsDRCalendarItemList
    Inherits BindingList(Of clsDRCalendarItem)
    Implements IDisposable

    Private disposedValue As Boolean = False        ' To detect redundant calls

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

End Class
Public Class clsDRCalendarItemPosition
    Implements IDisposable

    ''' <summary>
    ''' Starts True; the constructor clears it when either coordinate text fails validation and
    ''' never sets it back.
    ''' </summary>
    Private _IsValidPosition As Boolean = True
    Private _DateHour As DateTime
    Private _LatitudeText As String
    Private _LongitudeText As String
    Private _Latitude As Single
    Private _Longitude As Single
    Private _Distance As Single

    Public Property IsValidPosition() As Boolean
        Get
            Return _IsValidPosition
        End Get
        Set(ByVal value As Boolean)
            _IsValidPosition = value
        End Set
    End Property
    Public Property DateHour() As DateTime
        Get
            Return _DateHour
        End Get
        Set(ByVal value As DateTime)
            _DateHour = value
        End Set
    End Property
    Public Property LatitudeTxt() As String
        Get
            Return _LatitudeText
        End Get
        Set(ByVal value As String)
            _LatitudeText = value
        End Set
    End Property
    Public Property LongitudeText() As String
        Get
            Return _LongitudeText
        End Get
        Set(ByVal value As String)
            _LongitudeText = value
        End Set
    End Property
    Public Property Latitude() As Single
        Get
            Return _Latitude
        End Get
        Set(ByVal value As Single)
            _Latitude = value
        End Set
    End Property
    Public Property Longitude() As Single
        Get
            Return _Longitude
        End Get
        Set(ByVal value As Single)
            _Longitude = value
        End Set
    End Property
    Public Property Distance() As Single
        Get
            Return _Distance
        End Get
        Set(ByVal value As Single)
            _Distance = value
        End Set
    End Property

    ''' <summary>
    ''' Validation comes first because the converters call CInt on fixed substrings and would throw
    ''' on text that had not passed. One bad coordinate marks the whole position invalid and
    ''' replaces both texts and both numbers. nDistance is stored either way.
    ''' </summary>
    Public Sub New(ByVal nDateHour As DateTime, ByVal nLatitude As String, ByVal nLongitude As String, ByVal nDistance As Single)
        _DateHour = nDateHour
        If Not funIsLatitudeValid(nLatitude) Then
            _IsValidPosition = False
        End If
        If Not funIsLongitudeValid(nLongitude) Then
            _IsValidPosition = False
        End If

        If _IsValidPosition Then
            _LatitudeText = nLatitude
            _LongitudeText = nLongitude
            _Latitude = funGetLatitude(nLatitude)
            _Longitude = funGetLongitude(nLongitude)
        Else
            _LatitudeText = "Lat invalid"
            _LongitudeText = "Lon invalid"
            _Latitude = 0.0
            _Longitude = 0.0
        End If
        _Distance = nDistance
    End Sub

    ''' <summary>
    ''' Needs at least 11 characters: N or S at index 0, degree digits at 2-3 and whole-minute
    ''' digits at 6-7. Only indices 1 and 5 may be spaces; indices 4 and 8-10 must be non-space but
    ''' are otherwise unchecked, and anything past index 10 is ignored. Example: "N 45X 30.50"
    ''' passes with 45 degrees and 30 minutes.
    ''' </summary>
    Private Function funIsLatitudeValid(ByVal nLatitude As String) As Boolean
        Dim nIsLatitudeOK As Boolean = True
        If nLatitude.Length < 11 Then
            nIsLatitudeOK = False
        Else
            For i = 0 To 10
                If nLatitude.Substring(i, 1).ToString = " " Then
                    If i = 1 Then

                    ElseIf i = 5 Then

                    Else
                        nIsLatitudeOK = False
                    End If
                ElseIf (i = 2 Or i = 3 Or i = 6 Or i = 7) AndAlso Not "0123456789".Contains(nLatitude.Substring(i, 1)) Then
                    nIsLatitudeOK = False
                End If
            Next
            ' Runs only after the loop has proved indices 2-3 and 6-7 are digits, so CInt cannot
            ' throw; degrees above 89 fail, so 90 is rejected.
            If nIsLatitudeOK Then
                If nLatitude.Substring(0, 1).ToString <> "N" And
                        nLatitude.Substring(0, 1).ToString <> "S" Then
                    nIsLatitudeOK = False
                End If

                If CInt(nLatitude.Substring(2, 2)) > 89 Then
                    nIsLatitudeOK = False
                End If

                If CInt(nLatitude.Substring(6, 2)) > 59 Then
                    nIsLatitudeOK = False
                End If
            End If
        End If
        Return nIsLatitudeOK
    End Function
    ''' <summary>
    ''' Same scheme with a three-digit degree field: at least 12 characters, E or W at index 0,
    ''' digits at 2-4 and 7-8, and spaces allowed only at indices 1 and 6.
    ''' </summary>
    Private Function funIsLongitudeValid(ByVal nLongitude As String) As Boolean
        Dim nIsLongitudeOK As Boolean = True
        If nLongitude.Length < 12 Then
            nIsLongitudeOK = False
        Else
            For i = 0 To 11
                If nLongitude.Substring(i, 1).ToString = " " Then
                    If i = 1 Then

                    ElseIf i = 6 Then

                    Else
                        nIsLongitudeOK = False
                    End If
                ElseIf (i = 2 Or i = 3 Or i = 4 Or i = 7 Or i = 8) AndAlso Not "0123456789".Contains(nLongitude.Substring(i, 1)) Then
                    nIsLongitudeOK = False
                End If
            Next
            If nIsLongitudeOK Then
                If nLongitude.Substring(0, 1).ToString <> "E" And
                        nLongitude.Substring(0, 1).ToString <> "W" Then
                    nIsLongitudeOK = False
                End If

                If CInt(nLongitude.Substring(2, 3)) > 180 Then
                    nIsLongitudeOK = False
                End If

                ' Exactly 180 degrees passes only when the four characters from index 7 parse as a
                ' number equal to zero; degrees up to 179 have no such minutes test beyond the 59
                ' limit below.
                If CInt(nLongitude.Substring(2, 3)) = 180 Then
                    Dim nMinutes As Single
                    If Not Single.TryParse(nLongitude.Substring(7, 4), nMinutes) OrElse nMinutes <> 0 Then
                        nIsLongitudeOK = False
                    End If
                End If

                If CInt(nLongitude.Substring(7, 2)) > 59 Then
                    nIsLongitudeOK = False
                End If
            End If
        End If
        Return nIsLongitudeOK
    End Function
    ''' <summary>
    ''' Whole degrees from indices 2-3 plus the minutes text from indices 6-9 (index 10 is not read)
    ''' over 60, negated for S. Example: for "N 45X 30.50" the text "30.5" goes to StrToSng; a value
    ''' of 30.5 gives 45 + 30.5/60 ≈ 45.508, or ≈ -45.508 with S.
    ''' </summary>
    Private Function funGetLatitude(ByVal nLatitude As String) As Single
        Dim nLat As Single = 0.0
        nLat += CInt(nLatitude.Substring(2, 2))
        nLat += StrToSng(nLatitude.Substring(6, 4)) / 60
        If nLatitude.Substring(0, 1).ToString = "S" Then nLat = -nLat
        Return nLat
    End Function
    ''' <summary>
    ''' Same arithmetic on the longitude layout: degrees from indices 2-4, minutes text from indices
    ''' 7-10, and the sum negated for W; "E 123X 45.60" gives 123 plus the value of "45.6" over 60,
    ''' about 123.76.
    ''' </summary>
    Private Function funGetLongitude(ByVal nLongitude As String) As Single
        Dim nLon As Single = 0.0
        nLon += CInt(nLongitude.Substring(2, 3))
        nLon += StrToSng(nLongitude.Substring(7, 4)) / 60
        If nLongitude.Substring(0, 1).ToString = "W" Then nLon = -nLon
        Return nLon
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' Only flips the flag; the position holds no connections or handles to release.
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
''' <summary>
''' Bindable list of positions; its Dispose only sets disposedValue and does not dispose the
''' contained positions.
''' </summary>
Public Class clsDRCalendarItemPositionList
    Inherits BindingList(Of clsDRCalendarItemPosition)
    Implements IDisposable

    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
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
