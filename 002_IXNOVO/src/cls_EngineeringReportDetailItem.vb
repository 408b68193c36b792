' Builds, loads and saves one engineering-report detail line and moves it between a consolidated
' daily-report item, the ERDetailItems table and the export log. A line is made blank, totalled
' from a clsDRItem over a time window using fuel and oil totals objects plus the item's fuel
' operations, or read back by its stamp. The save methods then insert it, rewrite it, patch its
' drafts, or set or clear its deleted flag, always on the row whose ERD_ItemStamp equals
' ItemStamp. Each database method opens its own SqlConnection from ConnectionString, checks the
' stamp with a SELECT, closes that reader and then writes on the same connection, showing any
' error in a message box instead of throwing. Insert, edit, delete and undelete then pass the
' stamp and a one-letter change code to clsExportLogger. UpdateNew must run before the other
' writers, since they return -2 or -3 until the row exists.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' One engineering report line for a single daily-report period. An instance is built in one of
''' three ways: empty with defaults, totalled from a consolidated clsDRItem, or loaded from
''' ERDetailItems by its item stamp. ItemStamp is the row key for every read and write in this
''' class.
''' </summary>
Public Class cls_EngineeringReportDetailItem
    Implements IDisposable

    ''' <summary>
    ''' Key of the ERDetailItems row. The totalling constructor copies it from the source
    ''' daily-report item, so the detail row shares that item's stamp. The other paths give it a
    ''' fresh GUID.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' Soft-delete flag stored in ERD_IsDeleted. The totalling constructor copies it from the
    ''' source item and UpdateNew stores whatever the object holds. After that, only UpdateDelete
    ''' and UpdateUnDelete change the stored flag, and each sets this property and the column
    ''' together.
    ''' </summary>
    Public Property IsDeleted As Boolean
    ''' <summary>
    ''' Owner number of the daily report this line belongs to. The totalling constructor takes it
    ''' from the source item's OwnerNumber, and DRItemNumber repeats it in front of the count.
    ''' </summary>
    Public Property DRNumber As String
    ''' <summary>
    ''' Position count of the source item within its report, taken from its Count. A null column
    ''' loads as 0, the same value a blank line starts with.
    ''' </summary>
    Public Property DRItemCount As Integer
    ''' <summary>
    ''' Stored as its own column rather than built on read. Setting DRNumber or DRItemCount later
    ''' therefore leaves this text as it was first composed, unless the caller rebuilds it.
    ''' </summary>
    Public Property DRItemNumber As String
    ''' <summary>
    ''' Supplied by the caller through the StatusHire argument of the totalling constructor. No
    ''' value for it is read from the source item, and the text is stored as given without any
    ''' check.
    ''' </summary>
    Public Property HireStatus As String
    ''' <summary>
    ''' Blank and not-found objects take Date.Today, whose time part is midnight. That date is saved
    ''' as it stands unless the caller replaces it before UpdateNew.
    ''' </summary>
    Public Property DRItemDate As Date
    ''' <summary>
    ''' Copied from the source item's Type. No method in this class branches on it; it is only
    ''' stored, written and read back.
    ''' </summary>
    Public Property DRItemType As String

    ''' <summary>
    ''' Fields written from inside the class go straight to the auto-property backing fields
    ''' (_TotalDuration and so on). The values are the same ones the properties expose.
    ''' </summary>
    Public Property TotalDuration As Single
    ''' <summary>
    ''' After totalling this holds the sum of ME1RunHours to ME4RunHours. It is a stored figure, so
    ''' changing one engine's hours afterwards does not change this total unless the caller sets it
    ''' as well.
    ''' </summary>
    Public Property TotalRunHoursME As Single
    ''' <summary>
    ''' Sum of the four AE run-hour fields after totalling, stored in the same way as the
    ''' main-engine total and not recomputed on load or save.
    ''' </summary>
    Public Property TotalRunHoursAE As Single
    ''' <summary>
    ''' Copied from the source item's Distance with no conversion, and read back as 0 when the
    ''' column is null.
    ''' </summary>
    Public Property TotalDistance As Single
    ''' <summary>
    ''' Free text. The blank, not-found and null-column paths all use "-" here and in
    ''' WeatherHullDirection, so "-" marks a line with no weather entry rather than an empty string.
    ''' </summary>
    Public Property WeatherWind As String
    ''' <summary>
    ''' The numeric weather figures are copied straight from the source item on totalling and fall
    ''' back to 0 on a null column when loading.
    ''' </summary>
    Public Property WeatherWindForce As Single
    Public Property WeatherHullDirection As String
    Public Property WeatherSeaState As Single
    Public Property WeatherFactor As Single

    ''' <summary>
    ''' Both drafts are written by UpdateEdit together with everything else, and by UpdateEditDrafts
    ''' on their own, which leaves every other column of the row as stored.
    ''' </summary>
    Public Property DraftFWD As Single
    Public Property DraftAFT As Single


    ''' <summary>
    ''' The CPP and ME figures are Double, but the loading constructor reads them through CSng. A
    ''' loaded value therefore carries only Single precision.
    ''' </summary>
    Public Property CPPTechnicalDistance As Double
    ''' <summary>
    ''' CPPRevolutions, CPPFuelIndex and CPPSlip are filled by the totalling constructor as
    ''' hour-weighted means over ME1 to ME4. CPPTechnicalDistance is never set on that path and
    ''' stays at 0 there.
    ''' </summary>
    Public Property CPPRevolutions As Double
    Public Property CPPFuelIndex As Double
    Public Property CPPSlip As Double

    ''' <summary>
    ''' Run hours of the first fuel operation named ME1. The same figure is the weight given to
    ''' ME1's revolutions, fuel index and slip in the CPP means.
    ''' </summary>
    Public Property ME1RunHours As Single
    ''' <summary>
    ''' These three are that entry's raw values, stored unweighted. Only the CPP sums multiply them
    ''' by the hours.
    ''' </summary>
    Public Property ME1Revolutions As Double
    Public Property ME1FuelIndex As Double
    Public Property ME1Slip As Double

    ''' <summary>
    ''' ME2 to ME4 follow the same first-entry rule and the same weighting as ME1, each with its own
    ''' done flag in the totalling loop.
    ''' </summary>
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

    ''' <summary>
    ''' Shaft-generator figures are copied from the source item's ExtraDataCE1 and ExtraDataCE2 and
    ''' never pass through the fuel operations loop, so a fuel operation named SG would not change
    ''' them.
    ''' </summary>
    Public Property SGRunHours As Single
    Public Property SGPowerConsumed As Single

    ''' <summary>
    ''' Hours and power of an auxiliary engine come from one fuel operation entry, the last one
    ''' named AE1 in the collection.
    ''' </summary>
    Public Property AE1RunHours As Single
    Public Property AE1PowerConsumed As Single

    ''' <summary>
    ''' AE2 to AE4 follow the AE1 rule: the last matching entry wins, and none of them weight the
    ''' CPP means.
    ''' </summary>
    Public Property AE2RunHours As Single
    Public Property AE2PowerConsumed As Single

    Public Property AE3RunHours As Single
    Public Property AE3PowerConsumed As Single

    Public Property AE4RunHours As Single
    Public Property AE4PowerConsumed As Single

    Private _SurveyCorrectionME As Single

    ''' <summary>
    ''' Within this class these two are set only by the constructor that takes a clsDRItem. After
    ''' the other constructors they are Nothing.
    ''' </summary>
    Public FuelsReports As clsDRFuelsTotals
    ''' <summary>
    ''' Built for the same start and stop times as FuelsReports, on the source item's connection,
    ''' and indexed by the oil property names.
    ''' </summary>
    Public OilsReports As clsDROilsTotals

    '=======================================================
    'FUELS TOTALS
    '=======================================================
    Public Property HSFO180 As Single
    ''' <summary>
    ''' Whole-period consumption of each grade, read from QuantityConsumed of the matching totals
    ''' entry. Each grade also has _ME, _AE and _OT figures in the groups below.
    ''' </summary>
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
    ''' Stored in the ERD_&lt;grade&gt;_ME columns. In the INSERT, the LS700, LS05080 and LS05700
    ''' members of this group are not placed beside the others but after the oils.
    ''' </summary>
    Public Property HSFO180_ME As Single
    Public Property HSFO380_ME As Single
    Public Property LSFO180_ME As Single
    Public Property LSFO380_ME As Single
    Public Property MDO_ME As Single
    Public Property MDOCB_ME As Single
    Public Property MGO_ME As Single
    Public Property LS080_ME As Single
    Public Property LS700_ME As Single
    Public Property LS05080_ME As Single
    Public Property LS05700_ME As Single


    ''' <summary>
    ''' Filled from QuantityConsumedAETotal, with the same grade keys as the _ME group.
    ''' </summary>
    Public Property HSFO180_AE As Single
    Public Property HSFO380_AE As Single
    Public Property LSFO180_AE As Single
    Public Property LSFO380_AE As Single
    Public Property MDO_AE As Single
    Public Property MDOCB_AE As Single
    Public Property MGO_AE As Single
    Public Property LS080_AE As Single
    Public Property LS700_AE As Single
    Public Property LS05080_AE As Single
    Public Property LS05700_AE As Single


    ''' <summary>
    ''' No code here adds the _ME, _AE and _OT figures of a grade or compares them with the plain
    ''' grade field; each one is stored exactly as read.
    ''' </summary>
    Public Property HSFO180_OT As Single
    Public Property HSFO380_OT As Single
    Public Property LSFO180_OT As Single
    Public Property LSFO380_OT As Single
    Public Property MDO_OT As Single
    Public Property MDOCB_OT As Single
    Public Property MGO_OT As Single
    Public Property LS080_OT As Single
    Public Property LS700_OT As Single
    Public Property LS05080_OT As Single
    Public Property LS05700_OT As Single

    '=======================================================
    'OILS TOTALS
    '=======================================================
    Public Property OLENGCYL As Single
    ''' <summary>
    ''' Each oil figure is stored in the column named ERD_ plus the property name, and on totalling
    ''' it is looked up with the property name itself as the key.
    ''' </summary>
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
    ''' Every save method returns -4 when this is empty. The parameterless constructor leaves it
    ''' empty, so a caller must set it before saving.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Set when the loading constructor fails part-way through the row.
    ''' </summary>
    Private _IsPartlyLoaded As Boolean

#Region " Disposable part - code from Microsoft - DO NOT CHANGE "
    ''' <summary>
    ''' Kept False until the first Dispose, so Dispose(Boolean) runs its body once per object.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean).
        Dispose(True)
        ' The class declares no finalizer, so this call only has an effect for a subclass that
        ' adds one.
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The class holds no resources of its own. Each database method opens and closes its own
    ''' connection, so both branches are empty.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' A second call skips both branches and only sets the flag again.
        If Not Me.disposedValue Then
            If disposing Then
                ' DISPOSE OF OTHER STATE (MANAGED) OBJECTS HERE

            End If
            ' DISPOSE OF UNMANAGED OBJECTS HERE
        End If
        ' Set after both branches, so a call with disposing False also marks the object as done.
        Me.disposedValue = True
    End Sub

#End Region


    ''' <summary>
    ''' Builds a blank line with a new GUID stamp and all figures at zero. The weather texts use "-"
    ''' rather than an empty string, matching the null fallback in the loading constructor.
    ''' </summary>
    Public Sub New()
        ' A new line starts undeleted, and UpdateNew stores this False unless the caller changes
        ' it first.
        Me.IsDeleted = False
        Me.ConnectionString = ""
        ' A fresh GUID string keeps this line from matching any existing ERD_ItemStamp, so
        ' UpdateNew takes the insert path instead of returning -1.
        ItemStamp = System.Guid.NewGuid.ToString
        Me.DRNumber = ""
        Me.DRItemCount = 0
        Me.DRItemNumber = ""
        Me.HireStatus = ""
        ' Date.Today has a midnight time part, so a blank line saved unchanged carries today's
        ' date at 00:00.
        Me.DRItemDate = Date.Today
        Me.DRItemType = ""
        ' Duration and totals start at zero. Nothing in this constructor derives them from the
        ' engine fields, so a caller filling in engines by hand must set the totals too.
        Me.TotalDuration = 0


        Me.TotalRunHoursME = 0
        Me.TotalRunHoursAE = 0
        Me.TotalDistance = 0
        Me.WeatherWind = "-"
        Me.WeatherWindForce = 0
        Me.WeatherHullDirection = "-"
        Me.WeatherSeaState = 0
        Me.WeatherFactor = 0

        Me.DraftFWD = 0
        Me.DraftAFT = 0

        ' All CPP and engine figures start at zero, which is also the value the totalling
        ' constructor gives the CPP means when no main engine ran.
        Me.CPPTechnicalDistance = 0
        Me.CPPRevolutions = 0
        Me.CPPFuelIndex = 0
        Me.CPPSlip = 0

        Me.ME1RunHours = 0
        Me.ME1Revolutions = 0
        Me.ME1FuelIndex = 0
        Me.ME1Slip = 0

        Me.ME2RunHours = 0
        Me.ME2Revolutions = 0
        Me.ME2FuelIndex = 0
        Me.ME2Slip = 0

        Me.ME3RunHours = 0
        Me.ME3Revolutions = 0
        Me.ME3FuelIndex = 0
        Me.ME3Slip = 0

        Me.ME4RunHours = 0
        Me.ME4Revolutions = 0
        Me.ME4FuelIndex = 0
        Me.ME4Slip = 0

        ' Shaft-generator and auxiliary figures start at zero, so an insert of a blank line writes
        ' 0 into these columns rather than a null.
        Me.SGRunHours = 0
        Me.SGPowerConsumed = 0

        Me.AE1RunHours = 0
        Me.AE1PowerConsumed = 0

        Me.AE2RunHours = 0
        Me.AE2PowerConsumed = 0

        Me.AE3RunHours = 0
        Me.AE3PowerConsumed = 0

        Me.AE4RunHours = 0
        Me.AE4PowerConsumed = 0

        ' Fuel and oil figures are set one by one through their properties. A property added to
        ' the class also needs a line in each zeroing block, in the loader, and in the INSERT and
        ' UPDATE text with their parameters.
        Me.HSFO180 = 0
        Me.HSFO380 = 0
        Me.LSFO180 = 0
        Me.LSFO380 = 0
        Me.MDO = 0
        Me.MDOCB = 0
        Me.MGO = 0
        Me.LS080 = 0
        Me.LS700 = 0
        Me.LS05080 = 0
        Me.LS05700 = 0

        Me.HSFO180_ME = 0
        Me.HSFO380_ME = 0
        Me.LSFO180_ME = 0
        Me.LSFO380_ME = 0
        Me.MDO_ME = 0
        Me.MDOCB_ME = 0
        Me.MGO_ME = 0
        Me.LS080_ME = 0
        Me.LS700_ME = 0
        Me.LS05080_ME = 0
        Me.LS05700_ME = 0

        Me.HSFO180_AE = 0
        Me.HSFO380_AE = 0
        Me.LSFO180_AE = 0
        Me.LSFO380_AE = 0
        Me.MDO_AE = 0
        Me.MDOCB_AE = 0
        Me.MGO_AE = 0
        Me.LS080_AE = 0
        Me.LS700_AE = 0
        Me.LS05080_AE = 0
        Me.LS05700_AE = 0

        Me.HSFO180_OT = 0
        Me.HSFO380_OT = 0
        Me.LSFO180_OT = 0
        Me.LSFO380_OT = 0
        Me.MDO_OT = 0
        Me.MDOCB_OT = 0
        Me.MGO_OT = 0
        Me.LS080_OT = 0
        Me.LS700_OT = 0
        Me.LS05080_OT = 0
        Me.LS05700_OT = 0

        ' The oils start at zero as well, so the blank state holds no null figure anywhere; only
        ' strings and the date carry non-numeric defaults.
        Me.OLENGCYL = 0
        Me.OLENGCYLLSFO = 0
        Me.OLENGSYS = 0
        Me.OLENGSYSAUX = 0
        Me.OLOTHERS = 0
        Me.OLGEARML068 = 0
        Me.OLGEARML100 = 0
        Me.OLGEARML150 = 0
        Me.OLGEARML220 = 0
        Me.OLGEARML320 = 0
        Me.OLGEARML460 = 0
        Me.OLGEARML680 = 0
        Me.OLGEARML1000 = 0
        Me.OLGEARSC220 = 0
        Me.OLGEARSC320 = 0
        Me.OLSTTUBBIO220 = 0
        Me.OLSTTUBBIO100 = 0
        Me.OLSTTUBBIO068 = 0
        Me.OLBOWTHBIO046 = 0
        Me.OLTURBML1 = 0
        Me.OLTURBML2 = 0
        Me.OLTURBSC1 = 0
        Me.OLHYDRML015 = 0
        Me.OLHYDRML032 = 0
        Me.OLHYDRML046 = 0
        Me.OLHYDRML068 = 0
        Me.OLHYDRML100 = 0
        Me.OLCOMPML1 = 0
        Me.OLCOMPML2 = 0
        Me.OLCOMPSC1 = 0
        Me.OLCOMPSC2 = 0
        Me.OLREFRML1 = 0
        Me.OLREFRML2 = 0
        Me.OLREFRSC1 = 0
        Me.OLREFRSC2 = 0
        Me.OLTHERMA = 0
        Me.OLGREASE1 = 0
        Me.OLGREASE2 = 0
        Me.OLGREASE3 = 0

    End Sub
    ''' <summary>
    ''' Totals a consolidated daily-report item into one line. The start of the period is one minute
    ''' after the item's begin time. The end is its end time. Fuel and oil totals come from that
    ''' window, and engine figures come from the item's fuel operations. Every field is first zeroed
    ''' so that anything the source does not supply stays at zero.
    ''' </summary>
    Public Sub New(ByRef DRItemConsolidated As clsDRItem, StatusHire As String)
        ' This zeroing repeats the blank constructor. The header, stamp and connection string set
        ' here are placeholders that the copy from the source item replaces further down.
        Me.IsDeleted = False
        Me.ConnectionString = ""
        ItemStamp = System.Guid.NewGuid.ToString
        Me.DRNumber = ""
        Me.DRItemCount = 0
        Me.DRItemNumber = ""
        Me.HireStatus = ""
        Me.DRItemDate = Date.Today
        Me.DRItemType = ""
        Me.TotalDuration = 0

        Me.TotalRunHoursME = 0
        Me.TotalRunHoursAE = 0
        Me.TotalDistance = 0
        Me.WeatherWind = "-"
        Me.WeatherWindForce = 0
        Me.WeatherHullDirection = "-"
        Me.WeatherSeaState = 0
        Me.WeatherFactor = 0

        Me.DraftFWD = 0
        Me.DraftAFT = 0

        Me.CPPTechnicalDistance = 0
        Me.CPPRevolutions = 0
        Me.CPPFuelIndex = 0
        Me.CPPSlip = 0

        ' An engine keeps these zeros unless a fuel operation whose DeviceName is exactly ME1 to
        ' ME4 or AE1 to AE4 appears; an entry with any other name matches no block in the loop.
        Me.ME1RunHours = 0
        Me.ME1Revolutions = 0
        Me.ME1FuelIndex = 0
        Me.ME1Slip = 0

        Me.ME2RunHours = 0
        Me.ME2Revolutions = 0
        Me.ME2FuelIndex = 0
        Me.ME2Slip = 0

        Me.ME3RunHours = 0
        Me.ME3Revolutions = 0
        Me.ME3FuelIndex = 0
        Me.ME3Slip = 0

        Me.ME4RunHours = 0
        Me.ME4Revolutions = 0
        Me.ME4FuelIndex = 0
        Me.ME4Slip = 0

        Me.SGRunHours = 0
        Me.SGPowerConsumed = 0

        Me.AE1RunHours = 0
        Me.AE1PowerConsumed = 0

        Me.AE2RunHours = 0
        Me.AE2PowerConsumed = 0

        Me.AE3RunHours = 0
        Me.AE3PowerConsumed = 0

        Me.AE4RunHours = 0
        Me.AE4PowerConsumed = 0


        Me.HSFO180 = 0
        Me.HSFO380 = 0
        Me.LSFO180 = 0
        Me.LSFO380 = 0
        Me.MDO = 0
        Me.MDOCB = 0
        Me.MGO = 0
        Me.LS080 = 0
        Me.LS700 = 0
        Me.LS05080 = 0
        Me.LS05700 = 0

        Me.HSFO180_ME = 0
        Me.HSFO380_ME = 0
        Me.LSFO180_ME = 0
        Me.LSFO380_ME = 0
        Me.MDO_ME = 0
        Me.MDOCB_ME = 0
        Me.MGO_ME = 0
        Me.LS080_ME = 0
        Me.LS700_ME = 0
        Me.LS05080_ME = 0
        Me.LS05700_ME = 0

        Me.HSFO180_AE = 0
        Me.HSFO380_AE = 0
        Me.LSFO180_AE = 0
        Me.LSFO380_AE = 0
        Me.MDO_AE = 0
        Me.MDOCB_AE = 0
        Me.MGO_AE = 0
        Me.LS080_AE = 0
        Me.LS700_AE = 0
        Me.LS05080_AE = 0
        Me.LS05700_AE = 0

        Me.HSFO180_OT = 0
        Me.HSFO380_OT = 0
        Me.LSFO180_OT = 0
        Me.LSFO380_OT = 0
        Me.MDO_OT = 0
        Me.MDOCB_OT = 0
        Me.MGO_OT = 0
        Me.LS080_OT = 0
        Me.LS700_OT = 0
        Me.LS05080_OT = 0
        Me.LS05700_OT = 0

        Me.OLENGCYL = 0
        Me.OLENGCYLLSFO = 0
        Me.OLENGSYS = 0
        Me.OLENGSYSAUX = 0
        Me.OLOTHERS = 0
        Me.OLGEARML068 = 0
        Me.OLGEARML100 = 0
        Me.OLGEARML150 = 0
        Me.OLGEARML220 = 0
        Me.OLGEARML320 = 0
        Me.OLGEARML460 = 0
        Me.OLGEARML680 = 0
        Me.OLGEARML1000 = 0
        Me.OLGEARSC220 = 0
        Me.OLGEARSC320 = 0
        Me.OLSTTUBBIO220 = 0
        Me.OLSTTUBBIO100 = 0
        Me.OLSTTUBBIO068 = 0
        Me.OLBOWTHBIO046 = 0
        Me.OLTURBML1 = 0
        Me.OLTURBML2 = 0
        Me.OLTURBSC1 = 0
        Me.OLHYDRML015 = 0
        Me.OLHYDRML032 = 0
        Me.OLHYDRML046 = 0
        Me.OLHYDRML068 = 0
        Me.OLHYDRML100 = 0
        Me.OLCOMPML1 = 0
        Me.OLCOMPML2 = 0
        Me.OLCOMPSC1 = 0
        Me.OLCOMPSC2 = 0
        Me.OLREFRML1 = 0
        Me.OLREFRML2 = 0
        Me.OLREFRSC1 = 0
        Me.OLREFRSC2 = 0
        Me.OLTHERMA = 0
        Me.OLGREASE1 = 0
        Me.OLGREASE2 = 0
        Me.OLGREASE3 = 0

        ' Inside this block a leading dot reads the source item, while Me. and the underscore
        ' fields write this line.
        With DRItemConsolidated
            ' The two times bound the window handed to both totals objects. They are not stored on
            ' the line, so a reloaded line cannot show which window produced its totals.
            Dim ReportsStartDateTime As Date
            Dim ReportsStopDateTime As Date
            ' Position into FuelsOperations, read through ElementAt on each field access inside
            ' the loop.
            Dim MainIterator As Integer

            ' Per-engine hours are kept as locals because the CPP divisors below add these locals
            ' rather than the stored fields. After the loop both hold the same values.
            Dim TotalRunHoursME1 As Single
            Dim TotalRunHoursME2 As Single
            Dim TotalRunHoursME3 As Single
            Dim TotalRunHoursME4 As Single

            ' The AE locals are set in the same branches as the AE fields and carry the same
            ' values.
            Dim TotalRunHoursAE1 As Single
            Dim TotalRunHoursAE2 As Single
            Dim TotalRunHoursAE3 As Single
            Dim TotalRunHoursAE4 As Single

            ' Single sums of value times hours, one for each CPP mean. Because they are Single,
            ' the means keep only Single precision even though the CPP properties are Double.
            Dim CPPTotalRevolutions As Single
            Dim CPPTotalFuelIndex As Single
            Dim CPPTotalSlip As Single

            ' One flag per main engine, set True by that engine's first matching entry and never
            ' cleared inside the loop.
            Dim ME1done As Boolean
            Dim ME2done As Boolean
            Dim ME3done As Boolean
            Dim ME4done As Boolean

            ' HourBegin is expected as "HH:mm". Characters 0-1 are hours and 3-4 are minutes, and
            ' anything that is not five characters falls back to midnight. Example: "08:30" gives
            ' 08:31 on DateBegin, and any other length gives 00:01. The CType conversions sit
            ' outside any Try, so non-numeric hour text makes this constructor throw.
            If .HourBegin.Length = 5 Then
                ReportsStartDateTime = .DateBegin.AddHours(CType(.HourBegin.Substring(0, 2), Double)).AddMinutes(CType(.HourBegin.Substring(3, 2), Double)).AddMinutes(1)
            Else
                ReportsStartDateTime = .DateBegin.AddMinutes(1)
            End If
            ' The end time gets no extra minute when it parses: "12:00" gives 12:00 on DateEnd.
            ' Only the fallback for a length other than five adds one minute, giving 00:01 on
            ' DateEnd.
            If .HourEnd.Length = 5 Then
                ReportsStopDateTime = .DateEnd.AddHours(CType(.HourEnd.Substring(0, 2), Double)).AddMinutes(CType(.HourEnd.Substring(3, 2), Double))
            Else
                ReportsStopDateTime = .DateEnd.AddMinutes(1)
            End If
            ' Both totals objects are built for the same window and on the source item's
            ' connection, not on this object's.
            FuelsReports = New clsDRFuelsTotals(ReportsStartDateTime, ReportsStopDateTime, .ConnectionString)
            ' Each fuel and oil lookup below sits in its own Try. If a grade cannot be found or
            ' read, only that one field keeps the zero set above and the rest still load. The fuel
            ' keys are the text names ("HSFO 180", "MDO c/b", "01LS 080", "05LS 700" and so on).
            ' The oil keys match the property names exactly.
            OilsReports = New clsDROilsTotals(ReportsStartDateTime, ReportsStopDateTime, .ConnectionString)


            '=======================================================
            'FUELS TOTALS
            '=======================================================
            Try : Me.HSFO180 = FuelsReports.FuelsReports("HSFO 180").QuantityConsumed : Catch ex As Exception : End Try
            ' Each lookup fails on its own, so a grade absent from the totals leaves all four of
            ' its fields, the plain one and its _ME, _AE and _OT forms, at zero while the other
            ' grades still load.
            Try : Me.HSFO380 = FuelsReports.FuelsReports("HSFO 380").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.LSFO180 = FuelsReports.FuelsReports("LSFO 180").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.LSFO380 = FuelsReports.FuelsReports("LSFO 380").QuantityConsumed : Catch ex As Exception : End Try
            ' MDO and "MDO c/b" are separate keys and feed separate fields, MDO and MDOCB.
            Try : Me.MDO = FuelsReports.FuelsReports("MDO").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.MDOCB = FuelsReports.FuelsReports("MDO c/b").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.MGO = FuelsReports.FuelsReports("MGO").QuantityConsumed : Catch ex As Exception : End Try
            ' For these four grades the key and property name differ: "01LS 080" and "01LS 700"
            ' feed LS080 and LS700, while "05LS 080" and "05LS 700" feed LS05080 and LS05700.
            Try : Me.LS080 = FuelsReports.FuelsReports("01LS 080").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.LS700 = FuelsReports.FuelsReports("01LS 700").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.LS05080 = FuelsReports.FuelsReports("05LS 080").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.LS05700 = FuelsReports.FuelsReports("05LS 700").QuantityConsumed : Catch ex As Exception : End Try

            ' The _ME and _AE fields take the main- and auxiliary-engine share of each grade. The
            ' plain fields above take the whole quantity consumed.
            Try : Me.HSFO180_ME = FuelsReports.FuelsReports("HSFO 180").QuantityConsumedMETotal : Catch ex As Exception : End Try
            ' Same keys as the plain group, read from QuantityConsumedMETotal.
            Try : Me.HSFO380_ME = FuelsReports.FuelsReports("HSFO 380").QuantityConsumedMETotal : Catch ex As Exception : End Try
            Try : Me.LSFO180_ME = FuelsReports.FuelsReports("LSFO 180").QuantityConsumedMETotal : Catch ex As Exception : End Try
            Try : Me.LSFO380_ME = FuelsReports.FuelsReports("LSFO 380").QuantityConsumedMETotal : Catch ex As Exception : End Try
            Try : Me.MDO_ME = FuelsReports.FuelsReports("MDO").QuantityConsumedMETotal : Catch ex As Exception : End Try
            Try : Me.MDOCB_ME = FuelsReports.FuelsReports("MDO c/b").QuantityConsumedMETotal : Catch ex As Exception : End Try
            Try : Me.MGO_ME = FuelsReports.FuelsReports("MGO").QuantityConsumedMETotal : Catch ex As Exception : End Try
            Try : Me.LS080_ME = FuelsReports.FuelsReports("01LS 080").QuantityConsumedMETotal : Catch ex As Exception : End Try
            Try : Me.LS700_ME = FuelsReports.FuelsReports("01LS 700").QuantityConsumedMETotal : Catch ex As Exception : End Try
            Try : Me.LS05080_ME = FuelsReports.FuelsReports("05LS 080").QuantityConsumedMETotal : Catch ex As Exception : End Try
            Try : Me.LS05700_ME = FuelsReports.FuelsReports("05LS 700").QuantityConsumedMETotal : Catch ex As Exception : End Try

            Try : Me.HSFO180_AE = FuelsReports.FuelsReports("HSFO 180").QuantityConsumedAETotal : Catch ex As Exception : End Try
            ' Same keys again, read from QuantityConsumedAETotal.
            Try : Me.HSFO380_AE = FuelsReports.FuelsReports("HSFO 380").QuantityConsumedAETotal : Catch ex As Exception : End Try
            Try : Me.LSFO180_AE = FuelsReports.FuelsReports("LSFO 180").QuantityConsumedAETotal : Catch ex As Exception : End Try
            Try : Me.LSFO380_AE = FuelsReports.FuelsReports("LSFO 380").QuantityConsumedAETotal : Catch ex As Exception : End Try
            Try : Me.MDO_AE = FuelsReports.FuelsReports("MDO").QuantityConsumedAETotal : Catch ex As Exception : End Try
            Try : Me.MDOCB_AE = FuelsReports.FuelsReports("MDO c/b").QuantityConsumedAETotal : Catch ex As Exception : End Try
            Try : Me.MGO_AE = FuelsReports.FuelsReports("MGO").QuantityConsumedAETotal : Catch ex As Exception : End Try
            Try : Me.LS080_AE = FuelsReports.FuelsReports("01LS 080").QuantityConsumedAETotal : Catch ex As Exception : End Try
            Try : Me.LS700_AE = FuelsReports.FuelsReports("01LS 700").QuantityConsumedAETotal : Catch ex As Exception : End Try
            Try : Me.LS05080_AE = FuelsReports.FuelsReports("05LS 080").QuantityConsumedAETotal : Catch ex As Exception : End Try
            Try : Me.LS05700_AE = FuelsReports.FuelsReports("05LS 700").QuantityConsumedAETotal : Catch ex As Exception : End Try

            ' The _OT figure is the "other" consumption plus the boiler consumption of the same
            ' grade. If either part fails, the whole field stays at zero.
            Try : Me.HSFO180_OT = FuelsReports.FuelsReports("HSFO 180").QuantityConsumedOtherTotal + FuelsReports.FuelsReports("HSFO 180").QuantityConsumedBoilerTotal : Catch ex As Exception : End Try
            ' Example: other 2.5 and boiler 1.0 for a grade give 3.5 in its _OT field. The boiler
            ' figure has no field of its own and appears only inside this sum.
            Try : Me.HSFO380_OT = FuelsReports.FuelsReports("HSFO 380").QuantityConsumedOtherTotal + FuelsReports.FuelsReports("HSFO 380").QuantityConsumedBoilerTotal : Catch ex As Exception : End Try
            Try : Me.LSFO180_OT = FuelsReports.FuelsReports("LSFO 180").QuantityConsumedOtherTotal + FuelsReports.FuelsReports("LSFO 180").QuantityConsumedBoilerTotal : Catch ex As Exception : End Try
            Try : Me.LSFO380_OT = FuelsReports.FuelsReports("LSFO 380").QuantityConsumedOtherTotal + FuelsReports.FuelsReports("LSFO 380").QuantityConsumedBoilerTotal : Catch ex As Exception : End Try
            Try : Me.MDO_OT = FuelsReports.FuelsReports("MDO").QuantityConsumedOtherTotal + FuelsReports.FuelsReports("MDO").QuantityConsumedBoilerTotal : Catch ex As Exception : End Try
            Try : Me.MDOCB_OT = FuelsReports.FuelsReports("MDO c/b").QuantityConsumedOtherTotal + FuelsReports.FuelsReports("MDO c/b").QuantityConsumedBoilerTotal : Catch ex As Exception : End Try
            Try : Me.MGO_OT = FuelsReports.FuelsReports("MGO").QuantityConsumedOtherTotal + FuelsReports.FuelsReports("MGO").QuantityConsumedBoilerTotal : Catch ex As Exception : End Try
            Try : Me.LS080_OT = FuelsReports.FuelsReports("01LS 080").QuantityConsumedOtherTotal + FuelsReports.FuelsReports("01LS 080").QuantityConsumedBoilerTotal : Catch ex As Exception : End Try
            Try : Me.LS700_OT = FuelsReports.FuelsReports("01LS 700").QuantityConsumedOtherTotal + FuelsReports.FuelsReports("01LS 700").QuantityConsumedBoilerTotal : Catch ex As Exception : End Try
            Try : Me.LS05080_OT = FuelsReports.FuelsReports("05LS 080").QuantityConsumedOtherTotal + FuelsReports.FuelsReports("05LS 080").QuantityConsumedBoilerTotal : Catch ex As Exception : End Try
            Try : Me.LS05700_OT = FuelsReports.FuelsReports("05LS 700").QuantityConsumedOtherTotal + FuelsReports.FuelsReports("05LS 700").QuantityConsumedBoilerTotal : Catch ex As Exception : End Try
            '=======================================================
            'OILS TOTALS
            '=======================================================

            Try : Me.OLENGCYL = OilsReports.OilsReports("OLENGCYL").QuantityConsumed : Catch ex As Exception : End Try
            ' Oils are read from QuantityConsumed only; there is no main, auxiliary or other split
            ' for them here.
            Try : Me.OLENGCYLLSFO = OilsReports.OilsReports("OLENGCYLLSFO").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLENGSYS = OilsReports.OilsReports("OLENGSYS").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLENGSYSAUX = OilsReports.OilsReports("OLENGSYSAUX").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLOTHERS = OilsReports.OilsReports("OLOTHERS").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLGEARML068 = OilsReports.OilsReports("OLGEARML068").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLGEARML100 = OilsReports.OilsReports("OLGEARML100").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLGEARML150 = OilsReports.OilsReports("OLGEARML150").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLGEARML220 = OilsReports.OilsReports("OLGEARML220").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLGEARML320 = OilsReports.OilsReports("OLGEARML320").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLGEARML460 = OilsReports.OilsReports("OLGEARML460").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLGEARML680 = OilsReports.OilsReports("OLGEARML680").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLGEARML1000 = OilsReports.OilsReports("OLGEARML1000").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLGEARSC220 = OilsReports.OilsReports("OLGEARSC220").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLGEARSC320 = OilsReports.OilsReports("OLGEARSC320").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLSTTUBBIO220 = OilsReports.OilsReports("OLSTTUBBIO220").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLSTTUBBIO100 = OilsReports.OilsReports("OLSTTUBBIO100").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLSTTUBBIO068 = OilsReports.OilsReports("OLSTTUBBIO068").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLBOWTHBIO046 = OilsReports.OilsReports("OLBOWTHBIO046").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLTURBML1 = OilsReports.OilsReports("OLTURBML1").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLTURBML2 = OilsReports.OilsReports("OLTURBML2").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLTURBSC1 = OilsReports.OilsReports("OLTURBSC1").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLHYDRML015 = OilsReports.OilsReports("OLHYDRML015").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLHYDRML032 = OilsReports.OilsReports("OLHYDRML032").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLHYDRML046 = OilsReports.OilsReports("OLHYDRML046").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLHYDRML068 = OilsReports.OilsReports("OLHYDRML068").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLHYDRML100 = OilsReports.OilsReports("OLHYDRML100").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLCOMPML1 = OilsReports.OilsReports("OLCOMPML1").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLCOMPML2 = OilsReports.OilsReports("OLCOMPML2").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLCOMPSC1 = OilsReports.OilsReports("OLCOMPSC1").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLCOMPSC2 = OilsReports.OilsReports("OLCOMPSC2").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLREFRML1 = OilsReports.OilsReports("OLREFRML1").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLREFRML2 = OilsReports.OilsReports("OLREFRML2").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLREFRSC1 = OilsReports.OilsReports("OLREFRSC1").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLREFRSC2 = OilsReports.OilsReports("OLREFRSC2").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLTHERMA = OilsReports.OilsReports("OLTHERMA").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLGREASE1 = OilsReports.OilsReports("OLGREASE1").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLGREASE2 = OilsReports.OilsReports("OLGREASE2").QuantityConsumed : Catch ex As Exception : End Try
            Try : Me.OLGREASE3 = OilsReports.OilsReports("OLGREASE3").QuantityConsumed : Catch ex As Exception : End Try

            ' Copying the source item's stamp replaces the GUID made above. Reloading with the
            ' source item's stamp therefore finds this row.
            _ItemStamp = .ItemStamp
            ' A deleted source item yields a line that already reads as deleted, and UpdateNew
            ' stores it that way.
            _IsDeleted = .IsDeleted
            ' From here on the line saves to the source item's database, the same one its fuel and
            ' oil totals were read from.
            _ConnectionString = .ConnectionString
            _DRNumber = .OwnerNumber
            ' The count is stored as a number here and also used as text in the display number
            ' below.
            _DRItemCount = .Count
            ' Display number: owner number, " - ", then the count. Example: owner "100" and count
            ' 3 give "100 - 3".
            _DRItemNumber = .OwnerNumber & " - " & .Count.ToString
            ' StatusHire is stored as given, with no check or trimming.
            _HireStatus = StatusHire
            ' The line is dated by the end date of the period, not the begin date.
            _DRItemDate = .DateEnd
            _DRItemType = .Type

            ' The duration comes from the hour texts alone. DateBegin and DateEnd are not used
            ' here.
            _TotalDuration = HoursToSingle(.HourBegin, .HourEnd)

            ' Distance and weather are copied unchanged; no averaging or unit conversion happens
            ' on this path.
            _TotalDistance = .Distance
            _WeatherWind = .WeatherWind
            _WeatherWindForce = .WeatherWindForce
            _WeatherHullDirection = .WeatherHullDirection
            _WeatherSeaState = .WeatherSeaState
            _WeatherFactor = .WeatherFactor

            ' Drafts come straight from the source item; UpdateEditDrafts can later rewrite just
            ' these two without touching the totals.
            _DraftFWD = .DraftFWD
            _DraftAFT = .DraftAFT


            ' The shaft-generator figures come from the item's extra data fields, not from the
            ' fuel operations.
            _SGRunHours = .ExtraDataCE1
            _SGPowerConsumed = .ExtraDataCE2

            ' Zeroed before the loop so an engine with no entry adds nothing to the weighted sums
            ' or to the divisors.
            TotalRunHoursME1 = 0
            TotalRunHoursME2 = 0
            TotalRunHoursME3 = 0
            TotalRunHoursME4 = 0

            TotalRunHoursAE1 = 0
            TotalRunHoursAE2 = 0
            TotalRunHoursAE3 = 0
            TotalRunHoursAE4 = 0

            CPPTotalRevolutions = 0
            CPPTotalFuelIndex = 0
            CPPTotalSlip = 0

            ' The flags start False each time the constructor runs, so every object counts only
            ' its own first entries.
            ME1done = False
            ME2done = False
            ME3done = False
            ME4done = False

            ' One pass over the fuel operations sets the per-engine figures and builds the
            ' hour-weighted sums for the propeller averages. The Else branches that follow only
            ' ever see totals from this pass.
            For MainIterator = 0 To .FuelsOperations.FuelsOperations.Count - 1
                ' Only the first entry named ME1 is used. The done flag makes later ME1 entries
                ' ignored, so they neither overwrite the figures nor add to the weighted sums. ME2
                ' to ME4 follow the same rule.
                If .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.DeviceName = "ME1" AndAlso ME1done = False Then
                    ' Hours are read first because they multiply each of the three figures added
                    ' to the CPP sums below.
                    TotalRunHoursME1 = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.RunHours
                    ' Each value is multiplied by that engine's run hours, so the averages below
                    ' are weighted by hours run.
                    CPPTotalRevolutions = CPPTotalRevolutions + (.FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Revolutions * TotalRunHoursME1)
                    CPPTotalFuelIndex = CPPTotalFuelIndex + (.FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.FuelIndex * TotalRunHoursME1)
                    CPPTotalSlip = CPPTotalSlip + (.FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Slip * TotalRunHoursME1)
                    ' The stored ME1 figures are the entry's raw values; the weighting applies
                    ' only to the CPP sums.
                    _ME1RunHours = TotalRunHoursME1
                    _ME1Revolutions = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Revolutions
                    _ME1FuelIndex = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.FuelIndex
                    _ME1Slip = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Slip
                    ' Once True, later ME1 entries skip this block for the rest of the loop.
                    ME1done = True
                End If
                ' An entry can match only one block per pass, because each block compares
                ' DeviceName with a different literal.
                If .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.DeviceName = "ME2" AndAlso ME2done = False Then
                    TotalRunHoursME2 = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.RunHours
                    CPPTotalRevolutions = CPPTotalRevolutions + (.FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Revolutions * TotalRunHoursME2)
                    CPPTotalFuelIndex = CPPTotalFuelIndex + (.FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.FuelIndex * TotalRunHoursME2)
                    CPPTotalSlip = CPPTotalSlip + (.FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Slip * TotalRunHoursME2)
                    _ME2RunHours = TotalRunHoursME2
                    _ME2Revolutions = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Revolutions
                    _ME2FuelIndex = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.FuelIndex
                    _ME2Slip = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Slip
                    ME2done = True
                End If
                If .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.DeviceName = "ME3" AndAlso ME3done = False Then
                    TotalRunHoursME3 = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.RunHours
                    CPPTotalRevolutions = CPPTotalRevolutions + (.FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Revolutions * TotalRunHoursME3)
                    CPPTotalFuelIndex = CPPTotalFuelIndex + (.FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.FuelIndex * TotalRunHoursME3)
                    CPPTotalSlip = CPPTotalSlip + (.FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Slip * TotalRunHoursME3)
                    _ME3RunHours = TotalRunHoursME3
                    _ME3Revolutions = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Revolutions
                    _ME3FuelIndex = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.FuelIndex
                    _ME3Slip = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Slip
                    ME3done = True
                End If
                If .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.DeviceName = "ME4" AndAlso ME4done = False Then
                    TotalRunHoursME4 = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.RunHours
                    CPPTotalRevolutions = CPPTotalRevolutions + (.FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Revolutions * TotalRunHoursME4)
                    CPPTotalFuelIndex = CPPTotalFuelIndex + (.FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.FuelIndex * TotalRunHoursME4)
                    CPPTotalSlip = CPPTotalSlip + (.FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Slip * TotalRunHoursME4)
                    _ME4RunHours = TotalRunHoursME4
                    _ME4Revolutions = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Revolutions
                    _ME4FuelIndex = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.FuelIndex
                    _ME4Slip = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.Slip
                    ME4done = True
                End If
                ' The auxiliary engines have no done flag. Each matching entry overwrites the
                ' last, so the last entry named AE1 wins. None of them feed the propeller
                ' averages.
                If .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.DeviceName = "AE1" Then
                    TotalRunHoursAE1 = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.RunHours
                    _AE1RunHours = TotalRunHoursAE1
                    ' Power comes from the same entry as the hours, so both AE1 figures always
                    ' describe one entry, never a mix of two.
                    _AE1PowerConsumed = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.PowerConsumption
                End If
                If .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.DeviceName = "AE2" Then
                    ' An AE2 entry listed after another AE2 entry replaces both its hours and its
                    ' power.
                    TotalRunHoursAE2 = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.RunHours
                    _AE2RunHours = TotalRunHoursAE2
                    _AE2PowerConsumed = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.PowerConsumption
                End If
                If .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.DeviceName = "AE3" Then
                    TotalRunHoursAE3 = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.RunHours
                    _AE3RunHours = TotalRunHoursAE3
                    _AE3PowerConsumed = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.PowerConsumption
                End If
                If .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.DeviceName = "AE4" Then
                    TotalRunHoursAE4 = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.RunHours
                    _AE4RunHours = TotalRunHoursAE4
                    _AE4PowerConsumed = .FuelsOperations.FuelsOperations.ElementAt(MainIterator).Value.PowerConsumption
                End If
            Next

            ' The totals are plain sums of the four engines. An engine with no matching entry adds
            ' its zero.
            _TotalRunHoursME = _ME1RunHours + _ME2RunHours + _ME3RunHours + _ME4RunHours
            ' Example: AE1 3 h and AE2 5 h with no AE3 or AE4 entry give 8.
            _TotalRunHoursAE = _AE1RunHours + _AE2RunHours + _AE3RunHours + _AE4RunHours


            ' This is the hour-weighted average over all main engines. Example: ME1 runs 4 h at
            ' 100 rev and ME2 runs 2 h at 130 rev, giving (400 + 260) / 6 = 110. The zero check
            ' gives 0 rather than dividing by zero when no main engine ran. Fuel index and slip
            ' below use the same weighting.
            If TotalRunHoursME1 + TotalRunHoursME2 + TotalRunHoursME3 + TotalRunHoursME4 <> 0 Then
                _CPPRevolutions = CPPTotalRevolutions / (TotalRunHoursME1 + TotalRunHoursME2 + TotalRunHoursME3 + TotalRunHoursME4)
            Else
                _CPPRevolutions = 0
            End If

            ' Example: ME1 4 h at index 50 and ME2 2 h at index 80 give (200 + 160) / 6 = 60.
            If TotalRunHoursME1 + TotalRunHoursME2 + TotalRunHoursME3 + TotalRunHoursME4 <> 0 Then
                _CPPFuelIndex = CPPTotalFuelIndex / (TotalRunHoursME1 + TotalRunHoursME2 + TotalRunHoursME3 + TotalRunHoursME4)
            Else
                _CPPFuelIndex = 0
            End If

            ' Example: ME1 4 h at slip 5 and ME2 0 h at slip 20 give (20 + 0) / 4 = 5. An engine
            ' with zero hours carries no weight in the mean, though its own ME2Slip is still
            ' stored as 20.
            If TotalRunHoursME1 + TotalRunHoursME2 + TotalRunHoursME3 + TotalRunHoursME4 <> 0 Then
                _CPPSlip = CPPTotalSlip / (TotalRunHoursME1 + TotalRunHoursME2 + TotalRunHoursME3 + TotalRunHoursME4)
            Else
                _CPPSlip = 0
            End If

        End With


    End Sub
    ''' <summary>
    ''' Loads the ERDetailItems row with this stamp from the given vessel database. If either
    ''' argument is empty, or no row has this stamp, the result is a blank line with a new GUID and
    ''' an empty connection string. Such an object cannot be saved until ConnectionString is set.
    ''' </summary>
    Public Sub New(DailyReportItemItemStamp As String, VesselConnectionString As String)
        ' VB string comparison treats Nothing as equal to "", so a Nothing argument takes the
        ' blank branch as well.
        If DailyReportItemItemStamp <> "" And VesselConnectionString <> "" Then
            ' Stored before the query, so the object keeps this database even if the read then
            ' fails; _IsPartlyLoaded is what stops UpdateEdit in that case.
            _ConnectionString = VesselConnectionString

            ' The requested stamp is kept unless the row turns out to be missing, when the
            ' not-found branch swaps in a new GUID.
            _ItemStamp = DailyReportItemItemStamp

            ' The connection and command are created outside the Try, so an error while
            ' constructing them reaches the caller rather than the message box.
            Dim VSQLConnection As New SqlConnection(_ConnectionString)
            ' The stamp is passed as a parameter rather than joined into the SQL text.
            Dim Sqlstring As String = "SELECT *  FROM ERDetailItems WHERE ERD_ItemStamp=@ERD_ItemStamp"
            Dim VSQLCommand As New SqlCommand(Sqlstring, VSQLConnection)

            ' AddWithValue takes the SQL type of the parameter from the String value.
            VSQLCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)

            Try
                ' Opening inside the Try means a server that cannot be reached ends in the message
                ' box and a partly loaded object, not an exception for the caller.
                VSQLConnection.Open()
                Dim VSQLDataReader As SqlDataReader
                VSQLDataReader = VSQLCommand.ExecuteReader
                ' The stamp is the row key, so at most the first matching row is read.
                If VSQLDataReader.Read = True Then
                    ' Every column falls back when it is DBNull. Numbers fall back to 0, texts to
                    ' "", weather texts to "-", and the date to today. These match the defaults of
                    ' a new line, so a row with nulls loads like a fresh one.
                    If VSQLDataReader("ERD_IsDeleted") Is DBNull.Value Then _IsDeleted = False Else _IsDeleted = VSQLDataReader("ERD_IsDeleted")
                    ' ToString gives the text form of whatever the column holds, whatever its SQL
                    ' type.
                    If VSQLDataReader("ERD_DRNumber") Is DBNull.Value Then _DRNumber = "" Else _DRNumber = VSQLDataReader("ERD_DRNumber").ToString
                    ' Integer and Boolean columns are assigned through implicit conversion from
                    ' the column value.
                    If VSQLDataReader("ERD_DRItemCount") Is DBNull.Value Then _DRItemCount = 0 Else _DRItemCount = VSQLDataReader("ERD_DRItemCount")
                    If VSQLDataReader("ERD_DRItemNumber") Is DBNull.Value Then _DRItemNumber = "" Else _DRItemNumber = VSQLDataReader("ERD_DRItemNumber").ToString
                    If VSQLDataReader("ERD_HireStatus") Is DBNull.Value Then _HireStatus = "" Else _HireStatus = VSQLDataReader("ERD_HireStatus").ToString
                    ' A null date becomes today's date, not the minimum date.
                    If VSQLDataReader("ERD_DRItemDate") Is DBNull.Value Then _DRItemDate = Date.Today Else _DRItemDate = VSQLDataReader("ERD_DRItemDate")
                    If VSQLDataReader("ERD_DRItemType") Is DBNull.Value Then _DRItemType = "" Else _DRItemType = VSQLDataReader("ERD_DRItemType").ToString

                    ' Assigning the Object column value straight to a Single relies on implicit
                    ' conversion. A value that cannot convert throws and lands in the Catch below,
                    ' leaving the rest of the row unread.
                    If VSQLDataReader("ERD_TotalDuration") Is DBNull.Value Then _TotalDuration = 0 Else _TotalDuration = VSQLDataReader("ERD_TotalDuration")

                    ' Stored totals are read back as saved; this constructor does not recompute
                    ' them from the engine columns.
                    If VSQLDataReader("ERD_TotalRunHoursME") Is DBNull.Value Then _TotalRunHoursME = 0 Else _TotalRunHoursME = VSQLDataReader("ERD_TotalRunHoursME")
                    If VSQLDataReader("ERD_TotalRunHoursAE") Is DBNull.Value Then _TotalRunHoursAE = 0 Else _TotalRunHoursAE = VSQLDataReader("ERD_TotalRunHoursAE")
                    If VSQLDataReader("ERD_TotalDistance") Is DBNull.Value Then _TotalDistance = 0 Else _TotalDistance = VSQLDataReader("ERD_TotalDistance")
                    If VSQLDataReader("ERD_WeatherWind") Is DBNull.Value Then _WeatherWind = "-" Else _WeatherWind = VSQLDataReader("ERD_WeatherWind").ToString
                    If VSQLDataReader("ERD_WeatherWindForce") Is DBNull.Value Then _WeatherWindForce = 0 Else _WeatherWindForce = VSQLDataReader("ERD_WeatherWindForce")
                    If VSQLDataReader("ERD_WeatherHullDirection") Is DBNull.Value Then _WeatherHullDirection = "-" Else _WeatherHullDirection = VSQLDataReader("ERD_WeatherHullDirection").ToString
                    If VSQLDataReader("ERD_WeatherSeaState") Is DBNull.Value Then _WeatherSeaState = 0 Else _WeatherSeaState = VSQLDataReader("ERD_WeatherSeaState")
                    If VSQLDataReader("ERD_WeatherFactor") Is DBNull.Value Then _WeatherFactor = 0 Else _WeatherFactor = VSQLDataReader("ERD_WeatherFactor")

                    If VSQLDataReader("ERD_DraftFWD") Is DBNull.Value Then _DraftFWD = 0 Else _DraftFWD = VSQLDataReader("ERD_DraftFWD")
                    If VSQLDataReader("ERD_DraftAFT") Is DBNull.Value Then _DraftAFT = 0 Else _DraftAFT = VSQLDataReader("ERD_DraftAFT")

                    ' CSng narrows these values to Single before they are stored in the Double
                    ' properties.
                    If VSQLDataReader("ERD_CPPTechnicalDistance") Is DBNull.Value Then _CPPTechnicalDistance = 0 Else _CPPTechnicalDistance = CSng(VSQLDataReader("ERD_CPPTechnicalDistance"))
                    If VSQLDataReader("ERD_CPPRevolutions") Is DBNull.Value Then _CPPRevolutions = 0 Else _CPPRevolutions = CSng(VSQLDataReader("ERD_CPPRevolutions"))
                    If VSQLDataReader("ERD_CPPFuelIndex") Is DBNull.Value Then _CPPFuelIndex = 0 Else _CPPFuelIndex = CSng(VSQLDataReader("ERD_CPPFuelIndex"))
                    If VSQLDataReader("ERD_CPPSlip") Is DBNull.Value Then _CPPSlip = 0 Else _CPPSlip = CSng(VSQLDataReader("ERD_CPPSlip"))

                    ' Run hours are assigned without CSng, unlike the revolution, fuel index and
                    ' slip columns beside them.
                    If VSQLDataReader("ERD_ME1RunHours") Is DBNull.Value Then _ME1RunHours = 0 Else _ME1RunHours = VSQLDataReader("ERD_ME1RunHours")
                    If VSQLDataReader("ERD_ME1Revolutions") Is DBNull.Value Then _ME1Revolutions = 0 Else _ME1Revolutions = CSng(VSQLDataReader("ERD_ME1Revolutions"))
                    If VSQLDataReader("ERD_ME1FuelIndex") Is DBNull.Value Then _ME1FuelIndex = 0 Else _ME1FuelIndex = CSng(VSQLDataReader("ERD_ME1FuelIndex"))
                    If VSQLDataReader("ERD_ME1Slip") Is DBNull.Value Then _ME1Slip = 0 Else _ME1Slip = CSng(VSQLDataReader("ERD_ME1Slip"))

                    If VSQLDataReader("ERD_ME2RunHours") Is DBNull.Value Then _ME2RunHours = 0 Else _ME2RunHours = VSQLDataReader("ERD_ME2RunHours")
                    If VSQLDataReader("ERD_ME2Revolutions") Is DBNull.Value Then _ME2Revolutions = 0 Else _ME2Revolutions = CSng(VSQLDataReader("ERD_ME2Revolutions"))
                    If VSQLDataReader("ERD_ME2FuelIndex") Is DBNull.Value Then _ME2FuelIndex = 0 Else _ME2FuelIndex = CSng(VSQLDataReader("ERD_ME2FuelIndex"))
                    If VSQLDataReader("ERD_ME2Slip") Is DBNull.Value Then _ME2Slip = 0 Else _ME2Slip = CSng(VSQLDataReader("ERD_ME2Slip"))

                    If VSQLDataReader("ERD_ME3RunHours") Is DBNull.Value Then _ME3RunHours = 0 Else _ME3RunHours = VSQLDataReader("ERD_ME3RunHours")
                    If VSQLDataReader("ERD_ME3Revolutions") Is DBNull.Value Then _ME3Revolutions = 0 Else _ME3Revolutions = CSng(VSQLDataReader("ERD_ME3Revolutions"))
                    If VSQLDataReader("ERD_ME3FuelIndex") Is DBNull.Value Then _ME3FuelIndex = 0 Else _ME3FuelIndex = CSng(VSQLDataReader("ERD_ME3FuelIndex"))
                    If VSQLDataReader("ERD_ME3Slip") Is DBNull.Value Then _ME3Slip = 0 Else _ME3Slip = CSng(VSQLDataReader("ERD_ME3Slip"))

                    If VSQLDataReader("ERD_ME4RunHours") Is DBNull.Value Then _ME4RunHours = 0 Else _ME4RunHours = VSQLDataReader("ERD_ME4RunHours")
                    If VSQLDataReader("ERD_ME4Revolutions") Is DBNull.Value Then _ME4Revolutions = 0 Else _ME4Revolutions = CSng(VSQLDataReader("ERD_ME4Revolutions"))
                    If VSQLDataReader("ERD_ME4FuelIndex") Is DBNull.Value Then _ME4FuelIndex = 0 Else _ME4FuelIndex = CSng(VSQLDataReader("ERD_ME4FuelIndex"))
                    If VSQLDataReader("ERD_ME4Slip") Is DBNull.Value Then _ME4Slip = 0 Else _ME4Slip = CSng(VSQLDataReader("ERD_ME4Slip"))

                    If VSQLDataReader("ERD_SGRunHours") Is DBNull.Value Then _SGRunHours = 0 Else _SGRunHours = VSQLDataReader("ERD_SGRunHours")
                    If VSQLDataReader("ERD_SGPowerConsumed") Is DBNull.Value Then _SGPowerConsumed = 0 Else _SGPowerConsumed = VSQLDataReader("ERD_SGPowerConsumed")

                    If VSQLDataReader("ERD_AE1RunHours") Is DBNull.Value Then _AE1RunHours = 0 Else _AE1RunHours = VSQLDataReader("ERD_AE1RunHours")
                    If VSQLDataReader("ERD_AE1PowerConsumed") Is DBNull.Value Then _AE1PowerConsumed = 0 Else _AE1PowerConsumed = VSQLDataReader("ERD_AE1PowerConsumed")

                    If VSQLDataReader("ERD_AE2RunHours") Is DBNull.Value Then _AE2RunHours = 0 Else _AE2RunHours = VSQLDataReader("ERD_AE2RunHours")
                    If VSQLDataReader("ERD_AE2PowerConsumed") Is DBNull.Value Then _AE2PowerConsumed = 0 Else _AE2PowerConsumed = VSQLDataReader("ERD_AE2PowerConsumed")

                    If VSQLDataReader("ERD_AE3RunHours") Is DBNull.Value Then _AE3RunHours = 0 Else _AE3RunHours = VSQLDataReader("ERD_AE3RunHours")
                    If VSQLDataReader("ERD_AE3PowerConsumed") Is DBNull.Value Then _AE3PowerConsumed = 0 Else _AE3PowerConsumed = VSQLDataReader("ERD_AE3PowerConsumed")

                    If VSQLDataReader("ERD_AE4RunHours") Is DBNull.Value Then _AE4RunHours = 0 Else _AE4RunHours = VSQLDataReader("ERD_AE4RunHours")
                    If VSQLDataReader("ERD_AE4PowerConsumed") Is DBNull.Value Then _AE4PowerConsumed = 0 Else _AE4PowerConsumed = VSQLDataReader("ERD_AE4PowerConsumed")

                    ' Columns are fetched by name from SELECT *, so their position in the table
                    ' does not affect this loader, unlike the INSERT.
                    If VSQLDataReader("ERD_HSFO180") Is DBNull.Value Then _HSFO180 = 0 Else _HSFO180 = VSQLDataReader("ERD_HSFO180")
                    If VSQLDataReader("ERD_HSFO380") Is DBNull.Value Then _HSFO380 = 0 Else _HSFO380 = VSQLDataReader("ERD_HSFO380")
                    If VSQLDataReader("ERD_LSFO180") Is DBNull.Value Then _LSFO180 = 0 Else _LSFO180 = VSQLDataReader("ERD_LSFO180")
                    If VSQLDataReader("ERD_LSFO380") Is DBNull.Value Then _LSFO380 = 0 Else _LSFO380 = VSQLDataReader("ERD_LSFO380")
                    If VSQLDataReader("ERD_MDO") Is DBNull.Value Then _MDO = 0 Else _MDO = VSQLDataReader("ERD_MDO")
                    If VSQLDataReader("ERD_MDOCB") Is DBNull.Value Then _MDOCB = 0 Else _MDOCB = VSQLDataReader("ERD_MDOCB")
                    If VSQLDataReader("ERD_MGO") Is DBNull.Value Then _MGO = 0 Else _MGO = VSQLDataReader("ERD_MGO")
                    If VSQLDataReader("ERD_LS080") Is DBNull.Value Then _LS080 = 0 Else _LS080 = VSQLDataReader("ERD_LS080")
                    If VSQLDataReader("ERD_LS700") Is DBNull.Value Then _LS700 = 0 Else _LS700 = VSQLDataReader("ERD_LS700")
                    If VSQLDataReader("ERD_LS05080") Is DBNull.Value Then _LS05080 = 0 Else _LS05080 = VSQLDataReader("ERD_LS05080")
                    If VSQLDataReader("ERD_LS05700") Is DBNull.Value Then _LS05700 = 0 Else _LS05700 = VSQLDataReader("ERD_LS05700")

                    If VSQLDataReader("ERD_HSFO180_ME") Is DBNull.Value Then _HSFO180_ME = 0 Else _HSFO180_ME = VSQLDataReader("ERD_HSFO180_ME")
                    If VSQLDataReader("ERD_HSFO380_ME") Is DBNull.Value Then _HSFO380_ME = 0 Else _HSFO380_ME = VSQLDataReader("ERD_HSFO380_ME")
                    If VSQLDataReader("ERD_LSFO180_ME") Is DBNull.Value Then _LSFO180_ME = 0 Else _LSFO180_ME = VSQLDataReader("ERD_LSFO180_ME")
                    If VSQLDataReader("ERD_LSFO380_ME") Is DBNull.Value Then _LSFO380_ME = 0 Else _LSFO380_ME = VSQLDataReader("ERD_LSFO380_ME")
                    If VSQLDataReader("ERD_MDO_ME") Is DBNull.Value Then _MDO_ME = 0 Else _MDO_ME = VSQLDataReader("ERD_MDO_ME")
                    If VSQLDataReader("ERD_MDOCB_ME") Is DBNull.Value Then _MDOCB_ME = 0 Else _MDOCB_ME = VSQLDataReader("ERD_MDOCB_ME")
                    If VSQLDataReader("ERD_MGO_ME") Is DBNull.Value Then _MGO_ME = 0 Else _MGO_ME = VSQLDataReader("ERD_MGO_ME")
                    If VSQLDataReader("ERD_LS080_ME") Is DBNull.Value Then _LS080_ME = 0 Else _LS080_ME = VSQLDataReader("ERD_LS080_ME")
                    If VSQLDataReader("ERD_LS700_ME") Is DBNull.Value Then _LS700_ME = 0 Else _LS700_ME = VSQLDataReader("ERD_LS700_ME")
                    If VSQLDataReader("ERD_LS05080_ME") Is DBNull.Value Then _LS05080_ME = 0 Else _LS05080_ME = VSQLDataReader("ERD_LS05080_ME")
                    If VSQLDataReader("ERD_LS05700_ME") Is DBNull.Value Then _LS05700_ME = 0 Else _LS05700_ME = VSQLDataReader("ERD_LS05700_ME")

                    If VSQLDataReader("ERD_HSFO180_AE") Is DBNull.Value Then _HSFO180_AE = 0 Else _HSFO180_AE = VSQLDataReader("ERD_HSFO180_AE")
                    If VSQLDataReader("ERD_HSFO380_AE") Is DBNull.Value Then _HSFO380_AE = 0 Else _HSFO380_AE = VSQLDataReader("ERD_HSFO380_AE")
                    If VSQLDataReader("ERD_LSFO180_AE") Is DBNull.Value Then _LSFO180_AE = 0 Else _LSFO180_AE = VSQLDataReader("ERD_LSFO180_AE")
                    If VSQLDataReader("ERD_LSFO380_AE") Is DBNull.Value Then _LSFO380_AE = 0 Else _LSFO380_AE = VSQLDataReader("ERD_LSFO380_AE")
                    If VSQLDataReader("ERD_MDO_AE") Is DBNull.Value Then _MDO_AE = 0 Else _MDO_AE = VSQLDataReader("ERD_MDO_AE")
                    If VSQLDataReader("ERD_MDOCB_AE") Is DBNull.Value Then _MDOCB_AE = 0 Else _MDOCB_AE = VSQLDataReader("ERD_MDOCB_AE")
                    If VSQLDataReader("ERD_MGO_AE") Is DBNull.Value Then _MGO_AE = 0 Else _MGO_AE = VSQLDataReader("ERD_MGO_AE")
                    If VSQLDataReader("ERD_LS080_AE") Is DBNull.Value Then _LS080_AE = 0 Else _LS080_AE = VSQLDataReader("ERD_LS080_AE")
                    If VSQLDataReader("ERD_LS700_AE") Is DBNull.Value Then _LS700_AE = 0 Else _LS700_AE = VSQLDataReader("ERD_LS700_AE")
                    If VSQLDataReader("ERD_LS05080_AE") Is DBNull.Value Then _LS05080_AE = 0 Else _LS05080_AE = VSQLDataReader("ERD_LS05080_AE")
                    If VSQLDataReader("ERD_LS05700_AE") Is DBNull.Value Then _LS05700_AE = 0 Else _LS05700_AE = VSQLDataReader("ERD_LS05700_AE")

                    If VSQLDataReader("ERD_HSFO180_OT") Is DBNull.Value Then _HSFO180_OT = 0 Else _HSFO180_OT = VSQLDataReader("ERD_HSFO180_OT")
                    If VSQLDataReader("ERD_HSFO380_OT") Is DBNull.Value Then _HSFO380_OT = 0 Else _HSFO380_OT = VSQLDataReader("ERD_HSFO380_OT")
                    If VSQLDataReader("ERD_LSFO180_OT") Is DBNull.Value Then _LSFO180_OT = 0 Else _LSFO180_OT = VSQLDataReader("ERD_LSFO180_OT")
                    If VSQLDataReader("ERD_LSFO380_OT") Is DBNull.Value Then _LSFO380_OT = 0 Else _LSFO380_OT = VSQLDataReader("ERD_LSFO380_OT")
                    If VSQLDataReader("ERD_MDO_OT") Is DBNull.Value Then _MDO_OT = 0 Else _MDO_OT = VSQLDataReader("ERD_MDO_OT")
                    If VSQLDataReader("ERD_MDOCB_OT") Is DBNull.Value Then _MDOCB_OT = 0 Else _MDOCB_OT = VSQLDataReader("ERD_MDOCB_OT")
                    If VSQLDataReader("ERD_MGO_OT") Is DBNull.Value Then _MGO_OT = 0 Else _MGO_OT = VSQLDataReader("ERD_MGO_OT")
                    If VSQLDataReader("ERD_LS080_OT") Is DBNull.Value Then _LS080_OT = 0 Else _LS080_OT = VSQLDataReader("ERD_LS080_OT")
                    If VSQLDataReader("ERD_LS700_OT") Is DBNull.Value Then _LS700_OT = 0 Else _LS700_OT = VSQLDataReader("ERD_LS700_OT")
                    If VSQLDataReader("ERD_LS05080_OT") Is DBNull.Value Then _LS05080_OT = 0 Else _LS05080_OT = VSQLDataReader("ERD_LS05080_OT")
                    If VSQLDataReader("ERD_LS05700_OT") Is DBNull.Value Then _LS05700_OT = 0 Else _LS05700_OT = VSQLDataReader("ERD_LS05700_OT")

                    ' Oil columns load in property order; a null in any one of them gives 0 for
                    ' that figure only.
                    If VSQLDataReader("ERD_OLENGCYL") Is DBNull.Value Then _OLENGCYL = 0 Else _OLENGCYL = VSQLDataReader("ERD_OLENGCYL")
                    If VSQLDataReader("ERD_OLENGCYLLSFO") Is DBNull.Value Then _OLENGCYLLSFO = 0 Else _OLENGCYLLSFO = VSQLDataReader("ERD_OLENGCYLLSFO")
                    If VSQLDataReader("ERD_OLENGSYS") Is DBNull.Value Then _OLENGSYS = 0 Else _OLENGSYS = VSQLDataReader("ERD_OLENGSYS")
                    If VSQLDataReader("ERD_OLENGSYSAUX") Is DBNull.Value Then _OLENGSYSAUX = 0 Else _OLENGSYSAUX = VSQLDataReader("ERD_OLENGSYSAUX")
                    If VSQLDataReader("ERD_OLOTHERS") Is DBNull.Value Then _OLOTHERS = 0 Else _OLOTHERS = VSQLDataReader("ERD_OLOTHERS")
                    If VSQLDataReader("ERD_OLGEARML068") Is DBNull.Value Then _OLGEARML068 = 0 Else _OLGEARML068 = VSQLDataReader("ERD_OLGEARML068")
                    If VSQLDataReader("ERD_OLGEARML100") Is DBNull.Value Then _OLGEARML100 = 0 Else _OLGEARML100 = VSQLDataReader("ERD_OLGEARML100")
                    If VSQLDataReader("ERD_OLGEARML150") Is DBNull.Value Then _OLGEARML150 = 0 Else _OLGEARML150 = VSQLDataReader("ERD_OLGEARML150")
                    If VSQLDataReader("ERD_OLGEARML220") Is DBNull.Value Then _OLGEARML220 = 0 Else _OLGEARML220 = VSQLDataReader("ERD_OLGEARML220")
                    If VSQLDataReader("ERD_OLGEARML320") Is DBNull.Value Then _OLGEARML320 = 0 Else _OLGEARML320 = VSQLDataReader("ERD_OLGEARML320")
                    If VSQLDataReader("ERD_OLGEARML460") Is DBNull.Value Then _OLGEARML460 = 0 Else _OLGEARML460 = VSQLDataReader("ERD_OLGEARML460")
                    If VSQLDataReader("ERD_OLGEARML680") Is DBNull.Value Then _OLGEARML680 = 0 Else _OLGEARML680 = VSQLDataReader("ERD_OLGEARML680")
                    If VSQLDataReader("ERD_OLGEARML1000") Is DBNull.Value Then _OLGEARML1000 = 0 Else _OLGEARML1000 = VSQLDataReader("ERD_OLGEARML1000")
                    If VSQLDataReader("ERD_OLGEARSC220") Is DBNull.Value Then _OLGEARSC220 = 0 Else _OLGEARSC220 = VSQLDataReader("ERD_OLGEARSC220")
                    If VSQLDataReader("ERD_OLGEARSC320") Is DBNull.Value Then _OLGEARSC320 = 0 Else _OLGEARSC320 = VSQLDataReader("ERD_OLGEARSC320")
                    If VSQLDataReader("ERD_OLSTTUBBIO220") Is DBNull.Value Then _OLSTTUBBIO220 = 0 Else _OLSTTUBBIO220 = VSQLDataReader("ERD_OLSTTUBBIO220")
                    If VSQLDataReader("ERD_OLSTTUBBIO100") Is DBNull.Value Then _OLSTTUBBIO100 = 0 Else _OLSTTUBBIO100 = VSQLDataReader("ERD_OLSTTUBBIO100")
                    If VSQLDataReader("ERD_OLSTTUBBIO068") Is DBNull.Value Then _OLSTTUBBIO068 = 0 Else _OLSTTUBBIO068 = VSQLDataReader("ERD_OLSTTUBBIO068")
                    If VSQLDataReader("ERD_OLBOWTHBIO046") Is DBNull.Value Then _OLBOWTHBIO046 = 0 Else _OLBOWTHBIO046 = VSQLDataReader("ERD_OLBOWTHBIO046")
                    If VSQLDataReader("ERD_OLTURBML1") Is DBNull.Value Then _OLTURBML1 = 0 Else _OLTURBML1 = VSQLDataReader("ERD_OLTURBML1")
                    If VSQLDataReader("ERD_OLTURBML2") Is DBNull.Value Then _OLTURBML2 = 0 Else _OLTURBML2 = VSQLDataReader("ERD_OLTURBML2")
                    If VSQLDataReader("ERD_OLTURBSC1") Is DBNull.Value Then _OLTURBSC1 = 0 Else _OLTURBSC1 = VSQLDataReader("ERD_OLTURBSC1")
                    If VSQLDataReader("ERD_OLHYDRML015") Is DBNull.Value Then _OLHYDRML015 = 0 Else _OLHYDRML015 = VSQLDataReader("ERD_OLHYDRML015")
                    If VSQLDataReader("ERD_OLHYDRML032") Is DBNull.Value Then _OLHYDRML032 = 0 Else _OLHYDRML032 = VSQLDataReader("ERD_OLHYDRML032")
                    If VSQLDataReader("ERD_OLHYDRML046") Is DBNull.Value Then _OLHYDRML046 = 0 Else _OLHYDRML046 = VSQLDataReader("ERD_OLHYDRML046")
                    If VSQLDataReader("ERD_OLHYDRML068") Is DBNull.Value Then _OLHYDRML068 = 0 Else _OLHYDRML068 = VSQLDataReader("ERD_OLHYDRML068")
                    If VSQLDataReader("ERD_OLHYDRML100") Is DBNull.Value Then _OLHYDRML100 = 0 Else _OLHYDRML100 = VSQLDataReader("ERD_OLHYDRML100")
                    If VSQLDataReader("ERD_OLCOMPML1") Is DBNull.Value Then _OLCOMPML1 = 0 Else _OLCOMPML1 = VSQLDataReader("ERD_OLCOMPML1")
                    If VSQLDataReader("ERD_OLCOMPML2") Is DBNull.Value Then _OLCOMPML2 = 0 Else _OLCOMPML2 = VSQLDataReader("ERD_OLCOMPML2")
                    If VSQLDataReader("ERD_OLCOMPSC1") Is DBNull.Value Then _OLCOMPSC1 = 0 Else _OLCOMPSC1 = VSQLDataReader("ERD_OLCOMPSC1")
                    If VSQLDataReader("ERD_OLCOMPSC2") Is DBNull.Value Then _OLCOMPSC2 = 0 Else _OLCOMPSC2 = VSQLDataReader("ERD_OLCOMPSC2")
                    If VSQLDataReader("ERD_OLREFRML1") Is DBNull.Value Then _OLREFRML1 = 0 Else _OLREFRML1 = VSQLDataReader("ERD_OLREFRML1")
                    If VSQLDataReader("ERD_OLREFRML2") Is DBNull.Value Then _OLREFRML2 = 0 Else _OLREFRML2 = VSQLDataReader("ERD_OLREFRML2")
                    If VSQLDataReader("ERD_OLREFRSC1") Is DBNull.Value Then _OLREFRSC1 = 0 Else _OLREFRSC1 = VSQLDataReader("ERD_OLREFRSC1")
                    If VSQLDataReader("ERD_OLREFRSC2") Is DBNull.Value Then _OLREFRSC2 = 0 Else _OLREFRSC2 = VSQLDataReader("ERD_OLREFRSC2")
                    If VSQLDataReader("ERD_OLTHERMA") Is DBNull.Value Then _OLTHERMA = 0 Else _OLTHERMA = VSQLDataReader("ERD_OLTHERMA")
                    If VSQLDataReader("ERD_OLGREASE1") Is DBNull.Value Then _OLGREASE1 = 0 Else _OLGREASE1 = VSQLDataReader("ERD_OLGREASE1")
                    If VSQLDataReader("ERD_OLGREASE2") Is DBNull.Value Then _OLGREASE2 = 0 Else _OLGREASE2 = VSQLDataReader("ERD_OLGREASE2")
                    If VSQLDataReader("ERD_OLGREASE3") Is DBNull.Value Then _OLGREASE3 = 0 Else _OLGREASE3 = VSQLDataReader("ERD_OLGREASE3")

                Else
                    ' No row has this stamp. The connection string is cleared as well as the
                    ' figures, so later save calls return -4 instead of inserting under the new
                    ' GUID.
                    _IsDeleted = False
                    _ConnectionString = ""
                    ' The requested stamp is dropped, so ItemStamp no longer tells the caller
                    ' which row was asked for.
                    _ItemStamp = System.Guid.NewGuid.ToString
                    ' From here the blank state is set through the properties; in this class they
                    ' reach the same storage as the underscore fields.
                    Me.DRNumber = ""
                    Me.DRItemCount = 0
                    Me.DRItemNumber = ""
                    Me.HireStatus = ""
                    Me.DRItemDate = Date.Today
                    Me.DRItemType = ""
                    Me.TotalDuration = 0


                    ' Totals and weather markers reset exactly as in the parameterless
                    ' constructor, except that ConnectionString is cleared here rather than left
                    ' empty, which has the same effect on saves.
                    Me.TotalRunHoursME = 0
                    Me.TotalRunHoursAE = 0
                    Me.TotalDistance = 0
                    Me.WeatherWind = "-"
                    Me.WeatherWindForce = 0
                    Me.WeatherHullDirection = "-"
                    Me.WeatherSeaState = 0
                    Me.WeatherFactor = 0

                    Me.DraftFWD = 0
                    Me.DraftAFT = 0

                    Me.CPPTechnicalDistance = 0
                    Me.CPPRevolutions = 0
                    Me.CPPFuelIndex = 0
                    Me.CPPSlip = 0

                    Me.ME1RunHours = 0
                    Me.ME1Revolutions = 0
                    Me.ME1FuelIndex = 0
                    Me.ME1Slip = 0

                    Me.ME2RunHours = 0
                    Me.ME2Revolutions = 0
                    Me.ME2FuelIndex = 0
                    Me.ME2Slip = 0

                    Me.ME3RunHours = 0
                    Me.ME3Revolutions = 0
                    Me.ME3FuelIndex = 0
                    Me.ME3Slip = 0

                    Me.ME4RunHours = 0
                    Me.ME4Revolutions = 0
                    Me.ME4FuelIndex = 0
                    Me.ME4Slip = 0

                    Me.SGRunHours = 0
                    Me.SGPowerConsumed = 0

                    Me.AE1RunHours = 0
                    Me.AE1PowerConsumed = 0

                    Me.AE2RunHours = 0
                    Me.AE2PowerConsumed = 0

                    Me.AE3RunHours = 0
                    Me.AE3PowerConsumed = 0

                    Me.AE4RunHours = 0
                    Me.AE4PowerConsumed = 0

                    Me.HSFO180 = 0
                    Me.HSFO380 = 0
                    Me.LSFO180 = 0
                    Me.LSFO380 = 0
                    Me.MDO = 0
                    Me.MDOCB = 0
                    Me.MGO = 0
                    Me.LS080 = 0
                    Me.LS700 = 0
                    Me.LS05080 = 0
                    Me.LS05700 = 0

                    Me.HSFO180_ME = 0
                    Me.HSFO380_ME = 0
                    Me.LSFO180_ME = 0
                    Me.LSFO380_ME = 0
                    Me.MDO_ME = 0
                    Me.MDOCB_ME = 0
                    Me.MGO_ME = 0
                    Me.LS080_ME = 0
                    Me.LS700_ME = 0
                    Me.LS05080_ME = 0
                    Me.LS05700_ME = 0

                    Me.HSFO180_AE = 0
                    Me.HSFO380_AE = 0
                    Me.LSFO180_AE = 0
                    Me.LSFO380_AE = 0
                    Me.MDO_AE = 0
                    Me.MDOCB_AE = 0
                    Me.MGO_AE = 0
                    Me.LS080_AE = 0
                    Me.LS700_AE = 0
                    Me.LS05080_AE = 0
                    Me.LS05700_AE = 0

                    Me.HSFO180_OT = 0
                    Me.HSFO380_OT = 0
                    Me.LSFO180_OT = 0
                    Me.LSFO380_OT = 0
                    Me.MDO_OT = 0
                    Me.MDOCB_OT = 0
                    Me.MGO_OT = 0
                    Me.LS080_OT = 0
                    Me.LS700_OT = 0
                    Me.LS05080_OT = 0
                    Me.LS05700_OT = 0

                    Me.OLENGCYL = 0
                    Me.OLENGCYLLSFO = 0
                    Me.OLENGSYS = 0
                    Me.OLENGSYSAUX = 0
                    Me.OLOTHERS = 0
                    Me.OLGEARML068 = 0
                    Me.OLGEARML100 = 0
                    Me.OLGEARML150 = 0
                    Me.OLGEARML220 = 0
                    Me.OLGEARML320 = 0
                    Me.OLGEARML460 = 0
                    Me.OLGEARML680 = 0
                    Me.OLGEARML1000 = 0
                    Me.OLGEARSC220 = 0
                    Me.OLGEARSC320 = 0
                    Me.OLSTTUBBIO220 = 0
                    Me.OLSTTUBBIO100 = 0
                    Me.OLSTTUBBIO068 = 0
                    Me.OLBOWTHBIO046 = 0
                    Me.OLTURBML1 = 0
                    Me.OLTURBML2 = 0
                    Me.OLTURBSC1 = 0
                    Me.OLHYDRML015 = 0
                    Me.OLHYDRML032 = 0
                    Me.OLHYDRML046 = 0
                    Me.OLHYDRML068 = 0
                    Me.OLHYDRML100 = 0
                    Me.OLCOMPML1 = 0
                    Me.OLCOMPML2 = 0
                    Me.OLCOMPSC1 = 0
                    Me.OLCOMPSC2 = 0
                    Me.OLREFRML1 = 0
                    Me.OLREFRML2 = 0
                    Me.OLREFRSC1 = 0
                    Me.OLREFRSC2 = 0
                    Me.OLTHERMA = 0
                    Me.OLGREASE1 = 0
                    Me.OLGREASE2 = 0
                    Me.OLGREASE3 = 0

                End If
                ' The reader must be closed before its connection. On an exception these lines are
                ' skipped.
                VSQLDataReader.Close()
                ' The connection is closed only after the whole row has been copied, since the
                ' reader needs it open while its columns are read.
                VSQLConnection.Close()
            Catch ex As Exception
                ' Errors are shown to the user and not rethrown. The caller still gets an object,
                ' and it may be only partly loaded. UpdateEdit then returns -4 so as not to
                ' overwrite the stored row, and fields not yet read keep their type defaults
                ' (Nothing for strings, not "").
                _IsPartlyLoaded = True
                ' Close does not throw on a connection that never opened, so this line also serves
                ' when Open was what failed.
                VSQLConnection.Close()
                ' The message is shown with the caption "Info" and an error icon; no error detail
                ' is kept on the object beyond the partly-loaded flag.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' This is the same blank state as the not-found branch: a new GUID, and no connection
            ' string so that saves return -4.
            _IsDeleted = False
            _ConnectionString = ""
            _ItemStamp = System.Guid.NewGuid.ToString
            Me.DRNumber = ""
            Me.DRItemCount = 0
            Me.DRItemNumber = ""
            Me.HireStatus = ""
            Me.DRItemDate = Date.Today
            Me.DRItemType = ""
            Me.TotalDuration = 0

            ' Same blank state as the not-found branch. Here the stamp is replaced even when only
            ' the connection string was empty.
            Me.TotalRunHoursME = 0
            Me.TotalRunHoursAE = 0
            Me.TotalDistance = 0
            Me.WeatherWind = "-"
            Me.WeatherWindForce = 0
            Me.WeatherHullDirection = "-"
            Me.WeatherSeaState = 0
            Me.WeatherFactor = 0

            Me.DraftFWD = 0
            Me.DraftAFT = 0

            Me.CPPTechnicalDistance = 0
            Me.CPPRevolutions = 0
            Me.CPPFuelIndex = 0
            Me.CPPSlip = 0

            Me.ME1RunHours = 0
            Me.ME1Revolutions = 0
            Me.ME1FuelIndex = 0
            Me.ME1Slip = 0

            Me.ME2RunHours = 0
            Me.ME2Revolutions = 0
            Me.ME2FuelIndex = 0
            Me.ME2Slip = 0

            Me.ME3RunHours = 0
            Me.ME3Revolutions = 0
            Me.ME3FuelIndex = 0
            Me.ME3Slip = 0

            Me.ME4RunHours = 0
            Me.ME4Revolutions = 0
            Me.ME4FuelIndex = 0
            Me.ME4Slip = 0

            Me.SGRunHours = 0
            Me.SGPowerConsumed = 0

            Me.AE1RunHours = 0
            Me.AE1PowerConsumed = 0

            Me.AE2RunHours = 0
            Me.AE2PowerConsumed = 0

            Me.AE3RunHours = 0
            Me.AE3PowerConsumed = 0

            Me.AE4RunHours = 0
            Me.AE4PowerConsumed = 0


            Me.HSFO180 = 0
            Me.HSFO380 = 0
            Me.LSFO180 = 0
            Me.LSFO380 = 0
            Me.MDO = 0
            Me.MDOCB = 0
            Me.MGO = 0
            Me.LS080 = 0
            Me.LS700 = 0
            Me.LS05080 = 0
            Me.LS05700 = 0

            Me.HSFO180_ME = 0
            Me.HSFO380_ME = 0
            Me.LSFO180_ME = 0
            Me.LSFO380_ME = 0
            Me.MDO_ME = 0
            Me.MDOCB_ME = 0
            Me.MGO_ME = 0
            Me.LS080_ME = 0
            Me.LS700_ME = 0
            Me.LS05080_ME = 0
            Me.LS05700_ME = 0

            Me.HSFO180_AE = 0
            Me.HSFO380_AE = 0
            Me.LSFO180_AE = 0
            Me.LSFO380_AE = 0
            Me.MDO_AE = 0
            Me.MDOCB_AE = 0
            Me.MGO_AE = 0
            Me.LS080_AE = 0
            Me.LS700_AE = 0
            Me.LS05080_AE = 0
            Me.LS05700_AE = 0

            Me.HSFO180_OT = 0
            Me.HSFO380_OT = 0
            Me.LSFO180_OT = 0
            Me.LSFO380_OT = 0
            Me.MDO_OT = 0
            Me.MDOCB_OT = 0
            Me.MGO_OT = 0
            Me.LS080_OT = 0
            Me.LS700_OT = 0
            Me.LS05080_OT = 0
            Me.LS05700_OT = 0

            Me.OLENGCYL = 0
            Me.OLENGCYLLSFO = 0
            Me.OLENGSYS = 0
            Me.OLENGSYSAUX = 0
            Me.OLOTHERS = 0
            Me.OLGEARML068 = 0
            Me.OLGEARML100 = 0
            Me.OLGEARML150 = 0
            Me.OLGEARML220 = 0
            Me.OLGEARML320 = 0
            Me.OLGEARML460 = 0
            Me.OLGEARML680 = 0
            Me.OLGEARML1000 = 0
            Me.OLGEARSC220 = 0
            Me.OLGEARSC320 = 0
            Me.OLSTTUBBIO220 = 0
            Me.OLSTTUBBIO100 = 0
            Me.OLSTTUBBIO068 = 0
            Me.OLBOWTHBIO046 = 0
            Me.OLTURBML1 = 0
            Me.OLTURBML2 = 0
            Me.OLTURBSC1 = 0
            Me.OLHYDRML015 = 0
            Me.OLHYDRML032 = 0
            Me.OLHYDRML046 = 0
            Me.OLHYDRML068 = 0
            Me.OLHYDRML100 = 0
            Me.OLCOMPML1 = 0
            Me.OLCOMPML2 = 0
            Me.OLCOMPSC1 = 0
            Me.OLCOMPSC2 = 0
            Me.OLREFRML1 = 0
            Me.OLREFRML2 = 0
            Me.OLREFRSC1 = 0
            Me.OLREFRSC2 = 0
            Me.OLTHERMA = 0
            Me.OLGREASE1 = 0
            Me.OLGREASE2 = 0
            Me.OLGREASE3 = 0

        End If
    End Sub

    ''' <summary>
    ''' Inserts this line when its stamp is not yet in ERDetailItems, then logs the change with code
    ''' "N". Returns the rows affected, -1 if the stamp already exists, or -4 without a connection
    ''' string. After an exception the message is shown and the function returns 0, because VB
    ''' returns the Integer default.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' The plain backing field is checked here, while UpdateEditDrafts checks the property.
        ' Both hold the same value.
        If _ConnectionString <> "" Then
            ' Each save opens a new connection from the current string, so changing
            ' ConnectionString between calls sends later saves to another database.
            Dim VConnection As New SqlConnection(_ConnectionString)
            Dim Sqlstring As String = "SELECT ERD_ItemStamp FROM ERDetailItems WHERE ERD_ItemStamp=@ERD_ItemStamp"
            Dim VSQLCommand As New SqlCommand(Sqlstring, VConnection)

            ' The same stamp drives both the existence check and the inserted key.
            VSQLCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)

            Try
                ' Open, the check and the insert all sit in one Try, so a failure in any of them
                ' ends in the message box and a return of 0.
                VConnection.Open()
                Dim VSQLDataReader As SqlDataReader
                VSQLDataReader = VSQLCommand.ExecuteReader
                ' The existence check and the insert share one connection. The reader must be
                ' closed first, because SqlClient allows only one open reader per connection
                ' unless multiple active result sets are enabled.
                If VSQLDataReader.Read = False Then
                    VSQLDataReader.Close()

                    ' The INSERT has no column list, so the order of names in VALUES must match
                    ' the column order of ERDetailItems exactly. A table column added or moved
                    ' breaks this statement.
                    Sqlstring = "INSERT INTO ERDetailItems VALUES (@ERD_ItemStamp, @ERD_IsDeleted, @ERD_DRNumber, @ERD_DRItemCount, @ERD_DRItemNumber, @ERD_HireStatus, @ERD_DRItemDate, @ERD_DRItemType, @ERD_TotalDuration, @ERD_TotalRunHoursME, @ERD_TotalRunHoursAE, @ERD_TotalDistance, @ERD_WeatherWind, @ERD_WeatherWindForce, @ERD_WeatherHullDirection, @ERD_WeatherSeaState, @ERD_WeatherFactor, @ERD_DraftFWD, @ERD_DraftAFT, @ERD_CPPTechnicalDistance, @ERD_CPPRevolutions, @ERD_CPPFuelIndex, @ERD_CPPSlip, @ERD_ME1RunHours, @ERD_ME1Revolutions, @ERD_ME1FuelIndex, @ERD_ME1Slip, @ERD_ME2RunHours, @ERD_ME2Revolutions, @ERD_ME2FuelIndex, @ERD_ME2Slip, @ERD_ME3RunHours, @ERD_ME3Revolutions, @ERD_ME3FuelIndex, @ERD_ME3Slip, @ERD_ME4RunHours, @ERD_ME4Revolutions, @ERD_ME4FuelIndex, @ERD_ME4Slip, @ERD_SGRunHours, @ERD_SGPowerConsumed, @ERD_AE1RunHours, @ERD_AE1PowerConsumed, @ERD_AE2RunHours, @ERD_AE2PowerConsumed, @ERD_AE3RunHours, @ERD_AE3PowerConsumed, @ERD_AE4RunHours, @ERD_AE4PowerConsumed"
                    ' This piece covers HSFO180 to LS080 and their _ME, _AE and _OT forms only.
                    ' The LS700, LS05080 and LS05700 grades of all four groups come after the
                    ' oils.
                    Sqlstring &= ", @ERD_HSFO180, @ERD_HSFO380, @ERD_LSFO180, @ERD_LSFO380, @ERD_MDO, @ERD_MDOCB, @ERD_MGO, @ERD_LS080, @ERD_HSFO180_ME, @ERD_HSFO380_ME, @ERD_LSFO180_ME, @ERD_LSFO380_ME, @ERD_MDO_ME, @ERD_MDOCB_ME, @ERD_MGO_ME, @ERD_LS080_ME, @ERD_HSFO180_AE, @ERD_HSFO380_AE, @ERD_LSFO180_AE, @ERD_LSFO380_AE, @ERD_MDO_AE, @ERD_MDOCB_AE, @ERD_MGO_AE, @ERD_LS080_AE, @ERD_HSFO180_OT, @ERD_HSFO380_OT, @ERD_LSFO180_OT, @ERD_LSFO380_OT, @ERD_MDO_OT, @ERD_MDOCB_OT, @ERD_MGO_OT, @ERD_LS080_OT"
                    ' The names after @ERD_OLGREASE3 are out of group order on purpose. They
                    ' follow the table's own column order, where those columns come at the end,
                    ' and must stay in this place.
                    Sqlstring &= ", @ERD_OLENGCYL, @ERD_OLENGCYLLSFO, @ERD_OLENGSYS, @ERD_OLENGSYSAUX, @ERD_OLOTHERS, @ERD_OLGEARML100, @ERD_OLGEARML150, @ERD_OLGEARML220, @ERD_OLGEARML320, @ERD_OLGEARML460, @ERD_OLGEARSC220, @ERD_OLGEARSC320, @ERD_OLSTTUBBIO220, @ERD_OLTURBML1, @ERD_OLTURBML2, @ERD_OLTURBSC1, @ERD_OLHYDRML015, @ERD_OLHYDRML032, @ERD_OLHYDRML046, @ERD_OLHYDRML068, @ERD_OLHYDRML100, @ERD_OLCOMPML1, @ERD_OLCOMPML2, @ERD_OLCOMPSC1, @ERD_OLCOMPSC2, @ERD_OLREFRML1, @ERD_OLREFRML2, @ERD_OLREFRSC1, @ERD_OLREFRSC2, @ERD_OLTHERMA, @ERD_OLGREASE1, @ERD_OLGREASE2, @ERD_OLGREASE3, @ERD_OLSTTUBBIO100, @ERD_OLSTTUBBIO068, @ERD_OLGEARML068, @ERD_OLBOWTHBIO046, @ERD_OLGEARML680, @ERD_OLGEARML1000, @ERD_LS700, @ERD_LS05080, @ERD_LS05700, @ERD_LS700_ME, @ERD_LS05080_ME, @ERD_LS05700_ME, @ERD_LS700_AE, @ERD_LS05080_AE, @ERD_LS05700_AE, @ERD_LS700_OT, @ERD_LS05080_OT, @ERD_LS05700_OT"
                    Sqlstring &= ")"

                    ' The insert runs on the connection the check used, which is still open after
                    ' the reader was closed.
                    Dim VSQLInsertCommand As New SqlClient.SqlCommand(Sqlstring, VConnection)

                    ' SqlClient binds parameters by name, so the order of these Add calls does not
                    ' matter. Only the order inside VALUES does.
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_IsDeleted", _IsDeleted)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DRNumber", _DRNumber)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DRItemCount", _DRItemCount)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DRItemNumber", _DRItemNumber)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HireStatus", _HireStatus)
                    ' The date is sent as a DateTime parameter with its time part as held on the
                    ' object.
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DRItemDate", _DRItemDate)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DRItemType", _DRItemType)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_TotalDuration", _TotalDuration)


                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_TotalRunHoursME", _TotalRunHoursME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_TotalRunHoursAE", _TotalRunHoursAE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_TotalDistance", _TotalDistance)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_WeatherWind", _WeatherWind)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_WeatherWindForce", _WeatherWindForce)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_WeatherHullDirection", _WeatherHullDirection)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_WeatherSeaState", _WeatherSeaState)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_WeatherFactor", _WeatherFactor)

                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DraftFWD", _DraftFWD)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DraftAFT", _DraftAFT)

                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_CPPTechnicalDistance", _CPPTechnicalDistance)
                    ' AddWithValue takes its SQL type from the property type, so the Double CPP
                    ' and engine figures and the Single figures reach the table as different
                    ' numeric types.
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_CPPRevolutions", _CPPRevolutions)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_CPPFuelIndex", _CPPFuelIndex)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_CPPSlip", _CPPSlip)

                    ' Engine parameters follow the VALUES order here, though only the names matter
                    ' for binding.
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME1RunHours", _ME1RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME1Revolutions", _ME1Revolutions)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME1FuelIndex", _ME1FuelIndex)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME1Slip", _ME1Slip)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME2RunHours", _ME2RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME2Revolutions", _ME2Revolutions)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME2FuelIndex", _ME2FuelIndex)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME2Slip", _ME2Slip)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME3RunHours", _ME3RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME3Revolutions", _ME3Revolutions)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME3FuelIndex", _ME3FuelIndex)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME3Slip", _ME3Slip)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME4RunHours", _ME4RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME4Revolutions", _ME4Revolutions)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME4FuelIndex", _ME4FuelIndex)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME4Slip", _ME4Slip)


                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_SGRunHours", _SGRunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_SGPowerConsumed", _SGPowerConsumed)

                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE1RunHours", _AE1RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE1PowerConsumed", _AE1PowerConsumed)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE2RunHours", _AE2RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE2PowerConsumed", _AE2PowerConsumed)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE3RunHours", _AE3RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE3PowerConsumed", _AE3PowerConsumed)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE4RunHours", _AE4RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE4PowerConsumed", _AE4PowerConsumed)

                    ' Fuel parameters are added in property order, while VALUES places the LS700,
                    ' LS05080 and LS05700 ones at the end; binding by name lines the two orders
                    ' up.
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO180", _HSFO180)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO380", _HSFO380)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO180", _LSFO180)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO380", _LSFO380)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDO", _MDO)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDOCB", _MDOCB)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MGO", _MGO)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS080", _LS080)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS700", _LS700)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05080", _LS05080)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05700", _LS05700)


                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO180_ME", _HSFO180_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO380_ME", _HSFO380_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO180_ME", _LSFO180_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO380_ME", _LSFO380_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDO_ME", _MDO_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDOCB_ME", _MDOCB_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MGO_ME", _MGO_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS080_ME", _LS080_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS700_ME", _LS700_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05080_ME", _LS05080_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05700_ME", _LS05700_ME)


                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO180_AE", _HSFO180_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO380_AE", _HSFO380_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO180_AE", _LSFO180_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO380_AE", _LSFO380_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDO_AE", _MDO_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDOCB_AE", _MDOCB_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MGO_AE", _MGO_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS080_AE", _LS080_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS700_AE", _LS700_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05080_AE", _LS05080_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05700_AE", _LS05700_AE)


                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO180_OT", _HSFO180_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO380_OT", _HSFO380_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO180_OT", _LSFO180_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO380_OT", _LSFO380_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDO_OT", _MDO_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDOCB_OT", _MDOCB_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MGO_OT", _MGO_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS080_OT", _LS080_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS700_OT", _LS700_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05080_OT", _LS05080_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05700_OT", _LS05700_OT)

                    ' All oil parameters are added, including those that VALUES places after
                    ' OLGREASE3.
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLENGCYL", _OLENGCYL)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLENGCYLLSFO", _OLENGCYLLSFO)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLENGSYS", _OLENGSYS)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLENGSYSAUX", _OLENGSYSAUX)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLOTHERS", _OLOTHERS)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML068", _OLGEARML068)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML100", _OLGEARML100)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML150", _OLGEARML150)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML220", _OLGEARML220)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML320", _OLGEARML320)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML460", _OLGEARML460)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML680", _OLGEARML680)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML1000", _OLGEARML1000)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARSC220", _OLGEARSC220)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARSC320", _OLGEARSC320)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLSTTUBBIO220", _OLSTTUBBIO220)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLSTTUBBIO100", _OLSTTUBBIO100)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLSTTUBBIO068", _OLSTTUBBIO068)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLBOWTHBIO046", _OLBOWTHBIO046)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLTURBML1", _OLTURBML1)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLTURBML2", _OLTURBML2)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLTURBSC1", _OLTURBSC1)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLHYDRML015", _OLHYDRML015)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLHYDRML032", _OLHYDRML032)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLHYDRML046", _OLHYDRML046)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLHYDRML068", _OLHYDRML068)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLHYDRML100", _OLHYDRML100)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLCOMPML1", _OLCOMPML1)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLCOMPML2", _OLCOMPML2)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLCOMPSC1", _OLCOMPSC1)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLCOMPSC2", _OLCOMPSC2)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLREFRML1", _OLREFRML1)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLREFRML2", _OLREFRML2)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLREFRSC1", _OLREFRSC1)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLREFRSC2", _OLREFRSC2)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLTHERMA", _OLTHERMA)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGREASE1", _OLGREASE1)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGREASE2", _OLGREASE2)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGREASE3", _OLGREASE3)

                    ' The connection is closed before logging. The logger is given the connection
                    ' string and works on its own.
                    Dim r As Integer = VSQLInsertCommand.ExecuteNonQuery
                    ' The count is kept before closing and is the value returned when logging
                    ' succeeds.
                    VConnection.Close()
                    ' The new line is always logged, even when the call comes from an import.
                    ' IsFromExport is passed on for the logger to decide. UpdateEdit instead skips
                    ' logging for imported edits.
                    Dim ExportLogger = New clsExportLogger("_clsExERDetailItem", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    ' The logger receives the table key "_clsExERDetailItem", the stamp, the
                    ' change code, the application's DBSystem value and this connection string,
                    ' with SyncFileName and the empty strings passed as given.
                    ExportLogger.UpdateNewEntry(IsFromExport)

                    ' If the logger throws after the insert, the Catch makes the function return 0
                    ' even though the row was written.
                    Return r
                Else
                    ' A matching row means no insert: nothing is written or logged and the stored
                    ' row keeps its values.
                    VSQLDataReader.Close()
                    VConnection.Close()
                    Return -1
                End If
            Catch ex As Exception
                VConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Writes only the two draft figures of an existing row. It does no export logging, so this
    ''' change is not queued for synchronisation. Returns the rows affected, -2 if the stamp is not
    ''' found, or -4 without a connection string.
    ''' </summary>
    Public Function UpdateEditDrafts() As Integer
        ' The UPDATE text is prepared first but used only once the row is found, by copying it
        ' into Sqlstring2.
        Dim Sqlstring As String = "UPDATE ERDetailItems SET ERD_DraftAFT=@ERD_DraftAFT, ERD_DraftFWD=@ERD_DraftFWD WHERE ERD_ItemStamp=@ERD_ItemStamp"
        ' Unlike UpdateEdit, this does not test _IsPartlyLoaded.
        If ConnectionString <> "" Then
            Dim VConnection As New SqlConnection(ConnectionString)
            Dim Sqlstring2 As String = "SELECT * FROM ERDetailItems WHERE ERD_ItemStamp=@ERD_ItemStamp"
            Dim VSQLCommand As New SqlCommand(Sqlstring2, VConnection)
            VSQLCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)
            Try
                VConnection.Open()
                Dim VSQLDataReader As SqlDataReader
                VSQLDataReader = VSQLCommand.ExecuteReader
                ' SELECT * is used only to test that the row exists. The reader is closed before
                ' the update runs on the same connection.
                If VSQLDataReader.Read = True Then
                    VSQLDataReader.Close()

                    Sqlstring2 = Sqlstring
                    ' The command named VSQLInsertCommand runs the UPDATE held in Sqlstring2.
                    Dim VSQLInsertCommand As New SqlClient.SqlCommand(Sqlstring2, VConnection)

                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)
                    ' Only the stamp and the two drafts are bound; every other column keeps its
                    ' stored value.
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DraftAFT", _DraftAFT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DraftFWD", _DraftFWD)

                    ' The count returned is the number of rows the UPDATE touched.
                    Dim r As Integer = VSQLInsertCommand.ExecuteNonQuery
                    VConnection.Close()
                    Return r
                Else
                    VSQLDataReader.Close()
                    VConnection.Close()
                    ' -2 for a missing row matches UpdateEdit; the delete pair use -3 for the same
                    ' case.
                    Return -2
                End If
            Catch ex As Exception
                ' The function then ends without a Return, so the caller gets 0, the Integer
                ' default, as in the other save methods.
                VConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Rewrites every figure of an existing row from this object. Returns the rows affected, -2 if
    ''' the stamp is not found, or -4 without a connection string or after a failed load. After an
    ''' exception it shows the message and returns 0.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' VB's And evaluates both sides, unlike AndAlso; both sides are plain field reads, so the
        ' result is the same.
        If _ConnectionString <> "" And Not _IsPartlyLoaded Then
            Dim VConnection As New SqlConnection(_ConnectionString)
            Dim Sqlstring As String = "SELECT ERD_ItemStamp FROM ERDetailItems WHERE ERD_ItemStamp=@ERD_ItemStamp"
            Dim VSQLCommand As New SqlCommand(Sqlstring, VConnection)

            VSQLCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)

            Try
                VConnection.Open()
                Dim VSQLDataReader As SqlDataReader
                VSQLDataReader = VSQLCommand.ExecuteReader
                If VSQLDataReader.Read = True Then
                    VSQLDataReader.Close()

                    ' ERD_IsDeleted is not in this SET list. Editing never changes the deleted
                    ' flag; only UpdateDelete and UpdateUnDelete do. ERD_ItemStamp is set to the
                    ' same value it is matched on.
                    Sqlstring = "UPDATE ERDetailItems SET ERD_ItemStamp=@ERD_ItemStamp, ERD_DRNumber=@ERD_DRNumber, ERD_DRItemCount=@ERD_DRItemCount, ERD_DRItemNumber=@ERD_DRItemNumber, ERD_HireStatus=@ERD_HireStatus, ERD_DRItemDate=@ERD_DRItemDate, ERD_DRItemType=@ERD_DRItemType, ERD_TotalDuration=@ERD_TotalDuration, ERD_TotalRunHoursME=@ERD_TotalRunHoursME, ERD_TotalRunHoursAE=@ERD_TotalRunHoursAE, ERD_TotalDistance=@ERD_TotalDistance, ERD_WeatherWind=@ERD_WeatherWind, ERD_WeatherWindForce=@ERD_WeatherWindForce, ERD_WeatherHullDirection=@ERD_WeatherHullDirection, ERD_WeatherSeaState=@ERD_WeatherSeaState, ERD_WeatherFactor=@ERD_WeatherFactor, ERD_DraftFWD=@ERD_DraftFWD, ERD_DraftAFT=@ERD_DraftAFT, ERD_CPPTechnicalDistance=@ERD_CPPTechnicalDistance, ERD_CPPRevolutions=@ERD_CPPRevolutions, ERD_CPPFuelIndex=@ERD_CPPFuelIndex, ERD_CPPSlip=@ERD_CPPSlip, ERD_ME1RunHours=@ERD_ME1RunHours, ERD_ME1Revolutions=@ERD_ME1Revolutions, ERD_ME1FuelIndex=@ERD_ME1FuelIndex, ERD_ME1Slip=@ERD_ME1Slip, ERD_ME2RunHours=@ERD_ME2RunHours, ERD_ME2Revolutions=@ERD_ME2Revolutions, ERD_ME2FuelIndex=@ERD_ME2FuelIndex, ERD_ME2Slip=@ERD_ME2Slip, ERD_ME3RunHours=@ERD_ME3RunHours, ERD_ME3Revolutions=@ERD_ME3Revolutions, ERD_ME3FuelIndex=@ERD_ME3FuelIndex, ERD_ME3Slip=@ERD_ME3Slip, ERD_ME4RunHours=@ERD_ME4RunHours, ERD_ME4Revolutions=@ERD_ME4Revolutions, ERD_ME4FuelIndex=@ERD_ME4FuelIndex, ERD_ME4Slip=@ERD_ME4Slip, ERD_SGRunHours=@ERD_SGRunHours, ERD_SGPowerConsumed=@ERD_SGPowerConsumed, ERD_AE1RunHours=@ERD_AE1RunHours, ERD_AE1PowerConsumed=@ERD_AE1PowerConsumed, ERD_AE2RunHours=@ERD_AE2RunHours, ERD_AE2PowerConsumed=@ERD_AE2PowerConsumed, ERD_AE3RunHours=@ERD_AE3RunHours, ERD_AE3PowerConsumed=@ERD_AE3PowerConsumed, ERD_AE4RunHours=@ERD_AE4RunHours, ERD_AE4PowerConsumed=@ERD_AE4PowerConsumed"
                    ' Every column is named in its own assignment, so, unlike the INSERT, the
                    ' order of the SET list does not matter.
                    Sqlstring &= ", ERD_HSFO180=@ERD_HSFO180, ERD_HSFO380=@ERD_HSFO380, ERD_LSFO180=@ERD_LSFO180, ERD_LSFO380=@ERD_LSFO380, ERD_MDO=@ERD_MDO, ERD_MDOCB=@ERD_MDOCB, ERD_MGO=@ERD_MGO, ERD_LS080=@ERD_LS080, ERD_LS700=@ERD_LS700, ERD_LS05080=@ERD_LS05080, ERD_LS05700=@ERD_LS05700, ERD_HSFO180_ME=@ERD_HSFO180_ME, ERD_HSFO380_ME=@ERD_HSFO380_ME, ERD_LSFO180_ME=@ERD_LSFO180_ME, ERD_LSFO380_ME=@ERD_LSFO380_ME, ERD_MDO_ME=@ERD_MDO_ME, ERD_MDOCB_ME=@ERD_MDOCB_ME, ERD_MGO_ME=@ERD_MGO_ME, ERD_LS080_ME=@ERD_LS080_ME, ERD_LS700_ME=@ERD_LS700_ME, ERD_LS05080_ME=@ERD_LS05080_ME, ERD_LS05700_ME=@ERD_LS05700_ME, ERD_HSFO180_AE=@ERD_HSFO180_AE, ERD_HSFO380_AE=@ERD_HSFO380_AE, ERD_LSFO180_AE=@ERD_LSFO180_AE, ERD_LSFO380_AE=@ERD_LSFO380_AE, ERD_MDO_AE=@ERD_MDO_AE, ERD_MDOCB_AE=@ERD_MDOCB_AE, ERD_MGO_AE=@ERD_MGO_AE, ERD_LS080_AE=@ERD_LS080_AE, ERD_LS700_AE=@ERD_LS700_AE, ERD_LS05080_AE=@ERD_LS05080_AE, ERD_LS05700_AE=@ERD_LS05700_AE, ERD_HSFO180_OT=@ERD_HSFO180_OT, ERD_HSFO380_OT=@ERD_HSFO380_OT, ERD_LSFO180_OT=@ERD_LSFO180_OT, ERD_LSFO380_OT=@ERD_LSFO380_OT, ERD_MDO_OT=@ERD_MDO_OT, ERD_MDOCB_OT=@ERD_MDOCB_OT, ERD_MGO_OT=@ERD_MGO_OT, ERD_LS080_OT=@ERD_LS080_OT, ERD_LS700_OT=@ERD_LS700_OT, ERD_LS05080_OT=@ERD_LS05080_OT, ERD_LS05700_OT=@ERD_LS05700_OT"
                    ' The stamp parameter serves both the SET assignment and the WHERE clause at
                    ' the end of this piece.
                    Sqlstring &= ", ERD_OLENGCYL=@ERD_OLENGCYL, ERD_OLENGCYLLSFO=@ERD_OLENGCYLLSFO, ERD_OLENGSYS=@ERD_OLENGSYS, ERD_OLENGSYSAUX=@ERD_OLENGSYSAUX, ERD_OLOTHERS=@ERD_OLOTHERS, ERD_OLGEARML100=@ERD_OLGEARML100, ERD_OLGEARML150=@ERD_OLGEARML150, ERD_OLGEARML220=@ERD_OLGEARML220, ERD_OLGEARML320=@ERD_OLGEARML320, ERD_OLGEARML460=@ERD_OLGEARML460, ERD_OLGEARSC220=@ERD_OLGEARSC220, ERD_OLGEARSC320=@ERD_OLGEARSC320, ERD_OLSTTUBBIO220=@ERD_OLSTTUBBIO220, ERD_OLTURBML1=@ERD_OLTURBML1, ERD_OLTURBML2=@ERD_OLTURBML2, ERD_OLTURBSC1=@ERD_OLTURBSC1, ERD_OLHYDRML015=@ERD_OLHYDRML015, ERD_OLHYDRML032=@ERD_OLHYDRML032, ERD_OLHYDRML046=@ERD_OLHYDRML046, ERD_OLHYDRML068=@ERD_OLHYDRML068, ERD_OLHYDRML100=@ERD_OLHYDRML100, ERD_OLCOMPML1=@ERD_OLCOMPML1, ERD_OLCOMPML2=@ERD_OLCOMPML2, ERD_OLCOMPSC1=@ERD_OLCOMPSC1, ERD_OLCOMPSC2=@ERD_OLCOMPSC2, ERD_OLREFRML1=@ERD_OLREFRML1, ERD_OLREFRML2=@ERD_OLREFRML2, ERD_OLREFRSC1=@ERD_OLREFRSC1, ERD_OLREFRSC2=@ERD_OLREFRSC2, ERD_OLTHERMA=@ERD_OLTHERMA, ERD_OLGREASE1=@ERD_OLGREASE1, ERD_OLGREASE2=@ERD_OLGREASE2, ERD_OLGREASE3=@ERD_OLGREASE3, ERD_OLSTTUBBIO100=@ERD_OLSTTUBBIO100, ERD_OLSTTUBBIO068=@ERD_OLSTTUBBIO068, ERD_OLGEARML068=@ERD_OLGEARML068, ERD_OLBOWTHBIO046=@ERD_OLBOWTHBIO046, ERD_OLGEARML680=@ERD_OLGEARML680, ERD_OLGEARML1000=@ERD_OLGEARML1000 WHERE ERD_ItemStamp=@ERD_ItemStamp"

                    Dim VSQLInsertCommand As New SqlClient.SqlCommand(Sqlstring, VConnection)

                    ' No @ERD_IsDeleted parameter is added, matching its absence from the SET
                    ' list.
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DRNumber", _DRNumber)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DRItemCount", _DRItemCount)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DRItemNumber", _DRItemNumber)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HireStatus", _HireStatus)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DRItemDate", _DRItemDate)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DRItemType", _DRItemType)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_TotalDuration", _TotalDuration)

                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_TotalRunHoursME", _TotalRunHoursME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_TotalRunHoursAE", _TotalRunHoursAE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_TotalDistance", _TotalDistance)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_WeatherWind", _WeatherWind)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_WeatherWindForce", _WeatherWindForce)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_WeatherHullDirection", _WeatherHullDirection)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_WeatherSeaState", _WeatherSeaState)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_WeatherFactor", _WeatherFactor)

                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DraftFWD", _DraftFWD)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_DraftAFT", _DraftAFT)

                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_CPPTechnicalDistance", _CPPTechnicalDistance)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_CPPRevolutions", _CPPRevolutions)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_CPPFuelIndex", _CPPFuelIndex)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_CPPSlip", _CPPSlip)

                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME1RunHours", _ME1RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME1Revolutions", _ME1Revolutions)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME1FuelIndex", _ME1FuelIndex)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME1Slip", _ME1Slip)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME2RunHours", _ME2RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME2Revolutions", _ME2Revolutions)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME2FuelIndex", _ME2FuelIndex)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME2Slip", _ME2Slip)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME3RunHours", _ME3RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME3Revolutions", _ME3Revolutions)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME3FuelIndex", _ME3FuelIndex)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME3Slip", _ME3Slip)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME4RunHours", _ME4RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME4Revolutions", _ME4Revolutions)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME4FuelIndex", _ME4FuelIndex)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ME4Slip", _ME4Slip)


                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_SGRunHours", _SGRunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_SGPowerConsumed", _SGPowerConsumed)

                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE1RunHours", _AE1RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE1PowerConsumed", _AE1PowerConsumed)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE2RunHours", _AE2RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE2PowerConsumed", _AE2PowerConsumed)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE3RunHours", _AE3RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE3PowerConsumed", _AE3PowerConsumed)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE4RunHours", _AE4RunHours)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_AE4PowerConsumed", _AE4PowerConsumed)


                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO180", _HSFO180)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO380", _HSFO380)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO180", _LSFO180)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO380", _LSFO380)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDO", _MDO)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDOCB", _MDOCB)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MGO", _MGO)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS080", _LS080)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS700", _LS700)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05080", _LS05080)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05700", _LS05700)


                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO180_ME", _HSFO180_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO380_ME", _HSFO380_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO180_ME", _LSFO180_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO380_ME", _LSFO380_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDO_ME", _MDO_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDOCB_ME", _MDOCB_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MGO_ME", _MGO_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS080_ME", _LS080_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS700_ME", _LS700_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05080_ME", _LS05080_ME)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05700_ME", _LS05700_ME)


                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO180_AE", _HSFO180_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO380_AE", _HSFO380_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO180_AE", _LSFO180_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO380_AE", _LSFO380_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDO_AE", _MDO_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDOCB_AE", _MDOCB_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MGO_AE", _MGO_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS080_AE", _LS080_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS700_AE", _LS700_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05080_AE", _LS05080_AE)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05700_AE", _LS05700_AE)


                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO180_OT", _HSFO180_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_HSFO380_OT", _HSFO380_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO180_OT", _LSFO180_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LSFO380_OT", _LSFO380_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDO_OT", _MDO_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MDOCB_OT", _MDOCB_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_MGO_OT", _MGO_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS080_OT", _LS080_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS700_OT", _LS700_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05080_OT", _LS05080_OT)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_LS05700_OT", _LS05700_OT)

                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLENGCYL", _OLENGCYL)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLENGCYLLSFO", _OLENGCYLLSFO)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLENGSYS", _OLENGSYS)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLENGSYSAUX", _OLENGSYSAUX)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLOTHERS", _OLOTHERS)
                    ' Oil parameters are added in property order, which differs from the SET
                    ' order; binding by name lines them up.
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML068", _OLGEARML068)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML100", _OLGEARML100)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML150", _OLGEARML150)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML220", _OLGEARML220)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML320", _OLGEARML320)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML460", _OLGEARML460)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML680", _OLGEARML680)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARML1000", _OLGEARML1000)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARSC220", _OLGEARSC220)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGEARSC320", _OLGEARSC320)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLSTTUBBIO220", _OLSTTUBBIO220)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLSTTUBBIO100", _OLSTTUBBIO100)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLSTTUBBIO068", _OLSTTUBBIO068)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLBOWTHBIO046", _OLBOWTHBIO046)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLTURBML1", _OLTURBML1)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLTURBML2", _OLTURBML2)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLTURBSC1", _OLTURBSC1)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLHYDRML015", _OLHYDRML015)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLHYDRML032", _OLHYDRML032)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLHYDRML046", _OLHYDRML046)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLHYDRML068", _OLHYDRML068)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLHYDRML100", _OLHYDRML100)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLCOMPML1", _OLCOMPML1)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLCOMPML2", _OLCOMPML2)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLCOMPSC1", _OLCOMPSC1)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLCOMPSC2", _OLCOMPSC2)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLREFRML1", _OLREFRML1)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLREFRML2", _OLREFRML2)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLREFRSC1", _OLREFRSC1)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLREFRSC2", _OLREFRSC2)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLTHERMA", _OLTHERMA)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGREASE1", _OLGREASE1)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGREASE2", _OLGREASE2)
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_OLGREASE3", _OLGREASE3)

                    Dim r As Integer = VSQLInsertCommand.ExecuteNonQuery
                    ' The connection is closed before any logging, as in UpdateNew.
                    VConnection.Close()
                    ' Edits that arrive through an import are not logged again, so they are not
                    ' re-queued for synchronisation. Local edits are logged with code "E".
                    If IsFromExport = False Then
                        ' This branch runs only when IsFromExport is False, so the logger's
                        ' UpdateNewEntry always receives False from UpdateEdit.
                        Dim ExportLogger = New clsExportLogger("_clsExERDetailItem", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                        ExportLogger.UpdateNewEntry(IsFromExport)
                    End If
                    Return r
                Else
                    VSQLDataReader.Close()
                    VConnection.Close()
                    Return -2
                End If
            Catch ex As Exception
                VConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' -4 covers both an empty connection string and a partly loaded object; the code alone
            ' does not tell the caller which.
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Marks the row deleted by setting its flag instead of removing it, so UpdateUnDelete can
    ''' restore it. The change is logged with code "D". Returns the rows affected, -3 if the stamp
    ''' is not found, or -4 without a connection string.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' Unlike UpdateEdit, this does not test _IsPartlyLoaded, so a partly loaded object can
        ' still be flagged deleted.
        If _ConnectionString <> "" Then
            Dim VConnection As New SqlConnection(_ConnectionString)
            Dim Sqlstring As String = "SELECT ERD_ItemStamp FROM ERDetailItems WHERE ERD_ItemStamp=@ERD_ItemStamp"
            Dim VSQLCommand As New SqlCommand(Sqlstring, VConnection)

            VSQLCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)

            Try
                VConnection.Open()
                Dim VSQLDataReader As SqlDataReader
                VSQLDataReader = VSQLCommand.ExecuteReader
                If VSQLDataReader.Read = True Then
                    VSQLDataReader.Close()

                    ' Only ERD_IsDeleted changes; every other stored figure stays as it is,
                    ' whatever this object holds.
                    Sqlstring = "UPDATE ERDetailItems SET ERD_IsDeleted=@ERD_IsDeleted WHERE ERD_ItemStamp=@ERD_ItemStamp"
                    Dim VSQLInsertCommand As New SqlClient.SqlCommand(Sqlstring, VConnection)

                    ' The in-memory flag is set before the update runs. If the update throws, the
                    ' object still reads as deleted while the row does not.
                    _IsDeleted = True

                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)
                    ' The parameter takes the flag just set, True.
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_IsDeleted", _IsDeleted)


                    ' A row already flagged deleted is still counted, since the flag is written
                    ' again.
                    Dim r As Integer = VSQLInsertCommand.ExecuteNonQuery
                    VConnection.Close()
                    ' Unlike UpdateEdit, this logs even when IsFromExport is True, and passes the
                    ' flag on to the logger.
                    Dim ExportLogger = New clsExportLogger("_clsExERDetailItem", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    ' Logging runs after the connection is closed, with the same arguments
                    ' UpdateNew passes except the code "D".
                    ExportLogger.UpdateNewEntry(IsFromExport)

                    Return r
                Else
                    VSQLDataReader.Close()
                    VConnection.Close()
                    ' On a missing row the in-memory flag is untouched, because it is set only
                    ' after the row is found.
                    Return -3
                End If
            Catch ex As Exception
                ' As in UpdateEditDrafts, the function ends without a Return here and gives 0.
                VConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Clears the deleted flag of an existing row and logs the change with code "U". The return
    ''' codes match UpdateDelete: the rows affected, -3 if not found, or -4 without a connection
    ''' string.
    ''' </summary>
    Public Function UpdateUnDelete(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim VConnection As New SqlConnection(_ConnectionString)
            Dim Sqlstring As String = "SELECT ERD_ItemStamp FROM ERDetailItems WHERE ERD_ItemStamp=@ERD_ItemStamp"
            Dim VSQLCommand As New SqlCommand(Sqlstring, VConnection)

            VSQLCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)

            Try
                VConnection.Open()
                Dim VSQLDataReader As SqlDataReader
                VSQLDataReader = VSQLCommand.ExecuteReader
                If VSQLDataReader.Read = True Then
                    VSQLDataReader.Close()

                    Sqlstring = "UPDATE ERDetailItems SET ERD_IsDeleted=@ERD_IsDeleted WHERE ERD_ItemStamp=@ERD_ItemStamp"
                    Dim VSQLInsertCommand As New SqlClient.SqlCommand(Sqlstring, VConnection)

                    ' As in UpdateDelete, the in-memory flag changes before the write and is not
                    ' put back if the write fails.
                    _IsDeleted = False

                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)
                    ' The parameter takes False, the value just set.
                    VSQLInsertCommand.Parameters.AddWithValue("@ERD_IsDeleted", _IsDeleted)


                    ' A row that was not deleted is still counted, since the flag is written
                    ' again.
                    Dim r As Integer = VSQLInsertCommand.ExecuteNonQuery
                    VConnection.Close()

                    ' Logged whether or not the call comes from an import. IsFromExport is passed
                    ' on to the logger.
                    Dim ExportLogger = New clsExportLogger("_clsExERDetailItem", _ItemStamp, "U", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    ExportLogger.UpdateNewEntry(IsFromExport)

                    Return r
                Else
                    VSQLDataReader.Close()
                    VConnection.Close()
                    ' -3 when no row has the stamp; _IsDeleted keeps whatever value it had.
                    Return -3
                End If
            Catch ex As Exception
                ' The function ends without a Return after the message box and gives 0.
                VConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function


End Class
