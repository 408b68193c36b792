' Builds one engineering report row from a consolidated daily report. It first fixes a time window
' from the header's begin and end dates and their "HH:MM" hours. It then loads fuel and oil
' consumption totals for that window and walks the report's items, adding up distance, hours,
' generator figures and per-engine figures for each activity type ("Sea", "Manouvering", "Anchor",
' "Port"). Engine revolutions, fuel index and slip, and the sea-only weather values, are collected
' as hour-weighted sums and divided at the end, so they come out as hour-weighted averages. Wind
' and hull direction are collected as encoded strings and reduced by AverageWindDirection and
' AverageHullDirection.
Partial Public Class cls_EngineeringReportReportItem
    Implements IDisposable

#Region "Constructor"

    ''' <summary>
    ''' The header, the item collection and the connection string of DRConsolidated are read without
    ''' any Nothing checks, so the caller must pass a fully loaded report. Every field is reset
    ''' before it is filled, so a value the report does not supply keeps the default set here.
    ''' </summary>
    Public Sub New(ByRef DRConsolidated As clsDR)

        _IsDeleted = False
        _IsCompleted = False
        _ConnectionString = ""
        ' This fresh Guid holds only until the header's ItemStamp replaces it after the fuel and
        ' oil lookups.
        _ItemStamp = Guid.NewGuid().ToString()
        _DRNumber = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        _HireStatus = ""
        ' This is later replaced by the header's DateDREnd.
        _DRDate = DateTime.Today
        ' Stays empty unless the item loop finds at least one of the four known types. The type
        ' names are then appended, each followed by ", ".
        _DRTypes = ""
        ' The per-type hour and distance totals are plain sums over the report's items.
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
        ' The CPP values hold hour-weighted sums of main engine figures while the sea items are
        ' read. They become averages only when divided by _TotalHoursSeaME near the end.
        _CPPTechnicalDistance = 0
        _CPPRevolutions = 0
        _CPPFuelIndex = 0
        _CPPSlip = 0
        _CPPRunHoursSea = 0
        ' Revolutions, fuel index and slip for each main engine also hold sums weighted by run
        ' hours until they are divided by that engine's run hours. This covers all four activity
        ' types.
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
        ' The "-" stays at the front of the string, and each sea item appends a "direction, hours"
        ' segment after it. AverageWindDirection therefore always receives a string that starts
        ' with "-".
        _WeatherWind = "-"
        ' Wind force, sea state and weather factor collect hour-weighted sums from sea items only.
        _WeatherWindForce = 0
        ' Hull direction is built the same way as wind direction and starts with the same "-".
        _WeatherHullDirection = "-"
        _WeatherSeaState = 0
        _WeatherFactor = 0
        ' Fuel quantities stay 0 for any grade whose lookup below fails.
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
        ' Oil quantities likewise stay 0 for any code whose lookup fails.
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

        ' These two values bound the window passed to the fuel and oil totals.
        Dim DateTimeFrom As DateTime
        Dim DateTimeTo As DateTime


        ' A five-character HourFrom is read as "HH:MM": characters 0–1 are the hours and 3–4 are
        ' the minutes. Each substring is converted to a number implicitly, so a non-numeric part
        ' throws here. For example, "06:30" gives DateDRBegin plus 6 hours and 30 minutes.
        If DRConsolidated.DRHeader.HourFrom.Length = 5 Then
            DateTimeFrom = DRConsolidated.DRHeader.DateDRBegin
            DateTimeFrom = DateTimeFrom.AddHours(DRConsolidated.DRHeader.HourFrom.Substring(0, 2))
            DateTimeFrom = DateTimeFrom.AddMinutes(DRConsolidated.DRHeader.HourFrom.Substring(3, 2))
        Else
            ' With any other length the window starts one minute after DateDRBegin.
            DateTimeFrom = DRConsolidated.DRHeader.DateDRBegin
            DateTimeFrom = DateTimeFrom.AddMinutes(1)
        End If

        ' HourTo is parsed the same way as HourFrom, but it is added to DateDREnd.
        If DRConsolidated.DRHeader.HourTo.Length = 5 Then
            DateTimeTo = DRConsolidated.DRHeader.DateDREnd
            DateTimeTo = DateTimeTo.AddHours(DRConsolidated.DRHeader.HourTo.Substring(0, 2))
            DateTimeTo = DateTimeTo.AddMinutes(DRConsolidated.DRHeader.HourTo.Substring(3, 2))
        Else
            ' With any other length the window ends at 23:59 on DateDREnd, which covers the whole
            ' last day.
            DateTimeTo = DRConsolidated.DRHeader.DateDREnd
            DateTimeTo = DateTimeTo.AddHours(23)
            DateTimeTo = DateTimeTo.AddMinutes(59)
        End If


        ' Both totals are built for the same window and connection string and kept in FuelsReports
        ' and OilsReports. They must exist before the lookups below.
        FuelsReports = New clsDRFuelsTotals(DateTimeFrom, DateTimeTo, DRConsolidated.ConnectionString)
        OilsReports = New clsDROilsTotals(DateTimeFrom, DateTimeTo, DRConsolidated.ConnectionString)

        'FUELS REPORT
        Try
            ' Each fuel grade is fetched by its exact name key inside its own Try. If a grade's
            ' lookup throws, for example because the grade is absent for the window, the exception
            ' is discarded and only that field stays 0. The remaining grades are still read.
            _HSFO180 = FuelsReports.FuelsReports("HSFO 180").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _HSFO380 = FuelsReports.FuelsReports("HSFO 380").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _LSFO180 = FuelsReports.FuelsReports("LSFO 180").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _LSFO380 = FuelsReports.FuelsReports("LSFO 380").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _MDO = FuelsReports.FuelsReports("MDO").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            ' "MDO c/b" is a key separate from "MDO", so the two quantities never mix.
            _MDOCB = FuelsReports.FuelsReports("MDO c/b").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _MGO = FuelsReports.FuelsReports("MGO").QuantityConsumed
        Catch ex As Exception

        End Try
        ' The "01LS" and "05LS" keys fill separate fields; the name prefix alone decides which
        ' field a quantity lands in.
        Try
            _LS080 = FuelsReports.FuelsReports("01LS 080").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _LS700 = FuelsReports.FuelsReports("01LS 700").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _LS05080 = FuelsReports.FuelsReports("05LS 080").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _LS05700 = FuelsReports.FuelsReports("05LS 700").QuantityConsumed
        Catch ex As Exception

        End Try

        'OILS REPORT
        Try
            ' Oils follow the same pattern, keyed by their code strings. A missing or failing code
            ' leaves its field at 0 without stopping the other lookups.
            _OLENGCYL = OilsReports.OilsReports("OLENGCYL").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLENGCYLLSFO = OilsReports.OilsReports("OLENGCYLLSFO").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLENGSYS = OilsReports.OilsReports("OLENGSYS").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLENGSYSAUX = OilsReports.OilsReports("OLENGSYSAUX").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLOTHERS = OilsReports.OilsReports("OLOTHERS").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLGEARML068 = OilsReports.OilsReports("OLGEARML068").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLGEARML100 = OilsReports.OilsReports("OLGEARML100").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLGEARML150 = OilsReports.OilsReports("OLGEARML150").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLGEARML220 = OilsReports.OilsReports("OLGEARML220").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLGEARML320 = OilsReports.OilsReports("OLGEARML320").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLGEARML460 = OilsReports.OilsReports("OLGEARML460").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLGEARML680 = OilsReports.OilsReports("OLGEARML680").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLGEARML1000 = OilsReports.OilsReports("OLGEARML1000").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLGEARSC220 = OilsReports.OilsReports("OLGEARSC220").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLGEARSC320 = OilsReports.OilsReports("OLGEARSC320").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLSTTUBBIO220 = OilsReports.OilsReports("OLSTTUBBIO220").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLSTTUBBIO100 = OilsReports.OilsReports("OLSTTUBBIO100").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLSTTUBBIO068 = OilsReports.OilsReports("OLSTTUBBIO068").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLBOWTHBIO046 = OilsReports.OilsReports("OLBOWTHBIO046").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLTURBML1 = OilsReports.OilsReports("OLTURBML1").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLTURBML2 = OilsReports.OilsReports("OLTURBML2").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLTURBSC1 = OilsReports.OilsReports("OLTURBSC1").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLHYDRML015 = OilsReports.OilsReports("OLHYDRML015").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLHYDRML032 = OilsReports.OilsReports("OLHYDRML032").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLHYDRML046 = OilsReports.OilsReports("OLHYDRML046").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLHYDRML068 = OilsReports.OilsReports("OLHYDRML068").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLHYDRML100 = OilsReports.OilsReports("OLHYDRML100").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLCOMPML1 = OilsReports.OilsReports("OLCOMPML1").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLCOMPML2 = OilsReports.OilsReports("OLCOMPML2").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLCOMPSC1 = OilsReports.OilsReports("OLCOMPSC1").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLCOMPSC2 = OilsReports.OilsReports("OLCOMPSC2").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLREFRML1 = OilsReports.OilsReports("OLREFRML1").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLREFRML2 = OilsReports.OilsReports("OLREFRML2").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLREFRSC1 = OilsReports.OilsReports("OLREFRSC1").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLREFRSC2 = OilsReports.OilsReports("OLREFRSC2").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLTHERMA = OilsReports.OilsReports("OLTHERMA").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLGREASE1 = OilsReports.OilsReports("OLGREASE1").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLGREASE2 = OilsReports.OilsReports("OLGREASE2").QuantityConsumed
        Catch ex As Exception

        End Try
        Try
            _OLGREASE3 = OilsReports.OilsReports("OLGREASE3").QuantityConsumed
        Catch ex As Exception

        End Try

        ' The header values are copied only after the totals are loaded. This stamp replaces the
        ' Guid set at the start.
        _ItemStamp = DRConsolidated.DRHeader.ItemStamp
        _IsDeleted = DRConsolidated.IsDeleted
        _IsCompleted = DRConsolidated.IsCompleted
        _ConnectionString = DRConsolidated.ConnectionString
        _DRNumber = DRConsolidated.Number
        _OwnerVoyageNumber = DRConsolidated.DRHeader.OwnerVoyageNumber
        _ChartererVoyageNumber = DRConsolidated.DRHeader.ChartererVoyageNumber
        _HireStatus = DRConsolidated.DRHeader.Status
        ' The row is dated by the report's end date, so a report spanning several days is filed
        ' under its last day.
        _DRDate = DRConsolidated.DRHeader.DateDREnd


        ' These flags record which activity types occur at least once. They decide the contents of
        ' _DRTypes after the loop.
        Dim TypeSea As Boolean = False
        Dim TypeManouvering As Boolean = False
        Dim TypeAnchor As Boolean = False
        Dim TypePort As Boolean = False
        ' Items are read by index through ElementAt and their .Value, so they are taken in the
        ' order the collection enumerates them.
        For n As Integer = 0 To DRConsolidated.DRItems.DRItemsCollection.Count - 1
            With DRConsolidated.DRItems.DRItemsCollection.ElementAt(n)
                ' The match is exact and case-sensitive. An item whose Type is not one of the four
                ' strings adds nothing at all: no distance, no hours, no engine or generator
                ' figures.
                Select Case .Value.Type
                    Case "Sea"
                        TypeSea = True
                        ' Distance is summed per type with no weighting.
                        _TotalDistanceSea += .Value.Distance
                        ' In all four types, ExtraDataCE1 is added to _SGRunHours and ExtraDataCE2
                        ' to _SGPowerConsumed.
                        If .Value.ExtraDataCE1 <> 0 Then
                            _SGRunHours += .Value.ExtraDataCE1
                        End If
                        If .Value.ExtraDataCE2 <> 0 Then
                            _SGPowerConsumed += .Value.ExtraDataCE2
                        End If
                        ' The value HoursToSingle returns for the item's begin and end hours
                        ' serves as the item's duration. It feeds the sea hour total and is also
                        ' the weight for every weather value below.
                        _TotalHoursSea += HoursToSingle(.Value.HourBegin, .Value.HourEnd)

                        ' Each sea item appends direction, Chr(134), hours and Chr(135). So two
                        ' items, N for 6 hours and NE for 18 hours, produce "-N" Chr(134) "6"
                        ' Chr(135) "NE" Chr(134) "18" Chr(135). The hours are turned into text
                        ' with the current culture's number format.
                        _WeatherWind &= .Value.WeatherWind & Chr(134) & HoursToSingle(.Value.HourBegin, .Value.HourEnd) & Chr(135)
                        ' Force, sea state and factor are multiplied by the item's duration. After
                        ' the loop they are divided by _TotalHoursSea. For example, force 4 for 6
                        ' hours plus force 6 for 18 hours gives (24 + 108) / 24 = 5.5.
                        _WeatherWindForce += (.Value.WeatherWindForce * HoursToSingle(.Value.HourBegin, .Value.HourEnd))
                        _WeatherSeaState += (.Value.WeatherSeaState * HoursToSingle(.Value.HourBegin, .Value.HourEnd))
                        ' Hull direction uses the same segment encoding as wind, so
                        ' AverageHullDirection can read it the same way.
                        _WeatherHullDirection &= .Value.WeatherHullDirection & Chr(134) & HoursToSingle(.Value.HourBegin, .Value.HourEnd) & Chr(135)
                        _WeatherFactor += (.Value.WeatherFactor * HoursToSingle(.Value.HourBegin, .Value.HourEnd))

                        'Engines
                        Dim ME1 As Boolean = False
                        ' These flags are reset for every item. Only the first fuel operation of
                        ' each device within one item counts, and later operations with the same
                        ' DeviceName in that item are skipped.
                        Dim ME2 As Boolean = False
                        Dim ME3 As Boolean = False
                        Dim ME4 As Boolean = False
                        Dim AE1 As Boolean = False
                        Dim AE2 As Boolean = False
                        Dim AE3 As Boolean = False
                        Dim AE4 As Boolean = False
                        ' LongestME keeps the largest single main engine run in this sea item.
                        ' Only that value is added to _CPPRunHoursSea, so ME1 running 20 hours and
                        ' ME2 running 18 hours add 20, not 38.
                        Dim LongestME As Single = 0
                        For n2 As Integer = 0 To .Value.FuelsOperations.FuelsOperations.Count - 1
                            With .Value.FuelsOperations.FuelsOperations.ElementAt(n2)
                                ' DeviceName must match "ME1" exactly. Any other device name is
                                ' ignored by every branch.
                                If .Value.DeviceName = "ME1" AndAlso ME1 = False Then
                                    _ME1RunHours += .Value.RunHours

                                    If LongestME < .Value.RunHours Then LongestME = .Value.RunHours
                                    ' _TotalHoursSeaME sums the run hours of all main engines, 38
                                    ' in the example above. It is the divisor for the CPP
                                    ' averages.
                                    _TotalHoursSeaME += .Value.RunHours

                                    ' Each figure is weighted by run hours, so the later division
                                    ' gives a time-weighted average rather than a plain mean of
                                    ' the readings.
                                    _ME1Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME1FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME1Slip += (.Value.Slip * .Value.RunHours)

                                    ' The CPP sums pool every main engine, and only during sea
                                    ' items. For example, ME1 at 100 rpm for 20 hours and ME2 at
                                    ' 110 rpm for 18 hours give (2000 + 1980) / 38 ≈ 104.7.
                                    _CPPFuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _CPPSlip += (.Value.Slip * .Value.RunHours)
                                    _CPPRevolutions += (.Value.Revolutions * .Value.RunHours)

                                    ME1 = True

                                End If
                                If .Value.DeviceName = "ME2" AndAlso ME2 = False Then
                                    _ME2RunHours += .Value.RunHours
                                    If LongestME < .Value.RunHours Then LongestME = .Value.RunHours
                                    _TotalHoursSeaME += .Value.RunHours

                                    _ME2Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME2FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME2Slip += (.Value.Slip * .Value.RunHours)

                                    _CPPFuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _CPPSlip += (.Value.Slip * .Value.RunHours)
                                    _CPPRevolutions += (.Value.Revolutions * .Value.RunHours)

                                    ME2 = True

                                End If
                                If .Value.DeviceName = "ME3" AndAlso ME3 = False Then
                                    _ME3RunHours += .Value.RunHours
                                    If LongestME < .Value.RunHours Then LongestME = .Value.RunHours
                                    _TotalHoursSeaME += .Value.RunHours

                                    _ME3Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME3FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME3Slip += (.Value.Slip * .Value.RunHours)

                                    _CPPFuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _CPPSlip += (.Value.Slip * .Value.RunHours)
                                    _CPPRevolutions += (.Value.Revolutions * .Value.RunHours)

                                    ME3 = True

                                End If
                                If .Value.DeviceName = "ME4" AndAlso ME4 = False Then
                                    _ME4RunHours += .Value.RunHours
                                    If LongestME < .Value.RunHours Then LongestME = .Value.RunHours
                                    _TotalHoursSeaME += .Value.RunHours

                                    _ME4Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME4FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME4Slip += (.Value.Slip * .Value.RunHours)

                                    _CPPFuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _CPPSlip += (.Value.Slip * .Value.RunHours)
                                    _CPPRevolutions += (.Value.Revolutions * .Value.RunHours)

                                    ME4 = True

                                End If
                                ' Auxiliary engines add their run hours and power consumption
                                ' directly. There is no weighting and no averaging afterwards.
                                If .Value.DeviceName = "AE1" AndAlso AE1 = False Then
                                    _AE1RunHours += .Value.RunHours
                                    _AE1PowerConsumed += .Value.PowerConsumption
                                    AE1 = True

                                End If
                                If .Value.DeviceName = "AE2" AndAlso AE2 = False Then
                                    _AE2RunHours += .Value.RunHours
                                    _AE2PowerConsumed += .Value.PowerConsumption
                                    AE2 = True

                                End If
                                If .Value.DeviceName = "AE3" AndAlso AE3 = False Then
                                    _AE3RunHours += .Value.RunHours
                                    _AE3PowerConsumed += .Value.PowerConsumption
                                    AE3 = True

                                End If
                                If .Value.DeviceName = "AE4" AndAlso AE4 = False Then
                                    _AE4RunHours += .Value.RunHours
                                    _AE4PowerConsumed += .Value.PowerConsumption
                                    AE4 = True

                                End If
                            End With


                        Next
                        ' This adds the longest main engine run of this sea item, so engines
                        ' running in parallel are not counted twice.
                        _CPPRunHoursSea += LongestME

                    ' Manoeuvring uses the same engine logic as the sea branch, but it collects no
                    ' weather values and does not touch the CPP figures or LongestME.
                    Case "Manouvering"
                        TypeManouvering = True
                        _TotalDistanceManouvering += .Value.Distance
                        If .Value.ExtraDataCE1 <> 0 Then
                            _SGRunHours += .Value.ExtraDataCE1
                        End If
                        If .Value.ExtraDataCE2 <> 0 Then
                            _SGPowerConsumed += .Value.ExtraDataCE2
                        End If
                        ' Manoeuvring hours come from the item's begin and end hours, while
                        ' _TotalHoursManouveringME sums the engines' reported run hours. The two
                        ' totals can therefore differ.
                        _TotalHoursManouvering += HoursToSingle(.Value.HourBegin, .Value.HourEnd)

                        'Engines
                        Dim ME1 As Boolean = False
                        Dim ME2 As Boolean = False
                        Dim ME3 As Boolean = False
                        Dim ME4 As Boolean = False
                        Dim AE1 As Boolean = False
                        Dim AE2 As Boolean = False
                        Dim AE3 As Boolean = False
                        Dim AE4 As Boolean = False
                        For n2 As Integer = 0 To .Value.FuelsOperations.FuelsOperations.Count - 1
                            With .Value.FuelsOperations.FuelsOperations.ElementAt(n2)
                                If .Value.DeviceName = "ME1" AndAlso ME1 = False Then
                                    _ME1RunHours += .Value.RunHours
                                    ' Main engine run hours during manoeuvring go into the
                                    ' manoeuvring ME total instead of the sea one.
                                    _TotalHoursManouveringME += .Value.RunHours
                                    _ME1Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME1FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME1Slip += (.Value.Slip * .Value.RunHours)
                                    ME1 = True
                                End If
                                If .Value.DeviceName = "ME2" AndAlso ME2 = False Then
                                    _ME2RunHours += .Value.RunHours
                                    _TotalHoursManouveringME += .Value.RunHours
                                    _ME2Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME2FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME2Slip += (.Value.Slip * .Value.RunHours)
                                    ME2 = True

                                End If
                                If .Value.DeviceName = "ME3" AndAlso ME3 = False Then
                                    _ME3RunHours += .Value.RunHours
                                    _TotalHoursManouveringME += .Value.RunHours
                                    _ME3Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME3FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME3Slip += (.Value.Slip * .Value.RunHours)
                                    ME3 = True

                                End If
                                If .Value.DeviceName = "ME4" AndAlso ME4 = False Then
                                    _ME4RunHours += .Value.RunHours
                                    _TotalHoursManouveringME += .Value.RunHours
                                    _ME4Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME4FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME4Slip += (.Value.Slip * .Value.RunHours)

                                    ME4 = True

                                End If
                                If .Value.DeviceName = "AE1" AndAlso AE1 = False Then
                                    _AE1RunHours += .Value.RunHours
                                    _AE1PowerConsumed += .Value.PowerConsumption
                                    AE1 = True

                                End If
                                If .Value.DeviceName = "AE2" AndAlso AE2 = False Then
                                    _AE2RunHours += .Value.RunHours
                                    _AE2PowerConsumed += .Value.PowerConsumption
                                    AE2 = True

                                End If
                                If .Value.DeviceName = "AE3" AndAlso AE3 = False Then
                                    _AE3RunHours += .Value.RunHours
                                    _AE3PowerConsumed += .Value.PowerConsumption
                                    AE3 = True

                                End If
                                If .Value.DeviceName = "AE4" AndAlso AE4 = False Then
                                    _AE4RunHours += .Value.RunHours
                                    _AE4PowerConsumed += .Value.PowerConsumption
                                    AE4 = True

                                End If

                            End With
                        Next

                    ' The anchor branch matches the manoeuvring branch, except that its hours go
                    ' into the anchor totals.
                    Case "Anchor"
                        TypeAnchor = True
                        _TotalDistanceAnchor += .Value.Distance
                        If .Value.ExtraDataCE1 <> 0 Then
                            _SGRunHours += .Value.ExtraDataCE1
                        End If
                        If .Value.ExtraDataCE2 <> 0 Then
                            _SGPowerConsumed += .Value.ExtraDataCE2
                        End If
                        _TotalHoursAnchor += HoursToSingle(.Value.HourBegin, .Value.HourEnd)

                        'Engines
                        Dim ME1 As Boolean = False
                        Dim ME2 As Boolean = False
                        Dim ME3 As Boolean = False
                        Dim ME4 As Boolean = False
                        Dim AE1 As Boolean = False
                        Dim AE2 As Boolean = False
                        Dim AE3 As Boolean = False
                        Dim AE4 As Boolean = False
                        For n2 As Integer = 0 To .Value.FuelsOperations.FuelsOperations.Count - 1
                            With .Value.FuelsOperations.FuelsOperations.ElementAt(n2)
                                If .Value.DeviceName = "ME1" AndAlso ME1 = False Then
                                    ' This branch updates the anchor total before the per-engine
                                    ' fields; the order has no effect because both are plain sums.
                                    _TotalHoursAnchorME += .Value.RunHours
                                    _ME1RunHours += .Value.RunHours
                                    _ME1Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME1FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME1Slip += (.Value.Slip * .Value.RunHours)
                                    ME1 = True
                                End If
                                If .Value.DeviceName = "ME2" AndAlso ME2 = False Then
                                    _TotalHoursAnchorME += .Value.RunHours
                                    _ME2RunHours += .Value.RunHours
                                    _ME2Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME2FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME2Slip += (.Value.Slip * .Value.RunHours)
                                    ME2 = True
                                End If
                                If .Value.DeviceName = "ME3" AndAlso ME3 = False Then
                                    _TotalHoursAnchorME += .Value.RunHours
                                    _ME3RunHours += .Value.RunHours
                                    _ME3Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME3FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME3Slip += (.Value.Slip * .Value.RunHours)
                                    ME3 = True
                                End If
                                If .Value.DeviceName = "ME4" AndAlso ME4 = False Then
                                    _TotalHoursAnchorME += .Value.RunHours
                                    _ME4RunHours += .Value.RunHours
                                    _ME4Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME4FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME4Slip += (.Value.Slip * .Value.RunHours)
                                    ME4 = True
                                End If
                                If .Value.DeviceName = "AE1" AndAlso AE1 = False Then
                                    _AE1RunHours += .Value.RunHours
                                    _AE1PowerConsumed += .Value.PowerConsumption
                                    AE1 = True
                                End If
                                If .Value.DeviceName = "AE2" AndAlso AE2 = False Then
                                    _AE2RunHours += .Value.RunHours
                                    _AE2PowerConsumed += .Value.PowerConsumption
                                    AE2 = True
                                End If
                                If .Value.DeviceName = "AE3" AndAlso AE3 = False Then
                                    _AE3RunHours += .Value.RunHours
                                    _AE3PowerConsumed += .Value.PowerConsumption
                                    AE3 = True
                                End If
                                If .Value.DeviceName = "AE4" AndAlso AE4 = False Then
                                    _AE4RunHours += .Value.RunHours
                                    _AE4PowerConsumed += .Value.PowerConsumption
                                    AE4 = True
                                End If

                            End With
                        Next
                    ' The port branch also matches the manoeuvring branch, with its hours going
                    ' into the port totals.
                    Case "Port"
                        TypePort = True
                        _TotalDistancePort += .Value.Distance
                        If .Value.ExtraDataCE1 <> 0 Then
                            _SGRunHours += .Value.ExtraDataCE1
                        End If
                        If .Value.ExtraDataCE2 <> 0 Then
                            _SGPowerConsumed += .Value.ExtraDataCE2
                        End If
                        ' Port hours are measured from the item's begin and end hours, the same
                        ' way as the other types.
                        _TotalHoursPort += HoursToSingle(.Value.HourBegin, .Value.HourEnd)

                        'Engines
                        Dim ME1 As Boolean = False
                        Dim ME2 As Boolean = False
                        Dim ME3 As Boolean = False
                        Dim ME4 As Boolean = False
                        Dim AE1 As Boolean = False
                        Dim AE2 As Boolean = False
                        Dim AE3 As Boolean = False
                        Dim AE4 As Boolean = False
                        For n2 As Integer = 0 To .Value.FuelsOperations.FuelsOperations.Count - 1
                            With .Value.FuelsOperations.FuelsOperations.ElementAt(n2)
                                If .Value.DeviceName = "ME1" AndAlso ME1 = False Then
                                    ' Main engine run hours in port go into _TotalHoursPortME.
                                    _TotalHoursPortME += .Value.RunHours
                                    _ME1RunHours += .Value.RunHours
                                    _ME1Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME1FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME1Slip += (.Value.Slip * .Value.RunHours)
                                    ME1 = True

                                End If
                                If .Value.DeviceName = "ME2" AndAlso ME2 = False Then
                                    _TotalHoursPortME += .Value.RunHours
                                    _ME2RunHours += .Value.RunHours
                                    _ME2Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME2FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME2Slip += (.Value.Slip * .Value.RunHours)
                                    ME2 = True

                                End If
                                If .Value.DeviceName = "ME3" AndAlso ME3 = False Then
                                    _TotalHoursPortME += .Value.RunHours
                                    _ME3RunHours += .Value.RunHours
                                    _ME3Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME3FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME3Slip += (.Value.Slip * .Value.RunHours)
                                    ME3 = True

                                End If
                                If .Value.DeviceName = "ME4" AndAlso ME4 = False Then
                                    _TotalHoursPortME += .Value.RunHours
                                    _ME4RunHours += .Value.RunHours
                                    _ME4Revolutions += (.Value.Revolutions * .Value.RunHours)
                                    _ME4FuelIndex += (.Value.FuelIndex * .Value.RunHours)
                                    _ME4Slip += (.Value.Slip * .Value.RunHours)
                                    ME4 = True

                                End If
                                If .Value.DeviceName = "AE1" AndAlso AE1 = False Then
                                    _AE1RunHours += .Value.RunHours
                                    _AE1PowerConsumed += .Value.PowerConsumption
                                    AE1 = True

                                End If
                                If .Value.DeviceName = "AE2" AndAlso AE2 = False Then
                                    _AE2RunHours += .Value.RunHours
                                    _AE2PowerConsumed += .Value.PowerConsumption
                                    AE2 = True

                                End If
                                If .Value.DeviceName = "AE3" AndAlso AE3 = False Then
                                    _AE3RunHours += .Value.RunHours
                                    _AE3PowerConsumed += .Value.PowerConsumption
                                    AE3 = True

                                End If
                                If .Value.DeviceName = "AE4" AndAlso AE4 = False Then
                                    _AE4RunHours += .Value.RunHours
                                    _AE4PowerConsumed += .Value.PowerConsumption
                                    AE4 = True

                                End If
                            End With
                        Next
                End Select
            End With
        Next


        ' The weighted sums become averages over all of ME1's run hours, across every activity
        ' type. For example, 20 sea hours at 100 rpm plus 2 port hours at 40 rpm give (2000 + 80)
        ' / 22 ≈ 94.5. If the engine never ran, the figures are set to 0 so there is no division
        ' by zero.
        If _ME1RunHours <> 0 Then
            _ME1Revolutions /= _ME1RunHours
            _ME1FuelIndex /= _ME1RunHours
            _ME1Slip /= _ME1RunHours
        Else
            _ME1Revolutions = 0
            _ME1FuelIndex = 0
            _ME1Slip = 0
        End If

        If _ME2RunHours <> 0 Then
            _ME2Revolutions /= _ME2RunHours
            _ME2FuelIndex /= _ME2RunHours
            _ME2Slip /= _ME2RunHours
        Else
            _ME2Revolutions = 0
            _ME2FuelIndex = 0
            _ME2Slip = 0
        End If

        If _ME3RunHours <> 0 Then
            _ME3Revolutions /= _ME3RunHours
            _ME3FuelIndex /= _ME3RunHours
            _ME3Slip /= _ME3RunHours
        Else
            _ME3Revolutions = 0
            _ME3FuelIndex = 0
            _ME3Slip = 0
        End If

        If _ME4RunHours <> 0 Then
            _ME4Revolutions /= _ME4RunHours
            _ME4FuelIndex /= _ME4RunHours
            _ME4Slip /= _ME4RunHours
        Else
            _ME4Revolutions = 0
            _ME4FuelIndex = 0
            _ME4Slip = 0
        End If

        ' The CPP averages are divided by the summed main engine sea hours rather than by
        ' _CPPRunHoursSea. With no main engine sea hours, all four CPP values, including the run
        ' hours, are forced to 0.
        If _TotalHoursSeaME <> 0 Then

            _CPPFuelIndex /= _TotalHoursSeaME
            _CPPSlip /= _TotalHoursSeaME
            _CPPRevolutions /= _TotalHoursSeaME
        Else
            _CPPFuelIndex = 0
            _CPPSlip = 0
            _CPPRevolutions = 0
            _CPPRunHoursSea = 0
        End If

        ' The type list is built in a fixed order (Sea, Manouvering, Anchor, Port), whatever order
        ' the items appear in. The trailing ", " is kept, so a report with sea and port items
        ' gives "Sea, Port, ".
        If TypeSea = True Then
            _DRTypes &= "Sea, "
        End If

        If TypeManouvering = True Then
            _DRTypes &= "Manouvering, "
        End If

        If TypeAnchor = True Then
            _DRTypes &= "Anchor, "
        End If

        If TypePort = True Then
            _DRTypes &= "Port, "
        End If


        'Average Wind & Hull calculation
        _WeatherWind = AverageWindDirection(_WeatherWind)
        ' Both direction fields are replaced by what their helpers return for the encoded strings
        ' built in the sea branch. Before these calls the fields hold the raw "-"-prefixed
        ' segments, not a direction.
        _WeatherHullDirection = AverageHullDirection(_WeatherHullDirection)

        ' The weather values are averaged over the summed sea item durations, not over engine run
        ' hours. With no sea hours they are set to 0.
        If _TotalHoursSea <> 0 Then
            _WeatherWindForce /= _TotalHoursSea
            ' Math.Truncate drops the fraction, so an average force of 5.5 is stored as 5. Sea
            ' state is truncated the same way.
            _WeatherWindForce = Math.Truncate(_WeatherWindForce)
            _WeatherSeaState /= _TotalHoursSea
            _WeatherSeaState = Math.Truncate(_WeatherSeaState)
            _WeatherFactor /= _TotalHoursSea
            ' Math.Round with one decimal uses round-half-to-even by default, so an exact midpoint
            ' goes to the even digit, for example 2.25 becomes 2.2.
            _WeatherFactor = Math.Round(_WeatherFactor, 1)
        Else
            _WeatherWindForce = 0
            _WeatherSeaState = 0
            _WeatherFactor = 0
        End If

    End Sub

#End Region

#Region "IDisposable Support"

#End Region

End Class
