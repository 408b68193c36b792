' Turns one consolidated report into engineering totals and averages held in private fields of the
' partial class. The report object supplies the header for the time window and the items for the
' loop. The fuel and oil totals objects are built from that window alone. Most numeric fields
' serve twice: first as running sums of value × hours inside the item loop, then, overwritten in
' place, as the averages. The direction strings likewise change from gathered text to averaged
' results. The fields therefore hold their final meaning only once the constructor has returned.
Partial Public Class clsEngineeringReportItem
    Implements IDisposable

    ''' <summary>
    ''' All the work happens here. The constructor loads the report, derives the time window, loads
    ''' fuel and oil totals, walks every item to build sums by type, and then turns the weighted
    ''' sums into averages.
    ''' </summary>
    Public Sub New(ByVal DRItemStamp As String, VesselPrefix As String, IsTimetableVessel As Boolean, VesselConnectionString As String)


        ' In Visual Basic, Nothing compares equal to "", so an empty or Nothing connection string
        ' skips all loading. Every total is then left at its default.
        If VesselConnectionString <> "" Then
            ' The connection string is stored only when one is given, before any object is built
            ' from it.
            _ConnectionString = VesselConnectionString


            ' An empty stamp likewise loads nothing. No report, fuel totals or oil totals are
            ' created.
            If DRItemStamp <> "" Then
                ' Every later step reads from this one object: its header gives the window,
                ' number, status and end date, and its item collection drives the loop.
                DRConsolidated = New clsDR(DRItemStamp, VesselPrefix, IsTimetableVessel, VesselConnectionString, False, False)

                ' Both bounds are set on every path of the two If blocks below, before the totals
                ' objects use them.
                Dim DateStart As Date
                ' The window is passed on unchecked, so a header whose end comes before its start
                ' yields a DateEnd earlier than DateStart.
                Dim DateEnd As Date
                ' Only the length is checked, so any five-character HourFrom is split at positions
                ' 0–1 and 3–4. The parts are converted to numbers implicitly, and a non-numeric
                ' part raises InvalidCastException. Example: "06:30" gives the begin date plus 6 h
                ' 30 min.
                If DRConsolidated.DRHeader.HourFrom.Length = 5 Then
                    ' The hours and minutes are added to DateDRBegin as it stands, so any time
                    ' already in that value shifts the start too. A value such as "6:30" has only
                    ' four characters and falls to the 00:01 default instead.
                    DateStart = DRConsolidated.DRHeader.DateDRBegin.AddHours(DRConsolidated.DRHeader.HourFrom.Substring(0, 2)).AddMinutes(DRConsolidated.DRHeader.HourFrom.Substring(3, 2))
                Else
                    ' Without a five-character start hour, the window opens at 00:01 on the begin
                    ' date.
                    DateStart = DRConsolidated.DRHeader.DateDRBegin.AddMinutes(1)
                End If
                ' HourTo follows the same rule: five characters are split into hours and minutes
                ' with no further check.
                If DRConsolidated.DRHeader.HourTo.Length = 5 Then
                    ' Example: an end date at midnight with HourTo "18:45" closes the window at
                    ' 18:45 that day. "9:00" is only four characters, so it falls to the 23:59
                    ' default.
                    DateEnd = DRConsolidated.DRHeader.DateDREnd.AddHours(DRConsolidated.DRHeader.HourTo.Substring(0, 2)).AddMinutes(DRConsolidated.DRHeader.HourTo.Substring(3, 2))
                Else
                    ' Without a five-character end hour, the window closes at 23:59 on the end
                    ' date.
                    DateEnd = DRConsolidated.DRHeader.DateDREnd.AddHours(23).AddMinutes(59)
                End If

                ' Fuel and lube oil totals are loaded separately for the time window worked out
                ' above, not taken from the report items. They therefore do not depend on which
                ' item types the loop recognises.
                FuelsReports = New clsDRFuelsTotals(DateStart, DateEnd, VesselConnectionString)
                ' Uses the same DateStart, DateEnd and connection string as the fuel totals, so
                ' the fuel and oil figures always cover one span.
                OilsReports = New clsDROilsTotals(DateStart, DateEnd, VesselConnectionString)

                ' The number is copied once from the report and is not touched by the item loop.
                _DRNumber = DRConsolidated.Number
                ' Status is taken from the header as is; no further check on it happens in this
                ' constructor.
                _HireStatus = DRConsolidated.DRHeader.Status
                ' The summary takes the report's end date, not its begin date.
                _DRDate = DRConsolidated.DRHeader.DateDREnd
                ' These four flags only record whether at least one item of each type was seen.
                ' Each is set on entering its Case, even for an item with zero hours or distance,
                ' and they feed the _DRTypes text after the loop.
                Dim BoolSea As Boolean = False
                Dim BoolManouvering As Boolean = False
                Dim BoolAnchor As Boolean = False
                Dim BoolPort As Boolean = False
                ' Items are visited by index from 0 to Count − 1, in the collection's enumeration
                ' order. With an empty collection the body never runs, and every sum keeps its
                ' starting value until the division step.
                For i As Integer = 0 To DRConsolidated.DRItems.DRItemsCollection.Count - 1


                    ' Type must match these spellings exactly, including "Manouvering". An item of
                    ' any other type adds nothing, not even hours.
                    Select Case DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.Type
                        ' The Sea branch is the only one that feeds the weather values, the pooled
                        ' CPP sums and _CPPRunHoursSea.
                        Case "Sea"
                            BoolSea = True
                            ' Distance is kept per item type as a plain sum. An overall figure
                            ' would be the sum of the four type totals, which this constructor
                            ' does not compute.
                            _TotalDistanceSea += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.Distance
                            ' ExtraDataCE1 feeds _SGRunHours and ExtraDataCE2 feeds
                            ' _SGPowerConsumed for every item type, not only at sea.
                            If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE1 <> 0 Then
                                ' The value is added as reported, without hour weighting. Example:
                                ' 3.5 in a sea item and 1.5 in a port item give _SGRunHours 5.
                                _SGRunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE1
                            End If
                            If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE2 <> 0 Then
                                ' Example: ExtraDataCE2 of 120 in each of two sea items gives
                                ' _SGPowerConsumed 240, and nothing divides it later.
                                _SGPowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE2
                            End If
                            ' HoursToSingle of the item's begin and end hours is the weight used
                            ' for every weather value in this sea item.
                            _TotalHoursSea += HoursToSingle(DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourBegin, DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourEnd)
                            ' Wind direction is gathered as text, not as a number. Each sea item
                            ' appends its value, Chr(134), its hours and Chr(135).
                            ' AverageWindDirection reads this string after the loop, so the
                            ' separators here must stay the same as the ones it expects.
                            _WeatherWind = _WeatherWind & DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.WeatherWind & Chr(134) & HoursToSingle(DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourBegin, DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourEnd) & Chr(135)
                            ' Force, sea state and weather factor are summed as value × item
                            ' hours, and the same hours also go into _TotalHoursSea. The two must
                            ' stay in step, because the sum is divided by that total after the
                            ' loop.
                            _WeatherWindForce += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.WeatherWindForce * HoursToSingle(DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourBegin, DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourEnd)
                            ' Sea state uses the same weight as wind force. Example: state 3 for 4
                            ' h and state 5 for 4 h add 12 + 20 = 32 here, later 32 / 8 = 4.
                            _WeatherSeaState += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.WeatherSeaState * HoursToSingle(DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourBegin, DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourEnd)
                            ' Hull direction uses the same value, Chr(134), hours, Chr(135) layout
                            ' and is read by AverageHullDirection after the loop.
                            _WeatherHullDirection = _WeatherHullDirection & DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.WeatherHullDirection & Chr(134) & HoursToSingle(DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourBegin, DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourEnd) & Chr(135)
                            ' The weather factor follows the same value × hours pattern, so its
                            ' final average relies on this item's hours already being in
                            ' _TotalHoursSea, which the earlier line adds.
                            _WeatherFactor += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.WeatherFactor * HoursToSingle(DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourBegin, DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourEnd)

                            ' These flags are declared inside the Case, so they reset for every
                            ' item. A device listed more than once in one item's fuel operations
                            ' is counted only at its first entry, and its later entries add
                            ' nothing.
                            Dim ME1Bool As Boolean = False
                            Dim ME2Bool As Boolean = False
                            Dim ME3Bool As Boolean = False
                            Dim ME4Bool As Boolean = False
                            Dim AE1Bool As Boolean = False
                            Dim AE2Bool As Boolean = False
                            Dim AE3Bool As Boolean = False
                            Dim AE4Bool As Boolean = False
                            ' The longest main engine run in this sea item, not the sum, goes into
                            ' _CPPRunHoursSea, so engines running side by side are counted once.
                            ' Example: ME1 at 10 h and ME2 at 8 h in one item add 10 h here, while
                            ' _TotalHoursSeaME gains 18 h.
                            Dim maxRunHours As Single = 0
                            ' Each fuel operation entry is tested in turn against all eight device
                            ' names by separate If blocks. An entry whose name matches none of
                            ' them adds nothing. An item with no entries adds only a maximum of 0
                            ' to _CPPRunHoursSea.
                            For j = 0 To DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.count - 1
                                ' Only the first ME1 entry of this item passes the flag check. In
                                ' one pass it feeds the engine's own sums, the sea main engine
                                ' hour total and the pooled CPP sums.
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME1" Then
                                    If Not ME1Bool Then
                                        ' Per-engine run hours gather from every item type, so
                                        ' this total is also the divisor for ME1's averages after
                                        ' the loop.
                                        _ME1RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ' The comparison is strict, so an equal run hours value
                                        ' leaves the maximum unchanged. Since the maximum starts
                                        ' at 0, zero or negative run hours never raise it.
                                        If maxRunHours < DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours Then
                                            ' maxRunHours keeps the largest single main engine run
                                            ' in this item. It starts again at 0 for the next sea
                                            ' item because its Dim sits inside the Case.
                                            maxRunHours = DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        End If
                                        ' _TotalHoursSeaME adds up the hours of every main engine,
                                        ' so with two engines running it can exceed the item's
                                        ' clock hours. It is the divisor for the CPP averages,
                                        ' which keeps them hour-weighted across engines.
                                        _TotalHoursSeaME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ' Revolutions, fuel index and slip are held as value × run
                                        ' hours until the loop ends, and only then become
                                        ' averages.
                                        _ME1Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ' Example: fuel index 50 over 10 h adds 500 here, and the
                                        ' division after the loop turns the total back into an
                                        ' index.
                                        _ME1FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ' Slip is weighted by the same run hours as revolutions
                                        ' and fuel index, so all three share ME1's run hour total
                                        ' as their divisor.
                                        _ME1Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours

                                        ' The CPP figures pool the hour-weighted values of every
                                        ' main engine, but only from sea items, and are later
                                        ' divided by _TotalHoursSeaME. Example: ME1 at 10 h with
                                        ' index 50 and ME2 at 8 h with index 40 give (500 + 320) /
                                        ' 18 = 45.6.
                                        _CPPFuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ' Pooled slip across all main engines at sea. Example: ME1
                                        ' slip 5 for 10 h and ME2 slip 8 for 8 h add 50 + 64 =
                                        ' 114, later 114 / 18 = 6.3.
                                        _CPPSlip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ' Pooled revolutions follow the same pattern and are
                                        ' divided by _TotalHoursSeaME, not by any single engine's
                                        ' hours.
                                        _CPPRevolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ' The flag is set only after all of ME1's sums for this
                                        ' item are updated, so later ME1 entries in the same item
                                        ' skip the whole block.
                                        ME1Bool = True
                                    End If


                                End If
                                ' ME2 repeats the ME1 steps against its own fields. It shares
                                ' maxRunHours, _TotalHoursSeaME and the CPP sums with the other
                                ' main engines of this item.
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME2" Then
                                    If Not ME2Bool Then
                                        ' ME2's run hours go to its own total from any item type,
                                        ' giving the divisor for its averages.
                                        _ME2RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours

                                        ' Example: if ME1 already set maxRunHours to 10 and ME2
                                        ' reports 12, the maximum becomes 12, and this item adds
                                        ' 12 to _CPPRunHoursSea.
                                        If maxRunHours < DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours Then
                                            maxRunHours = DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        End If
                                        ' Adding ME2's hours to the same total as ME1's keeps the
                                        ' divisor equal to the sum of all weights put into the CPP
                                        ' sums.
                                        _TotalHoursSeaME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ' Example: ME2 at 85 rpm for 8 h adds 680 here and 8 to
                                        ' _ME2RunHours. With no other ME2 running anywhere, its
                                        ' final average is 85.
                                        _ME2Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME2FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME2Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours

                                        ' ME2's share of the pooled fuel index is weighted by its
                                        ' own run hours, matching what the line above added to
                                        ' _TotalHoursSeaME.
                                        _CPPFuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ' Pooled slip from ME2 joins ME1's in the same sum,
                                        ' weighted by ME2's hours.
                                        _CPPSlip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _CPPRevolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ME2Bool = True
                                    End If
                                End If
                                ' ME3 follows the same pattern with its own fields and the shared
                                ' sea totals.
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME3" Then
                                    If Not ME3Bool Then
                                        ' ME3's run hours likewise feed its own total here and,
                                        ' below, the pooled sea hours.
                                        _ME3RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours

                                        If maxRunHours < DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours Then
                                            ' ME3 competes for maxRunHours with whatever ME1 and
                                            ' ME2 already set in this item.
                                            maxRunHours = DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        End If
                                        ' As with ME1 and ME2, this hour total must gain exactly
                                        ' the hours used as weight in the three CPP lines below.
                                        ' Otherwise the pooled averages no longer match their
                                        ' weights.
                                        _TotalHoursSeaME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME3Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME3FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME3Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _CPPFuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _CPPSlip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _CPPRevolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ME3Bool = True
                                    End If
                                End If
                                ' ME4 is the last main engine checked. Only the names ME1 to ME4
                                ' reach the main engine totals.
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME4" Then
                                    If Not ME4Bool Then
                                        ' ME4's run hours total also serves as the divisor for its
                                        ' three averages after the loop.
                                        _ME4RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours

                                        If maxRunHours < DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours Then
                                            maxRunHours = DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        End If
                                        _TotalHoursSeaME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME4Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME4FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME4Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _CPPFuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _CPPSlip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _CPPRevolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ME4Bool = True
                                    End If
                                End If
                                ' Auxiliary engine power is summed as reported, not weighted by
                                ' hours. Auxiliary run hours and power build up across all item
                                ' types.
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE1" Then
                                    ' Auxiliary entries never touch maxRunHours, _TotalHoursSeaME
                                    ' or the CPP sums, so auxiliary running leaves the sea CPP
                                    ' figures unchanged.
                                    If Not AE1Bool Then
                                        ' Example: AE1 at 12 h in a sea item and 6 h in a port
                                        ' item give _AE1RunHours 18. No average is derived from it
                                        ' later.
                                        _AE1RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ' Power comes from PowerConsumption as a plain sum and is
                                        ' never divided after the loop.
                                        _AE1PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE1Bool = True
                                    End If
                                End If
                                ' AE2 to AE4 repeat the AE1 steps with their own fields and flags.
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE2" Then
                                    If Not AE2Bool Then
                                        ' Example: one AE2 entry of 24 h in each of two items
                                        ' gives 48 h here. A second AE2 entry inside either item
                                        ' would add nothing.
                                        _AE2RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _AE2PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE2Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE3" Then
                                    If Not AE3Bool Then
                                        _AE3RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _AE3PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE3Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE4" Then
                                    If Not AE4Bool Then
                                        _AE4RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _AE4PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE4Bool = True
                                    End If
                                End If
                            Next
                            ' This adds once per sea item, after all of that item's engines have
                            ' been checked.
                            _CPPRunHoursSea += maxRunHours
                        ' Manoeuvring items feed the per-engine totals and
                        ' _TotalHoursManouveringME. They add nothing to the CPP figures, to
                        ' _CPPRunHoursSea or to the weather values.
                        Case "Manouvering"
                            ' A manoeuvring item marks its type as seen even if it has no hours,
                            ' no distance and no fuel operations.
                            BoolManouvering = True
                            ' Manoeuvring distance goes to its own total, separate from sea
                            ' distance.
                            _TotalDistanceManouvering += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.Distance
                            ' The same two extra data values are summed here as in sea items, into
                            ' the same two totals.
                            If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE1 <> 0 Then
                                _SGRunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE1
                            End If
                            If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE2 <> 0 Then
                                _SGPowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE2
                            End If
                            ' Manoeuvring hours come from the same HoursToSingle call as sea hours
                            ' but feed no weighted sum, since no weather is gathered here.
                            _TotalHoursManouvering += HoursToSingle(DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourBegin, DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourEnd)

                            ' These names repeat the Sea branch's names, which Visual Basic allows
                            ' because each Case block has its own scope.
                            Dim ME1Bool As Boolean = False
                            Dim ME2Bool As Boolean = False
                            Dim ME3Bool As Boolean = False
                            Dim ME4Bool As Boolean = False
                            Dim AE1Bool As Boolean = False
                            Dim AE2Bool As Boolean = False
                            Dim AE3Bool As Boolean = False
                            Dim AE4Bool As Boolean = False
                            ' No maximum is tracked here, so manoeuvring running time never
                            ' reaches _CPPRunHoursSea.
                            For j = 0 To DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.count - 1
                                ' Only the first ME1 entry counts. It feeds ME1's own sums and
                                ' _TotalHoursManouveringME.
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME1" Then
                                    If Not ME1Bool Then
                                        _ME1RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ' This sums every main engine's hours in manoeuvring
                                        ' items. Like its sea counterpart, it can exceed clock
                                        ' hours when engines run together, and no average in this
                                        ' constructor divides by it.
                                        _TotalHoursManouveringME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ' These are the same fields the Sea branch uses, so ME1's
                                        ' final revolutions average blends sea and manoeuvring
                                        ' running. Example: 90 rpm for 10 h at sea and 40 rpm for
                                        ' 2 h manoeuvring give (900 + 80) / 12 = 81.7.
                                        _ME1Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME1FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME1Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ME1Bool = True
                                    End If
                                End If
                                ' ME2 to ME4 below repeat this pattern, each adding its run hours
                                ' to _TotalHoursManouveringME.
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME2" Then
                                    If Not ME2Bool Then
                                        ' As at sea, ME2's manoeuvring hours go both to its own
                                        ' total and to the phase total.
                                        _ME2RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _TotalHoursManouveringME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ' Low manoeuvring revolutions enter the same ME2 sum as
                                        ' sea revolutions and pull its overall average down in
                                        ' proportion to their hours.
                                        _ME2Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME2FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME2Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ME2Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME3" Then
                                    If Not ME3Bool Then
                                        _ME3RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _TotalHoursManouveringME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME3Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME3FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME3Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ME3Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME4" Then
                                    If Not ME4Bool Then
                                        _ME4RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _TotalHoursManouveringME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME4Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME4FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME4Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ME4Bool = True
                                    End If
                                End If
                                ' Auxiliary handling here is the same as in the Sea branch: run
                                ' hours and power as reported, once per engine per item.
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE1" Then
                                    If Not AE1Bool Then
                                        _AE1RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _AE1PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE1Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE2" Then
                                    If Not AE2Bool Then
                                        _AE2RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _AE2PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE2Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE3" Then
                                    If Not AE3Bool Then
                                        _AE3RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _AE3PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE3Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE4" Then
                                    If Not AE4Bool Then
                                        _AE4RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _AE4PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE4Bool = True
                                    End If
                                End If
                            Next
                        ' Anchor items are handled like manoeuvring items. They count toward the
                        ' per-engine totals and _TotalHoursAnchorME, but not toward CPP or
                        ' weather.
                        Case "Anchor"
                            ' Anchor items flag their type and add distance, extra data, hours and
                            ' engine figures, but no weather.
                            BoolAnchor = True
                            ' Any distance on an anchor item is summed into its own total.
                            _TotalDistanceAnchor += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.Distance
                            If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE1 <> 0 Then
                                _SGRunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE1
                            End If
                            If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE2 <> 0 Then
                                _SGPowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE2
                            End If
                            ' Anchor hours are summed, but no division in this constructor uses
                            ' them.
                            _TotalHoursAnchor += HoursToSingle(DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourBegin, DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourEnd)
                            Dim ME1Bool As Boolean = False
                            Dim ME2Bool As Boolean = False
                            Dim ME3Bool As Boolean = False
                            Dim ME4Bool As Boolean = False
                            Dim AE1Bool As Boolean = False
                            Dim AE2Bool As Boolean = False
                            Dim AE3Bool As Boolean = False
                            Dim AE4Bool As Boolean = False
                            ' The anchor loop matches the manoeuvring loop, except that main
                            ' engine hours go to _TotalHoursAnchorME.
                            For j = 0 To DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.count - 1
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME1" Then
                                    If Not ME1Bool Then
                                        ' Here the phase total is updated before the engine's own
                                        ' run hours. Both are plain additions, so the order has no
                                        ' effect on the results.
                                        _TotalHoursAnchorME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME1RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ' Anchor running also feeds ME1's weighted sums. Example:
                                        ' 90 rpm for 10 h at sea and 20 rpm for 10 h at anchor
                                        ' give (900 + 200) / 20 = 55.
                                        _ME1Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME1FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME1Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ME1Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME2" Then
                                    If Not ME2Bool Then
                                        ' Each main engine running at anchor adds its own hours,
                                        ' so two engines for 5 h each give _TotalHoursAnchorME 10.
                                        _TotalHoursAnchorME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME2RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME2Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME2FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME2Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ME2Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME3" Then
                                    If Not ME3Bool Then
                                        _TotalHoursAnchorME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME3RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME3Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME3FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME3Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ME3Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME4" Then
                                    If Not ME4Bool Then
                                        _TotalHoursAnchorME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME4RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME4Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME4FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME4Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ME4Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE1" Then
                                    If Not AE1Bool Then
                                        _AE1RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _AE1PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE1Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE2" Then
                                    If Not AE2Bool Then
                                        _AE2RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _AE2PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE2Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE3" Then
                                    If Not AE3Bool Then
                                        _AE3RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _AE3PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE3Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE4" Then
                                    If Not AE4Bool Then
                                        _AE4RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _AE4PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE4Bool = True
                                    End If
                                End If
                            Next
                        ' Port items are handled like anchor items. Their main engine hours go
                        ' into _TotalHoursPortME and the per-engine totals only.
                        Case "Port"
                            ' Port items flag their type and add distance, extra data, hours and
                            ' engine figures, with no weather and no CPP contribution.
                            BoolPort = True
                            _TotalDistancePort += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.Distance
                            If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE1 <> 0 Then
                                _SGRunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE1
                            End If
                            If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE2 <> 0 Then
                                _SGPowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.ExtraDataCE2
                            End If
                            ' Port hours, like anchor hours, end as a plain total with no
                            ' averaging.
                            _TotalHoursPort += HoursToSingle(DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourBegin, DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.HourEnd)
                            Dim ME1Bool As Boolean = False
                            Dim ME2Bool As Boolean = False
                            Dim ME3Bool As Boolean = False
                            Dim ME4Bool As Boolean = False
                            Dim AE1Bool As Boolean = False
                            Dim AE2Bool As Boolean = False
                            Dim AE3Bool As Boolean = False
                            Dim AE4Bool As Boolean = False
                            ' This is the same loop as for anchor items, with main engine hours
                            ' going to _TotalHoursPortME.
                            For j = 0 To DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.count - 1
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME1" Then
                                    If Not ME1Bool Then
                                        ' As in the anchor branch, the phase total is updated
                                        ' first, and the order makes no difference.
                                        _TotalHoursPortME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME1RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ' Port running feeds the same ME1 sums as every other item
                                        ' type, so it is part of ME1's averages too.
                                        _ME1Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME1FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME1Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ME1Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME2" Then
                                    If Not ME2Bool Then
                                        ' Example: ME2 at 2 h in port adds 2 to _TotalHoursPortME
                                        ' and 2 to _ME2RunHours.
                                        _TotalHoursPortME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME2RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME2Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME2FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME2Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ME2Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME3" Then
                                    If Not ME3Bool Then
                                        _TotalHoursPortME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME3RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME3Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME3FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME3Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ME3Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "ME4" Then
                                    If Not ME4Bool Then
                                        _TotalHoursPortME += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME4RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME4Revolutions += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Revolutions * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME4FuelIndex += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.FuelIndex * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _ME4Slip += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.Slip * DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        ME4Bool = True
                                    End If
                                End If
                                ' Auxiliary engine sums in port behave exactly as in the other
                                ' three branches.
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE1" Then
                                    If Not AE1Bool Then
                                        _AE1RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _AE1PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE1Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE2" Then
                                    If Not AE2Bool Then
                                        _AE2RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _AE2PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE2Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE3" Then
                                    If Not AE3Bool Then
                                        _AE3RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _AE3PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE3Bool = True
                                    End If
                                End If
                                If DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.DeviceName = "AE4" Then
                                    If Not AE4Bool Then
                                        _AE4RunHours += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.RunHours
                                        _AE4PowerConsumed += DRConsolidated.DRItems.DRItemsCollection.ElementAt(i).Value.FuelsOperations.FuelsOperations.ElementAt(j).Value.PowerConsumption
                                        AE4Bool = True
                                    End If
                                End If
                            Next
                    End Select
                Next

                ' Each per-engine sum was built as value × run hours, so dividing by that engine's
                ' total hours gives the hour-weighted mean. Example: 90 rpm for 10 h plus 80 rpm
                ' for 2 h gives 1060 / 12 = 88.3. Unlike the CPP figures, these include hours from
                ' all four item types. With zero run hours the sums are set to 0 instead of being
                ' divided.
                If _ME1RunHours <> 0 Then
                    ' Revolutions, fuel index and slip share ME1's run hour total as divisor
                    ' because each was weighted by the same run hours.
                    _ME1Revolutions /= _ME1RunHours
                    ' Example: fuel index sums of 500 at sea and 60 in port over 10 h + 2 h give
                    ' 560 / 12 = 46.7.
                    _ME1FuelIndex /= _ME1RunHours
                    ' Example: slip 5 over 10 h and 10 over 2 h give (50 + 20) / 12 = 5.8.
                    _ME1Slip /= _ME1RunHours
                Else
                    ' Storing 0 keeps the outcome of a division by zero out of the results.
                    _ME1Revolutions = 0
                    _ME1FuelIndex = 0
                    _ME1Slip = 0
                End If
                ' ME2 to ME4 follow the same divide-or-zero rule with their own run hours.
                If _ME2RunHours <> 0 Then
                    ' ME2's averages divide by ME2's hours only, so ME1's running has no effect on
                    ' them.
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
                ' With no main engine hours at sea, the CPP averages are zeroed instead of
                ' divided, and _CPPRunHoursSea is cleared with them.
                If _TotalHoursSeaME <> 0 Then
                    ' The pooled sums from all sea main engine entries are divided by the pooled
                    ' hours, giving one hour-weighted figure across engines.
                    _CPPFuelIndex /= _TotalHoursSeaME

                    ' Example: a pooled slip sum of 114 over 18 h gives 6.33.
                    _CPPSlip /= _TotalHoursSeaME
                    ' Example: ME1 at 90 rpm for 10 h and ME2 at 85 rpm for 8 h give (900 + 680) /
                    ' 18 = 87.8.
                    _CPPRevolutions /= _TotalHoursSeaME
                Else
                    ' This branch is reached when no sea item ran a main engine, including when
                    ' there were no sea items at all.
                    _CPPFuelIndex = 0
                    _CPPSlip = 0
                    _CPPRevolutions = 0
                    ' maxRunHours rises from 0 only for a positive run hours value. When every sea
                    ' main engine entry reports zero hours, this total is already 0 before being
                    ' cleared.
                    _CPPRunHoursSea = 0
                End If


                ' The type list follows this fixed order, not the order of the items. Each type
                ' appears once however many items it had, and the list keeps a trailing ", ".
                ' Example: sea and port items give "Sea, Port, ".
                If BoolSea Then _DRTypes += "Sea, "
                ' With no recognised item types, _DRTypes gains nothing here and keeps the value
                ' it had before.
                If BoolManouvering Then _DRTypes += "Manouvering, "
                If BoolAnchor Then _DRTypes += "Anchor, "
                ' Port comes last in the list. Example: only anchor items give "Anchor, ".
                If BoolPort Then _DRTypes += "Port, "

                ' This must run after the loop, once every sea item has appended its pair. The
                ' gathered string is then replaced by the averaged result.
                _WeatherWind = AverageWindDirection(_WeatherWind)
                ' Like the wind call, this passes on text built only by sea items. With no sea
                ' items, it receives the field's value from before the loop.
                _WeatherHullDirection = AverageHullDirection(_WeatherHullDirection)
                ' Only sea items add weather, so the weather averages are taken over sea hours
                ' alone. Fix drops the fraction toward zero. Example: force 4 for 6 h and 6 for 2
                ' h gives 36 / 8 = 4.5, stored as 4. The weather factor keeps one decimal, and
                ' Math.Round by default sends midpoints to the even digit. With no sea hours, all
                ' three values are set to 0.
                If _TotalHoursSea <> 0 Then
                    ' Example: force 3 for 5 h and force 4 for 3 h give 27 / 8 = 3.375, stored as
                    ' 3.
                    _WeatherWindForce = Fix(_WeatherWindForce / _TotalHoursSea)
                    ' Sea state is truncated the same way. Example: state 2 for 2 h and state 5
                    ' for 6 h give 34 / 8 = 4.25, stored as 4.
                    _WeatherSeaState = Fix(_WeatherSeaState / _TotalHoursSea)
                    ' Example: factor 3 for 6 h and factor 4 for 2 h give 26 / 8 = 3.25, which
                    ' rounds to 3.2 rather than 3.3 under the even-digit rule.
                    _WeatherFactor = Math.Round(_WeatherFactor / _TotalHoursSea, 1)


                Else
                    ' This branch is reached when there were no sea items or their hours added to
                    ' 0. The weighted sums are then replaced by 0 instead of being divided.
                    _WeatherWindForce = 0
                    _WeatherSeaState = 0
                    _WeatherFactor = 0
                End If

            End If

        End If

    End Sub


End Class
