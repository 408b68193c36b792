' Holds one data point for a fuel chart: a text X value and a set of Double Y values for
' consumption, delivery, survey, normalized, averaged, distance and weather series. Alongside them
' sit the inputs for a query: connection string, date range, hours, and the standard roundtrip
' filter with its distance, time and percentage limits. Each public property reads and writes its
' own backing field directly, with no checks and no side effects. The constructor gives every
' field a starting value: today's date for dates, zero for numbers, and an empty string or "-" for
' text.
Imports IXNOVO.basFuel

Partial Public Class clsFuelGraphPoint
    Implements IDisposable

#Region "MEMBERS"
    ''' <summary>
    ''' Starts as Nothing, because the constructor copies the property back onto this same field.
    ''' </summary>
    Dim _FuelName As String
    Dim _ConnectionString As String
    ''' <summary>
    ''' Both ends of the range start at today's date at midnight, so a new point covers one day;
    ''' nothing checks that the start comes before the end.
    ''' </summary>
    Dim _DateInitial As Date
    Dim _DateFinal As Date
    ''' <summary>
    ''' The constructor never sets this, so it keeps the Single default of 0 until FuelName's caller
    ''' assigns it.
    ''' </summary>
    Dim _Hours As Single
    Dim _StandardRoundtripsOnly As Boolean
    Dim _StandardDistance As Single
    Dim _StandardTime As Single
    ''' <summary>
    ''' Whole-number percentages, both 0 after construction; no range such as 0 to 100 is enforced.
    ''' </summary>
    Dim _StandardDistancePercent As Integer
    Dim _StandardTimePercent As Integer
    ''' <summary>
    ''' Two independent counters; nothing keeps RoundtripsStandard at or below RoundtripsTotal.
    ''' </summary>
    Dim _RoundtripsTotal As Integer
    Dim _RoundtripsStandard As Integer
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so a new point's label can be concatenated or
    ''' compared without a null check.
    ''' </summary>
    Dim _X_Value As String
    ''' <summary>
    ''' Every Y value below starts at 0, so a point that is never filled plots at zero rather than
    ''' being left out.
    ''' </summary>
    Dim _Y_ValueConsumptionSurveyed As Double
    Dim _Y_ValueConsumption As Double
    Dim _Y_ValueDelivery As Double
    Dim _Y_ValueSurvey As Double
    Dim _Y_ValueConsumptionSurveyedNormalized As Double
    Dim _Y_ValueConsumptionSurveyedAverege As Double
    Dim _Y_ValueDistanceGone As Double
    Dim _Y_ValueDistanceGoneNormalized As Double
    Dim _Y_ValueWeatherFactor As Double

    ''' <summary>
    ''' These private fields have no property, so only code inside the class can read or change
    ''' them; the two numbers start at 0 and the hull direction at "-".
    ''' </summary>
    Dim WeatherSeaState As Single
    Dim WeatherWindForce As Single
    Dim WeatherHullDirection As String
    Dim HourBegin As String
    Dim HourEnd As String
    Dim HoursSingle As Single               'TIME passed on a leg running
    ''' <summary>
    ''' The constructor leaves these two unset, so they hold the Date default of 1/1/0001 until
    ''' assigned, unlike the Fixed pair below, which starts at today.
    ''' </summary>
    Dim datDateInitial As Date
    Dim datDateFinal As Date
    Dim datDateInitialFixed As Date         'Read only
    Dim datDateFinalFixed As Date           'Read only
    ''' <summary>
    ''' Created by its field initializer before the constructor body runs, so it is an empty list
    ''' and never Nothing on a new point.
    ''' </summary>
    Dim FuelsSelected As New List(Of String)
#End Region

#Region "ENCAPSULATION"

    ''' <summary>
    ''' This property and all those after it are plain pass-throughs, so any value, including
    ''' Nothing or a negative number, is stored as given.
    ''' </summary>
    Public Property FuelName() As String
        Get
            Return _FuelName
        End Get
        Set(ByVal Value As String)
            _FuelName = Value
        End Set
    End Property

    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal Value As String)
            _ConnectionString = Value
        End Set
    End Property

    Public Property DateInitial() As Date
        Get
            Return _DateInitial
        End Get
        Set(ByVal Value As Date)
            _DateInitial = Value
        End Set
    End Property

    Public Property DateFinal() As Date
        Get
            Return _DateFinal
        End Get
        Set(ByVal Value As Date)
            _DateFinal = Value
        End Set
    End Property

    Public Property Hours() As Single
        Get
            Return _Hours
        End Get
        Set(ByVal Value As Single)
            _Hours = Value
        End Set
    End Property

    Public Property StandardRoundtripsOnly() As Boolean
        Get
            Return _StandardRoundtripsOnly
        End Get
        Set(ByVal Value As Boolean)
            _StandardRoundtripsOnly = Value
        End Set
    End Property

    Public Property StandardDistance() As Single
        Get
            Return _StandardDistance
        End Get
        Set(ByVal Value As Single)
            _StandardDistance = Value
        End Set
    End Property

    Public Property StandardTime() As Single
        Get
            Return _StandardTime
        End Get
        Set(ByVal Value As Single)
            _StandardTime = Value
        End Set
    End Property

    Public Property StandardDistancePercent() As Integer
        Get
            Return _StandardDistancePercent
        End Get
        Set(ByVal Value As Integer)
            _StandardDistancePercent = Value
        End Set
    End Property

    Public Property StandardTimePercent() As Integer
        Get
            Return _StandardTimePercent
        End Get
        Set(ByVal Value As Integer)
            _StandardTimePercent = Value
        End Set
    End Property

    Public Property RoundtripsTotal() As Integer
        Get
            Return _RoundtripsTotal
        End Get
        Set(ByVal Value As Integer)
            _RoundtripsTotal = Value
        End Set
    End Property

    Public Property RoundtripsStandard() As Integer
        Get
            Return _RoundtripsStandard
        End Get
        Set(ByVal Value As Integer)
            _RoundtripsStandard = Value
        End Set
    End Property

    Public Property X_Value() As String
        Get
            Return _X_Value
        End Get
        Set(ByVal Value As String)
            _X_Value = Value
        End Set
    End Property

    Public Property Y_ValueConsumptionSurveyed() As Double
        Get
            Return _Y_ValueConsumptionSurveyed
        End Get
        Set(ByVal Value As Double)
            _Y_ValueConsumptionSurveyed = Value
        End Set
    End Property

    Public Property Y_ValueConsumption() As Double
        Get
            Return _Y_ValueConsumption
        End Get
        Set(ByVal Value As Double)
            _Y_ValueConsumption = Value
        End Set
    End Property

    Public Property Y_ValueDelivery() As Double
        Get
            Return _Y_ValueDelivery
        End Get
        Set(ByVal Value As Double)
            _Y_ValueDelivery = Value
        End Set
    End Property

    Public Property Y_ValueSurvey() As Double
        Get
            Return _Y_ValueSurvey
        End Get
        Set(ByVal Value As Double)
            _Y_ValueSurvey = Value
        End Set
    End Property

    Public Property Y_ValueConsumptionSurveyedNormalized() As Double
        Get
            Return _Y_ValueConsumptionSurveyedNormalized
        End Get
        Set(ByVal Value As Double)
            _Y_ValueConsumptionSurveyedNormalized = Value
        End Set
    End Property

    Public Property Y_ValueConsumptionSurveyedAverege() As Double
        Get
            Return _Y_ValueConsumptionSurveyedAverege
        End Get
        Set(ByVal Value As Double)
            _Y_ValueConsumptionSurveyedAverege = Value
        End Set
    End Property

    Public Property Y_ValueDistanceGone() As Double
        Get
            Return _Y_ValueDistanceGone
        End Get
        Set(ByVal Value As Double)
            _Y_ValueDistanceGone = Value
        End Set
    End Property

    Public Property Y_ValueDistanceGoneNormalized() As Double
        Get
            Return _Y_ValueDistanceGoneNormalized
        End Get
        Set(ByVal Value As Double)
            _Y_ValueDistanceGoneNormalized = Value
        End Set
    End Property

    Public Property Y_ValueWeatherFactor() As Double
        Get
            Return _Y_ValueWeatherFactor
        End Get
        Set(ByVal Value As Double)
            _Y_ValueWeatherFactor = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Puts every field into a known state; the Y values, counters and limits all begin at 0.
    ''' </summary>
    Public Sub New()
        _ConnectionString = ""
        ' FuelName returns _FuelName, so this line assigns the field to itself and it stays
        ' Nothing.
        _FuelName = FuelName
        ' Today has no time part, so for example a call at 15:30 still stores midnight of that
        ' day.
        _DateInitial = Today
        _DateFinal = Today
        datDateInitialFixed = Today
        datDateFinalFixed = Today
        _StandardRoundtripsOnly = False
        _StandardDistance = 0
        _StandardTime = 0
        _StandardDistancePercent = 0
        _StandardTimePercent = 0
        _RoundtripsTotal = 0
        _RoundtripsStandard = 0
        _X_Value = ""
        _Y_ValueConsumption = 0
        _Y_ValueDelivery = 0
        _Y_ValueSurvey = 0
        _Y_ValueConsumptionSurveyed = 0
        _Y_ValueConsumptionSurveyedNormalized = 0
        _Y_ValueConsumptionSurveyedAverege = 0
        _Y_ValueDistanceGone = 0
        _Y_ValueDistanceGoneNormalized = 0
        _Y_ValueWeatherFactor = 0
        HourBegin = ""
        HourEnd = ""
        HoursSingle = 0
        WeatherWindForce = 0
        WeatherSeaState = 0
        ' Unlike the numeric weather fields, the direction starts as "-" instead of an empty
        ' string.
        WeatherHullDirection = "-"

    End Sub


#Region " IDisposable Support "
    ''' <summary>
    ''' Set by a field initializer, so each new point starts with it False; because the class
    ''' implements IDisposable, callers can wrap a point in a Using block.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls

#End Region


End Class
