' Carries one report record as a flat set of read-write properties, each backed by its own private
' field with no validation, conversion or derived value, so whatever a caller stores comes back
' unchanged. The values fall into groups by name: identifying text and a date, Single hour totals
' and Double distance totals per location, a block of Double figures for the CPP prefix, four
' identical numbered blocks for ME1 to ME4 and for AE1 to AE4, an SG pair, and weather values.
' Three public fields link the record to other report objects, and a connection string travels
' with it. Because the class is partial and declares IDisposable, its other parts are compiled
' together with this one.
Imports System.Data.SqlClient

Partial Public Class clsEngineeringReportItem
    Implements IDisposable

    ''' <summary>
    ''' Strings start as Nothing, not an empty string, so a record whose number was never set yields
    ''' Nothing, and calling string methods on it throws NullReferenceException.
    ''' </summary>
    Private _DRNumber As String
    Public Property DRNumber() As String
        Get
            Return _DRNumber
        End Get
        Set(ByVal Value As String)
            _DRNumber = Value
        End Set
    End Property

    Private _HireStatus As String
    Public Property HireStatus() As String
        Get
            Return _HireStatus
        End Get
        Set(ByVal Value As String)
            _HireStatus = Value
        End Set
    End Property

    ''' <summary>
    ''' A Date field that is never assigned holds the type's minimum value, midnight on 1 January of
    ''' year 1, so callers that need to tell "no date" apart must test for that value.
    ''' </summary>
    Private _DRDate As Date
    Public Property DRDate() As Date
        Get
            Return _DRDate
        End Get
        Set(ByVal Value As Date)
            _DRDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Held as one String despite the plural name; the class splits nothing, so any separators or
    ''' list format inside it are up to whoever writes and reads it.
    ''' </summary>
    Private _DRTypes As String
    Public Property DRTypes() As String
        Get
            Return _DRTypes
        End Get
        Set(ByVal Value As String)
            _DRTypes = Value
        End Set
    End Property


    ''' <summary>
    ''' Hour totals are Single, which keeps about seven significant digits: 123456.78 is stored as
    ''' 123456.78125, and repeated additions drift further than they would in Double.
    ''' </summary>
    Private _TotalHoursSea As Single
    Public Property TotalHoursSea() As Single
        Get
            Return _TotalHoursSea
        End Get
        Set(ByVal Value As Single)
            _TotalHoursSea = Value
        End Set
    End Property

    ''' <summary>
    ''' Each hours pair has a plain value and an ME-suffixed value, and nothing ties the two
    ''' together, so the ME figure may exceed the plain one or be set without it.
    ''' </summary>
    Private _TotalHoursSeaME As Single
    Public Property TotalHoursSeaME() As Single
        Get
            Return _TotalHoursSeaME
        End Get
        Set(ByVal Value As Single)
            _TotalHoursSeaME = Value
        End Set
    End Property

    ''' <summary>
    ''' Property names keep the spelling Manouvering, so any code or binding that finds these
    ''' members by name must use exactly that spelling.
    ''' </summary>
    Private _TotalHoursManouvering As Single
    Public Property TotalHoursManouvering() As Single
        Get
            Return _TotalHoursManouvering
        End Get
        Set(ByVal Value As Single)
            _TotalHoursManouvering = Value
        End Set
    End Property

    Private _TotalHoursManouveringME As Single
    Public Property TotalHoursManouveringME() As Single
        Get
            Return _TotalHoursManouveringME
        End Get
        Set(ByVal Value As Single)
            _TotalHoursManouveringME = Value
        End Set
    End Property

    Private _TotalHoursAnchor As Single
    Public Property TotalHoursAnchor() As Single
        Get
            Return _TotalHoursAnchor
        End Get
        Set(ByVal Value As Single)
            _TotalHoursAnchor = Value
        End Set
    End Property

    Private _TotalHoursAnchorME As Single
    Public Property TotalHoursAnchorME() As Single
        Get
            Return _TotalHoursAnchorME
        End Get
        Set(ByVal Value As Single)
            _TotalHoursAnchorME = Value
        End Set
    End Property

    Private _TotalHoursPort As Single
    Public Property TotalHoursPort() As Single
        Get
            Return _TotalHoursPort
        End Get
        Set(ByVal Value As Single)
            _TotalHoursPort = Value
        End Set
    End Property

    Private _TotalHoursPortME As Single
    Public Property TotalHoursPortME() As Single
        Get
            Return _TotalHoursPortME
        End Get
        Set(ByVal Value As Single)
            _TotalHoursPortME = Value
        End Set
    End Property


    ''' <summary>
    ''' Distance totals are Double (about 15 to 16 significant digits), unlike the Single hour
    ''' totals, so copying a distance into an hours property is a narrowing conversion that rounds
    ''' to Single precision.
    ''' </summary>
    Private _TotalDistanceSea As Double
    Public Property TotalDistanceSea() As Double
        Get
            Return _TotalDistanceSea
        End Get
        Set(ByVal Value As Double)
            _TotalDistanceSea = Value
        End Set
    End Property

    Private _TotalDistanceManouvering As Double
    Public Property TotalDistanceManouvering() As Double
        Get
            Return _TotalDistanceManouvering
        End Get
        Set(ByVal Value As Double)
            _TotalDistanceManouvering = Value
        End Set
    End Property

    Private _TotalDistanceAnchor As Double
    Public Property TotalDistanceAnchor() As Double
        Get
            Return _TotalDistanceAnchor
        End Get
        Set(ByVal Value As Double)
            _TotalDistanceAnchor = Value
        End Set
    End Property

    Private _TotalDistancePort As Double
    Public Property TotalDistancePort() As Double
        Get
            Return _TotalDistancePort
        End Get
        Set(ByVal Value As Double)
            _TotalDistancePort = Value
        End Set
    End Property

    ''' <summary>
    ''' The CPP group mixes Double figures with one Single hours value, so code that moves these
    ''' values around as a set must convert between the two types.
    ''' </summary>
    Private _CPPTechnicalDistance As Double
    Public Property CPPTechnicalDistance() As Double
        Get
            Return _CPPTechnicalDistance
        End Get
        Set(ByVal Value As Double)
            _CPPTechnicalDistance = Value
        End Set
    End Property

    Private _CPPRevolutions As Double
    Public Property CPPRevolutions() As Double
        Get
            Return _CPPRevolutions
        End Get
        Set(ByVal Value As Double)
            _CPPRevolutions = Value
        End Set
    End Property

    Private _CPPFuelIndex As Double
    Public Property CPPFuelIndex() As Double
        Get
            Return _CPPFuelIndex
        End Get
        Set(ByVal Value As Double)
            _CPPFuelIndex = Value
        End Set
    End Property

    ''' <summary>
    ''' No range check is made here, so a negative slip or one above 100 is stored as given, and so
    ''' is NaN.
    ''' </summary>
    Private _CPPSlip As Double
    Public Property CPPSlip() As Double
        Get
            Return _CPPSlip
        End Get
        Set(ByVal Value As Double)
            _CPPSlip = Value
        End Set
    End Property

    ''' <summary>
    ''' Only this CPP member is Single; it pairs with the hour totals above rather than with the
    ''' Double figures around it.
    ''' </summary>
    Private _CPPRunHoursSea As Single
    Public Property CPPRunHoursSea() As Single
        Get
            Return _CPPRunHoursSea
        End Get
        Set(ByVal Value As Single)
            _CPPRunHoursSea = Value
        End Set
    End Property


    ''' <summary>
    ''' ME1 to ME4 repeat the same four-member shape, one Single hours value followed by Double
    ''' revolutions, fuel index and slip, so adding a fifth unit means copying a whole block and
    ''' every caller that walks the numbered set must be updated by hand.
    ''' </summary>
    Private _ME1RunHours As Single
    Public Property ME1RunHours() As Single
        Get
            Return _ME1RunHours
        End Get
        Set(ByVal Value As Single)
            _ME1RunHours = Value
        End Set
    End Property

    Private _ME1Revolutions As Double
    Public Property ME1Revolutions() As Double
        Get
            Return _ME1Revolutions
        End Get
        Set(ByVal Value As Double)
            _ME1Revolutions = Value
        End Set
    End Property

    Private _ME1FuelIndex As Double
    Public Property ME1FuelIndex() As Double
        Get
            Return _ME1FuelIndex
        End Get
        Set(ByVal Value As Double)
            _ME1FuelIndex = Value
        End Set
    End Property

    Private _ME1Slip As Double
    Public Property ME1Slip() As Double
        Get
            Return _ME1Slip
        End Get
        Set(ByVal Value As Double)
            _ME1Slip = Value
        End Set
    End Property

    ''' <summary>
    ''' Same shape as the ME1 block; the numbered blocks share no storage, so setting one never
    ''' changes another.
    ''' </summary>
    Private _ME2RunHours As Single
    Public Property ME2RunHours() As Single
        Get
            Return _ME2RunHours
        End Get
        Set(ByVal Value As Single)
            _ME2RunHours = Value
        End Set
    End Property

    Private _ME2Revolutions As Double
    Public Property ME2Revolutions() As Double
        Get
            Return _ME2Revolutions
        End Get
        Set(ByVal Value As Double)
            _ME2Revolutions = Value
        End Set
    End Property

    Private _ME2FuelIndex As Double
    Public Property ME2FuelIndex() As Double
        Get
            Return _ME2FuelIndex
        End Get
        Set(ByVal Value As Double)
            _ME2FuelIndex = Value
        End Set
    End Property

    Private _ME2Slip As Double
    Public Property ME2Slip() As Double
        Get
            Return _ME2Slip
        End Get
        Set(ByVal Value As Double)
            _ME2Slip = Value
        End Set
    End Property

    ''' <summary>
    ''' Third copy of the numbered block, with the same types and the same lack of checks.
    ''' </summary>
    Private _ME3RunHours As Single
    Public Property ME3RunHours() As Single
        Get
            Return _ME3RunHours
        End Get
        Set(ByVal Value As Single)
            _ME3RunHours = Value
        End Set
    End Property

    Private _ME3Revolutions As Double
    Public Property ME3Revolutions() As Double
        Get
            Return _ME3Revolutions
        End Get
        Set(ByVal Value As Double)
            _ME3Revolutions = Value
        End Set
    End Property

    Private _ME3FuelIndex As Double
    Public Property ME3FuelIndex() As Double
        Get
            Return _ME3FuelIndex
        End Get
        Set(ByVal Value As Double)
            _ME3FuelIndex = Value
        End Set
    End Property

    Private _ME3Slip As Double
    Public Property ME3Slip() As Double
        Get
            Return _ME3Slip
        End Get
        Set(ByVal Value As Double)
            _ME3Slip = Value
        End Set
    End Property

    ''' <summary>
    ''' Last numbered ME block; nothing in the class limits or counts how many of the four are in
    ''' use, so all four always exist and unused ones read as zero.
    ''' </summary>
    Private _ME4RunHours As Single
    Public Property ME4RunHours() As Single
        Get
            Return _ME4RunHours
        End Get
        Set(ByVal Value As Single)
            _ME4RunHours = Value
        End Set
    End Property

    Private _ME4Revolutions As Double
    Public Property ME4Revolutions() As Double
        Get
            Return _ME4Revolutions
        End Get
        Set(ByVal Value As Double)
            _ME4Revolutions = Value
        End Set
    End Property

    Private _ME4FuelIndex As Double
    Public Property ME4FuelIndex() As Double
        Get
            Return _ME4FuelIndex
        End Get
        Set(ByVal Value As Double)
            _ME4FuelIndex = Value
        End Set
    End Property

    Private _ME4Slip As Double
    Public Property ME4Slip() As Double
        Get
            Return _ME4Slip
        End Get
        Set(ByVal Value As Double)
            _ME4Slip = Value
        End Set
    End Property

    ''' <summary>
    ''' SG stores hours and power both as Single, unlike the ME blocks, which keep their non-hours
    ''' figures as Double.
    ''' </summary>
    Private _SGRunHours As Single
    Public Property SGRunHours() As Single
        Get
            Return _SGRunHours
        End Get
        Set(ByVal Value As Single)
            _SGRunHours = Value
        End Set
    End Property

    Private _SGPowerConsumed As Single
    Public Property SGPowerConsumed() As Single
        Get
            Return _SGPowerConsumed
        End Get
        Set(ByVal Value As Single)
            _SGPowerConsumed = Value
        End Set
    End Property


    ''' <summary>
    ''' AE1 to AE4 follow the SG shape, hours plus power consumed, both Single, with the numbers
    ''' hard-coded into the member names.
    ''' </summary>
    Private _AE1RunHours As Single
    Public Property AE1RunHours() As Single
        Get
            Return _AE1RunHours
        End Get
        Set(ByVal Value As Single)
            _AE1RunHours = Value
        End Set
    End Property

    Private _AE1PowerConsumed As Single
    Public Property AE1PowerConsumed() As Single
        Get
            Return _AE1PowerConsumed
        End Get
        Set(ByVal Value As Single)
            _AE1PowerConsumed = Value
        End Set
    End Property

    Private _AE2RunHours As Single
    Public Property AE2RunHours() As Single
        Get
            Return _AE2RunHours
        End Get
        Set(ByVal Value As Single)
            _AE2RunHours = Value
        End Set
    End Property

    Private _AE2PowerConsumed As Single
    Public Property AE2PowerConsumed() As Single
        Get
            Return _AE2PowerConsumed
        End Get
        Set(ByVal Value As Single)
            _AE2PowerConsumed = Value
        End Set
    End Property

    Private _AE3RunHours As Single
    Public Property AE3RunHours() As Single
        Get
            Return _AE3RunHours
        End Get
        Set(ByVal Value As Single)
            _AE3RunHours = Value
        End Set
    End Property

    Private _AE3PowerConsumed As Single
    Public Property AE3PowerConsumed() As Single
        Get
            Return _AE3PowerConsumed
        End Get
        Set(ByVal Value As Single)
            _AE3PowerConsumed = Value
        End Set
    End Property

    Private _AE4RunHours As Single
    Public Property AE4RunHours() As Single
        Get
            Return _AE4RunHours
        End Get
        Set(ByVal Value As Single)
            _AE4RunHours = Value
        End Set
    End Property


    ''' <summary>
    ''' The fourth AE power value, like the others, has no link to its hours value; a unit may
    ''' report power with zero hours.
    ''' </summary>
    Private _AE4PowerConsumed As Single
    Public Property AE4PowerConsumed() As Single
        Get
            Return _AE4PowerConsumed
        End Get
        Set(ByVal Value As Single)
            _AE4PowerConsumed = Value
        End Set
    End Property

    ''' <summary>
    ''' Wind is free text while its force is numeric, so the two are set and read independently and
    ''' can disagree.
    ''' </summary>
    Private _WeatherWind As String
    Public Property WeatherWind() As String
        Get
            Return _WeatherWind
        End Get
        Set(ByVal Value As String)
            _WeatherWind = Value
        End Set
    End Property

    ''' <summary>
    ''' Force is Single, so fractional values such as 4.5 are accepted; no scale limit is applied.
    ''' </summary>
    Private _WeatherWindForce As Single
    Public Property WeatherWindForce() As Single
        Get
            Return _WeatherWindForce
        End Get
        Set(ByVal Value As Single)
            _WeatherWindForce = Value
        End Set
    End Property

    ''' <summary>
    ''' Free text with no fixed list of allowed values; comparisons against it are case- and
    ''' spelling-sensitive as ordinary string comparisons.
    ''' </summary>
    Private _WeatherHullDirection As String
    Public Property WeatherHullDirection() As String
        Get
            Return _WeatherHullDirection
        End Get
        Set(ByVal Value As String)
            _WeatherHullDirection = Value
        End Set
    End Property

    ''' <summary>
    ''' Sea state is a Single that accepts any value, negatives and fractions included.
    ''' </summary>
    Private _WeatherSeaState As Single
    Public Property WeatherSeaState() As Single
        Get
            Return _WeatherSeaState
        End Get
        Set(ByVal Value As Single)
            _WeatherSeaState = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as supplied; the class computes nothing from the wind, sea or direction values, so
    ''' the factor can be set without them and does not follow when they change.
    ''' </summary>
    Private _WeatherFactor As Single
    Public Property WeatherFactor() As Single
        Get
            Return _WeatherFactor
        End Get
        Set(ByVal Value As Single)
            _WeatherFactor = Value
        End Set
    End Property

    ''' <summary>
    ''' Held verbatim with no format check on set; an invalid string is only detected when something
    ''' uses it to open a SqlConnection.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal Value As String)
            _ConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' These three are public fields, not properties, so callers read and replace them directly,
    ''' with no setter to intercept a change and no copy made when assigning.
    ''' </summary>
    Public FuelsReports As clsDRFuelsTotals
    ''' <summary>
    ''' Assigning the same object to two records shares it, so a change made through one record
    ''' shows through the other.
    ''' </summary>
    Public OilsReports As clsDROilsTotals
    ''' <summary>
    ''' Linked the same way as the two totals fields, as a plain reference that the record neither
    ''' creates nor checks.
    ''' </summary>
    Public DRConsolidated As clsDR

#Region "IDisposable Support"
    ''' <summary>
    ''' Starts False like every Boolean field; the region name ties it to the class's IDisposable
    ''' implementation.
    ''' </summary>
    Private disposedValue As Boolean

#End Region

End Class
