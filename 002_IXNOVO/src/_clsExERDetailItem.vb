' Keeps one ERDetailItems row in memory as typed fields and moves it between that SQL Server table
' and the application, reporting each write attempt to a clsExportLogger. A caller first builds an
' instance in one of two ways: blank, with a fresh GUID stamp, or loaded from the row whose
' ERD_ItemStamp matches a given stamp. NULL columns load as zero, an empty string, "-" or today's
' date. The caller then sets properties and calls UpdateNew, UpdateEdit, UpdateDelete or
' UpdateUnDelete. Each of these first checks by ERD_ItemStamp whether the row exists and writes
' only when that matches the operation. On a write it returns ExecuteNonQuery's row count, and
' when it declines it returns a negative code. On every path each of the four methods sets the
' logger's status properties and calls its UpdateEditEntry(False) before leaving.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class _clsExERDetailItem
    Implements IDisposable

    ''' <summary>
    ''' Holds the stamp given to the constructor, which also hands it to the clsExportLogger built
    ''' there. Assigning the property later changes only this copy. ExportLogger was created from
    ''' the constructor's argument and is not rebuilt.
    ''' </summary>
    Private _ExportLoggerItemStamp As String
    ''' <summary>
    ''' Key of the row. Every SELECT, UPDATE and INSERT in this class matches or writes
    ''' ERD_ItemStamp from this field. A blank record gets Guid.NewGuid.ToString, a 36-character
    ''' hyphenated string. The loading constructor keeps the caller's stamp only when the row is
    ''' found or when no connection string is given.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' Soft-delete flag mirrored from ERD_IsDeleted; no method here removes a row. After the
    ''' INSERT, only UpdateDelete and UpdateUnDelete write this column. UpdateEdit leaves it out of
    ''' its SET list, so editing a record never changes whether it counts as deleted.
    ''' </summary>
    Private _IsDeleted As Boolean

    ' Extra ER Detail
    Private _DRNumber As String
    ''' <summary>
    ''' The only Integer data field, loaded with CType through the Visual Basic runtime conversion.
    ''' A stored value beyond the Integer range raises OverflowException inside the constructor's
    ''' Try. A decimal value is rounded to even, so 2.5 loads as 2 and 3.5 as 4.
    ''' </summary>
    Private _DRItemCount As Integer
    Private _DRItemNumber As String
    Private _HireStatus As String
    ''' <summary>
    ''' Falls back to Date.Today, whose time part is midnight, both for a blank record and when
    ''' ERD_DRItemDate is NULL. A NULL date therefore reads back as the day the object was built,
    ''' not as an empty value.
    ''' </summary>
    Private _DRItemDate As Date
    Private _DRItemType As String
    ''' <summary>
    ''' The numeric fields from here on are Single unless declared Double. Single keeps about seven
    ''' significant digits, so 1234567.89 is held as 1234567.875, and the Update methods write that
    ''' narrowed value back.
    ''' </summary>
    Private _TotalDuration As Single
    Private _TotalRunHoursME As Single
    Private _TotalRunHoursAE As Single
    Private _TotalDistance As Single
    ''' <summary>
    ''' The text fields _WeatherWind and _WeatherHullDirection get "-" instead of "" in every
    ''' default and NULL branch of both constructors. A caller testing for an unset value must
    ''' compare against "-".
    ''' </summary>
    Private _WeatherWind As String
    Private _WeatherWindForce As Single
    Private _WeatherHullDirection As String
    Private _WeatherSeaState As Single
    Private _WeatherFactor As Single
    Private _DraftFWD As Single
    Private _DraftAFT As Single
    ''' <summary>
    ''' The four CPP fields and the Revolutions, FuelIndex and Slip fields of ME1 to ME4 are Double;
    ''' the other numeric fields are Single. AddWithValue infers SQL float for Double and SQL real
    ''' for Single, so changing a declared type here also changes the parameter type the server
    ''' receives.
    ''' </summary>
    Private _CPPTechnicalDistance As Double
    Private _CPPRevolutions As Double
    Private _CPPFuelIndex As Double
    Private _CPPSlip As Double
    ''' <summary>
    ''' ME1 to ME4 each have one Single RunHours field and three Double fields. All four blocks go
    ''' through the load, default and write paths in the same way, so a fifth block would need
    ''' entries in every constructor branch, the INSERT text, the UPDATE text and both parameter
    ''' lists.
    ''' </summary>
    Private _ME1RunHours As Single
    Private _ME1Revolutions As Double
    Private _ME1FuelIndex As Double
    Private _ME1Slip As Double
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
    ''' SG and AE1 to AE4 each pair a RunHours field with a PowerConsumed field, all Single.
    ''' TotalRunHoursAE is stored on its own; no code here adds the AE run hours together to produce
    ''' it.
    ''' </summary>
    Private _SGRunHours As Single
    Private _SGPowerConsumed As Single
    Private _AE1RunHours As Single
    Private _AE1PowerConsumed As Single
    Private _AE2RunHours As Single
    Private _AE2PowerConsumed As Single
    Private _AE3RunHours As Single
    Private _AE3PowerConsumed As Single
    Private _AE4RunHours As Single
    Private _AE4PowerConsumed As Single
    Private _SurveyCorrectionME As Single
    ''' <summary>
    ''' First of eleven names, HSFO180 through LS05700, that recur in four forms: plain, then with
    ''' the _ME, _AE and _OT suffixes. Each form is a separate Single with its own ERD_-prefixed
    ''' column. No code here derives the plain value from the three suffixed ones.
    ''' </summary>
    Private _HSFO180 As Single
    Private _HSFO380 As Single
    Private _LSFO180 As Single
    Private _LSFO380 As Single
    Private _MDO As Single
    Private _MDOCB As Single
    Private _MGO As Single
    Private _LS080 As Single
    ''' <summary>
    ''' LS700, LS05080 and LS05700, in all four forms, are declared beside LS080. The INSERT,
    ''' however, places their twelve placeholders at the very end of its VALUES list, and that order
    ''' has to match the table's column order.
    ''' </summary>
    Private _LS700 As Single
    Private _LS05080 As Single
    Private _LS05700 As Single
    Private _HSFO180_ME As Single
    Private _HSFO380_ME As Single
    Private _LSFO180_ME As Single
    Private _LSFO380_ME As Single
    Private _MDO_ME As Single
    Private _MDOCB_ME As Single
    Private _MGO_ME As Single
    Private _LS080_ME As Single
    Private _LS700_ME As Single
    Private _LS05080_ME As Single
    Private _LS05700_ME As Single
    Private _HSFO180_AE As Single
    Private _HSFO380_AE As Single
    Private _LSFO180_AE As Single
    Private _LSFO380_AE As Single
    Private _MDO_AE As Single
    Private _MDOCB_AE As Single
    Private _MGO_AE As Single
    Private _LS080_AE As Single
    Private _LS700_AE As Single
    Private _LS05080_AE As Single
    Private _LS05700_AE As Single
    Private _HSFO180_OT As Single
    Private _HSFO380_OT As Single
    Private _LSFO180_OT As Single
    Private _LSFO380_OT As Single
    Private _MDO_OT As Single
    Private _MDOCB_OT As Single
    Private _MGO_OT As Single
    Private _LS080_OT As Single
    Private _LS700_OT As Single
    Private _LS05080_OT As Single
    Private _LS05700_OT As Single
    ''' <summary>
    ''' The OL-prefixed Single fields follow. In both the INSERT and the UPDATE text, OLSTTUBBIO100,
    ''' OLSTTUBBIO068, OLGEARML068, OLBOWTHBIO046, OLGEARML680 and OLGEARML1000 come after OLGREASE3
    ''' rather than beside their siblings. Only the INSERT depends on that position.
    ''' </summary>
    Private _OLENGCYL As Single
    Private _OLENGCYLLSFO As Single
    Private _OLENGSYS As Single
    Private _OLENGSYSAUX As Single
    Private _OLOTHERS As Single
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
    Private _OLSTTUBBIO220 As Single
    Private _OLSTTUBBIO100 As Single
    Private _OLSTTUBBIO068 As Single
    Private _OLBOWTHBIO046 As Single
    Private _OLTURBML1 As Single
    Private _OLTURBML2 As Single
    Private _OLTURBSC1 As Single
    Private _OLHYDRML015 As Single
    Private _OLHYDRML032 As Single
    Private _OLHYDRML046 As Single
    Private _OLHYDRML068 As Single
    Private _OLHYDRML100 As Single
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
    ''' VB treats Nothing and "" as equal here, so either one makes every Update method log an error
    ''' and return -4 without opening a connection. The loading constructor also clears this field
    ''' after any exception, which turns later writes on that object into -4.
    ''' </summary>
    Private _ConnectionString As String

    ''' <summary>
    ''' Public field, created in both constructors from the same stamp and connection string. The
    ''' four Update methods set its Synchronized, SyncFileName and, on failure, SyncError
    ''' properties, then call UpdateEditEntry(False). Replacing it from outside changes which object
    ''' receives those calls.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Plain get and set over the stored stamp. Nothing in this class reads the value after
    ''' construction, so assigning it only affects what callers read back.
    ''' </summary>
    Public Property ExportLoggerItemStamp() As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' Setting ItemStamp points every later Update call at the row carrying that stamp. It does not
    ''' reload the other fields, so UpdateEdit would copy this object's current values onto that
    ''' other row.
    ''' </summary>
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' Writable from outside, but only UpdateNew sends the caller's value to the table.
    ''' UpdateDelete and UpdateUnDelete overwrite it with True or False just before writing, and
    ''' UpdateEdit ignores it.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' DRNumber and the other String properties accept Nothing. AddWithValue with a Nothing value
    ''' leaves the parameter without a value, the server then rejects the statement for a parameter
    ''' that was not supplied, and the Update method ends in its Catch.
    ''' </summary>
    Public Property DRNumber() As String
        Get
            Return _DRNumber
        End Get
        Set(ByVal value As String)
            _DRNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Sent through AddWithValue as an Int parameter. Any Integer is accepted; no range check
    ''' happens before the write.
    ''' </summary>
    Public Property DRItemCount() As Integer
        Get
            Return _DRItemCount
        End Get
        Set(ByVal value As Integer)
            _DRItemCount = value
        End Set
    End Property

    Public Property DRItemNumber() As String
        Get
            Return _DRItemNumber
        End Get
        Set(ByVal value As String)
            _DRItemNumber = value
        End Set
    End Property

    Public Property HireStatus() As String
        Get
            Return _HireStatus
        End Get
        Set(ByVal value As String)
            _HireStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Sent as a DateTime parameter, so a time part set by the caller is written as well. Dates
    ''' produced by the constructors always carry midnight.
    ''' </summary>
    Public Property DRItemDate() As Date
        Get
            Return _DRItemDate
        End Get
        Set(ByVal value As Date)
            _DRItemDate = value
        End Set
    End Property

    Public Property DRItemType() As String
        Get
            Return _DRItemType
        End Get
        Set(ByVal value As String)
            _DRItemType = value
        End Set
    End Property

    ''' <summary>
    ''' Held and written as Single (SQL real). No code here ties this total to the per-engine run
    ''' hours or distances, so the figures agree only if the caller sets them in step.
    ''' </summary>
    Public Property TotalDuration() As Single
        Get
            Return _TotalDuration
        End Get
        Set(ByVal value As Single)
            _TotalDuration = value
        End Set
    End Property

    Public Property TotalRunHoursME() As Single
        Get
            Return _TotalRunHoursME
        End Get
        Set(ByVal value As Single)
            _TotalRunHoursME = value
        End Set
    End Property

    Public Property TotalRunHoursAE() As Single
        Get
            Return _TotalRunHoursAE
        End Get
        Set(ByVal value As Single)
            _TotalRunHoursAE = value
        End Set
    End Property

    Public Property TotalDistance() As Single
        Get
            Return _TotalDistance
        End Get
        Set(ByVal value As Single)
            _TotalDistance = value
        End Set
    End Property

    ''' <summary>
    ''' Written as text exactly as held. A record built or loaded with no value sends "-" rather
    ''' than an empty string or NULL.
    ''' </summary>
    Public Property WeatherWind() As String
        Get
            Return _WeatherWind
        End Get
        Set(ByVal value As String)
            _WeatherWind = value
        End Set
    End Property

    Public Property WeatherWindForce() As Single
        Get
            Return _WeatherWindForce
        End Get
        Set(ByVal value As Single)
            _WeatherWindForce = value
        End Set
    End Property

    ''' <summary>
    ''' Same "-" default as WeatherWind, in the blank record, the NULL fallback and every default
    ''' branch.
    ''' </summary>
    Public Property WeatherHullDirection() As String
        Get
            Return _WeatherHullDirection
        End Get
        Set(ByVal value As String)
            _WeatherHullDirection = value
        End Set
    End Property

    Public Property WeatherSeaState() As Single
        Get
            Return _WeatherSeaState
        End Get
        Set(ByVal value As Single)
            _WeatherSeaState = value
        End Set
    End Property

    Public Property WeatherFactor() As Single
        Get
            Return _WeatherFactor
        End Get
        Set(ByVal value As Single)
            _WeatherFactor = value
        End Set
    End Property

    Public Property DraftFWD() As Single
        Get
            Return _DraftFWD
        End Get
        Set(ByVal value As Single)
            _DraftFWD = value
        End Set
    End Property

    Public Property DraftAFT() As Single
        Get
            Return _DraftAFT
        End Get
        Set(ByVal value As Single)
            _DraftAFT = value
        End Set
    End Property

    ''' <summary>
    ''' Double property. Assigning a Single or Integer widens without loss, and the value goes to
    ''' the server as SQL float.
    ''' </summary>
    Public Property CPPTechnicalDistance() As Double
        Get
            Return _CPPTechnicalDistance
        End Get
        Set(ByVal value As Double)
            _CPPTechnicalDistance = value
        End Set
    End Property

    Public Property CPPRevolutions() As Double
        Get
            Return _CPPRevolutions
        End Get
        Set(ByVal value As Double)
            _CPPRevolutions = value
        End Set
    End Property

    Public Property CPPFuelIndex() As Double
        Get
            Return _CPPFuelIndex
        End Get
        Set(ByVal value As Double)
            _CPPFuelIndex = value
        End Set
    End Property

    Public Property CPPSlip() As Double
        Get
            Return _CPPSlip
        End Get
        Set(ByVal value As Double)
            _CPPSlip = value
        End Set
    End Property

    ''' <summary>
    ''' Single while its three ME1 siblings are Double. The property type decides both the
    ''' conversion on load and the SQL type inferred on write.
    ''' </summary>
    Public Property ME1RunHours() As Single
        Get
            Return _ME1RunHours
        End Get
        Set(ByVal value As Single)
            _ME1RunHours = value
        End Set
    End Property

    Public Property ME1Revolutions() As Double
        Get
            Return _ME1Revolutions
        End Get
        Set(ByVal value As Double)
            _ME1Revolutions = value
        End Set
    End Property

    Public Property ME1FuelIndex() As Double
        Get
            Return _ME1FuelIndex
        End Get
        Set(ByVal value As Double)
            _ME1FuelIndex = value
        End Set
    End Property

    Public Property ME1Slip() As Double
        Get
            Return _ME1Slip
        End Get
        Set(ByVal value As Double)
            _ME1Slip = value
        End Set
    End Property

    Public Property ME2RunHours() As Single
        Get
            Return _ME2RunHours
        End Get
        Set(ByVal value As Single)
            _ME2RunHours = value
        End Set
    End Property

    Public Property ME2Revolutions() As Double
        Get
            Return _ME2Revolutions
        End Get
        Set(ByVal value As Double)
            _ME2Revolutions = value
        End Set
    End Property

    Public Property ME2FuelIndex() As Double
        Get
            Return _ME2FuelIndex
        End Get
        Set(ByVal value As Double)
            _ME2FuelIndex = value
        End Set
    End Property

    Public Property ME2Slip() As Double
        Get
            Return _ME2Slip
        End Get
        Set(ByVal value As Double)
            _ME2Slip = value
        End Set
    End Property

    Public Property ME3RunHours() As Single
        Get
            Return _ME3RunHours
        End Get
        Set(ByVal value As Single)
            _ME3RunHours = value
        End Set
    End Property

    Public Property ME3Revolutions() As Double
        Get
            Return _ME3Revolutions
        End Get
        Set(ByVal value As Double)
            _ME3Revolutions = value
        End Set
    End Property

    Public Property ME3FuelIndex() As Double
        Get
            Return _ME3FuelIndex
        End Get
        Set(ByVal value As Double)
            _ME3FuelIndex = value
        End Set
    End Property

    Public Property ME3Slip() As Double
        Get
            Return _ME3Slip
        End Get
        Set(ByVal value As Double)
            _ME3Slip = value
        End Set
    End Property

    Public Property ME4RunHours() As Single
        Get
            Return _ME4RunHours
        End Get
        Set(ByVal value As Single)
            _ME4RunHours = value
        End Set
    End Property

    Public Property ME4Revolutions() As Double
        Get
            Return _ME4Revolutions
        End Get
        Set(ByVal value As Double)
            _ME4Revolutions = value
        End Set
    End Property

    Public Property ME4FuelIndex() As Double
        Get
            Return _ME4FuelIndex
        End Get
        Set(ByVal value As Double)
            _ME4FuelIndex = value
        End Set
    End Property

    Public Property ME4Slip() As Double
        Get
            Return _ME4Slip
        End Get
        Set(ByVal value As Double)
            _ME4Slip = value
        End Set
    End Property

    ''' <summary>
    ''' SG values are read and written like the AE pairs. NULL loads as 0, and that 0 is written
    ''' back as a real value, not NULL.
    ''' </summary>
    Public Property SGRunHours() As Single
        Get
            Return _SGRunHours
        End Get
        Set(ByVal value As Single)
            _SGRunHours = value
        End Set
    End Property

    Public Property SGPowerConsumed() As Single
        Get
            Return _SGPowerConsumed
        End Get
        Set(ByVal value As Single)
            _SGPowerConsumed = value
        End Set
    End Property

    Public Property AE1RunHours() As Single
        Get
            Return _AE1RunHours
        End Get
        Set(ByVal value As Single)
            _AE1RunHours = value
        End Set
    End Property

    Public Property AE1PowerConsumed() As Single
        Get
            Return _AE1PowerConsumed
        End Get
        Set(ByVal value As Single)
            _AE1PowerConsumed = value
        End Set
    End Property

    Public Property AE2RunHours() As Single
        Get
            Return _AE2RunHours
        End Get
        Set(ByVal value As Single)
            _AE2RunHours = value
        End Set
    End Property

    Public Property AE2PowerConsumed() As Single
        Get
            Return _AE2PowerConsumed
        End Get
        Set(ByVal value As Single)
            _AE2PowerConsumed = value
        End Set
    End Property

    Public Property AE3RunHours() As Single
        Get
            Return _AE3RunHours
        End Get
        Set(ByVal value As Single)
            _AE3RunHours = value
        End Set
    End Property

    Public Property AE3PowerConsumed() As Single
        Get
            Return _AE3PowerConsumed
        End Get
        Set(ByVal value As Single)
            _AE3PowerConsumed = value
        End Set
    End Property

    Public Property AE4RunHours() As Single
        Get
            Return _AE4RunHours
        End Get
        Set(ByVal value As Single)
            _AE4RunHours = value
        End Set
    End Property

    Public Property AE4PowerConsumed() As Single
        Get
            Return _AE4PowerConsumed
        End Get
        Set(ByVal value As Single)
            _AE4PowerConsumed = value
        End Set
    End Property

    ''' <summary>
    ''' The plain form is stored independently of HSFO180_ME, HSFO180_AE and HSFO180_OT. No code
    ''' here sums the three to produce it, so the caller sets each one itself.
    ''' </summary>
    Public Property HSFO180() As Single
        Get
            Return _HSFO180
        End Get
        Set(ByVal value As Single)
            _HSFO180 = value
        End Set
    End Property

    Public Property HSFO380() As Single
        Get
            Return _HSFO380
        End Get
        Set(ByVal value As Single)
            _HSFO380 = value
        End Set
    End Property

    Public Property LSFO180() As Single
        Get
            Return _LSFO180
        End Get
        Set(ByVal value As Single)
            _LSFO180 = value
        End Set
    End Property

    Public Property LSFO380() As Single
        Get
            Return _LSFO380
        End Get
        Set(ByVal value As Single)
            _LSFO380 = value
        End Set
    End Property

    Public Property MDO() As Single
        Get
            Return _MDO
        End Get
        Set(ByVal value As Single)
            _MDO = value
        End Set
    End Property

    Public Property MDOCB() As Single
        Get
            Return _MDOCB
        End Get
        Set(ByVal value As Single)
            _MDOCB = value
        End Set
    End Property

    Public Property MGO() As Single
        Get
            Return _MGO
        End Get
        Set(ByVal value As Single)
            _MGO = value
        End Set
    End Property

    Public Property LS080() As Single
        Get
            Return _LS080
        End Get
        Set(ByVal value As Single)
            _LS080 = value
        End Set
    End Property

    Public Property LS700() As Single
        Get
            Return _LS700
        End Get
        Set(ByVal value As Single)
            _LS700 = value
        End Set
    End Property

    Public Property LS05080() As Single
        Get
            Return _LS05080
        End Get
        Set(ByVal value As Single)
            _LS05080 = value
        End Set
    End Property

    Public Property LS05700() As Single
        Get
            Return _LS05700
        End Get
        Set(ByVal value As Single)
            _LS05700 = value
        End Set
    End Property

    ''' <summary>
    ''' First of the _ME copies of the eleven-name group. They behave like the plain forms: Single,
    ''' NULL to 0 on load, sent as real.
    ''' </summary>
    Public Property HSFO180_ME() As Single
        Get
            Return _HSFO180_ME
        End Get
        Set(ByVal value As Single)
            _HSFO180_ME = value
        End Set
    End Property

    Public Property HSFO380_ME() As Single
        Get
            Return _HSFO380_ME
        End Get
        Set(ByVal value As Single)
            _HSFO380_ME = value
        End Set
    End Property

    Public Property LSFO180_ME() As Single
        Get
            Return _LSFO180_ME
        End Get
        Set(ByVal value As Single)
            _LSFO180_ME = value
        End Set
    End Property

    Public Property LSFO380_ME() As Single
        Get
            Return _LSFO380_ME
        End Get
        Set(ByVal value As Single)
            _LSFO380_ME = value
        End Set
    End Property

    Public Property MDO_ME() As Single
        Get
            Return _MDO_ME
        End Get
        Set(ByVal value As Single)
            _MDO_ME = value
        End Set
    End Property

    Public Property MDOCB_ME() As Single
        Get
            Return _MDOCB_ME
        End Get
        Set(ByVal value As Single)
            _MDOCB_ME = value
        End Set
    End Property

    Public Property MGO_ME() As Single
        Get
            Return _MGO_ME
        End Get
        Set(ByVal value As Single)
            _MGO_ME = value
        End Set
    End Property

    Public Property LS080_ME() As Single
        Get
            Return _LS080_ME
        End Get
        Set(ByVal value As Single)
            _LS080_ME = value
        End Set
    End Property

    Public Property LS700_ME() As Single
        Get
            Return _LS700_ME
        End Get
        Set(ByVal value As Single)
            _LS700_ME = value
        End Set
    End Property

    Public Property LS05080_ME() As Single
        Get
            Return _LS05080_ME
        End Get
        Set(ByVal value As Single)
            _LS05080_ME = value
        End Set
    End Property

    Public Property LS05700_ME() As Single
        Get
            Return _LS05700_ME
        End Get
        Set(ByVal value As Single)
            _LS05700_ME = value
        End Set
    End Property

    Public Property HSFO180_AE() As Single
        Get
            Return _HSFO180_AE
        End Get
        Set(ByVal value As Single)
            _HSFO180_AE = value
        End Set
    End Property

    Public Property HSFO380_AE() As Single
        Get
            Return _HSFO380_AE
        End Get
        Set(ByVal value As Single)
            _HSFO380_AE = value
        End Set
    End Property

    Public Property LSFO180_AE() As Single
        Get
            Return _LSFO180_AE
        End Get
        Set(ByVal value As Single)
            _LSFO180_AE = value
        End Set
    End Property

    Public Property LSFO380_AE() As Single
        Get
            Return _LSFO380_AE
        End Get
        Set(ByVal value As Single)
            _LSFO380_AE = value
        End Set
    End Property

    Public Property MDO_AE() As Single
        Get
            Return _MDO_AE
        End Get
        Set(ByVal value As Single)
            _MDO_AE = value
        End Set
    End Property

    Public Property MDOCB_AE() As Single
        Get
            Return _MDOCB_AE
        End Get
        Set(ByVal value As Single)
            _MDOCB_AE = value
        End Set
    End Property

    Public Property MGO_AE() As Single
        Get
            Return _MGO_AE
        End Get
        Set(ByVal value As Single)
            _MGO_AE = value
        End Set
    End Property

    Public Property LS080_AE() As Single
        Get
            Return _LS080_AE
        End Get
        Set(ByVal value As Single)
            _LS080_AE = value
        End Set
    End Property

    Public Property LS700_AE() As Single
        Get
            Return _LS700_AE
        End Get
        Set(ByVal value As Single)
            _LS700_AE = value
        End Set
    End Property

    Public Property LS05080_AE() As Single
        Get
            Return _LS05080_AE
        End Get
        Set(ByVal value As Single)
            _LS05080_AE = value
        End Set
    End Property

    Public Property LS05700_AE() As Single
        Get
            Return _LS05700_AE
        End Get
        Set(ByVal value As Single)
            _LS05700_AE = value
        End Set
    End Property

    Public Property HSFO180_OT() As Single
        Get
            Return _HSFO180_OT
        End Get
        Set(ByVal value As Single)
            _HSFO180_OT = value
        End Set
    End Property

    Public Property HSFO380_OT() As Single
        Get
            Return _HSFO380_OT
        End Get
        Set(ByVal value As Single)
            _HSFO380_OT = value
        End Set
    End Property

    Public Property LSFO180_OT() As Single
        Get
            Return _LSFO180_OT
        End Get
        Set(ByVal value As Single)
            _LSFO180_OT = value
        End Set
    End Property

    Public Property LSFO380_OT() As Single
        Get
            Return _LSFO380_OT
        End Get
        Set(ByVal value As Single)
            _LSFO380_OT = value
        End Set
    End Property

    Public Property MDO_OT() As Single
        Get
            Return _MDO_OT
        End Get
        Set(ByVal value As Single)
            _MDO_OT = value
        End Set
    End Property

    Public Property MDOCB_OT() As Single
        Get
            Return _MDOCB_OT
        End Get
        Set(ByVal value As Single)
            _MDOCB_OT = value
        End Set
    End Property

    Public Property MGO_OT() As Single
        Get
            Return _MGO_OT
        End Get
        Set(ByVal value As Single)
            _MGO_OT = value
        End Set
    End Property

    Public Property LS080_OT() As Single
        Get
            Return _LS080_OT
        End Get
        Set(ByVal value As Single)
            _LS080_OT = value
        End Set
    End Property

    Public Property LS700_OT() As Single
        Get
            Return _LS700_OT
        End Get
        Set(ByVal value As Single)
            _LS700_OT = value
        End Set
    End Property

    Public Property LS05080_OT() As Single
        Get
            Return _LS05080_OT
        End Get
        Set(ByVal value As Single)
            _LS05080_OT = value
        End Set
    End Property

    Public Property LS05700_OT() As Single
        Get
            Return _LS05700_OT
        End Get
        Set(ByVal value As Single)
            _LS05700_OT = value
        End Set
    End Property

    ''' <summary>
    ''' First of the OL-prefixed properties. Like every numeric property here, it accepts any
    ''' Single, including negative values, without validation before the write.
    ''' </summary>
    Public Property OLENGCYL() As Single
        Get
            Return _OLENGCYL
        End Get
        Set(ByVal value As Single)
            _OLENGCYL = value
        End Set
    End Property

    Public Property OLENGCYLLSFO() As Single
        Get
            Return _OLENGCYLLSFO
        End Get
        Set(ByVal value As Single)
            _OLENGCYLLSFO = value
        End Set
    End Property

    Public Property OLENGSYS() As Single
        Get
            Return _OLENGSYS
        End Get
        Set(ByVal value As Single)
            _OLENGSYS = value
        End Set
    End Property

    Public Property OLENGSYSAUX() As Single
        Get
            Return _OLENGSYSAUX
        End Get
        Set(ByVal value As Single)
            _OLENGSYSAUX = value
        End Set
    End Property

    Public Property OLOTHERS() As Single
        Get
            Return _OLOTHERS
        End Get
        Set(ByVal value As Single)
            _OLOTHERS = value
        End Set
    End Property

    Public Property OLGEARML068() As Single
        Get
            Return _OLGEARML068
        End Get
        Set(ByVal value As Single)
            _OLGEARML068 = value
        End Set
    End Property

    Public Property OLGEARML100() As Single
        Get
            Return _OLGEARML100
        End Get
        Set(ByVal value As Single)
            _OLGEARML100 = value
        End Set
    End Property

    Public Property OLGEARML150() As Single
        Get
            Return _OLGEARML150
        End Get
        Set(ByVal value As Single)
            _OLGEARML150 = value
        End Set
    End Property

    Public Property OLGEARML220() As Single
        Get
            Return _OLGEARML220
        End Get
        Set(ByVal value As Single)
            _OLGEARML220 = value
        End Set
    End Property

    Public Property OLGEARML320() As Single
        Get
            Return _OLGEARML320
        End Get
        Set(ByVal value As Single)
            _OLGEARML320 = value
        End Set
    End Property

    Public Property OLGEARML460() As Single
        Get
            Return _OLGEARML460
        End Get
        Set(ByVal value As Single)
            _OLGEARML460 = value
        End Set
    End Property

    Public Property OLGEARML680() As Single
        Get
            Return _OLGEARML680
        End Get
        Set(ByVal value As Single)
            _OLGEARML680 = value
        End Set
    End Property

    Public Property OLGEARML1000() As Single
        Get
            Return _OLGEARML1000
        End Get
        Set(ByVal value As Single)
            _OLGEARML1000 = value
        End Set
    End Property

    Public Property OLGEARSC220() As Single
        Get
            Return _OLGEARSC220
        End Get
        Set(ByVal value As Single)
            _OLGEARSC220 = value
        End Set
    End Property

    Public Property OLGEARSC320() As Single
        Get
            Return _OLGEARSC320
        End Get
        Set(ByVal value As Single)
            _OLGEARSC320 = value
        End Set
    End Property

    Public Property OLSTTUBBIO220() As Single
        Get
            Return _OLSTTUBBIO220
        End Get
        Set(ByVal value As Single)
            _OLSTTUBBIO220 = value
        End Set
    End Property

    Public Property OLSTTUBBIO100() As Single
        Get
            Return _OLSTTUBBIO100
        End Get
        Set(ByVal value As Single)
            _OLSTTUBBIO100 = value
        End Set
    End Property

    Public Property OLSTTUBBIO068() As Single
        Get
            Return _OLSTTUBBIO068
        End Get
        Set(ByVal value As Single)
            _OLSTTUBBIO068 = value
        End Set
    End Property

    Public Property OLBOWTHBIO046() As Single
        Get
            Return _OLBOWTHBIO046
        End Get
        Set(ByVal value As Single)
            _OLBOWTHBIO046 = value
        End Set
    End Property

    Public Property OLTURBML1() As Single
        Get
            Return _OLTURBML1
        End Get
        Set(ByVal value As Single)
            _OLTURBML1 = value
        End Set
    End Property

    Public Property OLTURBML2() As Single
        Get
            Return _OLTURBML2
        End Get
        Set(ByVal value As Single)
            _OLTURBML2 = value
        End Set
    End Property

    Public Property OLTURBSC1() As Single
        Get
            Return _OLTURBSC1
        End Get
        Set(ByVal value As Single)
            _OLTURBSC1 = value
        End Set
    End Property

    Public Property OLHYDRML015() As Single
        Get
            Return _OLHYDRML015
        End Get
        Set(ByVal value As Single)
            _OLHYDRML015 = value
        End Set
    End Property

    Public Property OLHYDRML032() As Single
        Get
            Return _OLHYDRML032
        End Get
        Set(ByVal value As Single)
            _OLHYDRML032 = value
        End Set
    End Property

    Public Property OLHYDRML046() As Single
        Get
            Return _OLHYDRML046
        End Get
        Set(ByVal value As Single)
            _OLHYDRML046 = value
        End Set
    End Property

    Public Property OLHYDRML068() As Single
        Get
            Return _OLHYDRML068
        End Get
        Set(ByVal value As Single)
            _OLHYDRML068 = value
        End Set
    End Property

    Public Property OLHYDRML100() As Single
        Get
            Return _OLHYDRML100
        End Get
        Set(ByVal value As Single)
            _OLHYDRML100 = value
        End Set
    End Property

    Public Property OLCOMPML1() As Single
        Get
            Return _OLCOMPML1
        End Get
        Set(ByVal value As Single)
            _OLCOMPML1 = value
        End Set
    End Property

    Public Property OLCOMPML2() As Single
        Get
            Return _OLCOMPML2
        End Get
        Set(ByVal value As Single)
            _OLCOMPML2 = value
        End Set
    End Property

    Public Property OLCOMPSC1() As Single
        Get
            Return _OLCOMPSC1
        End Get
        Set(ByVal value As Single)
            _OLCOMPSC1 = value
        End Set
    End Property

    Public Property OLCOMPSC2() As Single
        Get
            Return _OLCOMPSC2
        End Get
        Set(ByVal value As Single)
            _OLCOMPSC2 = value
        End Set
    End Property

    Public Property OLREFRML1() As Single
        Get
            Return _OLREFRML1
        End Get
        Set(ByVal value As Single)
            _OLREFRML1 = value
        End Set
    End Property

    Public Property OLREFRML2() As Single
        Get
            Return _OLREFRML2
        End Get
        Set(ByVal value As Single)
            _OLREFRML2 = value
        End Set
    End Property

    Public Property OLREFRSC1() As Single
        Get
            Return _OLREFRSC1
        End Get
        Set(ByVal value As Single)
            _OLREFRSC1 = value
        End Set
    End Property

    Public Property OLREFRSC2() As Single
        Get
            Return _OLREFRSC2
        End Get
        Set(ByVal value As Single)
            _OLREFRSC2 = value
        End Set
    End Property

    Public Property OLTHERMA() As Single
        Get
            Return _OLTHERMA
        End Get
        Set(ByVal value As Single)
            _OLTHERMA = value
        End Set
    End Property

    Public Property OLGREASE1() As Single
        Get
            Return _OLGREASE1
        End Get
        Set(ByVal value As Single)
            _OLGREASE1 = value
        End Set
    End Property

    Public Property OLGREASE2() As Single
        Get
            Return _OLGREASE2
        End Get
        Set(ByVal value As Single)
            _OLGREASE2 = value
        End Set
    End Property

    Public Property OLGREASE3() As Single
        Get
            Return _OLGREASE3
        End Get
        Set(ByVal value As Single)
            _OLGREASE3 = value
        End Set
    End Property

    ''' <summary>
    ''' Setting a non-empty value after a failed load makes the Update methods usable again. No
    ''' connection is opened on assignment; each Update method builds and opens its own
    ''' SqlConnection from this string.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property


    '-----------------------------------------
    'Dispose
    '-----------------------------------------
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The guard keeps the body from running a second time. The flag is set after the check
        ' whether or not disposing is True.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Set on every call, so later calls skip the guarded body.
        Me.disposedValue = True
    End Sub
    ''' <summary>
    ''' Public entry point of the standard IDisposable pattern. The overridable Dispose(True) runs
    ''' first, and then the finalizer call is suppressed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Tells the runtime not to run a finalizer for this object, since Dispose has already run.
        GC.SuppressFinalize(Me)
    End Sub


    '-----------------------------------------
    'NEW Function
    '-----------------------------------------
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)
        ' Builds a blank record without any database access. The logger is created first, from the
        ' same stamp and connection string, so the Update methods can report to it even though
        ' nothing was loaded.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _IsDeleted = False
        ' Stored as given, even when empty. Emptiness is checked only when an Update method runs,
        ' which then returns -4.
        _ConnectionString = VesselConnectionString

        ' Each call yields a fresh GUID string, so two blank objects get different stamps, and
        ' calling UpdateNew on each inserts two separate rows.
        _ItemStamp = Guid.NewGuid.ToString
        ' These defaults match the loading constructor's NULL fallbacks: "" for text, 0 for
        ' numbers, "-" for the two weather texts and Date.Today for the date. A blank object and a
        ' loaded all-NULL row therefore differ only in their stamp.
        _DRNumber = ""
        _DRItemCount = 0
        _DRItemNumber = ""
        _HireStatus = ""
        ' Only the date part of today, with the time at midnight. An object built just before
        ' midnight and saved just after keeps the earlier day.
        _DRItemDate = Date.Today
        _DRItemType = ""
        _TotalDuration = 0.0
        _TotalRunHoursME = 0.0
        _TotalRunHoursAE = 0.0
        _TotalDistance = 0.0
        ' "-" rather than "" is the unset marker for this text, in line with the NULL fallback
        ' when loading.
        _WeatherWind = "-"
        _WeatherWindForce = 0.0
        _WeatherHullDirection = "-"
        _WeatherSeaState = 0.0
        _WeatherFactor = 0.0
        _DraftFWD = 0.0
        _DraftAFT = 0.0
        ' Double fields get 0.0 like the Single ones. UpdateNew inserts these zeros as real
        ' values, so a blank record's columns hold 0, not NULL.
        _CPPTechnicalDistance = 0.0
        _CPPRevolutions = 0.0
        _CPPFuelIndex = 0.0
        _CPPSlip = 0.0
        _ME1RunHours = 0.0
        _ME1Revolutions = 0.0
        _ME1FuelIndex = 0.0
        _ME1Slip = 0.0
        _ME2RunHours = 0.0
        _ME2Revolutions = 0.0
        _ME2FuelIndex = 0.0
        _ME2Slip = 0.0
        _ME3RunHours = 0.0
        _ME3Revolutions = 0.0
        _ME3FuelIndex = 0.0
        _ME3Slip = 0.0
        _ME4RunHours = 0.0
        _ME4Revolutions = 0.0
        _ME4FuelIndex = 0.0
        _ME4Slip = 0.0
        _SGRunHours = 0.0
        _SGPowerConsumed = 0.0
        _AE1RunHours = 0.0
        _AE1PowerConsumed = 0.0
        _AE2RunHours = 0.0
        _AE2PowerConsumed = 0.0
        _AE3RunHours = 0.0
        _AE3PowerConsumed = 0.0
        _AE4RunHours = 0.0
        _AE4PowerConsumed = 0.0
        ' The eleven-name group and its _ME, _AE and _OT copies all start at 0.0, which UpdateNew
        ' and UpdateEdit write as zeros.
        _HSFO180 = 0.0
        _HSFO380 = 0.0
        _LSFO180 = 0.0
        _LSFO380 = 0.0
        _MDO = 0.0
        _MDOCB = 0.0
        _MGO = 0.0
        _LS080 = 0.0
        _LS700 = 0.0
        _LS05080 = 0.0
        _LS05700 = 0.0
        _HSFO180_ME = 0.0
        _HSFO380_ME = 0.0
        _LSFO180_ME = 0.0
        _LSFO380_ME = 0.0
        _MDO_ME = 0.0
        _MDOCB_ME = 0.0
        _MGO_ME = 0.0
        _LS080_ME = 0.0
        _LS700_ME = 0.0
        _LS05080_ME = 0.0
        _LS05700_ME = 0.0
        _HSFO180_AE = 0.0
        _HSFO380_AE = 0.0
        _LSFO180_AE = 0.0
        _LSFO380_AE = 0.0
        _MDO_AE = 0.0
        _MDOCB_AE = 0.0
        _MGO_AE = 0.0
        _LS080_AE = 0.0
        _LS700_AE = 0.0
        _LS05080_AE = 0.0
        _LS05700_AE = 0.0
        _HSFO180_OT = 0.0
        _HSFO380_OT = 0.0
        _LSFO180_OT = 0.0
        _LSFO380_OT = 0.0
        _MDO_OT = 0.0
        _MDOCB_OT = 0.0
        _MGO_OT = 0.0
        _LS080_OT = 0.0
        _LS700_OT = 0.0
        _LS05080_OT = 0.0
        _LS05700_OT = 0.0
        ' The OL-prefixed fields also start at 0.0, and are reset again in every default branch of
        ' the loading constructor.
        _OLENGCYL = 0.0
        _OLENGCYLLSFO = 0.0
        _OLENGSYS = 0.0
        _OLENGSYSAUX = 0.0
        _OLOTHERS = 0.0
        _OLGEARML068 = 0.0
        _OLGEARML100 = 0.0
        _OLGEARML150 = 0.0
        _OLGEARML220 = 0.0
        _OLGEARML320 = 0.0
        _OLGEARML460 = 0.0
        _OLGEARML680 = 0.0
        _OLGEARML1000 = 0.0
        _OLGEARSC220 = 0.0
        _OLGEARSC320 = 0.0
        _OLSTTUBBIO220 = 0.0
        _OLSTTUBBIO100 = 0.0
        _OLSTTUBBIO068 = 0.0
        _OLBOWTHBIO046 = 0.0
        _OLTURBML1 = 0.0
        _OLTURBML2 = 0.0
        _OLTURBSC1 = 0.0
        _OLHYDRML015 = 0.0
        _OLHYDRML032 = 0.0
        _OLHYDRML046 = 0.0
        _OLHYDRML068 = 0.0
        _OLHYDRML100 = 0.0
        _OLCOMPML1 = 0.0
        _OLCOMPML2 = 0.0
        _OLCOMPSC1 = 0.0
        _OLCOMPSC2 = 0.0
        _OLREFRML1 = 0.0
        _OLREFRML2 = 0.0
        _OLREFRSC1 = 0.0
        _OLREFRSC2 = 0.0
        _OLTHERMA = 0.0
        _OLGREASE1 = 0.0
        _OLGREASE2 = 0.0
        _OLGREASE3 = 0.0
    End Sub


    'read connection -> connectionstring!
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        ' Loading constructor. The logger is built before any branch, so it exists even when the
        ' stamp is empty and the call produces a blank record instead.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' VB string comparison treats Nothing as equal to "". A Nothing stamp therefore also takes
        ' the blank-record branch at the bottom and receives a fresh GUID.
        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            ' Set before the query, so the caller's stamp stays on the object if the read below
            ' throws part way.
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' With no connection string the object keeps the caller's stamp but gets only
            ' defaults. It remains pointed at that stamp, yet every Update call returns -4 until
            ' ConnectionString is set.
            If _ConnectionString <> "" Then
                Dim ConnectionString As String = _ConnectionString
                ' A new SqlConnection is built for this call and opened inside the Try below, so a
                ' failure to connect is handled like any query error.
                Dim cn As New SqlConnection(ConnectionString)
                ' The star select is read by column name, not position. Extra columns in the table
                ' are ignored, but a missing or renamed ERD_ column makes Item throw
                ' IndexOutOfRangeException part way through the load.
                Dim strSQL As String = "SELECT *  FROM ERDetailItems WHERE ERD_ItemStamp=@ERD_ItemStamp"
                Dim myCommand As New SqlCommand(strSQL, cn)
                ' The stamp travels as a parameter, inferred as NVarChar from String, instead of
                ' being joined into the SQL text.
                myCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)
                Try
                    Dim myReader As SqlDataReader
                    cn.Open()
                    ' Only the first row is read. If several rows carried the same stamp, the rest
                    ' are never looked at.
                    myReader = myCommand.ExecuteReader()
                    ' When a row is found, each column is tested for DBNull before conversion,
                    ' because CType on DBNull.Value throws InvalidCastException. A row with
                    ' ERD_WeatherWind NULL and ERD_ME1RunHours 12.5, for example, loads as "-" and
                    ' 12.5.
                    If myReader.Read = True Then
                        ' A NULL flag loads as False, so such a row counts as not deleted in
                        ' memory.
                        If myReader.Item("ERD_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' CType goes through the VB runtime conversion, so a bit column and a
                            ' numeric 0 or 1 both convert; a stored 1 becomes True.
                            _IsDeleted = CType(myReader.Item("ERD_IsDeleted"), Boolean)
                        End If

                        If myReader.Item("ERD_DRNumber") Is DBNull.Value Then
                            _DRNumber = ""
                        Else
                            ' ToString keeps the text exactly as stored, including the trailing
                            ' spaces of a fixed-width char column.
                            _DRNumber = myReader.Item("ERD_DRNumber").ToString
                        End If
                        If myReader.Item("ERD_DRItemCount") Is DBNull.Value Then
                            _DRItemCount = 0
                        Else
                            ' Overflow or rounding rules of the Integer conversion apply here. An
                            ' exception ends the load and sends control to the Catch.
                            _DRItemCount = CType(myReader.Item("ERD_DRItemCount"), Integer)
                        End If
                        If myReader.Item("ERD_DRItemNumber") Is DBNull.Value Then
                            _DRItemNumber = ""
                        Else
                            _DRItemNumber = myReader.Item("ERD_DRItemNumber").ToString
                        End If
                        If myReader.Item("ERD_HireStatus") Is DBNull.Value Then
                            _HireStatus = ""
                        Else
                            _HireStatus = myReader.Item("ERD_HireStatus").ToString
                        End If
                        ' A NULL date becomes the current day. Loading the same row on two
                        ' different days gives two different values, and a later UpdateEdit writes
                        ' that day into the column.
                        If myReader.Item("ERD_DRItemDate") Is DBNull.Value Then
                            _DRItemDate = Date.Today
                        Else
                            _DRItemDate = CType(myReader.Item("ERD_DRItemDate"), Date)
                        End If
                        If myReader.Item("ERD_DRItemType") Is DBNull.Value Then
                            _DRItemType = ""
                        Else
                            _DRItemType = myReader.Item("ERD_DRItemType").ToString
                        End If
                        If myReader.Item("ERD_TotalDuration") Is DBNull.Value Then
                            _TotalDuration = 0.0
                        Else
                            ' A float column read into Single is narrowed. For instance 0.1
                            ' becomes the Single nearest it, about 0.100000001, and UpdateEdit
                            ' would write that narrowed value back.
                            _TotalDuration = CType(myReader.Item("ERD_TotalDuration"), Single)
                        End If
                        If myReader.Item("ERD_TotalRunHoursME") Is DBNull.Value Then
                            _TotalRunHoursME = 0.0
                        Else
                            _TotalRunHoursME = CType(myReader.Item("ERD_TotalRunHoursME"), Single)
                        End If
                        If myReader.Item("ERD_TotalRunHoursAE") Is DBNull.Value Then
                            _TotalRunHoursAE = 0.0
                        Else
                            _TotalRunHoursAE = CType(myReader.Item("ERD_TotalRunHoursAE"), Single)
                        End If
                        If myReader.Item("ERD_TotalDistance") Is DBNull.Value Then
                            _TotalDistance = 0.0
                        Else
                            _TotalDistance = CType(myReader.Item("ERD_TotalDistance"), Single)
                        End If
                        ' A NULL wind loads as "-", so loading and then calling UpdateEdit stores
                        ' "-" where the column was NULL.
                        If myReader.Item("ERD_WeatherWind") Is DBNull.Value Then
                            _WeatherWind = "-"
                        Else
                            _WeatherWind = myReader.Item("ERD_WeatherWind").ToString
                        End If
                        If myReader.Item("ERD_WeatherWindForce") Is DBNull.Value Then
                            _WeatherWindForce = 0.0
                        Else
                            _WeatherWindForce = CType(myReader.Item("ERD_WeatherWindForce"), Single)
                        End If
                        If myReader.Item("ERD_WeatherHullDirection") Is DBNull.Value Then
                            _WeatherHullDirection = "-"
                        Else
                            _WeatherHullDirection = myReader.Item("ERD_WeatherHullDirection").ToString
                        End If
                        If myReader.Item("ERD_WeatherSeaState") Is DBNull.Value Then
                            _WeatherSeaState = 0.0
                        Else
                            _WeatherSeaState = CType(myReader.Item("ERD_WeatherSeaState"), Single)
                        End If
                        If myReader.Item("ERD_WeatherFactor") Is DBNull.Value Then
                            _WeatherFactor = 0.0
                        Else
                            _WeatherFactor = CType(myReader.Item("ERD_WeatherFactor"), Single)
                        End If
                        If myReader.Item("ERD_DraftFWD") Is DBNull.Value Then
                            _DraftFWD = 0.0
                        Else
                            _DraftFWD = CType(myReader.Item("ERD_DraftFWD"), Single)
                        End If
                        If myReader.Item("ERD_DraftAFT") Is DBNull.Value Then
                            _DraftAFT = 0.0
                        Else
                            _DraftAFT = CType(myReader.Item("ERD_DraftAFT"), Single)
                        End If
                        If myReader.Item("ERD_CPPTechnicalDistance") Is DBNull.Value Then
                            _CPPTechnicalDistance = 0.0
                        Else
                            ' CPP values are read as Double and stay Double through the write, so
                            ' no narrowing happens on the .NET side.
                            _CPPTechnicalDistance = CType(myReader.Item("ERD_CPPTechnicalDistance"), Double)
                        End If
                        If myReader.Item("ERD_CPPRevolutions") Is DBNull.Value Then
                            _CPPRevolutions = 0.0
                        Else
                            _CPPRevolutions = CType(myReader.Item("ERD_CPPRevolutions"), Double)
                        End If
                        If myReader.Item("ERD_CPPFuelIndex") Is DBNull.Value Then
                            _CPPFuelIndex = 0.0
                        Else
                            _CPPFuelIndex = CType(myReader.Item("ERD_CPPFuelIndex"), Double)
                        End If
                        If myReader.Item("ERD_CPPSlip") Is DBNull.Value Then
                            _CPPSlip = 0.0
                        Else
                            _CPPSlip = CType(myReader.Item("ERD_CPPSlip"), Double)
                        End If
                        ' The ME1 to ME4 blocks repeat one pattern: RunHours read as Single, and
                        ' Revolutions, FuelIndex and Slip as Double, each with a 0 fallback for
                        ' NULL.
                        If myReader.Item("ERD_ME1RunHours") Is DBNull.Value Then
                            _ME1RunHours = 0.0
                        Else
                            _ME1RunHours = CType(myReader.Item("ERD_ME1RunHours"), Single)
                        End If
                        If myReader.Item("ERD_ME1Revolutions") Is DBNull.Value Then
                            _ME1Revolutions = 0.0
                        Else
                            _ME1Revolutions = CType(myReader.Item("ERD_ME1Revolutions"), Double)
                        End If
                        If myReader.Item("ERD_ME1FuelIndex") Is DBNull.Value Then
                            _ME1FuelIndex = 0.0
                        Else
                            _ME1FuelIndex = CType(myReader.Item("ERD_ME1FuelIndex"), Double)
                        End If
                        If myReader.Item("ERD_ME1Slip") Is DBNull.Value Then
                            _ME1Slip = 0.0
                        Else
                            _ME1Slip = CType(myReader.Item("ERD_ME1Slip"), Double)
                        End If
                        If myReader.Item("ERD_ME2RunHours") Is DBNull.Value Then
                            _ME2RunHours = 0.0
                        Else
                            _ME2RunHours = CType(myReader.Item("ERD_ME2RunHours"), Single)
                        End If
                        If myReader.Item("ERD_ME2Revolutions") Is DBNull.Value Then
                            _ME2Revolutions = 0.0
                        Else
                            _ME2Revolutions = CType(myReader.Item("ERD_ME2Revolutions"), Double)
                        End If
                        If myReader.Item("ERD_ME2FuelIndex") Is DBNull.Value Then
                            _ME2FuelIndex = 0.0
                        Else
                            _ME2FuelIndex = CType(myReader.Item("ERD_ME2FuelIndex"), Double)
                        End If
                        If myReader.Item("ERD_ME2Slip") Is DBNull.Value Then
                            _ME2Slip = 0.0
                        Else
                            _ME2Slip = CType(myReader.Item("ERD_ME2Slip"), Double)
                        End If
                        If myReader.Item("ERD_ME3RunHours") Is DBNull.Value Then
                            _ME3RunHours = 0.0
                        Else
                            _ME3RunHours = CType(myReader.Item("ERD_ME3RunHours"), Single)
                        End If
                        If myReader.Item("ERD_ME3Revolutions") Is DBNull.Value Then
                            _ME3Revolutions = 0.0
                        Else
                            _ME3Revolutions = CType(myReader.Item("ERD_ME3Revolutions"), Double)
                        End If
                        If myReader.Item("ERD_ME3FuelIndex") Is DBNull.Value Then
                            _ME3FuelIndex = 0.0
                        Else
                            _ME3FuelIndex = CType(myReader.Item("ERD_ME3FuelIndex"), Double)
                        End If
                        If myReader.Item("ERD_ME3Slip") Is DBNull.Value Then
                            _ME3Slip = 0.0
                        Else
                            _ME3Slip = CType(myReader.Item("ERD_ME3Slip"), Double)
                        End If
                        If myReader.Item("ERD_ME4RunHours") Is DBNull.Value Then
                            _ME4RunHours = 0.0
                        Else
                            _ME4RunHours = CType(myReader.Item("ERD_ME4RunHours"), Single)
                        End If
                        If myReader.Item("ERD_ME4Revolutions") Is DBNull.Value Then
                            _ME4Revolutions = 0.0
                        Else
                            _ME4Revolutions = CType(myReader.Item("ERD_ME4Revolutions"), Double)
                        End If
                        If myReader.Item("ERD_ME4FuelIndex") Is DBNull.Value Then
                            _ME4FuelIndex = 0.0
                        Else
                            _ME4FuelIndex = CType(myReader.Item("ERD_ME4FuelIndex"), Double)
                        End If
                        If myReader.Item("ERD_ME4Slip") Is DBNull.Value Then
                            _ME4Slip = 0.0
                        Else
                            _ME4Slip = CType(myReader.Item("ERD_ME4Slip"), Double)
                        End If
                        ' SG and AE1 to AE4 RunHours and PowerConsumed columns follow, all read as
                        ' Single with a 0 fallback.
                        If myReader.Item("ERD_SGRunHours") Is DBNull.Value Then
                            _SGRunHours = 0.0
                        Else
                            _SGRunHours = CType(myReader.Item("ERD_SGRunHours"), Single)
                        End If
                        If myReader.Item("ERD_SGPowerConsumed") Is DBNull.Value Then
                            _SGPowerConsumed = 0.0
                        Else
                            _SGPowerConsumed = CType(myReader.Item("ERD_SGPowerConsumed"), Single)
                        End If
                        If myReader.Item("ERD_AE1RunHours") Is DBNull.Value Then
                            _AE1RunHours = 0.0
                        Else
                            _AE1RunHours = CType(myReader.Item("ERD_AE1RunHours"), Single)
                        End If
                        If myReader.Item("ERD_AE1PowerConsumed") Is DBNull.Value Then
                            _AE1PowerConsumed = 0.0
                        Else
                            _AE1PowerConsumed = CType(myReader.Item("ERD_AE1PowerConsumed"), Single)
                        End If
                        If myReader.Item("ERD_AE2RunHours") Is DBNull.Value Then
                            _AE2RunHours = 0.0
                        Else
                            _AE2RunHours = CType(myReader.Item("ERD_AE2RunHours"), Single)
                        End If
                        If myReader.Item("ERD_AE2PowerConsumed") Is DBNull.Value Then
                            _AE2PowerConsumed = 0.0
                        Else
                            _AE2PowerConsumed = CType(myReader.Item("ERD_AE2PowerConsumed"), Single)
                        End If
                        If myReader.Item("ERD_AE3RunHours") Is DBNull.Value Then
                            _AE3RunHours = 0.0
                        Else
                            _AE3RunHours = CType(myReader.Item("ERD_AE3RunHours"), Single)
                        End If
                        If myReader.Item("ERD_AE3PowerConsumed") Is DBNull.Value Then
                            _AE3PowerConsumed = 0.0
                        Else
                            _AE3PowerConsumed = CType(myReader.Item("ERD_AE3PowerConsumed"), Single)
                        End If
                        If myReader.Item("ERD_AE4RunHours") Is DBNull.Value Then
                            _AE4RunHours = 0.0
                        Else
                            _AE4RunHours = CType(myReader.Item("ERD_AE4RunHours"), Single)
                        End If
                        If myReader.Item("ERD_AE4PowerConsumed") Is DBNull.Value Then
                            _AE4PowerConsumed = 0.0
                        Else
                            _AE4PowerConsumed = CType(myReader.Item("ERD_AE4PowerConsumed"), Single)
                        End If
                        ' The eleven-name group in its plain form starts here. The _ME, _AE and
                        ' _OT copies follow in the same order, each from its own column.
                        If myReader.Item("ERD_HSFO180") Is DBNull.Value Then
                            _HSFO180 = 0.0
                        Else
                            _HSFO180 = CType(myReader.Item("ERD_HSFO180"), Single)
                        End If
                        If myReader.Item("ERD_HSFO380") Is DBNull.Value Then
                            _HSFO380 = 0.0
                        Else
                            _HSFO380 = CType(myReader.Item("ERD_HSFO380"), Single)
                        End If
                        If myReader.Item("ERD_LSFO180") Is DBNull.Value Then
                            _LSFO180 = 0.0
                        Else
                            _LSFO180 = CType(myReader.Item("ERD_LSFO180"), Single)
                        End If
                        If myReader.Item("ERD_LSFO380") Is DBNull.Value Then
                            _LSFO380 = 0.0
                        Else
                            _LSFO380 = CType(myReader.Item("ERD_LSFO380"), Single)
                        End If
                        If myReader.Item("ERD_MDO") Is DBNull.Value Then
                            _MDO = 0.0
                        Else
                            _MDO = CType(myReader.Item("ERD_MDO"), Single)
                        End If
                        If myReader.Item("ERD_MDOCB") Is DBNull.Value Then
                            _MDOCB = 0.0
                        Else
                            _MDOCB = CType(myReader.Item("ERD_MDOCB"), Single)
                        End If
                        If myReader.Item("ERD_MGO") Is DBNull.Value Then
                            _MGO = 0.0
                        Else
                            _MGO = CType(myReader.Item("ERD_MGO"), Single)
                        End If
                        If myReader.Item("ERD_LS080") Is DBNull.Value Then
                            _LS080 = 0.0
                        Else
                            _LS080 = CType(myReader.Item("ERD_LS080"), Single)
                        End If
                        If myReader.Item("ERD_LS700") Is DBNull.Value Then
                            _LS700 = 0.0
                        Else
                            _LS700 = CType(myReader.Item("ERD_LS700"), Single)
                        End If
                        If myReader.Item("ERD_LS05080") Is DBNull.Value Then
                            _LS05080 = 0.0
                        Else
                            _LS05080 = CType(myReader.Item("ERD_LS05080"), Single)
                        End If
                        If myReader.Item("ERD_LS05700") Is DBNull.Value Then
                            _LS05700 = 0.0
                        Else
                            _LS05700 = CType(myReader.Item("ERD_LS05700"), Single)
                        End If
                        ' The _ME copies use the same NULL-to-zero rule. Reading them does not
                        ' depend on the plain values read just above.
                        If myReader.Item("ERD_HSFO180_ME") Is DBNull.Value Then
                            _HSFO180_ME = 0.0
                        Else
                            _HSFO180_ME = CType(myReader.Item("ERD_HSFO180_ME"), Single)
                        End If
                        If myReader.Item("ERD_HSFO380_ME") Is DBNull.Value Then
                            _HSFO380_ME = 0.0
                        Else
                            _HSFO380_ME = CType(myReader.Item("ERD_HSFO380_ME"), Single)
                        End If
                        If myReader.Item("ERD_LSFO180_ME") Is DBNull.Value Then
                            _LSFO180_ME = 0.0
                        Else
                            _LSFO180_ME = CType(myReader.Item("ERD_LSFO180_ME"), Single)
                        End If
                        If myReader.Item("ERD_LSFO380_ME") Is DBNull.Value Then
                            _LSFO380_ME = 0.0
                        Else
                            _LSFO380_ME = CType(myReader.Item("ERD_LSFO380_ME"), Single)
                        End If
                        If myReader.Item("ERD_MDO_ME") Is DBNull.Value Then
                            _MDO_ME = 0.0
                        Else
                            _MDO_ME = CType(myReader.Item("ERD_MDO_ME"), Single)
                        End If
                        If myReader.Item("ERD_MDOCB_ME") Is DBNull.Value Then
                            _MDOCB_ME = 0.0
                        Else
                            _MDOCB_ME = CType(myReader.Item("ERD_MDOCB_ME"), Single)
                        End If
                        If myReader.Item("ERD_MGO_ME") Is DBNull.Value Then
                            _MGO_ME = 0.0
                        Else
                            _MGO_ME = CType(myReader.Item("ERD_MGO_ME"), Single)
                        End If
                        If myReader.Item("ERD_LS080_ME") Is DBNull.Value Then
                            _LS080_ME = 0.0
                        Else
                            _LS080_ME = CType(myReader.Item("ERD_LS080_ME"), Single)
                        End If
                        If myReader.Item("ERD_LS700_ME") Is DBNull.Value Then
                            _LS700_ME = 0.0
                        Else
                            _LS700_ME = CType(myReader.Item("ERD_LS700_ME"), Single)
                        End If
                        If myReader.Item("ERD_LS05080_ME") Is DBNull.Value Then
                            _LS05080_ME = 0.0
                        Else
                            _LS05080_ME = CType(myReader.Item("ERD_LS05080_ME"), Single)
                        End If
                        If myReader.Item("ERD_LS05700_ME") Is DBNull.Value Then
                            _LS05700_ME = 0.0
                        Else
                            _LS05700_ME = CType(myReader.Item("ERD_LS05700_ME"), Single)
                        End If
                        If myReader.Item("ERD_HSFO180_AE") Is DBNull.Value Then
                            _HSFO180_AE = 0.0
                        Else
                            _HSFO180_AE = CType(myReader.Item("ERD_HSFO180_AE"), Single)
                        End If
                        If myReader.Item("ERD_HSFO380_AE") Is DBNull.Value Then
                            _HSFO380_AE = 0.0
                        Else
                            _HSFO380_AE = CType(myReader.Item("ERD_HSFO380_AE"), Single)
                        End If
                        If myReader.Item("ERD_LSFO180_AE") Is DBNull.Value Then
                            _LSFO180_AE = 0.0
                        Else
                            _LSFO180_AE = CType(myReader.Item("ERD_LSFO180_AE"), Single)
                        End If
                        If myReader.Item("ERD_LSFO380_AE") Is DBNull.Value Then
                            _LSFO380_AE = 0.0
                        Else
                            _LSFO380_AE = CType(myReader.Item("ERD_LSFO380_AE"), Single)
                        End If
                        If myReader.Item("ERD_MDO_AE") Is DBNull.Value Then
                            _MDO_AE = 0.0
                        Else
                            _MDO_AE = CType(myReader.Item("ERD_MDO_AE"), Single)
                        End If
                        If myReader.Item("ERD_MDOCB_AE") Is DBNull.Value Then
                            _MDOCB_AE = 0.0
                        Else
                            _MDOCB_AE = CType(myReader.Item("ERD_MDOCB_AE"), Single)
                        End If
                        If myReader.Item("ERD_MGO_AE") Is DBNull.Value Then
                            _MGO_AE = 0.0
                        Else
                            _MGO_AE = CType(myReader.Item("ERD_MGO_AE"), Single)
                        End If
                        If myReader.Item("ERD_LS080_AE") Is DBNull.Value Then
                            _LS080_AE = 0.0
                        Else
                            _LS080_AE = CType(myReader.Item("ERD_LS080_AE"), Single)
                        End If
                        If myReader.Item("ERD_LS700_AE") Is DBNull.Value Then
                            _LS700_AE = 0.0
                        Else
                            _LS700_AE = CType(myReader.Item("ERD_LS700_AE"), Single)
                        End If
                        If myReader.Item("ERD_LS05080_AE") Is DBNull.Value Then
                            _LS05080_AE = 0.0
                        Else
                            _LS05080_AE = CType(myReader.Item("ERD_LS05080_AE"), Single)
                        End If
                        If myReader.Item("ERD_LS05700_AE") Is DBNull.Value Then
                            _LS05700_AE = 0.0
                        Else
                            _LS05700_AE = CType(myReader.Item("ERD_LS05700_AE"), Single)
                        End If
                        If myReader.Item("ERD_HSFO180_OT") Is DBNull.Value Then
                            _HSFO180_OT = 0.0
                        Else
                            _HSFO180_OT = CType(myReader.Item("ERD_HSFO180_OT"), Single)
                        End If
                        If myReader.Item("ERD_HSFO380_OT") Is DBNull.Value Then
                            _HSFO380_OT = 0.0
                        Else
                            _HSFO380_OT = CType(myReader.Item("ERD_HSFO380_OT"), Single)
                        End If
                        If myReader.Item("ERD_LSFO180_OT") Is DBNull.Value Then
                            _LSFO180_OT = 0.0
                        Else
                            _LSFO180_OT = CType(myReader.Item("ERD_LSFO180_OT"), Single)
                        End If
                        If myReader.Item("ERD_LSFO380_OT") Is DBNull.Value Then
                            _LSFO380_OT = 0.0
                        Else
                            _LSFO380_OT = CType(myReader.Item("ERD_LSFO380_OT"), Single)
                        End If
                        If myReader.Item("ERD_MDO_OT") Is DBNull.Value Then
                            _MDO_OT = 0.0
                        Else
                            _MDO_OT = CType(myReader.Item("ERD_MDO_OT"), Single)
                        End If
                        If myReader.Item("ERD_MDOCB_OT") Is DBNull.Value Then
                            _MDOCB_OT = 0.0
                        Else
                            _MDOCB_OT = CType(myReader.Item("ERD_MDOCB_OT"), Single)
                        End If
                        If myReader.Item("ERD_MGO_OT") Is DBNull.Value Then
                            _MGO_OT = 0.0
                        Else
                            _MGO_OT = CType(myReader.Item("ERD_MGO_OT"), Single)
                        End If
                        If myReader.Item("ERD_LS080_OT") Is DBNull.Value Then
                            _LS080_OT = 0.0
                        Else
                            _LS080_OT = CType(myReader.Item("ERD_LS080_OT"), Single)
                        End If
                        If myReader.Item("ERD_LS700_OT") Is DBNull.Value Then
                            _LS700_OT = 0.0
                        Else
                            _LS700_OT = CType(myReader.Item("ERD_LS700_OT"), Single)
                        End If
                        If myReader.Item("ERD_LS05080_OT") Is DBNull.Value Then
                            _LS05080_OT = 0.0
                        Else
                            _LS05080_OT = CType(myReader.Item("ERD_LS05080_OT"), Single)
                        End If
                        If myReader.Item("ERD_LS05700_OT") Is DBNull.Value Then
                            _LS05700_OT = 0.0
                        Else
                            _LS05700_OT = CType(myReader.Item("ERD_LS05700_OT"), Single)
                        End If
                        ' The OL-prefixed columns start here, each read by name with a 0 fallback.
                        If myReader.Item("ERD_OLENGCYL") Is DBNull.Value Then
                            _OLENGCYL = 0.0
                        Else
                            _OLENGCYL = CType(myReader.Item("ERD_OLENGCYL"), Single)
                        End If
                        If myReader.Item("ERD_OLENGCYLLSFO") Is DBNull.Value Then
                            _OLENGCYLLSFO = 0.0
                        Else
                            _OLENGCYLLSFO = CType(myReader.Item("ERD_OLENGCYLLSFO"), Single)
                        End If
                        If myReader.Item("ERD_OLENGSYS") Is DBNull.Value Then
                            _OLENGSYS = 0.0
                        Else
                            _OLENGSYS = CType(myReader.Item("ERD_OLENGSYS"), Single)
                        End If
                        If myReader.Item("ERD_OLENGSYSAUX") Is DBNull.Value Then
                            _OLENGSYSAUX = 0.0
                        Else
                            _OLENGSYSAUX = CType(myReader.Item("ERD_OLENGSYSAUX"), Single)
                        End If
                        If myReader.Item("ERD_OLOTHERS") Is DBNull.Value Then
                            _OLOTHERS = 0.0
                        Else
                            _OLOTHERS = CType(myReader.Item("ERD_OLOTHERS"), Single)
                        End If
                        ' OLGEARML068 is read in sequence with its siblings even though the INSERT
                        ' lists it near the end. Read order has no effect because every column is
                        ' fetched by name.
                        If myReader.Item("ERD_OLGEARML068") Is DBNull.Value Then
                            _OLGEARML068 = 0.0
                        Else
                            _OLGEARML068 = CType(myReader.Item("ERD_OLGEARML068"), Single)
                        End If
                        If myReader.Item("ERD_OLGEARML100") Is DBNull.Value Then
                            _OLGEARML100 = 0.0
                        Else
                            _OLGEARML100 = CType(myReader.Item("ERD_OLGEARML100"), Single)
                        End If
                        If myReader.Item("ERD_OLGEARML150") Is DBNull.Value Then
                            _OLGEARML150 = 0.0
                        Else
                            _OLGEARML150 = CType(myReader.Item("ERD_OLGEARML150"), Single)
                        End If
                        If myReader.Item("ERD_OLGEARML220") Is DBNull.Value Then
                            _OLGEARML220 = 0.0
                        Else
                            _OLGEARML220 = CType(myReader.Item("ERD_OLGEARML220"), Single)
                        End If
                        If myReader.Item("ERD_OLGEARML320") Is DBNull.Value Then
                            _OLGEARML320 = 0.0
                        Else
                            _OLGEARML320 = CType(myReader.Item("ERD_OLGEARML320"), Single)
                        End If
                        If myReader.Item("ERD_OLGEARML460") Is DBNull.Value Then
                            _OLGEARML460 = 0.0
                        Else
                            _OLGEARML460 = CType(myReader.Item("ERD_OLGEARML460"), Single)
                        End If
                        If myReader.Item("ERD_OLGEARML680") Is DBNull.Value Then
                            _OLGEARML680 = 0.0
                        Else
                            _OLGEARML680 = CType(myReader.Item("ERD_OLGEARML680"), Single)
                        End If
                        If myReader.Item("ERD_OLGEARML1000") Is DBNull.Value Then
                            _OLGEARML1000 = 0.0
                        Else
                            _OLGEARML1000 = CType(myReader.Item("ERD_OLGEARML1000"), Single)
                        End If
                        If myReader.Item("ERD_OLGEARSC220") Is DBNull.Value Then
                            _OLGEARSC220 = 0.0
                        Else
                            _OLGEARSC220 = CType(myReader.Item("ERD_OLGEARSC220"), Single)
                        End If
                        If myReader.Item("ERD_OLGEARSC320") Is DBNull.Value Then
                            _OLGEARSC320 = 0.0
                        Else
                            _OLGEARSC320 = CType(myReader.Item("ERD_OLGEARSC320"), Single)
                        End If
                        If myReader.Item("ERD_OLSTTUBBIO220") Is DBNull.Value Then
                            _OLSTTUBBIO220 = 0.0
                        Else
                            _OLSTTUBBIO220 = CType(myReader.Item("ERD_OLSTTUBBIO220"), Single)
                        End If
                        If myReader.Item("ERD_OLSTTUBBIO100") Is DBNull.Value Then
                            _OLSTTUBBIO100 = 0.0
                        Else
                            _OLSTTUBBIO100 = CType(myReader.Item("ERD_OLSTTUBBIO100"), Single)
                        End If
                        If myReader.Item("ERD_OLSTTUBBIO068") Is DBNull.Value Then
                            _OLSTTUBBIO068 = 0.0
                        Else
                            _OLSTTUBBIO068 = CType(myReader.Item("ERD_OLSTTUBBIO068"), Single)
                        End If
                        If myReader.Item("ERD_OLBOWTHBIO046") Is DBNull.Value Then
                            _OLBOWTHBIO046 = 0.0
                        Else
                            _OLBOWTHBIO046 = CType(myReader.Item("ERD_OLBOWTHBIO046"), Single)
                        End If
                        If myReader.Item("ERD_OLTURBML1") Is DBNull.Value Then
                            _OLTURBML1 = 0.0
                        Else
                            _OLTURBML1 = CType(myReader.Item("ERD_OLTURBML1"), Single)
                        End If
                        If myReader.Item("ERD_OLTURBML2") Is DBNull.Value Then
                            _OLTURBML2 = 0.0
                        Else
                            _OLTURBML2 = CType(myReader.Item("ERD_OLTURBML2"), Single)
                        End If
                        If myReader.Item("ERD_OLTURBSC1") Is DBNull.Value Then
                            _OLTURBSC1 = 0.0
                        Else
                            _OLTURBSC1 = CType(myReader.Item("ERD_OLTURBSC1"), Single)
                        End If
                        If myReader.Item("ERD_OLHYDRML015") Is DBNull.Value Then
                            _OLHYDRML015 = 0.0
                        Else
                            _OLHYDRML015 = CType(myReader.Item("ERD_OLHYDRML015"), Single)
                        End If
                        If myReader.Item("ERD_OLHYDRML032") Is DBNull.Value Then
                            _OLHYDRML032 = 0.0
                        Else
                            _OLHYDRML032 = CType(myReader.Item("ERD_OLHYDRML032"), Single)
                        End If
                        If myReader.Item("ERD_OLHYDRML046") Is DBNull.Value Then
                            _OLHYDRML046 = 0.0
                        Else
                            _OLHYDRML046 = CType(myReader.Item("ERD_OLHYDRML046"), Single)
                        End If
                        If myReader.Item("ERD_OLHYDRML068") Is DBNull.Value Then
                            _OLHYDRML068 = 0.0
                        Else
                            _OLHYDRML068 = CType(myReader.Item("ERD_OLHYDRML068"), Single)
                        End If
                        If myReader.Item("ERD_OLHYDRML100") Is DBNull.Value Then
                            _OLHYDRML100 = 0.0
                        Else
                            _OLHYDRML100 = CType(myReader.Item("ERD_OLHYDRML100"), Single)
                        End If
                        If myReader.Item("ERD_OLCOMPML1") Is DBNull.Value Then
                            _OLCOMPML1 = 0.0
                        Else
                            _OLCOMPML1 = CType(myReader.Item("ERD_OLCOMPML1"), Single)
                        End If
                        If myReader.Item("ERD_OLCOMPML2") Is DBNull.Value Then
                            _OLCOMPML2 = 0.0
                        Else
                            _OLCOMPML2 = CType(myReader.Item("ERD_OLCOMPML2"), Single)
                        End If
                        If myReader.Item("ERD_OLCOMPSC1") Is DBNull.Value Then
                            _OLCOMPSC1 = 0.0
                        Else
                            _OLCOMPSC1 = CType(myReader.Item("ERD_OLCOMPSC1"), Single)
                        End If
                        If myReader.Item("ERD_OLCOMPSC2") Is DBNull.Value Then
                            _OLCOMPSC2 = 0.0
                        Else
                            _OLCOMPSC2 = CType(myReader.Item("ERD_OLCOMPSC2"), Single)
                        End If
                        If myReader.Item("ERD_OLREFRML1") Is DBNull.Value Then
                            _OLREFRML1 = 0.0
                        Else
                            _OLREFRML1 = CType(myReader.Item("ERD_OLREFRML1"), Single)
                        End If
                        If myReader.Item("ERD_OLREFRML2") Is DBNull.Value Then
                            _OLREFRML2 = 0.0
                        Else
                            _OLREFRML2 = CType(myReader.Item("ERD_OLREFRML2"), Single)
                        End If
                        If myReader.Item("ERD_OLREFRSC1") Is DBNull.Value Then
                            _OLREFRSC1 = 0.0
                        Else
                            _OLREFRSC1 = CType(myReader.Item("ERD_OLREFRSC1"), Single)
                        End If
                        If myReader.Item("ERD_OLREFRSC2") Is DBNull.Value Then
                            _OLREFRSC2 = 0.0
                        Else
                            _OLREFRSC2 = CType(myReader.Item("ERD_OLREFRSC2"), Single)
                        End If
                        If myReader.Item("ERD_OLTHERMA") Is DBNull.Value Then
                            _OLTHERMA = 0.0
                        Else
                            _OLTHERMA = CType(myReader.Item("ERD_OLTHERMA"), Single)
                        End If
                        If myReader.Item("ERD_OLGREASE1") Is DBNull.Value Then
                            _OLGREASE1 = 0.0
                        Else
                            _OLGREASE1 = CType(myReader.Item("ERD_OLGREASE1"), Single)
                        End If
                        If myReader.Item("ERD_OLGREASE2") Is DBNull.Value Then
                            _OLGREASE2 = 0.0
                        Else
                            _OLGREASE2 = CType(myReader.Item("ERD_OLGREASE2"), Single)
                        End If
                        If myReader.Item("ERD_OLGREASE3") Is DBNull.Value Then
                            _OLGREASE3 = 0.0
                        Else
                            ' Last column read. Only when control gets past this point has every
                            ' field come from the row.
                            _OLGREASE3 = CType(myReader.Item("ERD_OLGREASE3"), Single)
                        End If
                    Else
                        ' No row has the requested stamp. The object is reset to blank-record
                        ' defaults here instead of keeping the partly set state.
                        _IsDeleted = False
                        _ConnectionString = VesselConnectionString
                        ' The requested stamp is discarded and a new GUID assigned. A later
                        ' UpdateNew inserts under this new stamp, and UpdateEdit returns -2
                        ' because the new stamp is not in the table.
                        _ItemStamp = Guid.NewGuid.ToString
                        _DRNumber = ""
                        _DRItemCount = 0
                        _DRItemNumber = ""
                        _HireStatus = ""
                        _DRItemDate = Date.Today
                        _DRItemType = ""
                        _TotalDuration = 0.0
                        _TotalRunHoursME = 0.0
                        _TotalRunHoursAE = 0.0
                        _TotalDistance = 0.0
                        _WeatherWind = "-"
                        _WeatherWindForce = 0.0
                        _WeatherHullDirection = "-"
                        _WeatherSeaState = 0.0
                        _WeatherFactor = 0.0
                        _DraftFWD = 0.0
                        _DraftAFT = 0.0
                        _CPPTechnicalDistance = 0.0
                        _CPPRevolutions = 0.0
                        _CPPFuelIndex = 0.0
                        _CPPSlip = 0.0
                        _ME1RunHours = 0.0
                        _ME1Revolutions = 0.0
                        _ME1FuelIndex = 0.0
                        _ME1Slip = 0.0
                        _ME2RunHours = 0.0
                        _ME2Revolutions = 0.0
                        _ME2FuelIndex = 0.0
                        _ME2Slip = 0.0
                        _ME3RunHours = 0.0
                        _ME3Revolutions = 0.0
                        _ME3FuelIndex = 0.0
                        _ME3Slip = 0.0
                        _ME4RunHours = 0.0
                        _ME4Revolutions = 0.0
                        _ME4FuelIndex = 0.0
                        _ME4Slip = 0.0
                        _SGRunHours = 0.0
                        _SGPowerConsumed = 0.0
                        _AE1RunHours = 0.0
                        _AE1PowerConsumed = 0.0
                        _AE2RunHours = 0.0
                        _AE2PowerConsumed = 0.0
                        _AE3RunHours = 0.0
                        _AE3PowerConsumed = 0.0
                        _AE4RunHours = 0.0
                        _AE4PowerConsumed = 0.0
                        _HSFO180 = 0.0
                        _HSFO380 = 0.0
                        _LSFO180 = 0.0
                        _LSFO380 = 0.0
                        _MDO = 0.0
                        _MDOCB = 0.0
                        _MGO = 0.0
                        _LS080 = 0.0
                        _LS700 = 0.0
                        _LS05080 = 0.0
                        _LS05700 = 0.0
                        _HSFO180_ME = 0.0
                        _HSFO380_ME = 0.0
                        _LSFO180_ME = 0.0
                        _LSFO380_ME = 0.0
                        _MDO_ME = 0.0
                        _MDOCB_ME = 0.0
                        _MGO_ME = 0.0
                        _LS080_ME = 0.0
                        _LS700_ME = 0.0
                        _LS05080_ME = 0.0
                        _LS05700_ME = 0.0
                        _HSFO180_AE = 0.0
                        _HSFO380_AE = 0.0
                        _LSFO180_AE = 0.0
                        _LSFO380_AE = 0.0
                        _MDO_AE = 0.0
                        _MDOCB_AE = 0.0
                        _MGO_AE = 0.0
                        _LS080_AE = 0.0
                        _LS700_AE = 0.0
                        _LS05080_AE = 0.0
                        _LS05700_AE = 0.0
                        _HSFO180_OT = 0.0
                        _HSFO380_OT = 0.0
                        _LSFO180_OT = 0.0
                        _LSFO380_OT = 0.0
                        _MDO_OT = 0.0
                        _MDOCB_OT = 0.0
                        _MGO_OT = 0.0
                        _LS080_OT = 0.0
                        _LS700_OT = 0.0
                        _LS05080_OT = 0.0
                        _LS05700_OT = 0.0
                        _OLENGCYL = 0.0
                        _OLENGCYLLSFO = 0.0
                        _OLENGSYS = 0.0
                        _OLENGSYSAUX = 0.0
                        _OLOTHERS = 0.0
                        _OLGEARML068 = 0.0
                        _OLGEARML100 = 0.0
                        _OLGEARML150 = 0.0
                        _OLGEARML220 = 0.0
                        _OLGEARML320 = 0.0
                        _OLGEARML460 = 0.0
                        _OLGEARML680 = 0.0
                        _OLGEARML1000 = 0.0
                        _OLGEARSC220 = 0.0
                        _OLGEARSC320 = 0.0
                        _OLSTTUBBIO220 = 0.0
                        _OLSTTUBBIO100 = 0.0
                        _OLSTTUBBIO068 = 0.0
                        _OLBOWTHBIO046 = 0.0
                        _OLTURBML1 = 0.0
                        _OLTURBML2 = 0.0
                        _OLTURBSC1 = 0.0
                        _OLHYDRML015 = 0.0
                        _OLHYDRML032 = 0.0
                        _OLHYDRML046 = 0.0
                        _OLHYDRML068 = 0.0
                        _OLHYDRML100 = 0.0
                        _OLCOMPML1 = 0.0
                        _OLCOMPML2 = 0.0
                        _OLCOMPSC1 = 0.0
                        _OLCOMPSC2 = 0.0
                        _OLREFRML1 = 0.0
                        _OLREFRML2 = 0.0
                        _OLREFRSC1 = 0.0
                        _OLREFRSC2 = 0.0
                        _OLTHERMA = 0.0
                        _OLGREASE1 = 0.0
                        _OLGREASE2 = 0.0
                        _OLGREASE3 = 0.0
                    End If

                    ' The reader is closed first, then the connection. Both calls are skipped if
                    ' an exception is thrown above, and the Catch closes only the connection.
                    myReader.Close()
                    cn.Close()
                Catch ex As System.Exception
                    ' Any failure lands here, from opening the connection to converting one
                    ' column. Fields read before the failure keep their loaded values. Later ones
                    ' keep their .NET defaults, Nothing for strings and 0 for numbers, because no
                    ' default block runs on this path.
                    cn.Close()
                    ' Clearing the connection string turns every later Update call on this object
                    ' into a -4 result. An object loaded only in part is therefore not written
                    ' back through these methods unless ConnectionString is set again.
                    _ConnectionString = ""
                    ' XtraMessageBox.Show is modal, so the constructor does not return until the
                    ' dialog is dismissed. The caption names the class and member so the message
                    ' can be traced to this load.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExERDetailItem_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else    'No connection
                ' No connection string was given, so all fields take defaults without any database
                ' access.
                _IsDeleted = False
                _ConnectionString = VesselConnectionString

                ' Unlike the row-not-found and blank-record branches, _ItemStamp is not replaced
                ' here, so the object keeps the stamp the caller passed.
                _DRNumber = ""
                _DRItemCount = 0
                _DRItemNumber = ""
                _HireStatus = ""
                _DRItemDate = Date.Today
                _DRItemType = ""
                _TotalDuration = 0.0
                _TotalRunHoursME = 0.0
                _TotalRunHoursAE = 0.0
                _TotalDistance = 0.0
                _WeatherWind = "-"
                _WeatherWindForce = 0.0
                _WeatherHullDirection = "-"
                _WeatherSeaState = 0.0
                _WeatherFactor = 0.0
                _DraftFWD = 0.0
                _DraftAFT = 0.0
                _CPPTechnicalDistance = 0.0
                _CPPRevolutions = 0.0
                _CPPFuelIndex = 0.0
                _CPPSlip = 0.0
                _ME1RunHours = 0.0
                _ME1Revolutions = 0.0
                _ME1FuelIndex = 0.0
                _ME1Slip = 0.0
                _ME2RunHours = 0.0
                _ME2Revolutions = 0.0
                _ME2FuelIndex = 0.0
                _ME2Slip = 0.0
                _ME3RunHours = 0.0
                _ME3Revolutions = 0.0
                _ME3FuelIndex = 0.0
                _ME3Slip = 0.0
                _ME4RunHours = 0.0
                _ME4Revolutions = 0.0
                _ME4FuelIndex = 0.0
                _ME4Slip = 0.0
                _SGRunHours = 0.0
                _SGPowerConsumed = 0.0
                _AE1RunHours = 0.0
                _AE1PowerConsumed = 0.0
                _AE2RunHours = 0.0
                _AE2PowerConsumed = 0.0
                _AE3RunHours = 0.0
                _AE3PowerConsumed = 0.0
                _AE4RunHours = 0.0
                _AE4PowerConsumed = 0.0
                _HSFO180 = 0.0
                _HSFO380 = 0.0
                _LSFO180 = 0.0
                _LSFO380 = 0.0
                _MDO = 0.0
                _MDOCB = 0.0
                _MGO = 0.0
                _LS080 = 0.0
                _LS700 = 0.0
                _LS05080 = 0.0
                _LS05700 = 0.0
                _HSFO180_ME = 0.0
                _HSFO380_ME = 0.0
                _LSFO180_ME = 0.0
                _LSFO380_ME = 0.0
                _MDO_ME = 0.0
                _MDOCB_ME = 0.0
                _MGO_ME = 0.0
                _LS080_ME = 0.0
                _LS700_ME = 0.0
                _LS05080_ME = 0.0
                _LS05700_ME = 0.0
                _HSFO180_AE = 0.0
                _HSFO380_AE = 0.0
                _LSFO180_AE = 0.0
                _LSFO380_AE = 0.0
                _MDO_AE = 0.0
                _MDOCB_AE = 0.0
                _MGO_AE = 0.0
                _LS080_AE = 0.0
                _LS700_AE = 0.0
                _LS05080_AE = 0.0
                _LS05700_AE = 0.0
                _HSFO180_OT = 0.0
                _HSFO380_OT = 0.0
                _LSFO180_OT = 0.0
                _LSFO380_OT = 0.0
                _MDO_OT = 0.0
                _MDOCB_OT = 0.0
                _MGO_OT = 0.0
                _LS080_OT = 0.0
                _LS700_OT = 0.0
                _LS05080_OT = 0.0
                _LS05700_OT = 0.0
                _OLENGCYL = 0.0
                _OLENGCYLLSFO = 0.0
                _OLENGSYS = 0.0
                _OLENGSYSAUX = 0.0
                _OLOTHERS = 0.0
                _OLGEARML068 = 0.0
                _OLGEARML100 = 0.0
                _OLGEARML150 = 0.0
                _OLGEARML220 = 0.0
                _OLGEARML320 = 0.0
                _OLGEARML460 = 0.0
                _OLGEARML680 = 0.0
                _OLGEARML1000 = 0.0
                _OLGEARSC220 = 0.0
                _OLGEARSC320 = 0.0
                _OLSTTUBBIO220 = 0.0
                _OLSTTUBBIO100 = 0.0
                _OLSTTUBBIO068 = 0.0
                _OLBOWTHBIO046 = 0.0
                _OLTURBML1 = 0.0
                _OLTURBML2 = 0.0
                _OLTURBSC1 = 0.0
                _OLHYDRML015 = 0.0
                _OLHYDRML032 = 0.0
                _OLHYDRML046 = 0.0
                _OLHYDRML068 = 0.0
                _OLHYDRML100 = 0.0
                _OLCOMPML1 = 0.0
                _OLCOMPML2 = 0.0
                _OLCOMPSC1 = 0.0
                _OLCOMPSC2 = 0.0
                _OLREFRML1 = 0.0
                _OLREFRML2 = 0.0
                _OLREFRSC1 = 0.0
                _OLREFRSC2 = 0.0
                _OLTHERMA = 0.0
                _OLGREASE1 = 0.0
                _OLGREASE2 = 0.0
                _OLGREASE3 = 0.0
            End If

        Else            'New record
            ' Reached when the stamp is empty or Nothing. It produces the same state as the
            ' two-argument constructor.
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _IsDeleted = False
            _ConnectionString = VesselConnectionString
            ' A fresh GUID, so the object can be inserted by UpdateNew as a new row.
            _ItemStamp = Guid.NewGuid.ToString
            _DRNumber = ""
            _DRItemCount = 0
            _DRItemNumber = ""
            _HireStatus = ""
            _DRItemDate = Date.Today
            _DRItemType = ""
            _TotalDuration = 0.0
            _TotalRunHoursME = 0.0
            _TotalRunHoursAE = 0.0
            _TotalDistance = 0.0
            _WeatherWind = "-"
            _WeatherWindForce = 0.0
            _WeatherHullDirection = "-"
            _WeatherSeaState = 0.0
            _WeatherFactor = 0.0
            _DraftFWD = 0.0
            _DraftAFT = 0.0
            _CPPTechnicalDistance = 0.0
            _CPPRevolutions = 0.0
            _CPPFuelIndex = 0.0
            _CPPSlip = 0.0
            _ME1RunHours = 0.0
            _ME1Revolutions = 0.0
            _ME1FuelIndex = 0.0
            _ME1Slip = 0.0
            _ME2RunHours = 0.0
            _ME2Revolutions = 0.0
            _ME2FuelIndex = 0.0
            _ME2Slip = 0.0
            _ME3RunHours = 0.0
            _ME3Revolutions = 0.0
            _ME3FuelIndex = 0.0
            _ME3Slip = 0.0
            _ME4RunHours = 0.0
            _ME4Revolutions = 0.0
            _ME4FuelIndex = 0.0
            _ME4Slip = 0.0
            _SGRunHours = 0.0
            _SGPowerConsumed = 0.0
            _AE1RunHours = 0.0
            _AE1PowerConsumed = 0.0
            _AE2RunHours = 0.0
            _AE2PowerConsumed = 0.0
            _AE3RunHours = 0.0
            _AE3PowerConsumed = 0.0
            _AE4RunHours = 0.0
            _AE4PowerConsumed = 0.0
            _HSFO180 = 0.0
            _HSFO380 = 0.0
            _LSFO180 = 0.0
            _LSFO380 = 0.0
            _MDO = 0.0
            _MDOCB = 0.0
            _MGO = 0.0
            _LS080 = 0.0
            _LS700 = 0.0
            _LS05080 = 0.0
            _LS05700 = 0.0
            _HSFO180_ME = 0.0
            _HSFO380_ME = 0.0
            _LSFO180_ME = 0.0
            _LSFO380_ME = 0.0
            _MDO_ME = 0.0
            _MDOCB_ME = 0.0
            _MGO_ME = 0.0
            _LS080_ME = 0.0
            _LS700_ME = 0.0
            _LS05080_ME = 0.0
            _LS05700_ME = 0.0
            _HSFO180_AE = 0.0
            _HSFO380_AE = 0.0
            _LSFO180_AE = 0.0
            _LSFO380_AE = 0.0
            _MDO_AE = 0.0
            _MDOCB_AE = 0.0
            _MGO_AE = 0.0
            _LS080_AE = 0.0
            _LS700_AE = 0.0
            _LS05080_AE = 0.0
            _LS05700_AE = 0.0
            _HSFO180_OT = 0.0
            _HSFO380_OT = 0.0
            _LSFO180_OT = 0.0
            _LSFO380_OT = 0.0
            _MDO_OT = 0.0
            _MDOCB_OT = 0.0
            _MGO_OT = 0.0
            _LS080_OT = 0.0
            _LS700_OT = 0.0
            _LS05080_OT = 0.0
            _LS05700_OT = 0.0
            _OLENGCYL = 0.0
            _OLENGCYLLSFO = 0.0
            _OLENGSYS = 0.0
            _OLENGSYSAUX = 0.0
            _OLOTHERS = 0.0
            _OLGEARML068 = 0.0
            _OLGEARML100 = 0.0
            _OLGEARML150 = 0.0
            _OLGEARML220 = 0.0
            _OLGEARML320 = 0.0
            _OLGEARML460 = 0.0
            _OLGEARML680 = 0.0
            _OLGEARML1000 = 0.0
            _OLGEARSC220 = 0.0
            _OLGEARSC320 = 0.0
            _OLSTTUBBIO220 = 0.0
            _OLSTTUBBIO100 = 0.0
            _OLSTTUBBIO068 = 0.0
            _OLBOWTHBIO046 = 0.0
            _OLTURBML1 = 0.0
            _OLTURBML2 = 0.0
            _OLTURBSC1 = 0.0
            _OLHYDRML015 = 0.0
            _OLHYDRML032 = 0.0
            _OLHYDRML046 = 0.0
            _OLHYDRML068 = 0.0
            _OLHYDRML100 = 0.0
            _OLCOMPML1 = 0.0
            _OLCOMPML2 = 0.0
            _OLCOMPSC1 = 0.0
            _OLCOMPSC2 = 0.0
            _OLREFRML1 = 0.0
            _OLREFRML2 = 0.0
            _OLREFRSC1 = 0.0
            _OLREFRSC2 = 0.0
            _OLTHERMA = 0.0
            _OLGREASE1 = 0.0
            _OLGREASE2 = 0.0
            _OLGREASE3 = 0.0
        End If
    End Sub


    ''' <summary>
    ''' Inserts this object as a new row, but only when no row with its stamp exists yet. The result
    ''' is ExecuteNonQuery's count (normally 1) after an insert, -1 when the stamp is already
    ''' present, and -4 without a connection string. SyncFileName is only passed through to the
    ''' logger.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        ' Without a connection string the method goes straight to the -4 branch at the end.
        If _ConnectionString <> "" Then
            Dim ConnectionString As String = _ConnectionString
            Dim cn As New SqlConnection(ConnectionString)
            ' Existence probe. Only the key column is selected, since the row's content does not
            ' matter for deciding between insert and refusal.
            Dim strSQL As String = "SELECT ERD_ItemStamp FROM ERDetailItems WHERE ERD_ItemStamp=@ERD_ItemStamp"
            Dim myCommand As New SqlCommand(strSQL, cn)
            myCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)
            Try
                ' Opened inside the Try so that a connection failure is caught and logged like any
                ' other error.
                cn.Open()
                Dim myReader As SqlDataReader
                myReader = myCommand.ExecuteReader()
                ' No row read means the stamp is free, which is the only case in which UpdateNew
                ' writes.
                If myReader.Read = False Then
                    ' The reader must be closed before myCommand2 runs on the same connection.
                    ' Unless the connection string enables multiple active result sets,
                    ' SqlConnection allows one open reader at a time, and ExecuteNonQuery would
                    ' otherwise throw InvalidOperationException.
                    myReader.Close()
                    ' The INSERT gives no column list, so the placeholders fill the table's
                    ' columns by position. ERD_ItemStamp must be the first column, ERD_IsDeleted
                    ' the second, and so on, exactly in the order written across these three
                    ' lines.
                    strSQL = "INSERT INTO ERDetailItems VALUES (@ERD_ItemStamp, @ERD_IsDeleted, @ERD_DRNumber, @ERD_DRItemCount, @ERD_DRItemNumber, @ERD_HireStatus, @ERD_DRItemDate, @ERD_DRItemType, @ERD_TotalDuration, @ERD_TotalRunHoursME, @ERD_TotalRunHoursAE, @ERD_TotalDistance, @ERD_WeatherWind, @ERD_WeatherWindForce, @ERD_WeatherHullDirection, @ERD_WeatherSeaState, @ERD_WeatherFactor, @ERD_DraftFWD, @ERD_DraftAFT, @ERD_CPPTechnicalDistance, @ERD_CPPRevolutions, @ERD_CPPFuelIndex, @ERD_CPPSlip, @ERD_ME1RunHours, @ERD_ME1Revolutions, @ERD_ME1FuelIndex, @ERD_ME1Slip, @ERD_ME2RunHours, @ERD_ME2Revolutions, @ERD_ME2FuelIndex, @ERD_ME2Slip, @ERD_ME3RunHours, @ERD_ME3Revolutions, @ERD_ME3FuelIndex, @ERD_ME3Slip, @ERD_ME4RunHours, @ERD_ME4Revolutions, @ERD_ME4FuelIndex, @ERD_ME4Slip, @ERD_SGRunHours, @ERD_SGPowerConsumed, @ERD_AE1RunHours, @ERD_AE1PowerConsumed, @ERD_AE2RunHours, @ERD_AE2PowerConsumed, @ERD_AE3RunHours, @ERD_AE3PowerConsumed, @ERD_AE4RunHours, @ERD_AE4PowerConsumed"
                    ' This segment lists the eleven-name group without LS700, LS05080 and LS05700
                    ' in any of the four forms. Those twelve appear at the end of the next
                    ' segment, so the table's columns must run in that order.
                    strSQL = strSQL & ", @ERD_HSFO180, @ERD_HSFO380, @ERD_LSFO180, @ERD_LSFO380, @ERD_MDO, @ERD_MDOCB, @ERD_MGO, @ERD_LS080, @ERD_HSFO180_ME, @ERD_HSFO380_ME, @ERD_LSFO180_ME, @ERD_LSFO380_ME, @ERD_MDO_ME, @ERD_MDOCB_ME, @ERD_MGO_ME, @ERD_LS080_ME, @ERD_HSFO180_AE, @ERD_HSFO380_AE, @ERD_LSFO180_AE, @ERD_LSFO380_AE, @ERD_MDO_AE, @ERD_MDOCB_AE, @ERD_MGO_AE, @ERD_LS080_AE, @ERD_HSFO180_OT, @ERD_HSFO380_OT, @ERD_LSFO180_OT, @ERD_LSFO380_OT, @ERD_MDO_OT, @ERD_MDOCB_OT, @ERD_MGO_OT, @ERD_LS080_OT"
                    ' After OLGREASE3 come OLSTTUBBIO100, OLSTTUBBIO068, OLGEARML068,
                    ' OLBOWTHBIO046, OLGEARML680, OLGEARML1000, and then the twelve LS700, LS05080
                    ' and LS05700 placeholders. A new table column needs a placeholder at its
                    ' matching position in this text and a parameter below.
                    strSQL = strSQL & ", @ERD_OLENGCYL, @ERD_OLENGCYLLSFO, @ERD_OLENGSYS, @ERD_OLENGSYSAUX, @ERD_OLOTHERS, @ERD_OLGEARML100, @ERD_OLGEARML150, @ERD_OLGEARML220, @ERD_OLGEARML320, @ERD_OLGEARML460, @ERD_OLGEARSC220, @ERD_OLGEARSC320, @ERD_OLSTTUBBIO220, @ERD_OLTURBML1, @ERD_OLTURBML2, @ERD_OLTURBSC1, @ERD_OLHYDRML015, @ERD_OLHYDRML032, @ERD_OLHYDRML046, @ERD_OLHYDRML068, @ERD_OLHYDRML100, @ERD_OLCOMPML1, @ERD_OLCOMPML2, @ERD_OLCOMPSC1, @ERD_OLCOMPSC2, @ERD_OLREFRML1, @ERD_OLREFRML2, @ERD_OLREFRSC1, @ERD_OLREFRSC2, @ERD_OLTHERMA, @ERD_OLGREASE1, @ERD_OLGREASE2, @ERD_OLGREASE3, @ERD_OLSTTUBBIO100, @ERD_OLSTTUBBIO068, @ERD_OLGEARML068, @ERD_OLBOWTHBIO046, @ERD_OLGEARML680, @ERD_OLGEARML1000, @ERD_LS700, @ERD_LS05080, @ERD_LS05700, @ERD_LS700_ME, @ERD_LS05080_ME, @ERD_LS05700_ME, @ERD_LS700_AE, @ERD_LS05080_AE, @ERD_LS05700_AE, @ERD_LS700_OT, @ERD_LS05080_OT, @ERD_LS05700_OT)"

                    ' myCommand2 reuses the already open connection cn, which is why the probe's
                    ' reader was closed first.
                    Dim myCommand2 As New SqlCommand(strSQL, cn)
                    ' Parameters bind by name, so these AddWithValue calls need not follow the
                    ' placeholder order in the SQL text. Every placeholder still needs a parameter
                    ' of the same name, or the server rejects the statement.
                    myCommand2.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)
                    ' IsDeleted is inserted as currently held, False unless the caller changed it,
                    ' so a record can be created already flagged as deleted.
                    myCommand2.Parameters.AddWithValue("@ERD_IsDeleted", _IsDeleted)

                    myCommand2.Parameters.AddWithValue("@ERD_DRNumber", _DRNumber)
                    myCommand2.Parameters.AddWithValue("@ERD_DRItemCount", _DRItemCount)
                    myCommand2.Parameters.AddWithValue("@ERD_DRItemNumber", _DRItemNumber)
                    myCommand2.Parameters.AddWithValue("@ERD_HireStatus", _HireStatus)
                    ' Sent as DateTime, including any time part. Blank and NULL-loaded dates carry
                    ' midnight.
                    myCommand2.Parameters.AddWithValue("@ERD_DRItemDate", _DRItemDate)
                    myCommand2.Parameters.AddWithValue("@ERD_DRItemType", _DRItemType)
                    myCommand2.Parameters.AddWithValue("@ERD_TotalDuration", _TotalDuration)
                    myCommand2.Parameters.AddWithValue("@ERD_TotalRunHoursME", _TotalRunHoursME)
                    myCommand2.Parameters.AddWithValue("@ERD_TotalRunHoursAE", _TotalRunHoursAE)
                    myCommand2.Parameters.AddWithValue("@ERD_TotalDistance", _TotalDistance)
                    myCommand2.Parameters.AddWithValue("@ERD_WeatherWind", _WeatherWind)
                    myCommand2.Parameters.AddWithValue("@ERD_WeatherWindForce", _WeatherWindForce)
                    myCommand2.Parameters.AddWithValue("@ERD_WeatherHullDirection", _WeatherHullDirection)
                    myCommand2.Parameters.AddWithValue("@ERD_WeatherSeaState", _WeatherSeaState)
                    myCommand2.Parameters.AddWithValue("@ERD_WeatherFactor", _WeatherFactor)
                    myCommand2.Parameters.AddWithValue("@ERD_DraftFWD", _DraftFWD)
                    myCommand2.Parameters.AddWithValue("@ERD_DraftAFT", _DraftAFT)
                    ' From here the Double fields go out as SQL float and the Single fields as
                    ' real, each inferred by AddWithValue from the field's type.
                    myCommand2.Parameters.AddWithValue("@ERD_CPPTechnicalDistance", _CPPTechnicalDistance)
                    myCommand2.Parameters.AddWithValue("@ERD_CPPRevolutions", _CPPRevolutions)
                    myCommand2.Parameters.AddWithValue("@ERD_CPPFuelIndex", _CPPFuelIndex)
                    myCommand2.Parameters.AddWithValue("@ERD_CPPSlip", _CPPSlip)
                    myCommand2.Parameters.AddWithValue("@ERD_ME1RunHours", _ME1RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_ME1Revolutions", _ME1Revolutions)
                    myCommand2.Parameters.AddWithValue("@ERD_ME1FuelIndex", _ME1FuelIndex)
                    myCommand2.Parameters.AddWithValue("@ERD_ME1Slip", _ME1Slip)
                    myCommand2.Parameters.AddWithValue("@ERD_ME2RunHours", _ME2RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_ME2Revolutions", _ME2Revolutions)
                    myCommand2.Parameters.AddWithValue("@ERD_ME2FuelIndex", _ME2FuelIndex)
                    myCommand2.Parameters.AddWithValue("@ERD_ME2Slip", _ME2Slip)
                    myCommand2.Parameters.AddWithValue("@ERD_ME3RunHours", _ME3RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_ME3Revolutions", _ME3Revolutions)
                    myCommand2.Parameters.AddWithValue("@ERD_ME3FuelIndex", _ME3FuelIndex)
                    myCommand2.Parameters.AddWithValue("@ERD_ME3Slip", _ME3Slip)
                    myCommand2.Parameters.AddWithValue("@ERD_ME4RunHours", _ME4RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_ME4Revolutions", _ME4Revolutions)
                    myCommand2.Parameters.AddWithValue("@ERD_ME4FuelIndex", _ME4FuelIndex)
                    myCommand2.Parameters.AddWithValue("@ERD_ME4Slip", _ME4Slip)
                    myCommand2.Parameters.AddWithValue("@ERD_SGRunHours", _SGRunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_SGPowerConsumed", _SGPowerConsumed)
                    myCommand2.Parameters.AddWithValue("@ERD_AE1RunHours", _AE1RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_AE1PowerConsumed", _AE1PowerConsumed)
                    myCommand2.Parameters.AddWithValue("@ERD_AE2RunHours", _AE2RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_AE2PowerConsumed", _AE2PowerConsumed)
                    myCommand2.Parameters.AddWithValue("@ERD_AE3RunHours", _AE3RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_AE3PowerConsumed", _AE3PowerConsumed)
                    myCommand2.Parameters.AddWithValue("@ERD_AE4RunHours", _AE4RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_AE4PowerConsumed", _AE4PowerConsumed)
                    ' The eleven-name group and its suffixed copies follow, each Single sent as
                    ' real.
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO180", _HSFO180)
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO380", _HSFO380)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO180", _LSFO180)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO380", _LSFO380)
                    myCommand2.Parameters.AddWithValue("@ERD_MDO", _MDO)
                    myCommand2.Parameters.AddWithValue("@ERD_MDOCB", _MDOCB)
                    myCommand2.Parameters.AddWithValue("@ERD_MGO", _MGO)
                    myCommand2.Parameters.AddWithValue("@ERD_LS080", _LS080)
                    ' LS700, LS05080 and LS05700 are added beside their siblings even though their
                    ' placeholders sit near the end of the SQL. Binding by name makes the
                    ' different order irrelevant.
                    myCommand2.Parameters.AddWithValue("@ERD_LS700", _LS700)              '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_LS05080", _LS05080)
                    myCommand2.Parameters.AddWithValue("@ERD_LS05700", _LS05700)          '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO180_ME", _HSFO180_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO380_ME", _HSFO380_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO180_ME", _LSFO180_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO380_ME", _LSFO380_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_MDO_ME", _MDO_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_MDOCB_ME", _MDOCB_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_MGO_ME", _MGO_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_LS080_ME", _LS080_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_LS700_ME", _LS700_ME)        '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_LS05080_ME", _LS05080_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_LS05700_ME", _LS05700_ME)    '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO180_AE", _HSFO180_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO380_AE", _HSFO380_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO180_AE", _LSFO180_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO380_AE", _LSFO380_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_MDO_AE", _MDO_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_MDOCB_AE", _MDOCB_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_MGO_AE", _MGO_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_LS080_AE", _LS080_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_LS700_AE", _LS700_AE)        '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_LS05080_AE", _LS05080_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_LS05700_AE", _LS05700_AE)    '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO180_OT", _HSFO180_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO380_OT", _HSFO380_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO180_OT", _LSFO180_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO380_OT", _LSFO380_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_MDO_OT", _MDO_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_MDOCB_OT", _MDOCB_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_MGO_OT", _MGO_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_LS080_OT", _LS080_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_LS700_OT", _LS700_OT)        '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_LS05080_OT", _LS05080_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_LS05700_OT", _LS05700_OT)    '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_OLENGCYL", _OLENGCYL)
                    myCommand2.Parameters.AddWithValue("@ERD_OLENGCYLLSFO", _OLENGCYLLSFO)
                    myCommand2.Parameters.AddWithValue("@ERD_OLENGSYS", _OLENGSYS)
                    myCommand2.Parameters.AddWithValue("@ERD_OLENGSYSAUX", _OLENGSYSAUX)
                    myCommand2.Parameters.AddWithValue("@ERD_OLOTHERS", _OLOTHERS)
                    ' OLGEARML068 comes first among the OLGEAR parameters but near the end of the
                    ' VALUES list, which again works only because parameters are matched by name.
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML068", _OLGEARML068)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML100", _OLGEARML100)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML150", _OLGEARML150)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML220", _OLGEARML220)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML320", _OLGEARML320)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML460", _OLGEARML460)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML680", _OLGEARML680)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML1000", _OLGEARML1000)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARSC220", _OLGEARSC220)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARSC320", _OLGEARSC320)
                    myCommand2.Parameters.AddWithValue("@ERD_OLSTTUBBIO220", _OLSTTUBBIO220)
                    myCommand2.Parameters.AddWithValue("@ERD_OLSTTUBBIO100", _OLSTTUBBIO100)
                    myCommand2.Parameters.AddWithValue("@ERD_OLSTTUBBIO068", _OLSTTUBBIO068)
                    myCommand2.Parameters.AddWithValue("@ERD_OLBOWTHBIO046", _OLBOWTHBIO046)
                    myCommand2.Parameters.AddWithValue("@ERD_OLTURBML1", _OLTURBML1)
                    myCommand2.Parameters.AddWithValue("@ERD_OLTURBML2", _OLTURBML2)
                    myCommand2.Parameters.AddWithValue("@ERD_OLTURBSC1", _OLTURBSC1)
                    myCommand2.Parameters.AddWithValue("@ERD_OLHYDRML015", _OLHYDRML015)
                    myCommand2.Parameters.AddWithValue("@ERD_OLHYDRML032", _OLHYDRML032)
                    myCommand2.Parameters.AddWithValue("@ERD_OLHYDRML046", _OLHYDRML046)
                    myCommand2.Parameters.AddWithValue("@ERD_OLHYDRML068", _OLHYDRML068)
                    myCommand2.Parameters.AddWithValue("@ERD_OLHYDRML100", _OLHYDRML100)
                    myCommand2.Parameters.AddWithValue("@ERD_OLCOMPML1", _OLCOMPML1)
                    myCommand2.Parameters.AddWithValue("@ERD_OLCOMPML2", _OLCOMPML2)
                    myCommand2.Parameters.AddWithValue("@ERD_OLCOMPSC1", _OLCOMPSC1)
                    myCommand2.Parameters.AddWithValue("@ERD_OLCOMPSC2", _OLCOMPSC2)
                    myCommand2.Parameters.AddWithValue("@ERD_OLREFRML1", _OLREFRML1)
                    myCommand2.Parameters.AddWithValue("@ERD_OLREFRML2", _OLREFRML2)
                    myCommand2.Parameters.AddWithValue("@ERD_OLREFRSC1", _OLREFRSC1)
                    myCommand2.Parameters.AddWithValue("@ERD_OLREFRSC2", _OLREFRSC2)
                    myCommand2.Parameters.AddWithValue("@ERD_OLTHERMA", _OLTHERMA)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGREASE1", _OLGREASE1)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGREASE2", _OLGREASE2)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGREASE3", _OLGREASE3)

                    ' Rows affected by the INSERT, normally 1. The count is returned unchanged, so
                    ' a caller can tell a write from the negative refusal codes.
                    Dim iReturn As Integer = myCommand2.ExecuteNonQuery
                    ' The connection is closed before the logger is called, so it is not held open
                    ' while the logger does its work.
                    cn.Close()
                    ' "Y" marks a successful write. The error paths use "Err" and fill SyncError
                    ' instead; this path leaves SyncError untouched.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ' UpdateEditEntry(False) hands the collected status to the logger. It is
                    ' called on every path of this method after the status properties are set.
                    ExportLogger.UpdateEditEntry(False)
                    ' The return comes after the log call, so the caller sees the result only once
                    ' the logger has been told.
                    Return iReturn

                End If  'READ
                ' Reached only when the probe found the stamp. The insert is refused rather than
                ' turned into an update.
                myReader.Close()
                cn.Close()
                ExportLogger.Synchronized = "Err"
                ' CStr(-1) gives the text "-1", so the logged SyncError matches the returned code.
                ExportLogger.SyncError = CStr(-1)
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                ' -1 is UpdateNew's own refusal code. UpdateEdit uses -2, the delete pair -3, and
                ' all four use -4.
                Return -1
            Catch ex As System.Exception
                ' Any exception from opening, probing, building parameters or inserting lands
                ' here. The connection is closed before the dialog and the log entry.
                cn.Close()
                ' Modal DevExpress dialog. The method does not continue until the user dismisses
                ' it, and the caption names this method.
                XtraMessageBox.Show(ex.Message.ToString, "_clsExERDetailItem_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ' On this path SyncError holds the exception text, unlike the refusal paths, which
                ' store the numeric code as text.
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try
        Else    'No connectionstring
            ' -4 is shared by all four Update methods for an empty connection string, and no
            ' connection is attempted.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            ' A caller cannot tell from -4 alone whether the constructor was given no string or
            ' cleared it after a failed load. Both leave the field empty.
            Return -4
        End If

    End Function

    ''' <summary>
    ''' Overwrites every data column of the existing row with this object's fields, but only when a
    ''' row with the stamp exists. The result is the count of updated rows, -2 when the stamp is
    ''' absent, and -4 without a connection string. ERD_IsDeleted is not in the SET list, so editing
    ''' never changes the deleted flag.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        ' The same empty-string rule applies as in UpdateNew, leading to the -4 branch.
        If _ConnectionString <> "" Then
            Dim ConnectionString As String = _ConnectionString
            Dim cn As New SqlConnection(ConnectionString)
            ' Same key-only existence probe as UpdateNew, with the opposite outcome deciding the
            ' write.
            Dim strSQL As String = "SELECT ERD_ItemStamp FROM ERDetailItems WHERE ERD_ItemStamp=@ERD_ItemStamp"
            Dim myCommand As New SqlCommand(strSQL, cn)
            myCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)
            Try
                cn.Open()
                Dim myReader As SqlDataReader
                myReader = myCommand.ExecuteReader()
                ' The edit runs only for an existing row. A missing row is refused with -2 rather
                ' than inserted.
                If myReader.Read = True Then
                    ' Closed before the UPDATE runs on the same connection, for the same
                    ' single-reader reason as in UpdateNew.
                    myReader.Close()
                    ' SET ERD_ItemStamp=@ERD_ItemStamp gives the key its own value, so the row
                    ' keeps its stamp. Because SET names every column, this statement, unlike the
                    ' INSERT, does not depend on the table's column order.
                    strSQL = "UPDATE ERDetailItems SET ERD_ItemStamp=@ERD_ItemStamp, ERD_DRNumber=@ERD_DRNumber, ERD_DRItemCount=@ERD_DRItemCount, ERD_DRItemNumber=@ERD_DRItemNumber, ERD_HireStatus=@ERD_HireStatus, ERD_DRItemDate=@ERD_DRItemDate, ERD_DRItemType=@ERD_DRItemType, ERD_TotalDuration=@ERD_TotalDuration, ERD_TotalRunHoursME=@ERD_TotalRunHoursME, ERD_TotalRunHoursAE=@ERD_TotalRunHoursAE, ERD_TotalDistance=@ERD_TotalDistance, ERD_WeatherWind=@ERD_WeatherWind, ERD_WeatherWindForce=@ERD_WeatherWindForce, ERD_WeatherHullDirection=@ERD_WeatherHullDirection, ERD_WeatherSeaState=@ERD_WeatherSeaState, ERD_WeatherFactor=@ERD_WeatherFactor, ERD_DraftFWD=@ERD_DraftFWD, ERD_DraftAFT=@ERD_DraftAFT, ERD_CPPTechnicalDistance=@ERD_CPPTechnicalDistance, ERD_CPPRevolutions=@ERD_CPPRevolutions, ERD_CPPFuelIndex=@ERD_CPPFuelIndex, ERD_CPPSlip=@ERD_CPPSlip, ERD_ME1RunHours=@ERD_ME1RunHours, ERD_ME1Revolutions=@ERD_ME1Revolutions, ERD_ME1FuelIndex=@ERD_ME1FuelIndex, ERD_ME1Slip=@ERD_ME1Slip, ERD_ME2RunHours=@ERD_ME2RunHours, ERD_ME2Revolutions=@ERD_ME2Revolutions, ERD_ME2FuelIndex=@ERD_ME2FuelIndex, ERD_ME2Slip=@ERD_ME2Slip, ERD_ME3RunHours=@ERD_ME3RunHours, ERD_ME3Revolutions=@ERD_ME3Revolutions, ERD_ME3FuelIndex=@ERD_ME3FuelIndex, ERD_ME3Slip=@ERD_ME3Slip, ERD_ME4RunHours=@ERD_ME4RunHours, ERD_ME4Revolutions=@ERD_ME4Revolutions, ERD_ME4FuelIndex=@ERD_ME4FuelIndex, ERD_ME4Slip=@ERD_ME4Slip, ERD_SGRunHours=@ERD_SGRunHours, ERD_SGPowerConsumed=@ERD_SGPowerConsumed, ERD_AE1RunHours=@ERD_AE1RunHours, ERD_AE1PowerConsumed=@ERD_AE1PowerConsumed, ERD_AE2RunHours=@ERD_AE2RunHours, ERD_AE2PowerConsumed=@ERD_AE2PowerConsumed, ERD_AE3RunHours=@ERD_AE3RunHours, ERD_AE3PowerConsumed=@ERD_AE3PowerConsumed, ERD_AE4RunHours=@ERD_AE4RunHours, ERD_AE4PowerConsumed=@ERD_AE4PowerConsumed"
                    ' This segment carries all eleven names in each of the four forms in their
                    ' plain order, because named assignments need no particular order.
                    strSQL = strSQL & ", ERD_HSFO180=@ERD_HSFO180, ERD_HSFO380=@ERD_HSFO380, ERD_LSFO180=@ERD_LSFO180, ERD_LSFO380=@ERD_LSFO380, ERD_MDO=@ERD_MDO, ERD_MDOCB=@ERD_MDOCB, ERD_MGO=@ERD_MGO, ERD_LS080=@ERD_LS080, ERD_LS700=@ERD_LS700, ERD_LS05080=@ERD_LS05080, ERD_LS05700=@ERD_LS05700, ERD_HSFO180_ME=@ERD_HSFO180_ME, ERD_HSFO380_ME=@ERD_HSFO380_ME, ERD_LSFO180_ME=@ERD_LSFO180_ME, ERD_LSFO380_ME=@ERD_LSFO380_ME, ERD_MDO_ME=@ERD_MDO_ME, ERD_MDOCB_ME=@ERD_MDOCB_ME, ERD_MGO_ME=@ERD_MGO_ME, ERD_LS080_ME=@ERD_LS080_ME, ERD_LS700_ME=@ERD_LS700_ME, ERD_LS05080_ME=@ERD_LS05080_ME, ERD_LS05700_ME=@ERD_LS05700_ME, ERD_HSFO180_AE=@ERD_HSFO180_AE, ERD_HSFO380_AE=@ERD_HSFO380_AE, ERD_LSFO180_AE=@ERD_LSFO180_AE, ERD_LSFO380_AE=@ERD_LSFO380_AE, ERD_MDO_AE=@ERD_MDO_AE, ERD_MDOCB_AE=@ERD_MDOCB_AE, ERD_MGO_AE=@ERD_MGO_AE, ERD_LS080_AE=@ERD_LS080_AE, ERD_LS700_AE=@ERD_LS700_AE, ERD_LS05080_AE=@ERD_LS05080_AE, ERD_LS05700_AE=@ERD_LS05700_AE, ERD_HSFO180_OT=@ERD_HSFO180_OT, ERD_HSFO380_OT=@ERD_HSFO380_OT, ERD_LSFO180_OT=@ERD_LSFO180_OT, ERD_LSFO380_OT=@ERD_LSFO380_OT, ERD_MDO_OT=@ERD_MDO_OT, ERD_MDOCB_OT=@ERD_MDOCB_OT, ERD_MGO_OT=@ERD_MGO_OT, ERD_LS080_OT=@ERD_LS080_OT, ERD_LS700_OT=@ERD_LS700_OT, ERD_LS05080_OT=@ERD_LS05080_OT, ERD_LS05700_OT=@ERD_LS05700_OT"
                    ' The WHERE clause reuses @ERD_ItemStamp from the SET list. One parameter may
                    ' appear several times in the text, so a single AddWithValue serves both
                    ' places.
                    strSQL = strSQL & ", ERD_OLENGCYL=@ERD_OLENGCYL, ERD_OLENGCYLLSFO=@ERD_OLENGCYLLSFO, ERD_OLENGSYS=@ERD_OLENGSYS, ERD_OLENGSYSAUX=@ERD_OLENGSYSAUX, ERD_OLOTHERS=@ERD_OLOTHERS, ERD_OLGEARML100=@ERD_OLGEARML100, ERD_OLGEARML150=@ERD_OLGEARML150, ERD_OLGEARML220=@ERD_OLGEARML220, ERD_OLGEARML320=@ERD_OLGEARML320, ERD_OLGEARML460=@ERD_OLGEARML460, ERD_OLGEARSC220=@ERD_OLGEARSC220, ERD_OLGEARSC320=@ERD_OLGEARSC320, ERD_OLSTTUBBIO220=@ERD_OLSTTUBBIO220, ERD_OLTURBML1=@ERD_OLTURBML1, ERD_OLTURBML2=@ERD_OLTURBML2, ERD_OLTURBSC1=@ERD_OLTURBSC1, ERD_OLHYDRML015=@ERD_OLHYDRML015, ERD_OLHYDRML032=@ERD_OLHYDRML032, ERD_OLHYDRML046=@ERD_OLHYDRML046, ERD_OLHYDRML068=@ERD_OLHYDRML068, ERD_OLHYDRML100=@ERD_OLHYDRML100, ERD_OLCOMPML1=@ERD_OLCOMPML1, ERD_OLCOMPML2=@ERD_OLCOMPML2, ERD_OLCOMPSC1=@ERD_OLCOMPSC1, ERD_OLCOMPSC2=@ERD_OLCOMPSC2, ERD_OLREFRML1=@ERD_OLREFRML1, ERD_OLREFRML2=@ERD_OLREFRML2, ERD_OLREFRSC1=@ERD_OLREFRSC1, ERD_OLREFRSC2=@ERD_OLREFRSC2, ERD_OLTHERMA=@ERD_OLTHERMA, ERD_OLGREASE1=@ERD_OLGREASE1, ERD_OLGREASE2=@ERD_OLGREASE2, ERD_OLGREASE3=@ERD_OLGREASE3, ERD_OLSTTUBBIO100=@ERD_OLSTTUBBIO100, ERD_OLSTTUBBIO068=@ERD_OLSTTUBBIO068, ERD_OLGEARML068=@ERD_OLGEARML068, ERD_OLBOWTHBIO046=@ERD_OLBOWTHBIO046, ERD_OLGEARML680=@ERD_OLGEARML680, ERD_OLGEARML1000=@ERD_OLGEARML1000 WHERE ERD_ItemStamp=@ERD_ItemStamp"

                    Dim myCommand2 As New SqlCommand(strSQL, cn)
                    ' One parameter serves both the SET and the WHERE use of the stamp. No
                    ' @ERD_IsDeleted is added because the SQL has no such placeholder.
                    myCommand2.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)

                    ' From here the parameters match UpdateNew's list, minus IsDeleted. A field
                    ' added to the class needs a parameter in both lists and a placeholder in both
                    ' SQL texts.
                    myCommand2.Parameters.AddWithValue("@ERD_DRNumber", _DRNumber)
                    myCommand2.Parameters.AddWithValue("@ERD_DRItemCount", _DRItemCount)
                    myCommand2.Parameters.AddWithValue("@ERD_DRItemNumber", _DRItemNumber)
                    myCommand2.Parameters.AddWithValue("@ERD_HireStatus", _HireStatus)
                    myCommand2.Parameters.AddWithValue("@ERD_DRItemDate", _DRItemDate)
                    myCommand2.Parameters.AddWithValue("@ERD_DRItemType", _DRItemType)
                    myCommand2.Parameters.AddWithValue("@ERD_TotalDuration", _TotalDuration)
                    myCommand2.Parameters.AddWithValue("@ERD_TotalRunHoursME", _TotalRunHoursME)
                    myCommand2.Parameters.AddWithValue("@ERD_TotalRunHoursAE", _TotalRunHoursAE)
                    myCommand2.Parameters.AddWithValue("@ERD_TotalDistance", _TotalDistance)
                    myCommand2.Parameters.AddWithValue("@ERD_WeatherWind", _WeatherWind)
                    myCommand2.Parameters.AddWithValue("@ERD_WeatherWindForce", _WeatherWindForce)
                    myCommand2.Parameters.AddWithValue("@ERD_WeatherHullDirection", _WeatherHullDirection)
                    myCommand2.Parameters.AddWithValue("@ERD_WeatherSeaState", _WeatherSeaState)
                    myCommand2.Parameters.AddWithValue("@ERD_WeatherFactor", _WeatherFactor)
                    myCommand2.Parameters.AddWithValue("@ERD_DraftFWD", _DraftFWD)
                    myCommand2.Parameters.AddWithValue("@ERD_DraftAFT", _DraftAFT)
                    myCommand2.Parameters.AddWithValue("@ERD_CPPTechnicalDistance", _CPPTechnicalDistance)
                    myCommand2.Parameters.AddWithValue("@ERD_CPPRevolutions", _CPPRevolutions)
                    myCommand2.Parameters.AddWithValue("@ERD_CPPFuelIndex", _CPPFuelIndex)
                    myCommand2.Parameters.AddWithValue("@ERD_CPPSlip", _CPPSlip)
                    myCommand2.Parameters.AddWithValue("@ERD_ME1RunHours", _ME1RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_ME1Revolutions", _ME1Revolutions)
                    myCommand2.Parameters.AddWithValue("@ERD_ME1FuelIndex", _ME1FuelIndex)
                    myCommand2.Parameters.AddWithValue("@ERD_ME1Slip", _ME1Slip)
                    myCommand2.Parameters.AddWithValue("@ERD_ME2RunHours", _ME2RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_ME2Revolutions", _ME2Revolutions)
                    myCommand2.Parameters.AddWithValue("@ERD_ME2FuelIndex", _ME2FuelIndex)
                    myCommand2.Parameters.AddWithValue("@ERD_ME2Slip", _ME2Slip)
                    myCommand2.Parameters.AddWithValue("@ERD_ME3RunHours", _ME3RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_ME3Revolutions", _ME3Revolutions)
                    myCommand2.Parameters.AddWithValue("@ERD_ME3FuelIndex", _ME3FuelIndex)
                    myCommand2.Parameters.AddWithValue("@ERD_ME3Slip", _ME3Slip)
                    myCommand2.Parameters.AddWithValue("@ERD_ME4RunHours", _ME4RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_ME4Revolutions", _ME4Revolutions)
                    myCommand2.Parameters.AddWithValue("@ERD_ME4FuelIndex", _ME4FuelIndex)
                    myCommand2.Parameters.AddWithValue("@ERD_ME4Slip", _ME4Slip)
                    myCommand2.Parameters.AddWithValue("@ERD_SGRunHours", _SGRunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_SGPowerConsumed", _SGPowerConsumed)
                    myCommand2.Parameters.AddWithValue("@ERD_AE1RunHours", _AE1RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_AE1PowerConsumed", _AE1PowerConsumed)
                    myCommand2.Parameters.AddWithValue("@ERD_AE2RunHours", _AE2RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_AE2PowerConsumed", _AE2PowerConsumed)
                    myCommand2.Parameters.AddWithValue("@ERD_AE3RunHours", _AE3RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_AE3PowerConsumed", _AE3PowerConsumed)
                    myCommand2.Parameters.AddWithValue("@ERD_AE4RunHours", _AE4RunHours)
                    myCommand2.Parameters.AddWithValue("@ERD_AE4PowerConsumed", _AE4PowerConsumed)
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO180", _HSFO180)
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO380", _HSFO380)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO180", _LSFO180)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO380", _LSFO380)
                    myCommand2.Parameters.AddWithValue("@ERD_MDO", _MDO)
                    myCommand2.Parameters.AddWithValue("@ERD_MDOCB", _MDOCB)
                    myCommand2.Parameters.AddWithValue("@ERD_MGO", _MGO)
                    myCommand2.Parameters.AddWithValue("@ERD_LS080", _LS080)
                    myCommand2.Parameters.AddWithValue("@ERD_LS700", _LS700)              '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_LS05080", _LS05080)
                    myCommand2.Parameters.AddWithValue("@ERD_LS05700", _LS05700)          '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO180_ME", _HSFO180_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO380_ME", _HSFO380_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO180_ME", _LSFO180_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO380_ME", _LSFO380_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_MDO_ME", _MDO_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_MDOCB_ME", _MDOCB_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_MGO_ME", _MGO_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_LS080_ME", _LS080_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_LS700_ME", _LS700_ME)        '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_LS05080_ME", _LS05080_ME)
                    myCommand2.Parameters.AddWithValue("@ERD_LS05700_ME", _LS05700_ME)    '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO180_AE", _HSFO180_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO380_AE", _HSFO380_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO180_AE", _LSFO180_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO380_AE", _LSFO380_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_MDO_AE", _MDO_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_MDOCB_AE", _MDOCB_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_MGO_AE", _MGO_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_LS080_AE", _LS080_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_LS700_AE", _LS700_AE)        '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_LS05080_AE", _LS05080_AE)
                    myCommand2.Parameters.AddWithValue("@ERD_LS05700_AE", _LS05700_AE)    '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO180_OT", _HSFO180_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_HSFO380_OT", _HSFO380_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO180_OT", _LSFO180_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_LSFO380_OT", _LSFO380_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_MDO_OT", _MDO_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_MDOCB_OT", _MDOCB_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_MGO_OT", _MGO_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_LS080_OT", _LS080_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_LS700_OT", _LS700_OT)        '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_LS05080_OT", _LS05080_OT)
                    myCommand2.Parameters.AddWithValue("@ERD_LS05700_OT", _LS05700_OT)    '25.09.2019
                    myCommand2.Parameters.AddWithValue("@ERD_OLENGCYL", _OLENGCYL)
                    myCommand2.Parameters.AddWithValue("@ERD_OLENGCYLLSFO", _OLENGCYLLSFO)
                    myCommand2.Parameters.AddWithValue("@ERD_OLENGSYS", _OLENGSYS)
                    myCommand2.Parameters.AddWithValue("@ERD_OLENGSYSAUX", _OLENGSYSAUX)
                    myCommand2.Parameters.AddWithValue("@ERD_OLOTHERS", _OLOTHERS)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML068", _OLGEARML068)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML100", _OLGEARML100)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML150", _OLGEARML150)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML220", _OLGEARML220)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML320", _OLGEARML320)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML460", _OLGEARML460)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML680", _OLGEARML680)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARML1000", _OLGEARML1000)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARSC220", _OLGEARSC220)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGEARSC320", _OLGEARSC320)
                    myCommand2.Parameters.AddWithValue("@ERD_OLSTTUBBIO220", _OLSTTUBBIO220)
                    myCommand2.Parameters.AddWithValue("@ERD_OLSTTUBBIO100", _OLSTTUBBIO100)
                    myCommand2.Parameters.AddWithValue("@ERD_OLSTTUBBIO068", _OLSTTUBBIO068)
                    myCommand2.Parameters.AddWithValue("@ERD_OLBOWTHBIO046", _OLBOWTHBIO046)
                    myCommand2.Parameters.AddWithValue("@ERD_OLTURBML1", _OLTURBML1)
                    myCommand2.Parameters.AddWithValue("@ERD_OLTURBML2", _OLTURBML2)
                    myCommand2.Parameters.AddWithValue("@ERD_OLTURBSC1", _OLTURBSC1)
                    myCommand2.Parameters.AddWithValue("@ERD_OLHYDRML015", _OLHYDRML015)
                    myCommand2.Parameters.AddWithValue("@ERD_OLHYDRML032", _OLHYDRML032)
                    myCommand2.Parameters.AddWithValue("@ERD_OLHYDRML046", _OLHYDRML046)
                    myCommand2.Parameters.AddWithValue("@ERD_OLHYDRML068", _OLHYDRML068)
                    myCommand2.Parameters.AddWithValue("@ERD_OLHYDRML100", _OLHYDRML100)
                    myCommand2.Parameters.AddWithValue("@ERD_OLCOMPML1", _OLCOMPML1)
                    myCommand2.Parameters.AddWithValue("@ERD_OLCOMPML2", _OLCOMPML2)
                    myCommand2.Parameters.AddWithValue("@ERD_OLCOMPSC1", _OLCOMPSC1)
                    myCommand2.Parameters.AddWithValue("@ERD_OLCOMPSC2", _OLCOMPSC2)
                    myCommand2.Parameters.AddWithValue("@ERD_OLREFRML1", _OLREFRML1)
                    myCommand2.Parameters.AddWithValue("@ERD_OLREFRML2", _OLREFRML2)
                    myCommand2.Parameters.AddWithValue("@ERD_OLREFRSC1", _OLREFRSC1)
                    myCommand2.Parameters.AddWithValue("@ERD_OLREFRSC2", _OLREFRSC2)
                    myCommand2.Parameters.AddWithValue("@ERD_OLTHERMA", _OLTHERMA)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGREASE1", _OLGREASE1)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGREASE2", _OLGREASE2)
                    myCommand2.Parameters.AddWithValue("@ERD_OLGREASE3", _OLGREASE3)

                    ' Rows matched by the WHERE clause: 1 when one row carries the stamp, more if
                    ' several do.
                    Dim iReturn As Integer = myCommand2.ExecuteNonQuery
                    cn.Close()
                    ' Logged as synchronized with the given file name. SyncError keeps whatever
                    ' value it held before.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return iReturn
                End If  'READ
                ' Reached only when the probe found no row with the stamp.
                myReader.Close()
                cn.Close()
                ExportLogger.Synchronized = "Err"
                ' -2 is UpdateEdit's refusal code, stored as the text "-2" and also returned.
                ExportLogger.SyncError = CStr(-2)
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return -2
            Catch ex As System.Exception
                ' Any failure lands here. The connection is closed, a modal dialog is shown, and
                ' the exception text is logged.
                cn.Close()
                XtraMessageBox.Show(ex.Message.ToString, "_clsExERDetailItem_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ' The exception message becomes SyncError, with Synchronized set to "Err".
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try
        Else    'No connectionstring
            ' Same -4 handling for a missing connection string as the other Update methods.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function


    ''' <summary>
    ''' Soft delete that sets ERD_IsDeleted to True on the existing row instead of removing it. The
    ''' result is the count of updated rows, -3 when the stamp is absent, and -4 without a
    ''' connection string.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        If _ConnectionString <> "" Then
            Dim ConnectionString As String = _ConnectionString
            Dim cn As New SqlConnection(ConnectionString)
            Dim strSQL As String = "SELECT ERD_ItemStamp FROM ERDetailItems WHERE ERD_ItemStamp=@ERD_ItemStamp"
            Dim myCommand As New SqlCommand(strSQL, cn)
            myCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)
            Try
                cn.Open()
                Dim myReader As SqlDataReader
                myReader = myCommand.ExecuteReader()
                ' The flag is written only when the probe finds the row. A missing row is refused
                ' with -3.
                If myReader.Read = True Then
                    myReader.Close()
                    ' Only the flag column changes, so the data columns keep their stored values
                    ' and UpdateUnDelete can restore the row as it was.
                    strSQL = "UPDATE ERDetailItems SET ERD_IsDeleted=@ERD_IsDeleted WHERE ERD_ItemStamp=@ERD_ItemStamp"
                    Dim myCommand2 As New SqlCommand(strSQL, cn)
                    ' The in-memory flag is set before ExecuteNonQuery. If that call throws, this
                    ' object reports IsDeleted as True while the row is unchanged.
                    _IsDeleted = True
                    myCommand2.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)
                    ' Sent as a Bit parameter, inferred from Boolean.
                    myCommand2.Parameters.AddWithValue("@ERD_IsDeleted", _IsDeleted)
                    ' Rows whose flag was set, normally 1. Setting a flag that is already True
                    ' still counts the row.
                    Dim iReturn As Integer = myCommand2.ExecuteNonQuery
                    cn.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return iReturn
                End If  'READ
                ' Reached when no row has the stamp. Both the reader and the connection are closed
                ' before logging.
                myReader.Close()
                cn.Close()
                ExportLogger.Synchronized = "Err"
                ' -3 is shared with UpdateUnDelete, so the code alone does not tell which of the
                ' two was refused.
                ExportLogger.SyncError = CStr(-3)
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return -3
            Catch ex As System.Exception
                ' Exceptions are handled as in the other Update methods: close the connection,
                ' show the dialog, log "Err" with the message.
                cn.Close()
                XtraMessageBox.Show(ex.Message.ToString, "_clsExERDetailItem_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try
        Else    'No connectionstring
            ' Missing connection string, so the method returns -4 without touching the table.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function


    ''' <summary>
    ''' Counterpart of UpdateDelete that writes False to ERD_IsDeleted on the existing row. It uses
    ''' the same -3 refusal code and -4 for a missing connection string.
    ''' </summary>
    Public Function UpdateUnDelete(ByVal SyncFileName As String) As Integer
        If _ConnectionString <> "" Then
            Dim ConnectionString As String = _ConnectionString
            Dim cn As New SqlConnection(ConnectionString)
            Dim strSQL As String = "SELECT ERD_ItemStamp FROM ERDetailItems WHERE ERD_ItemStamp=@ERD_ItemStamp"
            Dim myCommand As New SqlCommand(strSQL, cn)
            myCommand.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)
            Try
                cn.Open()
                Dim myReader As SqlDataReader
                myReader = myCommand.ExecuteReader()
                ' The flag is cleared only on a row the probe found. A missing row is refused with
                ' -3.
                If myReader.Read = True Then
                    myReader.Close()
                    strSQL = "UPDATE ERDetailItems SET ERD_IsDeleted=@ERD_IsDeleted WHERE ERD_ItemStamp=@ERD_ItemStamp"
                    Dim myCommand2 As New SqlCommand(strSQL, cn)
                    ' As in UpdateDelete, the in-memory flag changes before the write runs, so an
                    ' exception leaves this object showing False while the row keeps its stored
                    ' value.
                    _IsDeleted = False
                    myCommand2.Parameters.AddWithValue("@ERD_ItemStamp", _ItemStamp)
                    myCommand2.Parameters.AddWithValue("@ERD_IsDeleted", _IsDeleted)
                    ' Rows whose flag was cleared, normally 1. A row that was never deleted is
                    ' still counted.
                    Dim iReturn As Integer = myCommand2.ExecuteNonQuery
                    cn.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return iReturn
                End If  'READ
                ' The stamp was not found, so nothing is written and the refusal is logged.
                myReader.Close()
                cn.Close()
                ExportLogger.Synchronized = "Err"
                ' Same text and code as UpdateDelete's refusal. The logger entry does not record
                ' which direction was requested.
                ExportLogger.SyncError = CStr(-3)
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return -3
            Catch ex As System.Exception
                cn.Close()
                ' The caption identifies this method so the dialog can be traced to the undelete
                ' path.
                XtraMessageBox.Show(ex.Message.ToString, "_clsExERDetailItem_UpdateUndelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try
        Else    'No connectionstring
            ' The same -4 path as the other three Update methods, logged with SyncError "-4".
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function


End Class
