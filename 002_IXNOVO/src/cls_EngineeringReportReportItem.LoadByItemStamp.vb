' Builds one engineering report entry from a single ERReportItems row, found by its ERR_ItemStamp.
' Each ERR_-prefixed column is copied into the private field with the same name, so ERR_ME1Slip
' fills _ME1Slip and ERR_OLGREASE3 fills _OLGREASE3. Every column uses the same test-then-convert
' pattern, and a null becomes a fixed default: False for the two flags, "" for text, today for the
' report date, "-" for the wind and hull-direction texts, and 0 for each Single. The constructor
' ends loaded from the row, fully defaulted with a new GUID stamp and an empty connection string,
' or partly loaded after an error is shown. The row block and both default blocks list the fields
' in matching order, so comparing them line by line is the quickest way to check that a field is
' handled everywhere.
Imports System.Data.SqlClient
Partial Public Class cls_EngineeringReportReportItem
    Implements IDisposable

#Region "Constructors"

    ''' <summary>
    ''' Loads the entry whose ERR_ItemStamp equals DailyReportHeaderItemStamp from the database at
    ''' VesselConnectionString. Both arguments must be non-empty for a query to run. Otherwise every
    ''' field gets its default and the item gets a fresh GUID stamp.
    ''' </summary>
    Public Sub New(ByVal DailyReportHeaderItemStamp As String, ByVal VesselConnectionString As String)
        ' In Visual Basic a Nothing string compares equal to "", so a Nothing argument also takes
        ' the default path. And evaluates both sides. A whitespace-only stamp is not empty, so it
        ' runs the query and, finding no row, ends in the not-found defaults.
        If DailyReportHeaderItemStamp <> "" And VesselConnectionString <> "" Then
            ' These are set before the query, so if the query throws, the object keeps the stamp
            ' and connection string it was given. Only the not-found branch replaces them.
            _ConnectionString = VesselConnectionString
            ' The query parameter below reads _ItemStamp, not the constructor argument, so this
            ' assignment must stay ahead of AddWithValue. Moved later, the command would bind
            ' whatever the field held at that point instead of the requested stamp.
            _ItemStamp = DailyReportHeaderItemStamp
            ' A new connection is built for each call and opened only inside the Try, so a failure
            ' to open is handled there.
            Dim VesselDBConnection As New SqlConnection(_ConnectionString)
            ' SELECT * returns every column of ERReportItems, so each column name read below must
            ' exist in that table.
            Dim selectSQL As String = "SELECT *  " &
                                     "FROM ERReportItems WHERE ERR_ItemStamp=@ERR_ItemStamp"
            ' The @ERR_ItemStamp placeholder in the SQL text and the name passed to AddWithValue
            ' must match exactly for the value to be bound. The command is tied to this connection
            ' and runs only after Open succeeds inside the Try.
            Dim selectCMD As New SqlCommand(selectSQL, VesselDBConnection)
            ' AddWithValue infers the parameter type from the .NET String and sends it as
            ' nvarchar. The stamp travels as a parameter, never as part of the SQL text.
            selectCMD.Parameters.AddWithValue("@ERR_ItemStamp", _ItemStamp)
            ' Any exception is shown in a message box and not rethrown, so the constructor still
            ' returns. This covers the open, the query and each column read. Fields assigned
            ' before the failing read hold loaded values, and the rest keep whatever they held
            ' before. A column name missing from the result set fails here the same way.
            Try
                ' Close is called both on the success path and in the handler. A connection opened
                ' here is therefore closed whichever way the block ends, as long as the exception
                ' is raised inside this Try.
                VesselDBConnection.Open()
                ' The reader uses default access, so the whole row is buffered. Columns can then
                ' be read by name, in any order and more than once. Every field below reads its
                ' column twice, once for the DBNull test and once for the value, which sequential
                ' access would not allow.
                Dim myReader As SqlDataReader = selectCMD.ExecuteReader()
                ' Only the first row is read. If several rows share the stamp, the one returned
                ' first is used and the others are ignored.
                If myReader.Read Then
                    ' Is DBNull.Value compares against the single shared DBNull instance, which is
                    ' how the reader reports a SQL NULL. A test for Nothing would never match a
                    ' reader value. Each access looks the column up by name again, so this pattern
                    ' does one lookup for the test and another for the value.
                    If myReader("ERR_IsDeleted") Is DBNull.Value Then
                        ' A null flag counts as not deleted.
                        _IsDeleted = False
                    Else
                        ' CType converts the stored value to Boolean. A bit column arrives as
                        ' Boolean already, and a numeric value converts with any nonzero value as
                        ' True.
                        _IsDeleted = CType(myReader("ERR_IsDeleted"), Boolean)
                    End If
                    ' The completion flag is read from its own column, independently of the
                    ' deleted flag, so a row can load as both deleted and completed.
                    If myReader("ERR_IsCompleted") Is DBNull.Value Then
                        ' A null flag counts as not completed.
                        _IsCompleted = False
                    Else
                        ' CType also accepts a string such as "True". A value that cannot be read
                        ' as Boolean throws and goes to the handler, with _IsDeleted already set
                        ' from the column above.
                        _IsCompleted = CType(myReader("ERR_IsCompleted"), Boolean)
                    End If
                    If myReader("ERR_DRNumber") Is DBNull.Value Then
                        _DRNumber = ""
                    Else
                        ' A non-null value is taken as text. A null becomes "", so after loading
                        ' an empty string and a null cannot be told apart.
                        _DRNumber = myReader("ERR_DRNumber").ToString
                    End If
                    ' The voyage numbers and the hire status follow the same text rule as the
                    ' report number. A non-null value of any column type is turned into its string
                    ' form, so a numeric column arrives as formatted digits and not as a number.
                    If myReader("ERR_OwnerVoyageNumber") Is DBNull.Value Then
                        _OwnerVoyageNumber = ""
                    Else
                        _OwnerVoyageNumber = myReader("ERR_OwnerVoyageNumber").ToString
                    End If
                    If myReader("ERR_ChartererVoyageNumber") Is DBNull.Value Then
                        _ChartererVoyageNumber = ""
                    Else
                        _ChartererVoyageNumber = myReader("ERR_ChartererVoyageNumber").ToString
                    End If
                    If myReader("ERR_HireStatus") Is DBNull.Value Then
                        _HireStatus = ""
                    Else
                        _HireStatus = myReader("ERR_HireStatus").ToString
                    End If
                    If myReader("ERR_DRDate") Is DBNull.Value Then
                        ' A missing date falls back to today's date at midnight, not to the type's
                        ' zero date. A stored date keeps its time part.
                        _DRDate = Date.Today
                    Else
                        ' CType accepts a value that is already a date and keeps its date and time
                        ' as stored. It applies no time-zone adjustment, so the value means
                        ' whatever the database wrote.
                        _DRDate = CType(myReader("ERR_DRDate"), Date)
                    End If
                    If myReader("ERR_DRTypes") Is DBNull.Value Then
                        _DRTypes = ""
                    Else
                        _DRTypes = myReader("ERR_DRTypes").ToString
                    End If
                    ' From here on, every numeric field uses this template: null becomes 0, and
                    ' anything else goes through CType to Single. The hours come in pairs, the
                    ' total for a condition followed by its ME variant, for sea, manoeuvring,
                    ' anchor and port in that order.
                    If myReader("ERR_TotalHoursSea") Is DBNull.Value Then
                        _TotalHoursSea = 0
                    Else
                        ' CType from Object converts any numeric column type to Single, which
                        ' holds about seven significant digits. A stored 123456.789 comes back as
                        ' 123456.8. A null becomes 0, so a missing reading cannot be told apart
                        ' from a recorded zero.
                        _TotalHoursSea = CType(myReader("ERR_TotalHoursSea"), Single)
                    End If
                    If myReader("ERR_TotalHoursSeaME") Is DBNull.Value Then
                        _TotalHoursSeaME = 0
                    Else
                        _TotalHoursSeaME = CType(myReader("ERR_TotalHoursSeaME"), Single)
                    End If
                    If myReader("ERR_TotalHoursManouvering") Is DBNull.Value Then
                        _TotalHoursManouvering = 0
                    Else
                        _TotalHoursManouvering = CType(myReader("ERR_TotalHoursManouvering"), Single)
                    End If
                    If myReader("ERR_TotalHoursManouveringME") Is DBNull.Value Then
                        _TotalHoursManouveringME = 0
                    Else
                        _TotalHoursManouveringME = CType(myReader("ERR_TotalHoursManouveringME"), Single)
                    End If
                    If myReader("ERR_TotalHoursAnchor") Is DBNull.Value Then
                        _TotalHoursAnchor = 0
                    Else
                        _TotalHoursAnchor = CType(myReader("ERR_TotalHoursAnchor"), Single)
                    End If
                    If myReader("ERR_TotalHoursAnchorME") Is DBNull.Value Then
                        _TotalHoursAnchorME = 0
                    Else
                        _TotalHoursAnchorME = CType(myReader("ERR_TotalHoursAnchorME"), Single)
                    End If
                    If myReader("ERR_TotalHoursPort") Is DBNull.Value Then
                        _TotalHoursPort = 0
                    Else
                        _TotalHoursPort = CType(myReader("ERR_TotalHoursPort"), Single)
                    End If
                    If myReader("ERR_TotalHoursPortME") Is DBNull.Value Then
                        _TotalHoursPortME = 0
                    Else
                        _TotalHoursPortME = CType(myReader("ERR_TotalHoursPortME"), Single)
                    End If
                    ' The four distances cover the same conditions as the hour pairs above (sea,
                    ' manoeuvring, anchor and port) but have no ME variant.
                    If myReader("ERR_TotalDistanceSea") Is DBNull.Value Then
                        _TotalDistanceSea = 0
                    Else
                        _TotalDistanceSea = CType(myReader("ERR_TotalDistanceSea"), Single)
                    End If
                    If myReader("ERR_TotalDistanceManouvering") Is DBNull.Value Then
                        _TotalDistanceManouvering = 0
                    Else
                        _TotalDistanceManouvering = CType(myReader("ERR_TotalDistanceManouvering"), Single)
                    End If
                    If myReader("ERR_TotalDistanceAnchor") Is DBNull.Value Then
                        _TotalDistanceAnchor = 0
                    Else
                        _TotalDistanceAnchor = CType(myReader("ERR_TotalDistanceAnchor"), Single)
                    End If
                    If myReader("ERR_TotalDistancePort") Is DBNull.Value Then
                        _TotalDistancePort = 0
                    Else
                        _TotalDistancePort = CType(myReader("ERR_TotalDistancePort"), Single)
                    End If
                    ' The CPP group has four readings plus a separate sea run-hours figure. A
                    ' value that cannot convert to Single, such as non-numeric text, throws inside
                    ' the Try and goes to the message box. Fields assigned before it stay loaded.
                    If myReader("ERR_CPPTechnicalDistance") Is DBNull.Value Then
                        _CPPTechnicalDistance = 0
                    Else
                        _CPPTechnicalDistance = CType(myReader("ERR_CPPTechnicalDistance"), Single)
                    End If
                    If myReader("ERR_CPPRevolutions") Is DBNull.Value Then
                        _CPPRevolutions = 0
                    Else
                        _CPPRevolutions = CType(myReader("ERR_CPPRevolutions"), Single)
                    End If
                    If myReader("ERR_CPPFuelIndex") Is DBNull.Value Then
                        _CPPFuelIndex = 0
                    Else
                        _CPPFuelIndex = CType(myReader("ERR_CPPFuelIndex"), Single)
                    End If
                    If myReader("ERR_CPPSlip") Is DBNull.Value Then
                        _CPPSlip = 0
                    Else
                        _CPPSlip = CType(myReader("ERR_CPPSlip"), Single)
                    End If
                    If myReader("ERR_CPPRunHoursSea") Is DBNull.Value Then
                        _CPPRunHoursSea = 0
                    Else
                        _CPPRunHoursSea = CType(myReader("ERR_CPPRunHoursSea"), Single)
                    End If
                    ' Four engine blocks follow, ME1 to ME4, each reading run hours, revolutions,
                    ' fuel index and slip in that order. The table needs all sixteen columns
                    ' whatever the vessel's engine count, because a column missing from the result
                    ' set ends the load in the handler.
                    If myReader("ERR_ME1RunHours") Is DBNull.Value Then
                        _ME1RunHours = 0
                    Else
                        _ME1RunHours = CType(myReader("ERR_ME1RunHours"), Single)
                    End If
                    If myReader("ERR_ME1Revolutions") Is DBNull.Value Then
                        _ME1Revolutions = 0
                    Else
                        _ME1Revolutions = CType(myReader("ERR_ME1Revolutions"), Single)
                    End If
                    If myReader("ERR_ME1FuelIndex") Is DBNull.Value Then
                        _ME1FuelIndex = 0
                    Else
                        ' Conversion to Single is exact for a value like 42.5, which Single can
                        ' represent. A stored 0.1 comes back as the nearest Single, about
                        ' 0.100000001, so tests for equality against decimal literals can fail
                        ' after loading.
                        _ME1FuelIndex = CType(myReader("ERR_ME1FuelIndex"), Single)
                    End If
                    If myReader("ERR_ME1Slip") Is DBNull.Value Then
                        _ME1Slip = 0
                    Else
                        _ME1Slip = CType(myReader("ERR_ME1Slip"), Single)
                    End If
                    If myReader("ERR_ME2RunHours") Is DBNull.Value Then
                        _ME2RunHours = 0
                    Else
                        _ME2RunHours = CType(myReader("ERR_ME2RunHours"), Single)
                    End If
                    If myReader("ERR_ME2Revolutions") Is DBNull.Value Then
                        _ME2Revolutions = 0
                    Else
                        _ME2Revolutions = CType(myReader("ERR_ME2Revolutions"), Single)
                    End If
                    If myReader("ERR_ME2FuelIndex") Is DBNull.Value Then
                        _ME2FuelIndex = 0
                    Else
                        _ME2FuelIndex = CType(myReader("ERR_ME2FuelIndex"), Single)
                    End If
                    If myReader("ERR_ME2Slip") Is DBNull.Value Then
                        _ME2Slip = 0
                    Else
                        _ME2Slip = CType(myReader("ERR_ME2Slip"), Single)
                    End If

                    If myReader("ERR_ME3RunHours") Is DBNull.Value Then
                        _ME3RunHours = 0
                    Else
                        _ME3RunHours = CType(myReader("ERR_ME3RunHours"), Single)
                    End If
                    If myReader("ERR_ME3Revolutions") Is DBNull.Value Then
                        _ME3Revolutions = 0
                    Else
                        _ME3Revolutions = CType(myReader("ERR_ME3Revolutions"), Single)
                    End If
                    If myReader("ERR_ME3FuelIndex") Is DBNull.Value Then
                        _ME3FuelIndex = 0
                    Else
                        _ME3FuelIndex = CType(myReader("ERR_ME3FuelIndex"), Single)
                    End If
                    If myReader("ERR_ME3Slip") Is DBNull.Value Then
                        _ME3Slip = 0
                    Else
                        _ME3Slip = CType(myReader("ERR_ME3Slip"), Single)
                    End If

                    If myReader("ERR_ME4RunHours") Is DBNull.Value Then
                        _ME4RunHours = 0
                    Else
                        _ME4RunHours = CType(myReader("ERR_ME4RunHours"), Single)
                    End If
                    If myReader("ERR_ME4Revolutions") Is DBNull.Value Then
                        _ME4Revolutions = 0
                    Else
                        _ME4Revolutions = CType(myReader("ERR_ME4Revolutions"), Single)
                    End If
                    If myReader("ERR_ME4FuelIndex") Is DBNull.Value Then
                        _ME4FuelIndex = 0
                    Else
                        _ME4FuelIndex = CType(myReader("ERR_ME4FuelIndex"), Single)
                    End If
                    If myReader("ERR_ME4Slip") Is DBNull.Value Then
                        _ME4Slip = 0
                    Else
                        _ME4Slip = CType(myReader("ERR_ME4Slip"), Single)
                    End If
                    ' The SG pair holds run hours and power consumed, the same two readings that
                    ' each AE block below carries.
                    If myReader("ERR_SGRunHours") Is DBNull.Value Then
                        _SGRunHours = 0
                    Else
                        _SGRunHours = CType(myReader("ERR_SGRunHours"), Single)
                    End If
                    If myReader("ERR_SGPowerConsumed") Is DBNull.Value Then
                        _SGPowerConsumed = 0
                    Else
                        _SGPowerConsumed = CType(myReader("ERR_SGPowerConsumed"), Single)
                    End If

                    ' AE1 to AE4 each read run hours and then power consumed. With SG this gives
                    ' ten Single fields that default to 0 when their column is null.
                    If myReader("ERR_AE1RunHours") Is DBNull.Value Then
                        _AE1RunHours = 0
                    Else
                        _AE1RunHours = CType(myReader("ERR_AE1RunHours"), Single)
                    End If
                    If myReader("ERR_AE1PowerConsumed") Is DBNull.Value Then
                        _AE1PowerConsumed = 0
                    Else
                        _AE1PowerConsumed = CType(myReader("ERR_AE1PowerConsumed"), Single)
                    End If

                    If myReader("ERR_AE2RunHours") Is DBNull.Value Then
                        _AE2RunHours = 0
                    Else
                        _AE2RunHours = CType(myReader("ERR_AE2RunHours"), Single)
                    End If
                    If myReader("ERR_AE2PowerConsumed") Is DBNull.Value Then
                        _AE2PowerConsumed = 0
                    Else
                        _AE2PowerConsumed = CType(myReader("ERR_AE2PowerConsumed"), Single)
                    End If

                    If myReader("ERR_AE3RunHours") Is DBNull.Value Then
                        _AE3RunHours = 0
                    Else
                        _AE3RunHours = CType(myReader("ERR_AE3RunHours"), Single)
                    End If
                    If myReader("ERR_AE3PowerConsumed") Is DBNull.Value Then
                        _AE3PowerConsumed = 0
                    Else
                        _AE3PowerConsumed = CType(myReader("ERR_AE3PowerConsumed"), Single)
                    End If

                    If myReader("ERR_AE4RunHours") Is DBNull.Value Then
                        _AE4RunHours = 0
                    Else
                        _AE4RunHours = CType(myReader("ERR_AE4RunHours"), Single)
                    End If
                    If myReader("ERR_AE4PowerConsumed") Is DBNull.Value Then
                        _AE4PowerConsumed = 0
                    Else
                        _AE4PowerConsumed = CType(myReader("ERR_AE4PowerConsumed"), Single)
                    End If
                    If myReader("ERR_WeatherWind") Is DBNull.Value Then
                        ' Text weather fields default to "-" rather than "". The two default
                        ' branches use "-" too, so a null column and a missing entry give the same
                        ' value.
                        _WeatherWind = "-"
                    Else
                        _WeatherWind = myReader("ERR_WeatherWind").ToString
                    End If
                    ' Wind force is numeric although the wind itself is text. A null here
                    ' therefore gives 0, not the "-" used for the wind column just above.
                    If myReader("ERR_WeatherWindForce") Is DBNull.Value Then
                        _WeatherWindForce = 0
                    Else
                        _WeatherWindForce = CType(myReader("ERR_WeatherWindForce"), Single)
                    End If
                    If myReader("ERR_WeatherHullDirection") Is DBNull.Value Then
                        _WeatherHullDirection = "-"
                    Else
                        _WeatherHullDirection = myReader("ERR_WeatherHullDirection").ToString
                    End If
                    ' Sea state and weather factor are numeric like wind force, so only wind and
                    ' hull direction, of the five weather fields, use the "-" default.
                    If myReader("ERR_WeatherSeaState") Is DBNull.Value Then
                        _WeatherSeaState = 0
                    Else
                        _WeatherSeaState = CType(myReader("ERR_WeatherSeaState"), Single)
                    End If
                    If myReader("ERR_WeatherFactor") Is DBNull.Value Then
                        _WeatherFactor = 0
                    Else
                        _WeatherFactor = CType(myReader("ERR_WeatherFactor"), Single)
                    End If

                    ' The fuel figures start here: two HSFO and two LSFO grades, then MDO, MDOCB
                    ' and MGO, then four LS columns. Each is a Single with 0 for null, and each is
                    ' read on its own, so a null in one fuel column leaves the others as stored.
                    If myReader("ERR_HSFO180") Is DBNull.Value Then
                        _HSFO180 = 0
                    Else
                        _HSFO180 = CType(myReader("ERR_HSFO180"), Single)
                    End If
                    If myReader("ERR_HSFO380") Is DBNull.Value Then
                        _HSFO380 = 0
                    Else
                        _HSFO380 = CType(myReader("ERR_HSFO380"), Single)
                    End If

                    If myReader("ERR_LSFO180") Is DBNull.Value Then
                        _LSFO180 = 0
                    Else
                        _LSFO180 = CType(myReader("ERR_LSFO180"), Single)
                    End If
                    If myReader("ERR_LSFO380") Is DBNull.Value Then
                        _LSFO380 = 0
                    Else
                        _LSFO380 = CType(myReader("ERR_LSFO380"), Single)
                    End If

                    If myReader("ERR_MDO") Is DBNull.Value Then
                        _MDO = 0
                    Else
                        _MDO = CType(myReader("ERR_MDO"), Single)
                    End If

                    If myReader("ERR_MDOCB") Is DBNull.Value Then
                        _MDOCB = 0
                    Else
                        _MDOCB = CType(myReader("ERR_MDOCB"), Single)
                    End If

                    If myReader("ERR_MGO") Is DBNull.Value Then
                        _MGO = 0
                    Else
                        _MGO = CType(myReader("ERR_MGO"), Single)
                    End If
                    If myReader("ERR_LS080") Is DBNull.Value Then
                        _LS080 = 0
                    Else
                        _LS080 = CType(myReader("ERR_LS080"), Single)
                    End If
                    If myReader("ERR_LS700") Is DBNull.Value Then
                        _LS700 = 0
                    Else
                        _LS700 = CType(myReader("ERR_LS700"), Single)
                    End If
                    If myReader("ERR_LS05080") Is DBNull.Value Then
                        _LS05080 = 0
                    Else
                        _LS05080 = CType(myReader("ERR_LS05080"), Single)
                    End If
                    If myReader("ERR_LS05700") Is DBNull.Value Then
                        _LS05700 = 0
                    Else
                        _LS05700 = CType(myReader("ERR_LS05700"), Single)
                    End If
                    ' The oil fields begin here and run to the end of the row block. Each column
                    ' name is ERR_ followed by the field name without its leading underscore, so a
                    ' new oil code needs a table column of exactly that form as well as a field.
                    If myReader("ERR_OLENGCYL") Is DBNull.Value Then
                        _OLENGCYL = 0
                    Else
                        _OLENGCYL = CType(myReader("ERR_OLENGCYL"), Single)
                    End If
                    If myReader("ERR_OLENGCYLLSFO") Is DBNull.Value Then
                        _OLENGCYLLSFO = 0
                    Else
                        _OLENGCYLLSFO = CType(myReader("ERR_OLENGCYLLSFO"), Single)
                    End If
                    If myReader("ERR_OLENGSYS") Is DBNull.Value Then
                        _OLENGSYS = 0
                    Else
                        _OLENGSYS = CType(myReader("ERR_OLENGSYS"), Single)
                    End If

                    If myReader("ERR_OLENGSYSAUX") Is DBNull.Value Then
                        _OLENGSYSAUX = 0
                    Else
                        _OLENGSYSAUX = CType(myReader("ERR_OLENGSYSAUX"), Single)
                    End If

                    If myReader("ERR_OLOTHERS") Is DBNull.Value Then
                        _OLOTHERS = 0
                    Else
                        _OLOTHERS = CType(myReader("ERR_OLOTHERS"), Single)
                    End If

                    If myReader("ERR_OLGEARML068") Is DBNull.Value Then
                        _OLGEARML068 = 0
                    Else
                        _OLGEARML068 = CType(myReader("ERR_OLGEARML068"), Single)
                    End If

                    If myReader("ERR_OLGEARML100") Is DBNull.Value Then
                        _OLGEARML100 = 0
                    Else
                        _OLGEARML100 = CType(myReader("ERR_OLGEARML100"), Single)
                    End If

                    If myReader("ERR_OLGEARML150") Is DBNull.Value Then
                        _OLGEARML150 = 0
                    Else
                        _OLGEARML150 = CType(myReader("ERR_OLGEARML150"), Single)
                    End If
                    If myReader("ERR_OLGEARML220") Is DBNull.Value Then
                        _OLGEARML220 = 0
                    Else
                        _OLGEARML220 = CType(myReader("ERR_OLGEARML220"), Single)
                    End If
                    If myReader("ERR_OLGEARML320") Is DBNull.Value Then
                        _OLGEARML320 = 0
                    Else
                        _OLGEARML320 = CType(myReader("ERR_OLGEARML320"), Single)
                    End If
                    If myReader("ERR_OLGEARML460") Is DBNull.Value Then
                        _OLGEARML460 = 0
                    Else
                        _OLGEARML460 = CType(myReader("ERR_OLGEARML460"), Single)
                    End If
                    If myReader("ERR_OLGEARML680") Is DBNull.Value Then
                        _OLGEARML680 = 0
                    Else
                        _OLGEARML680 = CType(myReader("ERR_OLGEARML680"), Single)
                    End If
                    If myReader("ERR_OLGEARML1000") Is DBNull.Value Then
                        _OLGEARML1000 = 0
                    Else
                        _OLGEARML1000 = CType(myReader("ERR_OLGEARML1000"), Single)
                    End If
                    If myReader("ERR_OLGEARSC220") Is DBNull.Value Then
                        _OLGEARSC220 = 0
                    Else
                        _OLGEARSC220 = CType(myReader("ERR_OLGEARSC220"), Single)
                    End If
                    If myReader("ERR_OLGEARSC320") Is DBNull.Value Then
                        _OLGEARSC320 = 0
                    Else
                        _OLGEARSC320 = CType(myReader("ERR_OLGEARSC320"), Single)
                    End If

                    If myReader("ERR_OLSTTUBBIO220") Is DBNull.Value Then
                        _OLSTTUBBIO220 = 0
                    Else
                        _OLSTTUBBIO220 = CType(myReader("ERR_OLSTTUBBIO220"), Single)
                    End If
                    If myReader("ERR_OLSTTUBBIO100") Is DBNull.Value Then
                        _OLSTTUBBIO100 = 0
                    Else
                        _OLSTTUBBIO100 = CType(myReader("ERR_OLSTTUBBIO100"), Single)
                    End If
                    If myReader("ERR_OLSTTUBBIO068") Is DBNull.Value Then
                        _OLSTTUBBIO068 = 0
                    Else
                        _OLSTTUBBIO068 = CType(myReader("ERR_OLSTTUBBIO068"), Single)
                    End If

                    If myReader("ERR_OLBOWTHBIO046") Is DBNull.Value Then
                        _OLBOWTHBIO046 = 0
                    Else
                        _OLBOWTHBIO046 = CType(myReader("ERR_OLBOWTHBIO046"), Single)
                    End If

                    ' Turbine, hydraulic, compressor and refrigeration oils follow, separated into
                    ' ML and SC variants by suffix. The hydraulic entries carry three-digit codes
                    ' where the others are numbered 1 or 2.
                    If myReader("ERR_OLTURBML1") Is DBNull.Value Then
                        _OLTURBML1 = 0
                    Else
                        _OLTURBML1 = CType(myReader("ERR_OLTURBML1"), Single)
                    End If
                    If myReader("ERR_OLTURBML2") Is DBNull.Value Then
                        _OLTURBML2 = 0
                    Else
                        _OLTURBML2 = CType(myReader("ERR_OLTURBML2"), Single)
                    End If

                    If myReader("ERR_OLTURBSC1") Is DBNull.Value Then
                        _OLTURBSC1 = 0
                    Else
                        _OLTURBSC1 = CType(myReader("ERR_OLTURBSC1"), Single)
                    End If
                    If myReader("ERR_OLHYDRML015") Is DBNull.Value Then
                        _OLHYDRML015 = 0
                    Else
                        _OLHYDRML015 = CType(myReader("ERR_OLHYDRML015"), Single)
                    End If
                    If myReader("ERR_OLHYDRML032") Is DBNull.Value Then
                        _OLHYDRML032 = 0
                    Else
                        _OLHYDRML032 = CType(myReader("ERR_OLHYDRML032"), Single)
                    End If
                    If myReader("ERR_OLHYDRML046") Is DBNull.Value Then
                        _OLHYDRML046 = 0
                    Else
                        _OLHYDRML046 = CType(myReader("ERR_OLHYDRML046"), Single)
                    End If

                    If myReader("ERR_OLHYDRML068") Is DBNull.Value Then
                        _OLHYDRML068 = 0
                    Else
                        _OLHYDRML068 = CType(myReader("ERR_OLHYDRML068"), Single)
                    End If

                    If myReader("ERR_OLHYDRML100") Is DBNull.Value Then
                        _OLHYDRML100 = 0
                    Else
                        _OLHYDRML100 = CType(myReader("ERR_OLHYDRML100"), Single)
                    End If

                    If myReader("ERR_OLCOMPML1") Is DBNull.Value Then
                        _OLCOMPML1 = 0
                    Else
                        _OLCOMPML1 = CType(myReader("ERR_OLCOMPML1"), Single)
                    End If

                    If myReader("ERR_OLCOMPML2") Is DBNull.Value Then
                        _OLCOMPML2 = 0
                    Else
                        _OLCOMPML2 = CType(myReader("ERR_OLCOMPML2"), Single)
                    End If

                    If myReader("ERR_OLCOMPSC1") Is DBNull.Value Then
                        _OLCOMPSC1 = 0
                    Else
                        _OLCOMPSC1 = CType(myReader("ERR_OLCOMPSC1"), Single)
                    End If

                    If myReader("ERR_OLCOMPSC2") Is DBNull.Value Then
                        _OLCOMPSC2 = 0
                    Else
                        _OLCOMPSC2 = CType(myReader("ERR_OLCOMPSC2"), Single)
                    End If

                    If myReader("ERR_OLREFRML1") Is DBNull.Value Then
                        _OLREFRML1 = 0
                    Else
                        _OLREFRML1 = CType(myReader("ERR_OLREFRML1"), Single)
                    End If

                    If myReader("ERR_OLREFRML2") Is DBNull.Value Then
                        _OLREFRML2 = 0
                    Else
                        _OLREFRML2 = CType(myReader("ERR_OLREFRML2"), Single)
                    End If

                    If myReader("ERR_OLREFRSC1") Is DBNull.Value Then
                        _OLREFRSC1 = 0
                    Else
                        _OLREFRSC1 = CType(myReader("ERR_OLREFRSC1"), Single)
                    End If

                    If myReader("ERR_OLREFRSC2") Is DBNull.Value Then
                        _OLREFRSC2 = 0
                    Else
                        _OLREFRSC2 = CType(myReader("ERR_OLREFRSC2"), Single)
                    End If

                    If myReader("ERR_OLTHERMA") Is DBNull.Value Then
                        _OLTHERMA = 0
                    Else
                        _OLTHERMA = CType(myReader("ERR_OLTHERMA"), Single)
                    End If

                    ' The three grease fields are the last columns read. After them nothing
                    ' touches the reader before it is closed, so a new column read belongs above
                    ' this point.
                    If myReader("ERR_OLGREASE1") Is DBNull.Value Then
                        _OLGREASE1 = 0
                    Else
                        _OLGREASE1 = CType(myReader("ERR_OLGREASE1"), Single)
                    End If

                    If myReader("ERR_OLGREASE2") Is DBNull.Value Then
                        _OLGREASE2 = 0
                    Else
                        _OLGREASE2 = CType(myReader("ERR_OLGREASE2"), Single)
                    End If

                    If myReader("ERR_OLGREASE3") Is DBNull.Value Then
                        _OLGREASE3 = 0
                    Else
                        _OLGREASE3 = CType(myReader("ERR_OLGREASE3"), Single)
                    End If

                Else
                    ' When no row matches, the requested stamp and connection string are
                    ' discarded. The object gets a fresh GUID stamp and an empty connection
                    ' string, so it no longer refers to the entry or the database that was asked
                    ' for.
                    _IsDeleted = False
                    _IsCompleted = False
                    ' In this branch the connection string arrived non-empty and a query ran, so
                    ' clearing it is a deliberate reset. The empty value matches what the
                    ' argument-check branch below produces.
                    _ConnectionString = ""
                    ' This is a new GUID as text, in the standard 36-character hyphenated form.
                    ' Each call yields a different stamp, so two default items never share one.
                    _ItemStamp = System.Guid.NewGuid.ToString
                    _DRNumber = ""
                    _OwnerVoyageNumber = ""
                    _ChartererVoyageNumber = ""
                    _HireStatus = ""
                    ' This default is the same as the row branch's rule for a null date: today at
                    ' midnight. A defaulted entry therefore carries the day it was constructed.
                    _DRDate = Date.Today
                    _DRTypes = ""
                    ' Every Single from here to the end of this branch is reset to 0, the same
                    ' value a null column yields. A defaulted entry and one loaded from an
                    ' all-null row differ only in stamp, connection string and the flags' source.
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

                    ' Wind and hull direction are the only text fields given "-" here rather than
                    ' "", matching what the row branch assigns for a null column.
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
                    ' The oil codes appear in the same order as the row branch reads them, so a
                    ' skipped field shows up at once when the two lists are set side by side.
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
                ' The reader is closed before the connection it runs on.
                myReader.Close()
                ' On success the connection is closed here. The handler repeats the Close because
                ' an exception jumps past this line.
                VesselDBConnection.Close()

            Catch ex As Exception
                ' Closing a SqlConnection that is already closed or was never opened does not
                ' throw. This call is harmless when Open itself was the step that failed.
                VesselDBConnection.Close()
                ' The message box needs a Windows Forms context, so this constructor expects to
                ' run where a dialog can be shown. Only the exception message is displayed, with
                ' "Info" as caption and an error icon.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' These are the same defaults as the not-found branch. A field added to the class
            ' needs its default here and there, plus a read in the row branch, or it keeps
            ' whatever value it held before.
            _IsDeleted = False
            _IsCompleted = False
            ' The connection string is cleared even when only the stamp was empty and a usable
            ' connection string was passed in. The caller's connection string is not kept in that
            ' case.
            _ConnectionString = ""
            ' A fresh GUID is drawn here as well, so an item built with an empty stamp or
            ' connection string gets an identity distinct from every other defaulted item.
            _ItemStamp = System.Guid.NewGuid.ToString
            _DRNumber = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _HireStatus = ""
            ' Today's date again, so all three date defaults agree: the not-found branch, the
            ' null-date case and this branch.
            _DRDate = Date.Today
            _DRTypes = ""
            ' The hour, distance, CPP, engine and generator zeros below follow the same grouping
            ' as the row branch, each group separated by a blank line, to keep the three lists
            ' comparable.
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

            ' The weather texts again default to "-", keeping this branch in agreement with the
            ' null-column rule and the not-found branch.
            _WeatherWind = "-"
            _WeatherWindForce = 0
            _WeatherHullDirection = "-"
            _WeatherSeaState = 0
            _WeatherFactor = 0

            ' The fuel grades are zeroed in the order the row branch reads them: HSFO, LSFO, MDO,
            ' MDOCB, MGO, then the four LS columns.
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
            ' The oil codes from OLGEARML068 through OLGREASE3 repeat the row branch's order. A
            ' field added to only one of the three lists keeps its earlier value on the paths that
            ' omit it.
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
            ' OLGREASE3 closes the list in all three blocks. Adding a new field directly after it
            ' in each block keeps the row read and both default lists aligned.
            _OLGREASE3 = 0
        End If
    End Sub

#End Region

End Class
