' Builds one report item from the ERReportItems row whose ERR_DRNumber equals the given number, or
' from fixed blank defaults when there is no input or no matching row. The constructor opens its
' own SqlConnection, runs one parameterized SELECT, reads at most one row, and copies each column
' into its backing field. Each database NULL becomes a fixed default for that field. The outcomes
' differ in what the object keeps. A loaded row keeps the number, the connection string and the
' stored stamp. A missing row or empty input gets a fresh GUID stamp and a blank number and
' connection string. A failure clears the connection string and shows an error dialog.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports IXNOVO.MasterDB
Imports IXNOVO.ZALVINIA_Data
Imports System.CodeDom
Partial Public Class cls_EngineeringReportReportItem
    Implements IDisposable

#Region "CONSTRUCTORS"
    ''' <summary>
    ''' The outcome depends only on the two strings and what the database returns. When more than
    ''' one row shares the number, only the first row returned is copied. With SELECT * and no ORDER
    ''' BY, SQL Server does not fix which row comes first, so a duplicate number can load a
    ''' different row on different runs.
    ''' </summary>
    Public Sub New(ByVal DailyReportNumber As String, ByVal VesselConnectionString As String, ByVal ByNumber As Boolean)
        ' VB string comparison treats Nothing as equal to "", so a Nothing number or connection
        ' string takes the Else branch just as an empty one does. And evaluates both sides, which
        ' is harmless because neither has side effects. A whitespace-only value such as " " passes
        ' this test and is sent to the query unchanged.
        If DailyReportNumber <> "" And VesselConnectionString <> "" Then
            ' These are set before the query, but the no-row branch resets both to "", and a
            ' failed load resets the connection string. Only a row read whole keeps both.
            _ConnectionString = VesselConnectionString
            ' The query parameter below reads this field, not the argument, so the field must be
            ' set before the parameter is added. The search value is exactly what the caller
            ' passed, with no trimming or case change.
            _DRNumber = DailyReportNumber

            ' Because of SELECT *, every column name read below must exist in ERReportItems. If a
            ' column is renamed or dropped, Item throws IndexOutOfRangeException, and the Catch
            ' turns that into the error dialog. Extra columns in the table are simply never read.
            Dim SQLString As String = "SELECT *  FROM ERReportItems WHERE ERR_DRNumber=@ERR_DRNumber"
            ' The connection object is created before the Try. A connection string that
            ' SqlConnection cannot parse throws ArgumentException straight to the caller instead
            ' of reaching the dialog below.
            Dim VesselConnection = New SqlConnection(_ConnectionString)
            Dim VesselCommand As New SqlCommand(SQLString, VesselConnection)

            ' AddWithValue infers the SQL type from the .NET String, so the number is sent as
            ' nvarchar. It travels as parameter data, not as part of the SQL text, so quotes or
            ' other special characters in a report number need no escaping.
            VesselCommand.Parameters.AddWithValue("@ERR_DRNumber", _DRNumber)

            Try
                ' Open is the first step here that can fail on an unreachable server or bad login.
                ' Such a failure reaches the Catch before any column has been copied. Only the
                ' number and connection string set above have been assigned by then.
                VesselConnection.Open()
                ' The reader keeps the connection busy until it is closed after the copy, so no
                ' other command can run on this connection while fields are being filled.
                Dim myDataReader As SqlDataReader = VesselCommand.ExecuteReader()
                ' Read is called once. True copies the current row. False means no row matched and
                ' takes the reset branch further down. Any further rows with the same number are
                ' never read.
                If (myDataReader.Read()) Then
                    ' Every column follows the same pattern: compare Item with DBNull.Value and
                    ' use a fixed default, otherwise take the value. For the Boolean, numeric and
                    ' Date fields, converting DBNull would throw InvalidCastException and abort
                    ' the rest of the load, which is why each read is guarded.
                    If myDataReader.Item("ERR_ItemStamp") Is DBNull.Value Then
                        _ItemStamp = ""
                    Else
                        ' A stored NULL stamp becomes "", not a new GUID as in the no-row and
                        ' empty-input branches. A loaded item can therefore carry an empty stamp,
                        ' while a new item never does.
                        _ItemStamp = myDataReader.Item("ERR_ItemStamp").ToString
                    End If
                    If myDataReader.Item("ERR_IsDeleted") Is DBNull.Value Then
                        _IsDeleted = False
                    Else
                        ' This value is assigned without an explicit conversion, so the object
                        ' from Item is converted when it is assigned. A bit column gives True or
                        ' False directly, and a NULL is read as not deleted.
                        _IsDeleted = myDataReader.Item("ERR_IsDeleted")
                    End If
                    If myDataReader.Item("ERR_IsCompleted") Is DBNull.Value Then
                        _IsCompleted = False
                    Else
                        _IsCompleted = myDataReader.Item("ERR_IsCompleted")
                    End If
                    If myDataReader.Item("ERR_OwnerVoyageNumber") Is DBNull.Value Then
                        _OwnerVoyageNumber = ""
                    Else
                        ' Voyage numbers and hire status go through ToString, so a non-text column
                        ' type still arrives as its string form rather than failing the load.
                        _OwnerVoyageNumber = myDataReader.Item("ERR_OwnerVoyageNumber").ToString
                    End If
                    If myDataReader.Item("ERR_ChartererVoyageNumber") Is DBNull.Value Then
                        _ChartererVoyageNumber = ""
                    Else
                        _ChartererVoyageNumber = myDataReader.Item("ERR_ChartererVoyageNumber").ToString
                    End If
                    If myDataReader.Item("ERR_HireStatus") Is DBNull.Value Then
                        _HireStatus = ""
                    Else
                        _HireStatus = myDataReader.Item("ERR_HireStatus").ToString
                    End If
                    If myDataReader.Item("ERR_DRDate") Is DBNull.Value Then
                        ' A NULL ERR_DRDate becomes the local machine's date at the moment the
                        ' object is built. Loading the same row on two different days gives two
                        ' different dates, and the field cannot tell a stored date from this
                        ' fallback.
                        _DRDate = Date.Today
                    Else
                        ' A non-NULL date is taken as returned by the provider. A datetime column
                        ' keeps its time part, unlike the midnight value Date.Today gives for
                        ' NULL.
                        _DRDate = myDataReader.Item("ERR_DRDate")
                    End If
                    If myDataReader.Item("ERR_DRTypes") Is DBNull.Value Then
                        _DRTypes = ""
                    Else
                        _DRTypes = myDataReader.Item("ERR_DRTypes").ToString
                    End If
                    If myDataReader.Item("ERR_TotalHoursSea") Is DBNull.Value Then
                        ' All hour totals default to 0 for NULL. After loading, a NULL and a
                        ' stored zero look the same, so nothing downstream can tell them apart.
                        _TotalHoursSea = 0
                    Else
                        _TotalHoursSea = myDataReader.Item("ERR_TotalHoursSea")
                    End If
                    If myDataReader.Item("ERR_TotalHoursSeaME") Is DBNull.Value Then
                        _TotalHoursSeaME = 0
                    Else
                        _TotalHoursSeaME = myDataReader.Item("ERR_TotalHoursSeaME")
                    End If
                    If myDataReader.Item("ERR_TotalHoursManouvering") Is DBNull.Value Then
                        _TotalHoursManouvering = 0
                    Else
                        _TotalHoursManouvering = myDataReader.Item("ERR_TotalHoursManouvering")
                    End If
                    If myDataReader.Item("ERR_TotalHoursManouveringME") Is DBNull.Value Then
                        _TotalHoursManouveringME = 0
                    Else
                        _TotalHoursManouveringME = myDataReader.Item("ERR_TotalHoursManouveringME")
                    End If
                    If myDataReader.Item("ERR_TotalHoursAnchor") Is DBNull.Value Then
                        _TotalHoursAnchor = 0
                    Else
                        _TotalHoursAnchor = myDataReader.Item("ERR_TotalHoursAnchor")
                    End If
                    If myDataReader.Item("ERR_TotalHoursAnchorME") Is DBNull.Value Then
                        _TotalHoursAnchorME = 0
                    Else
                        _TotalHoursAnchorME = myDataReader.Item("ERR_TotalHoursAnchorME")
                    End If
                    If myDataReader.Item("ERR_TotalHoursPort") Is DBNull.Value Then
                        _TotalHoursPort = 0
                    Else
                        _TotalHoursPort = myDataReader.Item("ERR_TotalHoursPort")
                    End If
                    If myDataReader.Item("ERR_TotalHoursPortME") Is DBNull.Value Then
                        _TotalHoursPortME = 0
                    Else
                        _TotalHoursPortME = myDataReader.Item("ERR_TotalHoursPortME")
                    End If
                    If myDataReader.Item("ERR_TotalDistanceSea") Is DBNull.Value Then
                        ' Distance totals use the same NULL-to-0 rule as the hour totals above.
                        _TotalDistanceSea = 0
                    Else
                        _TotalDistanceSea = myDataReader.Item("ERR_TotalDistanceSea")
                    End If

                    If myDataReader.Item("ERR_TotalDistanceManouvering") Is DBNull.Value Then
                        _TotalDistanceManouvering = 0
                    Else
                        _TotalDistanceManouvering = myDataReader.Item("ERR_TotalDistanceManouvering")
                    End If
                    If myDataReader.Item("ERR_TotalDistanceAnchor") Is DBNull.Value Then
                        _TotalDistanceAnchor = 0
                    Else
                        _TotalDistanceAnchor = myDataReader.Item("ERR_TotalDistanceAnchor")
                    End If

                    If myDataReader.Item("ERR_TotalDistancePort") Is DBNull.Value Then
                        _TotalDistancePort = 0
                    Else
                        _TotalDistancePort = myDataReader.Item("ERR_TotalDistancePort")
                    End If

                    ' This CSng value and the other CPP and ME revolution, fuel index and slip
                    ' values read with CSng are narrowed to Single. Single keeps about seven
                    ' significant digits. A stored 1234567.89 lands on the nearest Single,
                    ' 1234567.875.
                    If myDataReader.Item("ERR_CPPTechnicalDistance") Is DBNull.Value Then
                        _CPPTechnicalDistance = 0
                    Else
                        _CPPTechnicalDistance = CSng(myDataReader.Item("ERR_CPPTechnicalDistance"))
                    End If

                    If myDataReader.Item("ERR_CPPRevolutions") Is DBNull.Value Then
                        _CPPRevolutions = 0
                    Else
                        _CPPRevolutions = CSng(myDataReader.Item("ERR_CPPRevolutions"))
                    End If

                    If myDataReader.Item("ERR_CPPFuelIndex") Is DBNull.Value Then
                        _CPPFuelIndex = 0
                    Else
                        _CPPFuelIndex = CSng(myDataReader.Item("ERR_CPPFuelIndex"))
                    End If

                    If myDataReader.Item("ERR_CPPSlip") Is DBNull.Value Then
                        _CPPSlip = 0
                    Else
                        _CPPSlip = CSng(myDataReader.Item("ERR_CPPSlip"))
                    End If

                    If myDataReader.Item("ERR_CPPRunHoursSea") Is DBNull.Value Then
                        _CPPRunHoursSea = 0
                    Else
                        ' CPP run hours also pass through CSng, unlike the ME run hours that
                        ' follow.
                        _CPPRunHoursSea = CSng(myDataReader.Item("ERR_CPPRunHoursSea"))
                    End If
                    If myDataReader.Item("ERR_ME1RunHours") Is DBNull.Value Then
                        _ME1RunHours = 0
                    Else
                        ' ME run hours are assigned without CSng, unlike the revolution, fuel
                        ' index and slip values next to them. They are converted straight to the
                        ' field's own type instead of first being narrowed to Single.
                        _ME1RunHours = myDataReader.Item("ERR_ME1RunHours")
                    End If

                    If myDataReader.Item("ERR_ME1Revolutions") Is DBNull.Value Then
                        _ME1Revolutions = 0
                    Else
                        _ME1Revolutions = CSng(myDataReader.Item("ERR_ME1Revolutions"))
                    End If

                    If myDataReader.Item("ERR_ME1FuelIndex") Is DBNull.Value Then
                        _ME1FuelIndex = 0
                    Else
                        _ME1FuelIndex = CSng(myDataReader.Item("ERR_ME1FuelIndex"))
                    End If

                    If myDataReader.Item("ERR_ME1Slip") Is DBNull.Value Then
                        _ME1Slip = 0
                    Else
                        _ME1Slip = CSng(myDataReader.Item("ERR_ME1Slip"))
                    End If


                    If myDataReader.Item("ERR_ME2RunHours") Is DBNull.Value Then
                        _ME2RunHours = 0
                    Else
                        ' Each of the four ME engines repeats the same four columns. A fifth
                        ' engine would need its four reads here and its four resets in both
                        ' blank-default branches below.
                        _ME2RunHours = myDataReader.Item("ERR_ME2RunHours")
                    End If

                    If myDataReader.Item("ERR_ME2Revolutions") Is DBNull.Value Then
                        _ME2Revolutions = 0
                    Else
                        _ME2Revolutions = CSng(myDataReader.Item("ERR_ME2Revolutions"))
                    End If

                    If myDataReader.Item("ERR_ME2FuelIndex") Is DBNull.Value Then
                        _ME2FuelIndex = 0
                    Else
                        _ME2FuelIndex = CSng(myDataReader.Item("ERR_ME2FuelIndex"))
                    End If

                    If myDataReader.Item("ERR_ME2Slip") Is DBNull.Value Then
                        _ME2Slip = 0
                    Else
                        _ME2Slip = CSng(myDataReader.Item("ERR_ME2Slip"))
                    End If

                    If myDataReader.Item("ERR_ME3RunHours") Is DBNull.Value Then
                        _ME3RunHours = 0
                    Else
                        _ME3RunHours = myDataReader.Item("ERR_ME3RunHours")
                    End If

                    If myDataReader.Item("ERR_ME3Revolutions") Is DBNull.Value Then
                        _ME3Revolutions = 0
                    Else
                        _ME3Revolutions = CSng(myDataReader.Item("ERR_ME3Revolutions"))
                    End If

                    If myDataReader.Item("ERR_ME3FuelIndex") Is DBNull.Value Then
                        _ME3FuelIndex = 0
                    Else
                        _ME3FuelIndex = CSng(myDataReader.Item("ERR_ME3FuelIndex"))
                    End If


                    If myDataReader.Item("ERR_ME3Slip") Is DBNull.Value Then
                        _ME3Slip = 0
                    Else
                        _ME3Slip = CSng(myDataReader.Item("ERR_ME3Slip"))
                    End If

                    If myDataReader.Item("ERR_ME4RunHours") Is DBNull.Value Then
                        _ME4RunHours = 0
                    Else
                        _ME4RunHours = myDataReader.Item("ERR_ME4RunHours")
                    End If

                    If myDataReader.Item("ERR_ME4Revolutions") Is DBNull.Value Then
                        _ME4Revolutions = 0
                    Else
                        _ME4Revolutions = CSng(myDataReader.Item("ERR_ME4Revolutions"))
                    End If


                    If myDataReader.Item("ERR_ME4FuelIndex") Is DBNull.Value Then
                        _ME4FuelIndex = 0
                    Else
                        _ME4FuelIndex = CSng(myDataReader.Item("ERR_ME4FuelIndex"))
                    End If


                    If myDataReader.Item("ERR_ME4Slip") Is DBNull.Value Then
                        _ME4Slip = 0
                    Else
                        _ME4Slip = CSng(myDataReader.Item("ERR_ME4Slip"))
                    End If

                    If myDataReader.Item("ERR_SGRunHours") Is DBNull.Value Then
                        ' SG run hours and power consumed both default to 0 for NULL, so an idle
                        ' generator and a missing reading look the same.
                        _SGRunHours = 0
                    Else
                        _SGRunHours = myDataReader.Item("ERR_SGRunHours")
                    End If

                    If myDataReader.Item("ERR_SGPowerConsumed") Is DBNull.Value Then
                        _SGPowerConsumed = 0
                    Else
                        _SGPowerConsumed = myDataReader.Item("ERR_SGPowerConsumed")
                    End If

                    If myDataReader.Item("ERR_AE1RunHours") Is DBNull.Value Then
                        _AE1RunHours = 0
                    Else
                        ' Each AE engine repeats the same two columns, run hours and power
                        ' consumed, with 0 for NULL. The same pairs are reset in both default
                        ' branches and must stay matched with these reads.
                        _AE1RunHours = myDataReader.Item("ERR_AE1RunHours")
                    End If

                    If myDataReader.Item("ERR_AE1PowerConsumed") Is DBNull.Value Then
                        _AE1PowerConsumed = 0
                    Else
                        _AE1PowerConsumed = myDataReader.Item("ERR_AE1PowerConsumed")
                    End If
                    If myDataReader.Item("ERR_AE2RunHours") Is DBNull.Value Then
                        _AE2RunHours = 0
                    Else
                        _AE2RunHours = myDataReader.Item("ERR_AE2RunHours")
                    End If

                    If myDataReader.Item("ERR_AE2PowerConsumed") Is DBNull.Value Then
                        _AE2PowerConsumed = 0
                    Else
                        _AE2PowerConsumed = myDataReader.Item("ERR_AE2PowerConsumed")
                    End If

                    If myDataReader.Item("ERR_AE3RunHours") Is DBNull.Value Then
                        _AE3RunHours = 0
                    Else
                        _AE3RunHours = myDataReader.Item("ERR_AE3RunHours")
                    End If

                    If myDataReader.Item("ERR_AE3PowerConsumed") Is DBNull.Value Then
                        _AE3PowerConsumed = 0
                    Else
                        _AE3PowerConsumed = myDataReader.Item("ERR_AE3PowerConsumed")
                    End If

                    If myDataReader.Item("ERR_AE4RunHours") Is DBNull.Value Then
                        _AE4RunHours = 0
                    Else
                        _AE4RunHours = myDataReader.Item("ERR_AE4RunHours")
                    End If

                    If myDataReader.Item("ERR_AE4PowerConsumed") Is DBNull.Value Then
                        _AE4PowerConsumed = 0
                    Else
                        _AE4PowerConsumed = myDataReader.Item("ERR_AE4PowerConsumed")
                    End If
                    If myDataReader.Item("ERR_WeatherWind") Is DBNull.Value Then
                        ' Wind text defaults to "-" rather than "". The same "-" is used in both
                        ' reset branches, so callers see "-" for no value on every path.
                        _WeatherWind = "-"
                    Else
                        ' Wind and hull direction text pass through ToString, so whatever the
                        ' column holds is kept as its string form.
                        _WeatherWind = myDataReader.Item("ERR_WeatherWind").ToString
                    End If

                    If myDataReader.Item("ERR_WeatherWindForce") Is DBNull.Value Then
                        _WeatherWindForce = 0
                    Else
                        ' Wind force is numeric and defaults to 0. A NULL reads the same as a
                        ' recorded 0.
                        _WeatherWindForce = myDataReader.Item("ERR_WeatherWindForce")
                    End If

                    If myDataReader.Item("ERR_WeatherHullDirection") Is DBNull.Value Then
                        ' Hull direction shares the "-" default with wind text, not the "" used
                        ' for the other text fields.
                        _WeatherHullDirection = "-"
                    Else
                        _WeatherHullDirection = myDataReader.Item("ERR_WeatherHullDirection").ToString
                    End If
                    If myDataReader.Item("ERR_WeatherSeaState") Is DBNull.Value Then
                        ' Sea state follows the numeric 0 default, like wind force.
                        _WeatherSeaState = 0
                    Else
                        _WeatherSeaState = myDataReader.Item("ERR_WeatherSeaState")
                    End If

                    If myDataReader.Item("ERR_WeatherFactor") Is DBNull.Value Then
                        ' The weather factor defaults to 0 for NULL. It is copied as stored and
                        ' nothing is computed from the other weather values here.
                        _WeatherFactor = 0
                    Else
                        _WeatherFactor = myDataReader.Item("ERR_WeatherFactor")
                    End If

                    'BUNKERS
                    If myDataReader.Item("ERR_HSFO180") Is DBNull.Value Then
                        ' Each bunker quantity is copied on its own with a NULL-to-0 default. No
                        ' total across the grades is formed here.
                        _HSFO180 = 0
                    Else
                        _HSFO180 = myDataReader.Item("ERR_HSFO180")
                    End If

                    If myDataReader.Item("ERR_HSFO380") Is DBNull.Value Then
                        _HSFO380 = 0
                    Else
                        _HSFO380 = myDataReader.Item("ERR_HSFO380")
                    End If
                    If myDataReader.Item("ERR_LSFO180") Is DBNull.Value Then
                        _LSFO180 = 0
                    Else
                        _LSFO180 = myDataReader.Item("ERR_LSFO180")
                    End If

                    If myDataReader.Item("ERR_LSFO380") Is DBNull.Value Then
                        _LSFO380 = 0
                    Else
                        _LSFO380 = myDataReader.Item("ERR_LSFO380")
                    End If


                    If myDataReader.Item("ERR_MDO") Is DBNull.Value Then
                        ' These quantities default to 0 and are assigned without CSng, so they
                        ' keep the precision of the field's own type.
                        _MDO = 0
                    Else
                        _MDO = myDataReader.Item("ERR_MDO")
                    End If

                    If myDataReader.Item("ERR_MDOCB") Is DBNull.Value Then
                        _MDOCB = 0
                    Else
                        _MDOCB = myDataReader.Item("ERR_MDOCB")
                    End If
                    If myDataReader.Item("ERR_MGO") Is DBNull.Value Then
                        _MGO = 0
                    Else
                        _MGO = myDataReader.Item("ERR_MGO")
                    End If

                    If myDataReader.Item("ERR_LS080") Is DBNull.Value Then
                        _LS080 = 0
                    Else
                        _LS080 = myDataReader.Item("ERR_LS080")
                    End If

                    If myDataReader.Item("ERR_LS700") Is DBNull.Value Then
                        _LS700 = 0
                    Else
                        _LS700 = myDataReader.Item("ERR_LS700")
                    End If

                    If myDataReader.Item("ERR_LS05080") Is DBNull.Value Then
                        ' The LS0 columns follow the same NULL-to-0 rule as the other bunker
                        ' quantities.
                        _LS05080 = 0
                    Else
                        _LS05080 = myDataReader.Item("ERR_LS05080")
                    End If
                    If myDataReader.Item("ERR_LS05700") Is DBNull.Value Then
                        _LS05700 = 0
                    Else
                        _LS05700 = myDataReader.Item("ERR_LS05700")
                    End If

                    'Engine Lubricants
                    If myDataReader.Item("ERR_OLENGCYL") Is DBNull.Value Then
                        ' Engine lubricant quantities use the same NULL-to-0 rule as the bunker
                        ' quantities.
                        _OLENGCYL = 0
                    Else
                        _OLENGCYL = myDataReader.Item("ERR_OLENGCYL")
                    End If
                    If myDataReader.Item("ERR_OLENGCYLLSFO") Is DBNull.Value Then
                        _OLENGCYLLSFO = 0
                    Else
                        _OLENGCYLLSFO = myDataReader.Item("ERR_OLENGCYLLSFO")
                    End If
                    If myDataReader.Item("ERR_OLENGSYS") Is DBNull.Value Then
                        _OLENGSYS = 0
                    Else
                        _OLENGSYS = myDataReader.Item("ERR_OLENGSYS")
                    End If
                    If myDataReader.Item("ERR_OLENGSYSAUX") Is DBNull.Value Then
                        _OLENGSYSAUX = 0
                    Else
                        _OLENGSYSAUX = myDataReader.Item("ERR_OLENGSYSAUX")
                    End If
                    If myDataReader.Item("ERR_OLOTHERS") Is DBNull.Value Then
                        _OLOTHERS = 0
                    Else
                        _OLOTHERS = myDataReader.Item("ERR_OLOTHERS")
                    End If

                    'Mechanical Lubricant
                    If myDataReader.Item("ERR_OLGEARML068") Is DBNull.Value Then
                        ' Each column below is its own field with a NULL-to-0 default. The numeric
                        ' suffix is only part of the column name and plays no part in any
                        ' conversion here.
                        _OLGEARML068 = 0
                    Else
                        _OLGEARML068 = myDataReader.Item("ERR_OLGEARML068")
                    End If
                    If myDataReader.Item("ERR_OLGEARML100") Is DBNull.Value Then
                        _OLGEARML100 = 0
                    Else
                        _OLGEARML100 = myDataReader.Item("ERR_OLGEARML100")
                    End If
                    If myDataReader.Item("ERR_OLGEARML150") Is DBNull.Value Then
                        _OLGEARML150 = 0
                    Else
                        _OLGEARML150 = myDataReader.Item("ERR_OLGEARML150")
                    End If
                    If myDataReader.Item("ERR_OLGEARML220") Is DBNull.Value Then
                        _OLGEARML220 = 0
                    Else
                        _OLGEARML220 = myDataReader.Item("ERR_OLGEARML220")
                    End If
                    If myDataReader.Item("ERR_OLGEARML320") Is DBNull.Value Then
                        _OLGEARML320 = 0
                    Else
                        _OLGEARML320 = myDataReader.Item("ERR_OLGEARML320")
                    End If
                    If myDataReader.Item("ERR_OLGEARML460") Is DBNull.Value Then
                        _OLGEARML460 = 0
                    Else
                        _OLGEARML460 = myDataReader.Item("ERR_OLGEARML460")
                    End If
                    If myDataReader.Item("ERR_OLGEARML680") Is DBNull.Value Then
                        _OLGEARML680 = 0
                    Else
                        _OLGEARML680 = myDataReader.Item("ERR_OLGEARML680")
                    End If
                    If myDataReader.Item("ERR_OLGEARML1000") Is DBNull.Value Then
                        _OLGEARML1000 = 0
                    Else
                        _OLGEARML1000 = myDataReader.Item("ERR_OLGEARML1000")
                    End If
                    If myDataReader.Item("ERR_OLGEARSC220") Is DBNull.Value Then
                        _OLGEARSC220 = 0
                    Else
                        _OLGEARSC220 = myDataReader.Item("ERR_OLGEARSC220")
                    End If
                    If myDataReader.Item("ERR_OLGEARSC320") Is DBNull.Value Then
                        _OLGEARSC320 = 0
                    Else
                        _OLGEARSC320 = myDataReader.Item("ERR_OLGEARSC320")
                    End If
                    If myDataReader.Item("ERR_OLSTTUBBIO220") Is DBNull.Value Then
                        ' These three columns differ only by suffix, and each maps one to one onto
                        ' the field of the same name.
                        _OLSTTUBBIO220 = 0
                    Else
                        _OLSTTUBBIO220 = myDataReader.Item("ERR_OLSTTUBBIO220")
                    End If
                    If myDataReader.Item("ERR_OLSTTUBBIO100") Is DBNull.Value Then
                        _OLSTTUBBIO100 = 0
                    Else
                        _OLSTTUBBIO100 = myDataReader.Item("ERR_OLSTTUBBIO100")
                    End If
                    If myDataReader.Item("ERR_OLSTTUBBIO068") Is DBNull.Value Then
                        _OLSTTUBBIO068 = 0
                    Else
                        _OLSTTUBBIO068 = myDataReader.Item("ERR_OLSTTUBBIO068")
                    End If
                    If myDataReader.Item("ERR_OLBOWTHBIO046") Is DBNull.Value Then
                        _OLBOWTHBIO046 = 0
                    Else
                        _OLBOWTHBIO046 = myDataReader.Item("ERR_OLBOWTHBIO046")
                    End If
                    If myDataReader.Item("ERR_OLTURBML1") Is DBNull.Value Then
                        _OLTURBML1 = 0
                    Else
                        _OLTURBML1 = myDataReader.Item("ERR_OLTURBML1")
                    End If
                    If myDataReader.Item("ERR_OLTURBML2") Is DBNull.Value Then
                        _OLTURBML2 = 0
                    Else
                        _OLTURBML2 = myDataReader.Item("ERR_OLTURBML2")
                    End If
                    If myDataReader.Item("ERR_OLTURBSC1") Is DBNull.Value Then
                        _OLTURBSC1 = 0
                    Else
                        _OLTURBSC1 = myDataReader.Item("ERR_OLTURBSC1")
                    End If
                    If myDataReader.Item("ERR_OLHYDRML015") Is DBNull.Value Then
                        ' Hydraulic columns repeat the pattern, one column per field, with 0 for
                        ' NULL.
                        _OLHYDRML015 = 0
                    Else
                        _OLHYDRML015 = myDataReader.Item("ERR_OLHYDRML015")
                    End If
                    If myDataReader.Item("ERR_OLHYDRML032") Is DBNull.Value Then
                        _OLHYDRML032 = 0
                    Else
                        _OLHYDRML032 = myDataReader.Item("ERR_OLHYDRML032")
                    End If
                    If myDataReader.Item("ERR_OLHYDRML046") Is DBNull.Value Then
                        _OLHYDRML046 = 0
                    Else
                        _OLHYDRML046 = myDataReader.Item("ERR_OLHYDRML046")
                    End If
                    If myDataReader.Item("ERR_OLHYDRML068") Is DBNull.Value Then
                        _OLHYDRML068 = 0
                    Else
                        _OLHYDRML068 = myDataReader.Item("ERR_OLHYDRML068")
                    End If
                    If myDataReader.Item("ERR_OLHYDRML100") Is DBNull.Value Then
                        _OLHYDRML100 = 0
                    Else
                        _OLHYDRML100 = myDataReader.Item("ERR_OLHYDRML100")
                    End If
                    If myDataReader.Item("ERR_OLCOMPML1") Is DBNull.Value Then
                        ' The ML and SC pairs here are separate columns with separate fields, each
                        ' defaulting to 0.
                        _OLCOMPML1 = 0
                    Else
                        _OLCOMPML1 = myDataReader.Item("ERR_OLCOMPML1")
                    End If
                    If myDataReader.Item("ERR_OLCOMPML2") Is DBNull.Value Then
                        _OLCOMPML2 = 0
                    Else
                        _OLCOMPML2 = myDataReader.Item("ERR_OLCOMPML2")
                    End If
                    If myDataReader.Item("ERR_OLCOMPSC1") Is DBNull.Value Then
                        _OLCOMPSC1 = 0
                    Else
                        _OLCOMPSC1 = myDataReader.Item("ERR_OLCOMPSC1")
                    End If
                    If myDataReader.Item("ERR_OLCOMPSC2") Is DBNull.Value Then
                        _OLCOMPSC2 = 0
                    Else
                        _OLCOMPSC2 = myDataReader.Item("ERR_OLCOMPSC2")
                    End If
                    If myDataReader.Item("ERR_OLREFRML1") Is DBNull.Value Then
                        ' These four columns follow the same one-column-per-field pattern, each
                        ' with 0 for NULL.
                        _OLREFRML1 = 0
                    Else
                        _OLREFRML1 = myDataReader.Item("ERR_OLREFRML1")
                    End If
                    If myDataReader.Item("ERR_OLREFRML2") Is DBNull.Value Then
                        _OLREFRML2 = 0
                    Else
                        _OLREFRML2 = myDataReader.Item("ERR_OLREFRML2")
                    End If
                    If myDataReader.Item("ERR_OLREFRSC1") Is DBNull.Value Then
                        _OLREFRSC1 = 0
                    Else
                        _OLREFRSC1 = myDataReader.Item("ERR_OLREFRSC1")
                    End If
                    If myDataReader.Item("ERR_OLREFRSC2") Is DBNull.Value Then
                        _OLREFRSC2 = 0
                    Else
                        _OLREFRSC2 = myDataReader.Item("ERR_OLREFRSC2")
                    End If
                    If myDataReader.Item("ERR_OLTHERMA") Is DBNull.Value Then
                        _OLTHERMA = 0
                    Else
                        ' This column uses the same NULL-to-0 rule as the lubricant columns before
                        ' it.
                        _OLTHERMA = myDataReader.Item("ERR_OLTHERMA")
                    End If

                    'Grease Lubricants
                    If myDataReader.Item("ERR_OLGREASE1") Is DBNull.Value Then
                        _OLGREASE1 = 0
                    Else
                        ' The three grease columns are copied separately with 0 for NULL, like the
                        ' oil columns.
                        _OLGREASE1 = myDataReader.Item("ERR_OLGREASE1")
                    End If
                    If myDataReader.Item("ERR_OLGREASE2") Is DBNull.Value Then
                        _OLGREASE2 = 0
                    Else
                        _OLGREASE2 = myDataReader.Item("ERR_OLGREASE2")
                    End If
                    If myDataReader.Item("ERR_OLGREASE3") Is DBNull.Value Then
                        _OLGREASE3 = 0
                    Else
                        ' This is the last column read. An exception anywhere earlier in the list
                        ' stops the copy at that column. Earlier fields then hold row values, and
                        ' later fields are not assigned by this constructor.
                        _OLGREASE3 = myDataReader.Item("ERR_OLGREASE3")
                    End If

                Else
                    ' This branch runs when no row matched. Every field gets the same defaults as
                    ' the empty-input branch below. Both lists must stay in step with the column
                    ' reads above, so that a new field gets a value on every path.
                    _IsDeleted = False
                    _IsCompleted = False
                    ' The connection string and number are blanked even though the caller supplied
                    ' both. After this branch the object no longer records which number was
                    ' searched for or which database was used.
                    _ConnectionString = ""
                    ' Each call makes a new GUID. Two objects built for the same missing number
                    ' get two different stamps.
                    _ItemStamp = System.Guid.NewGuid.ToString
                    _DRNumber = ""
                    _OwnerVoyageNumber = ""
                    _ChartererVoyageNumber = ""
                    _HireStatus = ""
                    ' The date default matches the NULL-date fallback above: the local date at
                    ' construction.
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
                    ' The two direction texts get "-" here too, so a blank item and a loaded NULL
                    ' show the same placeholder.
                    _WeatherWind = "-"
                    _WeatherWindForce = 0
                    _WeatherHullDirection = "-"
                    _WeatherSeaState = 0
                    _WeatherFactor = 0

                    'Bunkers
                    _HSFO180 = 0
                    ' Bunker quantities reset to 0, matching their NULL defaults in the read
                    ' branch.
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

                    'Engine Lubricants
                    _OLENGCYL = 0
                    ' Engine lubricant fields reset to 0 in the same order as they are read above,
                    ' which makes a missing entry easy to spot.
                    _OLENGCYLLSFO = 0
                    _OLENGSYS = 0
                    _OLENGSYSAUX = 0
                    _OLOTHERS = 0
                    'Mechanical Lubricant
                    _OLGEARML068 = 0
                    ' Every mechanical lubricant field read above has a matching reset in this
                    ' list.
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

                    'Grease Lubricants
                    _OLGREASE1 = 0
                    ' This reset list ends with the same grease fields as the read list. Any field
                    ' added to the reads needs a line here as well.
                    _OLGREASE2 = 0
                    _OLGREASE3 = 0
                End If
                ' The reader is closed before the connection. Both closes are on the success path
                ' only, so the Catch closes the connection on its own.
                myDataReader.Close()
                ' After this close, the object holds no open database resources. All later use
                ' works only on the copied fields.
                VesselConnection.Close()
            Catch ex As Exception
                ' This close covers failures after Open. If Open itself failed, calling Close on a
                ' connection that never opened raises no exception.
                VesselConnection.Close()
                ' Any exception from opening, reading or converting is reported only as its
                ' message text. Nothing is rethrown. The connection string is cleared, so that
                ' UpdateEdit returns -4 instead of writing the partly loaded fields over the row.
                ' The dialog is modal and is shown from whatever thread runs this constructor.
                _ConnectionString = ""
                ' Only the message text reaches the user. The exception type and stack trace are
                ' not kept anywhere in this code.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' For empty or Nothing input, no connection is created. The object becomes a blank new
            ' item with the same defaults as the no-row branch, including a fresh stamp.
            _IsDeleted = False
            _IsCompleted = False
            ' The connection string is blank on this path. Anything that later needs a connection
            ' must be given one, because none was kept from the arguments.
            _ConnectionString = ""
            ' The new GUID here gives a blank item its own stamp, just as an unmatched number
            ' does.
            _ItemStamp = System.Guid.NewGuid.ToString
            _DRNumber = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _HireStatus = ""
            ' This is the same Date.Today default as the other two paths, so a blank item carries
            ' the date it was created.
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
            ' This is the same "-" placeholder the other paths use for direction text.
            _WeatherWind = "-"
            _WeatherWindForce = 0
            _WeatherHullDirection = "-"
            _WeatherSeaState = 0
            _WeatherFactor = 0

            'Bunkers
            _HSFO180 = 0
            ' Bunker quantities reset to 0, the same values as in the no-row branch.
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

            'Engine Lubricants
            _OLENGCYL = 0
            ' Engine lubricant fields reset to 0, in the same order as the other two lists.
            _OLENGCYLLSFO = 0
            _OLENGSYS = 0
            _OLENGSYSAUX = 0
            _OLOTHERS = 0
            'Mechanical Lubricant
            _OLGEARML068 = 0
            ' This mechanical lubricant list must list the same fields as the no-row branch and
            ' the read branch.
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

            'Grease Lubricants
            _OLGREASE1 = 0
            ' Grease fields end this list, as in the other two. A field missing from any list is
            ' left unassigned on that path.
            _OLGREASE2 = 0
            _OLGREASE3 = 0

        End If
    End Sub

#End Region

End Class
