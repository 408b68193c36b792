' Holds the figures of one daily report as plain settable properties: identifiers and voyage
' numbers, hours and distances for sea, manoeuvring, anchor and port, propulsion and engine
' readings, generator output, weather, and fuel and lubricant quantities. The constructor gives
' every new instance a fresh GUID stamp, today's date, empty identifier strings, "-" in the two
' weather text fields and zero in every numeric field. Dispose only sets a flag, so an instance
' can be disposed any number of times. The two totals objects and the connection string are not
' set up by the constructor.
Option Strict On

Imports MySql.Data.MySqlClient

Partial Public Class cls_EngineeringReportReportItem
    Implements IDisposable

    ''' <summary>
    ''' Filled by New with a new GUID in its default 36-character hyphenated text form, so two
    ''' instances never start with the same stamp.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' IsDeleted and IsCompleted start False, and nothing in this class changes them; callers set
    ''' them.
    ''' </summary>
    Public Property IsDeleted As Boolean = False
    Public Property IsCompleted As Boolean = False

    ''' <summary>
    ''' Becomes True on the first Dispose call and never goes back to False.
    ''' </summary>
    Dim disposedValue As Boolean = False        ' To detect redundant calls
    Public Property DRNumber As String
    Public Property OwnerVoyageNumber As String
    Public Property ChartererVoyageNumber As String
    Public Property HireStatus As String
    ''' <summary>
    ''' Defaults to Today, which is the local date with its time at midnight.
    ''' </summary>
    Public Property DRDate As Date
    Public Property DRTypes As String
    ''' <summary>
    ''' Each of the four operating states has an overall hours figure and a separate ME hours
    ''' figure, all held as Single.
    ''' </summary>
    Public Property TotalHoursSea As Single
    Public Property TotalHoursSeaME As Single
    Public Property TotalHoursManouvering As Single
    Public Property TotalHoursManouveringME As Single
    Public Property TotalHoursAnchor As Single
    Public Property TotalHoursAnchorME As Single
    Public Property TotalHoursPort As Single
    Public Property TotalHoursPortME As Single
    Public Property TotalDistanceSea As Single
    Public Property TotalDistanceManouvering As Single
    Public Property TotalDistanceAnchor As Single
    Public Property TotalDistancePort As Single
    ''' <summary>
    ''' The CPP and engine revolution, fuel index and slip values are Double, but run hours are
    ''' Single; under Option Strict On a Double cannot be assigned to a Single property without an
    ''' explicit conversion such as CSng.
    ''' </summary>
    Public Property CPPTechnicalDistance As Double
    Public Property CPPRevolutions As Double
    Public Property CPPFuelIndex As Double
    Public Property CPPSlip As Double
    Public Property CPPRunHoursSea As Double
    Public Property ME1RunHours As Single
    Public Property ME1Revolutions As Double
    Public Property ME1FuelIndex As Double
    Public Property ME1Slip As Double
    Public Property ME2RunHours As Single
    Public Property ME2Revolutions As Double
    Public Property ME2FuelIndex As Double
    Public Property ME2Slip As Double
    Public Property ME3RunHours As Single
    Public Property ME3Revolutions As Double
    Public Property ME3FuelIndex As Double
    Public Property ME3Slip As Double
    Public Property ME4RunHours As Single
    Public Property ME4Revolutions As Double
    Public Property ME4FuelIndex As Double
    Public Property ME4Slip As Double
    Public Property SGRunHours As Single
    Public Property SGPowerConsumed As Single
    Public Property AE1RunHours As Single
    Public Property AE1PowerConsumed As Single
    Public Property AE2RunHours As Single
    Public Property AE2PowerConsumed As Single
    Public Property AE3RunHours As Single
    Public Property AE3PowerConsumed As Single
    Public Property AE4RunHours As Single
    Public Property AE4PowerConsumed As Single
    ''' <summary>
    ''' Wind and hull direction are free text that defaults to "-", while wind force, sea state and
    ''' weather factor are numbers that default to 0.
    ''' </summary>
    Public Property WeatherWind As String
    Public Property WeatherWindForce As Single
    Public Property WeatherHullDirection As String
    Public Property WeatherSeaState As Single
    Public Property WeatherFactor As Single

    ''' <summary>
    ''' Fuel quantities by grade, all Single and all zero on a new instance.
    ''' </summary>
    Public Property HSFO180 As Single
    Public Property HSFO380 As Single
    Public Property LSFO180 As Single
    Public Property LSFO380 As Single
    Public Property MDO As Single
    Public Property MDOCB As Single
    Public Property MGO As Single
    Public Property LS080 As Single
    Public Property LS700 As Single
    Public Property LS05080 As Single
    Public Property LS05700 As Single

    ''' <summary>
    ''' Lubricant quantities keyed by oil type and grade, all Single and all zero on a new instance.
    ''' </summary>
    Public Property OLENGCYL As Single
    Public Property OLENGCYLLSFO As Single
    Public Property OLENGSYS As Single
    Public Property OLENGSYSAUX As Single
    Public Property OLOTHERS As Single
    Public Property OLGEARML068 As Single
    Public Property OLGEARML100 As Single
    Public Property OLGEARML150 As Single
    Public Property OLGEARML220 As Single

    Public Property OLGEARML320 As Single
    Public Property OLGEARML460 As Single
    Public Property OLGEARML680 As Single
    Public Property OLGEARML1000 As Single
    Public Property OLGEARSC220 As Single
    Public Property OLGEARSC320 As Single
    Public Property OLSTTUBBIO220 As Single
    Public Property OLSTTUBBIO100 As Single
    Public Property OLSTTUBBIO068 As Single
    Public Property OLBOWTHBIO046 As Single
    Public Property OLTURBML1 As Single
    Public Property OLTURBML2 As Single
    Public Property OLTURBSC1 As Single
    Public Property OLHYDRML015 As Single
    Public Property OLHYDRML032 As Single
    Public Property OLHYDRML046 As Single
    Public Property OLHYDRML068 As Single
    Public Property OLHYDRML100 As Single
    Public Property OLCOMPML1 As Single

    Public Property OLCOMPML2 As Single
    Public Property OLCOMPSC1 As Single
    Public Property OLCOMPSC2 As Single
    Public Property OLREFRML1 As Single
    Public Property OLREFRML2 As Single
    Public Property OLREFRSC1 As Single
    Public Property OLREFRSC2 As Single
    Public Property OLTHERMA As Single
    Public Property OLGREASE1 As Single
    Public Property OLGREASE2 As Single
    Public Property OLGREASE3 As Single
    ''' <summary>
    ''' Initialised inline to an empty string; New does not change it, so it stays empty until a
    ''' caller sets it.
    ''' </summary>
    Public Property ConnectionString As String = ""

    ''' <summary>
    ''' These are public fields, not properties, and New does not create them, so both are Nothing
    ''' until assigned and must be set before any member is used.
    ''' </summary>
    Public FuelsReports As clsDRFuelsTotals
    Public OilsReports As clsDROilsTotals

#Region "IDisposable Support"
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The flag is set after this check whatever its result, so a second or later Dispose call
        ' changes nothing.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Tells the runtime not to call a finaliser for this object once Dispose has run.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
    ''' <summary>
    ''' Each assignment writes the hidden backing field of the matching auto-implemented property
    ''' (its name with a leading underscore), which has the same effect as setting the property.
    ''' </summary>
    Public Sub New()
        ' A new GUID per instance, so a fresh object is told apart by its stamp even before it has
        ' a report number.
        _ItemStamp = Guid.NewGuid.ToString
        _DRNumber = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        _HireStatus = ""
        ' A new report is dated to the current local day unless a caller overrides it.
        _DRDate = Today
        _DRTypes = ""
        _TotalHoursSea = 0
        _TotalHoursSeaME = 0
        _TotalHoursManouvering = 0
        _TotalHoursManouveringME = 0
        _TotalHoursAnchor = 0
        _TotalHoursAnchorME = 0
        _TotalHoursPort = 0
        _TotalHoursPortME = 0
        _TotalDistanceSea = 0
        _TotalDistanceManouvering = 0
        _TotalDistanceAnchor = 0
        _TotalDistancePort = 0
        _CPPTechnicalDistance = 0
        _CPPRevolutions = 0
        _CPPFuelIndex = 0
        _CPPSlip = 0
        _CPPRunHoursSea = 0
        _ME1RunHours = 0
        _ME1Revolutions = 0
        _ME1FuelIndex = 0
        _ME1Slip = 0
        _ME2RunHours = 0
        _ME2Revolutions = 0
        _ME2FuelIndex = 0
        _ME2Slip = 0
        _ME3RunHours = 0
        _ME3Revolutions = 0
        _ME3FuelIndex = 0
        _ME3Slip = 0
        _ME4RunHours = 0
        _ME4Revolutions = 0
        _ME4FuelIndex = 0
        _ME4Slip = 0
        _SGRunHours = 0
        _SGPowerConsumed = 0
        _AE1RunHours = 0
        _AE1PowerConsumed = 0
        _AE2RunHours = 0
        _AE2PowerConsumed = 0
        _AE3RunHours = 0
        _AE3PowerConsumed = 0
        _AE4RunHours = 0
        _AE4PowerConsumed = 0
        ' Uses "-" rather than an empty string, so an unset weather direction shows a visible
        ' placeholder.
        _WeatherWind = "-"
        _WeatherWindForce = 0
        _WeatherHullDirection = "-"
        _WeatherSeaState = 0
        _WeatherFactor = 0
        ' Every quantity from here to the end starts at zero, so a sum over a fresh instance's
        ' fuels or oils gives 0.
        _HSFO180 = 0
        _HSFO380 = 0
        _LSFO180 = 0
        _LSFO380 = 0
        _MDO = 0
        _MDOCB = 0
        _MGO = 0
        _LS080 = 0
        _LS700 = 0
        _LS05080 = 0
        _LS05700 = 0
        _OLENGCYL = 0
        _OLENGCYLLSFO = 0
        _OLENGSYS = 0
        _OLENGSYSAUX = 0
        _OLOTHERS = 0
        _OLGEARML068 = 0
        _OLGEARML100 = 0
        _OLGEARML150 = 0
        _OLGEARML220 = 0
        _OLGEARML320 = 0
        _OLGEARML460 = 0
        _OLGEARML680 = 0
        _OLGEARML1000 = 0
        _OLGEARSC220 = 0
        _OLGEARSC320 = 0
        _OLSTTUBBIO220 = 0
        _OLSTTUBBIO100 = 0
        _OLSTTUBBIO068 = 0
        _OLBOWTHBIO046 = 0
        _OLTURBML1 = 0
        _OLTURBML2 = 0
        _OLTURBSC1 = 0
        _OLHYDRML015 = 0
        _OLHYDRML032 = 0
        _OLHYDRML046 = 0
        _OLHYDRML068 = 0
        _OLHYDRML100 = 0
        _OLCOMPML1 = 0
        _OLCOMPML2 = 0
        _OLCOMPSC1 = 0
        _OLCOMPSC2 = 0
        _OLREFRML1 = 0
        _OLREFRML2 = 0
        _OLREFRSC1 = 0
        _OLREFRSC2 = 0
        _OLTHERMA = 0
        _OLGREASE1 = 0
        _OLGREASE2 = 0
        _OLGREASE3 = 0
    End Sub
End Class
