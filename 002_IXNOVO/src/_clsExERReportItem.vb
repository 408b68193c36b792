' Keeps one ERReportItems row in typed private fields behind plain get/set properties, and moves
' it to and from SQL Server with SqlClient. The three-argument constructor reads the row by key
' with SELECT * and copies each column by name. Callers then set properties and call an Update
' method with a sync file name. Each Update method opens its own connection and checks by key
' whether the row exists. It then runs an INSERT, a full UPDATE or a flag-only UPDATE and returns
' a code. _ItemStamp and _ConnectionString are the state every method reads, so a new item goes
' through UpdateNew once and through UpdateEdit after that.
Imports DevExpress.XtraEditors

''' <summary>
''' One daily engine-room report row of the ERReportItems table, keyed by ERR_ItemStamp. It is
''' loaded by the second constructor and written by UpdateNew, UpdateEdit, UpdateDelete and
''' UpdateUnDelete. Each of those write methods records its outcome through ExportLogger. Database
''' errors are shown in a message box and are not rethrown, so callers see them only through return
''' values and the export log.
''' </summary>
Public Class _clsExERReportItem
    Implements IDisposable
    ''' <summary>
    ''' Key of the export-log entry this item reports to. Both constructors pass it to
    ''' clsExportLogger, and ExportLogger is never rebuilt afterwards.
    ''' </summary>
    Private _ExportLoggerItemStamp As String
    ''' <summary>
    ''' Row key. Every SELECT, INSERT and UPDATE in this class matches on this value. New items get
    ''' a GUID string from System.Guid.NewGuid.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' Soft-delete flag. Only UpdateNew, UpdateDelete and UpdateUnDelete write it to the table. The
    ''' SET list in UpdateEdit has no ERR_IsDeleted, so an edit leaves the stored flag unchanged.
    ''' </summary>
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' Written by UpdateNew and UpdateEdit. No method here sets it to True; it only changes through
    ''' the property or a load.
    ''' </summary>
    Private _IsCompleted As Boolean
    ''' <summary>
    ''' Mapped to ERR_DRNumber and bound as INSERT value 4. Nothing in this class checks its format
    ''' or uniqueness. Rows are found only by ERR_ItemStamp, so two items can carry the same report
    ''' number and both save.
    ''' </summary>
    Private _DRNumber As String
    ''' <summary>
    ''' Free text mapped to ERR_OwnerVoyageNumber, INSERT value 5. It is copied through ToString on
    ''' load and sent back as a string parameter by both the INSERT and the full UPDATE. No code
    ''' relates it to the charterer number below.
    ''' </summary>
    Private _OwnerVoyageNumber As String
    ''' <summary>
    ''' Mapped to ERR_ChartererVoyageNumber, INSERT value 6. It is independent of the owner voyage
    ''' number, and either may stay empty, since "" is the default and no method here requires a
    ''' value.
    ''' </summary>
    Private _ChartererVoyageNumber As String
    ''' <summary>
    ''' Mapped to ERR_HireStatus, INSERT value 7. No fixed set of values is enforced here. Whatever
    ''' string a caller stores is written back unchanged, and a null column loads as "".
    ''' </summary>
    Private _HireStatus As String
    ''' <summary>
    ''' Defaults to Date.Today (local date, time 00:00) for new items and when ERR_DRDate is null. A
    ''' loaded item with no stored date therefore reads as the day the object was built.
    ''' </summary>
    Private _DRDate As Date
    ''' <summary>
    ''' Mapped to ERR_DRTypes, INSERT value 9, right after the date. It is one string column. No
    ''' code in this class splits, parses or validates it, so any internal format is left to the
    ''' callers that fill it.
    ''' </summary>
    Private _DRTypes As String

    ''' <summary>
    ''' These hours and distances are Single. AddWithValue infers SqlDbType.Real from Single, so
    ''' changing a field to Double changes the parameter type sent to the server.
    ''' </summary>
    Private _TotalHoursSea As Single
    ''' <summary>
    ''' Each of the sea, manoeuvring, anchor and port totals has an ME partner, and the pairs sit
    ''' side by side at INSERT values 10 to 17. They are separate columns. Nothing here sums them or
    ''' checks that a partner stays at or below its total.
    ''' </summary>
    Private _TotalHoursSeaME As Single
    Private _TotalHoursManouvering As Single
    Private _TotalHoursManouveringME As Single
    Private _TotalHoursAnchor As Single
    Private _TotalHoursAnchorME As Single
    Private _TotalHoursPort As Single
    Private _TotalHoursPortME As Single

    ''' <summary>
    ''' Distances cover the same four modes as the hour totals but have no ME partner, so they take
    ''' only four INSERT values, 18 to 21, against eight for the hours.
    ''' </summary>
    Private _TotalDistanceSea As Single
    Private _TotalDistanceManouvering As Single
    Private _TotalDistanceAnchor As Single
    Private _TotalDistancePort As Single

    ''' <summary>
    ''' These are Double, but the load path converts them through CSng first, so a loaded value has
    ''' only Single precision even though it is written back as a Double.
    ''' </summary>
    Private _CPPTechnicalDistance As Double
    ''' <summary>
    ''' Revolutions, fuel index and slip are INSERT values 23 to 25, with run hours at sea at 26. A
    ''' value set through a property keeps full Double precision until the object is reloaded
    ''' through the three-argument constructor.
    ''' </summary>
    Private _CPPRevolutions As Double
    Private _CPPFuelIndex As Double
    Private _CPPSlip As Double
    Private _CPPRunHoursSea As Double

    ''' <summary>
    ''' RunHours here is Single, while Revolutions, FuelIndex and Slip are Double. The three Double
    ''' fields are loaded through CSng, the same as the CPP group.
    ''' </summary>
    Private _ME1RunHours As Single
    ''' <summary>
    ''' ME1 keeps the mixed typing of its group: a Single for run hours, then three Doubles.
    ''' AddWithValue therefore sends one real and three float parameters per engine, at INSERT
    ''' values 27 to 30 for ME1.
    ''' </summary>
    Private _ME1Revolutions As Double
    Private _ME1FuelIndex As Double
    Private _ME1Slip As Double

    ''' <summary>
    ''' ME2, ME3 and ME4 repeat the ME1 layout field for field, taking INSERT values 31 to 34, 35 to
    ''' 38 and 39 to 42. Each engine has its own four columns in the load, the INSERT and the UPDATE
    ''' SET list.
    ''' </summary>
    Private _ME2RunHours As Single
    Private _ME2Revolutions As Double
    Private _ME2FuelIndex As Double
    Private _ME2Slip As Double

    Private _ME3RunHours As Single
    Private _ME3Revolutions As Double
    Private _ME3FuelIndex As Double
    Private _ME3Slip As Double

    Private _ME4RunHours As Single
    Private _ME4Revolutions As Double
    Private _ME4FuelIndex As Double
    Private _ME4Slip As Double

    ''' <summary>
    ''' SG has one run-hours value and one power value, INSERT values 43 and 44. Both are Single,
    ''' both load by implicit conversion rather than CSng, and a null column maps to 0.
    ''' </summary>
    Private _SGRunHours As Single
    Private _SGPowerConsumed As Single

    ''' <summary>
    ''' AE1 to AE4 each pair a run-hours value with a power value, at INSERT values 45 to 52 in
    ''' pairs. The four are independent fields, and no total across them is kept or checked in this
    ''' class.
    ''' </summary>
    Private _AE1RunHours As Single
    Private _AE1PowerConsumed As Single

    Private _AE2RunHours As Single
    Private _AE2PowerConsumed As Single

    Private _AE3RunHours As Single
    Private _AE3PowerConsumed As Single

    Private _AE4RunHours As Single
    Private _AE4PowerConsumed As Single

    ''' <summary>
    ''' The two text weather fields default to "-" rather than "", both in every constructor branch
    ''' and when the column is null. The numeric weather fields default to 0.
    ''' </summary>
    Private _WeatherWind As String
    ''' <summary>
    ''' Numeric, unlike the wind text above it, and INSERT value 54. Its default and its null
    ''' mapping are both 0, while the text fields in this group fall back to "-".
    ''' </summary>
    Private _WeatherWindForce As Single
    ''' <summary>
    ''' Text like WeatherWind and also defaulted to "-", at INSERT value 55. The property setter
    ''' accepts any string, including "", and that value is stored as given.
    ''' </summary>
    Private _WeatherHullDirection As String
    ''' <summary>
    ''' A Single at INSERT value 56, so a whole-number reading round-trips exactly. For example, 4
    ''' is sent as 4 and reloaded as 4, while a fractional value such as 3.5 is kept as is because
    ''' nothing rounds it.
    ''' </summary>
    Private _WeatherSeaState As Single
    ''' <summary>
    ''' INSERT value 57, the last value in the first half of the INSERT string. It is stored as
    ''' entered. No code here derives it from wind force or sea state.
    ''' </summary>
    Private _WeatherFactor As Single

    ''' <summary>
    ''' Every consumption field below defaults to 0 and maps a null column to 0. After a load, a
    ''' missing value cannot be told apart from a reported zero.
    ''' </summary>
    Private _HSFO180 As Single
    ''' <summary>
    ''' A plain Single like HSFO180. The four fuel oil grades take INSERT values 58 to 61 in
    ''' declaration order, at the start of the second half of the INSERT string.
    ''' </summary>
    Private _HSFO380 As Single
    Private _LSFO180 As Single
    Private _LSFO380 As Single

    ''' <summary>
    ''' The three diesel and gas oil figures take INSERT values 62 to 64. They are independent of
    ''' the fuel oil grades above, and no method here adds any of them up.
    ''' </summary>
    Private _MDO As Single
    Private _MDOCB As Single
    Private _MGO As Single

    ''' <summary>
    ''' LS080 is INSERT value 65, with the other fuels. LS700, LS05080 and LS05700 are values 105 to
    ''' 107, the last three of the list, even though all four are declared together.
    ''' </summary>
    Private _LS080 As Single
    Private _LS700 As Single
    Private _LS05080 As Single
    Private _LS05700 As Single

    ''' <summary>
    ''' The declaration order of these fields is not the INSERT placeholder order. See the VALUES
    ''' list in UpdateNew before adding or moving a column.
    ''' </summary>
    Private _OLENGCYL As Single
    ''' <summary>
    ''' A separate column from OLENGCYL. Both are bound by name, so swapping their AddWithValue
    ''' calls changes nothing. Swapping their placeholders in the INSERT string, however, would swap
    ''' the values the table receives.
    ''' </summary>
    Private _OLENGCYLLSFO As Single
    ''' <summary>
    ''' The engine oil fields take INSERT values 66 to 69 in declaration order, so this stretch of
    ''' fields and placeholders lines up directly.
    ''' </summary>
    Private _OLENGSYS As Single
    Private _OLENGSYSAUX As Single

    ''' <summary>
    ''' A single value at INSERT value 70, with no sub-fields. It takes part in every read and write
    ''' the same way as the named oils around it.
    ''' </summary>
    Private _OLOTHERS As Single

    ''' <summary>
    ''' Of the ten gear fields, OLGEARML068, OLGEARML680 and OLGEARML1000 are bound at INSERT values
    ''' 101, 103 and 104, after OLGREASE3. The other seven keep their place at values 71 to 77.
    ''' </summary>
    Private _OLGEARML068 As Single
    Private _OLGEARML100 As Single
    Private _OLGEARML150 As Single
    Private _OLGEARML220 As Single
    Private _OLGEARML320 As Single
    Private _OLGEARML460 As Single
    Private _OLGEARML680 As Single
    Private _OLGEARML1000 As Single
    Private _OLGEARSC220 As Single
    Private _OLGEARSC320 As Single

    ''' <summary>
    ''' Only OLSTTUBBIO220 sits in the main run of the INSERT list, at value 78. OLSTTUBBIO100 and
    ''' OLSTTUBBIO068 come after OLGREASE3, at values 99 and 100.
    ''' </summary>
    Private _OLSTTUBBIO220 As Single
    Private _OLSTTUBBIO100 As Single
    Private _OLSTTUBBIO068 As Single

    ''' <summary>
    ''' Bound at INSERT value 102, between OLGEARML068 and OLGEARML680, far from the place it is
    ''' declared.
    ''' </summary>
    Private _OLBOWTHBIO046 As Single

    ''' <summary>
    ''' From OLTURBML1 to OLGREASE3, the INSERT placeholders follow the declaration order one to
    ''' one, taking values 79 to 98 of the 107.
    ''' </summary>
    Private _OLTURBML1 As Single
    Private _OLTURBML2 As Single
    Private _OLTURBSC1 As Single
    ''' <summary>
    ''' The five OLHYDRML fields take INSERT values 82 to 86, in the same order as declared here.
    ''' </summary>
    Private _OLHYDRML015 As Single
    Private _OLHYDRML032 As Single
    Private _OLHYDRML046 As Single
    Private _OLHYDRML068 As Single
    Private _OLHYDRML100 As Single
    ''' <summary>
    ''' The OLCOMP fields take INSERT values 87 to 90 and the OLREFR fields 91 to 94, both groups in
    ''' declaration order.
    ''' </summary>
    Private _OLCOMPML1 As Single
    Private _OLCOMPML2 As Single
    Private _OLCOMPSC1 As Single
    Private _OLCOMPSC2 As Single
    Private _OLREFRML1 As Single
    Private _OLREFRML2 As Single
    Private _OLREFRSC1 As Single
    Private _OLREFRSC2 As Single
    Private _OLTHERMA As Single
    Private _OLGREASE1 As Single
    Private _OLGREASE2 As Single
    Private _OLGREASE3 As Single

    ''' <summary>
    ''' An empty value disables all database access. The second constructor skips the load, and
    ''' every Update method returns -4 and logs "Err".
    ''' </summary>
    Private _ConnectionString As String

    ''' <summary>
    ''' Setting this property does not touch ExportLogger. The logger keeps the stamp it was given
    ''' in the constructor, so log entries still go to the original entry.
    ''' </summary>
    Public Property ExportLoggerItemStamp() As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal Value As String)
            _ExportLoggerItemStamp = Value
        End Set
    End Property

    ''' <summary>
    ''' Changing this retargets every later Update call to a different row. UpdateNew would insert
    ''' under the new value, and UpdateEdit would return -2 if no row has it.
    ''' </summary>
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal Value As String)
            ' Accepts any string, including "". Unlike the constructors, this setter does not
            ' replace an empty value with a GUID, so the Update methods then look for a row whose
            ' ERR_ItemStamp is empty.
            _ItemStamp = Value
        End Set
    End Property

    ''' <summary>
    ''' A value set here reaches the table only through UpdateNew. UpdateDelete and UpdateUnDelete
    ''' overwrite it with True or False before writing.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            _IsDeleted = Value
        End Set
    End Property
    ''' <summary>
    ''' Like every property below it, this one stores the value as given, with no range, null or
    ''' consistency check, and writes nothing itself. The table sees the value only on the next
    ''' UpdateNew or UpdateEdit.
    ''' </summary>
    Public Property IsCompleted() As Boolean
        Get
            Return _IsCompleted
        End Get
        Set(ByVal Value As Boolean)
            _IsCompleted = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning Nothing here replaces the "" default, and that Nothing is handed to AddWithValue
    ''' on the next write. See the note on text defaults in the first constructor.
    ''' </summary>
    Public Property DRNumber() As String
        Get
            Return _DRNumber
        End Get
        Set(ByVal Value As String)
            _DRNumber = Value
        End Set
    End Property
    ''' <summary>
    ''' Loaded with ToString and written as a string parameter. The same holds for
    ''' ChartererVoyageNumber and HireStatus below.
    ''' </summary>
    Public Property OwnerVoyageNumber() As String
        Get
            Return _OwnerVoyageNumber
        End Get
        Set(ByVal Value As String)
            _OwnerVoyageNumber = Value
        End Set
    End Property
    Public Property ChartererVoyageNumber() As String
        Get
            Return _ChartererVoyageNumber
        End Get
        Set(ByVal Value As String)
            _ChartererVoyageNumber = Value
        End Set
    End Property
    Public Property HireStatus() As String
        Get
            Return _HireStatus
        End Get
        Set(ByVal Value As String)
            _HireStatus = Value
        End Set
    End Property
    ''' <summary>
    ''' SqlClient binds a Date through AddWithValue as SqlDbType.DateTime. That type cannot hold
    ''' dates before 1753-01-01, so such a value makes the write throw.
    ''' </summary>
    Public Property DRDate() As Date
        Get
            Return _DRDate
        End Get
        Set(ByVal Value As Date)
            _DRDate = Value
        End Set
    End Property
    ''' <summary>
    ''' Loaded with ToString. No code splits this value, so any structure inside it is invisible to
    ''' this class.
    ''' </summary>
    Public Property DRTypes() As String
        Get
            Return _DRTypes
        End Get
        Set(ByVal Value As String)
            _DRTypes = Value
        End Set
    End Property
    ''' <summary>
    ''' Held as a Single, with about seven significant digits. For example, 23.1 is held as the
    ''' nearest Single, 23.1000004, and that is the value bound as a real parameter on the next
    ''' write.
    ''' </summary>
    Public Property TotalHoursSea() As Single
        Get
            Return _TotalHoursSea
        End Get
        Set(ByVal Value As Single)
            _TotalHoursSea = Value
        End Set
    End Property
    ''' <summary>
    ''' Follows the same rules as TotalHoursSea: it is a Single, a null loads as 0, and its column
    ''' name is ERR_TotalHoursSeaME, at INSERT value 11.
    ''' </summary>
    Public Property TotalHoursSeaME() As Single
        Get
            Return _TotalHoursSeaME
        End Get
        Set(ByVal Value As Single)
            _TotalHoursSeaME = Value
        End Set
    End Property
    Public Property TotalHoursManouvering() As Single
        Get
            Return _TotalHoursManouvering
        End Get
        Set(ByVal Value As Single)
            _TotalHoursManouvering = Value
        End Set
    End Property
    Public Property TotalHoursManouveringME() As Single
        Get
            Return _TotalHoursManouveringME
        End Get
        Set(ByVal Value As Single)
            _TotalHoursManouveringME = Value
        End Set
    End Property
    Public Property TotalHoursAnchor() As Single
        Get
            Return _TotalHoursAnchor
        End Get
        Set(ByVal Value As Single)
            _TotalHoursAnchor = Value
        End Set
    End Property
    Public Property TotalHoursAnchorME() As Single
        Get
            Return _TotalHoursAnchorME
        End Get
        Set(ByVal Value As Single)
            _TotalHoursAnchorME = Value
        End Set
    End Property
    Public Property TotalHoursPort() As Single
        Get
            Return _TotalHoursPort
        End Get
        Set(ByVal Value As Single)
            _TotalHoursPort = Value
        End Set
    End Property
    Public Property TotalHoursPortME() As Single
        Get
            Return _TotalHoursPortME
        End Get
        Set(ByVal Value As Single)
            _TotalHoursPortME = Value
        End Set
    End Property
    ''' <summary>
    ''' Large distances lose fractions in a Single. For example, 123456.78 is held as 123456.78125
    ''' and 1234567.8 as 1234567.75, and those are the values written back.
    ''' </summary>
    Public Property TotalDistanceSea() As Single
        Get
            Return _TotalDistanceSea
        End Get
        Set(ByVal Value As Single)
            _TotalDistanceSea = Value
        End Set
    End Property
    Public Property TotalDistanceManouvering() As Single
        Get
            Return _TotalDistanceManouvering
        End Get
        Set(ByVal Value As Single)
            _TotalDistanceManouvering = Value
        End Set
    End Property
    Public Property TotalDistanceAnchor() As Single
        Get
            Return _TotalDistanceAnchor
        End Get
        Set(ByVal Value As Single)
            _TotalDistanceAnchor = Value
        End Set
    End Property
    Public Property TotalDistancePort() As Single
        Get
            Return _TotalDistancePort
        End Get
        Set(ByVal Value As Single)
            _TotalDistancePort = Value
        End Set
    End Property
    ''' <summary>
    ''' A value set here keeps Double precision and is written as a float parameter. Only a reload
    ''' through the three-argument constructor narrows it to Single precision.
    ''' </summary>
    Public Property CPPTechnicalDistance() As Double
        Get
            Return _CPPTechnicalDistance
        End Get
        Set(ByVal Value As Double)
            _CPPTechnicalDistance = Value
        End Set
    End Property
    Public Property CPPRevolutions() As Double
        Get
            Return _CPPRevolutions
        End Get
        Set(ByVal Value As Double)
            _CPPRevolutions = Value
        End Set
    End Property
    Public Property CPPFuelIndex() As Double
        Get
            Return _CPPFuelIndex
        End Get
        Set(ByVal Value As Double)
            _CPPFuelIndex = Value
        End Set
    End Property
    Public Property CPPSlip() As Double
        Get
            Return _CPPSlip
        End Get
        Set(ByVal Value As Double)
            _CPPSlip = Value
        End Set
    End Property
    ''' <summary>
    ''' Loaded through CSng like the other CPP fields, so its precision after a load is that of
    ''' Single.
    ''' </summary>
    Public Property CPPRunHoursSea() As Double
        Get
            Return _CPPRunHoursSea
        End Get
        Set(ByVal Value As Double)
            _CPPRunHoursSea = Value
        End Set
    End Property
    ''' <summary>
    ''' A Single, unlike the three Double properties after it. For example, 12345.67 hours is held
    ''' here as 12345.669921875, while ME1Revolutions set to the same number keeps Double precision
    ''' until the next load.
    ''' </summary>
    Public Property ME1RunHours() As Single
        Get
            Return _ME1RunHours
        End Get
        Set(ByVal Value As Single)
            _ME1RunHours = Value
        End Set
    End Property
    Public Property ME1Revolutions() As Double
        Get
            Return _ME1Revolutions
        End Get
        Set(ByVal Value As Double)
            _ME1Revolutions = Value
        End Set
    End Property
    Public Property ME1FuelIndex() As Double
        Get
            Return _ME1FuelIndex
        End Get
        Set(ByVal Value As Double)
            _ME1FuelIndex = Value
        End Set
    End Property
    Public Property ME1Slip() As Double
        Get
            Return _ME1Slip
        End Get
        Set(ByVal Value As Double)
            _ME1Slip = Value
        End Set
    End Property
    Public Property ME2RunHours() As Single
        Get
            Return _ME2RunHours
        End Get
        Set(ByVal Value As Single)
            _ME2RunHours = Value
        End Set
    End Property
    Public Property ME2Revolutions() As Double
        Get
            Return _ME2Revolutions
        End Get
        Set(ByVal Value As Double)
            _ME2Revolutions = Value
        End Set
    End Property
    Public Property ME2FuelIndex() As Double
        Get
            Return _ME2FuelIndex
        End Get
        Set(ByVal Value As Double)
            _ME2FuelIndex = Value
        End Set
    End Property
    Public Property ME2Slip() As Double
        Get
            Return _ME2Slip
        End Get
        Set(ByVal Value As Double)
            _ME2Slip = Value
        End Set
    End Property
    Public Property ME3RunHours() As Single
        Get
            Return _ME3RunHours
        End Get
        Set(ByVal Value As Single)
            _ME3RunHours = Value
        End Set
    End Property
    Public Property ME3Revolutions() As Double
        Get
            Return _ME3Revolutions
        End Get
        Set(ByVal Value As Double)
            _ME3Revolutions = Value
        End Set
    End Property
    Public Property ME3FuelIndex() As Double
        Get
            Return _ME3FuelIndex
        End Get
        Set(ByVal Value As Double)
            _ME3FuelIndex = Value
        End Set
    End Property
    Public Property ME3Slip() As Double
        Get
            Return _ME3Slip
        End Get
        Set(ByVal Value As Double)
            _ME3Slip = Value
        End Set
    End Property
    Public Property ME4RunHours() As Single
        Get
            Return _ME4RunHours
        End Get
        Set(ByVal Value As Single)
            _ME4RunHours = Value
        End Set
    End Property
    Public Property ME4Revolutions() As Double
        Get
            Return _ME4Revolutions
        End Get
        Set(ByVal Value As Double)
            _ME4Revolutions = Value
        End Set
    End Property
    Public Property ME4FuelIndex() As Double
        Get
            Return _ME4FuelIndex
        End Get
        Set(ByVal Value As Double)
            _ME4FuelIndex = Value
        End Set
    End Property
    Public Property ME4Slip() As Double
        Get
            Return _ME4Slip
        End Get
        Set(ByVal Value As Double)
            _ME4Slip = Value
        End Set
    End Property
    Public Property SGRunHours() As Single
        Get
            Return _SGRunHours
        End Get
        Set(ByVal Value As Single)
            _SGRunHours = Value
        End Set
    End Property
    Public Property SGPowerConsumed() As Single
        Get
            Return _SGPowerConsumed
        End Get
        Set(ByVal Value As Single)
            _SGPowerConsumed = Value
        End Set
    End Property
    ''' <summary>
    ''' AE1 values load by implicit conversion and are written as real parameters. AE2 to AE4 follow
    ''' the same pattern, each at its own pair of INSERT values.
    ''' </summary>
    Public Property AE1RunHours() As Single
        Get
            Return _AE1RunHours
        End Get
        Set(ByVal Value As Single)
            _AE1RunHours = Value
        End Set
    End Property
    Public Property AE1PowerConsumed() As Single
        Get
            Return _AE1PowerConsumed
        End Get
        Set(ByVal Value As Single)
            _AE1PowerConsumed = Value
        End Set
    End Property
    Public Property AE2RunHours() As Single
        Get
            Return _AE2RunHours
        End Get
        Set(ByVal Value As Single)
            _AE2RunHours = Value
        End Set
    End Property
    Public Property AE2PowerConsumed() As Single
        Get
            Return _AE2PowerConsumed
        End Get
        Set(ByVal Value As Single)
            _AE2PowerConsumed = Value
        End Set
    End Property
    Public Property AE3RunHours() As Single
        Get
            Return _AE3RunHours
        End Get
        Set(ByVal Value As Single)
            _AE3RunHours = Value
        End Set
    End Property
    Public Property AE3PowerConsumed() As Single
        Get
            Return _AE3PowerConsumed
        End Get
        Set(ByVal Value As Single)
            _AE3PowerConsumed = Value
        End Set
    End Property
    Public Property AE4RunHours() As Single
        Get
            Return _AE4RunHours
        End Get
        Set(ByVal Value As Single)
            _AE4RunHours = Value
        End Set
    End Property
    Public Property AE4PowerConsumed() As Single
        Get
            Return _AE4PowerConsumed
        End Get
        Set(ByVal Value As Single)
            _AE4PowerConsumed = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting "" here stores "", and it loads back as "", because only a null column is turned
    ''' into "-".
    ''' </summary>
    Public Property WeatherWind() As String
        Get
            Return _WeatherWind
        End Get
        Set(ByVal Value As String)
            _WeatherWind = Value
        End Set
    End Property
    Public Property WeatherWindForce() As Single
        Get
            Return _WeatherWindForce
        End Get
        Set(ByVal Value As Single)
            _WeatherWindForce = Value
        End Set
    End Property
    Public Property WeatherHullDirection() As String
        Get
            Return _WeatherHullDirection
        End Get
        Set(ByVal Value As String)
            _WeatherHullDirection = Value
        End Set
    End Property
    Public Property WeatherSeaState() As Single
        Get
            Return _WeatherSeaState
        End Get
        Set(ByVal Value As Single)
            _WeatherSeaState = Value
        End Set
    End Property
    Public Property WeatherFactor() As Single
        Get
            Return _WeatherFactor
        End Get
        Set(ByVal Value As Single)
            _WeatherFactor = Value
        End Set
    End Property

    ''' <summary>
    ''' HSFO180, HSFO380, LSFO180 and LSFO380 take INSERT values 58 to 61, in that order. Their
    ''' relative order in the INSERT string must match the table's columns.
    ''' </summary>
    Public Property HSFO180() As Single
        Get
            Return _HSFO180
        End Get
        Set(ByVal Value As Single)
            _HSFO180 = Value
        End Set
    End Property
    Public Property HSFO380() As Single
        Get
            Return _HSFO380
        End Get
        Set(ByVal Value As Single)
            _HSFO380 = Value
        End Set
    End Property
    Public Property LSFO180() As Single
        Get
            Return _LSFO180
        End Get
        Set(ByVal Value As Single)
            _LSFO180 = Value
        End Set
    End Property
    Public Property LSFO380() As Single
        Get
            Return _LSFO380
        End Get
        Set(ByVal Value As Single)
            _LSFO380 = Value
        End Set
    End Property

    ''' <summary>
    ''' MDO, MDOCB and MGO take INSERT values 62 to 64, right after the fuel oil grades.
    ''' </summary>
    Public Property MDO() As Single
        Get
            Return _MDO
        End Get
        Set(ByVal Value As Single)
            _MDO = Value
        End Set
    End Property
    Public Property MDOCB() As Single
        Get
            Return _MDOCB
        End Get
        Set(ByVal Value As Single)
            _MDOCB = Value
        End Set
    End Property
    Public Property MGO() As Single
        Get
            Return _MGO
        End Get
        Set(ByVal Value As Single)
            _MGO = Value
        End Set
    End Property
    ''' <summary>
    ''' INSERT value 65, right after MGO. Its sibling LS700 is value 105, so the two are far apart
    ''' in the positional list.
    ''' </summary>
    Public Property LS080() As Single
        Get
            Return _LS080
        End Get
        Set(ByVal Value As Single)
            _LS080 = Value
        End Set
    End Property
    ''' <summary>
    ''' INSERT value 105, after OLGEARML1000. Moving it next to LS080 in the INSERT string would
    ''' shift every value between them by one column.
    ''' </summary>
    Public Property LS700() As Single
        Get
            Return _LS700
        End Get
        Set(ByVal Value As Single)
            _LS700 = Value
        End Set
    End Property
    ''' <summary>
    ''' INSERT value 106. LS05700 after it is value 107, the last placeholder of the list.
    ''' </summary>
    Public Property LS05080() As Single
        Get
            Return _LS05080
        End Get
        Set(ByVal Value As Single)
            _LS05080 = Value
        End Set
    End Property
    Public Property LS05700() As Single
        Get
            Return _LS05700
        End Get
        Set(ByVal Value As Single)
            _LS05700 = Value
        End Set
    End Property

    ''' <summary>
    ''' The four engine oil properties take INSERT values 66 to 69, and OLOTHERS follows at 70.
    ''' </summary>
    Public Property OLENGCYL() As Single
        Get
            Return _OLENGCYL
        End Get
        Set(ByVal Value As Single)
            _OLENGCYL = Value
        End Set
    End Property
    Public Property OLENGCYLLSFO() As Single
        Get
            Return _OLENGCYLLSFO
        End Get
        Set(ByVal Value As Single)
            _OLENGCYLLSFO = Value
        End Set
    End Property
    Public Property OLENGSYS() As Single
        Get
            Return _OLENGSYS
        End Get
        Set(ByVal Value As Single)
            _OLENGSYS = Value
        End Set
    End Property
    Public Property OLENGSYSAUX() As Single
        Get
            Return _OLENGSYSAUX
        End Get
        Set(ByVal Value As Single)
            _OLENGSYSAUX = Value
        End Set
    End Property

    Public Property OLOTHERS() As Single
        Get
            Return _OLOTHERS
        End Get
        Set(ByVal Value As Single)
            _OLOTHERS = Value
        End Set
    End Property

    ''' <summary>
    ''' Declared first among the gear properties but bound at INSERT value 101, after OLSTTUBBIO068
    ''' and before OLBOWTHBIO046.
    ''' </summary>
    Public Property OLGEARML068() As Single
        Get
            Return _OLGEARML068
        End Get
        Set(ByVal Value As Single)
            _OLGEARML068 = Value
        End Set
    End Property
    ''' <summary>
    ''' OLGEARML100 through OLGEARML460 take INSERT values 71 to 75. OLGEARSC220 and OLGEARSC320
    ''' then take 76 and 77.
    ''' </summary>
    Public Property OLGEARML100() As Single
        Get
            Return _OLGEARML100
        End Get
        Set(ByVal Value As Single)
            _OLGEARML100 = Value
        End Set
    End Property
    Public Property OLGEARML150() As Single
        Get
            Return _OLGEARML150
        End Get
        Set(ByVal Value As Single)
            _OLGEARML150 = Value
        End Set
    End Property
    Public Property OLGEARML220() As Single
        Get
            Return _OLGEARML220
        End Get
        Set(ByVal Value As Single)
            _OLGEARML220 = Value
        End Set
    End Property
    Public Property OLGEARML320() As Single
        Get
            Return _OLGEARML320
        End Get
        Set(ByVal Value As Single)
            _OLGEARML320 = Value
        End Set
    End Property
    Public Property OLGEARML460() As Single
        Get
            Return _OLGEARML460
        End Get
        Set(ByVal Value As Single)
            _OLGEARML460 = Value
        End Set
    End Property
    ''' <summary>
    ''' Bound at INSERT value 103, with OLGEARML1000 at 104, both after OLBOWTHBIO046.
    ''' </summary>
    Public Property OLGEARML680() As Single
        Get
            Return _OLGEARML680
        End Get
        Set(ByVal Value As Single)
            _OLGEARML680 = Value
        End Set
    End Property
    Public Property OLGEARML1000() As Single
        Get
            Return _OLGEARML1000
        End Get
        Set(ByVal Value As Single)
            _OLGEARML1000 = Value
        End Set
    End Property
    Public Property OLGEARSC220() As Single
        Get
            Return _OLGEARSC220
        End Get
        Set(ByVal Value As Single)
            _OLGEARSC220 = Value
        End Set
    End Property
    Public Property OLGEARSC320() As Single
        Get
            Return _OLGEARSC320
        End Get
        Set(ByVal Value As Single)
            _OLGEARSC320 = Value
        End Set
    End Property

    ''' <summary>
    ''' INSERT value 78, directly before OLTURBML1. OLSTTUBBIO100 and OLSTTUBBIO068 are values 99
    ''' and 100.
    ''' </summary>
    Public Property OLSTTUBBIO220() As Single
        Get
            Return _OLSTTUBBIO220
        End Get
        Set(ByVal Value As Single)
            _OLSTTUBBIO220 = Value
        End Set
    End Property
    Public Property OLSTTUBBIO100() As Single
        Get
            Return _OLSTTUBBIO100
        End Get
        Set(ByVal Value As Single)
            _OLSTTUBBIO100 = Value
        End Set
    End Property
    Public Property OLSTTUBBIO068() As Single
        Get
            Return _OLSTTUBBIO068
        End Get
        Set(ByVal Value As Single)
            _OLSTTUBBIO068 = Value
        End Set
    End Property

    ''' <summary>
    ''' INSERT value 102, between OLGEARML068 and OLGEARML680.
    ''' </summary>
    Public Property OLBOWTHBIO046() As Single
        Get
            Return _OLBOWTHBIO046
        End Get
        Set(ByVal Value As Single)
            _OLBOWTHBIO046 = Value
        End Set
    End Property

    Public Property OLTURBML1() As Single
        Get
            Return _OLTURBML1
        End Get
        Set(ByVal Value As Single)
            _OLTURBML1 = Value
        End Set
    End Property
    Public Property OLTURBML2() As Single
        Get
            Return _OLTURBML2
        End Get
        Set(ByVal Value As Single)
            _OLTURBML2 = Value
        End Set
    End Property
    Public Property OLTURBSC1() As Single
        Get
            Return _OLTURBSC1
        End Get
        Set(ByVal Value As Single)
            _OLTURBSC1 = Value
        End Set
    End Property
    Public Property OLHYDRML015() As Single
        Get
            Return _OLHYDRML015
        End Get
        Set(ByVal Value As Single)
            _OLHYDRML015 = Value
        End Set
    End Property
    Public Property OLHYDRML032() As Single
        Get
            Return _OLHYDRML032
        End Get
        Set(ByVal Value As Single)
            _OLHYDRML032 = Value
        End Set
    End Property
    Public Property OLHYDRML046() As Single
        Get
            Return _OLHYDRML046
        End Get
        Set(ByVal Value As Single)
            _OLHYDRML046 = Value
        End Set
    End Property
    Public Property OLHYDRML068() As Single
        Get
            Return _OLHYDRML068
        End Get
        Set(ByVal Value As Single)
            _OLHYDRML068 = Value
        End Set
    End Property
    Public Property OLHYDRML100() As Single
        Get
            Return _OLHYDRML100
        End Get
        Set(ByVal Value As Single)
            _OLHYDRML100 = Value
        End Set
    End Property
    Public Property OLCOMPML1() As Single
        Get
            Return _OLCOMPML1
        End Get
        Set(ByVal Value As Single)
            _OLCOMPML1 = Value
        End Set
    End Property
    Public Property OLCOMPML2() As Single
        Get
            Return _OLCOMPML2
        End Get
        Set(ByVal Value As Single)
            _OLCOMPML2 = Value
        End Set
    End Property
    Public Property OLCOMPSC1() As Single
        Get
            Return _OLCOMPSC1
        End Get
        Set(ByVal Value As Single)
            _OLCOMPSC1 = Value
        End Set
    End Property
    Public Property OLCOMPSC2() As Single
        Get
            Return _OLCOMPSC2
        End Get
        Set(ByVal Value As Single)
            _OLCOMPSC2 = Value
        End Set
    End Property
    Public Property OLREFRML1() As Single
        Get
            Return _OLREFRML1
        End Get
        Set(ByVal Value As Single)
            _OLREFRML1 = Value
        End Set
    End Property
    Public Property OLREFRML2() As Single
        Get
            Return _OLREFRML2
        End Get
        Set(ByVal Value As Single)
            _OLREFRML2 = Value
        End Set
    End Property
    Public Property OLREFRSC1() As Single
        Get
            Return _OLREFRSC1
        End Get
        Set(ByVal Value As Single)
            _OLREFRSC1 = Value
        End Set
    End Property
    Public Property OLREFRSC2() As Single
        Get
            Return _OLREFRSC2
        End Get
        Set(ByVal Value As Single)
            _OLREFRSC2 = Value
        End Set
    End Property
    Public Property OLTHERMA() As Single
        Get
            Return _OLTHERMA
        End Get
        Set(ByVal Value As Single)
            _OLTHERMA = Value
        End Set
    End Property
    ''' <summary>
    ''' OLGREASE1 to OLGREASE3 take INSERT values 96 to 98. Every placeholder after them belongs to
    ''' one of the out-of-group fields noted on the declarations.
    ''' </summary>
    Public Property OLGREASE1() As Single
        Get
            Return _OLGREASE1
        End Get
        Set(ByVal Value As Single)
            _OLGREASE1 = Value
        End Set
    End Property
    Public Property OLGREASE2() As Single
        Get
            Return _OLGREASE2
        End Get
        Set(ByVal Value As Single)
            _OLGREASE2 = Value
        End Set
    End Property
    Public Property OLGREASE3() As Single
        Get
            Return _OLGREASE3
        End Get
        Set(ByVal Value As Single)
            _OLGREASE3 = Value
        End Set
    End Property

    ''' <summary>
    ''' Clearing this after construction makes every Update method return -4 without opening a
    ''' connection.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal Value As String)
            ' Each Update call copies the current value into a new SqlConnection, so a change
            ' takes effect on the next call. ExportLogger was built from the constructor argument
            ' and is not handed the new value.
            _ConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Created once per constructor, from the constructor's stamp and connection string. Each
    ''' Update method sets Synchronized and SyncFileName, plus SyncError on failure, and then calls
    ''' UpdateEditEntry(False). Replacing this field redirects all later logging.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Builds a new, unsaved item with a fresh GUID stamp and default values. Nothing is read from
    ''' or written to the database here; call UpdateNew to store it.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)


        ' The logger is built from the parameters rather than the fields, so it does not depend on
        ' the assignments below.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' ExportLogger already received the parameter directly, so this field copy only backs the
        ' ExportLoggerItemStamp property.
        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A new item starts neither deleted nor completed. UpdateNew inserts both flags as they
        ' are held, so a caller who wants True stored must set IsCompleted before the first save.
        _IsDeleted = False
        _IsCompleted = False
        ' Stored even when empty, with no check here. The check happens in each Update method,
        ' which returns -4 when the value is empty.
        _ConnectionString = VesselConnectionString
        ' A new GUID on every call means two items built this way never share a key. UpdateNew
        ' inserts them as separate rows.
        _ItemStamp = System.Guid.NewGuid.ToString()

        ' Text fields start as "" rather than Nothing. AddWithValue with a Nothing value leaves
        ' the parameter unsupplied, and the INSERT or UPDATE would fail.
        _DRNumber = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        _HireStatus = ""
        ' Local date at midnight. The time part is always 00:00 for a new item.
        _DRDate = Date.Today
        ' Empty like the other text fields. DRDate above is the only field in this group given a
        ' non-empty default.
        _DRTypes = ""

        ' These zeros are real values. An item saved without filling these fields stores 0 in each
        ' numeric column, never NULL.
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

        ' The Double group starts at 0 like the Single groups. Writing it sends float parameters
        ' holding 0.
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

        ' The SG and AE fields come in run-hours and power pairs, and all of them are zeroed
        ' together.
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

        ' "-" here matches the null mapping in the load and the defaults in the other branches.
        ' Keep all four places in step.
        _WeatherWind = "-"
        _WeatherWindForce = 0
        _WeatherHullDirection = "-"
        _WeatherSeaState = 0
        _WeatherFactor = 0

        ' The eleven fuel fields start at 0. A caller that fills only some of them still stores 0
        ' in the rest on the next write.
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

        ' The thirty-nine oil fields start at 0 as well. They are listed here in declaration
        ' order, not in the INSERT order.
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
    ''' <summary>
    ''' Loads the row whose ERR_ItemStamp equals ItemStamp. There are three fallbacks: an empty
    ''' stamp gives a new item, an empty connection string gives defaults under the given stamp, and
    ''' a stamp not found in the table gives defaults under a new GUID.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)


        ' The logger is created in every branch, including the branches that never reach the
        ' database.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' An empty ItemStamp falls to the last Else, which behaves like the first constructor.
        If ItemStamp <> "" Then
            ' The logger stamp, item stamp and connection string are set first, before any
            ' database work, so they hold the caller's values even if the load throws.
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' With no connection string the stamp is kept, but nothing can be loaded or saved.
            ' Every later Update call returns -4.
            If _ConnectionString <> "" Then
                ' These locals exist for this load only. The connection, command and reader do not
                ' outlive the constructor.
                Dim SQLString As String
                Dim MyConnectionString As String

                Dim MySQLConnection As SqlClient.SqlConnection
                Dim MySQLCommand As SqlClient.SqlCommand
                Dim MyDataReader As SqlClient.SqlDataReader

                MyConnectionString = _ConnectionString
                ' Building the SqlConnection does not connect yet. A malformed connection string
                ' throws here, outside the Try, so that exception leaves the constructor instead
                ' of reaching the message box.
                MySQLConnection = New SqlClient.SqlConnection(MyConnectionString)
                ' Columns are read by name below, so table column order does not matter for this
                ' load, unlike the positional INSERT in UpdateNew.
                SQLString = "SELECT *  FROM ERReportItems WHERE ERR_ItemStamp=@ERR_ItemStamp"
                MySQLCommand = New SqlClient.SqlCommand(SQLString, MySQLConnection)
                ' Bound from the field just copied from the argument. The stamp travels as a
                ' string parameter, so no quoting is built into the SQL text.
                MySQLCommand.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)

                Try
                    ' If Open throws, only the logger, the two stamps and the connection string
                    ' have been set, so every data field keeps its type default when the Catch
                    ' runs.
                    MySQLConnection.Open()
                    ' Because columns are read by name, extra table columns are ignored. A named
                    ' column that is missing makes the indexer throw, which ends the load in the
                    ' Catch.
                    MyDataReader = MySQLCommand.ExecuteReader

                    ' Only the first matching row is read. Any further rows with the same stamp
                    ' are ignored.
                    If MyDataReader.Read Then

                        ' A null flag loads as False, the same as a new item.
                        If MyDataReader("ERR_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' The Object from the reader is converted implicitly to Boolean. A
                            ' value that cannot convert throws, which ends the load through the
                            ' Catch below.
                            _IsDeleted = MyDataReader("ERR_IsDeleted")
                        End If

                        ' Uses the same null rule as ERR_IsDeleted. A stored True is kept and
                        ' written back by the next UpdateNew or UpdateEdit.
                        If MyDataReader("ERR_IsCompleted") Is DBNull.Value Then
                            _IsCompleted = False
                        Else
                            _IsCompleted = MyDataReader("ERR_IsCompleted")
                        End If

                        ' Null text columns load as "", so no text field is left as Nothing after
                        ' a successful read.
                        If MyDataReader("ERR_DRNumber") Is DBNull.Value Then
                            _DRNumber = ""
                        Else
                            ' ToString returns the text unchanged, with no trimming or case
                            ' change, so any padding stored in the column is kept.
                            _DRNumber = MyDataReader("ERR_DRNumber").ToString
                        End If
                        If MyDataReader("ERR_OwnerVoyageNumber") Is DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = MyDataReader("ERR_OwnerVoyageNumber").ToString
                        End If
                        If MyDataReader("ERR_ChartererVoyageNumber") Is DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = MyDataReader("ERR_ChartererVoyageNumber").ToString
                        End If
                        If MyDataReader("ERR_HireStatus") Is DBNull.Value Then
                            _HireStatus = ""
                        Else
                            _HireStatus = MyDataReader("ERR_HireStatus").ToString
                        End If
                        ' A null date becomes today's date, not an empty value. Writing the item
                        ' back then stores today in the column.
                        If MyDataReader("ERR_DRDate") Is DBNull.Value Then
                            _DRDate = Date.Today
                        Else
                            ' Converted implicitly from the reader's Object. A stored time part is
                            ' kept, while the Date.Today fallback is always midnight.
                            _DRDate = MyDataReader("ERR_DRDate")
                        End If
                        If MyDataReader("ERR_DRTypes") Is DBNull.Value Then
                            _DRTypes = ""
                        Else
                            _DRTypes = MyDataReader("ERR_DRTypes").ToString
                        End If

                        ' A null number loads as 0. The implicit conversion from the reader's
                        ' Object rounds the value to Single.
                        If MyDataReader("ERR_TotalHoursSea") Is DBNull.Value Then
                            _TotalHoursSea = 0
                        Else
                            ' For example, a stored 7.5 arrives as exactly 7.5, while a stored 0.1
                            ' held with Double precision becomes the nearest Single, about
                            ' 0.100000001.
                            _TotalHoursSea = MyDataReader("ERR_TotalHoursSea")
                        End If

                        If MyDataReader("ERR_TotalHoursSeaME") Is DBNull.Value Then
                            _TotalHoursSeaME = 0
                        Else
                            _TotalHoursSeaME = MyDataReader("ERR_TotalHoursSeaME")
                        End If

                        If MyDataReader("ERR_TotalHoursManouvering") Is DBNull.Value Then
                            _TotalHoursManouvering = 0
                        Else
                            _TotalHoursManouvering = MyDataReader("ERR_TotalHoursManouvering")
                        End If

                        If MyDataReader("ERR_TotalHoursManouveringME") Is DBNull.Value Then
                            _TotalHoursManouveringME = 0
                        Else
                            _TotalHoursManouveringME = MyDataReader("ERR_TotalHoursManouveringME")
                        End If

                        If MyDataReader("ERR_TotalHoursAnchor") Is DBNull.Value Then
                            _TotalHoursAnchor = 0
                        Else
                            _TotalHoursAnchor = MyDataReader("ERR_TotalHoursAnchor")
                        End If

                        If MyDataReader("ERR_TotalHoursAnchorME") Is DBNull.Value Then
                            _TotalHoursAnchorME = 0
                        Else
                            _TotalHoursAnchorME = MyDataReader("ERR_TotalHoursAnchorME")
                        End If

                        If MyDataReader("ERR_TotalHoursPort") Is DBNull.Value Then
                            _TotalHoursPort = 0
                        Else
                            _TotalHoursPort = MyDataReader("ERR_TotalHoursPort")
                        End If

                        If MyDataReader("ERR_TotalHoursPortME") Is DBNull.Value Then
                            _TotalHoursPortME = 0
                        Else
                            _TotalHoursPortME = MyDataReader("ERR_TotalHoursPortME")
                        End If


                        If MyDataReader("ERR_TotalDistanceSea") Is DBNull.Value Then
                            _TotalDistanceSea = 0
                        Else
                            ' A value that cannot convert to Single throws here and ends the load
                            ' in the Catch, leaving every later field at its type default.
                            _TotalDistanceSea = MyDataReader("ERR_TotalDistanceSea")
                        End If

                        If MyDataReader("ERR_TotalDistanceManouvering") Is DBNull.Value Then
                            _TotalDistanceManouvering = 0
                        Else
                            _TotalDistanceManouvering = MyDataReader("ERR_TotalDistanceManouvering")
                        End If

                        If MyDataReader("ERR_TotalDistanceAnchor") Is DBNull.Value Then
                            _TotalDistanceAnchor = 0
                        Else
                            _TotalDistanceAnchor = MyDataReader("ERR_TotalDistanceAnchor")
                        End If

                        If MyDataReader("ERR_TotalDistancePort") Is DBNull.Value Then
                            _TotalDistancePort = 0
                        Else
                            _TotalDistancePort = MyDataReader("ERR_TotalDistancePort")
                        End If

                        ' CSng rounds to Single before the value widens to Double. For example, a
                        ' stored 1234567.89 loads as 1234567.875, and a later UpdateEdit writes
                        ' 1234567.875 back.
                        If MyDataReader("ERR_CPPTechnicalDistance") Is DBNull.Value Then
                            _CPPTechnicalDistance = 0
                        Else
                            _CPPTechnicalDistance = CSng(MyDataReader("ERR_CPPTechnicalDistance"))
                        End If

                        If MyDataReader("ERR_CPPRevolutions") Is DBNull.Value Then
                            _CPPRevolutions = 0
                        Else
                            ' The same CSng narrowing applies as for the technical distance. For
                            ' example, a stored 0.1 becomes about 0.1000000015, even though the
                            ' field is a Double.
                            _CPPRevolutions = CSng(MyDataReader("ERR_CPPRevolutions"))
                        End If

                        If MyDataReader("ERR_CPPFuelIndex") Is DBNull.Value Then
                            _CPPFuelIndex = 0
                        Else
                            _CPPFuelIndex = CSng(MyDataReader("ERR_CPPFuelIndex"))
                        End If

                        If MyDataReader("ERR_CPPSlip") Is DBNull.Value Then
                            _CPPSlip = 0
                        Else
                            _CPPSlip = CSng(MyDataReader("ERR_CPPSlip"))
                        End If

                        If MyDataReader("ERR_CPPRunHoursSea") Is DBNull.Value Then
                            _CPPRunHoursSea = 0
                        Else
                            _CPPRunHoursSea = CSng(MyDataReader("ERR_CPPRunHoursSea"))
                        End If

                        ' RunHours is converted implicitly to Single, while the Revolutions,
                        ' FuelIndex and Slip columns below go through CSng.
                        If MyDataReader("ERR_ME1RunHours") Is DBNull.Value Then
                            _ME1RunHours = 0
                        Else
                            _ME1RunHours = MyDataReader("ERR_ME1RunHours")
                        End If
                        If MyDataReader("ERR_ME1Revolutions") Is DBNull.Value Then
                            _ME1Revolutions = 0
                        Else
                            _ME1Revolutions = CSng(MyDataReader("ERR_ME1Revolutions"))
                        End If
                        If MyDataReader("ERR_ME1FuelIndex") Is DBNull.Value Then
                            _ME1FuelIndex = 0
                        Else
                            _ME1FuelIndex = CSng(MyDataReader("ERR_ME1FuelIndex"))
                        End If
                        If MyDataReader("ERR_ME1Slip") Is DBNull.Value Then
                            _ME1Slip = 0
                        Else
                            _ME1Slip = CSng(MyDataReader("ERR_ME1Slip"))
                        End If

                        If MyDataReader("ERR_ME2RunHours") Is DBNull.Value Then
                            _ME2RunHours = 0
                        Else
                            _ME2RunHours = MyDataReader("ERR_ME2RunHours")
                        End If
                        If MyDataReader("ERR_ME2Revolutions") Is DBNull.Value Then
                            _ME2Revolutions = 0
                        Else
                            _ME2Revolutions = CSng(MyDataReader("ERR_ME2Revolutions"))
                        End If
                        If MyDataReader("ERR_ME2FuelIndex") Is DBNull.Value Then
                            _ME2FuelIndex = 0
                        Else
                            _ME2FuelIndex = CSng(MyDataReader("ERR_ME2FuelIndex"))
                        End If
                        If MyDataReader("ERR_ME2Slip") Is DBNull.Value Then
                            _ME2Slip = 0
                        Else
                            _ME2Slip = CSng(MyDataReader("ERR_ME2Slip"))
                        End If

                        If MyDataReader("ERR_ME3RunHours") Is DBNull.Value Then
                            _ME3RunHours = 0
                        Else
                            _ME3RunHours = MyDataReader("ERR_ME3RunHours")
                        End If
                        If MyDataReader("ERR_ME3Revolutions") Is DBNull.Value Then
                            _ME3Revolutions = 0
                        Else
                            _ME3Revolutions = CSng(MyDataReader("ERR_ME3Revolutions"))
                        End If
                        If MyDataReader("ERR_ME3FuelIndex") Is DBNull.Value Then
                            _ME3FuelIndex = 0
                        Else
                            _ME3FuelIndex = CSng(MyDataReader("ERR_ME3FuelIndex"))
                        End If
                        If MyDataReader("ERR_ME3Slip") Is DBNull.Value Then
                            _ME3Slip = 0
                        Else
                            _ME3Slip = CSng(MyDataReader("ERR_ME3Slip"))
                        End If

                        If MyDataReader("ERR_ME4RunHours") Is DBNull.Value Then
                            _ME4RunHours = 0
                        Else
                            _ME4RunHours = MyDataReader("ERR_ME4RunHours")
                        End If
                        If MyDataReader("ERR_ME4Revolutions") Is DBNull.Value Then
                            _ME4Revolutions = 0
                        Else
                            _ME4Revolutions = CSng(MyDataReader("ERR_ME4Revolutions"))
                        End If
                        If MyDataReader("ERR_ME4FuelIndex") Is DBNull.Value Then
                            _ME4FuelIndex = 0
                        Else
                            _ME4FuelIndex = CSng(MyDataReader("ERR_ME4FuelIndex"))
                        End If
                        If MyDataReader("ERR_ME4Slip") Is DBNull.Value Then
                            _ME4Slip = 0
                        Else
                            _ME4Slip = CSng(MyDataReader("ERR_ME4Slip"))
                        End If

                        If MyDataReader("ERR_SGRunHours") Is DBNull.Value Then
                            _SGRunHours = 0
                        Else
                            ' The SG and AE values load by implicit conversion only, like the hour
                            ' totals. None of them pass through CSng.
                            _SGRunHours = MyDataReader("ERR_SGRunHours")
                        End If
                        If MyDataReader("ERR_SGPowerConsumed") Is DBNull.Value Then
                            _SGPowerConsumed = 0
                        Else
                            _SGPowerConsumed = MyDataReader("ERR_SGPowerConsumed")
                        End If


                        If MyDataReader("ERR_AE1RunHours") Is DBNull.Value Then
                            _AE1RunHours = 0
                        Else
                            _AE1RunHours = MyDataReader("ERR_AE1RunHours")
                        End If
                        If MyDataReader("ERR_AE1PowerConsumed") Is DBNull.Value Then
                            _AE1PowerConsumed = 0
                        Else
                            _AE1PowerConsumed = MyDataReader("ERR_AE1PowerConsumed")
                        End If

                        If MyDataReader("ERR_AE2RunHours") Is DBNull.Value Then
                            _AE2RunHours = 0
                        Else
                            _AE2RunHours = MyDataReader("ERR_AE2RunHours")
                        End If
                        If MyDataReader("ERR_AE2PowerConsumed") Is DBNull.Value Then
                            _AE2PowerConsumed = 0
                        Else
                            _AE2PowerConsumed = MyDataReader("ERR_AE2PowerConsumed")
                        End If

                        If MyDataReader("ERR_AE3RunHours") Is DBNull.Value Then
                            _AE3RunHours = 0
                        Else
                            _AE3RunHours = MyDataReader("ERR_AE3RunHours")
                        End If
                        If MyDataReader("ERR_AE3PowerConsumed") Is DBNull.Value Then
                            _AE3PowerConsumed = 0
                        Else
                            _AE3PowerConsumed = MyDataReader("ERR_AE3PowerConsumed")
                        End If

                        If MyDataReader("ERR_AE4RunHours") Is DBNull.Value Then
                            _AE4RunHours = 0
                        Else
                            _AE4RunHours = MyDataReader("ERR_AE4RunHours")
                        End If
                        If MyDataReader("ERR_AE4PowerConsumed") Is DBNull.Value Then
                            _AE4PowerConsumed = 0
                        Else
                            _AE4PowerConsumed = MyDataReader("ERR_AE4PowerConsumed")
                        End If

                        ' Null maps to "-", the same as the constructor default, not to "".
                        If MyDataReader("ERR_WeatherWind") Is DBNull.Value Then
                            _WeatherWind = "-"
                        Else
                            ' An empty stored string stays "" here. Only a null column becomes
                            ' "-".
                            _WeatherWind = MyDataReader("ERR_WeatherWind").ToString
                        End If
                        If MyDataReader("ERR_WeatherWindForce") Is DBNull.Value Then
                            _WeatherWindForce = 0
                        Else
                            ' A null becomes 0 here, not "-", because this weather field is
                            ' numeric.
                            _WeatherWindForce = MyDataReader("ERR_WeatherWindForce")
                        End If
                        If MyDataReader("ERR_WeatherHullDirection") Is DBNull.Value Then
                            _WeatherHullDirection = "-"
                        Else
                            _WeatherHullDirection = MyDataReader("ERR_WeatherHullDirection").ToString
                        End If
                        If MyDataReader("ERR_WeatherSeaState") Is DBNull.Value Then
                            _WeatherSeaState = 0
                        Else
                            _WeatherSeaState = MyDataReader("ERR_WeatherSeaState")
                        End If
                        If MyDataReader("ERR_WeatherFactor") Is DBNull.Value Then
                            _WeatherFactor = 0
                        Else
                            _WeatherFactor = MyDataReader("ERR_WeatherFactor")
                        End If

                        If MyDataReader("ERR_HSFO180") Is DBNull.Value Then
                            _HSFO180 = 0
                        Else
                            ' From here to the end of the block, every column feeds a Single field
                            ' with the same null-to-0 rule. They are read in declaration order,
                            ' which for the oil fields differs from the INSERT list.
                            _HSFO180 = MyDataReader("ERR_HSFO180")
                        End If
                        If MyDataReader("ERR_HSFO380") Is DBNull.Value Then
                            _HSFO380 = 0
                        Else
                            _HSFO380 = MyDataReader("ERR_HSFO380")
                        End If
                        If MyDataReader("ERR_LSFO180") Is DBNull.Value Then
                            _LSFO180 = 0
                        Else
                            _LSFO180 = MyDataReader("ERR_LSFO180")
                        End If
                        If MyDataReader("ERR_LSFO380") Is DBNull.Value Then
                            _LSFO380 = 0
                        Else
                            _LSFO380 = MyDataReader("ERR_LSFO380")
                        End If

                        If MyDataReader("ERR_MDO") Is DBNull.Value Then
                            _MDO = 0
                        Else
                            _MDO = MyDataReader("ERR_MDO")
                        End If
                        If MyDataReader("ERR_MDOCB") Is DBNull.Value Then
                            _MDOCB = 0
                        Else
                            _MDOCB = MyDataReader("ERR_MDOCB")
                        End If
                        If MyDataReader("ERR_MGO") Is DBNull.Value Then
                            _MGO = 0
                        Else
                            _MGO = MyDataReader("ERR_MGO")
                        End If
                        If MyDataReader("ERR_LS080") Is DBNull.Value Then
                            _LS080 = 0
                        Else
                            _LS080 = MyDataReader("ERR_LS080")
                        End If
                        If MyDataReader("ERR_LS700") Is DBNull.Value Then
                            _LS700 = 0
                        Else
                            _LS700 = MyDataReader("ERR_LS700")
                        End If
                        If MyDataReader("ERR_LS05080") Is DBNull.Value Then
                            _LS05080 = 0
                        Else
                            _LS05080 = MyDataReader("ERR_LS05080")
                        End If
                        If MyDataReader("ERR_LS05700") Is DBNull.Value Then
                            _LS05700 = 0
                        Else
                            _LS05700 = MyDataReader("ERR_LS05700")
                        End If

                        If MyDataReader("ERR_OLENGCYL") Is DBNull.Value Then
                            _OLENGCYL = 0
                        Else
                            _OLENGCYL = MyDataReader("ERR_OLENGCYL")
                        End If
                        If MyDataReader("ERR_OLENGCYLLSFO") Is DBNull.Value Then
                            _OLENGCYLLSFO = 0
                        Else
                            _OLENGCYLLSFO = MyDataReader("ERR_OLENGCYLLSFO")
                        End If
                        If MyDataReader("ERR_OLENGSYS") Is DBNull.Value Then
                            _OLENGSYS = 0
                        Else
                            _OLENGSYS = MyDataReader("ERR_OLENGSYS")
                        End If
                        If MyDataReader("ERR_OLENGSYSAUX") Is DBNull.Value Then
                            _OLENGSYSAUX = 0
                        Else
                            _OLENGSYSAUX = MyDataReader("ERR_OLENGSYSAUX")
                        End If

                        If MyDataReader("ERR_OLOTHERS") Is DBNull.Value Then
                            _OLOTHERS = 0
                        Else
                            _OLOTHERS = MyDataReader("ERR_OLOTHERS")
                        End If


                        If MyDataReader("ERR_OLGEARML068") Is DBNull.Value Then
                            _OLGEARML068 = 0
                        Else
                            ' Read here in declaration order. The INSERT in UpdateNew binds this
                            ' value near the end instead, which has no effect on this by-name
                            ' read.
                            _OLGEARML068 = MyDataReader("ERR_OLGEARML068")
                        End If
                        If MyDataReader("ERR_OLGEARML100") Is DBNull.Value Then
                            _OLGEARML100 = 0
                        Else
                            _OLGEARML100 = MyDataReader("ERR_OLGEARML100")
                        End If
                        If MyDataReader("ERR_OLGEARML150") Is DBNull.Value Then
                            _OLGEARML150 = 0
                        Else
                            _OLGEARML150 = MyDataReader("ERR_OLGEARML150")
                        End If
                        If MyDataReader("ERR_OLGEARML220") Is DBNull.Value Then
                            _OLGEARML220 = 0
                        Else
                            _OLGEARML220 = MyDataReader("ERR_OLGEARML220")
                        End If
                        If MyDataReader("ERR_OLGEARML320") Is DBNull.Value Then
                            _OLGEARML320 = 0
                        Else
                            _OLGEARML320 = MyDataReader("ERR_OLGEARML320")
                        End If
                        If MyDataReader("ERR_OLGEARML460") Is DBNull.Value Then
                            _OLGEARML460 = 0
                        Else
                            _OLGEARML460 = MyDataReader("ERR_OLGEARML460")
                        End If
                        If MyDataReader("ERR_OLGEARML680") Is DBNull.Value Then
                            _OLGEARML680 = 0
                        Else
                            _OLGEARML680 = MyDataReader("ERR_OLGEARML680")
                        End If
                        If MyDataReader("ERR_OLGEARML1000") Is DBNull.Value Then
                            _OLGEARML1000 = 0
                        Else
                            _OLGEARML1000 = MyDataReader("ERR_OLGEARML1000")
                        End If
                        If MyDataReader("ERR_OLGEARSC220") Is DBNull.Value Then
                            _OLGEARSC220 = 0
                        Else
                            _OLGEARSC220 = MyDataReader("ERR_OLGEARSC220")
                        End If
                        If MyDataReader("ERR_OLGEARSC320") Is DBNull.Value Then
                            _OLGEARSC320 = 0
                        Else
                            _OLGEARSC320 = MyDataReader("ERR_OLGEARSC320")
                        End If

                        If MyDataReader("ERR_OLSTTUBBIO220") Is DBNull.Value Then
                            _OLSTTUBBIO220 = 0
                        Else
                            _OLSTTUBBIO220 = MyDataReader("ERR_OLSTTUBBIO220")
                        End If
                        If MyDataReader("ERR_OLSTTUBBIO100") Is DBNull.Value Then
                            _OLSTTUBBIO100 = 0
                        Else
                            _OLSTTUBBIO100 = MyDataReader("ERR_OLSTTUBBIO100")
                        End If
                        If MyDataReader("ERR_OLSTTUBBIO068") Is DBNull.Value Then
                            _OLSTTUBBIO068 = 0
                        Else
                            _OLSTTUBBIO068 = MyDataReader("ERR_OLSTTUBBIO068")
                        End If

                        If MyDataReader("ERR_OLBOWTHBIO046") Is DBNull.Value Then
                            _OLBOWTHBIO046 = 0
                        Else
                            _OLBOWTHBIO046 = MyDataReader("ERR_OLBOWTHBIO046")
                        End If

                        If MyDataReader("ERR_OLTURBML1") Is DBNull.Value Then
                            _OLTURBML1 = 0
                        Else
                            _OLTURBML1 = MyDataReader("ERR_OLTURBML1")
                        End If
                        If MyDataReader("ERR_OLTURBML2") Is DBNull.Value Then
                            _OLTURBML2 = 0
                        Else
                            _OLTURBML2 = MyDataReader("ERR_OLTURBML2")
                        End If
                        If MyDataReader("ERR_OLTURBSC1") Is DBNull.Value Then
                            _OLTURBSC1 = 0
                        Else
                            _OLTURBSC1 = MyDataReader("ERR_OLTURBSC1")
                        End If
                        If MyDataReader("ERR_OLHYDRML015") Is DBNull.Value Then
                            _OLHYDRML015 = 0
                        Else
                            _OLHYDRML015 = MyDataReader("ERR_OLHYDRML015")
                        End If
                        If MyDataReader("ERR_OLHYDRML032") Is DBNull.Value Then
                            _OLHYDRML032 = 0
                        Else
                            _OLHYDRML032 = MyDataReader("ERR_OLHYDRML032")
                        End If
                        If MyDataReader("ERR_OLHYDRML046") Is DBNull.Value Then
                            _OLHYDRML046 = 0
                        Else
                            _OLHYDRML046 = MyDataReader("ERR_OLHYDRML046")
                        End If
                        If MyDataReader("ERR_OLHYDRML068") Is DBNull.Value Then
                            _OLHYDRML068 = 0
                        Else
                            _OLHYDRML068 = MyDataReader("ERR_OLHYDRML068")
                        End If
                        If MyDataReader("ERR_OLHYDRML100") Is DBNull.Value Then
                            _OLHYDRML100 = 0
                        Else
                            _OLHYDRML100 = MyDataReader("ERR_OLHYDRML100")
                        End If
                        If MyDataReader("ERR_OLCOMPML1") Is DBNull.Value Then
                            _OLCOMPML1 = 0
                        Else
                            _OLCOMPML1 = MyDataReader("ERR_OLCOMPML1")
                        End If
                        If MyDataReader("ERR_OLCOMPML2") Is DBNull.Value Then
                            _OLCOMPML2 = 0
                        Else
                            _OLCOMPML2 = MyDataReader("ERR_OLCOMPML2")
                        End If
                        If MyDataReader("ERR_OLCOMPSC1") Is DBNull.Value Then
                            _OLCOMPSC1 = 0
                        Else
                            _OLCOMPSC1 = MyDataReader("ERR_OLCOMPSC1")
                        End If
                        If MyDataReader("ERR_OLCOMPSC2") Is DBNull.Value Then
                            _OLCOMPSC2 = 0
                        Else
                            _OLCOMPSC2 = MyDataReader("ERR_OLCOMPSC2")
                        End If
                        If MyDataReader("ERR_OLREFRML1") Is DBNull.Value Then
                            _OLREFRML1 = 0
                        Else
                            _OLREFRML1 = MyDataReader("ERR_OLREFRML1")
                        End If
                        If MyDataReader("ERR_OLREFRML2") Is DBNull.Value Then
                            _OLREFRML2 = 0
                        Else
                            _OLREFRML2 = MyDataReader("ERR_OLREFRML2")
                        End If
                        If MyDataReader("ERR_OLREFRSC1") Is DBNull.Value Then
                            _OLREFRSC1 = 0
                        Else
                            _OLREFRSC1 = MyDataReader("ERR_OLREFRSC1")
                        End If
                        If MyDataReader("ERR_OLREFRSC2") Is DBNull.Value Then
                            _OLREFRSC2 = 0
                        Else
                            _OLREFRSC2 = MyDataReader("ERR_OLREFRSC2")
                        End If
                        If MyDataReader("ERR_OLTHERMA") Is DBNull.Value Then
                            _OLTHERMA = 0
                        Else
                            _OLTHERMA = MyDataReader("ERR_OLTHERMA")
                        End If
                        If MyDataReader("ERR_OLGREASE1") Is DBNull.Value Then
                            _OLGREASE1 = 0
                        Else
                            _OLGREASE1 = MyDataReader("ERR_OLGREASE1")
                        End If
                        If MyDataReader("ERR_OLGREASE2") Is DBNull.Value Then
                            _OLGREASE2 = 0
                        Else
                            _OLGREASE2 = MyDataReader("ERR_OLGREASE2")
                        End If
                        If MyDataReader("ERR_OLGREASE3") Is DBNull.Value Then
                            _OLGREASE3 = 0
                        Else
                            _OLGREASE3 = MyDataReader("ERR_OLGREASE3")
                        End If

                    Else
                        ' No row has the requested stamp. The stamp is replaced by a new GUID, so
                        ' a later UpdateNew inserts under that GUID and not under the stamp the
                        ' caller passed. UpdateEdit on this item returns -2.
                        _IsDeleted = False
                        ' The flags and every field below are reset as for a new item. After a
                        ' miss, the object matches one built by the first constructor with the
                        ' same arguments.
                        _IsCompleted = False
                        ' Same value as already set above. Kept so this branch lists every field
                        ' it resets.
                        _ConnectionString = VesselConnectionString
                        ' After a miss, the ItemStamp property returns this GUID rather than the
                        ' requested stamp. A caller can compare the two to tell a miss from a hit.
                        _ItemStamp = System.Guid.NewGuid.ToString()

                        _DRNumber = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _HireStatus = ""
                        _DRDate = Date.Today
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

                        _WeatherWind = "-"
                        _WeatherWindForce = 0
                        _WeatherHullDirection = "-"
                        _WeatherSeaState = 0
                        _WeatherFactor = 0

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
                    End If

                    ' The reader is closed before the connection, on the success path only.
                    MyDataReader.Close()
                    ' With pooling, which SqlClient enables by default, Close returns the
                    ' connection to the pool. Each Update method later opens its own connection
                    ' from the same string.
                    MySQLConnection.Close()

                Catch ex As Exception
                    ' After an exception, fields read before the failure keep their loaded values.
                    ' Fields not yet reached keep their type defaults: 0, False, Nothing for
                    ' strings, and Date.MinValue for DRDate. A later write then hits the
                    ' unsupplied-parameter and DateTime range rules described above.
                    MySQLConnection.Close()
                    ' The error is shown and swallowed, and the constructor still returns an
                    ' object. The caller gets no signal that the load failed.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExERReportItem_New", MessageBoxButtons.OK, MessageBoxIcon.Hand)

                End Try

            Else
                ' Defaults without a load. The stamp passed in is kept, unlike the not-found
                ' branch, which replaces it.
                _IsDeleted = False
                _IsCompleted = False
                ' Stays empty, so every Update method on this object returns -4 and logs "Err".
                _ConnectionString = ""

                ' These are the same defaults as the first constructor, including "-" for the two
                ' weather text fields.
                _DRNumber = ""
                _OwnerVoyageNumber = ""
                _ChartererVoyageNumber = ""
                _HireStatus = ""
                _DRDate = Date.Today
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

                _WeatherWind = "-"
                _WeatherWindForce = 0
                _WeatherHullDirection = "-"
                _WeatherSeaState = 0
                _WeatherFactor = 0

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
            End If
        Else
            ' Empty stamp: the same result as the first constructor, including a fresh GUID key.
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            ' The caller's empty stamp is dropped. ItemStamp now returns a fresh GUID, and
            ' UpdateNew would insert under it.
            _ItemStamp = System.Guid.NewGuid.ToString()
            _IsDeleted = False
            _IsCompleted = False
            ' Unlike the branch above, this value is not checked here. An empty string is stored
            ' and later makes every Update call return -4.
            _ConnectionString = VesselConnectionString

            _DRNumber = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _HireStatus = ""
            _DRDate = Date.Today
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

            _WeatherWind = "-"
            _WeatherWindForce = 0
            _WeatherHullDirection = "-"
            _WeatherSeaState = 0
            _WeatherFactor = 0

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
        End If
    End Sub

    ''' <summary>
    ''' Inserts this item if no row has its stamp. It returns the affected row count on success, -1
    ''' if the row already exists, -4 with no connection string, and 0 when an exception is caught.
    ''' The export log is written in every case except the exception.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        ' Checked before anything else, so an object without a connection string never opens a
        ' connection.
        If _ConnectionString <> "" Then
            ' These locals exist for one call only. No connection or command is kept in a field
            ' between calls.
            Dim SQLString As String
            Dim MyConnectionString As String
            Dim NumAffected As Integer

            Dim MySQLConnection As SqlClient.SqlConnection
            Dim MySQLCommand As SqlClient.SqlCommand
            Dim MyDataReader As SqlClient.SqlDataReader

            MyConnectionString = _ConnectionString
            ' As in the loading constructor, a malformed connection string throws from this
            ' constructor before the Try. That exception leaves UpdateNew instead of reaching the
            ' message box.
            MySQLConnection = New SqlClient.SqlConnection(MyConnectionString)
            ' Existence check on the key only. The insert runs only when this returns no row.
            SQLString = "SELECT ERR_ItemStamp FROM ERReportItems WHERE ERR_ItemStamp=@ERR_ItemStamp"
            MySQLCommand = New SqlClient.SqlCommand(SQLString, MySQLConnection)
            ' Bound by name. The same stamp is bound again on the INSERT command, which has its
            ' own parameter collection.
            MySQLCommand.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)

            Try
                ' The connection opened here serves both the existence check and the INSERT. Both
                ' statements use this one open connection.
                MySQLConnection.Open()
                ' Only whether a row comes back matters. The stamp value read is never used.
                MyDataReader = MySQLCommand.ExecuteReader

                ' A miss lets the insert go ahead. A hit drops to the -1 path after the End If.
                If Not MyDataReader.Read Then

                    ' The reader must be closed before another command runs on the same
                    ' connection. An open reader makes ExecuteNonQuery throw.
                    MyDataReader.Close()

                    ' The INSERT has no column list, so the placeholders are matched to columns by
                    ' position. Their count and order must follow the table's column order
                    ' exactly. Parameters are bound by name, so the order of the AddWithValue
                    ' calls below does not matter.
                    SQLString = "INSERT INTO ERReportItems VALUES (@ERR_ItemStamp, @ERR_IsDeleted, @ERR_IsCompleted, @ERR_DRNumber, @ERR_OwnerVoyageNumber, @ERR_ChartererVoyageNumber, @ERR_HireStatus, @ERR_DRDate, @ERR_DRTypes, @ERR_TotalHoursSea, @ERR_TotalHoursSeaME, @ERR_TotalHoursManouvering, @ERR_TotalHoursManouveringME, @ERR_TotalHoursAnchor, @ERR_TotalHoursAnchorME, @ERR_TotalHoursPort, @ERR_TotalHoursPortME, @ERR_TotalDistanceSea, @ERR_TotalDistanceManouvering, @ERR_TotalDistanceAnchor, @ERR_TotalDistancePort, @ERR_CPPTechnicalDistance, @ERR_CPPRevolutions, @ERR_CPPFuelIndex, @ERR_CPPSlip, @ERR_CPPRunHoursSea, @ERR_ME1RunHours, @ERR_ME1Revolutions, @ERR_ME1FuelIndex, @ERR_ME1Slip, @ERR_ME2RunHours, @ERR_ME2Revolutions, @ERR_ME2FuelIndex, @ERR_ME2Slip, @ERR_ME3RunHours, @ERR_ME3Revolutions, @ERR_ME3FuelIndex, @ERR_ME3Slip, @ERR_ME4RunHours, @ERR_ME4Revolutions, @ERR_ME4FuelIndex, @ERR_ME4Slip, @ERR_SGRunHours, @ERR_SGPowerConsumed, @ERR_AE1RunHours, @ERR_AE1PowerConsumed, @ERR_AE2RunHours, @ERR_AE2PowerConsumed, @ERR_AE3RunHours, @ERR_AE3PowerConsumed, @ERR_AE4RunHours, @ERR_AE4PowerConsumed, @ERR_WeatherWind, @ERR_WeatherWindForce, @ERR_WeatherHullDirection, @ERR_WeatherSeaState, @ERR_WeatherFactor"
                    ' After OLGREASE3, the placeholders OLSTTUBBIO100 through LS05700 are not
                    ' grouped like the fields. They follow the table's trailing column positions,
                    ' and a new table column needs its placeholder at the matching position.
                    SQLString += ", @ERR_HSFO180, @ERR_HSFO380, @ERR_LSFO180, @ERR_LSFO380, @ERR_MDO, @ERR_MDOCB, @ERR_MGO, @ERR_LS080, @ERR_OLENGCYL, @ERR_OLENGCYLLSFO, @ERR_OLENGSYS, @ERR_OLENGSYSAUX, @ERR_OLOTHERS, @ERR_OLGEARML100, @ERR_OLGEARML150, @ERR_OLGEARML220, @ERR_OLGEARML320, @ERR_OLGEARML460, @ERR_OLGEARSC220, @ERR_OLGEARSC320, @ERR_OLSTTUBBIO220, @ERR_OLTURBML1, @ERR_OLTURBML2, @ERR_OLTURBSC1, @ERR_OLHYDRML015, @ERR_OLHYDRML032, @ERR_OLHYDRML046, @ERR_OLHYDRML068, @ERR_OLHYDRML100, @ERR_OLCOMPML1, @ERR_OLCOMPML2, @ERR_OLCOMPSC1, @ERR_OLCOMPSC2, @ERR_OLREFRML1, @ERR_OLREFRML2, @ERR_OLREFRSC1, @ERR_OLREFRSC2, @ERR_OLTHERMA, @ERR_OLGREASE1, @ERR_OLGREASE2, @ERR_OLGREASE3, @ERR_OLSTTUBBIO100, @ERR_OLSTTUBBIO068, @ERR_OLGEARML068, @ERR_OLBOWTHBIO046, @ERR_OLGEARML680, @ERR_OLGEARML1000, @ERR_LS700, @ERR_LS05080, @ERR_LS05700)"
                    ' A new SqlCommand on the still-open connection. The old command's parameters
                    ' do not carry over, which is why the stamp is bound again.
                    MySQLCommand = New SqlClient.SqlCommand(SQLString, MySQLConnection)

                    ' Every placeholder needs a parameter with the same name. A missing one makes
                    ' the server reject the statement.
                    MySQLCommand.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)
                    ' Inserted as held in memory, normally False. UpdateEdit never changes this
                    ' column afterwards.
                    MySQLCommand.Parameters.AddWithValue("@ERR_IsDeleted", _IsDeleted)
                    ' Both flags are bound as Boolean, which AddWithValue maps to a bit parameter.
                    MySQLCommand.Parameters.AddWithValue("@ERR_IsCompleted", _IsCompleted)

                    ' The text fields, the date and DRTypes go as parameters holding whatever the
                    ' properties hold now, with no trimming or check.
                    MySQLCommand.Parameters.AddWithValue("@ERR_DRNumber", _DRNumber)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OwnerVoyageNumber", _OwnerVoyageNumber)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ChartererVoyageNumber", _ChartererVoyageNumber)
                    MySQLCommand.Parameters.AddWithValue("@ERR_HireStatus", _HireStatus)
                    ' Sent as a DateTime parameter. A value before 1753-01-01 makes the insert
                    ' throw.
                    MySQLCommand.Parameters.AddWithValue("@ERR_DRDate", _DRDate)
                    MySQLCommand.Parameters.AddWithValue("@ERR_DRTypes", _DRTypes)

                    ' The Single hour and distance values are bound as held. A value rounded to
                    ' Single when it was set is stored rounded.
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursSea", _TotalHoursSea)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursSeaME", _TotalHoursSeaME)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursManouvering", _TotalHoursManouvering)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursManouveringME", _TotalHoursManouveringME)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursAnchor", _TotalHoursAnchor)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursAnchorME", _TotalHoursAnchorME)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursPort", _TotalHoursPort)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursPortME", _TotalHoursPortME)

                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalDistanceSea", _TotalDistanceSea)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalDistanceManouvering", _TotalDistanceManouvering)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalDistanceAnchor", _TotalDistanceAnchor)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalDistancePort", _TotalDistancePort)

                    ' Double fields are sent as float parameters, while the Single fields above
                    ' are sent as real.
                    MySQLCommand.Parameters.AddWithValue("@ERR_CPPTechnicalDistance", _CPPTechnicalDistance)
                    MySQLCommand.Parameters.AddWithValue("@ERR_CPPRevolutions", _CPPRevolutions)
                    MySQLCommand.Parameters.AddWithValue("@ERR_CPPFuelIndex", _CPPFuelIndex)
                    MySQLCommand.Parameters.AddWithValue("@ERR_CPPSlip", _CPPSlip)
                    MySQLCommand.Parameters.AddWithValue("@ERR_CPPRunHoursSea", _CPPRunHoursSea)

                    ' Each engine gets one real and three float parameters, matching its Single
                    ' and Double fields.
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME1RunHours", _ME1RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME1Revolutions", _ME1Revolutions)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME1FuelIndex", _ME1FuelIndex)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME1Slip", _ME1Slip)

                    MySQLCommand.Parameters.AddWithValue("@ERR_ME2RunHours", _ME2RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME2Revolutions", _ME2Revolutions)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME2FuelIndex", _ME2FuelIndex)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME2Slip", _ME2Slip)

                    MySQLCommand.Parameters.AddWithValue("@ERR_ME3RunHours", _ME3RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME3Revolutions", _ME3Revolutions)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME3FuelIndex", _ME3FuelIndex)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME3Slip", _ME3Slip)

                    MySQLCommand.Parameters.AddWithValue("@ERR_ME4RunHours", _ME4RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME4Revolutions", _ME4Revolutions)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME4FuelIndex", _ME4FuelIndex)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME4Slip", _ME4Slip)

                    MySQLCommand.Parameters.AddWithValue("@ERR_SGRunHours", _SGRunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_SGPowerConsumed", _SGPowerConsumed)

                    MySQLCommand.Parameters.AddWithValue("@ERR_AE1RunHours", _AE1RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_AE1PowerConsumed", _AE1PowerConsumed)

                    MySQLCommand.Parameters.AddWithValue("@ERR_AE2RunHours", _AE2RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_AE2PowerConsumed", _AE2PowerConsumed)

                    MySQLCommand.Parameters.AddWithValue("@ERR_AE3RunHours", _AE3RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_AE3PowerConsumed", _AE3PowerConsumed)

                    MySQLCommand.Parameters.AddWithValue("@ERR_AE4RunHours", _AE4RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_AE4PowerConsumed", _AE4PowerConsumed)

                    ' The two text weather values go as strings, "-" when never set. The three
                    ' numeric ones go as real parameters.
                    MySQLCommand.Parameters.AddWithValue("@ERR_WeatherWind", _WeatherWind)
                    MySQLCommand.Parameters.AddWithValue("@ERR_WeatherWindForce", _WeatherWindForce)
                    MySQLCommand.Parameters.AddWithValue("@ERR_WeatherHullDirection", _WeatherHullDirection)
                    MySQLCommand.Parameters.AddWithValue("@ERR_WeatherSeaState", _WeatherSeaState)
                    MySQLCommand.Parameters.AddWithValue("@ERR_WeatherFactor", _WeatherFactor)

                    ' The eleven fuel values are bound here. Their placeholders take values 58 to
                    ' 65 and 105 to 107 of the 107 in the VALUES list.
                    MySQLCommand.Parameters.AddWithValue("@ERR_HSFO180", _HSFO180)
                    MySQLCommand.Parameters.AddWithValue("@ERR_HSFO380", _HSFO380)
                    MySQLCommand.Parameters.AddWithValue("@ERR_LSFO180", _LSFO180)
                    MySQLCommand.Parameters.AddWithValue("@ERR_LSFO380", _LSFO380)

                    MySQLCommand.Parameters.AddWithValue("@ERR_MDO", _MDO)
                    MySQLCommand.Parameters.AddWithValue("@ERR_MDOCB", _MDOCB)
                    MySQLCommand.Parameters.AddWithValue("@ERR_MGO", _MGO)

                    MySQLCommand.Parameters.AddWithValue("@ERR_LS080", _LS080)
                    MySQLCommand.Parameters.AddWithValue("@ERR_LS700", _LS700)
                    MySQLCommand.Parameters.AddWithValue("@ERR_LS05080", _LS05080)
                    MySQLCommand.Parameters.AddWithValue("@ERR_LS05700", _LS05700)

                    ' The thirty-nine oil values follow. The order of these calls does not matter,
                    ' but each name must appear exactly once among the VALUES placeholders.
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLENGCYL", _OLENGCYL)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLENGCYLLSFO", _OLENGCYLLSFO)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLENGSYS", _OLENGSYS)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLENGSYSAUX", _OLENGSYSAUX)

                    MySQLCommand.Parameters.AddWithValue("@ERR_OLOTHERS", _OLOTHERS)

                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML068", _OLGEARML068)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML100", _OLGEARML100)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML150", _OLGEARML150)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML220", _OLGEARML220)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML320", _OLGEARML320)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML460", _OLGEARML460)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML680", _OLGEARML680)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML1000", _OLGEARML1000)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARSC220", _OLGEARSC220)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARSC320", _OLGEARSC320)

                    MySQLCommand.Parameters.AddWithValue("@ERR_OLSTTUBBIO220", _OLSTTUBBIO220)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLSTTUBBIO100", _OLSTTUBBIO100)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLSTTUBBIO068", _OLSTTUBBIO068)

                    MySQLCommand.Parameters.AddWithValue("@ERR_OLBOWTHBIO046", _OLBOWTHBIO046)

                    MySQLCommand.Parameters.AddWithValue("@ERR_OLTURBML1", _OLTURBML1)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLTURBML2", _OLTURBML2)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLTURBSC1", _OLTURBSC1)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLHYDRML015", _OLHYDRML015)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLHYDRML032", _OLHYDRML032)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLHYDRML046", _OLHYDRML046)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLHYDRML068", _OLHYDRML068)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLHYDRML100", _OLHYDRML100)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLCOMPML1", _OLCOMPML1)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLCOMPML2", _OLCOMPML2)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLCOMPSC1", _OLCOMPSC1)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLCOMPSC2", _OLCOMPSC2)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLREFRML1", _OLREFRML1)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLREFRML2", _OLREFRML2)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLREFRSC1", _OLREFRSC1)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLREFRSC2", _OLREFRSC2)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLTHERMA", _OLTHERMA)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGREASE1", _OLGREASE1)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGREASE2", _OLGREASE2)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGREASE3", _OLGREASE3)

                    ' Normally 1 for a single-row INSERT.
                    NumAffected = MySQLCommand.ExecuteNonQuery()
                    ' Closed before the log call, so this connection is not held open during the
                    ' log write.
                    MySQLConnection.Close()

                    ' Logged as synchronized whenever the INSERT ran without an exception,
                    ' whatever NumAffected is.
                    ExportLogger.Synchronized = "Y"
                    ' SyncError is not set on this path, so it keeps whatever value the logger
                    ' already held.
                    ExportLogger.SyncFileName = SyncFileName
                    ' UpdateEditEntry(False) is the same call on every logging path in this class.
                    ' What the False selects is defined by clsExportLogger.
                    ExportLogger.UpdateEditEntry(False)

                    ' A positive count here is distinct from the negative refusal codes and from
                    ' the 0 of the Catch path.
                    Return NumAffected

                End If
                ' A row with this stamp already exists. The insert is skipped and the item is
                ' logged as an error with code -1, so a repeated export of the same item does not
                ' create a duplicate.
                MyDataReader.Close()
                ' Reached only when the existence check returned a row, because the insert path
                ' returns inside the If. The reader is therefore still open here.
                MySQLConnection.Close()
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -1
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                ' -1 differs from the 0 of the Catch path. It means a row with this stamp was
                ' found and nothing was inserted.
                Return -1

            Catch ex As Exception
                ' There is no Return in this Catch, so the function returns 0, the default
                ' Integer. The export log is not updated for this attempt.
                MySQLConnection.Close()
                ' The caption names the method, which is the only sign in the message box of which
                ' operation failed.
                XtraMessageBox.Show(ex.Message.ToString, "_clsExERReportItem_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try

        Else
            ' Code -4 means no connection string. The same code is used by all four Update
            ' methods.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            ' No connection is opened on this path, so it returns at once even when the server is
            ' unreachable.
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Overwrites every column of the existing row except ERR_IsDeleted. It returns the affected
    ''' row count, -2 if no row has the stamp, -4 with no connection string, and 0 when an exception
    ''' is caught.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        ' This is the same gate as in UpdateNew. An empty connection string skips straight to the
        ' -4 path.
        If _ConnectionString <> "" Then
            Dim SQLString As String
            Dim MyConnectionString As String
            Dim NumAffected As Integer

            Dim MySQLConnection As SqlClient.SqlConnection
            Dim MySQLCommand As SqlClient.SqlCommand
            Dim MyDataReader As SqlClient.SqlDataReader

            MyConnectionString = _ConnectionString
            MySQLConnection = New SqlClient.SqlConnection(MyConnectionString)
            SQLString = "SELECT ERR_ItemStamp FROM ERReportItems WHERE ERR_ItemStamp=@ERR_ItemStamp"
            MySQLCommand = New SqlClient.SqlCommand(SQLString, MySQLConnection)
            MySQLCommand.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)

            Try
                MySQLConnection.Open()
                MyDataReader = MySQLCommand.ExecuteReader

                ' Updates only an existing row. Unlike an upsert, it never inserts.
                If MyDataReader.Read Then
                    ' Closed before the UPDATE runs on the same connection, as in UpdateNew.
                    MyDataReader.Close()
                    ' Named SET clauses mean column order does not matter here. ERR_ItemStamp is
                    ' set to the same value used in the WHERE clause, so the key never changes.
                    ' ERR_IsDeleted is absent, so an edit cannot delete or restore the row.
                    SQLString = "UPDATE ERReportItems SET ERR_ItemStamp=@ERR_ItemStamp, ERR_IsCompleted=@ERR_IsCompleted, ERR_DRNumber=@ERR_DRNumber, ERR_OwnerVoyageNumber=@ERR_OwnerVoyageNumber, ERR_ChartererVoyageNumber=@ERR_ChartererVoyageNumber, ERR_HireStatus=@ERR_HireStatus, ERR_DRDate=@ERR_DRDate, ERR_DRTypes=@ERR_DRTypes, ERR_TotalHoursSea=@ERR_TotalHoursSea, ERR_TotalHoursSeaME=@ERR_TotalHoursSeaME, ERR_TotalHoursManouvering=@ERR_TotalHoursManouvering, ERR_TotalHoursManouveringME=@ERR_TotalHoursManouveringME, ERR_TotalHoursAnchor=@ERR_TotalHoursAnchor, ERR_TotalHoursAnchorME=@ERR_TotalHoursAnchorME, ERR_TotalHoursPort=@ERR_TotalHoursPort, ERR_TotalHoursPortME=@ERR_TotalHoursPortME, ERR_TotalDistanceSea=@ERR_TotalDistanceSea, ERR_TotalDistanceManouvering=@ERR_TotalDistanceManouvering, ERR_TotalDistanceAnchor=@ERR_TotalDistanceAnchor, ERR_TotalDistancePort=@ERR_TotalDistancePort, ERR_CPPTechnicalDistance=@ERR_CPPTechnicalDistance, ERR_CPPRevolutions=@ERR_CPPRevolutions, ERR_CPPFuelIndex=@ERR_CPPFuelIndex, ERR_CPPSlip=@ERR_CPPSlip, ERR_CPPRunHoursSea=@ERR_CPPRunHoursSea, ERR_ME1RunHours=@ERR_ME1RunHours, ERR_ME1Revolutions=@ERR_ME1Revolutions, ERR_ME1FuelIndex=@ERR_ME1FuelIndex, ERR_ME1Slip=@ERR_ME1Slip, ERR_ME2RunHours=@ERR_ME2RunHours, ERR_ME2Revolutions=@ERR_ME2Revolutions, ERR_ME2FuelIndex=@ERR_ME2FuelIndex, ERR_ME2Slip=@ERR_ME2Slip, ERR_ME3RunHours=@ERR_ME3RunHours, ERR_ME3Revolutions=@ERR_ME3Revolutions, ERR_ME3FuelIndex=@ERR_ME3FuelIndex, ERR_ME3Slip=@ERR_ME3Slip, ERR_ME4RunHours=@ERR_ME4RunHours, ERR_ME4Revolutions=@ERR_ME4Revolutions, ERR_ME4FuelIndex=@ERR_ME4FuelIndex, ERR_ME4Slip=@ERR_ME4Slip, ERR_SGRunHours=@ERR_SGRunHours, ERR_SGPowerConsumed=@ERR_SGPowerConsumed, ERR_AE1RunHours=@ERR_AE1RunHours, ERR_AE1PowerConsumed=@ERR_AE1PowerConsumed, ERR_AE2RunHours=@ERR_AE2RunHours, ERR_AE2PowerConsumed=@ERR_AE2PowerConsumed, ERR_AE3RunHours=@ERR_AE3RunHours, ERR_AE3PowerConsumed=@ERR_AE3PowerConsumed, ERR_AE4RunHours=@ERR_AE4RunHours, ERR_AE4PowerConsumed=@ERR_AE4PowerConsumed, ERR_WeatherWind=@ERR_WeatherWind, ERR_WeatherWindForce=@ERR_WeatherWindForce, ERR_WeatherHullDirection=@ERR_WeatherHullDirection, ERR_WeatherSeaState=@ERR_WeatherSeaState, ERR_WeatherFactor=@ERR_WeatherFactor"
                    ' The second half of the SET list names all fifty fuel and oil columns. With
                    ' the first half, that makes 106 assignments, one for each parameter bound
                    ' below.
                    SQLString += ", ERR_HSFO180=@ERR_HSFO180, ERR_HSFO380=@ERR_HSFO380, ERR_LSFO180=@ERR_LSFO180, ERR_LSFO380=@ERR_LSFO380, ERR_MDO=@ERR_MDO, ERR_MDOCB=@ERR_MDOCB, ERR_MGO=@ERR_MGO, ERR_LS080=@ERR_LS080, ERR_LS700=@ERR_LS700, ERR_LS05080=@ERR_LS05080, ERR_LS05700=@ERR_LS05700, ERR_OLENGCYL=@ERR_OLENGCYL, ERR_OLENGCYLLSFO=@ERR_OLENGCYLLSFO, ERR_OLENGSYS=@ERR_OLENGSYS, ERR_OLENGSYSAUX=@ERR_OLENGSYSAUX, ERR_OLOTHERS=@ERR_OLOTHERS, ERR_OLGEARML100=@ERR_OLGEARML100, ERR_OLGEARML150=@ERR_OLGEARML150, ERR_OLGEARML220=@ERR_OLGEARML220, ERR_OLGEARML320=@ERR_OLGEARML320, ERR_OLGEARML460=@ERR_OLGEARML460, ERR_OLGEARSC220=@ERR_OLGEARSC220, ERR_OLGEARSC320=@ERR_OLGEARSC320, ERR_OLSTTUBBIO220=@ERR_OLSTTUBBIO220, ERR_OLTURBML1=@ERR_OLTURBML1, ERR_OLTURBML2=@ERR_OLTURBML2, ERR_OLTURBSC1=@ERR_OLTURBSC1, ERR_OLHYDRML015=@ERR_OLHYDRML015, ERR_OLHYDRML032=@ERR_OLHYDRML032, ERR_OLHYDRML046=@ERR_OLHYDRML046, ERR_OLHYDRML068=@ERR_OLHYDRML068, ERR_OLHYDRML100=@ERR_OLHYDRML100, ERR_OLCOMPML1=@ERR_OLCOMPML1, ERR_OLCOMPML2=@ERR_OLCOMPML2, ERR_OLCOMPSC1=@ERR_OLCOMPSC1, ERR_OLCOMPSC2=@ERR_OLCOMPSC2, ERR_OLREFRML1=@ERR_OLREFRML1, ERR_OLREFRML2=@ERR_OLREFRML2, ERR_OLREFRSC1=@ERR_OLREFRSC1, ERR_OLREFRSC2=@ERR_OLREFRSC2, ERR_OLTHERMA=@ERR_OLTHERMA, ERR_OLGREASE1=@ERR_OLGREASE1, ERR_OLGREASE2=@ERR_OLGREASE2, ERR_OLGREASE3=@ERR_OLGREASE3, ERR_OLSTTUBBIO100=@ERR_OLSTTUBBIO100, ERR_OLSTTUBBIO068=@ERR_OLSTTUBBIO068, ERR_OLGEARML068=@ERR_OLGEARML068, ERR_OLBOWTHBIO046=@ERR_OLBOWTHBIO046, ERR_OLGEARML680=@ERR_OLGEARML680, ERR_OLGEARML1000=@ERR_OLGEARML1000 WHERE ERR_ItemStamp=@ERR_ItemStamp"
                    ' A new command on the open connection. None of the SELECT's parameters carry
                    ' over.
                    MySQLCommand = New SqlClient.SqlCommand(SQLString, MySQLConnection)

                    ' Bound once but used twice, in the SET list and in the WHERE clause, since a
                    ' named parameter may appear more than once in one statement.
                    MySQLCommand.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)
                    ' There is no IsDeleted parameter. Adding one without a matching SET clause
                    ' would change nothing.
                    MySQLCommand.Parameters.AddWithValue("@ERR_IsCompleted", _IsCompleted)

                    MySQLCommand.Parameters.AddWithValue("@ERR_DRNumber", _DRNumber)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OwnerVoyageNumber", _OwnerVoyageNumber)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ChartererVoyageNumber", _ChartererVoyageNumber)
                    MySQLCommand.Parameters.AddWithValue("@ERR_HireStatus", _HireStatus)
                    ' Sent as DateTime, as in UpdateNew, so a loaded time part is written back
                    ' unchanged.
                    MySQLCommand.Parameters.AddWithValue("@ERR_DRDate", _DRDate)
                    MySQLCommand.Parameters.AddWithValue("@ERR_DRTypes", _DRTypes)

                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursSea", _TotalHoursSea)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursSeaME", _TotalHoursSeaME)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursManouvering", _TotalHoursManouvering)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursManouveringME", _TotalHoursManouveringME)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursAnchor", _TotalHoursAnchor)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursAnchorME", _TotalHoursAnchorME)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursPort", _TotalHoursPort)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalHoursPortME", _TotalHoursPortME)

                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalDistanceSea", _TotalDistanceSea)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalDistanceManouvering", _TotalDistanceManouvering)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalDistanceAnchor", _TotalDistanceAnchor)
                    MySQLCommand.Parameters.AddWithValue("@ERR_TotalDistancePort", _TotalDistancePort)

                    ' The CPP and ME Double fields go as float and the RunHours fields as real,
                    ' the same typing as the INSERT uses.
                    MySQLCommand.Parameters.AddWithValue("@ERR_CPPTechnicalDistance", _CPPTechnicalDistance)
                    MySQLCommand.Parameters.AddWithValue("@ERR_CPPRevolutions", _CPPRevolutions)
                    MySQLCommand.Parameters.AddWithValue("@ERR_CPPFuelIndex", _CPPFuelIndex)
                    MySQLCommand.Parameters.AddWithValue("@ERR_CPPSlip", _CPPSlip)
                    MySQLCommand.Parameters.AddWithValue("@ERR_CPPRunHoursSea", _CPPRunHoursSea)

                    MySQLCommand.Parameters.AddWithValue("@ERR_ME1RunHours", _ME1RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME1Revolutions", _ME1Revolutions)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME1FuelIndex", _ME1FuelIndex)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME1Slip", _ME1Slip)

                    MySQLCommand.Parameters.AddWithValue("@ERR_ME2RunHours", _ME2RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME2Revolutions", _ME2Revolutions)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME2FuelIndex", _ME2FuelIndex)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME2Slip", _ME2Slip)

                    MySQLCommand.Parameters.AddWithValue("@ERR_ME3RunHours", _ME3RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME3Revolutions", _ME3Revolutions)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME3FuelIndex", _ME3FuelIndex)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME3Slip", _ME3Slip)

                    MySQLCommand.Parameters.AddWithValue("@ERR_ME4RunHours", _ME4RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME4Revolutions", _ME4Revolutions)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME4FuelIndex", _ME4FuelIndex)
                    MySQLCommand.Parameters.AddWithValue("@ERR_ME4Slip", _ME4Slip)

                    MySQLCommand.Parameters.AddWithValue("@ERR_SGRunHours", _SGRunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_SGPowerConsumed", _SGPowerConsumed)

                    MySQLCommand.Parameters.AddWithValue("@ERR_AE1RunHours", _AE1RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_AE1PowerConsumed", _AE1PowerConsumed)

                    MySQLCommand.Parameters.AddWithValue("@ERR_AE2RunHours", _AE2RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_AE2PowerConsumed", _AE2PowerConsumed)

                    MySQLCommand.Parameters.AddWithValue("@ERR_AE3RunHours", _AE3RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_AE3PowerConsumed", _AE3PowerConsumed)

                    MySQLCommand.Parameters.AddWithValue("@ERR_AE4RunHours", _AE4RunHours)
                    MySQLCommand.Parameters.AddWithValue("@ERR_AE4PowerConsumed", _AE4PowerConsumed)

                    MySQLCommand.Parameters.AddWithValue("@ERR_WeatherWind", _WeatherWind)
                    MySQLCommand.Parameters.AddWithValue("@ERR_WeatherWindForce", _WeatherWindForce)
                    MySQLCommand.Parameters.AddWithValue("@ERR_WeatherHullDirection", _WeatherHullDirection)
                    MySQLCommand.Parameters.AddWithValue("@ERR_WeatherSeaState", _WeatherSeaState)
                    MySQLCommand.Parameters.AddWithValue("@ERR_WeatherFactor", _WeatherFactor)

                    MySQLCommand.Parameters.AddWithValue("@ERR_HSFO180", _HSFO180)
                    MySQLCommand.Parameters.AddWithValue("@ERR_HSFO380", _HSFO380)
                    MySQLCommand.Parameters.AddWithValue("@ERR_LSFO180", _LSFO180)
                    MySQLCommand.Parameters.AddWithValue("@ERR_LSFO380", _LSFO380)

                    MySQLCommand.Parameters.AddWithValue("@ERR_MDO", _MDO)
                    MySQLCommand.Parameters.AddWithValue("@ERR_MDOCB", _MDOCB)
                    MySQLCommand.Parameters.AddWithValue("@ERR_MGO", _MGO)

                    MySQLCommand.Parameters.AddWithValue("@ERR_LS080", _LS080)
                    MySQLCommand.Parameters.AddWithValue("@ERR_LS700", _LS700)
                    MySQLCommand.Parameters.AddWithValue("@ERR_LS05080", _LS05080)
                    MySQLCommand.Parameters.AddWithValue("@ERR_LS05700", _LS05700)

                    MySQLCommand.Parameters.AddWithValue("@ERR_OLENGCYL", _OLENGCYL)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLENGCYLLSFO", _OLENGCYLLSFO)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLENGSYS", _OLENGSYS)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLENGSYSAUX", _OLENGSYSAUX)

                    MySQLCommand.Parameters.AddWithValue("@ERR_OLOTHERS", _OLOTHERS)

                    ' Every oil field is bound here, as in UpdateNew. The SET list matches by
                    ' name, so the out-of-group placement of OLGEARML068 and the others has no
                    ' effect on this statement.
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML068", _OLGEARML068)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML100", _OLGEARML100)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML150", _OLGEARML150)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML220", _OLGEARML220)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML320", _OLGEARML320)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML460", _OLGEARML460)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML680", _OLGEARML680)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARML1000", _OLGEARML1000)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARSC220", _OLGEARSC220)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGEARSC320", _OLGEARSC320)

                    MySQLCommand.Parameters.AddWithValue("@ERR_OLSTTUBBIO220", _OLSTTUBBIO220)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLSTTUBBIO100", _OLSTTUBBIO100)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLSTTUBBIO068", _OLSTTUBBIO068)

                    MySQLCommand.Parameters.AddWithValue("@ERR_OLBOWTHBIO046", _OLBOWTHBIO046)

                    MySQLCommand.Parameters.AddWithValue("@ERR_OLTURBML1", _OLTURBML1)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLTURBML2", _OLTURBML2)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLTURBSC1", _OLTURBSC1)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLHYDRML015", _OLHYDRML015)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLHYDRML032", _OLHYDRML032)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLHYDRML046", _OLHYDRML046)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLHYDRML068", _OLHYDRML068)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLHYDRML100", _OLHYDRML100)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLCOMPML1", _OLCOMPML1)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLCOMPML2", _OLCOMPML2)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLCOMPSC1", _OLCOMPSC1)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLCOMPSC2", _OLCOMPSC2)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLREFRML1", _OLREFRML1)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLREFRML2", _OLREFRML2)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLREFRSC1", _OLREFRSC1)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLREFRSC2", _OLREFRSC2)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLTHERMA", _OLTHERMA)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGREASE1", _OLGREASE1)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGREASE2", _OLGREASE2)
                    MySQLCommand.Parameters.AddWithValue("@ERR_OLGREASE3", _OLGREASE3)

                    ' Normally 1. It can be more if several rows share the stamp, since the WHERE
                    ' clause matches all of them.
                    NumAffected = MySQLCommand.ExecuteNonQuery()
                    ' Closed before logging, as in UpdateNew.
                    MySQLConnection.Close()

                    ' Logged as synchronized whenever the UPDATE ran without an exception, even if
                    ' NumAffected is 0.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return NumAffected

                End If

                ' No row has this stamp, so the item must go through UpdateNew first. This is
                ' logged as an error with code -2.
                MyDataReader.Close()
                ' The reader is still open on this path and is closed before the connection.
                MySQLConnection.Close()
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -2
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                ' -2 is specific to UpdateEdit. No other method in this class returns it.
                Return -2

            Catch ex As Exception
                ' Swallowed like in UpdateNew. The function returns 0 and the export log is left
                ' as it was.
                MySQLConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "_clsExERReportItem_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        Else

            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            ' This is the same -4 path as in UpdateNew, and no connection is attempted.
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Soft delete: only ERR_IsDeleted becomes True and the row stays in the table. It returns the
    ''' affected row count, -3 if no row has the stamp, -4 with no connection string, and 0 when an
    ''' exception is caught.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        ' The same existence check runs first, so the flag is never written for a stamp the table
        ' does not have.
        If _ConnectionString <> "" Then
            Dim SQLString As String
            Dim MyConnectionString As String
            Dim NumAffected As Integer

            Dim MySQLConnection As SqlClient.SqlConnection
            Dim MySQLCommand As SqlClient.SqlCommand
            Dim MyDataReader As SqlClient.SqlDataReader

            MyConnectionString = _ConnectionString
            MySQLConnection = New SqlClient.SqlConnection(MyConnectionString)
            SQLString = "SELECT ERR_ItemStamp FROM ERReportItems WHERE ERR_ItemStamp=@ERR_ItemStamp"
            MySQLCommand = New SqlClient.SqlCommand(SQLString, MySQLConnection)
            MySQLCommand.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)

            Try
                MySQLConnection.Open()
                MyDataReader = MySQLCommand.ExecuteReader

                ' A hit leads to the flag-only UPDATE. A miss drops to the -3 path after the End
                ' If.
                If MyDataReader.Read Then
                    MyDataReader.Close()
                    ' Only the flag column is written. The other columns keep their stored values,
                    ' whatever this object holds.
                    SQLString = "UPDATE ERReportItems SET ERR_IsDeleted=@ERR_IsDeleted WHERE ERR_ItemStamp=@ERR_ItemStamp"
                    ' A new command with its own two parameters. The SELECT's parameter does not
                    ' carry over.
                    MySQLCommand = New SqlClient.SqlCommand(SQLString, MySQLConnection)

                    ' The in-memory flag is set before the write. It stays True even if
                    ' ExecuteNonQuery throws and the row is left unchanged.
                    _IsDeleted = True
                    ' Only two parameters are bound, matching the two names in the statement. None
                    ' of the report fields are sent.
                    MySQLCommand.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)
                    MySQLCommand.Parameters.AddWithValue("@ERR_IsDeleted", _IsDeleted)

                    ' Counts every row whose stamp matches. Writing True over a row that is
                    ' already True still counts that row.
                    NumAffected = MySQLCommand.ExecuteNonQuery()
                    MySQLConnection.Close()

                    ' Logged as synchronized even when the row was already marked deleted.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return NumAffected

                End If

                ' No row has this stamp. Logged with code -3, the same code UpdateUnDelete uses.
                MyDataReader.Close()
                MySQLConnection.Close()
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -3
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return -3

            Catch ex As Exception
                ' Returns 0 and leaves the export log unchanged. The in-memory flag may already be
                ' True.
                MySQLConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "_clsExERReportItem_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try

        Else

            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            ' No connection is opened, and _IsDeleted stays as it was, since the flag changes only
            ' inside the Try.
            Return -4

        End If
    End Function
    ''' <summary>
    ''' Restores a soft-deleted row by setting ERR_IsDeleted to False. It returns the affected row
    ''' count, -3 if no row has the stamp, -4 with no connection string, and 0 when an exception is
    ''' caught.
    ''' </summary>
    Public Function UpdateUnDelete(ByVal SyncFileName As String) As Integer
        ' This mirrors UpdateDelete: the same existence check and the same single-column UPDATE,
        ' but with the opposite flag value.
        If _ConnectionString <> "" Then
            Dim SQLString As String
            Dim MyConnectionString As String
            Dim NumAffected As Integer

            Dim MySQLConnection As SqlClient.SqlConnection
            Dim MySQLCommand As SqlClient.SqlCommand
            Dim MyDataReader As SqlClient.SqlDataReader

            MyConnectionString = _ConnectionString
            MySQLConnection = New SqlClient.SqlConnection(MyConnectionString)
            SQLString = "SELECT ERR_ItemStamp FROM ERReportItems WHERE ERR_ItemStamp=@ERR_ItemStamp"
            MySQLCommand = New SqlClient.SqlCommand(SQLString, MySQLConnection)
            MySQLCommand.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)

            Try
                MySQLConnection.Open()
                MyDataReader = MySQLCommand.ExecuteReader

                If MyDataReader.Read Then
                    ' Closed before the UPDATE below runs on the same connection.
                    MyDataReader.Close()
                    ' The statement text is identical to the one in UpdateDelete. Only the bound
                    ' flag value differs.
                    SQLString = "UPDATE ERReportItems SET ERR_IsDeleted=@ERR_IsDeleted WHERE ERR_ItemStamp=@ERR_ItemStamp"
                    MySQLCommand = New SqlClient.SqlCommand(SQLString, MySQLConnection)
                    ' Set before the write, so the object reports not-deleted even if the UPDATE
                    ' throws.
                    _IsDeleted = False
                    ' Only the stamp and the flag are sent. The report fields in memory are not
                    ' written, even if they differ from the row.
                    MySQLCommand.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)
                    MySQLCommand.Parameters.AddWithValue("@ERR_IsDeleted", _IsDeleted)
                    ' Counts matched rows, so a row that was never deleted still gives 1 here.
                    NumAffected = MySQLCommand.ExecuteNonQuery()
                    MySQLConnection.Close()

                    ' Logged as synchronized even when the row was not deleted to begin with.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return NumAffected

                End If

                ' Code -3 is shared with UpdateDelete, so the log alone does not show which of the
                ' two failed.
                MyDataReader.Close()
                MySQLConnection.Close()
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -3
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return -3

            Catch ex As Exception
                ' Returns 0 and leaves the export log unchanged.
                MySQLConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "_clsExERReportItem_UpdateUndelete", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            ' As on the -4 path of UpdateDelete, the in-memory flag is left unchanged here.
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Read only by Dispose(Boolean). No other member checks it, so the Update methods still run
    ''' after Dispose.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing is released in either branch. Connections are opened and closed inside each
        ' method, and ExportLogger is not disposed here.
        If Not Me.disposedValue Then
        End If
        ' Set on every call, so a second Dispose does the same nothing as the first.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ''' <summary>
    ''' Marks the object disposed. It closes no connection, since none is held between calls.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The True argument has no effect, since Dispose(Boolean) ignores it and only sets the
        ' flag.
        Dispose(True)
        ' No finalizer is declared in this class, so this call only matters for a derived class
        ' that adds one.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
